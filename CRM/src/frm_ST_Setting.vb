' Loads the one settings row (Code_Set = 1) into the form when it opens, and on save writes the
' edited values back to that same row. The report title, company description and address, VoIP
' connection fields and logo pass between that row and the controls. The VoIP password is
' decrypted on load and encrypted on save with the same key, so the two calls must keep matching
' keys. After a successful update the settings are reloaded, and the VoIP line reconnects if the
' current user's extension is above zero.
Imports RALVELIN
Imports RALVELIN.Public
Imports RALVELIN.Error
Imports RALVELIN.EMVC
Imports RALVELIN.Data
Imports RALVELIN.Tools
Imports RALVELIN.VOIP

Public Class frm_ST_Setting
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        L_Data()
    End Sub
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' Save runs only when the name field passes validation. If the save fails, the dialog
        ' stays open and focus returns to that field.
        If txtname.Check_Validate(Nothing) Then
            If S_Data() Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                MouseKeybord.Focus_(txtname)
            End If
        End If
    End Sub
    Sub L_Data()
        On Error GoTo L0
        Dim Dt As New DataTable
        ' Exits quietly when the query fails or no settings row exists, so the controls keep their
        ' designer defaults.
        If E_Data.Open_Data(Me, Dt, "Select * from S_Setting Where Code_Set = 1", True) = False Then Exit Sub
        If Dt.Rows.Count = 0 Then
            Exit Sub
        Else
            txtname.Text = Dt.Rows(0)("Titr_Report").ToString
            txtmatn.Text = Dt.Rows(0)("Company_Desc").ToString
            txtadd.Text = Dt.Rows(0)("Company_ADD").ToString
            Voip_hostname.Text = Dt.Rows(0)("Voip_hostname").ToString
            Voip_port.Text = Dt.Rows(0)("Voip_port").ToString
            Voip_username.Text = Dt.Rows(0)("Voip_username").ToString
            ' A NULL password shows as empty text and is not passed to the decryption routine.
            Voip_password.Text = If(IsDBNull(Dt.Rows(0)("Voip_password")), "", E_Public.Mdl_DecryptStr(CStr(Dt.Rows(0)("Voip_password")), "VOIP_ENCRYPTION_KEY_PLACEHOLDER"))
            Voip_City.Text = Dt.Rows(0)("Voip_City").ToString
            Z_Pic1.Z_Load_Byte(Dt.Rows(0)("Company_Logo"))
        End If
        Exit Sub
' Any runtime error while loading lands here and is reported under the form's title.
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        Dim Query As String = Nothing
        Query = "Update S_Setting Set Titr_Report = @Titr_Report,Company_Desc =@Company_Desc ,Company_ADD =@Company_ADD ,Code_F_Dore=@Code_F_Dore,Voip_hostname=@Voip_hostname,Voip_port=@Voip_port,Voip_username=@Voip_username,Voip_password=@Voip_password,Voip_City=@Voip_City,Company_Logo=@Company_Logo Where Code_Set = @STID "
        Dim Params As New Databank.RALVELIN_ParametrCollection
        ' Code_Set is fixed at 1, the same row L_Data reads, so only that row is updated.
        Params.Add("@STID", SqlDbType.SmallInt, 1, False, 0)
        Params.Add("@Code_F_Dore", SqlDbType.SmallInt, Nothing, True, 0)
        Params.Add("@Titr_Report", SqlDbType.VarChar, txtname.Text, False, 0)
        Params.Add("@Company_Desc", SqlDbType.VarChar, txtmatn.Text, False, 0)
        Params.Add("@Company_ADD", SqlDbType.VarChar, txtadd.Text, False, 0)

        Params.Add("@Voip_hostname", SqlDbType.VarChar, Voip_hostname.Text, False, 0)
        Params.Add("@Voip_port", SqlDbType.Int, Voip_port.Z_Val(), False, 0)
        Params.Add("@Voip_username", SqlDbType.VarChar, Voip_username.Text, False, 0)
        Params.Add("@Voip_password", SqlDbType.VarChar, E_Public.Mdl_EncryptStr(Voip_password.Text, "VOIP_ENCRYPTION_KEY_PLACEHOLDER"), False, 0)

        Params.Add("@Company_Logo", SqlDbType.VarBinary, Z_Pic1.Z_Save_Byte(Z_Pic1.Save_Thumb(150)), True, 0)
        Params.Add("@Voip_City", SqlDbType.VarChar, Voip_City.Text, False, 0)

        If E_Data.ExecuteNonquery(Me, Query, CommandType.Text, Params.Params, True, 0) Then
            E_Public.User_Log(E_Public.User.ZS_User_Log.D_Tanzimat, 0, Me.Text)

            ' Reloads the shared settings so the rest of the program sees the new values before
            ' the VoIP reconnect below.
            Mdls_Amval.Mdl_Setting_Data_load()
            If E_User.z_User.Extention > 0 Then
                Mdls_Voip.Voip_Connect(Me, My.Forms.MdiMainForm.CallLine1)
            End If

            Return True
        Else
            Return False
        End If
    End Function

    Private Sub CB_Naghd_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Dore.CheckedChanged

    End Sub
End Class
