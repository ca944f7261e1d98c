''' <summary>
''' Edits a received-letter record of the AN_Recive table, with its copy recipients and file
''' attachments, and opens either empty, from an existing record (optionally as a copy) or
''' pre-filled from an e-mail. Frm_Load creates a per-form temp table that holds the copy recipients
''' while the form is open; L_data fills it from AN_Copy, the copy dialog edits it, and S_Data moves
''' its rows back into AN_Copy. EditMode, set by L_data, decides whether S_Data builds an UPDATE
''' keyed on TableCode or an INSERT. S_Data saves the letter, copy rows, attachments and event entry
''' in one named transaction. A successful save sets DialogResult to Yes so that closing skips the
''' unsaved-changes prompt.
''' </summary>
Public Class frm_AN_Recive
    Inherits RALVELIN.Tools.Form
    ''' <summary>
    ''' Key of the record being edited; 0 means a new letter, and L_data resets it to 0 in copy
    ''' mode.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set only by L_data once a row is found, and cleared again for a copy, so S_Data inserts
    ''' unless an existing record is being changed.
    ''' </summary>
    Dim EditMode As Boolean = False
    ''' <summary>
    ''' When True, L_data loads the source record's values and copy rows but turns the form into a
    ''' new letter instead of an edit.
    ''' </summary>
    Dim IS_Copy As Boolean
    ''' <summary>
    ''' Name of the temp table for copy recipients, created in Frm_Load and shared by L_data, the
    ''' copy dialog, the counter on cmd_Ronevesht and S_Data.
    ''' </summary>
    Dim TMP_Ronevesht As String


    ''' <summary>
    ''' Save_Visible lets the caller hide the save button; L_data may still show it again for the
    ''' record's owner or a copy.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal Save_Visible As Boolean = True, Optional ByVal IS_Copy As Boolean = False)
        Me.IS_Copy = IS_Copy
        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Z_Atach1.Is_No_Byte = False
        Me.CmdSave.Visible = Save_Visible
        Z_Date2.Text = MeDate
    End Sub
    ''' <summary>
    ''' Pre-fills a new letter from an e-mail; TableCode stays 0, so Frm_Load assigns a fresh code
    ''' and S_Data inserts.
    ''' </summary>
    Public Sub New(ByVal xMail As RALVELIN.Email.EMail)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Z_Atach1.Is_No_Byte = False

        Z_Date2.Text = RALVELIN_Date.Mdl_Date_Load(xMail.Date)
        ' Mid truncates the body to the text box limit, e.g. a 5000-character body with MaxLength
        ' 4000 keeps the first 4000 characters.
        txtMatn.Text = Mid(xMail.Body, 1, txtMatn.MaxLength)
        txtKeyMatn.Text = xMail.Subject

        ' Each attachment is appended to File_Atachs and the attachment control is reloaded after
        ' every add.
        For i As Integer = 0 To xMail.Attachments.Length - 1
            Z_Atach1.File_Atachs.Add(xMail.Attachments(i))
            Z_Atach1.Load_Atach(Nothing)
        Next

        ' The sender address is matched with LIKE against contact e-mails, so a partial match is
        ' enough and the first code Find_Data returns becomes the contact.
        Dim Fcode As Long = RALVELIN_Data.Find_Data(Me, "Select Code_CRM From C_Contact Where Email like '%" & CStr(xMail.From).Replace("'", "''") & "%'")
        Z_Contact.ID = Fcode
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A Yes result is only set by a successful save, so that path closes without asking.
        If DialogResult = Windows.Forms.DialogResult.Yes Then
        ElseIf Not RALVELIN_Error.MDL_MsgBox("مایل به خروج بدون ذخیره هستید؟", CType(5, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox), "") = MsgBoxResult.Yes Then
            ' Any answer other than Yes to the exit prompt keeps the form open.
            e.Cancel = True
            Exit Sub
        Else
        End If
        ' Reached on both closing paths, so the form is disposed rather than reused.
        Me.Dispose()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs after the constructor, so the e-mail date already in Z_Date2 is used when the
        ' registry number is computed below.
        COM_Fori.SelectedIndex = 0
        COM_Security.SelectedIndex = 0
        Z_Date1.Text = MeDate
        Z_Date3.Text = MeDate

        ' The registry number is computed before Z_Proje.ID is set to 1, so it uses the project
        ' value the control held before this line.
        cmdDaftar_Click(cmdDaftar, Nothing)
        Z_Proje.ID = 1


        TMP_Ronevesht = RALVELIN_Public.Get_TMP_Name("Copy", True)
        ' The copy-recipient temp table has to exist before L_data runs, because L_data fills it
        ' from AN_Copy. Save later moves its rows into AN_Copy. Its columns are those of
        ' Cls_C_Andicator_Copy, which the copy dialog writes.
        RALVELIN_Data.Sql_Command(Me, "CREATE TABLE " & TMP_Ronevesht & " ([Code_C_Andicator_Copy] [int] IDENTITY(1,1) NOT NULL,[Code_User] [int] NULL,[Code_Contacts] [int] NULL,[Matn_C_Andicator_Copy] nvarchar(50) NULL,[Code_C_Andicator_Recive] [bigint] NULL,[Code_C_Andicator_Send] [bigint] NULL) ON [PRIMARY]")

        ' Only an existing record is loaded; otherwise the next free Code_ANR is proposed.
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AN_Recive", "Code_ANR", 1)
            '======Rinevesht Init===============
            cmd_Ronevesht.Text = List_Ronevesht(Me, TMP_Ronevesht, 2)
            '======================
        End If

    End Sub
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If txtCode.Check_Validate() = False Then
            Exit Sub
        ElseIf txtSN.Check_Validate() = False Then
            Exit Sub
        ElseIf txtDabir.Check_Validate() = False Then
            Exit Sub
        ElseIf Z_Proje.Check_Validate() = False Then
            Exit Sub
        ElseIf Z_Contact.Check_Validate() = False Then
            Exit Sub
        ElseIf Z_Noe_Send.Check_Validate() = False Then
            Exit Sub

        ElseIf Z_User.Check_Validate() = False Then
            Exit Sub
        ElseIf Z_Mozo.Check_Validate() = False Then
            Exit Sub
        ElseIf Z_Mohal.Check_Validate() = False Then
            Exit Sub
        End If

        RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")

        If S_Data() = True Then
            RALVELIN_Public.Mdl_Wait_Remove(Me)
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If

        RALVELIN_Public.Mdl_Wait_Remove(Me)
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim RS As New DataTable
        ' The save button stays hidden unless the letter is a copy or the current user matches the
        ' letter's user fields below.
        CmdSave.Visible = False
        ' On Error routes any failure in this method, including type conversions of null columns,
        ' to Error_Box at L0.
        If RALVELIN_Data.Open_Data(Me, RS, "Select * from AN_Recive Where Code_ANR = " & Val(TableCode), True) = False Then
            Exit Sub
        Else
            With RS
                If .Rows.Count = 0 Then Exit Sub
                EditMode = True

                ' Columns are read by position 0 to 16, so this mapping depends on the column
                ' order of AN_Recive and must change with it.
                txtCode.Text = .Rows(0).Item(0).ToString
                txtSN.Text = .Rows(0).Item(1).ToString
                Z_Date1.Text = .Rows(0).Item(2).ToString
                COM_Fori.SelectedIndex = .Rows(0).Item(3).ToString
                COM_Security.SelectedIndex = .Rows(0).Item(4)
                Z_Contact.ID = .Rows(0).Item(5)
                Z_Date2.Text = .Rows(0).Item(6).ToString
                Z_Noe_Send.ID = .Rows(0).Item(7)
                txtDabir.Text = .Rows(0).Item(8).ToString
                txtAtf.Text = .Rows(0).Item(9).ToString
                txtPeyro.Text = .Rows(0).Item(10).ToString
                Z_Proje.ID = .Rows(0).Item(11)
                Z_User.ID = .Rows(0).Item(12)
                Z_Mozo.ID = .Rows(0).Item(13)
                txtMatn.Text = .Rows(0).Item(14).ToString
                txtKeyMatn.Text = .Rows(0).Item(15).ToString
                Z_Mohal.ID = .Rows(0).Item(16)
            End With

            '==================Rinevesht====================
            RALVELIN_Data.Sql_Command(Me, "Insert into " & TMP_Ronevesht & " (Code_Contacts,Code_User,Matn_C_Andicator_Copy) Select Code_CRM,Code_User,Matn_ANC From AN_Copy Where Code_ANR = " & TableCode)
            ' The button caption shows the number of copy rows, e.g. three rows give the label
            ' followed by "(3)".
            cmd_Ronevesht.Text = "رونوشتها (" & RALVELIN_Data.Find_Data(Me, "Select Count(*) From " & TMP_Ronevesht) & ")"

            Z_Date3.Text = RS.Rows(0)("Date_Y").ToString
            ' An empty Date_Y means no answer date was set; S_Data writes '' back when the box is
            ' unchecked.
            CheckBox1.Checked = RS.Rows(0)("Date_Y").ToString <> ""
            '===================================================
            If Me.IS_Copy Then
                EditMode = False
                TableCode = 0
                CmdSave.Visible = True
                txtCode.Text = RALVELIN_Data.Max_Data(Me, "AN_Recive", "Code_ANR", 1)
                cmdDaftar_Click(cmdDaftar, Nothing)

                txtSN.Clear()
            Else
                ' Either the assigned user or the user who last saved the record may save changes.
                If Z_User.ID = RALVELIN_User.z_User.Code_User Then
                    CmdSave.Visible = True
                End If
                If RS.Rows(0)("Code_User") = RALVELIN_User.z_User.Code_User Then
                    CmdSave.Visible = True
                End If
                '==================Attach===============
                RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
                ' Attachments are loaded only when editing the existing record.
                Dim F_A() As RALVELIN.Tools.Z_Atach.File_Atach = Atach_Load_SQL(Me, TableCode, "AN_Recive")
                Me.Z_Atach1.Load_Atach(F_A)
                RALVELIN_Public.Mdl_Wait_Remove(Me)
                '======================================
            End If
        End If
        RS = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err(), Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        Dim SSQL As String = ""
        ' In the update, Code_ANR itself is set from txtCode while the Where clause uses the
        ' original TableCode, so a changed code renames the record.
        If EditMode = True Then
            SSQL = " Update AN_Recive Set "
            SSQL = SSQL & " Code_ANR = " & Val(txtCode.Text)
            SSQL = SSQL & ",SN_ANR ='" & txtSN.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",Date_ANR ='" & Z_Date1.Text & "'"
            SSQL = SSQL & ",Foriat_ANR =" & COM_Fori.SelectedIndex
            SSQL = SSQL & ",Security_ANR =" & COM_Security.SelectedIndex
            SSQL = SSQL & ",Code_CRM =" & Z_Contact.ID
            SSQL = SSQL & ",Date_ANR_S ='" & Z_Date2.Text & "'"
            SSQL = SSQL & ",Code_AN_Noe_Send =" & Z_Noe_Send.ID
            SSQL = SSQL & ",Code_Dabir ='" & txtDabir.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",Atf ='" & txtAtf.Text.Replace("'", "''") & "'"
            SSQL = SSQL & ",Peyro ='" & txtPeyro.Text.Replace("'", "''") & "'"
            SSQL = SSQL & ",Code_C_Proje =" & Z_Proje.ID
            SSQL = SSQL & ",Code_User_D =" & Z_User.ID
            SSQL = SSQL & ",Code_AN_Mozo =" & Z_Mozo.ID
            SSQL = SSQL & ",Matn_ANR ='" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",KeyMatn ='" & txtKeyMatn.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",Code_AN_Mohal =" & Z_Mohal.ID
            If CheckBox1.Checked Then
                SSQL = SSQL & ",Date_Y ='" & Z_Date3.Text & "'"
            Else
                SSQL = SSQL & ",Date_Y =''"
            End If
            SSQL = SSQL & ",Code_User =" & RALVELIN_User.z_User.Code_User
            SSQL = SSQL & ",BGN = 1"
            SSQL = SSQL & ",Date_Edit = GetDate()"

            SSQL = SSQL & " Where Code_ANR =" & Val(TableCode)

        Else

            ' The insert lists no columns, so the values must follow the table's column order: the
            ' fields, the current user, two constant 1 columns, the creation time and then Date_Y.
            SSQL = "Insert into AN_Recive values("

            SSQL = SSQL & " " & Val(txtCode.Text)
            SSQL = SSQL & ",'" & txtSN.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",'" & Z_Date1.Text & "'"
            SSQL = SSQL & "," & COM_Fori.SelectedIndex
            SSQL = SSQL & "," & COM_Security.SelectedIndex
            SSQL = SSQL & "," & Z_Contact.ID
            SSQL = SSQL & ",'" & Z_Date2.Text & "'"
            SSQL = SSQL & "," & Z_Noe_Send.ID
            SSQL = SSQL & ",'" & txtDabir.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",'" & txtAtf.Text.Replace("'", "''") & "'"
            SSQL = SSQL & ",'" & txtPeyro.Text.Replace("'", "''") & "'"
            SSQL = SSQL & "," & Z_Proje.ID
            SSQL = SSQL & "," & Z_User.ID
            SSQL = SSQL & "," & Z_Mozo.ID
            SSQL = SSQL & ",'" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & ",'" & txtKeyMatn.Text.Trim.Replace("'", "''") & "'"
            SSQL = SSQL & "," & Z_Mohal.ID
            SSQL = SSQL & "," & RALVELIN_User.z_User.Code_User
            SSQL = SSQL & ",1,1"

            SSQL = SSQL & ",GetDate()"
            If CheckBox1.Checked Then
                SSQL = SSQL & ",'" & Z_Date3.Text & "'"
            Else
                SSQL = SSQL & ",''"
            End If

            SSQL = SSQL & ")"
        End If

        ' The same transaction name is used for commit and rollback; if the transaction cannot
        ' start, nothing is written.
        If RALVELIN_Data.Begin_Transaction("AN_RN" & ID_SYS_TMP) = False Then Return False

        If RALVELIN_Data.Sql_Command(Me, SSQL) = False Then GoTo RollBack

        ' TableCode is the original key (0 for a new letter or a copy), so the old copy rows are
        ' removed before the temp table's rows are inserted under the code in txtCode.
        If RALVELIN_Data.Sql_Command(Me, "Delete from AN_Copy Where Code_ANR=" & Me.TableCode) = False Then GoTo RollBack
        If RALVELIN_Data.Sql_Command(Me, "Insert into AN_Copy(Code_ANR,Code_CRM,Code_User,Matn_ANC) Select " & Val(txtCode.Text) & ",Code_Contacts,Code_User,Matn_C_Andicator_Copy From " & TMP_Ronevesht) = False Then GoTo RollBack

        ' Old attachments of the original key are removed and every attachment currently in the
        ' control is saved again, zipped with Pass_Atach.
        If RALVELIN_Data.Sql_Command(Me, "Delete from E_Atachment.dbo.E_Atach Where ID_Soft = 50 AND Table_Name = 'AN_Recive' AND ID_Data=" & Me.TableCode) = False Then GoTo RollBack

        ' Any failed attachment save or event entry jumps to RollBack, which undoes the letter and
        ' copy rows too.
        For Each xFile As RALVELIN.Tools.Z_Atach.File_Atach In Z_Atach1.File_Atachs
            If Mdls_RCRM.Atach_Save_SQL(Val(txtCode.Text), "AN_Recive", xFile.FileName, xFile.ZipByte(Pass_Atach), xFile.FileType) = False Then GoTo RollBack
        Next
        If Event_Save(Me, Event_Class.Event_Type.AN_Recive, Val(txtCode.Text)) = False Then GoTo RollBack

        ' The temp table is dropped before commit and the result of the drop is not checked; the
        ' method returns the commit result.
        RALVELIN_Data.Sql_Command(Me, "Drop TABLE " & TMP_Ronevesht)

        Return RALVELIN_Data.Commit_Transaction("AN_RN" & ID_SYS_TMP)
