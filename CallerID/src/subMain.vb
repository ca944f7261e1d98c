Imports RALVELIN.HardLock
''' <summary>
''' آغاز برنامه تماسها و باز کردن فرمها.
''' </summary>
Module subMain
    Private Const MeCaption As String = "نرم افزار مدیریت تماسها"

    ''' <summary>
    ''' Builds the shared objects, opens the database named in DB.DB, checks the licence (without one
    ''' the program ends here), logs the user in, brings the Setting row up to date and runs the bar
    ''' (the default instance of frm_Main, which frm_Line and the reports use). CallerID is the CRM's
    ''' caller-ID bar, so it runs under the CRM's licence.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        RALVELIN_Public = New RALVELIN.Public.Poblic(G_Form_BackColor, G_Cmd_BackColor)
        RALVELIN_Error = New RALVELIN.Error.RALVELIN_Error(RALVELIN_Public)
        RALVELIN_Date = New RALVELIN.Public._Date
        RALVELIN_User = New RALVELIN.Public.User
        RALVELIN_Public.User = RALVELIN_User
        Mdl_Setting_File_Load()

        RALVELIN_Data = New RALVELIN.Data.Databank(Nothing, Nothing, Nothing, RALVELIN_Public, RALVELIN_Error)
        If Not RALVELIN_Data.Dir_Server() Then End
        If Not RALVELIN_Data.Database_Open(RALVELIN_Data.db_Name, RALVELIN_Data.db_Name, "", True, frm_ST_Load) Then End
        RALVELIN_Back = New RALVELIN.Data.BackUP(RALVELIN_Data.Con, RALVELIN_Data.IS_Server)
        ' The controls, lists and reports of RALVELIN.Tools work on the same open database.
        Dim Tools As New RALVELIN.Tools.Set_New(RALVELIN_Data, RALVELIN_Public, RALVELIN_Error, RALVELIN_User)

        RALVELIN_Lock = New E_Lock(RALVELIN_Error, RALVELIN_Public)
        If Not RALVELIN_Lock.Check_Lock(E_Lock.xNoe_Software.CRM, Update_Date, IS_Terial) Then End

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
        MDL_Back_UP_Setting()
        ' The chat window (frm_Chat) signs in as the logged-in user.
        RALVELIN.Chat.State.AppState.CurrentUser = RALVELIN_User
        RALVELIN.Chat.State.AppState.ProfileData = RALVELIN_Public
        Application.Run(frm_Main)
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
