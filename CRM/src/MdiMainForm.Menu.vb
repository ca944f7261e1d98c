Imports CRM.Z_MVC.MVC_Classes

Partial Public Class MdiMainForm
    Inherits RALVELIN.Tools.Form

#Region "Menu"
    ''' <summary>
    ''' Menu items that open a screen go through MDL_Short_Run with the name MDL_Short_Load registers
    ''' for it, so a menu item, a shortcut button and a hot key open the same screen. Items that open a
    ''' list open it with the permission of the list's record kind.
    ''' </summary>
    Private Sub Menu_Form_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MT_C_Contacts.Click, MT_F_Faktor.Click,
            MT_K_Khadamat.Click, MT_K_Nobat.Click, MT_F_Naghd_D.Click, MT_F_Naghd_P.Click, MT_F_Hazine.Click, Mt_AN_Tamas.Click,
            Mt_AN_Note.Click, MT_C_Meeting.Click, MT_C_Survery.Click, Mt_AN_Recive.Click, Mt_AN_Send.Click, Mt_Report_Contact.Click,
            Mt_Report_Faktor.Click, Mt_Report_Naghd_D.Click, Mt_Report_Tamas.Click, Mt_Report_Dashboard.Click, Mt_S_ADD_Convert.Click,
            Mt_S_Sanad.Click, TSL_Calender.Click, Mt_SMS_Setting.Click, Mt_SMS_SendOne.Click, Mt_SMS_SendList.Click, Mt_SMS_SendBGN.Click,
            Mt_SMS_Recive_List.Click, Mt_SMS_G_Send.Click, Mt_SMS_Modem_Setting.Click, Mt_SMS_Send_All.Click
        Select Case sender.Name
            Case MT_C_Contacts.Name : MDL_Short_Run("frm_C_Contacts")
            Case MT_F_Faktor.Name : MDL_Short_Run("frm_F_Faktor")
            Case MT_K_Khadamat.Name : MDL_Short_Run("frm_K_Khadamat")
            Case MT_K_Nobat.Name : MDL_Short_Run("frm_K_Nobat")
            Case MT_F_Naghd_D.Name : MDL_Short_Run("frm_F_Naghd_Daryaft")
            Case MT_F_Naghd_P.Name : MDL_Short_Run("frm_F_Naghd_Pardakht")
            Case MT_F_Hazine.Name : MDL_Short_Run("frm_F_Hazine")
            Case Mt_AN_Tamas.Name : MDL_Short_Run("frm_C_Tamas")
            Case Mt_AN_Note.Name : MDL_Short_Run("frm_C_Notes")
            Case MT_C_Meeting.Name : MDL_Short_Run("frm_C_Meeting")
            Case MT_C_Survery.Name : MDL_Short_Run("frm_C_Survey")
            Case Mt_AN_Recive.Name : MDL_Short_Run("frm_C_Andicator_Recive")
            Case Mt_AN_Send.Name : MDL_Short_Run("frm_C_Andicator_Send")
            Case Mt_Report_Contact.Name : MDL_Short_Run("frm_RPT_Contact")
            Case Mt_Report_Faktor.Name : MDL_Short_Run("frm_RPT_Faktor")
            Case Mt_Report_Naghd_D.Name : MDL_Short_Run("frm_RPT_Naghd_D")
            Case Mt_Report_Tamas.Name : MDL_Short_Run("frm_G_Tamas")
            Case Mt_Report_Dashboard.Name : MDL_Short_Run("frm_D_Viewer")
            Case Mt_S_ADD_Convert.Name : MDL_Short_Run("frm_S_ADD_Convert")
            Case Mt_S_Sanad.Name : MDL_Short_Run("frm_ACC_Sanad")
            Case TSL_Calender.Name : MDL_Short_Run("frm_ST_G_Taghvim")
            Case Mt_SMS_Setting.Name : MDL_Short_Run("frm_SMS_Internet")
            Case Mt_SMS_SendOne.Name : MDL_Short_Run("User_SMS")
            Case Mt_SMS_SendList.Name : MDL_Short_Run("frm_SMS_Send_List")
            Case Mt_SMS_SendBGN.Name : MDL_Short_Run("frm_SMS_Status")
            Case Mt_SMS_Recive_List.Name : MDL_Short_Run("frm_SMS_Recive_List")
            Case Mt_SMS_G_Send.Name : MDL_Short_Run("frm_SMS_G_Send")
            Case Mt_SMS_Modem_Setting.Name : MDL_Short_Run("frm_SMS_Setting")
            Case Mt_SMS_Send_All.Name : MDL_Short_Run("frm_SMS_Send_Excell")
        End Select
    End Sub

    Private Sub Menu_List_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MT_C_Contacts_List.Click, MT_C_Camp_List.Click,
            MT_C_Emtiaz_List.Click, MT_C_Tags_List.Click, MT_F_Faktor_List.Click, MT_K_Khadamat_List.Click, MT_K_Nobat_List.Click,
            MT_F_Naghd_D_List.Click, MT_F_Naghd_P_List.Click, MT_F_Hazine_List.Click, Mt_AN_Tamas_E.Click, Mt_AN_Note_E.Click,
            MT_C_Meeting_List.Click, MT_C_Survery_List.Click, Mt_AN_Recive_E.Click, Mt_AN_Send_E.Click, Mt_S_Tahsildar.Click,
            Mt_S_Shobe.Click, Mt_khadamat.Click, Mt_SMS_Setting_Send.Click, Mt_SMS_Send_List.Click
        Dim Noe As Table_Type
        Select Case sender.Name
            Case MT_C_Contacts_List.Name : Noe = Table_Type.C_Contacts
            Case MT_C_Camp_List.Name : Noe = Table_Type.C_Campaign
            Case MT_C_Emtiaz_List.Name : Noe = Table_Type.C_Emtiaz
            Case MT_C_Tags_List.Name : Noe = Table_Type.C_Tags
            Case MT_F_Faktor_List.Name : Noe = Table_Type.F_Faktor
            Case MT_K_Khadamat_List.Name : Noe = Table_Type.K_Khadamat
            Case MT_K_Nobat_List.Name : Noe = Table_Type.K_Nobat
            Case MT_F_Naghd_D_List.Name : Noe = Table_Type.F_Naghd_Daryaft
            Case MT_F_Naghd_P_List.Name : Noe = Table_Type.F_Naghd_Pardakht
            Case MT_F_Hazine_List.Name : Noe = Table_Type.F_Hazine
            Case Mt_AN_Tamas_E.Name : Noe = Table_Type.C_Tamas
            Case Mt_AN_Note_E.Name : Noe = Table_Type.C_Notes
            Case MT_C_Meeting_List.Name : Noe = Table_Type.C_Meeting
            Case MT_C_Survery_List.Name : Noe = Table_Type.C_Survey
            Case Mt_AN_Recive_E.Name : Noe = Table_Type.C_Andicator_Recive
            Case Mt_AN_Send_E.Name : Noe = Table_Type.C_Andicator_Send
            Case Mt_S_Tahsildar.Name : Noe = Table_Type.Visitor
            Case Mt_S_Shobe.Name : Noe = Table_Type.Shobe
            Case Mt_khadamat.Name : Noe = Table_Type.K_Kala
            Case Mt_SMS_Setting_Send.Name : Noe = Table_Type.SMS_Setting_Send
            Case Mt_SMS_Send_List.Name : Noe = Table_Type.SMS_Send
        End Select
        MDL_Form_RENMENO(Me, Noe, False, True)
    End Sub

    Private Sub MT_K_Nobat_View_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MT_K_Nobat_View.Click
        MDL_RENMENO.Load_Scheduler_Nobat(Me, False)
    End Sub
    Private Sub Mt_S_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_S_Refresh.Click
        E_Public.Mdl_Wait(Me)
        Mdls_Amval.F_Refresh_OLTP(Me)
        E_Public.Mdl_Wait_Remove(Me)
    End Sub
    ''' <summary>"مدیریت آدرسها": the address tree ST_ADD, to add, rename and delete its nodes.</summary>
    Private Sub Mt_S_ADD_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_S_ADD_Edit.Click
        RALVELIN.Tools.Zd_Groh.Show_Tree(Me, Mt_S_ADD_Edit.Text, "ST_ADD", "Code_ST_GH", Editable:=True)
    End Sub
    ''' <summary>The birthdays' status label: the group send to the contacts whose birthday is today.</summary>
    Private Sub Tsl_Tavalod_KH_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tsl_Tavalod_KH.Click
        Mdl_SMS_Date_Send(Me, Table_Type.C_Contacts, Strings.Right(MeDate, 5))
    End Sub
    Private Sub Mt_SMS_Recive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_SMS_Recive.Click
        Z_SMS1.Recive_SMS()
    End Sub
    Private Sub Mt_Email_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_Email_User.Click, Mt_Email_Recive.Click,
            Mt_Email_Send.Click, Mt_Email_Reciv_List.Click, Mt_Email_Send_List.Click
        Select Case sender.Name
            Case Mt_Email_User.Name : MDL_Form_Load(Me, New RALVELIN.Email.frm_ST_User_Email(Z_Email1), True, True)
            Case Mt_Email_Recive.Name : MDL_Form_Load(Me, New RALVELIN.Email.frm_Email_Recive(Z_Email1), True, True)
            Case Mt_Email_Send.Name : MDL_Form_Load(Me, New RALVELIN.Email.frm_Email_Send(Z_Email1), True, True)
            Case Mt_Email_Reciv_List.Name : MDL_Form_Load(Me, New RALVELIN.Email.frm_Email_Recive_List(Z_Email1), True, True)
            Case Mt_Email_Send_List.Name : MDL_Form_Load(Me, New RALVELIN.Email.frm_Email_Recive_List(Z_Email1, "Email_Send") With {.Text = Mt_Email_Send_List.Text}, True, True)
        End Select
    End Sub
    ''' <summary>The SMS panel's one-second tick (made in Load_Oject_Setting when the panel is shown).</summary>
    Private Sub SMS_Time(ByVal sender As Object, ByVal e As EventArgs)
        Z_SMS1.SMS_Time()
    End Sub
    Private Sub Mt_ST_About_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_ST_About.Click
        MDL_Form_Load(Me, New RALVELIN.Tools.frm_About(Text), False, True)
    End Sub
