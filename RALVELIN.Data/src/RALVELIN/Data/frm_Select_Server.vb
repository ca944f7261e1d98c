Imports AppGlobals
Namespace RALVELIN.Data
''' <summary>
''' Picks one of several servers listed in DB.DB (one "server,user,encPass,path,db" line each). The
''' dialog is shown by the constructor; ID_Server gets the chosen line, or stays as it was on cancel.
''' </summary>
Public Class frm_Select_Server
    Inherits Form
    Private ReadOnly LstServer As New ListBox
    Private ReadOnly CmdSave As New Button With {.Text = "تایید", .DialogResult = DialogResult.OK}
    Private ReadOnly CmdExit As New Button With {.Text = "انصراف", .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal Lines() As String, ByRef ID_Server As Integer)
        Me.Text = "انتخاب سرور" : Me.RightToLeft = RightToLeft.Yes : Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen : Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(360, 250)
        If AppGlobals2.PublicTools IsNot Nothing Then Me.BackColor = AppGlobals2.PublicTools.Form_Back_Color
        For Each Line As String In Lines
            Dim Part() As String = Split(If(Line, ""), ",")
            LstServer.Items.Add(Trim(Part(0)) & If(Part.Length > 4, " - " & Trim(Part(4)), ""))
        Next
        LstServer.SetBounds(10, 10, 340, 190)
        If LstServer.Items.Count > 0 Then LstServer.SelectedIndex = 0
        AddHandler LstServer.DoubleClick, Sub() Me.DialogResult = DialogResult.OK
        CmdSave.SetBounds(180, 210, 80, 30) : CmdExit.SetBounds(90, 210, 80, 30)
        Me.Controls.AddRange(New Control() {LstServer, CmdSave, CmdExit})
        Me.AcceptButton = CmdSave : Me.CancelButton = CmdExit
        If ShowDialog() = DialogResult.OK AndAlso LstServer.SelectedIndex >= 0 Then ID_Server = LstServer.SelectedIndex
        Dispose()
    End Sub
End Class
End Namespace
