Imports RALVELIN.EMVC
Imports RALVELIN.Data.Databank

''' <summary>
''' خواندن سندهای کلاسهای داده (EMVC) از بانک و کارهای مشترک فهرستها.
''' </summary>
Module MDL_MVC
    ''' <summary>تنظیمات فروش (انبار پیش فرض، درصد مالیات، بارکد ...).</summary>
    Public F_Setting As New Cls_F_Setting

    ''' <summary>کد بعدی سند: بزرگترین کلید جدول به اضافه یک.</summary>
    Public Function E_Data_Max(ByVal MeForm As Form, ByVal xCls_Object As EMVC) As Long
        ' Max_Data brackets a bare table name; one named with its schema (dbo.C_Notes) goes as it is.
        Dim Table As String = xCls_Object.Z_Name_Table
        Return E_Data.Max_Data(MeForm, If(Table.Contains("."), "(Select * From " & Table & ") AS T", Table), xCls_Object.Z_Name_PK, 1)
    End Function

    ''' <summary>
    ''' سند Code_Data را در xCls_Object می خواند (SQL_Extra پس از شرط کلید می آید). False اگر
    ''' پرسش خطا دهد یا سندی نباشد؛ IS_Msg_Null برای سند ناموجود پیام می دهد. Params پارامترهای
    ''' SQL_Extra است.
    ''' </summary>
    Public Function E_Data_Select(ByVal MeForm As Form, ByVal xCls_Object As EMVC, ByVal Code_Data As Long, Optional ByVal SQL_Extra As String = Nothing, Optional ByVal IS_Msg_Null As Boolean = False, Optional ByVal Params As RALVELIN_ParametrCollection = Nothing) As Boolean
        Dim DT As New DataTable
        If Params Is Nothing Then Params = New RALVELIN_ParametrCollection
        Params.Add("@Code_Data", SqlDbType.BigInt, Code_Data)
        If Not E_Data.Open_Data(MeForm, DT, xCls_Object.Select_SQL & " WHERE " & xCls_Object.Z_Name_PK & " = @Code_Data " & SQL_Extra, Params.Params, True) Then Return False
        If DT.Rows.Count = 0 Then
            If IS_Msg_Null Then E_Error.MDL_MsgBox("سند " & Code_Data & " يافت نشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, xCls_Object.Z_Caption)
            Return False
        End If
        xCls_Object.Load_From_DB(DT)
        Return True
    End Function

    ''' <summary>
    ''' همه سندهای کلاس که با پارامترها (هر پارامتر @ستون = مقدار) بخوانند؛ Nothing اگر پرسش خطا دهد.
    ''' </summary>
    Public Function E_Data_Select(ByVal MeForm As Form, ByVal xCls_Object As EMVC, ByVal Params As RALVELIN_ParametrCollection) As DataTable
        Dim DT As New DataTable
        Dim Where As String = ""
        For Each P As RALVELIN_Parametr In If(Params.Params, {})
            Where &= If(Where = "", " WHERE ", " AND ") & P.ParametrName.TrimStart("@"c) & " = " & P.ParametrName
        Next
        If Not E_Data.Open_Data(MeForm, DT, xCls_Object.Select_SQL & Where, Params.Params, True) Then Return Nothing
        Return DT
    End Function

    ''' <summary>عنوان یک قلم فهرستهای پایه (SUB_Child.ID_SC).</summary>
    Public Function E_Get_Child(ByVal MeForm As Form, ByVal ID_SC As Object) As String
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@ID_SC", SqlDbType.Int, Val(E_Public.Null_Load(ID_SC)))
        Return E_Data.Find_Data(MeForm, "Select Name_SC From SUB_Child Where ID_SC = @ID_SC", Params.Params)
    End Function
    ''' <summary>اقلام یک فهرست پایه (ستون 0 کد، ستون 1 عنوان)؛ IS_Order به ترتیب عنوان.</summary>
    Public Function E_Get_Child(ByVal MeForm As Form, ByVal Noe_Child As CRM.Z_MVC.MVC_Classes.Noe_Child, ByVal IS_Order As Boolean) As DataTable
        Dim DT As New DataTable
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@Noe_SC", SqlDbType.Int, CInt(Noe_Child))
        If Not E_Data.Open_Data(MeForm, DT, "Select ID_SC, Name_SC From SUB_Child Where Noe_SC = @Noe_SC" & If(IS_Order, " Order By Name_SC", ""), Params.Params, True) Then Return Nothing
        Return DT
    End Function

    Public Function Get_Name_User(ByVal MeForm As Form, ByVal Code_User As Object) As String
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@Code_User", SqlDbType.Int, Val(E_Public.Null_Load(Code_User)))
        Return E_Data.Find_Data(MeForm, "Select Name_User From User_Setting Where Code_User = @Code_User", Params.Params)
    End Function

    ''' <summary>
    ''' ستونهای مبلغ فهرست جمع زده می شوند: بدهکار (Z_Bed_Price) قرمز و بستانکار (Z_Bes_Price) سبز.
    ''' </summary>
    Public Sub E_RENMENO_BED(ByVal xCls_Object As EMVC, ByVal MSH As RALVELIN.Tools.RALVELINDataGridView)
        For Each Caption As String In If(xCls_Object.Z_Bed_Price, New String() {})
            If Caption <> Nothing Then MSH.Format_Number(Caption, "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, Color.Maroon)
        Next
        For Each Caption As String In If(xCls_Object.Z_Bes_Price, New String() {})
            If Caption <> Nothing Then MSH.Format_Number(Caption, "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, Color.DarkGreen)
        Next
    End Sub
End Module

Namespace Z_MVC
    ''' <summary>نوع نمایش فهرست درختی (Z_Groh.Noe_List).</summary>
    Public Module MDL_MVC
        Public Enum Li_List_Noe
            Name_Only = 0
            Code_Name = 1
        End Enum
    End Module
End Namespace
