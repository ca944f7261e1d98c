Public Class frm_E_Event_Paraf
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Disposing closes the dialog without a Yes result, so the caller's IS_Save keeps whatever
        ' value it passed in.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The form shows itself modally from inside the constructor, so New returns only after the
    ''' dialog closes. IS_Save is set to True only on a Yes result and is otherwise left unchanged.
    ''' </summary>
    Public Sub New(ByVal Meform As Form, ByVal ID_Event_G As Long, ByRef IS_Save As Boolean)
        MyBase.New()
        TableCode = ID_Event_G
        InitializeComponent()

        If Me.ShowDialog(Meform) = Windows.Forms.DialogResult.Yes Then
            IS_Save = True
        End If
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The user and the text are checked in that order; any failed check leaves the dialog
        ' open.
        If Z_Users.Check_Validate() = False Then Exit Sub
        If txtMatn.Check_Validate(Nothing) = False Then Exit Sub
        If S_Data() = True Then
            ' Setting DialogResult closes the modal dialog, which lets the constructor set
            ' IS_Save.
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub
    Private Sub Z_Users_Z_KeyLost(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Users.Z_KeyLost
        ' Moves input straight to the text once the user selector fires Z_KeyLost.
        txtMatn.Focus()
    End Sub
    Private Function S_Data() As Boolean
        Dim Str_Sql As String
        Str_Sql = xCls_Object.Data_Save_SQL(0L, Nothing)

        Dim PRM As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        ' Records a Paraf-type event with status 1, today's date, the current time and Fori 0.
        ' Unused links are passed as Nothing with True.
        xCls_Object.Noe_C_Event.Set_Param(PRM, Event_Class.Event_Type.ET_Paraf, False)
        xCls_Object.Status_C_Event.Set_Param(PRM, 1, False)
        xCls_Object.Date_C_Event.Set_Param(PRM, MdlsDate.MeDate, False)
        xCls_Object.Time_C_Event.Set_Param(PRM, Now, False)
        xCls_Object.Fori_C_Event.Set_Param(PRM, 0, False)
        xCls_Object.Matn_C_Event.Set_Param(PRM, txtMatn.Value, False)
        xCls_Object.Time_C_Recive.Set_Param(PRM, Nothing, True)
        xCls_Object.SysRecive.Set_Param(PRM, Nothing, True)
        xCls_Object.Code_User.Set_Param(PRM, Z_Users.Value, False)
        ' Ties the new record to the event code given to the constructor.
        xCls_Object.Code_C_Event_GH.Set_Param(PRM, TableCode, False)
        xCls_Object.Code_C_Andicator_Send.Set_Param(PRM, Nothing, True)
        xCls_Object.Code_C_Andicator_Recive.Set_Param(PRM, Nothing, True)
        xCls_Object.Code_Mail.Set_Param(PRM, Nothing, True)
        xCls_Object.ID_RCV.Set_Param(PRM, Nothing, True)
        xCls_Object.ID_Send.Set_Param(PRM, Nothing, True)
        xCls_Object.Code_C_Notes.Set_Param(PRM, Nothing, True)
        xCls_Object.Code_C_Paraf.Set_Param(PRM, Nothing, True)
        xCls_Object.Code_C_Tamas_Erja.Set_Param(PRM, Nothing, True)

        ' The Boolean result decides whether CmdSave closes the dialog.
        Return MdlsPoblic.E_Data.ExecuteNonquery(Me, Str_Sql, CommandType.Text, PRM.Params, True, 0L)
    End Function
    Private xCls_Object As New Cls_C_Event
    Public TableCode As Long
End Class
