''' <summary>
''' به روز رسانی: نسخه برنامه، تاریخ اعتبار و سریال قفل، و بررسی نسخه تازه در سرویس به روز رسانی.
''' با دریافت نسخه تازه فرم Ignore برمی گرداند تا برنامه برای نصب بسته شود.
''' </summary>
Public Class frm_Update
    Inherits RALVELIN.Tools.Form
    Private ReadOnly Soft_Name, My_Version As String
    Private Down_Link As String = ""
    Private ReadOnly lblInfo As New Label With {.Dock = DockStyle.Top, .Height = 90}
    Private ReadOnly lblResult As New Label With {.Dock = DockStyle.Top, .Height = 40, .ForeColor = Color.Maroon}
    Private ReadOnly CmdCheck As New System.Windows.Forms.Button With {.Text = "بررسی نسخه جدید", .Width = 120, .Location = New Point(230, 140)}
    Private ReadOnly CmdDown As New System.Windows.Forms.Button With {.Text = "دریافت و نصب", .Width = 100, .Location = New Point(120, 140), .Enabled = False}
    Private ReadOnly CmdExit As New System.Windows.Forms.Button With {.Text = "بستن", .Width = 90, .Location = New Point(20, 140), .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal Soft_Name As String, ByVal My_Version As String, ByVal Lock_Date As String, ByVal Serial As String, ByVal Form_Color As Color, ByVal Cmd_Color As Color)
        Me.Soft_Name = Soft_Name
        Me.My_Version = My_Version
        Text = "به روز رسانی نرم افزار"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(370, 180)
        BackColor = Form_Color
        lblInfo.Text = "نرم افزار: " & Soft_Name & vbCrLf & "نسخه: " & My_Version & vbCrLf & "اعتبار قفل: " & Lock_Date & vbCrLf & "سریال: " & Serial
        For Each Cmd As System.Windows.Forms.Button In {CmdCheck, CmdDown, CmdExit}
            Cmd.BackColor = Cmd_Color
        Next
        Controls.AddRange(New Control() {lblResult, lblInfo, CmdCheck, CmdDown, CmdExit})
        CancelButton = CmdExit
        AddHandler CmdCheck.Click, AddressOf CmdCheck_Click
        AddHandler CmdDown.Click, AddressOf CmdDown_Click
    End Sub

    Private Sub CmdCheck_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim Service As New RALVELIN.Tools.WSDL_Update.Check_Update With {.Timeout = 15000}
            Dim New_Version As String = Service.Get_Version(Soft_Name, Down_Link)
            If E_Public.Version_Format(New_Version) > E_Public.Version_Format(My_Version) Then
                lblResult.Text = "نسخه جدید: " & New_Version
                CmdDown.Enabled = Down_Link <> Nothing
            Else
                lblResult.Text = "نسخه شما به روز است"
            End If
        Catch ex As Exception
            lblResult.Text = "سرویس به روز رسانی در دسترس نیست"
            E_Error.Error_Log(ex, Me, Text)
        End Try
    End Sub

    Private Sub CmdDown_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Process.Start(Down_Link)
            DialogResult = DialogResult.Ignore
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, Text)
        End Try
    End Sub
End Class
