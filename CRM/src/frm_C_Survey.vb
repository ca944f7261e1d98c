' Edits one survey record: a date, a survey code, three ratings, free text, a name, a mobile
' number, two combo choices, and an optional link to a contact, an invoice or a service record.
' The constructor preselects a link, Load fills the controls through L_Data for an existing
' record, and CmdSave_Click validates and then calls S_Data to write the record. The fields of
' xCls_Object hold the loaded column values and also build the save parameters. The four radio
' buttons decide which single link lookup is enabled, checked and stored.
Imports CRM.Z_MVC
Imports RALVELIN.EMVC
Imports RALVELIN.Data.Databank
Imports CRM.Z_MVC.MVC_Classes

Public Class frm_C_Survey
    ''' <summary>
    ''' Zero means a new record. A positive value is the key of an existing survey, which is loaded
    ''' on Load and reused as the key on save.
    ''' </summary>
    Public TableCode As Long
    Dim xCls_Object As New Cls_C_Survey
    Dim Code_Contact As Long
    Dim Code_F_Faktor As Long
    Dim Code_K_Khadamat As Long

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each positive code is placed in its lookup, and its radio button is checked. That check
    ''' fires the CheckedChanged handler, which enables only that lookup.
    ''' </summary>
    Public Sub New(Optional Code_C_Survey As Long = 0, Optional Code_Contact As Long = 0, Optional Code_F_Faktor As Long = 0, Optional Code_K_Khadamat As Long = 0)
        TableCode = Code_C_Survey
        Me.Code_F_Faktor = Code_F_Faktor
        Me.Code_K_Khadamat = Code_K_Khadamat
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        ' Both combos start on their first entry, so a new survey never saves with an empty
        ' choice.
        Fori_C_Survey.SelectedIndex = 0
        Security_C_Survey.SelectedIndex = 0
        Me.Date_C_Survey.Reset()

        If Code_Contact > 0 Then
            Z_Code_Contact.Value = Code_Contact
            RadioButton1.Checked = True
        End If
        If Code_F_Faktor > 0 Then
            Z_Code_F_Faktor.Value = Code_F_Faktor
            RadioButton2.Checked = True
        End If
        If Code_K_Khadamat > 0 Then
            Z_Code_K_Khadamat.Value = Code_K_Khadamat
            RadioButton3.Checked = True
        End If
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new record skips loading and keeps the defaults from the constructor.
        If TableCode > 0 Then
            L_Data()
        End If
    End Sub

    ''' <summary>
    ''' Each of the first three radio buttons enables only its own lookup, so at most one link is
    ''' editable at a time.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Z_Code_Contact.Enabled = True
        Z_Code_F_Faktor.Enabled = False
        Z_Code_K_Khadamat.Enabled = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Z_Code_Contact.Enabled = False
        Z_Code_F_Faktor.Enabled = True
        Z_Code_K_Khadamat.Enabled = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Z_Code_Contact.Enabled = False
        Z_Code_F_Faktor.Enabled = False
        Z_Code_K_Khadamat.Enabled = True
    End Sub

    ''' <summary>
    ''' RadioButton4 disables all three lookups, and S_Data then stores no link at all.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Z_Code_Contact.Enabled = False
        Z_Code_F_Faktor.Enabled = False
        Z_Code_K_Khadamat.Enabled = False
    End Sub

    ''' <summary>
    ''' Only the lookup behind the checked radio button is validated, because the others are saved
    ''' as null anyway.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        'ذخیره فرم
        If RadioButton1.Checked AndAlso Not Z_Code_Contact.Check_Validate Then
            Exit Sub
        End If
        If RadioButton2.Checked AndAlso Not Z_Code_F_Faktor.Check_Validate Then
            Exit Sub
        End If
        If RadioButton3.Checked AndAlso Not Z_Code_K_Khadamat.Check_Validate Then
            Exit Sub
        End If
        ' DialogResult is set only when the write succeeds. On failure the form stays open with
        ' its entries intact.
        If Me.S_Data Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    Public Sub L_Data()
        'نمایش اطلاعات مربوط به این فرم
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then
            Exit Sub
        End If
        Try
            Date_C_Survey.Value = xCls_Object.Date_C_Survey.Value
            Code_SL_Survery.Value = xCls_Object.Code_SL_Survery.Value
            Rate_1.Value = xCls_Object.Rate_1.Value
            Rate_2.Value = xCls_Object.Rate_2.Value
            Rate_3.Value = xCls_Object.Rate_3.Value
            Matn_C_Survey.Value = xCls_Object.Matn_C_Survey.Value
            Mobile.Value = xCls_Object.Mobile.Value
            Name_C_Survey.Value = xCls_Object.Name_C_Survey.Value
            Fori_C_Survey.Value = xCls_Object.Fori_C_Survey.Value
            Security_C_Survey.Value = xCls_Object.Security_C_Survey.Value
            ' Each link code is copied, and a positive one re-checks its radio button, which moves
            ' the enabled lookup to match the stored link.
            Z_Code_Contact.Value = xCls_Object.Code_Contacts.Value_NotNull
            Z_Code_F_Faktor.Value = xCls_Object.Code_F_Faktor.Value_NotNull
            Z_Code_K_Khadamat.Value = xCls_Object.Code_K_Khadamat.Value_NotNull
            If Z_Code_Contact.Value > 0 Then
                RadioButton1.Checked = True
            End If
            If Z_Code_F_Faktor.Value > 0 Then
                RadioButton2.Checked = True
            End If
            If Z_Code_K_Khadamat.Value > 0 Then
                RadioButton3.Checked = True
            End If
        Catch ex As Exception
            ' A failure while copying values is shown in an error box tagged with the caption and
            ' is not rethrown, so the form still opens.
            E_Error.Error_Box(ex, Me, , "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        'ذخیره در بانک اطلاعاتی
        Dim TableCode_Max As Long
        ' The SQL text is built from TableCode before the row key is decided below.
        Dim Sql As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        'MVC
        Select Case TableCode
            Case Is > 0
                TableCode_Max = TableCode
            Case Is = 0
                TableCode_Max = E_Data_Max(Me, xCls_Object)
        End Select

        'MVC
        Dim xParametr As New RALVELIN_ParametrCollection
        ' @STID carries the original TableCode, which is 0 for a new record, while the key column
        ' receives TableCode_Max.
        xParametr.Add("@STID", SqlDbType.Int, TableCode, False, 0)

        xCls_Object.Code_C_Survey.Set_Param(xParametr, TableCode_Max, False)
        xCls_Object.Date_C_Survey.Set_Param(xParametr, Date_C_Survey.Value, False)
        xCls_Object.Code_SL_Survery.Set_Param(xParametr, Code_SL_Survery.Value, False)
        xCls_Object.Rate_1.Set_Param(xParametr, Rate_1.Value, False)
        xCls_Object.Rate_2.Set_Param(xParametr, Rate_2.Value, False)
        xCls_Object.Rate_3.Set_Param(xParametr, Rate_3.Value, False)
        xCls_Object.Matn_C_Survey.Set_Param(xParametr, Matn_C_Survey.Value, False)
        xCls_Object.Mobile.Set_Param(xParametr, Mobile.Value, False)
        xCls_Object.Name_C_Survey.Set_Param(xParametr, Name_C_Survey.Value, False)
        xCls_Object.Fori_C_Survey.Set_Param(xParametr, Fori_C_Survey.Value, False)
        xCls_Object.Security_C_Survey.Set_Param(xParametr, Security_C_Survey.Value, False)
        ' Only the checked link gets its lookup value. The other two are passed as Nothing with
        ' the True flag, so an earlier link is replaced rather than kept.
        If RadioButton1.Checked Then
            xCls_Object.Code_Contacts.Set_Param(xParametr, Z_Code_Contact.Value, False)
        Else
            xCls_Object.Code_Contacts.Set_Param(xParametr, Nothing, True)
        End If
        If RadioButton2.Checked Then
            xCls_Object.Code_F_Faktor.Set_Param(xParametr, Z_Code_F_Faktor.Value, False)
        Else
            xCls_Object.Code_F_Faktor.Set_Param(xParametr, Nothing, True)
        End If
        If RadioButton3.Checked Then
            xCls_Object.Code_K_Khadamat.Set_Param(xParametr, Z_Code_K_Khadamat.Value, False)
        Else
            xCls_Object.Code_K_Khadamat.Set_Param(xParametr, Nothing, True)
        End If

        ' Bookkeeping columns do not come from the form: the current user, the branch and save
        ' setting from Mdls_Amval, Status fixed at 1, and Date_Update set to the current time.
        xCls_Object.Code_User.Set_Param(xParametr, E_User.z_User.Code_User, False)
        xCls_Object.Code_Shobe.Set_Param(xParametr, Mdls_Amval.Code_Shobe, False)
        xCls_Object.Status.Set_Param(xParametr, 1, False)
        xCls_Object.Save_Setting.Set_Param(xParametr, Mdls_Amval.Save_Setting, False)
        xCls_Object.Date_Update.Set_Param(xParametr, Now, False)
        ' The result is exactly the success flag of ExecuteNonquery.
        If E_Data.ExecuteNonquery(Me, Sql, CommandType.Text, xParametr.Params, True, 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Prefill runs only while the name box is empty, so a typed or loaded name is never
    ''' overwritten. The name is built as the contact's name, a space, then its Fame value.
    ''' </summary>
    Private Sub Z_Code_Contact_Z_Change(ByVal sender As Object) Handles Z_Code_Contact.Z_Change
        If Name_C_Survey.Text = Nothing Then
            Dim xLoad As New Cls_Contacts
            If E_Data_Select(Me, xLoad, Z_Code_Contact.Value, Nothing, False, Nothing) Then
                Name_C_Survey.Value = xLoad.Name_Contacts.Value + " " + xLoad.Fame_Contacts.Value
                Mobile.Value = xLoad.Mobile.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' An invoice prefills the survey date, name and mobile, with the mobile taken from the
    ''' invoice's telephone.
    ''' </summary>
    Private Sub Z_Code_F_Faktor_Z_Change(ByVal sender As Object) Handles Z_Code_F_Faktor.Z_Change
        If Name_C_Survey.Text = Nothing Then
            Dim xLoad As New Cls_F_Faktor
            If E_Data_Select(Me, xLoad, Z_Code_F_Faktor.Value, Nothing, False, Nothing) Then
                Date_C_Survey.Value = xLoad.Date_F_Faktor.Value
                Name_C_Survey.Value = xLoad.Name_F_Faktor.Value
                Mobile.Value = xLoad.Tel_F_Faktor.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' A service record prefills the same three fields, again only when the name box is empty.
    ''' </summary>
    Private Sub Z_Code_K_Khadamat_Z_Change(ByVal sender As Object) Handles Z_Code_K_Khadamat.Z_Change
        If Name_C_Survey.Text = Nothing Then
            Dim xLoad As New Cls_K_Khadamat
            If E_Data_Select(Me, xLoad, Z_Code_K_Khadamat.Value, Nothing, False, Nothing) Then
                Date_C_Survey.Value = xLoad.Date_K_Khadamat.Value
                Name_C_Survey.Value = xLoad.Name_K_Khadamat.Value
                Mobile.Value = xLoad.Tel_K_Khadamat.Value
            End If
        End If
    End Sub

End Class
