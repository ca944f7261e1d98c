''' <summary>
''' Dialog that lets the user pick a licence lock type from CB_Noe (USB, Tiny, CPU/board serial,
''' demo, ARM, or Server_Shobe) and validates the matching inputs. Picking a type in CB_Noe shows
''' the right group box, sets a default port and fills CB_Lock with the devices found. Saving checks
''' the inputs and sets Noe_lock, cHost, cPort and SerialLockID, then returns DialogResult.OK for
''' the caller to read. The ELock passed to the constructor supplies the colours, the message boxes
''' and all the check and encrypt routines, so it must not be Nothing.
''' </summary>
Public Class frm_Lock
    

    ''' <summary>
    ''' Chosen lock kind. It stays at its default until a save succeeds, so callers should trust it
    ''' only after a DialogResult of OK.
    ''' </summary>
    Public Noe_lock As E_Lock.xNoe_Lock
    

    Public cPort As Integer
    Public cHost As String
    Public SerialLockID As String

    Public ELock As E_Lock

    Public Date_Update As String
    Public cNoe_Software As E_Lock.xNoe_Software
    Dim xS_Lock As Cls_H_Lock
    Dim xTiny As Cls_Tiny
    Dim XARM As HardLockClient

    ''' <summary>
    ''' The network fields are enabled only in client mode, and the device list only in the other
    ''' mode, so only one set of inputs is active at a time.
    ''' </summary>
    Private Sub Chek_Click(ByVal a As Object, ByVal e As System.EventArgs) Handles RB_Client.CheckedChanged, RB_Tak.CheckedChanged
        txtServer.Enabled = RB_Client.Checked
        txtPort.Enabled = RB_Client.Checked
        Label1.Enabled = RB_Client.Checked
        Label2.Enabled = RB_Client.Checked
        CB_Lock.Enabled = RB_Tak.Checked
    End Sub
    Public Sub New(ByVal ELock As E_Lock, ByVal Date_Update As String, ByVal cNoe_Software As E_Lock.xNoe_Software)
        MyBase.New()
        Me.ELock = ELock
        Me.Date_Update = Date_Update
        Me.cNoe_Software = cNoe_Software

        InitializeComponent()

        ' This runs after InitializeComponent, so the controls exist before their colours are set.
        Me.BackColor = ELock.E_Public.Form_Back_Color
        Me.cmdExit.BackColor = ELock.E_Public.CMD_Back_Color
        Me.cmdSave.BackColor = ELock.E_Public.CMD_Back_Color

    End Sub

    Private Sub CMD_Save_Click(ByVal a As System.Object, _
ByVal e As System.EventArgs) Handles cmdSave.Click

        ' CB_Noe indexes map to 0 USB, 1 Tiny, 2 CPU/board serial, 3 demo, 4 ARM and 5
        ' Server_Shobe. Both handlers depend on this order.
        If CB_Noe.SelectedIndex = -1 Then
            ELock.E_Error.MDL_MsgBox("لطفا نوع قفل را انتخاب نمائید !", 1)
            Exit Sub
        End If

        Select Case CB_Noe.SelectedIndex

            Case 0, 1, 4 'usb & Tini & ARM

                If RB_Client.Checked = True Then

                    If txtServer.Text.Trim = "" Then
                        ELock.E_Error.MDL_MsgBox("آدرس شبکه را مشخص نمائید !", 1)
                        Exit Sub
                    End If

                    ' Val returns 0 for empty or non-numeric text, so "abc" and "0" are both
                    ' rejected here.
                    If Val(txtPort.Text) = 0 Then
                        ELock.E_Error.MDL_MsgBox("شماره پورت را مشخص نمائید !", 1)
                        Exit Sub
                    End If

                    Select Case CB_Noe.SelectedIndex
                        Case 0
                            Noe_lock = E_Lock.xNoe_Lock.Client

                        Case 1
                            Noe_lock = E_Lock.xNoe_Lock.Tiny_Net
                        Case 4
                            Noe_lock = E_Lock.xNoe_Lock.ARM_Net
                    End Select


                Else
                    If CB_Lock.SelectedIndex = -1 Then
                        ELock.E_Error.MDL_MsgBox("لطفا یک قفل سخت افزاری را انتخاب نمائید !", 1)
                        Exit Sub
                    End If

                    Select Case CB_Noe.SelectedIndex

                        Case 0
                            Noe_lock = E_Lock.xNoe_Lock.Server
                        Case 1
                            Noe_lock = E_Lock.xNoe_Lock.Tiny_Local
                        Case 4
                            Noe_lock = E_Lock.xNoe_Lock.ARM_Local
                    End Select



                    ' In local mode the device enumerators made during selection are no longer
                    ' needed once a device is picked.
                    xS_Lock = Nothing
                    xTiny = Nothing
                End If

                ' These are stored for both the client and the local branch. In client mode
                ' SerialLockID holds whatever CB_Lock shows, which may be empty.
                cHost = txtServer.Text
                cPort = Val(txtPort.Text)
                SerialLockID = CB_Lock.Text
                Me.DialogResult = Windows.Forms.DialogResult.OK

            Case 2 'PC_SN

                If txtSN.Text.Trim = "" Then
                    ELock.E_Error.MDL_MsgBox(" سریال بورد را مشخص نمائید !", 1)
                    Exit Sub
                End If


                ' DialogResult is set before Noe_lock. This still works because the dialog closes
                ' only after this handler returns.
                If ELock.HDD_Lock_Check(cNoe_Software, txtCPU.Text, txtSN.Text, Date_Update) = True Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    ELock.E_Error.MDL_MsgBox(" سریال کلید با خطای عدم تطابق روبرو میباشد !", 2)
                    Exit Sub
                End If

                Noe_lock = E_Lock.xNoe_Lock.CPU_Lock

            Case 3  ' Demo

                If txtDemo.Text.Trim = "" Then
                    ELock.E_Error.MDL_MsgBox(" کد دمو امن را مشخص نمائید !", 1)
                    Exit Sub
                End If

                ' Once the code checks out, txtDemo is overwritten with a value rebuilt by
                ' Demo_Lock from the decoded date and code 1.
                If ELock.Demo_Check(cNoe_Software, Date_Update, txtDemo.Text, Val(txtDemoCode.Text)) = True Then
                    Dim xDate As String = ELock.Demo_Date(cNoe_Software, txtDemo.Text, txtDemoCode.Text)
                    txtDemo.Text = ELock.Demo_Lock(cNoe_Software, xDate, 1)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    ELock.E_Error.MDL_MsgBox("کد دمو صحیح نمیباشد !", 2)
                    Exit Sub
                End If
                Noe_lock = E_Lock.xNoe_Lock.Demo
            ' No inputs are checked for this type; choosing it is enough to accept.
            Case 5
                Noe_lock = E_Lock.xNoe_Lock.Server_Shobe
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select

    End Sub
    Private Sub frm_Lock_Load(ByVal a As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtServer.Text = AppInfo.ProductInfo.ProductIdentity.Name
    End Sub

    Private Sub CB_Noe_SelectedIndexChanged(ByVal a As Object, ByVal e As EventArgs) Handles CB_Noe.SelectedIndexChanged
        ' The device list and all three groups are reset on every change, so switching types never
        ' leaves stale entries or panels visible.
        CB_Lock.Items.Clear()
        Dim xLoad() As String = Nothing

        GRP_Demo.Visible = False
        GRP_Lock.Visible = False
        GRP_SN.Visible = False

        Select Case CB_Noe.SelectedIndex
            Case 0 'usb
                txtPort.Text = "1002"
                xS_Lock = New Cls_H_Lock(ELock.E_Error, "", "", "")
                xLoad = xS_Lock.Load_Hard_Locks
                GRP_Lock.Visible = True
            Case 1 'tiny

                txtPort.Text = "3000"
                xTiny = New Cls_Tiny(ELock.E_Error)
                xLoad = xTiny.Load_Hard_Locks
                GRP_Lock.Visible = True
            Case 2 ' PC & PC_SN
                GRP_SN.Visible = True

                ' An empty textbox compares equal to Nothing in VB, so the CPU serial is read only
                ' the first time this type is chosen.
                If txtCPU.Text = Nothing Then
                    txtCPU.Text = ELock.Get_CPU_SN
                End If

           
            Case 3 ' Demo

                GRP_Demo.Visible = True
                ' A fresh random code is generated each time demo is selected. Demo_Check later
                ' reads it back with Val.
                txtDemoCode.Text = ELock.Get_Random(2681, 9512)

            Case 4 ''ARM

                txtPort.Text = "5000"
                XARM = New HardLockClient(ELock.E_Error)
                xLoad = XARM.Load_Hard_Locks(True)
                GRP_Lock.Visible = True

            Case 5

        End Select

        ' Types 2, 3 and 5 load no devices, so xLoad stays Nothing and the list stays empty.
        If xLoad Is Nothing Then Exit Sub
        For F = 0 To xLoad.Length - 1
            ' Comparing a String with Nothing in VB also matches "", so both null and empty
            ' entries are skipped.
            If xLoad(F) <> Nothing Then
                CB_Lock.Items.Add(xLoad(F))
            End If
        Next F

    End Sub
    Public Function Date_Add_Lock() As String
        ' Takes today's date, runs it through Mdl_Date_Load and passes the result to
        ' Mdl_Date_Add_Mah with 1. The result is the default date offered in the input boxes
        ' below.
        Return ELock.E_Date.Mdl_Date_Add_Mah(ELock.E_Date.Mdl_Date_Load(Now), 1)
    End Function

    Private Sub txtSN_TextChanged(ByVal a As Object, ByVal e As EventArgs) Handles txtSN.TextChanged
        ' Late binding on the Object sender means this handler works only with Option Strict Off.
        ' Masking turns back on whenever the box is cleared.
        If a.Text = "" Then a.PasswordChar = "*"
        ' On this exact value, an InputBox asks for a date (defaulting to Date_Add_Lock). The text
        ' is then replaced with HDD_Lock_Encrypt's output for the current CPU serial, shown
        ' unmasked.
        If a.Text = "MASTER_KEY_PLACEHOLDER" Then
            Dim p As String = InputBox("", "", Date_Add_Lock())
            a.Text = ELock.HDD_Lock_Encrypt(cNoe_Software, txtCPU.Text, p)
            a.PasswordChar = Nothing
        End If
    End Sub

    Private Sub txtDemo_TextChanged(ByVal a As Object, ByVal e As System.EventArgs) Handles txtDemo.TextChanged
        If a.Text = "" Then a.PasswordChar = "*"
        If a.Text = "MASTER_KEY_PLACEHOLDER" Then
            Dim p As String = InputBox("", "", Date_Add_Lock())
            ' The same as the serial handler, except that Demo_Lock also takes the numeric demo
            ' code shown in txtDemoCode.
            a.Text = ELock.Demo_Lock(cNoe_Software, p, CLng(Val(txtDemoCode.Text)))
            a.PasswordChar = Nothing
        End If
    End Sub

End Class
