Imports System.Net
Imports RALVELIN.Data
Imports RALVELIN.Email
Imports Xunit

''' <summary>
''' E-mail (RALVELIN.Email) against the mail stand-in (stubs/MailServer, started here on free
''' 127.0.0.1 ports) and the CRM database on the SQL Server stand-in: the user's settings, sending,
''' the list of received mail, and a received e-mail handed on for an incoming letter.
''' </summary>
Public Class EmailTests
    Implements IDisposable

    Private Const Code_User As Long = 9901
    Private ReadOnly Server As New MailServer.MailServer
    Private ReadOnly E_Data As Databank
    Private ReadOnly Z As New Z_Email
    Private ReadOnly Old_Answer As MsgBoxResult = RALVELIN.Error.RALVELIN_Error.Answer

    Public Sub New()
        Server.Start(IPAddress.Loopback, 0, 0)
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Ok
        Dim E_Public As New RALVELIN.Public.Poblic(Color.White, Color.Gray)
        Dim E_Error As New RALVELIN.Error.RALVELIN_Error(E_Public)
        E_Data = New Databank("RALVELIN_CRM", "crm", "secret", E_Public, E_Error)
        E_Data.db_ServerName = "127.0.0.1"
        Assert.True(E_Data.Database_Open("RALVELIN_CRM", "", "", True))
        Dim E_User As New RALVELIN.Public.User
        E_User.z_User.Code_User = Code_User
        Clean()
        Z._New(E_Data, E_Error, E_Public, E_User, New RALVELIN.Public._Date, "Atach key")
    End Sub

    Private Sub Clean()
        Dim P As New Databank.RALVELIN_ParametrCollection
        P.Add("@Code_User", SqlDbType.Int, Code_User)
        P.Add("@Mail_Copy", SqlDbType.NVarChar, CStr(Code_User))
        E_Data.ExecuteNonquery(Nothing, "DELETE FROM Email_User WHERE Code_User = @Code_User", P)
        E_Data.ExecuteNonquery(Nothing, "DELETE FROM Email_Recive WHERE Mail_Copy = @Mail_Copy", P)
        E_Data.ExecuteNonquery(Nothing, "DELETE FROM Email_Send WHERE Mail_Copy = @Mail_Copy", P)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clean()
        Server.Stop()
        E_Data.Con.Close()
        RALVELIN.Error.RALVELIN_Error.Answer = Old_Answer
    End Sub

    Private Shared Function Box(Of T As Control)(ByVal Frm As Form, ByVal Name As String) As T
        Return CType(Frm.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>The user's settings as the settings form saves them, pointing at the stand-in.</summary>
    Private Sub Save_Setting(Optional ByVal Port_Send As Integer = 0)
        Using Frm As New frm_ST_User_Email(Z)
            Frm.Show()
            Box(Of TextBox)(Frm, "Email_Add").Text = "crm@test.local"
            Box(Of TextBox)(Frm, "Email_Server").Text = "127.0.0.1"
            Box(Of TextBox)(Frm, "Email_Port").Text = If(Port_Send > 0, Port_Send, Server.SmtpPort)
            Box(Of TextBox)(Frm, "Email_Server_pop3").Text = "127.0.0.1"
            Box(Of TextBox)(Frm, "Email_Port_pop3").Text = Server.Pop3Port
            Box(Of TextBox)(Frm, "Email_User").Text = "crm"
            Box(Of TextBox)(Frm, "Email_Pass").Text = "secret"
            Frm.CmdSave_Click(Nothing, EventArgs.Empty)
        End Using
    End Sub

    ''' <summary>A customer's e-mail to the user, sent to the stand-in from outside the program.</summary>
    Private Sub Mail_From_Customer(ByVal Subject As String, ByVal Body As String, Optional ByVal File As String = Nothing, Optional ByVal Data() As Byte = Nothing)
        Using Msg As New Mail.MailMessage(New Mail.MailAddress("customer@test.local", "Ali"), New Mail.MailAddress("crm@test.local"))
            Msg.Subject = Subject
            Msg.Body = Body
            Msg.SubjectEncoding = New Text.UTF8Encoding(False)
            Msg.BodyEncoding = New Text.UTF8Encoding(False)
            If File <> Nothing Then Msg.Attachments.Add(New Mail.Attachment(New IO.MemoryStream(Data), File))
            Using Client As New Mail.SmtpClient("127.0.0.1", Server.SmtpPort)
                Client.Send(Msg)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub User_settings_are_saved_once_per_user_and_shown_again()
        Save_Setting(25)
        Using Frm As New frm_ST_User_Email(Z)
            Frm.Show()
            Assert.Equal("crm@test.local", Box(Of TextBox)(Frm, "Email_Add").Text)
            Assert.Equal("25", Box(Of TextBox)(Frm, "Email_Port").Text)
            Box(Of TextBox)(Frm, "Email_Port").Text = "587"
            Frm.CmdSave_Click(Nothing, EventArgs.Empty)
        End Using
        Dim DT As New DataTable
        E_Data.Open_Data(Nothing, DT, "SELECT Email_Port, Email_Server_pop3, Email_User FROM Email_User WHERE Code_User = " & Code_User)
        Assert.Equal(1, DT.Rows.Count)
        Assert.Equal(587, CInt(DT.Rows(0)("Email_Port")))
        Assert.Equal("127.0.0.1", DT.Rows(0)("Email_Server_pop3"))
        Assert.Equal("crm", DT.Rows(0)("Email_User"))
    End Sub

    <Fact>
    Public Sub Send_form_delivers_text_and_attachment_to_every_address()
        Save_Setting()
        Dim F As New RALVELIN.Tools.Z_Atach.File_Atach With {.FileName = "فاکتور.txt", .FileByte = Text.Encoding.UTF8.GetBytes("جمع: 1200")}
        Using Frm As New frm_Email_Send(Z, "a@test.local;" & vbCrLf & "b@test.local", "پیشنهاد قیمت", "متن نامه", {F})
            Frm.Show()
            Frm.cmdSend_Click(Nothing, EventArgs.Empty)
        End Using
        For Each Add As String In {"a@test.local", "b@test.local"}
            Dim Raw() As Byte = Text.Encoding.GetEncoding(28591).GetBytes(Server.Mailbox(Add).Single)
            Dim Msg As MimeKit.MimeMessage = MimeKit.MimeMessage.Load(New IO.MemoryStream(Raw))
            Assert.Equal("crm@test.local", Msg.From.Mailboxes.Single.Address)
            Assert.Equal("پیشنهاد قیمت", Msg.Subject)
            Assert.Equal("متن نامه", Msg.TextBody.Trim)
            Assert.Equal("فاکتور.txt", Msg.Attachments.Single.ContentDisposition.FileName)
        Next
    End Sub

    <Fact>
    Public Sub Received_mail_is_kept_listed_and_taken_off_the_server()
        Save_Setting()
        Mail_From_Customer("سفارش جدید", "لطفا تماس بگیرید")
        Dim Raised As New List(Of Long)
        AddHandler Z.Email_Recived, Sub(F As Form, Code As Long) Raised.Add(Code)
        Dim Codes As List(Of Long) = Z.Recive(Nothing)
        Assert.Equal(1, Codes.Count)
        Assert.Equal(Codes, Raised)
        Assert.Empty(Server.Mailbox("crm@test.local"))
        Using Frm As New frm_Email_Recive_List(Z)
            Frm.Show()
            Dim Row As DataGridViewRow = Box(Of DataGridView)(Frm, "DGW").Rows.Cast(Of DataGridViewRow).Single(Function(R) CLng(R.Cells(0).Value) = Codes(0))
            Assert.Equal("customer@test.local", Row.Cells("فرستنده").Value)
            Assert.Equal("Ali", Row.Cells("نام").Value)
            Assert.Equal("سفارش جدید", Row.Cells("موضوع").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Received_mail_is_handed_on_as_an_EMail_for_the_incoming_letter()
        Save_Setting()
        Dim Data() As Byte = {1, 2, 3, 250}
        Mail_From_Customer("درخواست همکاری", "متن درخواست", "پیوست.pdf", Data)
        Dim Letter As EMail = Nothing
        AddHandler Z.Z_Letter, Sub(F As Form, M As EMail) Letter = M
        ' Opened from the menu, the form takes the mail from the server first.
        Using Frm As New frm_Email_Recive(Z)
            Frm.Show()
            Frm.cmdLetter_Click(Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("customer@test.local", Letter.From)
        Assert.Equal("درخواست همکاری", Letter.Subject)
        Assert.Equal("متن درخواست", Letter.Body.Trim)
        Assert.Equal(Today, Letter.Date.Date)
        Assert.Equal("پیوست.pdf", Letter.Attachments.Single.FileName)
        Assert.Equal(Data, Letter.Attachments.Single.FileByte)
    End Sub
End Class
