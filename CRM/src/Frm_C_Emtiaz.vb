' Provides a dialog that creates a new record, or edits an existing one, for a contact. Setting
' TableCode to zero starts a new record with a serial from E_Data_Max. A positive TableCode loads
' that row into xCls_Object and copies it to the controls. When a contact is chosen, the contact's
' balances are loaded, and the saved check uses Emtiaz_Mande as a ceiling. The save sends the
' control values as parameters to SQL built by Cls_C_Emtiaz.
Imports RALVELIN.Data.Databank
Imports RALVELIN.Data
Imports RALVELIN.Tools
Imports CRM.Z_MVC
Imports RALVELIN.Error

Public Class frm_C_Emtiaz

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private xCls_Object As New Cls_C_Emtiaz
    Private xCls_Contacts As New Cls_Contacts
    Private TableCode As Long
    ''' <summary>
    ''' The caller passes TableCode. The date and the type combo get their defaults here, and L_Data
    ''' overwrites them when a row is loaded.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0)
        MyBase.New()
        Me.TableCode = TableCode
        Me.InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_C_Emtiaz.Reset()
        Noe_C_Emtiaz.SelectedIndex = 0

    End Sub


    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Z_User_Combo1 is loaded first because L_Data then calls Z_User_Combo1.L_Data on it.
        Z_User_Combo1.z_Load()
        If TableCode > 0 Then
            L_Data()
        Else
            SN_C_Emtiaz.Text = E_Data_Max(Me, xCls_Object)
        End If


    End Sub

    Private Sub cmdProfile_Click(sender As Object, e As EventArgs) Handles cmdProfile.Click
        If Not Code_Contacts.Check_Validate Then Exit Sub
        Mdls_Amval.Contact_Profile(Me, Code_Contacts.Value, False)
    End Sub

    ''' <summary>
    ''' The button grows one pixel on each side while hovered. MouseLeave undoes exactly these
    ''' amounts, so the two handlers must stay matched or the button drifts.
    ''' </summary>
    Private Sub cmdProfile_MouseEnter(sender As Object, e As EventArgs) Handles cmdProfile.MouseEnter
        sender.Left -= 1
        sender.Top -= 1
        sender.Width += 2
        sender.Height += 2
    End Sub
    Private Sub cmdProfile_MouseLeave(sender As Object, e As EventArgs) Handles cmdProfile.MouseLeave
        sender.Left += 1
        sender.Top += 1
        sender.Width -= 2
        sender.Height -= 2
    End Sub


    Private Sub Code_Contacts_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        Noe_C_Emtiaz.Focus()
    End Sub



    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Each check exits at the first failure. The campaign is only checked when CHB_Camp is
        ' ticked, and a failure switches to TP_1 so the field is visible.
        If Not Code_Contacts.Check_Validate Then Exit Sub
        If Not Price_C_Emtiaz.Check_Validate(Nothing) Then Exit Sub
        If Not Code_SL_Bon.Check_Validate Then
            Exit Sub
        End If
        If CHB_Camp.Checked Then
            If Not Code_Campaign.Check_Validate Then
                TabControl1.SelectedTab = TP_1

                Exit Sub
            End If
        End If
        Dim Emtiaz_Mande As Double
        ' When editing, the stored price in xCls_Object is added back so the record's own amount
        ' counts toward the ceiling. For example, a remaining value of 30 and a stored value of 50
        ' allow up to 80.
        If TableCode = 0 Then
            Emtiaz_Mande = Me.Emtiaz_Mande.Value
        Else
            Emtiaz_Mande = Me.Emtiaz_Mande.Value + xCls_Object.Price_C_Emtiaz.Value
        End If

        ' A price equal to the ceiling is accepted; only a larger one shows the message and stops.
        If Price_C_Emtiaz.Value > Emtiaz_Mande Then
            E_Error.MDL_MsgBox("امتیاز بیشتر از سقف مجاز است", 0, "", 0)
            Exit Sub
        End If
        ' DialogResult is set to Yes only when the database write succeeds, so the caller can tell
        ' a save from a plain close.
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub


    Public Sub L_Data()
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        Try
            'کنترل های کاربر
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)


            Date_C_Emtiaz.Value = xCls_Object.Date_C_Emtiaz.Value

            SN_C_Emtiaz.Value = xCls_Object.SN_C_Emtiaz.Value
            Matn_C_Emtiaz.Value = xCls_Object.Matn_C_Emtiaz.Value
            Code_Contacts.Value = xCls_Object.Code_Contacts.Value
            Noe_C_Emtiaz.Value = xCls_Object.Noe_C_Emtiaz.Value
            Price_C_Emtiaz.Value = xCls_Object.Price_C_Emtiaz.Value

            Code_SL_Bon.Value = xCls_Object.Code_SL_Bon.Value

            Code_Campaign.Value = xCls_Object.Code_Campaign.Value_NotNull
            ' A stored campaign greater than zero ticks CHB_Camp. Nothing here unticks it.
            If Code_Campaign.Value > 0 Then
                CHB_Camp.Checked = True
            End If
            Price_C_Emtiaz.Value = xCls_Object.Price_C_Emtiaz.Value

        Catch ex As Exception
            E_Error.Error_Box(ex, Me)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the result of ExecuteNonquery. Code_F_Faktor is always sent as Nothing, and BGM and
    ''' Status are always sent as 1.
    ''' </summary>
    Private Function S_Data() As Boolean

        Dim strSQL = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim MyPC As New RALVELIN_ParametrCollection
        MyPC.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Date_C_Emtiaz.Set_Param(MyPC, Date_C_Emtiaz.Value, False)
        xCls_Object.SN_C_Emtiaz.Set_Param(MyPC, SN_C_Emtiaz.Value, False)
        xCls_Object.Matn_C_Emtiaz.Set_Param(MyPC, Matn_C_Emtiaz.Value, False)
        xCls_Object.Code_Contacts.Set_Param(MyPC, Code_Contacts.Value, False)
        xCls_Object.Code_F_Faktor.Set_Param(MyPC, Nothing, True)
        xCls_Object.Noe_C_Emtiaz.Set_Param(MyPC, Noe_C_Emtiaz.Value, False)
        xCls_Object.Price_C_Emtiaz.Set_Param(MyPC, Price_C_Emtiaz.Value, False)

        ' When the box is unticked, Nothing is sent for the campaign, even if a code is still
        ' shown in the field.
        If CHB_Camp.Checked Then
            xCls_Object.Code_Campaign.Set_Param(MyPC, Code_Campaign.Value, True)
        Else
            xCls_Object.Code_Campaign.Set_Param(MyPC, Nothing, True)
        End If
        xCls_Object.Code_SL_Bon.Set_Param(MyPC, Code_SL_Bon.Value, False)


        xCls_Object.BGM.Set_Param(MyPC, 1, False)
        xCls_Object.Status.Set_Param(MyPC, 1, False)
        Z_User_Combo1.S_Data(MyPC, "@Code_User", False)

        If E_Data.ExecuteNonquery(Me, strSQL, CommandType.Text, MyPC.Params, True, 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A contact code of zero is ignored. Otherwise the contact's totals and stars are shown, with
    ''' Value_NotNull used for each. Emtiaz_Mande is set here, and it is the value that
    ''' CmdSave_Click checks the price against.
    ''' </summary>
    Private Sub Code_Contacts_Z_Change(sender As Object) Handles Code_Contacts.Z_Change
        If Code_Contacts.Value = 0 Then Exit Sub
        If Not E_Data_Select(Me, xCls_Contacts, Code_Contacts.Value) Then Exit Sub
        Z_Star1.Stars = xCls_Contacts.Stars.Value_NotNull
        Price_Mande.Value = xCls_Contacts.Price_Bedehi.Value_NotNull
        Price_Etebar.Value = xCls_Contacts.Price_Etebar.Value_NotNull
        Price_Jame.Value = xCls_Contacts.Price_Kol.Value_NotNull
        Emtiaz_Mande.Value = xCls_Contacts.Emtiaz_Mande.Value_NotNull
        Emtiaz_Masraf.Value = xCls_Contacts.Emtiaz_Jame.Value_NotNull
    End Sub
End Class
