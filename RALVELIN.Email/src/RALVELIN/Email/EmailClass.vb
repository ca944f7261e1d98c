' Declares a structure that groups the fields of one mail message: address, subject, body,
' attachment paths, priority, sender, and attachment streams with names.
Imports RALVELIN.Data
Imports RALVELIN.Error
Imports System.IO
Imports RALVELIN.EMVC

Namespace RALVELIN.Email
Public Module EmailClass


#Region "Functions"

    Structure ZE_Mail
        Dim Mail_Add As String
        Dim Mail_Subject As String
        Dim Mail_Body As String
        ''' <summary>
        ''' Array fields stay Nothing in a new structure until assigned.
        ''' </summary>
        Dim Mail_Atach() As String
        ''' <summary>
        ''' Typed as System.Net.Mail.MailPriority, so it takes Low, Normal or High.
        ''' </summary>
        Dim Mail_Fori As Net.Mail.MailPriority
        Dim Mail_Sender As String
        Dim Mail_Stream() As Stream
        Dim Mail_Stream_Names() As String

    End Structure

#End Region

End Module
End Namespace