#End Region

#Region "Desktop lists"
    ''' <summary>
    ''' Fills the desktop lists: the user's open referrals and notes, and the work plan (meetings) of
    ''' the day in Z_Date1. IS_First also sets the day to today.
    ''' </summary>
    Public Sub RENMENO(ByVal IS_First As Boolean)
        RENMENO_Erja(IS_First)
        RENMENO_Note(IS_First)
        If IS_First Then Z_Date1.Value = MeDate
        RENMENO_Other()
    End Sub
    Public Sub RENMENO_Erja(ByVal IS_First As Boolean)
        Dim Cls As New CRM.Z_MVC.Cls_Tamas_Erja
        Desktop_Fill(DGW_Erja, Cls.RENMENO_Erja(E_User.z_User.Code_User), Nothing)
    End Sub
    Public Sub RENMENO_Note(ByVal IS_First As Boolean)
        Dim Cls As New CRM.Z_MVC.Cls_C_Notes
        Desktop_Fill(DGW_Note, Cls.RENMENO_Notes(E_User.z_User.Code_User), Nothing)
    End Sub
    Public Sub RENMENO_Other()
        Dim Cls As New CRM.Z_MVC.Cls_C_Meeting
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Cls.Code_User_Meeting.Set_Param(Params, E_User.z_User.Code_User)
        Cls.Date_C_Meeting.Set_Param(Params, Z_Date1.Value)
        Dim DT As DataTable = MDL_MVC.E_Data_Select(Me, Cls, Params)
        If DT IsNot Nothing Then DGW_Other.DataSource = DT
    End Sub
    Private Sub Desktop_Fill(ByVal DGW As DataGridView, ByVal SQL As String, ByVal Params As RALVELIN.Data.Databank.RALVELIN_ParametrCollection)
        Dim DT As New DataTable
        If E_Data.Open_Data(Me, DT, SQL, If(Params Is Nothing, Nothing, Params.Params), False) Then DGW.DataSource = DT
    End Sub
    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRefresh.Click
        RENMENO_Other()
    End Sub
    Private Sub Z_Date1_Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Z_Date1.Z_KeyLost
        RENMENO_Other()
    End Sub

    ''' <summary>
    ''' In list edit mode (cIS_Edit) a desktop box is dragged by its body and resized from its
    ''' bottom-left corner (the layout is right to left); the grids and the form pass the mouse on.
    ''' </summary>
    Private Sub GR_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GR_Erja.MouseDown, GR_Note.MouseDown, GR_Other.MouseDown
        If cIS_Edit = False Or e.Button <> MouseButtons.Left Then Exit Sub
        xObj = sender
        xX = e.X
        xY = e.Y
        xSize = e.X < 12 And e.Y > sender.Height - 12
        xMove = Not xSize
    End Sub
    Private Sub GR_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GR_Erja.MouseMove, GR_Note.MouseMove, GR_Other.MouseMove,
            DGW_Erja.MouseMove, DGW_Note.MouseMove, DGW_Other.MouseMove, Me.MouseMove
        If cIS_Edit = False Then Exit Sub
        If xObj Is Nothing Or (xMove = False And xSize = False) Then
            sender.Cursor = If(TypeOf sender Is GroupBox AndAlso e.X < 12 And e.Y > sender.Height - 12, Cursors.SizeNESW, Cursors.Default)
            Exit Sub
        End If
        Dim P As Point = xObj.PointToClient(Control.MousePosition)
        If xMove Then
            xObj.Left += P.X - xX
            xObj.Top += P.Y - xY
        Else
            xObj.Left += P.X
            xObj.Width = Math.Max(100, xObj.Width - P.X)
            xObj.Height = Math.Max(60, P.Y)
        End If
    End Sub
    Private Sub GR_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GR_Erja.MouseUp, GR_Note.MouseUp, GR_Other.MouseUp
        xMove = False
        xSize = False
        xObj = Nothing
    End Sub
