' A Windows form that creates or edits one record of Cls_F_Naghd, whose amount is tied to a
' contact and optionally to a Faktor or Khadamat code. The payment kind chosen in cmb_Naghd
' decides which of three field groups (GRP_Naghd, GRP_Check, GRP_Variz) is shown, validated and
' saved. Opening the form with TableCode > 0 loads an existing row through L_Data; otherwise a new
' code is taken from E_Data_Max. CmdSave_Click validates, then S_Data writes every column as a
' parameter and sets DialogResult to Yes on success.
Imports System.Windows.Forms
Imports CRM.Z_MVC
Imports RALVELIN.Error
Public Class frm_F_Naghd_Daryaft
    Inherits RALVELIN.Tools.Form
#Region "Close form"
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        ' Dispose closes the form without setting DialogResult, so a caller waiting on ShowDialog
        ' sees no Yes result.
        Me.Dispose()
    End Sub
#End Region
#Region "Variables & Object"
    ''' <summary>
    ''' Row key of the record being edited; 0 means a new record, which changes behaviour in
    ''' Frm_Load, S_Data and Code_Contacts_Z_Change.
    ''' </summary>
    Dim TableCode As Int64
    ''' <summary>
    ''' Serves two roles: it receives the row read by E_Data_Select, and it supplies the table name,
    ''' primary key, column names and Set_Param calls used when saving.
    ''' </summary>
    Dim xCls_Object As New CRM.Z_MVC.Cls_F_Naghd
    ''' <summary>
    ''' Reused for every contact lookup in Code_Contacts_Z_Change, so it holds only the most
    ''' recently selected contact.
    ''' </summary>
    Dim xCls_Contacts As New Cls_Contacts
    Dim Code_F_Faktor As Int64
#End Region
#Region "Form"
    Public Sub New(Optional TableCode As Int64 = 0, Optional Code_F_Faktor As Int64 = 0, Optional xTavasot As String = Nothing, Optional xCode_Contacts As Int64 = 0, Optional xPrice As Int64 = 0, Optional IS_Faktor As Boolean = True)

        '=============
        Me.TableCode = TableCode
        ' Both keys are stored before InitializeComponent, and they are read later by Frm_Load and
        ' S_Data.
        Me.Code_F_Faktor = Code_F_Faktor

        ' This call is required by the designer.
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption

        'tarikh
        Date_F_Naghd.Reset()
        Date_CH_Sarrsid.Reset()
        Z_Date_Variz.Reset()

        '=============
        Z_Code_F_Sandogh.Value = MdlUser.User_Code_F_Sandogh
        ' A user tied to a Sandogh cannot pick another one for a Check payment; a value of 0
        ' leaves the control free.
        If Z_Code_F_Sandogh.Value > 0 Then Z_Code_F_Sandogh.Enabled = False
        ' A positive Code_F_Faktor means the caller is opening the form for one invoice or
        ' service, so the contact and the link fields are locked and prefilled.
        If Code_F_Faktor > 0 Then
            CHB_Faktor.Enabled = False
            Z_Code_F_Faktor.Enabled = False
            CHB_Khadamat.Enabled = False
            Z_Code_K_Khadamat.Enabled = False
            Code_Contacts.Enabled = False

            Tavasot.Value = xTavasot
            Code_Contacts.Value = xCode_Contacts
            Z_Price_F_Naghd.Value = xPrice
            ' The single Code_F_Faktor argument fills either the Faktor code or the Khadamat code,
            ' depending on IS_Faktor.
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
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '=============Load User
        Z_User_Combo1.z_Load()
        '=============Dore
        Z_Dore1.Z_Load()

        ' All three groups are stacked at the same position, so only visibility decides which one
        ' the user sees.
        GRP_Naghd.Top = GRP_Check.Top
        GRP_Variz.Top = GRP_Check.Top
        GRP_Naghd.Visible = True
        GRP_Check.Visible = True
        GRP_Variz.Visible = True
        ' Choosing index 0 runs cmb_Naghd_SelectedIndexChanged, which hides the Check and Variz
        ' groups that were just made visible.
        cmb_Naghd.SelectedIndex = 0
        '=============Load Form
        If TableCode > 0 Then
            Call L_Data()
        Else
            ' A new record is shown the next code now, but S_Data fetches it again when saving, so
            ' the saved code can differ from the one displayed.
            Code_F_Naghd.Text = E_Data_Max(Me, xCls_Object)

        End If
    End Sub
