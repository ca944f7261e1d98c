' Dialog for creating or editing one S_Support record, with an optional linked contact, an
' optional linked user and file attachments. On load, the two combo boxes are reset. When
' TableCode is positive, L_data fills the controls from the stored row and sets EditMode.
' CmdSave_Click checks required fields and then calls S_Data, which builds an Update or Insert
' statement as text. S_Data runs that statement inside a named transaction, together with
' rewriting the attachment rows and recording an event. Enter moves focus through a fixed field
' order, which depends on the two checkboxes.
Imports RALVELIN.Tools
Imports RALVELIN.Class_Config
Imports RALVELIN.Data
Imports RALVELIN.Error
Imports RALVELIN.HardLock

Public Class frm_S_Support

    '///// Frm
    Public TableCode As Long
    Public TableName As String
    '///// End Frm

    Dim EditMode As Boolean = False

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Gives a new record a valid index for both combos; L_data overwrites these when a row is
        ' loaded.
        COM_Fori.SelectedIndex = 0
        COM_Mahr.SelectedIndex = 0

        If TableCode > 0 Then
            L_data()

        End If


    End Sub


    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Only the first empty field is reported. The contact and user lookups are required only
        ' while their checkbox is ticked.
        If CheckBox1.Checked And Z_Contact.Text = "" Then

            RALVELIN_Error.EmptyError(Z_Contact, CheckBox1.Text)
            Exit Sub

        ElseIf CheckBox2.Checked And Z_Users.Text = "" Then

            RALVELIN_Error.EmptyError(Z_Users, CheckBox2.Text)
            Exit Sub

        ElseIf Z_Proje.Text = "" Then

            RALVELIN_Error.EmptyError(Z_Proje, Z_Proje.Caption)
            Exit Sub

        ElseIf Z_Vahed.Text = "" Then

            RALVELIN_Error.EmptyError(Z_Vahed, Z_Vahed.Caption)
            Exit Sub

        ElseIf txtName.Text = "" Then

            RALVELIN_Error.EmptyError(txtName, Label6.Text)
            Exit Sub

        ElseIf txtTitr.Text = "" Then

            RALVELIN_Error.EmptyError(txtTitr, Label5.Text)
            Exit Sub

        ElseIf txtMatn.Text = "" Then

            RALVELIN_Error.EmptyError(txtMatn, Label3.Text)
            Exit Sub

        End If


        ' On failure the dialog stays open with the entered data, so the user can retry.
        If S_Data() Then
            Me.DialogResult = DialogResult.Yes
        Else
            Exit Sub
        End If

    End Sub


    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTel.KeyPress, txtTitr.KeyPress, COM_Mahr.KeyPress, txtName.KeyPress, CheckBox1.KeyPress, CheckBox2.KeyPress, COM_Fori.KeyPress, Z_Vahed.Z_KeyLost, txtEmail.KeyPress, txtMobile.KeyPress, txtMatn.KeyPress, Z_Users.Z_KeyLost, Z_Proje.Z_KeyLost

        ' The key is passed to MDL_Num_Adad for the two phone boxes before the Enter check, so
        ' this runs on every keystroke in those boxes.
        If sender.Name = txtMobile.Name Or sender.Name = txtTel.Name Then

            RALVELIN_Public.MDL_Num_Adad(e)

        End If

        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub

        Select Case sender.Name

            ' When CheckBox1 is unticked, the disabled contact lookup is skipped and focus goes
            ' straight to the name.
            Case CheckBox1.Name

                If CheckBox1.Checked Then

                    MouseKeybord.Focus_(Z_Contact)

                Else

                    MouseKeybord.Focus_(txtName)

                End If

            Case txtName.Name

                MouseKeybord.Focus_(txtTel)

            Case txtTel.Name

                MouseKeybord.Focus_(txtMobile)

            Case txtMobile.Name

                MouseKeybord.Focus_(txtEmail)

            Case txtEmail.Name

                MouseKeybord.Focus_(COM_Mahr)

            Case COM_Mahr.Name

                MouseKeybord.Focus_(COM_Fori)

            Case COM_Fori.Name

                MouseKeybord.Focus_(Z_Vahed)

            Case Z_Vahed.Name

                MouseKeybord.Focus_(CheckBox2)

            Case CheckBox2.Name

                ' The same skip applies to the user lookup when CheckBox2 is unticked.
                If CheckBox2.Checked Then

                    MouseKeybord.Focus_(Z_Users)

                Else

                    MouseKeybord.Focus_(Z_Proje)

                End If
            Case Z_Users.Name


                MouseKeybord.Focus_(Z_Proje)
            Case Z_Proje.Name


                MouseKeybord.Focus_(txtTitr)

            ' txtMatn has no case, so Enter there leaves focus in place.
            Case txtTitr.Name


                MouseKeybord.Focus_(txtMatn)

        End Select

    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTel.Enter, txtTitr.Enter, txtName.Enter, txtMobile.Enter, txtEmail.Enter, txtMatn.Enter
        MdlsGraphic.Mdl_GotFocus(sender)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTel.Leave, txtTitr.Leave, txtName.Leave, txtMobile.Leave, txtEmail.Leave, txtMatn.Leave
        MdlsGraphic.Mdl_LostFocus(sender)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Unticking clears the lookup, so Val of its ID becomes zero and S_Data saves the column
        ' through Null_Save.
        Z_Contact.Enabled = sender.Checked
        If sender.Checked = False Then Z_Contact.Clear()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Z_Users.Enabled = sender.Checked
        If sender.Checked = False Then Z_Users.Clear()
    End Sub

    Private Sub Z_Contact_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Contact.Z_KeyLost
        Dim Tel As String = ""
        Dim Mobile As String = ""
        Dim Email As String = ""

        ' The query's first column, the contact's name, is the return value. Tel, Mobile and Email
        ' are passed in and then copied into the boxes. Val turns an empty contact ID into 0.
        txtName.Text = RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Name_CRM(Code_CRM),Tel , Mobile,Email From C_Contact Where Code_CRM =" & Val(Z_Contact.ID), Tel, Mobile, Email)
        txtTel.Text = Tel
        txtMobile.Text = Mobile
        txtEmail.Text = Email

        ' With no contact chosen the user types the name; otherwise the name and phone data are
        ' already filled, so focus jumps ahead.
        If Z_Contact.Text = "" Then
            txtName.Focus()
        Else
            COM_Mahr.Focus()
        End If

    End Sub
    ''' <summary>
    ''' اطلاعات جدول بارگهاری میشوند
    ''' </summary>
    ''' <remarks></remarks>
    Sub L_data()
        ' Errors before the wait message go to L0 and only show the error box. After the switch to
        ' L1, the wait message is removed first and execution falls through to L0.
        On Error GoTo L0

        Dim DsData As New DataSet
        Dim dt As DataTable

        ' The result table is named "DB". If nothing is found, the method exits with EditMode
        ' still False.
        If RALVELIN_Data.Open_Data(Me, DsData, "Select * from S_Support Where Code_SP = " & TableCode, , "DB") = False Then Exit Sub
        dt = DsData.Tables("DB")
        If dt.Rows.Count = 0 Then Exit Sub

        EditMode = True

        ' Code_CRM and Code_User_SP go through Null_Load, while Code_S_Vahed and Code_C_Proje are
        ' assigned directly.
        Z_Contact.ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_CRM"))
        txtName.Text = dt.Rows(0)("Name_SP").ToString
        txtTel.Text = dt.Rows(0)("Tel_SP").ToString
        txtMobile.Text = dt.Rows(0)("Mobile_SP").ToString
        txtEmail.Text = dt.Rows(0)("Email_SP").ToString
        ' Security and Fori are stored as combo indexes, and S_Data writes SelectedIndex back. The
        ' combo item order must therefore match the stored numbers.
        COM_Mahr.SelectedIndex = dt.Rows(0)("Security").ToString
        COM_Fori.SelectedIndex = dt.Rows(0)("Fori").ToString
        Z_Vahed.ID = dt.Rows(0)("Code_S_Vahed")
        Z_Users.ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_User_SP"))
        Z_Proje.ID = dt.Rows(0)("Code_C_Proje")
        txtMatn.Text = dt.Rows(0)("Matn_SP").ToString
        txtTitr.Text = dt.Rows(0)("Titr_SP").ToString

        ' The checkbox state follows the loaded IDs, and its CheckedChanged handler enables or
        ' disables the matching lookup.
        If Val(Z_Contact.ID) = 0 Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True

        End If

        If Val(Z_Users.ID) = 0 Then
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True

        End If


        RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        On Error GoTo L1
        ' Attachments are read by TableCode and TableName and handed to the attachment control.
        Dim fs() As Z_Atach.File_Atach = Atach_Load_SQL(Me, TableCode, TableName)

        Z_Atach1.Load_Atach(fs)
        RALVELIN_Public.Mdl_Wait_Remove(Me)


        dt = Nothing
        Exit Sub
