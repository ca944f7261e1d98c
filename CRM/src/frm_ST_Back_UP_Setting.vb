Imports RALVELIN.Error.RALVELIN_Error.Noe_Msgbox
Imports System.Data.SqlClient
Public Class frm_ST_Back_UP_Setting
#Region "Record State"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

#End Region
#Region "Record State"
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        L_data()
    End Sub
#End Region
#Region "Main Detail Event"
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Me.Close()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If txt_Dir.Text = "" Then
            RALVELIN_Error.EmptyError(txt_Dir, "مسير پشتيبان گيري")
            Exit Sub
        End If

        ' The folder is checked for existence only when this machine is the server. A client can
        ' save a path that does not exist locally.
        If RALVELIN_Data.IS_Server And Not My.Computer.FileSystem.DirectoryExists(txt_Dir.Text) Then
            RALVELIN_Error.MDL_MsgBox("مسير پشتيبان گيري صحيح نمي باشد")

            Focus_(txt_Dir)
            Exit Sub
        End If

        If Che_Enc.Checked = True Then
            If txtPass1.Text = "" Then
                RALVELIN_Error.EmptyError(txtPass1, "رمز عبور")
                Exit Sub
            End If

            If txtPass1.Text <> txtPass2.Text Then
                RALVELIN_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد")
                Focus_(txtPass1)
                Exit Sub
            End If
        End If

        If S_Data() Then
            ' Setting DialogResult closes the modal form and tells the caller a save happened.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If

    End Sub
#End Region
#Region "Data Event"
    Public Sub L_data()
        On Error GoTo L0
        Dim Ds As New DataSet
        If Not RALVELIN_Data.Open_Data(Me, Ds, "Select * from S_Setting ", , "DB") Then Exit Sub
        Dim Dt As DataTable = Ds.Tables("DB")
        ' With no settings row, the controls keep their designer values.
        If Dt.Rows.Count = 0 Then Exit Sub

        txt_Dir.Text = Dt.Rows(0)("Back_Dir").ToString
        Che_Auto.Checked = CBool(Dt.Rows(0)("Back_Auto"))
        ' The CRM's S_Setting keeps no Back_Sub column, so the per-company folder option is not offered.
        Che_Sub.Visible = False
        Che_Client.Checked = CBool(Dt.Rows(0)("Back_Client"))
        Che_Enc.Checked = CBool(Dt.Rows(0)("Back_Enc"))
        txtPass1.Text = RALVELIN_Public.Mdl_DecryptStr(Dt.Rows(0)("Back_Pass").ToString, Encript_Back)
        ' The repeat box gets the same decrypted text, so saving again without edits passes the
        ' match check.
        txtPass2.Text = txtPass1.Text

        Dt = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str As String = ""
        ' There is no WHERE clause, so every S_Setting row gets these values. L_data reads back only
        ' the first row.
        Str = " Update S_Setting Set "
        Str &= "Back_Dir = '" & txt_Dir.Text.Replace("'", "''") & "'"
        ' Concatenating CheckState writes its numeric value, for example Checked gives "Back_Auto
        ' = 1".
        Str &= ",Back_Auto = " & Che_Auto.CheckState
        Str &= ",Back_Client = " & Che_Client.CheckState
        Str &= ",Back_Enc = " & Che_Enc.CheckState

        ' The password is encrypted and stored even when encryption is unchecked. Quotes are
        ' doubled after encryption, so an apostrophe in the result cannot end the SQL literal.
        Str &= ",Back_Pass ='" & RALVELIN_Public.Mdl_EncryptStr(txtPass1.Text, MdlsLock.Encript_Back).Replace("'", "''") & "'"

        If Not RALVELIN_Data.Sql_Command(Me, Str) Then Exit Function
        ' The backup settings are reloaded only after the update succeeded.
        MDL_Back_UP_Setting()
        Return True

' An error makes this return False, so the form stays open.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
#End Region
#Region "General_Keyboard"
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            txt_Dir.KeyPress, Che_Auto.KeyPress, Che_Sub.KeyPress, Che_Enc.KeyPress, _
             Che_Client.KeyPress, txtPass1.KeyPress, txtPass2.KeyPress
        If Not e.KeyChar = Chr(13) Then

        Else
            Dim ctrl = sender.name
            If ctrl = txt_Dir.Name Then
                Focus_(Che_Auto)
            ElseIf ctrl = Che_Auto.Name Then
                Focus_(Che_Client)
            ElseIf ctrl = Che_Client.Name Then
                Focus_(Che_Sub)
            ElseIf ctrl = Che_Sub.Name Then
                Focus_(Che_Enc)
            ElseIf ctrl = Che_Enc.Name Then
                Focus_(txtPass1)
            ElseIf ctrl = txtPass1.Name Then
                Focus_(txtPass2)
            ElseIf ctrl = txtPass2.Name Then
                Focus_(CmdSave)
            End If
        End If

    End Sub
#End Region
#Region "General Graphical Codes"
    'Graphic Run For Lost And Got Focus
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txt_Dir.GotFocus, txtPass2.GotFocus

        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txt_Dir.LostFocus, txtPass2.LostFocus

        Mdl_LostFocus(sender, True)
    End Sub
#End Region

    Private Sub Che_Enc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Che_Enc.CheckedChanged
        ' This also runs when L_data checks Che_Enc, so the loaded state drives the password
        ' boxes.
        txtPass1.Enabled = Che_Enc.Checked
        txtPass2.Enabled = Che_Enc.Checked

    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim fbDlg As FolderBrowserDialog
        fbDlg = New FolderBrowserDialog
        ' Any error from the dialog is ignored and txt_Dir keeps its text.
        On Error GoTo L0
        fbDlg.SelectedPath = txt_Dir.Text
        If fbDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then txt_Dir.Text = fbDlg.SelectedPath
        Exit Sub
L0:
    End Sub
End Class