#End Region

#Region "Save"
    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click

        '=============Code_Contacts
        If Not Code_Contacts.Check_Validate() Then Exit Sub
        '=============Z_Price f_naghd
        If Not Z_Price_F_Naghd.Check_Validate(Nothing) Then Exit Sub
        '=============Check Naghd
        Select Case cmb_Naghd.SelectedIndex
            Case 0
                If Not Z_Code_F_Sandogh_Naghd.Check_Validate() Then Exit Sub
            Case 1
                If Not Z_Code_F_Sandogh.Check_Validate() Then Exit Sub
                If Not Z_CH_Code_Bank.Check_Validate() Then Exit Sub
                If Not CH_Code.Check_Validate(Nothing) Then Exit Sub
                ' The cheque code is checked for duplicates in the same column of the table;
                ' TableCode and the primary key name are passed along with it. A True result stops
                ' the save.
                If E_Data.Find_Trkrari(Me, xCls_Object.Z_Name_Table, xCls_Object.Z_Name_PK, TableCode, xCls_Object.CH_Code.DB_Name, CH_Code.Value) Then Exit Sub

            ' Indexes 2 to 4 share one group and the same checks; they need an account and a
            ' Peygiri code, and the Peygiri code must not be duplicated.
            Case 2, 3, 4
                'kart
                If Not Z_Code_Hesab.Check_Validate() Then Exit Sub
                If Not Code_Peygiri.Check_Validate(Nothing) Then Exit Sub
                'trkari
                If E_Data.Find_Trkrari(Me, xCls_Object.Z_Name_Table, xCls_Object.Z_Name_PK, TableCode, xCls_Object.VR_Peygiri.DB_Name, Code_Peygiri.Value) Then Exit Sub

        End Select

        '=============Faktor Foroosh
        If CHB_Faktor.Checked Then
            If Not Z_Code_F_Faktor.Check_Validate() Then Exit Sub
        End If
        '=============Khadamat
        If CHB_Khadamat.Checked Then
            If Not Z_Code_K_Khadamat.Check_Validate() Then Exit Sub
        End If
        '=============
        If S_Data() Then
            ' Yes is returned only after a successful S_Data, so a failed write leaves the form
            ' open.
            Me.DialogResult = DialogResult.Yes
        End If


    End Sub