L1:
        RALVELIN_Public.Mdl_Wait_Remove(Me)
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean

        Dim Sql As String = ""
        Dim Code As Long
        ' For a new record the code is the current maximum plus one; for example, a maximum of 41
        ' gives 42.
        If TableCode > 0 Then
            Code = TableCode
        Else
            Code = RALVELIN_Data.Find_Data(Me, "Select Max(Code_SP) From S_Support") + 1
        End If
        ' An edit resets IS_Read to 0 and BGN to 1, the same values a new insert gets.
        If EditMode Then
            Sql = " Update S_Support Set "
            Sql &= " Code_CRM =" & RALVELIN_Public.Null_Save(Val(Z_Contact.ID))
            Sql &= ",Name_SP ='" & SqlText(txtName.Text) & "'"
            Sql &= ",Tel_SP ='" & SqlText(txtTel.Text) & "'"
            Sql &= ",Mobile_SP ='" & SqlText(txtMobile.Text) & "'"
            Sql &= ",Email_SP ='" & SqlText(txtEmail.Text) & "'"
            Sql &= ",Security = " & COM_Mahr.SelectedIndex
            Sql &= ",Fori = " & COM_Fori.SelectedIndex
            Sql &= ",Code_S_Vahed = " & Z_Vahed.ID
            Sql &= ",Code_User_SP = " & RALVELIN_Public.Null_Save(Val(Z_Users.ID))
            Sql &= ",Code_C_Proje = " & Z_Proje.ID
            Sql &= ",Titr_SP ='" & SqlText(txtTitr.Text) & "'"
            Sql &= ",Matn_SP ='" & SqlText(txtMatn.Text) & "'"
            Sql &= ", IS_Read = 0"
            Sql &= ", BGN = 1"
            Sql &= " Where Code_SP =" & TableCode

        Else
            ' Column order here must match the appended values below. Matn_SP comes before Titr_SP
            ' in both.
            Sql = "Insert into S_Support (Code_SP,Code_CRM,Name_SP,Tel_SP,Mobile_SP,Email_SP,Security,Fori,Code_S_Vahed,Code_User_SP,Code_C_Proje,Matn_SP,Titr_SP,Date_SP,Time_SP,Code_User,IS_Read,BGN) values("
            Sql &= "  " & Code
            Sql &= ", " & RALVELIN_Public.Null_Save(Val(Z_Contact.ID))
            Sql &= ",'" & SqlText(txtName.Text) & "'"
            Sql &= ",'" & SqlText(txtTel.Text) & "'"
            Sql &= ",'" & SqlText(txtMobile.Text) & "'"
            Sql &= ",'" & SqlText(txtEmail.Text) & "'"
            Sql &= ", " & COM_Mahr.SelectedIndex
            Sql &= ", " & COM_Fori.SelectedIndex
            Sql &= ", " & Z_Vahed.ID
            Sql &= ", " & RALVELIN_Public.Null_Save(Val(Z_Users.ID))
            Sql &= ", " & Z_Proje.ID
            Sql &= ",'" & SqlText(txtMatn.Text) & "'"
            Sql &= ",'" & SqlText(txtTitr.Text) & "'"
            ' Date_SP is the MeDate text, while Time_SP comes from the server clock.
            Sql &= ",'" & MeDate & "'"
            Sql &= ", getDate()"
            Sql &= ", " & RALVELIN_User.z_User.Code_User
            Sql &= ",0,1"
            Sql &= ")"

        End If


        ' The same name is used for commit and rollback, so all of them must build it identically.
        If RALVELIN_Data.Begin_Transaction("SU" & ID_SYS_TMP) = False Then Return False
        If RALVELIN_Data.Sql_Command(Me, Sql) = False Then GoTo L1
        ' Every stored attachment for this code is deleted and the control's current list is saved
        ' again. Files removed in the control therefore disappear. This delete's result is not
        ' checked.
        RALVELIN_Data.Sql_Command(Me, "Delete from E_Atachment.dbo.E_Atach Where ID_Soft = 50 AND Table_Name = 'S_Support' AND ID_Data=" & Code)
        For Each myatach As Z_Atach.File_Atach In Z_Atach1.File_Atachs
            Dim fs As Z_Atach.File_Atach = myatach

            ' Any failed attachment save rolls back the whole transaction, including the main
            ' insert or update.
            If Mdls_RCRM.Atach_Save_SQL(Code, "S_Support", fs.FileName, fs.ZipByte(Pass_Atach), fs.FileType) = False Then GoTo L1
        Next

        Event_Save(Me, Event_Class.Event_Type.Support, Code)

        ' The function's result is whatever the commit reports.
        Return RALVELIN_Data.Commit_Transaction("SU" & ID_SYS_TMP)

L1:

        RALVELIN_Data.RollBack_Transaction(Me, "SU" & ID_SYS_TMP)

            Return False


    End Function

    ''' <summary>
    ''' Trims the text and doubles single quotes so it fits inside the quoted SQL literals; for
    ''' example, "O'Neil " becomes "O''Neil". Numeric IDs are concatenated without this.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Value.Trim.Replace("'", "''")
    End Function

End Class
