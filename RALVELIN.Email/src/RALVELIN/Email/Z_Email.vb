Imports System.Net
Imports System.Net.Mail
Imports MailKit.Net.Pop3
Imports MailKit.Security
Imports RALVELIN.Data
Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC.Subs
Imports RALVELIN.Tools

Namespace RALVELIN.Email
''' <summary>
''' The e-mail panel of the main window. It sends through the signed-in user's SMTP server, keeping
''' what it sends in Email_Send, and takes the user's mail from the POP3 server into Email_Recive;
''' the servers, ports and login are the user's e-mail settings (Email_User, RALVELIN.EMVC.Subs Cls_Email_User). Its
''' bars show the progress of the last receive and send (-1 hides a bar). The forms of the e-mail menus take this panel.
''' </summary>
Public Class Z_Email

    Friend E_Data As Databank
    Friend E_Error As RALVELIN.Error.RALVELIN_Error
    Friend E_Public As RALVELIN.Public.Poblic
    Friend E_User As RALVELIN.Public.User
    Friend E_Date As RALVELIN.Public._Date
    ''' <summary>Password the kept messages are zipped with, as the program's attachments are.</summary>
    Friend Encript_Atach As String

    ''' <summary>A received e-mail is to become an incoming letter (the CRM opens frm_AN_Recive(xMail)).</summary>
    Public Event Z_Letter(ByVal MeForm As Form, ByVal xMail As EMail)
    ''' <summary>An e-mail was kept in Email_Recive (the CRM saves its event: ET_Email_Recive).</summary>
    Public Event Email_Recived(ByVal MeForm As Form, ByVal Code_Mail As Long)

    ''' <summary>
    ''' SQL giving the name of the contact whose address is @Email: a received e-mail keeps that name
    ''' (Name_Mail). Nothing keeps the name the sender gave.
    ''' </summary>
    Public Property Z_Find_Email_String As String

    Private Value_Recive As Integer = -1
    Private Value_Send As Integer = -1
    Public Property Z_Progress_Value_Recive As Integer
        Get
            Return Value_Recive
        End Get
        Set(ByVal value As Integer)
            Value_Recive = value
            Show_Progress(PB_Recive, value)
        End Set
    End Property
    Public Property Z_Progress_Value_Send As Integer
        Get
            Return Value_Send
        End Get
        Set(ByVal value As Integer)
            Value_Send = value
            Show_Progress(PB_Send, value)
        End Set
    End Property
    Private Shared Sub Show_Progress(ByVal PB As ProgressBar, ByVal Value As Integer)
        PB.Visible = Value >= 0
        PB.Value = Math.Max(0, Math.Min(100, Value))
        PB.Refresh()
    End Sub

    Public Sub _New(ByVal E_Data As Databank, ByVal E_Error As RALVELIN.Error.RALVELIN_Error, ByVal E_Public As RALVELIN.Public.Poblic,
                    ByVal E_User As RALVELIN.Public.User, ByVal E_Date As RALVELIN.Public._Date, ByVal Encript_Atach As String)
        Me.E_Data = E_Data
        Me.E_Error = E_Error
        Me.E_Public = E_Public
        Me.E_User = E_User
        Me.E_Date = E_Date
        Me.Encript_Atach = Encript_Atach
        ' A user whose settings ask for it (Email_Read) gets the mail every ten minutes.
        Dim Setting As Cls_Email_User = User_Setting(Nothing)
        Tim_Recive.Enabled = Setting IsNot Nothing AndAlso CBool(Setting.Email_Read.Value_NotNull)
    End Sub

    ''' <summary>The signed-in user's e-mail settings; Nothing when the user has none.</summary>
    Friend Function User_Setting(ByVal MeForm As Form) As Cls_Email_User
        Dim Setting As New Cls_Email_User
        Dim Params As New RALVELIN_ParametrCollection
        Setting.Code_User.Set_Param(Params, E_User.z_User.Code_User)
        Dim ID As Long = Val(E_Data.Find_Dual_Data_Param(MeForm, Params.Params, Setting.Find_ID_User()) & "")
        If ID = 0 Then Return Nothing
        Params = New RALVELIN_ParametrCollection
        Setting.ID_U_Email.Set_Param(Params, ID)
        Dim DT As New DataTable
        If Not E_Data.Open_Data(MeForm, DT, Setting.Select_SQL & " WHERE " & Setting.ID_U_Email.DB_Name_Param, Params.Params) Then Return Nothing
        If DT.Rows.Count = 0 Then Return Nothing
        Setting.Load_From_DB(DT)
        Return Setting
    End Function

    Private Function Setting_Or_Message(ByVal MeForm As Form, ByVal IS_Box As Boolean) As Cls_Email_User
        Dim Setting As Cls_Email_User = User_Setting(MeForm)
        If Setting Is Nothing AndAlso IS_Box Then
            E_Error.MDL_MsgBox("تنظیمات ایمیل کاربر ثبت نشده است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, "ایمیل")
        End If
        Return Setting
    End Function

#Region "Send"
    ''' <summary>Opens the send form with the address(es), subject, text and attachments filled in.</summary>
    Public Sub Send_One(ByVal MeForm As Form, ByVal Mail_Add As String, Optional ByVal Subject As String = Nothing,
                        Optional ByVal Body As String = Nothing, Optional ByVal Atach() As Z_Atach.File_Atach = Nothing)
        Using Frm As New frm_Email_Send(Me, Mail_Add, Subject, Body, Atach)
            Frm.ShowDialog(MeForm)
        End Using
    End Sub

    ''' <summary>
    ''' Sends Mail through the user's SMTP server: to each address of Mail_Add (split at ";", "," or a
    ''' line end), from Mail_Sender or else the user's address, with the files Mail_Atach and the
    ''' streams Mail_Stream (named Mail_Stream_Names), and keeps it in Email_Send. False, with the
    ''' error shown, when it fails.
    ''' </summary>
    Public Function Send(ByVal MeForm As Form, ByVal Mail As ZE_Mail) As Boolean
        Dim Setting As Cls_Email_User = Setting_Or_Message(MeForm, True)
        If Setting Is Nothing Then Return False
        Z_Progress_Value_Send = 0
        Try
            Using Msg As New MailMessage
                Msg.From = New MailAddress(If(Mail.Mail_Sender <> Nothing, Mail.Mail_Sender, CStr(Setting.Email_Add.Value_NotNull)))
                For Each Add As String In If(Mail.Mail_Add, "").Split({";"c, ","c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    If Add.Trim <> "" Then Msg.To.Add(Add.Trim)
                Next
                Msg.Subject = Mail.Mail_Subject
                Msg.Body = Mail.Mail_Body
                ' UTF-8 without a byte order mark (Mono's writer would put one before the text).
                Msg.SubjectEncoding = New System.Text.UTF8Encoding(False)
                Msg.BodyEncoding = New System.Text.UTF8Encoding(False)
                Msg.Priority = Mail.Mail_Fori
                If Mail.Mail_Atach IsNot Nothing Then
                    For Each Path As String In Mail.Mail_Atach
                        Msg.Attachments.Add(New Attachment(Path))
                    Next
                End If
                If Mail.Mail_Stream IsNot Nothing Then
                    For I As Integer = 0 To Mail.Mail_Stream.Length - 1
                        Msg.Attachments.Add(New Attachment(Mail.Mail_Stream(I), Mail.Mail_Stream_Names(I)))
                    Next
                End If
                Z_Progress_Value_Send = 30
                Using Client As New SmtpClient(CStr(Setting.Email_Server.Value_NotNull), CInt(Setting.Email_Port.Value_NotNull))
                    Client.EnableSsl = CBool(Setting.Email_SSL.Value_NotNull)
                    If CStr(Setting.Email_User.Value_NotNull) <> "" Then
                        Client.Credentials = New NetworkCredential(CStr(Setting.Email_User.Value_NotNull), CStr(Setting.Email_Pass.Value_NotNull))
                    End If
                    Client.Send(Msg)
                End Using
                Using MS As New IO.MemoryStream
                    MimeKit.MimeMessage.CreateFromMailMessage(Msg).WriteTo(MS)
                    Recive_Save(MeForm, MS.ToArray, "Email_Send")
                End Using
            End Using
            Z_Progress_Value_Send = 100
            Return True
        Catch ex As Exception
            Z_Progress_Value_Send = -1
            E_Error.Error_Box(ex, MeForm, True, "ارسال ایمیل")
            Return False
        End Try
    End Function
#End Region

#Region "Receive"
    ''' <summary>
    ''' Takes the user's mail from the POP3 server into Email_Recive, one row each (the message kept
    ''' zipped in Mail_Data, Mail_Copy the user's code), and deletes what was kept from the server.
    ''' Returns the new rows' codes and raises Email_Recived for each.
    ''' </summary>
    Public Function Recive(ByVal MeForm As Form, Optional ByVal IS_Box As Boolean = True) As List(Of Long)
        Dim Codes As New List(Of Long)
        Dim Setting As Cls_Email_User = Setting_Or_Message(MeForm, IS_Box)
        If Setting Is Nothing Then Return Codes
        Z_Progress_Value_Recive = 0
        Try
            Using Client As New Pop3Client
                Client.Connect(CStr(Setting.Email_Server_pop3.Value_NotNull), CInt(Setting.Email_Port_pop3.Value_NotNull),
                               If(CBool(Setting.Email_SSL.Value_NotNull), SecureSocketOptions.Auto, SecureSocketOptions.None))
                Client.Authenticate(CStr(Setting.Email_User.Value_NotNull), CStr(Setting.Email_Pass.Value_NotNull))
                Dim Count As Integer = Client.Count
                For I As Integer = 0 To Count - 1
                    Dim Data() As Byte
                    Using MS As New IO.MemoryStream
                        Client.GetStream(I).CopyTo(MS)
                        Data = MS.ToArray
                    End Using
                    Dim Code As Long = Recive_Save(MeForm, Data)
                    If Code = 0 Then Exit For
                    Codes.Add(Code)
                    Client.DeleteMessage(I)
                    Z_Progress_Value_Recive = (I + 1) * 100 \ Count
                Next
                Client.Disconnect(True)
            End Using
            Z_Progress_Value_Recive = 100
        Catch ex As Exception
            Z_Progress_Value_Recive = -1
            E_Error.Error_Box(ex, MeForm, IS_Box, "دریافت ایمیل")
        End Try
        For Each Code As Long In Codes
            RaiseEvent Email_Recived(MeForm, Code)
        Next
        Return Codes
    End Function

    ''' <summary>Keeps the message Data as a row of Table (Email_Recive, or Email_Send for a sent one).</summary>
    Private Function Recive_Save(ByVal MeForm As Form, ByVal Data() As Byte, Optional ByVal Table As String = "Email_Recive") As Long
        Dim Msg As MimeKit.MimeMessage = EMail.Load(Data)
        Dim Sender As MimeKit.MailboxAddress = Msg.From.Mailboxes.FirstOrDefault
        Dim From_Mail As String = If(Sender Is Nothing, "", Sender.Address)
        Dim Name_Mail As String = If(Sender Is Nothing, "", Sender.Name)
        If Z_Find_Email_String <> Nothing Then
            Dim Find As New RALVELIN_ParametrCollection
            Find.Add("@Email", SqlDbType.NVarChar, From_Mail)
            Dim Name As String = E_Data.Find_Data(MeForm, Z_Find_Email_String, Find.Params) & ""
            If Name <> "" Then Name_Mail = Name
        End If
        Dim Zip As New Z_Atach.File_Atach
        Zip.FileName = "Mail.eml"
        Zip.FileByte = Data
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@From_Mail", SqlDbType.NVarChar, Strings.Left(From_Mail, 100))
        Params.Add("@Name_Mail", SqlDbType.NVarChar, Strings.Left(Name_Mail, 100))
        Params.Add("@To_Mail", SqlDbType.NVarChar, Strings.Left(String.Join(";", Msg.To.Mailboxes.Select(Function(x) x.Address)), 250))
        Params.Add("@Subject_Mail", SqlDbType.NVarChar, Strings.Left(Msg.Subject & "", 250))
        Params.Add("@Mail_Copy", SqlDbType.NVarChar, CStr(E_User.z_User.Code_User))
        Params.Add("@Date_Mail", SqlDbType.DateTime, If(Msg.Date = DateTimeOffset.MinValue, Now, Msg.Date.LocalDateTime))
        Params.Add("@Mail_Data", SqlDbType.VarBinary, Zip.ZipByte(Encript_Atach))
        Dim Code As Long
        If Not E_Data.ExecuteNonquery(MeForm, "INSERT INTO " & Table & " (From_Mail, Name_Mail, To_Mail, Subject_Mail, Mail_Copy, Date_Mail, Mail_Data) " &
                                      "VALUES (@From_Mail, @Name_Mail, @To_Mail, @Subject_Mail, @Mail_Copy, @Date_Mail, @Mail_Data)",
                                      CommandType.Text, Params.Params, True, Code) Then Return 0
        Return Code
    End Function

    ''' <summary>The e-mail kept under Code_Mail in Table; Nothing when there is none.</summary>
    Public Function Email_Load(ByVal MeForm As Form, ByVal Code_Mail As Long, Optional ByVal Table As String = "Email_Recive") As EMail
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@Code_Mail", SqlDbType.Int, Code_Mail)
        Dim Data As Object = E_Data.Find_Data(MeForm, "SELECT Mail_Data FROM " & Table & " WHERE Code_Mail = @Code_Mail", Params.Params)
        If Not TypeOf Data Is Byte() Then Return Nothing
        Dim Zip As New Z_Atach.File_Atach
        Zip.UnZipByte(Data, Encript_Atach)
        Return New EMail(EMail.Load(Zip.FileByte))
    End Function

    ''' <summary>Shows the e-mail kept under Code_Mail in Table (from an event or the list).</summary>
    Public Sub Email_Recive_Show(ByVal MeForm As Form, ByVal Code_Mail As Long, Optional ByVal Table As String = "Email_Recive")
        Using Frm As New frm_Email_Recive(Me, Code_Mail, Table)
            Frm.ShowDialog(MeForm)
        End Using
    End Sub

    ''' <summary>Hands a received e-mail on to be made an incoming letter.</summary>
    Friend Sub Letter(ByVal MeForm As Form, ByVal xMail As EMail)
        RaiseEvent Z_Letter(MeForm, xMail)
    End Sub
#End Region

    Private Sub Tim_Recive_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tim_Recive.Tick
        Recive(FindForm, False)
    End Sub

    Private Sub cmd_Recive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Recive.Click
        Using Frm As New frm_Email_Recive(Me)
            Frm.ShowDialog(FindForm)
        End Using
    End Sub

    Private Sub cmd_Send_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Send.Click
        Send_One(FindForm, Nothing)
    End Sub

    Private Sub cmd_List_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_List.Click
        Using Frm As New frm_Email_Recive_List(Me)
            Frm.ShowDialog(FindForm)
        End Using
    End Sub
End Class
End Namespace