#End Region
#Region "Load & Save"

    Public Sub L_Data()
        ' E_Data_Select fills xCls_Object from the row TableCode; if it returns False, nothing on
        ' the form is changed.
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        '===========
        Try
            ' The user combo decides whether the current user may save this row, based on the
            ' row's Code_Shobe and Level_U.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)
            '================
            Code_F_Naghd.Value = xCls_Object.Code_F_Naghd.Value
            Date_F_Naghd.Value = xCls_Object.Date_F_Naghd.Value
            SN_F_Naghd.Value = xCls_Object.SN_F_Naghd.Value
            Matn_F_Naghd.Value = xCls_Object.Matn_F_Naghd.Value
            Tavasot.Value = xCls_Object.Tavasot.Value
            Code_Contacts.Value = xCls_Object.Code_Contacts.Value
            '
            Z_Price_F_Naghd.Value = xCls_Object.Price_F_Naghd.Value
            ' The selector takes the stored CH_IS value directly, and S_Data writes
            ' cmb_Naghd.Value back into CH_IS, so the two must stay in step.
            cmb_Naghd.Value = xCls_Object.CH_IS.Value


            Z_Code_F_Sandogh.Value = xCls_Object.Code_F_Sandogh.Value_NotNull
            ' One stored Code_F_Sandogh feeds both the Naghd and the Check Sandogh boxes, because
            ' only the box of the selected kind is saved.
            Z_Code_F_Sandogh_Naghd.Value = xCls_Object.Code_F_Sandogh.Value_NotNull
            '
            CH_Hesab.Value = xCls_Object.CH_Hesab.Value_NotNull
            CH_Code.Value = xCls_Object.CH_Code.Value_NotNull
            Z_CH_Code_Bank.Value = xCls_Object.CH_Code_Bank.Value_NotNull
            CH_Shobe.Value = xCls_Object.CH_Shobe.Value_NotNull
            Date_CH_Sarrsid.Value = xCls_Object.CH_Sarresid.Value_NotNull
            '

            Code_Peygiri.Value = xCls_Object.VR_Peygiri.Value_NotNull
            Code_Erja.Value = xCls_Object.VR_Erja.Value_NotNull
            Z_Code_Hesab.Value = xCls_Object.VR_Code_Hesab.Value_NotNull
            Z_Date_Variz.Value = xCls_Object.VR_Date.Value_NotNull
            '
            If xCls_Object.Code_F_Faktor.Value_NotNull > 0 Then
                CHB_Faktor.Checked = True
                Z_Code_F_Faktor.Value = xCls_Object.Code_F_Faktor.Value_NotNull
            End If
            If xCls_Object.Code_K_Khadamat.Value_NotNull > 0 Then
                CHB_Khadamat.Checked = True
                Z_Code_K_Khadamat.Value = xCls_Object.Code_K_Khadamat.Value_NotNull
            End If

            '=========
            Z_Dore1.L_Data(E_Public.Null_Load(xCls_Object.Code_F_Dore.Value))
            ' The period is fixed once a record exists.
            Z_Dore1.Enabled = False
            '================Check
            If xCls_Object.BGM.Value > 9 Then
                E_Error.MDL_MsgBox("این رسید به حسابداری ارسال شده و قابل حذف نمی باشد", RALVELIN_Error.Noe_Msgbox.exclamation)
                CmdSave.Visible = False
            End If
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' The SQL text is built before the code is refreshed, and parameters are then read from the
    ''' controls. It returns True only when ExecuteNonquery succeeds.
    ''' </summary>
    Private Function S_Data() As Boolean
        '=============
        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        '=============
        If TableCode = 0 Then Code_F_Naghd.Text = E_Data_Max(Me, xCls_Object)
        '=============
        Dim PR As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        ' @STID carries TableCode, so 0 identifies an insert to Data_Save_SQL's statement.
        PR.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_F_Naghd.Set_Param(PR, Code_F_Naghd.Value, False)
        xCls_Object.Date_F_Naghd.Set_Param(PR, Date_F_Naghd.Value, False)
        xCls_Object.SN_F_Naghd.Set_Param(PR, SN_F_Naghd.Value, False)
        xCls_Object.Matn_F_Naghd.Set_Param(PR, Matn_F_Naghd.Value, False)
        xCls_Object.Tavasot.Set_Param(PR, Tavasot.Value, False)
        xCls_Object.Code_Contacts.Set_Param(PR, Code_Contacts.Value, False)
        ' An unchecked link is saved as Nothing, so clearing a checkbox on edit removes the stored
        ' link.
        If CHB_Faktor.Checked Then
            xCls_Object.Code_F_Faktor.Set_Param(PR, Z_Code_F_Faktor.Value, True)
        Else
            xCls_Object.Code_F_Faktor.Set_Param(PR, Nothing, True)
        End If
        If CHB_Khadamat.Checked Then
            xCls_Object.Code_K_Khadamat.Set_Param(PR, Z_Code_K_Khadamat.Value, True)
        Else
            xCls_Object.Code_K_Khadamat.Set_Param(PR, Nothing, True)
        End If
        xCls_Object.BGM.Set_Param(PR, 1, False)
        xCls_Object.Noe_F_Naghd.Set_Param(PR, MVC_Classes.Table_Type.F_Naghd, False)
        xCls_Object.Price_F_Naghd.Set_Param(PR, Z_Price_F_Naghd.Value, False)
        xCls_Object.CH_IS.Set_Param(PR, cmb_Naghd.Value, False)


        ' Columns belonging to the kinds that were not chosen are sent as Nothing. Switching, for
        ' example, from Check to index 2 on edit therefore clears the cheque fields and the
        ' Sandogh.
        Select Case cmb_Naghd.SelectedIndex
            Case 0  'NAghd
                xCls_Object.Code_F_Sandogh.Set_Param(PR, Z_Code_F_Sandogh_Naghd.Value, False)
                xCls_Object.CH_Hesab.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Code.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Code_Bank.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Shobe.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Sarresid.Set_Param(PR, Nothing, True)


                xCls_Object.VR_Peygiri.Set_Param(PR, Nothing, True)
                xCls_Object.VR_Erja.Set_Param(PR, Nothing, True)
                xCls_Object.VR_Code_Hesab.Set_Param(PR, Nothing, True)
                xCls_Object.VR_Date.Set_Param(PR, Nothing, True)
            Case 1  'Check
                xCls_Object.Code_F_Sandogh.Set_Param(PR, Z_Code_F_Sandogh.Value, False)
                xCls_Object.CH_Hesab.Set_Param(PR, CH_Hesab.Value, False)
                xCls_Object.CH_Code.Set_Param(PR, CH_Code.Value, False)
                xCls_Object.CH_Code_Bank.Set_Param(PR, Z_CH_Code_Bank.Value, False)
                xCls_Object.CH_Shobe.Set_Param(PR, CH_Shobe.Value, False)
                xCls_Object.CH_Sarresid.Set_Param(PR, Date_CH_Sarrsid.Value, False)


                xCls_Object.VR_Peygiri.Set_Param(PR, Nothing, True)
                xCls_Object.VR_Erja.Set_Param(PR, Nothing, True)
                xCls_Object.VR_Code_Hesab.Set_Param(PR, Nothing, True)
                xCls_Object.VR_Date.Set_Param(PR, Nothing, True)

            Case 2, 3, 4
                xCls_Object.Code_F_Sandogh.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Hesab.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Code.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Code_Bank.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Shobe.Set_Param(PR, Nothing, True)
                xCls_Object.CH_Sarresid.Set_Param(PR, Nothing, True)

                xCls_Object.VR_Peygiri.Set_Param(PR, Code_Peygiri.Value, False)
                xCls_Object.VR_Erja.Set_Param(PR, Code_Erja.Value, False)
                xCls_Object.VR_Code_Hesab.Set_Param(PR, Z_Code_Hesab.Value, False)
                xCls_Object.VR_Date.Set_Param(PR, Z_Date_Variz.Value, False)
        End Select

        xCls_Object.Status.Set_Param(PR, 1, False)

        ' The period value is passed with True as its last argument, like the other optional
        ' columns.
        xCls_Object.Code_F_Dore.Set_Param(PR, Z_Dore1.Value, True)
        '=======
        Z_User_Combo1.S_Data(PR, "@Code_User", False)
        '======
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, PR.Params, True, 0) Then
            ' The event is recorded only after the write succeeds, tagged with 4, the record code
            ' and the amount.
            Event_User_Save(4, Code_F_Naghd.Value, "ذخیره دریافت به مبلغ " & Z_Price_F_Naghd.Value)
            Return True
        End If
        '============
        Return False
    End Function