RollBack:
        RALVELIN_Data.RollBack_Transaction(Me, "AN_RN" & ID_SYS_TMP)
        Return False
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDabir.KeyPress, txtCode.KeyPress, txtMatn.KeyPress, Z_Mozo.Z_KeyLost, Z_Date1.Z_KeyLost, Z_Noe_Send.Z_KeyLost, Z_Contact.Z_KeyLost, Z_Proje.Z_KeyLost, COM_Security.KeyPress, COM_Fori.KeyPress, txtPeyro.KeyPress, txtAtf.KeyPress, Z_User.Z_KeyLost, Z_Mohal.Z_KeyLost, Z_Date2.Z_KeyLost, txtSN.KeyPress, txtKeyMatn.KeyPress
        ' Only txtCode has its keystrokes passed through the numeric filter.
        If sender.Name = txtCode.Name Then RALVELIN_Public.MDL_Num_Adad(e, "")
        ' Enter moves focus along a fixed field order ending at the save button; txtCode and txtSN
        ' have no case, so Enter does not move from them.
        If e.KeyChar = Chr(Keys.Enter) Then
            Select Case sender.Name
                Case Z_Date1.Name
                    COM_Fori.Focus()
                Case COM_Fori.Name
                    COM_Security.Focus()
                Case COM_Security.Name
                    Z_Contact.Focus()
                Case Z_Contact.Name
                    Z_Date2.Focus()
                Case Z_Date2.Name
                    Z_Noe_Send.Focus()
                Case Z_Noe_Send.Name
                    txtDabir.Focus()
                Case txtDabir.Name
                    txtAtf.Focus()
                Case txtAtf.Name
                    txtPeyro.Focus()
                Case txtPeyro.Name
                    Z_Proje.Focus()
                Case Z_Proje.Name
                    Z_User.Focus()
                Case Z_User.Name
                    Z_Mozo.Focus()
                Case Z_Mozo.Name
                    txtKeyMatn.Focus()
                Case txtKeyMatn.Name
                    txtMatn.Focus()
                Case txtMatn.Name
                    Z_Mohal.Focus()
                Case Z_Mohal.Name
                    CmdSave.Focus()
            End Select
        End If

    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDabir.Enter, txtCode.Enter, txtPeyro.Enter, txtAtf.Enter, txtSN.Enter, txtKeyMatn.Enter
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDabir.Leave, txtCode.Leave, txtPeyro.Leave, txtAtf.Leave, txtSN.Leave, txtKeyMatn.Leave
        ' Warns when another letter already has the same letter number; the current record is
        ' excluded by Code_ANR, and for a new letter TableCode is 0.
        If sender.name = txtSN.Name And sender.Text <> "" Then
            Dim Code As Long
            Dim Matn As String = ""
            ' Matn is passed in to carry the matching letter's KeyMatn into the prompt below.
            Code = Val(RALVELIN_Data.Find_Dual_Data(Me, "Select Code_ANR,KeyMatn From AN_Recive Where SN_ANR ='" & txtSN.Text.Trim.Replace("'", "''") & "' AND Code_ANR <> " & Val(TableCode), Matn))
            If Code > 0 Then
                If Not RALVELIN_Error.MDL_MsgBox("شماره نامه " & txtSN.Text.Trim & " در نامه " & Code & vbCrLf & Matn & vbCrLf & " قبلا ذخیره شده آیا مایل به ادامه هستید؟", CType(4, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox), "") = MsgBoxResult.Yes Then
                    ' If the user does not confirm, focus returns to txtSN and Mdl_LostFocus is
                    ' skipped for this leave.
                    txtSN.Focus()
                    Exit Sub
                End If
            End If
        End If

        Mdl_LostFocus(sender, True)
    End Sub

    Private Sub cmdDaftar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDaftar.Click
        ' The registry number comes from the database function Get_Dabir_Recive, given the
        ' received date, project, security index, contact and user; it is only recomputed when
        ' this button runs.
        txtDabir.Text = RALVELIN_Data.Find_Data(Me, "Select dbo.Get_Dabir_Recive('" & Z_Date2.Text & "'," & Val(Z_Proje.ID) & "," & COM_Security.SelectedIndex & "," & Val(Z_Contact.ID) & "," & Val(Z_User.ID) & ")")
    End Sub

    Private Sub cmd_Ronevesht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ronevesht.Click
        ' The dialog edits the temp table's rows directly; the count is read again after it closes
        ' so the caption matches.
        Dim Frm As New frm_AN_Copy(TMP_Ronevesht)
        Frm.ShowDialog(Me)
        cmd_Ronevesht.Text = "رونوشتها (" & RALVELIN_Data.Find_Data(Me, "Select Count(*) From " & TMP_Ronevesht) & ")"
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The answer date can only be edited while the box is checked, matching what S_Data saves.
        Z_Date3.Enabled = CheckBox1.Checked
    End Sub
End Class
