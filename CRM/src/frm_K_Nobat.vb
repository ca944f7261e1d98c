' A Windows Forms dialog that creates or edits one header record from the object xCls_Object,
' together with a checklist of linked rows held through xCls_DTL. The constructor sets default
' control values and fills a session temporary table with the detail rows for TableCode. Load
' fills the checklist and, for an existing record, L_Data copies the stored values into the
' controls. CmdSave validates two fields and calls S_Data. S_Data rewrites the temporary table
' from the checked items, saves the header, merges the temporary rows back and calls the SMS save
' routine. TableCode is zero for a new record, and TMP_DTL is the shared name used by the
' constructor and by S_Data.
Imports CRM.Z_MVC.MVC_Classes
Imports CRM.Z_MVC.MVC_Classes.Tools
Imports CRM.Z_MVC
Imports RALVELIN.Data

Public Class frm_K_Nobat

    Private TableCode As Long
    Private xCls_Object As New CRM.Z_MVC.Cls_K_Nobat
    ''' <summary>
    ''' The leading "#" makes this a SQL Server local temporary table name.
    ''' </summary>
    Private TMP_DTL As String = "#" & E_Public.Get_TMP_Name("DTL", True)

    '------------------------------------------------------------------------
    Private xCls_DTL As New CRM.Z_MVC.Cls_K_Nobat_DTL
    '------------------------------------------------------------------------
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        MyBase.Dispose()
    End Sub
    '------------------------------------------------------------------------
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal Noe_Reserv As Long = 0, _
                   Optional ByVal Date_Start As Date = #12:00:00 AM#)

        ' The parameter has the same name as the field, so Me is needed to store it.
        Me.TableCode = TableCode
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_K_Nobat.Reset()

        com_BGM.SelectedIndex = 0
        Z_Time1.Reset(Nothing)
        ' The start time is reset empty while the end time defaults to one hour from now.
        Z_Time2.Reset(Now.AddHours(1))
        If Noe_Reserv > 0 Then
            Me.Code_SL_Bon.Value = Noe_Reserv
        End If

        ' The default #12:00:00 AM# equals Nothing for a Date, so only a date the caller passes
        ' overrides the defaults. For example, a Date_Start of 10:00 gives times of 10:00 and
        ' 11:00.
        If Date_Start <> Nothing Then
            Date_K_Nobat.Value = E_Date.Mdl_Date_Load(Date_Start)
            Z_Time1.L_Data(Date_Start)
            Z_Time2.L_Data(Date_Start.AddHours(1))
        End If
        '-------------------------------------------------------------------
        Dim P As New Databank.RALVELIN_ParametrCollection
        ' The temporary table is built from the detail rows of TableCode, which is 0 for a new
        ' record.
        xCls_DTL.Code_K_Nobat.Set_Param(P, TableCode, False)
        If Not E_Data.ExecuteNonquery(Me, xCls_DTL.SQL_Create_TMP(TMP_DTL), 1, P.Params, True, 0) Then
        End If
        '-------------------------------------------------------------------

    End Sub
    '------------------------------------------------------------------------
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()

        '-------------------------------------------------------------------
        Dim dtb_L As New DataTable
        Dim irow As Integer = 0
        '----------------------------------------------------
        Dim TMP_P As New Databank.RALVELIN_ParametrCollection
        '----------------------------------------------------
        TMP_P.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        If E_Data.Open_Data(Me, dtb_L, xCls_DTL.List_View(), TMP_P.Params, True) Then
            For i As Integer = 0 To dtb_L.Rows.Count - 1
                Dim X As New Kala_List
                ' Columns are read by position: 0 is the key, 1 is the display text and 2 is the
                ' checked flag, which must convert to Boolean.
                X.Key = dtb_L.Rows(i)(0)
                X.Value = dtb_L.Rows(i)(1)
                X.Checked = dtb_L.Rows(i)(2)
                ' The item shows its Value text because Kala_List overrides ToString.
                ZZ_List.Items.Add(X, X.Checked)
            Next

        End If
        '---------------------------------------------------------------------
        If TableCode > 0 Then
            ' The record loads after the checklist is filled.
            L_Data()
        End If
        '---------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------
    Private Sub cmdProfile_Click(sender As Object, e As EventArgs) Handles cmdProfile.Click
        If Not Code_Contacts.Check_Validate() Then Exit Sub
        Contact_Profile(Me, Code_Contacts.Value, False)
    End Sub
    '------------------------------------------------------------------------
    Private Sub cmdProfile_MouseEnter(sender As Object, e As EventArgs) Handles cmdProfile.MouseEnter
        ' On hover the button grows by one pixel on each side. MouseLeave undoes exactly these
        ' amounts, so the two handlers must stay symmetric.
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
    '------------------------------------------------------------------------
    Private Sub Code_Contacts_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        ' Together with the Z_Time handlers below, this moves focus through a fixed order:
        ' contact, date, start time, end time, Code_SL_Bon.
        Date_K_Nobat.Focus()
    End Sub
    '------------------------------------------------------------------------
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If Not Code_Contacts.Check_Validate() Then Exit Sub
        If Not Code_SL_Bon.Check_Validate() Then Exit Sub
        ' DialogResult is set only when the save succeeds, and that lets the caller detect a save.
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub
    '------------------------------------------------------------------------
    Public Sub L_Data()

        If Not E_Data_Select(Me, xCls_Object, TableCode) Then
            Exit Sub
        End If
        '------------------------------------------------------------------------
        Try
            ' The save button is shown only when the user combo accepts the record's Code_Shobe
            ' and Level_U.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)

            Date_K_Nobat.Value = xCls_Object.Date_K_Nobat.Value

            Z_Time1.L_Data(xCls_Object.Time_1.Value)
            Z_Time2.L_Data(xCls_Object.Time_2.Value)

            Matn_K_Nobat.Value = xCls_Object.Matn_K_Nobat.Value
            Code_Contacts.Value = xCls_Object.Code_Contacts.Value
            Code_SL_Bon.Value = xCls_Object.Code_SL_Reserv.Value


            com_BGM.Value = xCls_Object.Status.Value
        Catch ex As Exception
            ' Any failure while filling the controls is reported here instead of being thrown to
            ' Load.
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
        '-------------------------------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------
    Private Function S_Data() As Boolean
        '--------------------------------------------------
        Dim Code_U As Long = 0
        '--------------------------------------------------
        If TableCode > 0 Then
            ' An existing record keeps its own key.
            Code_U = TableCode
        ElseIf TableCode = 0 Then
            ' A new record gets its key from E_Data_Max. A negative TableCode leaves Code_U at 0.
            Code_U = E_Data_Max(Me, xCls_Object)
        End If

        '---------------------------------------------------------------------
        Dim S1 As String
        Dim P As New Databank.RALVELIN_ParametrCollection
        ' Pointing the detail object at the temporary table makes both the insert and the delete
        ' SQL act on it. The delete runs with no parameters, which empties it before the checked
        ' items are written again.
        xCls_DTL.Z_Name_Table = TMP_DTL
        S1 = xCls_DTL.Data_Save_SQL()
        E_Data.ExecuteNonquery(Me, xCls_DTL.Delete_SQL(True), 1, P.Params)
        '---------------------------------------------------------------------
        For Each X As Kala_List In ZZ_List.CheckedItems
            P = New Databank.RALVELIN_ParametrCollection
            ' Each checked item adds one row pairing Code_U with the item's key.
            xCls_DTL.Code_K_Nobat.Set_Param(P, Code_U)
            xCls_DTL.Code_K_Kala.Set_Param(P, X.Key)
            If Not E_Data.ExecuteNonquery(Me, S1, 1, P.Params) Then
            End If
        Next
        '---------------------------------------------------------------------

        S1 = xCls_Object.Data_Save_SQL(TableCode)
        P = New Databank.RALVELIN_ParametrCollection
        ' @STID gets TableCode, not Code_U, so the save SQL can tell a new record from an existing
        ' one.
        P.Add("@STID", SqlDbType.Int, TableCode)
        xCls_Object.Code_K_Nobat.Set_Param(P, Code_U)
        xCls_Object.Code_Contacts.Set_Param(P, Code_Contacts.Value)
        xCls_Object.Date_K_Nobat.Set_Param(P, Date_K_Nobat.Value)
        ' The times are combined with the chosen date before they are stored.
        xCls_Object.Time_1.Set_Param(P, Z_Time1.S_Data(Date_K_Nobat.Value))
        xCls_Object.Time_2.Set_Param(P, Z_Time2.S_Data(Date_K_Nobat.Value))

        xCls_Object.Matn_K_Nobat.Set_Param(P, Matn_K_Nobat.Value)
        xCls_Object.Code_SL_Reserv.Set_Param(P, Code_SL_Bon.Value)

        xCls_Object.Status.Set_Param(P, com_BGM.Value)


        ' The user combo adds its own @Code_User parameter to the same collection.
        Z_User_Combo1.S_Data(P, "@Code_User")
        If E_Data.ExecuteNonquery(Me, S1, 1, P.Params) Then

            '---------------------------------------------------------------------
            xCls_DTL = New CRM.Z_MVC.Cls_K_Nobat_DTL()
            S1 = xCls_DTL.Merg_SQL(TMP_DTL)
            ' The header's parameter collection is reused for the merge.
            If E_Data.ExecuteNonquery(Me, S1, 1, P.Params) Then
                '-------------------------------------------------
                Mdls_SMS.MDL_SMS_Send_Save(Me, TableCode, xCls_Object.Z_Type, Code_U, Nothing, True)
                '-------------------------------------------------
            End If

            ' True is returned once the header saves, whatever the result of the merge or SMS
            ' step.
            Return True
        Else
            Return False
        End If
    End Function
    '------------------------------------------------------------------------
    Private Sub Z_Time1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time1.Z_KeyLost
        Z_Time2.Focus()
    End Sub

    Private Sub Z_Time2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time2.Z_KeyLost
        Code_SL_Bon.Focus()
    End Sub

    Private Sub Code_Contacts_Z_Change(ByVal sender As Object) Handles Code_Contacts.Z_Change
        ' A value of zero means no contact is selected, so there is nothing to load.
        If Code_Contacts.Value = 0 Then Exit Sub
        Dim C_Contact As New Cls_Contacts

        If Not E_Data_Select(Me, C_Contact, Code_Contacts.Value, Nothing, False, Nothing) Then Exit Sub

        ' Value_NotNull is used so that a contact without a star value still sets the rating.
        Z_Star1.Stars = C_Contact.Stars.Value_NotNull
        If TableCode > 0 Then
        End If
    End Sub

    ''' <summary>
    ''' Holds one checklist row from the list query, and its displayed text is Value.
    ''' </summary>
    Private Class Kala_List
        Public Key As Integer
        Public Value As String
        Public Checked As Boolean

        Public Overrides Function ToString() As String
            Return Value
        End Function
    End Class
End Class
