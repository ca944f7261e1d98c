' A Windows Forms dialog edits one FTP server record held through Cls_FTP_Server. When built with
' a positive table code, Load fills the controls from the stored row via L_data; otherwise it asks
' E_Data_Max for the next code. Saving validates the inputs, then S_Data binds each control value
' as a parameter to the SQL that Data_Save_SQL builds for that code, runs it, and sets
' DialogResult to Yes on success. The login and zip passwords are decrypted on load and encrypted
' on save with the same FTP_U_ENC value. The two check boxes control which password fields can be
' edited.
Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC.Subs
Imports RALVELIN.EMVC
Public Class frm_FTP_Server
    Private MTableCode As Long

    Private zCls_FTP_Server As New Cls_FTP_Server

    ''' <summary>
    ''' Despite the handler's name, closing the form disposes it, just as the exit button does.
    ''' </summary>
    Private Sub ResizeForm(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub


    Public Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Public Sub New(Optional ByVal TableCode As Long = 0)
        MyBase.New()
        MTableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ComboBox1.SelectedIndex = 0
        Me.Icon = My.Resources.Sytetia
        Me.BackColor = zForm_BackColor
        Me.CmdSave.BackColor = zcmd_BackColor
        Me.CmdExit.BackColor = zcmd_BackColor

        Me.Text = zCls_FTP_Server.Z_Caption
    End Sub

    Private Sub frm_FTP_Server_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' A positive code loads the existing row; zero or a negative value falls to the branch
        ' that proposes a new code.
        If MTableCode > 0 Then
            L_data()
        Else
            Me.TXTCode.Value = E_Data_Max(Me, zCls_FTP_Server)
        End If
    End Sub

    Public Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' The first failed check stops the save; PreWord is not checked here, and the zip
        ' password must be filled in and match its confirmation when CHB_Enc is checked.
        If Not Me.TXTCode.Check_Validate Then Exit Sub
        If Not Me.TXTName.Check_Validate Then Exit Sub

        If Not Me.FTP_Address.Check_Validate Then Exit Sub
        If Not Me.TXTUser.Check_Validate Then Exit Sub
        If Not Me.TXTPass.Check_Validate Then Exit Sub

        If Me.CHB_Enc.Checked AndAlso (Me.TXT_ENC1.Text = "" OrElse Me.TXT_ENC1.Text <> Me.TXT_ENC2.Text) Then
            Windows.Forms.MessageBox.Show("The zip password must not be empty and must match its confirmation.", Me.Text)
            Me.TXT_ENC1.Focus()
            Exit Sub
        End If

        ' On failure DialogResult is left unchanged, so the dialog stays open for correction.
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub

    Public Sub L_data()
        ' If the select fails, the controls keep the defaults set in the constructor.
        If Not E_Data_Select(Me, zCls_FTP_Server, MTableCode) Then Exit Sub
        Try
            Me.TXTCode.Value = zCls_FTP_Server.Code_FTP.Value
            Me.TXTName.Value = zCls_FTP_Server.Name_FTP.Value
            ' Type_FTP is stored as the combo index, and S_Data writes SelectedIndex back, so the
            ' order of the combo items must match the stored values.
            Me.ComboBox1.SelectedIndex = zCls_FTP_Server.Type_FTP.Value
            Me.FTP_Address.Value = zCls_FTP_Server.Address_FTP.Value
            Me.TXTUser.Value = zCls_FTP_Server.User_FTP.Value

            Me.TXTPass.Value = E_Public.Mdl_DecryptStr(zCls_FTP_Server.Pass_FTP.Value, FTP_U_ENC)

            Me.CHB_Zip.Checked = zCls_FTP_Server.IS_ZIP.Value
            Me.CHB_Enc.Checked = zCls_FTP_Server.IS_ENC.Value
            Me.TXTPreWord.Value = zCls_FTP_Server.PreWord.Value
            ' The zip password is read only when encryption was stored as on, and both boxes get
            ' the same text, so saving without edits passes the confirmation check.
            If Me.CHB_Enc.Checked Then
                Me.TXT_ENC1.Text = E_Public.Mdl_DecryptStr(zCls_FTP_Server.ENC_Pass.Value, FTP_U_ENC)
                Me.TXT_ENC2.Text = Me.TXT_ENC1.Text
            End If
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, , Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        Dim StrCnn As String = zCls_FTP_Server.Data_Save_SQL(MTableCode)
        Dim Prm As New RALVELIN_ParametrCollection
        ' @Code_FTP carries the original table code (zero for a new record), which is separate
        ' from the Code_FTP value typed in TXTCode.
        Prm.Add("@Code_FTP", SqlDbType.Int, MTableCode, False)
        zCls_FTP_Server.Code_FTP.Set_Param(Prm, Me.TXTCode.Value)
        zCls_FTP_Server.Name_FTP.Set_Param(Prm, Me.TXTName.Value)

        zCls_FTP_Server.Type_FTP.Set_Param(Prm, Me.ComboBox1.SelectedIndex)
        zCls_FTP_Server.Address_FTP.Set_Param(Prm, Me.FTP_Address.Value)
        zCls_FTP_Server.User_FTP.Set_Param(Prm, Me.TXTUser.Value)
        zCls_FTP_Server.Pass_FTP.Set_Param(Prm, E_Public.Mdl_EncryptStr(Me.TXTPass.Value, FTP_U_ENC))

        zCls_FTP_Server.IS_ZIP.Set_Param(Prm, Me.CHB_Zip.Checked)
        zCls_FTP_Server.IS_ENC.Set_Param(Prm, Me.CHB_Enc.Checked)
        zCls_FTP_Server.PreWord.Set_Param(Prm, Me.TXTPreWord.Value)

        ' When encryption is off, no ENC_Pass parameter is added.
        If Me.CHB_Enc.Checked Then zCls_FTP_Server.ENC_Pass.Set_Param(Prm, E_Public.Mdl_EncryptStr(Me.TXT_ENC1.Value, FTP_U_ENC), True)

        zCls_FTP_Server.BGN.Set_Param(Prm, 1)

        Return E_ExecuteNonquery(Me, StrCnn, Prm)
    End Function


    Private Sub CHB_Zip_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CHB_Zip.CheckedChanged
        ' Unchecking zip disables the encryption box and both password fields. Checking zip again
        ' enables only the box and leaves the fields disabled until CHB_Enc changes state.
        Me.CHB_Enc.Enabled = sender.Checked
        If Me.CHB_Enc.Enabled = False Then
            Me.TXT_ENC1.Enabled = sender.Checked
            Me.TXT_ENC2.Enabled = sender.Checked
        End If
    End Sub

    Private Sub CHB_Enc_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CHB_Enc.CheckedChanged
        Me.TXT_ENC1.Enabled = sender.Checked
        Me.TXT_ENC2.Enabled = sender.Checked
    End Sub
End Class
