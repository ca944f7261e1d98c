Imports AppGlobals
Namespace RALVELIN.Data
''' <summary>
''' Server settings dialog: server, login, password, data folder and database. OK writes them to the
''' AppGlobals2 fields that Databank saves in DB.DB (ReportTemplate = server, DefaultTable = data
''' folder, ServerName = database).
''' </summary>
Public Class frm_ST_Server
    Inherits Form
    Private ReadOnly txtServer As New TextBox, txtUser As New TextBox, txtPass As New TextBox With {.UseSystemPasswordChar = True}
    Private ReadOnly txtDir As New TextBox, txtDatabase As New TextBox
    Private WithEvents CmdSave As New Button With {.Text = "تایید"}
    Private ReadOnly CmdExit As New Button With {.Text = "انصراف", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "تنظیمات سرور" : Me.RightToLeft = RightToLeft.Yes : Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen : Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(420, 230)
        If AppGlobals2.PublicTools IsNot Nothing Then
            Me.BackColor = AppGlobals2.PublicTools.Form_Back_Color
            CmdSave.BackColor = AppGlobals2.PublicTools.CMD_Back_Color : CmdExit.BackColor = CmdSave.BackColor
        End If
        Dim Captions() As String = {"سرور", "نام کاربری", "کلمه عبور", "مسیر اطلاعات", "بانک اطلاعاتی"}
        Dim Boxes() As TextBox = {txtServer, txtUser, txtPass, txtDir, txtDatabase}
        Dim Values() As String = {AppGlobals2.ReportTemplate, AppGlobals2.DatabaseUser, AppGlobals2.DatabasePassword, AppGlobals2.DefaultTable, AppGlobals2.ServerName}
        For I As Integer = 0 To Boxes.Length - 1
            Dim Lbl As New Label With {.Text = Captions(I), .Location = New Point(300, 14 + I * 34), .Size = New Size(110, 24)}
            Boxes(I).Location = New Point(10, 12 + I * 34) : Boxes(I).Size = New Size(280, 24) : Boxes(I).Text = Values(I)
            Boxes(I).RightToLeft = RightToLeft.No
            Me.Controls.Add(Lbl) : Me.Controls.Add(Boxes(I))
        Next
        CmdSave.SetBounds(220, 190, 90, 30) : CmdExit.SetBounds(110, 190, 90, 30)
        Me.Controls.Add(CmdSave) : Me.Controls.Add(CmdExit)
        Me.AcceptButton = CmdSave : Me.CancelButton = CmdExit
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If txtServer.Text.Trim = "" Then
            AppGlobals2.ErrorHandler.EmptyError(txtServer, "سرور", "")
            Exit Sub
        End If
        AppGlobals2.ReportTemplate = txtServer.Text.Trim
        AppGlobals2.DatabaseUser = txtUser.Text
        AppGlobals2.DatabasePassword = txtPass.Text
        AppGlobals2.DefaultTable = txtDir.Text
        AppGlobals2.ServerName = txtDatabase.Text.Trim
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace
