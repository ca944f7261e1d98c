Imports RALVELIN.Data.Databank

''' <summary>
''' A note or reminder for a user (Cls_Notes, C_Notes): user, date, time, security, urgency and
''' text. Saving tells the user through an event (ET_Note). TableName, as in Frm_C_Note, is either
''' a date (13xx/xx/xx) or the starting text; the calendar passes its user and start time.
''' </summary>
Public Class frm_C_Notes
    Private TableCode As Long
    Private xCls_Object As New Cls_Notes

    Public Sub New(ByVal TableName As String, ByVal TableCode As Long, ByVal IS_Save As Boolean,
                   Optional ByVal _Code_User As Long = 0, Optional ByVal Date_Start As Date = #12:00:00 AM#)
        Me.TableCode = TableCode
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        CmdSave.Visible = IS_Save
        Date_C_Notes.Reset()
        Z_Time1.Reset()
        Security_C_Notes.SelectedIndex = 0
        Fori_C_Notes.SelectedIndex = 0
        Code_User_Notes.Value = If(_Code_User > 0, _Code_User, E_User.z_User.Code_User)
        If Mid(TableName, 1, 2) = "13" And Len(TableName) = 10 Then
            Date_C_Notes.Value = TableName
        ElseIf TableName <> Nothing Then
            Matn_C_Notes.Value = TableName
        End If
        If Date_Start <> #12:00:00 AM# Then
            Date_C_Notes.Value = E_Date.Mdl_Date_Load(Date_Start)
            Z_Time1.L_Data(Date_Start)
        End If
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()
        If TableCode > 0 Then L_Data()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If Not Code_User_Notes.Check_Validate Then Exit Sub
        If Not Matn_C_Notes.Check_Validate(Label_Matn.Text) Then Exit Sub
        If S_Data() Then Me.DialogResult = DialogResult.Yes
    End Sub

    Sub L_Data()
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        Try
            With xCls_Object
                Code_User_Notes.Value = .Code_User_Notes.Value_NotNull
                Date_C_Notes.Value = .Date_C_Notes.Value
                Z_Time1.L_Data(.Time_C_Notes.Value)
                Security_C_Notes.Value = .Security_C_Notes.Value
                Fori_C_Notes.Value = .Fori_C_Notes.Value
                Matn_C_Notes.Value = .Matn_C_Notes.Value
            End With
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        Dim Code As Long = If(TableCode > 0, TableCode, E_Data_Max(Me, xCls_Object))
        ' A note that is edited keeps its sign-off state (BGS); a new one has none.
        Dim BGS As Object = If(TableCode > 0, xCls_Object.BGS.Value_NotNull, 0)
        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim P As New RALVELIN_ParametrCollection
        P.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        With xCls_Object
            .Code_C_Notes.Set_Param(P, Code)
            .Date_C_Notes.Set_Param(P, Date_C_Notes.Value)
            .Time_C_Notes.Set_Param(P, Z_Time1.S_Data(Date_C_Notes.Value))
            .Security_C_Notes.Set_Param(P, Math.Max(0, Security_C_Notes.SelectedIndex))
            .Fori_C_Notes.Set_Param(P, Math.Max(0, Fori_C_Notes.SelectedIndex))
            .Matn_C_Notes.Set_Param(P, Matn_C_Notes.Value)
            .Code_User_Notes.Set_Param(P, Code_User_Notes.Value)
            .is_Read.Set_Param(P, 0)
            .BGS.Set_Param(P, BGS)
            .Status.Set_Param(P, 1)
        End With
        Z_User_Combo1.S_Data(P, "@Code_User", False)
        If Not E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params, True) Then Return False
        If TableCode = 0 Then Event_Save(Me, Event_Class.Event_Type.ET_Note, Code)
        MdiMainForm_Events.Main_RENMENO_Note(False)
        Return True
    End Function
End Class