#End Region

#Region "Profile"

    Private Sub cmdProfile_Click(sender As Object, e As EventArgs) Handles cmdProfile.Click
        ' The profile opens only for a valid contact code.
        If Not Code_Contacts.Check_Validate() Then Exit Sub
        '=============
        Contact_Profile(Me, Code_Contacts.Value, False)

    End Sub
    ''' <summary>
    ''' Each side grows by one pixel on hover; MouseLeave reverses exactly these amounts, so both
    ''' must stay symmetric or the button drifts in size.
    ''' </summary>
    Private Sub cmdProfile_MouseEnter(sender As Object, e As EventArgs) Handles cmdProfile.MouseEnter
        sender.Left -= 1
        sender.Top -= 1
        sender.Width += 2
        sender.Height += 2
    End Sub
    Private Sub CHB_Faktor_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Faktor.CheckedChanged
        ' The code box is usable only while its link is ticked; the constructor depends on this
        ' and disables the box again after ticking.
        Z_Code_F_Faktor.Enabled = CHB_Faktor.Checked

    End Sub
    Private Sub CHB_Khadamat_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Khadamat.CheckedChanged
        Z_Code_K_Khadamat.Enabled = CHB_Khadamat.Checked
    End Sub
    Private Sub cmdProfile_MouseLeave(sender As Object, e As EventArgs) Handles cmdProfile.MouseLeave
        sender.Left += 1
        sender.Top += 1
        sender.Width -= 2
        sender.Height -= 2
    End Sub
