''' <summary>
''' Names the record classes read from shared constants instead of writing them out: the quote
''' used around names passed to procedures (Cls_Paraf), the visitor form (Cls_Visitor) and the
''' table names looked up by table code (Cls_C_Andicator_Recive).
''' </summary>
Public Module Mdl_Names
    ''' <summary>Quote put around a table or column name passed to a procedure as text.</summary>
    Public Const TK As String = "'"
    ''' <summary>Form of the visitor record (Cls_Visitor.Z_Name_Form).</summary>
    Public Const Const_Design As String = "frm_S_Visitor"
End Module

''' <summary>Tables whose name is looked up by code.</summary>
Public Enum Code_Tabel_DB
    C_Andicator_Recive
End Enum

Public Module DB_V_View
    ''' <summary>The table (data view) name of a table code: the code's own name.</summary>
    Public Function Name_Dataview_By(ByVal Code As Code_Tabel_DB) As String
        Return Code.ToString
    End Function
End Module

Namespace SClass_SQL
    ''' <summary>Column names of MA_C_Meeting (Cls_C_Meeting), one constant per column.</summary>
    Public Module SQL
        Public Const F_Code_C_Meeting As String = "Code_C_Meeting"
        Public Const F_Date_C_Meeting As String = "Date_C_Meeting"
        Public Const F_Time_1 As String = "Time_1"
        Public Const F_Time_2 As String = "Time_2"
        Public Const F_Code_User_Meeting As String = "Code_User_Meeting"
        Public Const F_Code_Contacts As String = "Code_Contacts"
        Public Const F_Matn_C_Meeting As String = "Matn_C_Meeting"
        Public Const F_Code_SL_Meeting As String = "Code_SL_Meeting"
        Public Const F_Code_Campaign As String = "Code_Campaign"
        Public Const F_Noe_Makan As String = "Noe_Makan"
        Public Const F_ADD_C_Meeting As String = "ADD_C_Meeting"
        Public Const F_Fori_C_Meeting As String = "Fori_C_Meeting"
        Public Const F_BGM As String = "BGM"
        Public Const F_Level_U As String = "Level_U"
        Public Const F_Status As String = "Status"
        Public Const F_Code_User As String = "Code_User"
        Public Const F_Code_Shobe As String = "Code_Shobe"
        Public Const F_Date_Update As String = "Date_Update"
        ''' <summary>The Save_Setting column.</summary>
        Public Const Sys_Sitting_MA As String = "Save_Setting"
    End Module
End Namespace
