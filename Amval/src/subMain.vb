''' <summary>
''' آغاز برنامه (frm_ST_Load تا تاریخ کاری گذاشته نشده Main را صدا می زند) و باز کردن فرمها.
''' </summary>
Module subMain
    ''' <summary>
    ''' Builds the shared objects, opens the database named in DB.DB, checks the licence (without one
    ''' the program ends here), logs the user in, brings the schema up to date and shows the main
    ''' window. frm_ST_Load closes after this returns; the program runs until its last form closes.
    ''' </summary>
    Public Sub Main()
        RALVELIN_Public = New RALVELIN.Public.Poblic(My.Settings.Form_BackColor, My.Settings.cmd_BackColor)
        RALVELIN_Error = New RALVELIN.Error.RALVELIN_Error(RALVELIN_Public)
        RALVELIN_Date = New RALVELIN.Public._Date
        RALVELIN_User = New RALVELIN.Public.User
        RALVELIN_Public.User = RALVELIN_User
        ID_SYS_TMP = Process.GetCurrentProcess.Id
        Mdl_Setting_File_Load()

        RALVELIN_Data = New RALVELIN.Data.Databank(Nothing, Nothing, Nothing, RALVELIN_Public, RALVELIN_Error)
        If Not RALVELIN_Data.Dir_Server() Then End
        If Not RALVELIN_Data.Database_Open(RALVELIN_Data.db_Name, RALVELIN_Data.db_Name, "", True, frm_ST_Load) Then End
        ' The controls of RALVELIN.Tools read and report through the same objects.
        Dim Tools As New RALVELIN.Tools.Set_New(RALVELIN_Data, RALVELIN_Public, RALVELIN_Error, RALVELIN_User)

        RALVELIN_Lock = New RALVELIN.HardLock.E_Lock(RALVELIN_Error, RALVELIN_Public)
        If Not RALVELIN_Lock.Check_Lock(RALVELIN.HardLock.E_Lock.xNoe_Software.Amval, Update_Date, IS_Terial) Then End

        MDL_Short_Load()
        ' Three tries at the user code and password; cancelling the code ends the program.
        For I As Integer = 1 To 3
            Dim Code_User As String = RALVELIN_Error.Input_Box("کد کاربر", MeCaption, "1", False, True)
            If Code_User = Nothing Then Exit For
            If Mdl_UserCheck(frm_ST_Load, Val(Code_User), RALVELIN_Error.Input_Box("کلمه عبور", MeCaption, Nothing, True, False)) Then Exit For
        Next
        If RALVELIN_User.z_User.Code_User <= 0 Then Mdl_TryUser()

        Mdl_Setting_Update_Master()
        Mdl_Setting_Data_load()
        MdiMainForm.Show()
    End Sub

    ''' <summary>
    ''' Shows NewForm over MeForm, modal or not. With cIs_User the user needs the right named like
    ''' the form (MDL_Short_Load); without it None comes back and nothing is shown.
    ''' </summary>
    Public Function MDL_Form_Load(ByVal MeForm As Form, ByVal NewForm As Form, Optional ByVal cIs_User As Boolean = True, Optional ByVal isModal As Boolean = True) As DialogResult
        If NewForm Is Nothing OrElse NewForm.IsDisposed Then Return DialogResult.None
        If cIs_User AndAlso Not RALVELIN_User.Mdl_User_FormS(NewForm.Name, True) Then Return DialogResult.None
        Dim Owner As Form = If(MeForm IsNot Nothing AndAlso MeForm.Visible, MeForm, Nothing)
        If isModal Then Return NewForm.ShowDialog(Owner)
        NewForm.Show(Owner)
        Return DialogResult.None
    End Function
End Module
