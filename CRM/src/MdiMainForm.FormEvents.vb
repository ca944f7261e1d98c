' Runs the CRM's main MDI window. The constructor makes the form an MDI container, wires the
' e-mail, SMS and VoIP controls to their handlers, and starts two one-shot timers: one refreshes
' data and one checks for an update. Load shows a wait message and starts Time_First_Load, whose
' single tick loads events, the desktop and the menus before removing that message. Closing asks
' for confirmation, logs out and can back up the database, and FormClosed ends the process. Resize
' parks both slide-out panels just past the left edge.
Imports System.ComponentModel
Imports DevExpress.XtraCharts
Imports RALVELIN.Data
Imports CRM.Z_MVC
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.Error
Imports RALVELIN.Public
Imports RALVELIN.Tools

Partial Public Class MdiMainForm
    Inherits RALVELIN.Tools.Form

    ''' <summary>
    ''' Button1 is hidden in the constructor, and its body compiles only when NAMES_HIDDEN is
    ''' defined; otherwise a click does nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
#If NAMES_HIDDEN Then
        Dim frm As New frm_RPT_S(Table_Type.E_Moshtari_Asli, UC_RPT_Contact.EN_Noe_Report.Report)
        frm.ShowDialog()
#End If
    End Sub

    Sub New()
        ' This call is required by the designer. 
        InitializeComponent()
        Button1.Visible = False
        ' Add any initialization after the InitializeComponent() call.
        Me.IsMdiContainer = True
        ' Setting IsMdiContainer adds an MdiClient to Controls; it is found here, given the form's
        ' back colour with no image, and brought to the front of the z-order.
        For Each ctl As Control In Me.Controls
            Try
                If TypeOf ctl Is MdiClient Then
                    ctl.BackColor = Me.BackColor
                    ctl.BackgroundImage = Nothing
                    ctl.BringToFront()
                End If
            Catch ex As InvalidCastException

            End Try
        Next
        ' The communication controls are wired before the status labels are filled and the
        ' graphics are loaded.
        Load_Oject_Setting()
        TslUser.Text = "كاربر: " & E_User.z_User.Name_User
        TslDate.Text = E_Date.Mdl_Date_sale(Now, "")
        WindowState = FormWindowState.Maximized
		MdlsGraphic.Mdl_GraphicLoad(Me, Name, 1)
		' Update_Time disposes this timer on its first tick, so the update check runs once, 20
		' seconds after construction.
		Dim x As New Timer
		x.Interval = 20000
		x.Enabled = True
		AddHandler x.Tick, AddressOf Update_Time

		' Load_OLTB_Table disposes this timer too, so the data refresh runs once, about half a
		' second after construction.
		Dim Tmr_System_Loader As New Timer
		Tmr_System_Loader.Interval = 500
		Tmr_System_Loader.Enabled = True
		AddHandler Tmr_System_Loader.Tick, AddressOf Load_OLTB_Table
    End Sub

	Private Sub Load_OLTB_Table(ByVal sender As Object, ByVal e As EventArgs)
		' The timer is stopped and disposed before the refresh, so a slow F_Refresh_OLTP is never
		' re-entered by a later tick. Clearing sender only clears the local parameter.
		sender.Enabled = False
		sender.Dispose()
		sender = Nothing
		Mdls_Amval.F_Refresh_OLTP(Me)
	End Sub
    Private Sub Load_Oject_Setting()
        Z_Email1._New(E_Data, E_Error, E_Public, E_User, E_Date, Encript_Atach)
        ' A received e-mail made an incoming letter (with the incoming-letter right), and the event
        ' of each e-mail kept.
        AddHandler Z_Email1.Z_Letter, Sub(F, M) MDL_Form_Load(F, New frm_AN_Recive(M), True, True, "frm_C_Andicator_Recive")
        AddHandler Z_Email1.Email_Recived, Sub(F, C) Mdls_Event.Event_Save(F, Event_Class.Event_Type.ET_Email_Recive, C)
        Z_SMS1._New(E_Data, E_Error, E_Public, E_User, E_Date)
        AddHandler Z_SMS1.Find_SMS_Name, AddressOf Mdls_SMS.Find_SMS_Name
        AddHandler Z_SMS1.Z_Contact, AddressOf Mdls_SMS.SMS_Contact
        AddHandler Z_SMS1.Z_Tamas, AddressOf Mdls_SMS.SMS_Tamas
        AddHandler CallLine1.Find_Number, AddressOf Mdls_Voip.Find_Voip_Name
        ' The SMS poll runs every second, and only when SMS is visible; this timer is never
        ' stopped here.
        If Visible_SMS Then
            Dim x As New Timer
            x.Interval = 1000
            x.Enabled = True
            AddHandler x.Tick, AddressOf SMS_Time
        End If
        Z_Email1.Visible = Visible_Email
        CallLine1.Visible = Visible_Voip
        Z_SMS1.Visible = Visible_SMS
		Dim z As New Cls_User_Setting
		' Lists the code and name of every user whose BGN column equals 1, taking the column and
		' table names from Cls_User_Setting.
		Z_SMS1.SQL_User_List = "Select " & z.Code_User.DB_Name & "," & z.Name_User.DB_Name & " From " & z.Z_Name_Table & " Where BGN = 1"
		Dim x1 As New FM_View_List(Me, MT_FM, Encript_Pass, Encript_Atach)

    End Sub

	Private Sub Update_Time(ByVal sender As Object, ByVal e As EventArgs)
		Dim Updata_Sytetia As New Update_Sytetia("CRM.Net", My.Application.Info.Version.ToString)
		' Load_Version answers through Load_Version_Completed: the update caption when a newer
		' version is served, Nothing otherwise.
		AddHandler Updata_Sytetia.Load_Version_Completed, Sub(Result As String)
		                                                     Me.TSL_Update.Text = Result
		                                                     ' In VB, comparing a String with Nothing treats
		                                                     ' Nothing as an empty string, so the label is hidden
		                                                     ' for both Nothing and "".
		                                                     Me.TSL_Update.Visible = Result <> Nothing
		                                                 End Sub
		Updata_Sytetia.Load_Version()
		' The handler is attached before Load_Version is called, and the timer is disposed after
		' its first tick.
		sender.Enabled = False
		sender.Dispose()
	End Sub

    Private Sub MdiMainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load


        E_Public.Mdl_Chang_Lang(Poblic.Zen_Noe_Lang.Persian)
        Z_Date1.Reset()

		Me.AllowDrop = True
		' The tick comes only after Load returns and the message loop resumes, so the heavy
		' loading runs after the form is shown; the wait message stays until that tick removes it.
		E_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
		Time_First_Load.Interval = 100
		Time_First_Load.Enabled = True
		' VoIP connects only for users whose extension is greater than zero.
		If (E_User.z_User.Extention > 0) Then
			Mdls_Voip.Voip_Connect(Me, CallLine1)
		End If


		Dim Data As New Databank("RALVELIN_CRM", E_Data.db_UserName, E_Data.db_Password, E_Public, E_Error, 30, False)
		If Data.Dir_Server(-1) Then
			If Data.Database_Open("E_Atachment", "E_Atachment", "\", True, Me) Then
				Data = Nothing
			End If
		End If
		' Opening a database hands its connection to E_Public for the user log; the log stays in the CRM's.
		E_Public.Connection = E_Data.Con
	End Sub

	Private Sub Time_First_Load_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Time_First_Load.Tick
		' The timer is disabled first, so the first-load work runs exactly once.
		Time_First_Load.Enabled = False
		Mdls_Event.MDL_Event_Load(Me)
		' The event handler is called directly, so events appear at once instead of after the
		' first Time_Event interval.
		Time_Event_Tick(Me.Time_Event, Nothing)
		Me.Desktop_Reset()
		Me.Desktop_Load()
		MdiMainForm_Events.Main_SMS_Date(Me.Tsl_Tavalod_KH)
		RENMENO(True)
		Me.SH_Create()
		' The wait message is removed last, once the desktop and the menus are built.
		E_Public.Mdl_Wait_Remove(Me)
	End Sub

	Private Sub خروجToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub MdiMainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A Windows shutdown skips the confirmation, the logout, the backup and the lock logout,
        ' and the form simply closes.
        If e.CloseReason <> CloseReason.WindowsShutDown Then
            If E_Error.MDL_MsgBox("آيا مايل به خروج از نرم افزار هستيد", RALVELIN_Error.Noe_Msgbox.YesNo, "", RALVELIN_Error.Noe_Button.No) = MsgBoxResult.Yes Then
                E_Public.User_Log(User.ZS_User_Log.Log_Out, Nothing, Nothing)
                If E_Back.Back_UP_Auto Then
                    E_Back.BackUp_Auto(Me, E_Data.db_Name)
                End If
                CallLine1.Logoff()
                RALVELIN_Lock.Logout()
                Try
                    ' Any failure of the closing animation is ignored, so it never blocks the
                    ' exit.
                    AnimateWindow(Me.Handle.ToInt32, 300, winHide Or winBlend)
                Catch ex As Exception

                End Try
            Else
                ' Answering No cancels the close and leaves the application running.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' End terminates the whole process, so the application exits even if other forms or timers are
    ''' still alive.
    ''' </summary>
    Private Sub MdiMainForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub

	''' <summary>
	''' While the report toggle shows "&lt;", a click on the form, the status bar or the menu flips
	''' it to "&gt;" and starts Timer1.
	''' </summary>
	Private Sub MdiMainForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click, StatusStrip1.Click, MenuStrip1.Click
		If Me.Show_Panel_Report.Text = "<" Then
			Me.Show_Panel_Report.Text = ">"
			Me.Timer1.Enabled = True
		End If
	End Sub

	Private Sub MdiMainForm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        For x As Integer = 0 To Me.Controls.Count - 1
			' Only controls whose name starts with "BTN_" are checked; on a matching ShortKey, the
			' shortcut stored in Tag is run.
			If Mid(Me.Controls(x).Name, 1, 4) = "BTN_" Then
				Dim aa As Button = Me.Controls(x)
				If e.KeyChar = aa.ShortKey Then

					Mdls_Amval.MDL_Short_Run(Me.Controls(x).Tag)
				End If
			End If
		Next
	End Sub

	Private Sub Mt_ST_Update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_ST_Update.Click, TSL_Update.Click
		' If frm_Update returns Ignore, the process ends.
		If MDL_Form_Load(Me, New frm_Update("CRM.Net", My.Application.Info.Version.ToString, RALVELIN_Lock.Lock_Date, RALVELIN_Lock.GetSerial, G_Form_BackColor, G_Cmd_BackColor), False, True, Nothing) = Windows.Forms.DialogResult.Ignore Then End
	End Sub

	Private Sub MdiMainForm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
		' Example: with a height of 800, a menu of 24 and a status bar of 22, the panel height is
		' 800-24-22-45 = 709 and its top is 24+5+0 = 29, or 62 when the form has no border.
		Report_Panel.Left = -Report_Panel.Width
		Show_Panel_Report.Left = 0
		Show_Panel_Report.Text = ">"

		Dim Y As Integer = IIf(Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None, 33, 0)
		Report_Panel.Height = (Me.Height - MenuStrip1.Height - StatusStrip1.Height - 45)
		Report_Panel.Top = MenuStrip1.Height + 5 + Y
		Show_Panel_Report.Top = Report_Panel.Height - Show_Panel_Report.Height
		Panel1.Left = -Panel1.Width
		Show_Panel.Left = 0
		Show_Panel.Text = ">"

		Panel1.Height = (Me.Height - MenuStrip1.Height - StatusStrip1.Height - 45)
		Panel1.Top = MenuStrip1.Height + 5 + Y
		' This toggle sits 150 pixels above the bottom of Panel1.
		Show_Panel.Top = Panel1.Height - Show_Panel.Height - 150

	End Sub

	Private Sub Mt_S_B_BackDore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mt_S_B_BackDore.Click, Mt_S_B_Setting.Click, Mt_S_B_Restore.Click
		' The handler picks the action by the late-bound name of the clicked menu item.
		Select Case sender.name
			Case Mt_S_B_BackDore.Name
				MDL_Form_Load(Me, New frm_ST_Back_Up(), True, True, Nothing)
			Case Mt_S_B_Restore.Name
				' A successful restore ends the process immediately.
				If E_Back.Restore_Data(E_Data) Then
					End
				End If
			Case Mt_S_B_Setting.Name
				MDL_Form_Load(Me, New frm_ST_Back_UP_Setting(), True, True, Nothing)
		End Select
	End Sub

	''' <summary>
	''' Me.Close goes through FormClosing, so the exit confirmation and the logout still apply.
	''' </summary>
	Private Sub MT_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MT_Exit.Click
		Me.Close()
	End Sub

End Class
