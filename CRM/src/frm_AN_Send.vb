' Edits a single AN_Send record. On load the form creates a per-session temp table for copy
' recipients, then either loads an existing row through L_data or proposes a new code. Save checks
' the required pickers, then S_Data writes the row, the AN_Copy recipients, the AN_Docs document,
' the attachments and an event inside one named transaction. EditMode, TableCode and TMP_Ronevesht
' carry state from loading to saving. Closing asks for confirmation unless a successful save has
' set DialogResult to Yes.
Imports RALVELIN.Data

Public Class frm_AN_Send
    ''' <summary>
    ''' TableCode is declared as String, but the constructor assigns it an Int64. The code reads it
    ''' through Val or a numeric comparison, so 0 selects new-record mode in Frm_Load.
    ''' </summary>
    Public TableCode As String, TableName As String
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Set to True only when L_data finds the row and the form is not in copy mode. S_Data uses it
    ''' to choose between Update and Insert.
    ''' </summary>
    Private EditMode As Boolean = False
    Private IS_Copy As Boolean

    ''' <summary>
    ''' Save_Visible only sets the initial state; L_data hides Save again and shows it according to
    ''' its own checks.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Int64 = 0, Optional ByVal Save_Visible As Boolean = True, Optional ByVal IS_Copy As Boolean = False)
        Me.IS_Copy = IS_Copy
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        CmdSave.Visible = Save_Visible

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Any close other than the one after a successful save asks the question. Answering anything
    ''' but Yes cancels the close.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not Me.DialogResult = Windows.Forms.DialogResult.Yes Then
            If RALVELIN_Error.MDL_MsgBox("مایل به خروج بدون ذخیره هستید؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.msg_Yes_No, "") = MsgBoxResult.Yes Then
            Else
                e.Cancel = True
            End If
        Else

        End If
    End Sub


    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 is only the default for a new record; L_data overwrites both combos from the
        ' stored row.
        COM_Fori.SelectedIndex = 0
        COM_Security.SelectedIndex = 0

        Z_Date1.Text = MeDate
        TMP_Ronevesht = RALVELIN_Public.Get_TMP_Name("Copy", True)
        ' This temp table holds the copy recipients until save. L_data fills it from AN_Copy,
        ' frm_AN_Copy gets its name (its columns are those of Cls_C_Andicator_Copy, which the
        ' copy dialog writes), and S_Data copies it into AN_Copy.
        RALVELIN_Data.Sql_Command(Me, "CREATE TABLE " & TMP_Ronevesht & " ([Code_C_Andicator_Copy] [int] IDENTITY(1,1) NOT NULL,[Code_User] [int] NULL,[Code_Contacts] [int] NULL,[Matn_C_Andicator_Copy] nvarchar(50) NULL,[Code_C_Andicator_Recive] [bigint] NULL,[Code_C_Andicator_Send] [bigint] NULL) ON [PRIMARY]")
        ' The temp table must exist before this point, because L_data inserts the stored
        ' recipients into it.
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AN_Send", "Code_ANS")
            cmd_Ronevesht.Text = List_Ronevesht(Me, TMP_Ronevesht, 1)
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Each check stops at the first empty field it finds. Val of non-numeric text is 0, so a
        ' code like "abc" fails the first test.
        If Val(txtCode.Text) < 1 Then

            RALVELIN_Error.EmptyError(txtCode, Label1.Text)
        ElseIf Z_User_1.Text = "" Then
            RALVELIN_Error.EmptyError(Z_User_1, Z_User_1.Caption)
        ElseIf Z_Proje.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Proje, Z_Proje.Caption)
        ElseIf Z_Contact.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Contact, Z_Contact.Caption)
        ElseIf Z_Noe_Send.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Noe_Send, Z_Noe_Send.Caption)
        ElseIf Z_User_2.Text = "" Then
            RALVELIN_Error.EmptyError(Z_User_2, Z_User_2.Caption)
        ElseIf Z_Mozo.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Mozo, Z_Mozo.Caption)

        Else
            ' The wait overlay is removed on both outcomes. Setting DialogResult to Yes closes the
            ' modal form, and FormClosing then skips its prompt.
            RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
            If S_Data() Then
                RALVELIN_Public.Mdl_Wait_Remove(Me)
                DialogResult = Windows.Forms.DialogResult.Yes
            Else
                RALVELIN_Public.Mdl_Wait_Remove(Me)
            End If
        End If
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        ' Save stays hidden unless the ownership checks below, or copy mode, show it again.
        CmdSave.Visible = False

        Dim Table_Data As New DataTable
        ' If the query fails or finds no row, the sub exits with EditMode still False, so a later
        ' save takes the Insert path.
        If Not RALVELIN_Data.Open_Data(Me, Table_Data, "Select * from AN_Send Where Code_ANS = " & Val(TableCode), True) Then Exit Sub
        With Table_Data
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            ' These positional indexes follow the AN_Send column order, the same order the Insert
            ' in S_Data uses: 0 Code_ANS, 1 Code_Dabir, 2 Date_ANS, 3 Foriat, 4 Security, up to 13
            ' KeyMatn.
            txtCode.Text = .Rows(0).Item(0).ToString
            txtDabir.Text = .Rows(0).Item(1).ToString
            Z_Date1.Text = .Rows(0).Item(2)
            COM_Fori.SelectedIndex = .Rows(0).Item(3)
            COM_Security.SelectedIndex = .Rows(0).Item(4)
            Z_User_1.ID = .Rows(0).Item(5)
            Z_Proje.ID = .Rows(0).Item(6)
            txtAtf.Text = .Rows(0).Item(7).ToString
            Z_Contact.ID = .Rows(0).Item(8)
            Z_Noe_Send.ID = .Rows(0).Item(9)
            txtPeyro.Text = .Rows(0).Item(10).ToString
            Z_User_2.ID = .Rows(0).Item(11)
            Z_Mozo.ID = .Rows(0).Item(12)
            txtMatn.Text = .Rows(0).Item(13).ToString
            Z_Date3.Text = .Rows(0).Item("Date_Y").ToString
            ' S_Data writes an empty Date_Y when the box is unchecked, so an empty value reloads
            ' as unchecked and any text reloads as checked.
            CheckBox1.Checked = .Rows(0).Item("Date_Y").ToString <> ""
            RALVELIN_Data.Sql_Command(Me, "Insert into " & TMP_Ronevesht & " (Code_Contacts,Code_User,Matn_C_Andicator_Copy) Select Code_CRM,Code_User,Matn_ANC From AN_Copy Where Code_ANS = " & TableCode)

            cmd_Ronevesht.Text = "رونوشتها (" & RALVELIN_Data.Find_Data(Me, "Select Count(*) From " & TMP_Ronevesht) & ")"
            ' Copy mode keeps the loaded fields and recipients, assigns a new code and recomputes
            ' Dabir. The document and attachments are not loaded in this branch.
            If IS_Copy Then

                EditMode = False
                ' Once TableCode is cleared, the Delete statements in S_Data no longer match the
                ' source record's key. The source's copies, document and attachments are therefore
                ' left as they were.
                TableCode = Nothing
                CmdSave.Visible = True
                txtCode.Text = RALVELIN_Data.Max_Data(Me, "AN_Send", "Code_ANS")
                cmdDaftar_Click(cmdDaftar, Nothing)

            Else


                ' Save becomes visible when the current user matches either user picker or the
                ' row's Code_User.
                If Z_User_1.ID = RALVELIN_User.z_User.Code_User Then CmdSave.Visible = True
                If Z_User_2.ID = RALVELIN_User.z_User.Code_User Then CmdSave.Visible = True
                If .Rows(0)("Code_User") = RALVELIN_User.z_User.Code_User Then CmdSave.Visible = True

                RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
                Dim Dtb_Atach As New DataTable
                If Not RALVELIN_Data.Open_Data(Me, Dtb_Atach, "Select Data,G_ID from AN_Docs Where Code_ANS = " & Val(TableCode), True) Then RALVELIN_Public.Mdl_Wait_Remove(Me) : Exit Sub

                If Dtb_Atach.Rows.Count > 0 Then
                    ' The G_ID text is split on vbCrLf, mirroring how Save_Word joins the two
                    ' passwords. For example, "r" & vbCrLf & "w" gives Read_Pass "r" and
                    ' Write_Pass "w". If decryption fails or a line is missing, the passwords stay
                    ' unset and loading goes on.
                    On Error Resume Next
                    Dim id() As String = Split(RALVELIN_Public.Mdl_DecryptStr(Dtb_Atach.Rows(0)("G_ID"), Encrypt_Word), vbCrLf)
                    Z_Office1.Read_Pass = id(0)
                    Z_Office1.Write_Pass = id(1)
                    On Error GoTo L0
                    ' Only the first AN_Docs row is used; Save_Word inserts one row after S_Data
                    ' deletes the old ones.
                    Z_Office1.Load_From_Byte(Dtb_Atach.Rows(0).Item(0))
                End If

                Dim Atach() As RALVELIN.Tools.Z_Atach.File_Atach = Atach_Load_SQL(Me, TableCode, "AN_Send")
                Z_Atach1.Load_Atach(Atach)
                RALVELIN_Public.Mdl_Wait_Remove(Me)
            End If
        End With
        Exit Sub
