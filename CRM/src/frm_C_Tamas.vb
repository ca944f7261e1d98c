Imports RALVELIN.Data.Databank
Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' A call with a contact (Cls_Tamas, S_C_Tamas): date, time, number, name, urgency, contact, type,
''' reason, result and text. Opened new from the menu, for a contact from a list's call button
''' (Noe_Table, Code_Data), or to edit a call of the call list. "Refer" hands the call to a user
''' through frm_C_Erja, written with the call (MDL_CRM_SAVE_Erja).
''' </summary>
Public Class frm_C_Tamas
    Private TableCode As Long
    Private xCls_Object As New Cls_Tamas

    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal Noe_Table As Table_Type = Table_Type.C_Contacts, Optional ByVal Code_Data As Long = 0)
        Me.TableCode = TableCode
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_C_Tamas.Reset()
        Z_Time1.Reset()
        Fori.SelectedIndex = 0
        ' The referral buffer belongs to this call only.
        SQL_Erja = New Object(10) {}
        Select Case Noe_Table
            Case Table_Type.C_Contacts, Table_Type.Contacts, Table_Type.Contact, Table_Type.C_Contact
                If Code_Data > 0 Then Code_Contacts.Value = Code_Data
        End Select
    End Sub

    ''' <summary>
    ''' A call noted from a message of the SMS panel (Mdls_SMS.SMS_Tamas): its number and text fill the
    ''' call. The message's reference and the flag the panel passes have no column in S_C_Tamas.
    ''' </summary>
    Public Sub New(ByVal Tel As String, ByVal Matn As String, ByVal Refrence As Long, ByVal IS_Edit As Boolean)
        Me.New()
        Tel_C_Tamas.Value = Tel
        Matn_C_Tamas.Value = Matn
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()
        If TableCode > 0 Then L_Data()
    End Sub

    ''' <summary>A chosen contact fills the number and name still empty.</summary>
    Private Sub Code_Contacts_Z_Change(ByVal sender As Object) Handles Code_Contacts.Z_Change
        Dim C As New Cls_Contacts
        If Not E_Data_Select(Me, C, Code_Contacts.Value) Then Exit Sub
        If Tel_C_Tamas.Text = "" Then Tel_C_Tamas.Value = C.Mobile.Value
        If Name_C_Tamas.Text = "" Then Name_C_Tamas.Value = Trim(E_Public.Null_Load(C.Name_Contacts.Value) & " " & E_Public.Null_Load(C.Fame_Contacts.Value))
    End Sub

    Private Sub cmdErja_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdErja.Click
        Dim Frm As New frm_C_Erja With {.TableName = Matn_C_Tamas.Text}
        Frm.ShowDialog(Me)
        Frm.Dispose()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If Not Tel_C_Tamas.Check_Validate(Label_Tel.Text) Then Exit Sub
        If S_Data() Then Me.DialogResult = DialogResult.Yes
    End Sub

    Sub L_Data()
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        Try
            With xCls_Object
                CmdSave.Visible = Z_User_Combo1.L_Data(.Code_Shobe.Value, .Level_U.Value)
                Date_C_Tamas.Value = .Date_C_Tamas.Value
                Z_Time1.L_Data(.Time_C_Tamas.Value)
                Tel_C_Tamas.Value = .Tel_C_Tamas.Value
                Name_C_Tamas.Value = .Name_C_Tamas.Value
                Fori.Value = .Fori.Value
                Code_Contacts.Value = .Code_Contacts.Value_NotNull
                Code_SL_Noe.Value = .Code_SL_Noe.Value_NotNull
                Code_SL_Elat.Value = .Code_SL_Elat.Value_NotNull
                Code_SL_Natije.Value = .Code_SL_Natije.Value_NotNull
                Matn_C_Tamas.Value = .Matn_C_Tamas.Value
            End With
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        Dim Code As Long = If(TableCode > 0, TableCode, E_Data_Max(Me, xCls_Object))
        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim P As New RALVELIN_ParametrCollection
        P.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        With xCls_Object
            .Code_C_Tamas.Set_Param(P, Code)
            .Date_C_Tamas.Set_Param(P, Date_C_Tamas.Value)
            .Time_C_Tamas.Set_Param(P, Z_Time1.S_Data(Date_C_Tamas.Value))
            .Tel_C_Tamas.Set_Param(P, Tel_C_Tamas.Value)
            .Name_C_Tamas.Set_Param(P, Name_C_Tamas.Value)
            .Fori.Set_Param(P, Math.Max(0, Fori.SelectedIndex))
            .Code_Contacts.Set_Param(P, Code_Contacts.Value, Code_Contacts.Value = 0)
            .Code_SL_Noe.Set_Param(P, Code_SL_Noe.Value, Code_SL_Noe.Value = 0)
            .Code_SL_Elat.Set_Param(P, Code_SL_Elat.Value, Code_SL_Elat.Value = 0)
            .Code_SL_Natije.Set_Param(P, Code_SL_Natije.Value, Code_SL_Natije.Value = 0)
            .Matn_C_Tamas.Set_Param(P, Matn_C_Tamas.Value)
            .Code_Campaign.Set_Param(P, Nothing, True)
            .Status.Set_Param(P, 1)
        End With
        Z_User_Combo1.S_Data(P, "@Code_User", False)
        If Not E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params, True) Then Return False
        ' A referral made in frm_C_Erja goes with the call.
        If Val(SQL_Erja(2)) > 0 Then
            MDL_CRM_SAVE_Erja(Me, Code)
            SQL_Erja = New Object(10) {}
        End If
        Return True
    End Function
End Class