#End Region
#Region "Contacts"
    Private Sub Code_Contacts_Z_Change(sender As Object) Handles Code_Contacts.Z_Change
        ' A cleared contact (0) leaves the previous stars and balances on screen.
        If Code_Contacts.Value = 0 Then Exit Sub
        If Not E_Data_Select(Me, xCls_Contacts, Code_Contacts.Value) Then Exit Sub
        Z_Star1.Stars = xCls_Contacts.Stars.Value_NotNull
        '==================
        If TableCode = 0 Then Tavasot.Value = xCls_Contacts.Name_Contacts.Value + " " + xCls_Contacts.Fame_Contacts.Value
        Price_Mande.Value = xCls_Contacts.Price_Bedehi.Value_NotNull
        Price_Etebar.Value = xCls_Contacts.Price_Etebar.Value_NotNull
        Mande_Emtiaz.Value = xCls_Contacts.Emtiaz_Mande.Value_NotNull
    End Sub

    Private Sub Code_Contacts_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        ' Leaving the contact field moves focus straight to the amount.
        Z_Price_F_Naghd.Focus()
    End Sub
#End Region

#Region "Combo Naghd"

    Private Sub cmb_Naghd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Naghd.SelectedIndexChanged
        ' Indexes outside 0 to 4 match no case and leave visibility unchanged.
        Select Case cmb_Naghd.SelectedIndex
            Case 0  'NAghd
                GRP_Naghd.Visible = True
                GRP_Check.Visible = False
                GRP_Variz.Visible = False

            Case 1  'Check
                GRP_Naghd.Visible = False
                GRP_Check.Visible = True
                GRP_Variz.Visible = False

            Case 2, 3, 4
                GRP_Variz.Visible = True
                GRP_Naghd.Visible = False
                GRP_Check.Visible = False

        End Select
    End Sub
    Private Sub cmb_Naghd_Z_Keylost(sender As Object, e As KeyPressEventArgs) Handles cmb_Naghd.Z_Keylost
        ' Focus goes to the first field of the group that the selected kind shows, matching the
        ' visibility set in cmb_Naghd_SelectedIndexChanged.
        Select Case cmb_Naghd.SelectedIndex
            Case 0  'NAghd
                Z_Code_F_Sandogh_Naghd.Focus()
            Case 1  'Check

                Z_Code_F_Sandogh.Focus()
            Case 2, 3, 4
                Z_Code_Hesab.Focus()

        End Select
    End Sub
#End Region
End Class
