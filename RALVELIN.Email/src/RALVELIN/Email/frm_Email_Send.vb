Imports RALVELIN.Tools

Namespace RALVELIN.Email
''' <summary>
''' Send e-mail (menu "ارسال ايميل", 480 frm_Email_Send; Z_Email.Send_One): address(es), subject, text,
''' attachments and urgency, sent through the user's SMTP server.
''' </summary>
Public Class frm_Email_Send
    Private ReadOnly Z As Z_Email

    Public Sub New(ByVal Z As Z_Email, Optional ByVal Mail_Add As String = Nothing, Optional ByVal Subject As String = Nothing,
                   Optional ByVal Body As String = Nothing, Optional ByVal Atach() As Z_Atach.File_Atach = Nothing)
        InitializeComponent()
        Me.Z = Z
        txtTo.Text = Mail_Add
        txtSubject.Text = Subject
        txtBody.Text = Body
        Z_Atach1.Load_Atach(Atach)
    End Sub

    Public Sub cmdSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSend.Click
        If txtTo.Text.Trim = "" Then
            Z.E_Error.MDL_MsgBox("آدرس گیرنده را وارد نمایید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Me.Text)
            txtTo.Focus()
            Exit Sub
        End If
        Dim Mail As New ZE_Mail
        Mail.Mail_Add = txtTo.Text
        Mail.Mail_Subject = txtSubject.Text
        Mail.Mail_Body = txtBody.Text
        Mail.Mail_Fori = If(chkFori.Checked, Net.Mail.MailPriority.High, Net.Mail.MailPriority.Normal)
        ' Files still on disk go by path; those held in memory (loaded from a record) as streams.
        Dim Paths As New List(Of String), Streams As New List(Of IO.Stream), Names As New List(Of String)
        For Each F As Z_Atach.File_Atach In Z_Atach1.File_Atachs
            If F.FileByte Is Nothing AndAlso F.FilePath <> Nothing AndAlso IO.File.Exists(F.FilePath) Then
                Paths.Add(F.FilePath)
            Else
                Streams.Add(New IO.MemoryStream(If(F.FileByte, New Byte() {})))
                Names.Add(F.FileName)
            End If
        Next
        Mail.Mail_Atach = Paths.ToArray
        Mail.Mail_Stream = Streams.ToArray
        Mail.Mail_Stream_Names = Names.ToArray
        If Z.Send(Me, Mail) Then
            Z.E_Error.MDL_MsgBox("ایمیل ارسال شد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, Me.Text)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
