Imports System.IO
Imports System.Reflection
Imports CRM
Imports Xunit

''' <summary>
''' The CRM's letters behind its licence check (CrmHarness), on the SQL Server stand-in: outgoing
''' letters (frm_C_Andicator_Send, frm_AN_Send), incoming letters (frm_AN_Recive, also made from an
''' e-mail), their copy list, document, attachments, registry numbers and events.
''' </summary>
<Collection("CRM")>
Public Class LettersTests
    Public Sub New()
        CrmHarness.Start()
        ' What the letters point at: a contact of each generation, subjects, ways of sending, an
        ' archive place and the project every new incoming letter starts with.
        For Each SQL As String In {
            "Delete From C_Contact Where Code_CRM = 9101",
            "Insert Into C_Contact (Code_CRM, Name_CRM, Fame_CRM, Email, BGN) Values (9101, N'فرستنده', N'نامه', N'sender@letters.test', 1)",
            "Delete From C_Contacts Where Code_Contacts = 9101",
            "Insert Into C_Contacts (Code_Contacts, Onvan, Name_Contacts, Fame_Contacts) Values (9101, N'آقای', N'گیرنده', N'نامه')",
            "Delete From AN_Mozo Where Code_AN_Mozo = 1", "Insert Into AN_Mozo Values (1, N'اداری')",
            "Delete From AN_Noe_Send Where Code_AN_Noe_Send = 1", "Insert Into AN_Noe_Send Values (1, N'پست')",
            "Delete From AN_Mohal Where Code_AN_Mohal = 1", "Insert Into AN_Mohal Values (1, N'بایگانی')",
            "Delete From C_Proje Where Code_C_Proje = 1", "Insert Into C_Proje Values (1, N'عمومی')",
            "Delete From SUB_Child Where ID_SC In (1012001, 1013001)",
            "Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1012001, 1, 1012, N'اداری')",
            "Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1013001, 1, 1013, N'پست')"}
            CrmHarness.Exec(SQL)
        Next
    End Sub

    ''' <summary>Shows the form on the program's thread, runs Work on it and disposes of it.</summary>
    Private Shared Function On_Form(Of F As Form, T)(ByVal Make As Func(Of F), ByVal Work As Func(Of F, T)) As T
        Return CrmHarness.UI(Function()
                                 Dim Frm As F = Make()
                                 Frm.Show()
                                 Try
                                     Return Work(Frm)
                                 Finally
                                     Frm.Dispose()
                                 End Try
                             End Function)
    End Function
    ''' <summary>The name of the temporary table holding a letter form's copy list.</summary>
    Private Shared Function Copy_Table(ByVal Frm As Form) As String
        Return CStr(Frm.GetType.GetField("TMP_Ronevesht", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm))
    End Function
    ''' <summary>Adds user 1 to a copy list through the copy dialog, as its "new staff" button does.</summary>
    Private Shared Sub Add_Staff_Copy(ByVal Table As String, ByVal Note As String)
        Dim Dtl As New frm_AN_Copy_Dtl(Table, True, 0)
        Dtl.Show()
        Dtl.Z_Users.Value = 1
        Dtl.txtAdd.Value = Note
        Dtl.CmdSave.PerformClick()
        Assert.Equal(DialogResult.Yes, Dtl.DialogResult)
        Dtl.Dispose()
    End Sub
    ''' <summary>Fills the required fields of a new frm_AN_Send and takes its registry number.</summary>
    Private Shared Sub Fill_Send(ByVal Frm As frm_AN_Send, ByVal Key As String)
        Frm.Z_User_1.ID = 1 : Frm.Z_User_2.ID = 1 : Frm.Z_Proje.ID = 1 : Frm.Z_Contact.ID = 9101
        Frm.Z_Noe_Send.ID = 1 : Frm.Z_Mozo.ID = 1 : Frm.txtMatn.Text = Key
        Frm.cmdDaftar.PerformClick()
    End Sub
    ''' <summary>Fills the required fields of an incoming letter (frm_AN_Recive) and takes its registry number.</summary>
    Private Shared Sub Fill_Recive(ByVal Frm As frm_AN_Recive, ByVal SN As String)
        Frm.txtSN.Text = SN : Frm.Z_Contact.ID = 9101 : Frm.Z_Noe_Send.ID = 1 : Frm.Z_User.ID = 1
        Frm.Z_Mozo.ID = 1 : Frm.Z_Mohal.ID = 1
        Frm.cmdDaftar.PerformClick()
    End Sub
    Private Shared Function Count(ByVal SQL As String) As Integer
        Return CInt(CrmHarness.Scalar("Select Count(*) " & SQL))
    End Function

    <Fact>
    Public Sub An_outgoing_letter_from_the_menu_screen_keeps_its_copies_and_tells_its_users()
        Dim Dabir As String = Nothing
        Dim File_Path As String = Path.Combine(Path.GetTempPath, "Letter_Atach.txt")
        File.WriteAllText(File_Path, "پیوست")
        Dim Code As Long = On_Form(Function() New frm_C_Andicator_Send(),
                                   Function(Frm)
                                       Frm.Z_Contact.Value = 9101
                                       Frm.Code_User_SC.Value = 1 : Frm.Code_User_SC2.Value = 1
                                       Frm.Code_SL_Mozo.Value = 1012001 : Frm.Code_SL_Noe_Send.Value = 1013001
                                       Frm.KeyMatn_SC.Value = "قرارداد خرید"
                                       Dim F As New RALVELIN.Tools.Z_Atach.File_Atach
                                       F.Load("پیوست.txt", File_Path, 0, True)
                                       Frm.Z_Atach1.File_Atachs.Add(F)
                                       Frm.cmdDaftar.PerformClick()
                                       Add_Staff_Copy(Copy_Table(Frm), "جهت اطلاع")
                                       ' The copy list (a SELECT INTO copy of the letter's copies) keys each copy, as its edit and delete need.
                                       Assert.Equal(1, Count("From " & Copy_Table(Frm) & " Where Code_C_Andicator_Copy > 0"))
                                       Frm.CmdSave.PerformClick()
                                       Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                       Dabir = Frm.Code_SC_Dabir.Text
                                       Return CLng(Frm.Code_C_Andicator_Send.Text)
                                   End Function)
        Assert.Equal(1, Count("From C_Andicator_Copy Where Code_C_Andicator_Send = " & Code & " And Code_User = 1"))
        ' The requester, the signer and the copy each get the event of the sent letter.
        Assert.Equal(3, Count("From Tbl_C_Event Where Noe_C_Event = 35 And Code_User = 1 And Code_C_Andicator_Send = " & Code))
        Dim Reloaded As String = On_Form(Function() New frm_C_Andicator_Send(Code), Function(Frm) Frm.Code_SC_Dabir.Text & "|" & Frm.cmd_Ronevesht.Text &
                                             "|" & Frm.KeyMatn_SC.Value & "|" & Frm.Z_Atach1.File_Atachs.Single.FileName)
        Assert.Equal(Dabir & "|رونوشتها (1)|قرارداد خرید|پیوست.txt", Reloaded)
    End Sub

    <Fact>
    Public Sub An_incoming_letter_is_saved_with_its_event_and_keeps_its_reminder_when_saved_again()
        Dim Code As Long = On_Form(Function() New frm_AN_Recive(),
                                   Function(Frm)
                                       Fill_Recive(Frm, "R-" & Now.Ticks)
                                       Frm.CheckBox1.Checked = True : Frm.Z_Date3.Text = "1403/06/01"
                                       Dim New_Code As Long = CLng(Frm.txtCode.Text)
                                       Frm.CmdSave.PerformClick()
                                       Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                       Return New_Code
                                   End Function)
        Assert.Equal(1, Count("From Tbl_C_Event Where Noe_C_Event = 30 And Code_User = 1 And Code_C_Andicator_Recive = " & Code))
        ' The list and the event pop-up read incoming letters through Cls_C_Andicator_Recive.
        Dim xCls As New CRM.Z_MVC.Cls_C_Andicator_Recive
        Assert.True(CrmHarness.UI(Function() MDL_MVC.E_Data_Select(Nothing, xCls, Code)))
        Assert.Equal(1L, CLng(xCls.Code_User_RC.Value))
        ' Opened again (as its user) and saved, the letter keeps its reminder date.
        On_Form(Function() New frm_AN_Recive(Code),
                Function(Frm)
                    Assert.True(Frm.CheckBox1.Checked)
                    Frm.CmdSave.PerformClick()
                    Return Frm.DialogResult
                End Function)
        Assert.Equal("1403/06/01", CStr(CrmHarness.Scalar("Select Date_Y From AN_Recive Where Code_ANR = " & Code)))
    End Sub

    <Fact>
    Public Sub The_copy_list_of_a_letter_shows_the_copies_added_and_is_saved_with_the_letter()
        Dim Code As Long = On_Form(Function() New frm_AN_Send(),
                                   Function(Frm)
                                       Fill_Send(Frm, "رونوشت")
                                       Add_Staff_Copy(Copy_Table(Frm), "پیگیری")
                                       ' The letter's button shows the list as a dialog; its OK disposes of it.
                                       Dim Rows As String = Nothing
                                       Frm.BeginInvoke(New Action(Sub()
                                                                      Dim List As frm_AN_Copy = Application.OpenForms.OfType(Of frm_AN_Copy).Single
                                                                      Rows = List.MSH_U.RowCount & "|" & List.MSH_C.RowCount
                                                                      List.cmdOK.PerformClick()
                                                                  End Sub))
                                       Frm.cmd_Ronevesht.PerformClick()
                                       Assert.Equal("1|0", Rows)
                                       Assert.True(Frm.Enabled)
                                       Frm.CmdSave.PerformClick()
                                       Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                       Return CLng(Frm.txtCode.Text)
                                   End Function)
        Assert.Equal(1, Count("From AN_Copy Where Code_ANS = " & Code & " And Code_User = 1 And Matn_ANC = N'پیگیری'"))
        Assert.Equal("رونوشتها (1)", On_Form(Function() New frm_AN_Send(Code), Function(Frm) Frm.cmd_Ronevesht.Text))
    End Sub

    <Fact>
    Public Sub A_letters_document_and_attachment_are_saved_and_read_back()
        Dim File_Path As String = Path.Combine(Path.GetTempPath, "Letter_Atach.txt")
        File.WriteAllText(File_Path, "پیوست نامه")
        Dim Doc() As Byte = {1, 2, 3, 4, 5}
        Dim Code As Long = On_Form(Function() New frm_AN_Send(),
                                   Function(Frm)
                                       Fill_Send(Frm, "پیوست")
                                       Dim F As New RALVELIN.Tools.Z_Atach.File_Atach
                                       F.Load("پیوست.txt", File_Path, 0, True)
                                       Frm.Z_Atach1.File_Atachs.Add(F)
                                       Frm.Z_Office1.Load_From_Byte(Doc)
                                       Frm.Z_Office1.Read_Pass = "r1" : Frm.Z_Office1.Write_Pass = "w1"
                                       Frm.CmdSave.PerformClick()
                                       Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                       Return CLng(Frm.txtCode.Text)
                                   End Function)
        On_Form(Function() New frm_AN_Send(Code),
                Function(Frm)
                    Dim Atach As RALVELIN.Tools.Z_Atach.File_Atach = Frm.Z_Atach1.File_Atachs.Single
                    Assert.Equal("پیوست.txt", Atach.FileName)
                    Assert.Equal(File.ReadAllBytes(File_Path), Atach.FileByte)
                    Assert.Equal(Doc, Frm.Z_Office1.Save_Byte)
                    Assert.Equal("r1|w1", Frm.Z_Office1.Read_Pass & "|" & Frm.Z_Office1.Write_Pass)
                    Return 0
                End Function)
    End Sub

    <Fact>
    Public Sub The_registry_number_of_the_next_outgoing_letter_follows_the_saved_one()
        Dim First As String = On_Form(Function() New frm_AN_Send(),
                                      Function(Frm)
                                          Fill_Send(Frm, "دبیرخانه")
                                          Frm.CmdSave.PerformClick()
                                          Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                          Return Frm.txtDabir.Text
                                      End Function)
        Dim Nxt As String = On_Form(Function() New frm_C_Andicator_Send(),
                                    Function(Frm)
                                        Frm.cmdDaftar.PerformClick()
                                        Return Frm.Code_SC_Dabir.Text
                                    End Function)
        Assert.Equal(CLng(First) + 1, CLng(Nxt))
    End Sub

    <Fact>
    Public Sub A_duplicate_incoming_letter_number_is_warned()
        Dim SN As String = "D-" & Now.Ticks
        Dim Code As Long = On_Form(Function() New frm_AN_Recive(),
                                   Function(Frm)
                                       Fill_Recive(Frm, SN)
                                       Dim New_Code As Long = CLng(Frm.txtCode.Text)
                                       Frm.CmdSave.PerformClick()
                                       Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                       Return New_Code
                                   End Function)
        On_Form(Function() New frm_AN_Recive(),
                Function(Frm)
                    Frm.txtSN.Text = SN
                    GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Frm.txtSN, {EventArgs.Empty})
                    Return 0
                End Function)
        ' The box (answered by the harness) is written to the error log with its text.
        Assert.Contains("شماره نامه " & SN & " در نامه " & Code, File.ReadAllText(CrmHarness.UI(Function() E_Public.Dir_Error)))
    End Sub

    <Fact>
    Public Sub An_incoming_e_mail_becomes_an_incoming_letter()
        Dim Msg As New MimeKit.MimeMessage
        Msg.From.Add(New MimeKit.MailboxAddress("Sender", "sender@letters.test"))
        Msg.Subject = "درخواست " & Now.Ticks
        Dim Body As New MimeKit.BodyBuilder With {.TextBody = "متن نامه"}
        Body.Attachments.Add("پیوست.txt", New Byte() {65, 66, 67})
        Msg.Body = Body.ToMessageBody
        Dim Code As Long = On_Form(Function() New frm_AN_Recive(New RALVELIN.Email.EMail(Msg)),
                                   Function(Frm)
                                       Assert.Equal(9101L, CLng(Frm.Z_Contact.ID))
                                       Assert.Equal("متن نامه", Frm.txtMatn.Text.Trim)
                                       Fill_Recive(Frm, "E-" & Now.Ticks)
                                       Dim New_Code As Long = CLng(Frm.txtCode.Text)
                                       Frm.CmdSave.PerformClick()
                                       Assert.Equal(DialogResult.Yes, Frm.DialogResult)
                                       Return New_Code
                                   End Function)
        Assert.Equal(Msg.Subject, CStr(CrmHarness.Scalar("Select KeyMatn From AN_Recive Where Code_ANR = " & Code)))
        Assert.Equal(1, Count("From E_Atachment.dbo.E_Atach Where Table_Name = 'AN_Recive' And FileName = N'پیوست.txt' And ID_Data = " & Code))
    End Sub
End Class
