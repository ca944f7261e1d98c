Imports RALVELIN.Data
Imports RALVELIN.HardLock
Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' شروع برنامه و باز کردن فرمها و فهرستها.
''' </summary>
Module subMain

    ''' <summary>
    ''' شروع: پوشه ها و اشیای عمومی، بانک اطلاعاتی، قفل نرم افزار (بدون مجوز برنامه بسته می شود)،
    ''' هماهنگی ساعت، به روز رسانی بانک، تنظیمات، فهرست مجوزها، ورود کاربر و پنجره اصلی.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        If Not Start_Globals() Then End

        RALVELIN_Lock = New E_Lock(E_Error, E_Public)
        Dim IS_Terial As Boolean
        If Not RALVELIN_Lock.Check_Lock(E_Lock.xNoe_Software.CRM, Mdls_Update.Date_Update, IS_Terial) Then End

        MdlsDate.MDL_Date_Sync()
        Mdls_Update.Mdl_Setting_Update_Master()
        Mdls_Amval.Mdl_Setting_Data_load()
        MdlsBackUP.MDL_Back_UP_Setting()
        Mdls_Amval.MDL_Short_Load()
        If Not MdlUser.Mdl_Login() Then End

        Application.Run(MdiMainForm)
    End Sub

    ''' <summary>
    ''' پوشه ها، اشیای عمومی و بانک اطلاعاتی (DB.DB کنار برنامه سرور و نام بانک را می دهد)؛ False
    ''' اگر بانک باز نشود.
    ''' </summary>
    Public Function Start_Globals() As Boolean
        MdlsDir.Mdl_Dir_LoadDir()
        E_Public = New RALVELIN.Public.Poblic(MdlsGraphic.G_Form_BackColor, MdlsGraphic.G_Cmd_BackColor, Dir_App & "Error")
        E_Error = New RALVELIN.Error.RALVELIN_Error(E_Public, Dir_App & "Error")
        E_Date = New RALVELIN.Public._Date
        E_User = New RALVELIN.Public.User
        E_Public.User = E_User
        Mdls_Amval.Mdl_Setting_File_Load()

        E_Data = New Databank("", "", "", E_Public, E_Error, 30, False)
        If Not E_Data.Dir_Server(-1) Then Return False
        If Not E_Data.Database_Open(E_Data.db_Name, E_Data.db_Name, "\", True) Then Return False
        E_Back = New BackUP(E_Data.Con, E_Data.IS_Server)
        Dim Tools As New RALVELIN.Tools.Set_New(E_Data, E_Public, E_Error, E_User)
        Return True
    End Function

    ''' <summary>
    ''' فرم را باز می کند: با cIs_User (یا نام مجوز Name_Form) اول مجوز کاربر به نام مجوز (یا نام فرم)
    ''' بررسی می شود؛ isModal فرم را به صورت پنجره محاوره ای باز می کند و نتیجه آن را برمی گرداند.
    ''' </summary>
    Public Function MDL_Form_Load(ByVal MeForm As System.Windows.Forms.Form, ByVal NewForm As System.Windows.Forms.Form, Optional ByVal cIs_User As Boolean = True, Optional ByVal isModal As Boolean = True, Optional ByVal Name_Form As String = Nothing) As DialogResult
        Try
            If cIs_User Or Name_Form <> Nothing Then
                If E_User.Mdl_User_FormS(If(Name_Form <> Nothing, Name_Form, NewForm.Name), True) = False Then Return DialogResult.None
            End If
            If isModal Then Return NewForm.ShowDialog(MeForm)
            NewForm.Show(MeForm)
        Catch ex As Exception
            E_Error.Error_Box(ex, MeForm)
        End Try
        Return DialogResult.None
    End Function

    ''' <summary>
    ''' فهرست (frm_MSH) یک نوع سند: در حالت انتخاب کد برگزیده را برمی گرداند، وگرنه فهرست درون پنجره
    ''' اصلی باز می ماند و 0 برمی گردد. cIs_User مجوز کاربر به نام نوع سند را بررسی می کند.
    ''' </summary>
    Public Function MDL_Form_RENMENO(ByVal MeForm As System.Windows.Forms.Form, ByVal Noe_Table As Table_Type, Optional ByVal Main_IS_Select As Boolean = False, Optional ByVal cIs_User As Boolean = False, Optional ByVal SQL_Filter As String = Nothing, Optional ByVal Noe_Code As Long = 0, Optional ByVal xCode_Data As Long = 0) As Long
        If cIs_User = True Then If E_User.Mdl_User_FormS(Noe_Table.ToString, True) = False Then Return 0
        Dim Code As Long
        Try
            Dim frm As New frm_MSH(Noe_Table, Main_IS_Select, SQL_Filter, Noe_Code, Code, xCode_Data)
        Catch ex As Exception
            E_Error.Error_Box(ex, MeForm)
        End Try
        Return Code
    End Function

    Public Function MDL_Form_Load(ByVal MeForm As System.Windows.Forms.Form, ByVal NewForm As System.Windows.Forms.Form, Optional ByVal TableCode As VariantType = Nothing, Optional ByVal TableName As String = Nothing, Optional ByVal cIs_User As Boolean = True, Optional ByVal isModal As Boolean = True) As DialogResult

        Try

            ' CObj makes the member access late-bound, so TableCode, TableName and name are looked
            ' up at run time. A form without one of these members raises an exception, which ends
            ' up in the Catch below.
            With CObj(NewForm)
                ' TableCode defaults to Nothing, which is 0 for an enum, so 0 means the form's
                ' TableCode is left as it is.
                If TableCode <> 0 Then .TableCode = TableCode
                ' Comparing a String with Nothing treats Nothing as "", so an empty TableName is
                ' skipped as well.
                If TableName <> Nothing Then .TableName = TableName
                ' If permission is denied, DialogResult.None is returned and the form is never
                ' shown. The check uses the form's Name, so the Name must match a zName set in
                ' MDL_Short_Load.
                If cIs_User = True Then If RALVELIN_User.Mdl_User_FormS(.name, True) = False Then Return Windows.Forms.DialogResult.None
                If isModal = True Then
                    Return NewForm.ShowDialog(MeForm)
                Else
                    ' A non-modal form falls through to the end of the function. This path, a
                    ' denied permission and a caught error therefore all return DialogResult.None.
                    NewForm.Show(MeForm)
                End If
            End With
        Catch ex As Exception
            RALVELIN_Error.Error_Box(ex, MeForm)
        End Try
    End Function


    Public Function MDL_Form_RENMENO(ByVal MeForm As System.Windows.Forms.Form, ByVal cNoe_Form As Z_SH.Noe_RENMENO, Optional ByVal Main_IS_Select As Boolean = False, Optional ByVal cIs_User As Boolean = False, Optional ByVal SQL_Filter As String = Nothing, Optional ByVal Code_Edit As Long = Nothing) As Long

        ' Unlike MDL_Form_Load, the permission check is off by default here. It uses the enum
        ' member's name, which must match the zName of an entry set in MDL_Short_Load.
        If cIs_User = True Then If RALVELIN_User.Mdl_User_FormS(cNoe_Form.ToString, True) = False Then Return 0

        ' The older list kinds carry the code of the matching Table_Type, and frm_MSH shows itself:
        ' in pick mode it hands the chosen code back through its ByRef argument.
        Return MDL_Form_RENMENO(MeForm, CType(cNoe_Form, Table_Type), Main_IS_Select, False, SQL_Filter, Code_Edit)

    End Function
End Module
