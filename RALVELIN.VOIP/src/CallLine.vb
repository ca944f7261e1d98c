' A Windows Forms control that shows the state of one telephone line and relays the call events of
' its Z_Asterisk object to the host. Handlers bound to Asterisk pass each event through a stored
' delegate and Me.Invoke, so labels, the timer and the Status image are changed on the control's
' own thread. The host is then asked to fill a Z_Contact through Find_Number, and it receives
' Call_Log, Call_Save and Pic_Click. Connect stores the Zip_Code that conv_teltoTel reads, so it
' should run before any call event arrives. Outgoing calls start from the Z_Call dialogs or from
' Z_Originate.
Imports AsterNET
Imports RALVELIN.Public

Public Class CallLine
    Inherits System.Windows.Forms.UserControl

#Region "Event"
    ''' <summary>
    ''' RaiseEvent is synchronous, so a handler must fill the Z_Contact it is given (Code_CRM,
    ''' Name_Contact) before returning; the caller reads those fields right after the event.
    ''' </summary>
    Public Event Find_Number(ByVal Meform As Form, ByVal MyContact As Z_Contact)
    Public Event Call_Log(ByVal Sender As Object, ByVal LogString As String)
    Public Event Call_Save(ByVal Sender As Object, ByVal Tel_Number As String, ByVal UniqueId As String)
    Public Event Pic_Click(ByVal Sender As Object, ByVal MyContact As Z_Contact)
#End Region

#Region "Var"
    ''' <summary>
    ''' Declared WithEvents so that the Handles Asterisk.* clauses below bind to this instance.
    ''' </summary>
    Public WithEvents Asterisk As New Z_Asterisk
    ''' <summary>
    ''' UniqueId of the current incoming or outgoing call. It is set before FindContactName, so the
    ''' Notification and cmdCallIn both carry this call's id.
    ''' </summary>
    Dim uniqueID_Line As String

    'Tick Timer part
    Dim Seond_Number As Long = 0
    ''' <summary>
    ''' Height captured right after InitializeComponent. Logs_Visible restores the control to this
    ''' height.
    ''' </summary>
    Dim Max_H As Integer


    Public Property Zip_Code As String
    Public Property Pish_Code As String

#End Region

#Region "Property"

    ''' <summary>
    ''' The getter reads the label. The setter also pushes the value into Asterisk, so the two stay
    ''' in step.
    ''' </summary>
    Public Property Line_Number() As String
        Get
            Return lblLine.Text
        End Get
        Set(ByVal Line_Num As String)
            Asterisk.Line_Number = Line_Num
            lblLine.Text = Line_Num
        End Set
    End Property

    ''' <summary>
    ''' Stored on Asterisk first, then mapped to a button image. A value not listed in the Select
    ''' leaves the current image in place.
    ''' </summary>
    Public Property Status() As Z_Asterisk.Status_Line
        Get
            Return Asterisk.Status
        End Get
        Set(ByVal SatatX As Z_Asterisk.Status_Line)
            Asterisk.Status = SatatX
            Select Case SatatX
                Case Z_Asterisk.Status_Line.UnRegister
                    cmdCallIn.BackgroundImage = Global.Resources.ButtonImages.Telephone_Ringer_icon
                Case Z_Asterisk.Status_Line.RingIN
                    cmdCallIn.BackgroundImage = Global.Resources.ButtonImages.ringing_in
                Case Z_Asterisk.Status_Line.RingOUT
                    cmdCallIn.BackgroundImage = Global.Resources.ButtonImages._in
                Case Z_Asterisk.Status_Line.OFFHook
                    cmdCallIn.BackgroundImage = Global.Resources.ButtonImages.hook
                Case Z_Asterisk.Status_Line.UP
                    cmdCallIn.BackgroundImage = Global.Resources.ButtonImages.out
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Setting this in either direction resets Height to the height captured in the constructor.
    ''' </summary>
    Public Property Logs_Visible As Boolean
        Get
            Return txt_Logs.Visible
        End Get
        Set(ByVal value As Boolean)
            txt_Logs.Visible = value
            Me.Height = Max_H
        End Set
    End Property

#End Region


#Region "Public"


    ''' <summary>
    ''' Resets the display and stops the counter. It runs in the constructor and at the start of
    ''' each incoming or outgoing call. It does not run on answer or hangup, so the last number and
    ''' seconds stay on screen after hangup.
    ''' </summary>
    Private Sub ClearForm()
        lblNumber.Text = ""
        lblNum_1.Text = ""
        lblNum_2.Text = ""
        lblNum_3.Text = ""
        lblName.Text = ""
        lblTime.Text = ""
        Seond_Number = 0
        lblSecond.Text = ""
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Constructor system
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Max_H = Me.Height
        ClearForm()
    End Sub


    ''' <summary>
    ''' Call Function For Call On Phone
    ''' </summary>
    ''' <param name="Name_CC"></param>
    ''' <param name="Tel1"></param>
    ''' <param name="Tel2"></param>
    ''' <param name="Fax"></param>
    ''' <param name="Mobile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Z_Call(ByVal Name_CC As String, ByVal Tel1 As String _
                                        , ByVal Tel2 As String, ByVal Fax As String _
                                        , ByVal Mobile As String) As Boolean

        ' Shows frm_Call modally with this control and Pish_Code. Dispose is called explicitly
        ' because a form shown with ShowDialog is not disposed when it closes. The function always
        ' returns True, whatever happens in the dialog.
        Dim frmcall As frm_Call
        frmcall = New frm_Call(Me, Name_CC, Tel1, Tel2, Fax, Mobile, Pish_Code)
        frmcall.ShowDialog()
        frmcall.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Call Function For Call On Phone
    ''' </summary>
    ''' <param name="Name_CC"></param>
    ''' <param name="Tel_List"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Z_Call(ByVal Name_CC As String, ByVal Tel_List As String(,)) As Boolean
        ' Same flow as the overload above, but the numbers come as a two-dimensional array.
        Dim frmcall As frm_Call
        frmcall = New frm_Call(Me, Name_CC, Tel_List, Pish_Code)
        frmcall.ShowDialog()
        frmcall.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Call From System
    ''' </summary>
    ''' <param name="Distination"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Z_Originate(ByVal Distination As String) As Boolean
        ' Returns False for a blank destination or when Asterisk.Login is False. Otherwise it
        ' echoes the number into txt_Tel and returns Asterisk's originate result.
        If Distination.Trim <> "" Then

            If (Asterisk.Login) Then
                Me.txt_Tel.Text = Distination
                Return Asterisk.Z_Originate(Distination)
            End If
        End If
        Return False

    End Function

    ''' <summary>
    ''' Login And Connect Server TO Get EVENT
    ''' </summary>
    ''' <param name="Line_Number">Line Number User</param>
    ''' <param name="hostname">IP Server</param>
    ''' <param name="port">Port Connect</param>
    ''' <param name="username">name_User</param>
    ''' <param name="password">Password SERVER</param>
    ''' <param name="Zip_Code">Zip_Code For Number</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Connect(ByVal Line_Number As String, ByVal hostname As String, _
                            ByVal port As Integer, ByVal username As String, _
                            ByVal password As String, ByVal Zip_Code As String, ByVal Pish_Code As String) As Boolean

        ' An empty Line_Number keeps the current label and Asterisk line, but the empty value is
        ' still passed to Asterisk.Connect.
        If Line_Number <> "" Then
            Me.Line_Number = Line_Number
        End If

        ' Saved here because conv_teltoTel strips Zip_Code from every incoming and outgoing
        ' number.
        Me.Zip_Code = Zip_Code
        Me.Pish_Code = Pish_Code

        Return Asterisk.Connect(Line_Number, hostname, port, username, password)
    End Function

    ''' <summary>
    ''' Disconnect Event 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Logoff()
        Asterisk.Logoff()
    End Sub

#End Region

#Region "Private"

    ''' <summary>
    ''' Normalizes a caller ID with an ordered chain of prefix rewrites, where each rule sees the
    ''' result of the ones before it. In VB, comparing with Nothing is also true for an empty
    ''' string, so "" returns Nothing. Example with Zip_Code "051": "9123456789" matches no prefix
    ''' and does not start with 0, but its length is over 8, so the result is "09123456789".
    ''' </summary>
    Private Function conv_teltoTel(ByVal Tel As String) As String
        If Tel = Nothing Then
            Return Nothing
        End If
        '98
        If Strings.Left(Tel, 4) = "9821" Then
            Tel = "0" & Mid(Tel, 5)
        End If
        ' After the "9821" rule the value starts with "0", so this rule cannot fire a second time
        ' on the same number.
        If Strings.Left(Tel, 3) = "982" Then
            Tel = "0" & Mid(Tel, 4)
        End If
        ' This runs after the 98 rules, so "0098…" becomes "98…" without being reduced further by
        ' them.
        If Strings.Left(Tel, 4) = "0098" Then
            Tel = "98" & Mid(Tel, 5)
        End If

        'ZipcompanyText
        If Strings.Left(Tel, Zip_Code.Length) = Zip_Code Then
            ' Strips the local zip prefix, for example "0511234567" with Zip_Code "051" becomes
            ' "1234567".
            Tel = Mid(Tel, Zip_Code.Length + 1)
        End If

        '21
        If Strings.Left(Tel, 2) = "21" Then
            Tel = "0" & Mid(Tel, 3)
        End If

        ' Tel=0--------
        If Strings.Left(Tel, 1) = "0" Then
            ' Every number that now starts with "0" gets a second leading "0", so "0887766"
            ' becomes "00887766".
            Tel = "0" & Tel
        End If

        ' Tel=0--------
        If Tel.Length > 8 And Strings.Left(Tel, 1) <> "0" Then
            ' A number longer than 8 digits without a leading "0" gets one. Numbers already
            ' handled by the previous rule start with "0" and are skipped.
            Tel = "0" & Tel
        End If
        '--------
        If Strings.Left(Tel, Zip_Code.Length) = Zip_Code Then
            ' A second zip strip, which catches a zip prefix that only appears once the zeros
            ' above are added.
            Tel = Mid(Tel, Zip_Code.Length + 1)
        End If
        Return Tel
    End Function

    Private Sub txt_Tel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Tel.KeyPress
        ' Enter (Chr(13)) dials the typed number, the same as clicking Button2.
        If e.KeyChar = Chr(13) Then
            Button2_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Z_Originate(txt_Tel.Text)
    End Sub
    ''' <summary>
    ''' Disposing the control also logs the line off Asterisk.
    ''' </summary>
    Private Sub CallLine_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'cleanup
        Asterisk.Logoff()
    End Sub
    '--------- Timer Tick
    Private Sub Time1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick adds one. The call handlers also call this directly right after enabling the
        ' timer, so the label shows 1 at once instead of staying blank until the first tick.
        Seond_Number += 1
        lblSecond.Text = Seond_Number & " ثانیه"
    End Sub
    Private Sub cmdCallIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCallIn.Click
        ' Raises Call_Save with the shown number and the UniqueId of the last call set up on this
        ' line.
        Z_Not_Form_Call_Save(Me, lblNumber.Text, uniqueID_Line)
    End Sub

#End Region

#Region " Z_Asterisk.New_Call_IN_ALL "

    Public Delegate Sub New_Call_IN_ALL_Handler(ByVal CalleID As String, ByVal UniqueId As String)
    ''' <summary>
    ''' The delegate is created once as a field and reused for every Invoke.
    ''' </summary>
    Dim New_Call_IN_All_EventArgs As New New_Call_IN_ALL_Handler(AddressOf New_Call_IN_ALL)
    Private Sub Asterisk_Z_Call_IN_ALL(ByVal sender As Object, ByVal CalleID As String, ByVal UniqueId As String) Handles Asterisk.Z_Call_IN_ALL
        ' Invoke blocks the raising thread until New_Call_IN_ALL has finished on the control's
        ' thread. It needs the control's window handle to exist.
        Me.Invoke(New_Call_IN_All_EventArgs, CalleID, UniqueId)

    End Sub
    Public Sub New_Call_IN_ALL(ByVal CalleID As String, ByVal UniqueId As String)
        ' Entries are logged only while the log box is visible. Each new entry is put above the
        ' older text.
        If txt_Logs.Visible = False Then Exit Sub
        Dim Tel_Number As String = conv_teltoTel(CalleID)
        Dim Str_TXT_logs As String = Nothing
        Dim cnt As New Z_Contact(Tel_Number)

        RaiseEvent Find_Number(Me.ParentForm, cnt)
        ' A Code_CRM above zero means the host's Find_Number handler matched a record.
        If cnt.Code_CRM > 0 Then
            Str_TXT_logs = "[" & cnt.Code_CRM & "] " & Tel_Number & " - " & cnt.Name_Onvan
        Else
            Str_TXT_logs = "[Unknown] " & Tel_Number

        End If
        txt_Logs.Text = Str_TXT_logs & vbCrLf & txt_Logs.Text
    End Sub

#End Region

#Region " Z_Asterisk.Z_Call_Log "
    'Status
    Public Delegate Sub New_Call_Log(ByVal LogString As String)
    Private Sub Asterisk_Z_Call_Log(ByVal sender As Object, ByVal LogString As String) Handles Asterisk.Z_Call_Log
        ' Marshalled like the others. Event_Call_Log then re-raises the text with a CRLF added.
        Me.Invoke(New_Call_LogE, LogString)
    End Sub

    Public Sub Event_Call_Log(ByVal LogString As String)
        RaiseEvent Call_Log(Me, LogString & vbCrLf)
    End Sub
    Dim New_Call_LogE As New New_Call_Log(AddressOf Event_Call_Log)

#End Region

#Region " Z_Asterisk.New_Call_IN "

    Public Delegate Sub New_Call_IN_Handler(ByVal CalleID As String, ByVal CalleID_Name As String, ByVal UniqueId As String)
    Dim ZCallIN As New New_Call_IN_Handler(AddressOf New_Call_IN)
    Private Sub Asterisk_Z_Call_Ring_IN(ByVal sender As Object, ByVal CalleID As String, ByVal CalleID_Name As String, ByVal UniqueId As String) Handles Asterisk.Z_Call_Ring_IN
        Me.Invoke(ZCallIN, CalleID, CalleID_Name, UniqueId)
    End Sub
    ''' <summary>
    ''' Call IN
    ''' </summary>
    ''' <param name="CalleID"></param>
    ''' <param name="CalleID_Name"></param>
    Public Sub New_Call_IN(ByVal CalleID As String, ByVal CalleID_Name As String, ByVal UniqueId As String)
        ' ClearForm runs first, so the previous call's labels and seconds reset and the counter
        ' restarts at 1.
        ClearForm()
        Dim Tel_Number As String = conv_teltoTel(CalleID)
        lblNumber.Text = Tel_Number
        Timer1.Enabled = True
        Time1_Tick(Timer1, Nothing)

        ' The switch's caller name is kept only for numbers of three characters or fewer. For
        ' longer numbers the name must come from the host lookup.
        If Len(Tel_Number) > 3 Then
            CalleID_Name = Nothing
        End If
        uniqueID_Line = UniqueId
        FindContactName(Tel_Number, CalleID_Name)
        ' Status is set last, which swaps the call button image to the ringing one.
        Status = Z_Asterisk.Status_Line.RingIN
    End Sub

#End Region

#Region " Z_Asterisk.New_Call_OUT "

    Public Delegate Sub New_Call_Out_Handler(ByVal CalleID As String, ByVal UniqueId As String)
    Dim New_Call_Out_EventArgs As New New_Call_Out_Handler(AddressOf New_Call_Out)
    Private Sub Asterisk_Z_Call_Ring_Out(ByVal sender As Object, ByVal CalleID As String, ByVal UniqueId As String) Handles Asterisk.Z_Call_Ring_Out
        Me.Invoke(New_Call_Out_EventArgs, CalleID, UniqueId)
    End Sub

    ''' <summary>
    ''' Call Out
    ''' </summary>
    ''' <param name="CalleID"></param>
    Public Sub New_Call_Out(ByVal CalleID As String, ByVal UniqueId As String)
        ClearForm()
        Dim Tel_Number As String = conv_teltoTel(CalleID)
        lblNumber.Text = Tel_Number
        Timer1.Enabled = True
        Time1_Tick(Timer1, Nothing)
        uniqueID_Line = UniqueId
        ' An outgoing call passes no caller name, and IsRing False means no Notification popup is
        ' shown.
        FindContactName(Tel_Number, Nothing, False)
        Status = Z_Asterisk.Status_Line.RingOUT
    End Sub

#End Region

#Region " Z_Asterisk.New_Call_UP "

    Public Delegate Sub New_UP_Handler(ByVal CallerID As String)
    Dim New_UP_Eventargs As New New_UP_Handler(AddressOf New_Call_UP)
    Private Sub Asterisk_Z_Call_UP(ByVal sender As Object, ByVal CallerID As String) Handles Asterisk.Z_Call_UP
        Me.Invoke(New_UP_Eventargs, CallerID)

    End Sub
    ''' <summary>
    ''' Handle Event Up 
    ''' </summary>
    ''' <param name="CallerID">Number of Line UP</param>
    Public Sub New_Call_UP(ByVal CallerID As String)
        ' ClearForm is not called on answer, so the seconds continue from the ringing count, and
        ' the direct tick adds one more.
        Timer1.Enabled = True
        Time1_Tick(Timer1, Nothing)
        Dim Tel_Number As String = conv_teltoTel(CallerID)
        lblNumber.Text = Tel_Number
        Status = Z_Asterisk.Status_Line.UP
    End Sub
#End Region

#Region " Z_Asterisk.UnRegister_Line "
    Public Delegate Sub New_Hangup_Handler()
    Dim New_Hangup_EvebtArgs As New New_Hangup_Handler(AddressOf New_Hangup)
    Private Sub Asterisk_Z_Hang_Up(ByVal sender As Object) Handles Asterisk.Z_Hang_Up
        Me.Invoke(New_Hangup_EvebtArgs)
    End Sub

    Public Sub New_Hangup()
        ' Only the counter stops here. The number, name and seconds stay shown until the next
        ' call.
        Timer1.Enabled = False
        Status = Z_Asterisk.Status_Line.OFFHook
    End Sub

#End Region

#Region "Tools"
    Private Sub FindContactName(ByVal Tel_Number As String, ByVal CalleID_Name As String, Optional ByVal IsRing As Boolean = True)
        ' A number below 4, non-numeric text, or Nothing skips the lookup.
        If Val(Tel_Number) < 4 Then Exit Sub

        ' The host fills the contact. When it finds no name, the switch-supplied CalleID_Name is
        ' used, and the label then shows Name_Onvan.
        Dim cnt As New Z_Contact(Tel_Number)
        RaiseEvent Find_Number(Me.ParentForm, cnt)
        If cnt.Name_Contact = Nothing Then cnt.Name_Contact = CalleID_Name
        lblName.Text = cnt.Name_Onvan

        If IsRing Then
            ' One Notification is created for each ringing call. Its two events are forwarded
            ' below as this control's own events.
            Dim Z_Not As New Notification(cnt, uniqueID_Line)
            AddHandler Z_Not.Call_Save, AddressOf Z_Not_Form_Call_Save
            AddHandler Z_Not.Pic_Click, AddressOf Z_Not_Form_Pic_Click
            Z_Not.Show()
        End If

    End Sub

    ''' <summary>
    ''' The sender is replaced by Me, so host handlers always see the CallLine, whether the event
    ''' came from the popup or from cmdCallIn.
    ''' </summary>
    Private Sub Z_Not_Form_Call_Save(ByVal Sender As Object, ByVal Tel_Number As String, ByVal UniqueId As String)
        RaiseEvent Call_Save(Me, Tel_Number, UniqueId)
    End Sub
    Private Sub Z_Not_Form_Pic_Click(ByVal Sender As Object, ByVal MyContact As Z_Contact)
        RaiseEvent Pic_Click(Me, MyContact)
    End Sub
#End Region

End Class