#End Region

#Region "Shortcut buttons"
    ''' <summary>
    ''' "مديريت ميانبرها": Edit lets the shortcut buttons be added, moved, edited and removed; Save
    ''' writes them for the user (S_User_ShortCut) and leaves edit mode.
    ''' </summary>
    Private Sub TL_Short_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TL_Short_Edit.Click, TL_Short_New.Click, TL_Short_Save.Click
        Select Case sender.Name
            Case TL_Short_Edit.Name
                cIS_Edit = True
                TL_Short_Edit.Enabled = False
                TL_Short_New.Enabled = True
                TL_Short_Save.Enabled = True
            Case TL_Short_New.Name
                Dim Frm As New frm_ST_Shotcut With {.TableCode = 0}
                Frm.xBTN.BackColor = G_Cmd_BackColor
                If Frm.ShowDialog(Me) = DialogResult.Yes Then
                    Dim XBTn As Button = Frm.xBTN
                    AddHandler XBTn.Click, AddressOf xBTn_Click
                    AddHandler XBTn.MouseDown, AddressOf xBTn_MouseDown
                    AddHandler XBTn.MouseMove, AddressOf xBTn_MouseMove
                    AddHandler XBTn.MouseUp, AddressOf xBTn_MouseUp
                    XBTn.Top = MenuStrip1.Bottom + 10
                    XBTn.Left = ClientSize.Width - XBTn.Width - 10
                    MyBase.Controls.Add(XBTn)
                    XBTn.BringToFront()
                End If
            Case TL_Short_Save.Name
                cIS_Edit = False
                TL_Short_Edit.Enabled = True
                TL_Short_New.Enabled = False
                TL_Short_Save.Enabled = False
                Shortcut_Save()
        End Select
    End Sub
    ''' <summary>Replaces the user's saved shortcut buttons with the ones on the form now.</summary>
    Public Function Shortcut_Save() As Boolean
        Dim Prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Prm.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
        If E_Data.ExecuteNonquery(Me, "Delete From S_User_ShortCut Where Code_User = @Code_User", CommandType.Text, Prm.Params, True, 0) = False Then Return False
        For Each xBTn As Control In MyBase.Controls
            If Mid(xBTn.Name, 1, 4) <> "BTN_" Then Continue For
            Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
            P.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
            P.Add("@USH_Name", SqlDbType.NVarChar, Mid(xBTn.Name, 5), False, 50)
            P.Add("@cWidth", SqlDbType.Int, xBTn.Width, False, 0)
            P.Add("@cHeight", SqlDbType.Int, xBTn.Height, False, 0)
            P.Add("@cTop", SqlDbType.Int, xBTn.Top, False, 0)
            P.Add("@cLeft", SqlDbType.Int, xBTn.Left, False, 0)
            P.Add("@cColor", SqlDbType.Int, ColorTranslator.ToWin32(xBTn.BackColor), False, 0)
            P.Add("@HotKey", SqlDbType.NVarChar, CType(xBTn, Button).ShortKey, False, 10)
            P.Add("@Caption", SqlDbType.NVarChar, xBTn.Text, False, 50)
            P.Add("@Operation", SqlDbType.NVarChar, xBTn.Tag, False, 50)
            If E_Data.ExecuteNonquery(Me, "Insert Into S_User_ShortCut (Code_User,USH_Name,cWidth,cHeight,cTop,cLeft,cColor,HotKey,Caption,Operation) " &
                                      "Values (@Code_User,@USH_Name,@cWidth,@cHeight,@cTop,@cLeft,@cColor,@HotKey,@Caption,@Operation)", CommandType.Text, P.Params, True, 0) = False Then Return False
        Next
        Return True
    End Function
#End Region

End Class
