Imports RALVELIN.Tools

Namespace RALVELIN.Email
''' <summary>
''' Received e-mail (menu "دریافت ایمیلها از سرور", 482 frm_Email_Recive): without a code it takes the
''' user's mail from the server and lists what came; with one (Z_Email.Email_Recive_Show) it shows
''' that kept e-mail (of Table: Email_Recive, or Email_Send for a sent one). The chosen e-mail shows
''' with its attachments and can be made an incoming letter.
''' </summary>
Public Class frm_Email_Recive
    Private ReadOnly Z As Z_Email
    Private ReadOnly Code_Mail As Long
    Private ReadOnly Table As String
    Private ReadOnly Mails As New List(Of EMail)

    Public Sub New(ByVal Z As Z_Email, Optional ByVal Code_Mail As Long = 0, Optional ByVal Table As String = "Email_Recive")
        InitializeComponent()
        Me.Z = Z
        Me.Code_Mail = Code_Mail
        Me.Table = Table
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Codes As List(Of Long)
        If Code_Mail > 0 Then
            Codes = New List(Of Long) From {Code_Mail}
        Else
            Codes = Z.Recive(Me)
        End If
        For Each Code As Long In Codes
            Dim Mail As EMail = Z.Email_Load(Me, Code, Table)
            If Mail Is Nothing Then Continue For
            Mails.Add(Mail)
            LST.Items.Add(Mail.From & " - " & Mail.Subject)
        Next
        lblCount.Text = If(Code_Mail > 0, "", Mails.Count & " ایمیل جدید")
        cmdLetter.Enabled = Mails.Count > 0
        If Mails.Count > 0 Then LST.SelectedIndex = 0
    End Sub

    Private Sub LST_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LST.SelectedIndexChanged
        If LST.SelectedIndex < 0 Then Exit Sub
        Dim Mail As EMail = Mails(LST.SelectedIndex)
        txtFrom.Text = Mail.From
        txtDate.Text = Z.E_Date.Mdl_Date_Load(Mail.Date) & " " & Format(Mail.Date, "HH:mm")
        txtSubject.Text = Mail.Subject
        txtBody.Text = Mail.Body
        Z_Atach1.Load_Atach(Mail.Attachments)
    End Sub

    ''' <summary>Makes the chosen e-mail an incoming letter.</summary>
    Public Sub cmdLetter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLetter.Click
        If LST.SelectedIndex < 0 Then Exit Sub
        Z.Letter(Me, Mails(LST.SelectedIndex))
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
