Imports MimeKit
Imports RALVELIN.Tools

Namespace RALVELIN.Email
''' <summary>
''' A received e-mail as the CRM's incoming letter (frm_AN_Recive) takes it: sender, subject, text,
''' date and attachments. Built from the raw (MIME) message; the attachments are held in memory
''' (FileByte).
''' </summary>
Public Class EMail
    ''' <summary>The sender's address, without the name.</summary>
    Public Property From As String
    Public Property Subject As String
    ''' <summary>The plain text; a message with only HTML gives the HTML.</summary>
    Public Property Body As String
    Public Property [Date] As Date
    Public Property Attachments As Z_Atach.File_Atach()

    Public Sub New(ByVal Message As MimeMessage)
        Dim Sender As MailboxAddress = Message.From.Mailboxes.FirstOrDefault
        From = If(Sender Is Nothing, "", Sender.Address)
        Subject = Message.Subject
        Body = If(Message.TextBody, Message.HtmlBody)
        [Date] = Message.Date.LocalDateTime
        Dim Files As New List(Of Z_Atach.File_Atach)
        For Each Part As MimePart In Message.Attachments.OfType(Of MimePart)()
            Dim F As New Z_Atach.File_Atach
            F.FileName = If(Part.FileName, "Atach" & (Files.Count + 1))
            F.FileType = If(Part.ContentType.MediaType.Equals("image", StringComparison.OrdinalIgnoreCase), Z_Atach.Noe_Type.Image, Z_Atach.Noe_Type.Other)
            Using MS As New System.IO.MemoryStream
                Part.Content.DecodeTo(MS)
                F.FileByte = MS.ToArray
            End Using
            Files.Add(F)
        Next
        Attachments = Files.ToArray
    End Sub

    ''' <summary>The message from its raw text (as the POP3 server gives it).</summary>
    Public Shared Function Load(ByVal Data() As Byte) As MimeMessage
        Using MS As New System.IO.MemoryStream(Data)
            Return MimeMessage.Load(MS)
        End Using
    End Function
End Class
End Namespace
