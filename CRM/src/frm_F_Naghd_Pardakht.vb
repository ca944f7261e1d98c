' Records a cash or cheque payment. The constructor may preset an invoice or service link. Load
' either pulls an existing record through L_Data (TableCode > 0) or shows the next payment number.
' CmdSave_Click validates the inputs, and S_Data then sends every field as parameters to the SQL
' that xCls_Object.Data_Save_SQL builds. TableCode is shared by all these steps and decides
' whether the form works on an existing record or a new one, while picking a contact fills in that
' contact's balance, credit and score.
Imports CRM.Z_MVC.MVC_Classes
Imports System.Data.SqlClient
Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC
Imports System.Windows.Forms.Form
Imports RALVELIN.Public
Imports CRM.Z_MVC
Imports RALVELIN.Public.User
Imports CRM.Z_MVC.Cls_F_N_Pardakht

Public Class frm_F_Naghd_Pardakht
    Private TableCode As Long
    Private xCls_Object As New Z_MVC.Cls_F_N_Pardakht
    Private xCls_Contacts As New Cls_Contacts
    Dim Code_F_Faktor As Long

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub

    Public Sub New(Optional ByVal TableCode As Long = 0, _
                   Optional ByVal Code_F_Faktor As Long = 0, _
                   Optional ByVal xTavasot As String = Nothing, _
                   Optional ByVal xCode_Contacts As Long = 0, _
                   Optional ByVal xPrice As Long = 0, _
                   Optional ByVal IS_Faktor As Boolean = True)
        MyBase.New()
        ' Me is needed because the parameters of the same names hide these fields.
        Me.TableCode = TableCode
        Me.Code_F_Faktor = Code_F_Faktor
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Text = xCls_Object.Z_Caption
        ' Add any initialization after the InitializeComponent() call.
        cmb_Naghd.SelectedIndex = 0
        Date_F_Pardakht.Reset()
        Date_CH_Sarrsid.Reset()
        ' The cash box comes from the current user, and a positive value locks it so the payment
        ' cannot be booked to another box.
        Z_Code_F_Sandogh.Value = User_Code_F_Sandogh
        If Z_Code_F_Sandogh.Value > 0 Then
            Z_Code_F_Sandogh.Enabled = False
        End If
        ' Here Code_F_Faktor is the parameter. A positive value means the form was opened for a
        ' given invoice or service record, so the link and the contact are locked and prefilled;
        ' for example New(0, 55, x, 7, 1000, False) checks CHB_Khadamat, puts 55 in
        ' Z_Code_K_Khadamat, 7 in Code_Contacts and 1000 in the price.
        If Code_F_Faktor > 0 Then
            CHB_Faktor.Enabled = False
            Z_Code_F_Faktor.Enabled = False
            CHB_Khadamat.Enabled = False
            Z_Code_K_Khadamat.Enabled = False
            Code_Contacts.Enabled = False
            Tavasot.Value = xTavasot
            Code_Contacts.Value = xCode_Contacts
            Z_Price_F_Pardakht.Value = xPrice
            If IS_Faktor Then
                CHB_Faktor.Checked = True
                Z_Code_F_Faktor.Value = Code_F_Faktor
                Z_Code_F_Faktor.Enabled = False
            Else
                CHB_Khadamat.Checked = True
                Z_Code_K_Khadamat.Value = Code_F_Faktor
                Z_Code_K_Khadamat.Enabled = False
            End If
        End If
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both controls are loaded before L_Data, which then feeds the stored branch, level and
        ' period into them.
        Z_User_Combo1.z_Load()
        Z_Dore1.Z_Load()
        If TableCode > 0 Then
            L_Data()
        Else
            ' A new payment only previews the next number here; S_Data fetches it again when
            ' saving.
            Code_F_Pardakht.Text = E_Data_Max(Me, xCls_Object)
        End If

    End Sub
    ''' <summary>
    ''' Checks run in order and the first failure stops the save. The invoice and service codes are
    ''' checked only when their box is ticked, and DialogResult becomes Yes only after a successful
    ''' save.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Code_Contacts.Check_Validate() = False Then Exit Sub
        If Z_Code_F_Sandogh.Check_Validate = False Then Exit Sub
        If Not Z_Price_F_Pardakht.Check_Validate(Nothing) Then Exit Sub
        If CHB_Faktor.Checked Then
            If Not Z_Code_F_Faktor.Check_Validate Then Exit Sub
        End If
        If CHB_Khadamat.Checked Then
            If Not Z_Code_K_Khadamat.Check_Validate Then Exit Sub
        End If
        If S_Data() Then DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Public Sub L_Data()
        ' E_Data_Select fills xCls_Object; if it fails, the controls keep their defaults.
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then
            Exit Sub
        End If
        Try
            ' Whether the user may save depends on the branch and level stored with the record.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)
            Code_F_Pardakht.Value = xCls_Object.Code_F_Pardakht.Value
            Date_F_Pardakht.Value = xCls_Object.Date_F_Pardakht.Value
            SN_F_Pardakht.Value = xCls_Object.SN_F_Pardakht.Value
            Matn_F_Pardakht.Value = xCls_Object.Matn_F_Pardakht.Value
            Tavasot.Value = xCls_Object.Tavasot.Value
            Code_Contacts.Value = xCls_Object.Code_Contacts.Value
            Z_Price_F_Pardakht.Value = xCls_Object.Price_F_Pardakht.Value
            Z_Code_F_Sandogh.Value = xCls_Object.Code_F_Sandogh.Value
            cmb_Naghd.Value = xCls_Object.CH_IS.Value
            CH_Code.Value = xCls_Object.CH_Code.Value_NotNull
            Date_CH_Sarrsid.Value = xCls_Object.CH_Sarresid.Value_NotNull
            ' Only a positive stored code ticks a box; a null or zero link leaves it unchecked.
            If xCls_Object.Code_F_Faktor.Value_NotNull > 0 Then
                CHB_Faktor.Checked = True
                Z_Code_F_Faktor.Value = xCls_Object.Code_F_Faktor.Value_NotNull
            End If
            If xCls_Object.Code_K_Khadamat.Value_NotNull > 0 Then
                CHB_Khadamat.Checked = True
                Z_Code_K_Khadamat.Value = xCls_Object.Code_K_Khadamat.Value_NotNull
            End If
            Z_Dore1.L_Data(E_Public.Null_Load(xCls_Object.Code_F_Dore.Value))
            ' An existing payment keeps its stored period.
            Z_Dore1.Enabled = False
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Text)
        End Try
    End Sub
    Private Function S_Data() As Boolean
        Dim Query As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        If TableCode = 0 Then
            ' The number is taken again just before saving, so it reflects the current maximum
            ' rather than the one shown when the form opened.
            Code_F_Pardakht.Text = E_Data_Max(Me, xCls_Object)
        End If
        Dim Parametr As New RALVELIN_ParametrCollection
        Parametr.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_F_Pardakht.Set_Param(Parametr, Code_F_Pardakht.Value, False)
        xCls_Object.Date_F_Pardakht.Set_Param(Parametr, Date_F_Pardakht.Value, False)
        xCls_Object.SN_F_Pardakht.Set_Param(Parametr, SN_F_Pardakht.Value, False)
        xCls_Object.Matn_F_Pardakht.Set_Param(Parametr, Matn_F_Pardakht.Value, False)
        xCls_Object.Tavasot.Set_Param(Parametr, Tavasot.Value, False)
        xCls_Object.Code_Contacts.Set_Param(Parametr, Code_Contacts.Value, False)

        ' An unticked link is sent as 0 even if a code is still typed in its field.
        xCls_Object.Code_F_Faktor.Set_Param(Parametr, If(CHB_Faktor.Checked, Z_Code_F_Faktor.Value, 0), True)
        xCls_Object.Code_K_Khadamat.Set_Param(Parametr, If(CHB_Khadamat.Checked, Z_Code_K_Khadamat.Value, 0), True)
        ' BGM and, later, Status are always written as 1 from this form.
        xCls_Object.BGM.Set_Param(Parametr, 1, False)

        xCls_Object.Price_F_Pardakht.Set_Param(Parametr, Z_Price_F_Pardakht.Value, False)
        xCls_Object.Code_F_Sandogh.Set_Param(Parametr, Z_Code_F_Sandogh.Value, False)
        ' The chosen cash or cheque kind is stored in CH_IS.
        xCls_Object.CH_IS.Set_Param(Parametr, cmb_Naghd.Value, False)
        ' The cheque number and due date belong to a cheque payment (index 1) only.
        xCls_Object.CH_Code.Set_Param(Parametr, If(cmb_Naghd.SelectedIndex = 1, CH_Code.Value, Nothing), True)
        xCls_Object.CH_Sarresid.Set_Param(Parametr, If(cmb_Naghd.SelectedIndex = 1, Date_CH_Sarrsid.Value, Nothing), True)

        xCls_Object.Status.Set_Param(Parametr, 1, False)
        xCls_Object.Code_F_Dore.Set_Param(Parametr, Z_Dore1.Value, True)
        Z_User_Combo1.S_Data(Parametr, "@Code_User", False)
        ' Only a successful execute writes the user log entry, whose message holds the saved
        ' amount, and makes the function return True.
        If E_Data.ExecuteNonquery(Me, Query, CommandType.Text, Parametr.Params, True, 0) Then
            Event_User_Save(ZS_User_Log.pardakht_Naghdi_Save, Code_F_Pardakht.Value, "ذخیره پرداخت به مبلغ " & Z_Price_F_Pardakht.Value)
            Return True
        End If
        Return False
    End Function
    Private Sub cmdProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile.Click
        ' The profile opens only for a contact that passes validation.
        If Code_Contacts.Check_Validate = False Then Exit Sub
        Contact_Profile(Me, Code_Contacts.Value, False)
    End Sub

    Private Sub cmdProfile_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfile.MouseEnter
        ' The button grows by one pixel on every side on enter, and MouseLeave undoes exactly
        ' this. sender is late-bound here, so these lines need Option Strict Off.
        sender.Left -= 1
        sender.Top -= 1
        sender.Width += 2
        sender.Height += 2
    End Sub
    Private Sub CHB_Faktor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Faktor.CheckedChanged
        ' The code field is usable only while its box is ticked, and S_Data likewise ignores it
        ' otherwise.
        Z_Code_F_Faktor.Enabled = CHB_Faktor.Checked
    End Sub
    Private Sub CHB_Khadamat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Khadamat.CheckedChanged
        Z_Code_K_Khadamat.Enabled = CHB_Khadamat.Checked
    End Sub
    Private Sub cmdProfile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfile.MouseLeave
        sender.Left += 1
        sender.Top += 1
        sender.Width -= 2
        sender.Height -= 2
    End Sub


    Private Sub Code_Contacts_Z_Change(ByVal sender As Object) Handles Code_Contacts.Z_Change
        ' A zero contact clears nothing; the fields keep their last values.
        If Code_Contacts.Value = 0 Then Exit Sub
        If Not E_Data_Select(Me, xCls_Contacts, Code_Contacts.Value) Then Exit Sub
        Z_Star1.Stars = xCls_Contacts.Stars.Value_NotNull
        If TableCode = 0 Then
            ' Only a new payment takes the contact's full name as Tavasot, so an edited record
            ' keeps the name it was saved with.
            Tavasot.Value = xCls_Contacts.Name_Contacts.Value & " " & xCls_Contacts.Fame_Contacts.Value
        End If
        ' Debt, credit and remaining score are shown for the chosen contact, with null read as its
        ' not-null default.
        Price_Mande.Value = xCls_Contacts.Price_Bedehi.Value_NotNull
        Price_Etebar.Value = xCls_Contacts.Price_Etebar.Value_NotNull
        Mande_Emtiaz.Value = xCls_Contacts.Emtiaz_Mande.Value_NotNull
    End Sub


    Private Sub Code_Contacts_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        ' After the contact field is left, focus goes straight to the amount.
        Z_Price_F_Pardakht.Focus()
    End Sub

End Class