' Any failure after the wait overlay appears ends here, so the overlay is removed here as well.
L0:     RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text) : RALVELIN_Public.Mdl_Wait_Remove(Me)
    End Sub

    ''' <summary>
    ''' Returns True only if the transaction begins, every step succeeds and the commit succeeds.
    ''' The first failing step jumps to L2 and rolls back. Foriat and Security are spliced into the
    ''' SQL as numbers; the other fields go in as parameters.
    ''' </summary>
    Private Function S_Data() As Boolean
        Dim str As String = ""
        Dim Cmd As New System.Data.SqlClient.SqlCommand()
        Cmd.Parameters.AddWithValue("@Code_Dabir", txtDabir.Text.Trim)
        Cmd.Parameters.AddWithValue("@Date_ANS", Z_Date1.Text)
        Cmd.Parameters.AddWithValue("@Code_User_D", Z_User_1.ID)
        Cmd.Parameters.AddWithValue("@Code_C_Proje", Z_Proje.ID)
        Cmd.Parameters.AddWithValue("@Atf", txtAtf.Text)
        Cmd.Parameters.AddWithValue("@Code_CRM", Z_Contact.ID)
        Cmd.Parameters.AddWithValue("@Code_AN_Noe_Send", Z_Noe_Send.ID)
        Cmd.Parameters.AddWithValue("@Peyro", txtPeyro.Text)
        Cmd.Parameters.AddWithValue("@Code_User_E", Z_User_2.ID)
        Cmd.Parameters.AddWithValue("@Code_AN_Mozo", Z_Mozo.ID)
        Cmd.Parameters.AddWithValue("@KeyMatn", txtMatn.Text.Trim)
        ' Unchecked stores an empty string rather than NULL, which L_data's check relies on.
        If CheckBox1.Checked Then
            Cmd.Parameters.AddWithValue("@Date_Y", Z_Date3.Text)
        Else
            Cmd.Parameters.AddWithValue("@Date_Y", "")
        End If
        ' The Update can change Code_ANS to the value in txtCode, but it locates the row by
        ' TableCode. It also stamps the current user, BGN = 1 and Date_Edit.
        If EditMode = True Then
            str = " Update AN_Send Set "
            str &= " Code_ANS = " & Val(txtCode.Text)
            str &= ",Code_Dabir = @Code_Dabir"
            str &= ",Date_ANS = @Date_ANS"
            str &= ",Foriat_ANS =" & COM_Fori.SelectedIndex
            str &= ",Security_ANS =" & COM_Security.SelectedIndex
            str &= ",Code_User_D = @Code_User_D"
            str &= ",Code_C_Proje = @Code_C_Proje"
            str &= ",Atf = @Atf"
            str &= ",Code_CRM = @Code_CRM"
            str &= ",Code_AN_Noe_Send = @Code_AN_Noe_Send"
            str &= ",Peyro = @Peyro"
            str &= ",Code_User_E = @Code_User_E"
            str &= ",Code_AN_Mozo = @Code_AN_Mozo"
            str &= ",KeyMatn = @KeyMatn"
            str &= ",Date_Y = @Date_Y"
            str &= ",Code_User =" & RALVELIN_User.z_User.Code_User
            str &= ",BGN = 1"
            str &= ",Date_Edit = GetDate()"
            str &= " Where Code_ANS =" & Val(TableCode)

        Else
            ' This is a positional insert, so the value order must match the AN_Send columns: the
            ' fields, then Code_User, BGN, BGE, GetDate() and finally Date_Y.
            str = "Insert into AN_Send values("
            str &= " " & Val(txtCode.Text)
            str &= ",@Code_Dabir"
            str &= ",@Date_ANS"
            str &= "," & COM_Fori.SelectedIndex
            str &= "," & COM_Security.SelectedIndex
            str &= ",@Code_User_D"
            str &= ",@Code_C_Proje"
            str &= ",@Atf"
            str &= ",@Code_CRM"
            str &= ",@Code_AN_Noe_Send"
            str &= ",@Peyro"
            str &= ",@Code_User_E"
            str &= ",@Code_AN_Mozo"
            str &= ",@KeyMatn"
            str &= "," & RALVELIN_User.z_User.Code_User
            str &= ",1,1" 'BGN,BGE
            str &= ",GetDate()"
            str &= ",@Date_Y"

            str &= ")"

        End If
        Cmd.CommandText = str
        ' If the transaction cannot begin, nothing is written and the function falls through to
        ' return False.
        If RALVELIN_Data.Begin_Transaction("AN_SN" & ID_SYS_TMP) Then
            If Not Run_Command(Cmd) Then GoTo L2


            ' Recipients are replaced, not merged. The old rows for TableCode are deleted, then
            ' the temp table is copied in under the code from txtCode.
            If Not RALVELIN_Data.Sql_Command(Me, "Delete from AN_Copy Where Code_ANS=" & Val(TableCode)) Then GoTo L2
            If Not RALVELIN_Data.Sql_Command(Me, "Insert into AN_Copy(Code_ANS,Code_CRM,Code_User,Matn_ANC) Select " & Val(txtCode.Text) & ",Code_Contacts,Code_User,Matn_C_Andicator_Copy From " & TMP_Ronevesht) Then GoTo L2

            ' The document row is replaced the same way. Save_Word treats an unopened document as
            ' success, so the delete alone then counts as success.
            If Not RALVELIN_Data.Sql_Command(Me, "Delete from AN_Docs Where Code_ANS=" & Val(TableCode)) Then GoTo L2
            If Not Save_Word(Val(txtCode.Text)) Then GoTo L2

            ' Attachment rows for this record are cleared, then each attachment now in Z_Atach1 is
            ' saved again, zipped with Pass_Atach.
            If Not RALVELIN_Data.Sql_Command(Me, "Delete from E_Atachment.dbo.E_Atach Where ID_Soft = 50 AND Table_Name = 'AN_Send' AND ID_Data=" & Val(TableCode)) Then GoTo L2
            For Each Atach As RALVELIN.Tools.Z_Atach.File_Atach In Z_Atach1.File_Atachs
                If Not Mdls_RCRM.Atach_Save_SQL(Val(txtCode.Text), "AN_Send", Atach.FileName, Atach.ZipByte(Pass_Atach), Atach.FileType) Then GoTo L2
            Next

            If Not Event_Save(Me, Event_Class.Event_Type.AN_Send, Val(txtCode.Text)) Then GoTo L2
            ' The temp table is dropped before the commit, and the outcome does not depend on the
            ' result of this drop.
            RALVELIN_Data.Sql_Command(Me, "Drop TABLE " & TMP_Ronevesht)
            Return RALVELIN_Data.Commit_Transaction("AN_SN" & ID_SYS_TMP)
' Every step above that fails jumps here, so its partial writes are undone together.
L2:
            RALVELIN_Data.RollBack_Transaction(Me, "AN_SN" & ID_SYS_TMP)
            Return False
        End If

        Return False
    End Function

    ''' <summary>
    ''' Runs on the shared RALVELIN_Data.Con, so the statement takes part in whatever transaction
    ''' that connection has open. An exception is shown and turned into False.
    ''' </summary>
    Private Function Run_Command(ByVal Cmd As System.Data.SqlClient.SqlCommand) As Boolean
        Cmd.CommandType = Data.CommandType.Text
        Cmd.Connection = RALVELIN_Data.Con
        Try
            Cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            RALVELIN_Error.Error_Box(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' When no document is open this returns True and writes nothing. Otherwise both passwords are
    ''' joined with vbCrLf and encrypted with Encrypt_Word, so L_data can split them back. KeyExport
    ''' is never assigned and is stored as an empty string.
    ''' </summary>
    Public Overloads Function Save_Word(ByVal ID_Data As Int64) As Boolean
        Dim KeyExport As String = Nothing
        If Not Z_Office1.xOffice.IsOpened Then
            Return True

        End If
        Dim G_ID As String = Z_Office1.Read_Pass & vbCrLf & Z_Office1.Write_Pass
        G_ID = RALVELIN_Public.Mdl_EncryptStr(G_ID, Encrypt_Word)
        Dim str As String
        str = "insert into AN_Docs (Code_ANS,Date_Edit,KeyExport,G_ID,Data) values (" & ID_Data & ",Getdate(),@KeyExport,@G_ID,@Data)"
        Dim objCmd_CodeNumber As New System.Data.SqlClient.SqlCommand(str)
        objCmd_CodeNumber.Parameters.AddWithValue("@KeyExport", If(KeyExport, String.Empty))
        objCmd_CodeNumber.Parameters.AddWithValue("@G_ID", If(G_ID, String.Empty))
        objCmd_CodeNumber.Parameters.Add("@Data", SqlDbType.Binary).Value = Z_Office1.Save_Byte
        objCmd_CodeNumber.CommandType = Data.CommandType.Text
        objCmd_CodeNumber.Connection = RALVELIN_Data.Con
        Try
            objCmd_CodeNumber.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            RALVELIN_Error.Error_Box(ex)
            Return False
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Only txtCode has its keys filtered, through MDL_Num_Adad. Enter moves focus along a fixed
    ''' chain that ends at CmdSave. The sender is matched by Name, so the custom controls' Z_KeyLost
    ''' events can share this handler.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtDabir.KeyPress, Z_Date1.Z_KeyLost, COM_Fori.KeyPress, COM_Security.KeyPress, Z_User_1.Z_KeyLost, Z_Proje.Z_KeyLost, txtAtf.KeyPress, Z_Contact.Z_KeyLost, Z_Noe_Send.Z_KeyLost, txtPeyro.KeyPress, Z_User_2.Z_KeyLost, Z_Mozo.Z_KeyLost, txtMatn.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case txtCode.Name
                    txtDabir.Focus()
                Case txtDabir.Name
                    Z_Date1.Focus()
                Case Z_Date1.Name
                    COM_Fori.Focus()
                Case COM_Fori.Name
                    COM_Security.Focus()
                Case COM_Security.Name
                    Z_User_1.Focus()

                Case Z_User_1.Name
                    Z_Proje.Focus()
                Case Z_Proje.Name
                    txtAtf.Focus()
                Case txtAtf.Name
                    Z_Contact.Focus()
                Case Z_Contact.Name
                    Z_Noe_Send.Focus()
                Case Z_Noe_Send.Name
                    txtPeyro.Focus()
                Case txtPeyro.Name
                    Z_User_2.Focus()
                Case Z_User_2.Name
                    Z_Mozo.Focus()

                Case Z_Mozo.Name
                    txtMatn.Focus()

                Case txtMatn.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Each listed text box is passed to Mdl_GotFocus; TextBox_LostFocus below pairs it with
    ''' Mdl_LostFocus.
    ''' </summary>
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus, txtCode.GotFocus, txtDabir.GotFocus, txtDabir.GotFocus, txtAtf.GotFocus, txtPeyro.GotFocus, txtMatn.GotFocus
        Mdl_GotFocus(sender)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus, txtCode.LostFocus, txtDabir.LostFocus, txtDabir.LostFocus, txtAtf.LostFocus, txtPeyro.LostFocus, txtMatn.LostFocus
        Mdl_LostFocus(sender)
    End Sub

    ''' <summary>
    ''' Calls the scalar SQL function dbo.Get_Dabir_Send with the date as a parameter and the picker
    ''' IDs through Val, so an empty ID becomes 0. Convert.ToString turns a NULL result into an
    ''' empty string. On error txtDabir keeps its old text.
    ''' </summary>
    Private Sub cmdDaftar_Click(sender As Object, e As EventArgs) Handles cmdDaftar.Click
        Dim Cmd As New System.Data.SqlClient.SqlCommand("Select dbo.Get_Dabir_Send(@Date_ANS," & Val(Z_Proje.ID) & "," & COM_Security.SelectedIndex & "," & Val(Z_Contact.ID) & "," & Val(Z_User_2.ID) & ")")
        Cmd.Parameters.AddWithValue("@Date_ANS", Z_Date1.Text)
        Cmd.CommandType = Data.CommandType.Text
        Cmd.Connection = RALVELIN_Data.Con
        Try
            txtDabir.Text = Convert.ToString(Cmd.ExecuteScalar())
        Catch ex As Exception
            RALVELIN_Error.Error_Box(ex)
        End Try

    End Sub

    Private TMP_Ronevesht As String
    ''' <summary>
    ''' frm_AN_Copy edits the temp table directly. The count shown on the button is then read back
    ''' from that table.
    ''' </summary>
    Private Sub cmd_Ronevesht_Click(sender As Object, e As EventArgs) Handles cmd_Ronevesht.Click

        Dim Frm As New frm_AN_Copy(TMP_Ronevesht)
        Frm.ShowDialog(Me)
        cmd_Ronevesht.Text = "رونوشتها (" & RALVELIN_Data.Find_Data(Me, "Select Count(*) From " & TMP_Ronevesht) & ")"
    End Sub

    ''' <summary>
    ''' Z_Date3 is enabled only while the box is checked, and only then does S_Data store its text.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Z_Date3.Enabled = CheckBox1.Checked
    End Sub
    ''' <summary>
    ''' These fields store GRP_Office's size and position at the moment it is maximized, so that
    ''' restoring can put it back.
    ''' </summary>
    Dim xWith, xHeight As Int64
    Dim xLocation As Point
    ''' <summary>
    ''' Maximizing saves the current bounds and then fills the whole form. Restoring applies the
    ''' bounds saved by the last maximize.
    ''' </summary>
    Private Sub Z_Office1_Z_Change_Size(ByVal IS_Max As Boolean) Handles Z_Office1.Z_Change_Size
        If IS_Max Then
            xWith = GRP_Office.Width
            xHeight = GRP_Office.Height
            xLocation = GRP_Office.Location

            GRP_Office.Width = Me.Width
            GRP_Office.Height = Me.Height
            GRP_Office.Location = New Point(0, 0)
        Else
            GRP_Office.Width = xWith
            GRP_Office.Height = xHeight
            GRP_Office.Location = xLocation
        End If
    End Sub
End Class
