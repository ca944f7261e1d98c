Imports Ralvelin.EMVC.EMVC
Public Class Cls_K_Nobat_DTL

    Inherits MVC_Classes

    Public Sub New()

        Code_K_Nobat_DTL = New V_Object("Code_K_Nobat_DTL", "کد", V_Object.DataType.Int, , , V_Object.List_View_Type.MaxView)

        Code_K_Nobat = New V_Object("Code_K_Nobat", "کد نوبت", , 173, V_Object.List_View_Type.MinView, False)

        Code_K_Kala = New V_Object("Code_K_Kala", "کد کالا", , 172, , True)


        ' The column name is "V_" plus the goods code's DB_Name, so renaming Code_K_Kala renames
        ' this column too.
        Name_K_Kala = New V_Object("V_" & Code_K_Kala.DB_Name, "نام کالا", V_Object.DataType.Var, 50, , V_Object.List_View_Type.MedViewFull)



        Z_Type = Table_Type.DTL 'master-dtl-view1-view2
        Z_Caption = "جزئیات نوبت"
        Z_Name_Table = "K_Nobat_DTL"
        ' This reads the DB_Name of Code_K_Nobat_DTL, so that object must be created above first.
        Z_Name_PK = Code_K_Nobat_DTL.DB_Name
        Z_Name_Caption = "Name_Nobat"

        Z_Name_Form = "/CRM/Nobat/Form_AE_DTL"

        IS_Identity = True


    End Sub
    Public Property Code_K_Nobat_DTL() As V_Object
    Public Property Code_K_Nobat() As V_Object 'fk
    Public Property Code_K_Kala() As V_Object 'fk
    Public Property Name_K_Kala() As V_Object

    Public Function SQL_Create_TMP(Name_TMP As String) As String

        ' Doubling the quotes keeps a name with an apostrophe inside the literal. This builds the
        ' same SQL as SQL_Save_TMP.
        Return "Delete From TMP Where Table_Name='" & Replace(Name_TMP, "'", "''") & "'  ;" & vbCrLf & "Insert into TMP (Table_Name,PK_V) Select Table_Name,PK_V From " & Z_Name_Table & " Where " & Me.Code_K_Nobat.DB_Name_Param()

    End Function

    Public Function SQL_Save_TMP(Name_TMP As String) As String

        Return "Delete From TMP Where Table_Name='" & Replace(Name_TMP, "'", "''") & "'  ;" & vbCrLf & "Insert into TMP (Table_Name,PK_V) Select Table_Name,PK_V From " & Z_Name_Table & " Where " & Me.Code_K_Nobat.DB_Name_Param()

    End Function

    Public Function Merg_SQL(Name_TMP As String) As String


        Dim str As String = ""
        ' This removes lines of appointments staged in TMP under this table whose goods and
        ' appointment pair is no longer in Name_TMP, limited to the appointment parameter.
        str &= "Delete A From " & Z_Name_Table & " A Where " & vbCrLf & "A." & Code_K_Nobat.DB_Name & " IN " & vbCrLf
        str &= "(Select T.PK_V From TMP T Where T.Table_Name='" & Z_Name_Table & "') And Not Exists (Select * From " & Name_TMP & " B Where " & vbCrLf
        str &= "B." & Code_K_Kala.DB_Name & "=A." & Code_K_Kala.DB_Name
        str &= " And B." & Code_K_Nobat.DB_Name & "=A." & Code_K_Nobat.DB_Name
        str &= ") And A." & Code_K_Nobat.DB_Name_Param()
        str &= vbCrLf & ";" & vbCrLf

        str &= "Insert Into K_Nobat_DTL (" & All_Filds() & ")" & vbCrLf
        str &= "(Select " & All_Filds("B.").Replace("B." & Code_K_Nobat.DB_Name, "A." & Code_K_Nobat.DB_Name) & ")" & vbCrLf

        str &= ";"

        Return str

    End Function

    Public Function List_View() As String

        Return " Select " & _
            Code_K_Kala.DB_Name & "," & _
                  Name_K_Kala.DB_Name & "," & _
                  Code_K_Nobat.DB_Name & _
             " From K_Kala," & Z_Name_Table & _
            " Where " & Z_Name_Table & "." & Code_K_Kala.DB_Name & "=K_Kala." & Code_K_Kala.DB_Name & " Order By " & Code_K_Nobat.DB_Name & " "

    End Function

End Class
