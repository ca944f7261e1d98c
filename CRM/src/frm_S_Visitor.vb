' A Windows form for creating or editing one visitor record backed by a Cls_Visitor object. The
' constructor takes a record id. On load, a positive id copies the stored row into the controls
' through L_Data, while zero fills the visitor code with the value from E_Data_Max. Saving
' validates three fields, then S_Data builds parameters from the controls through the same
' xCls_Object field descriptors and runs the SQL that Data_Save_SQL returns for that id. A
' successful save sets DialogResult to Yes.
Imports RALVELIN.Tools
Imports CRM.Z_MVC
Imports RALVELIN.Data
Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC
Public Class frm_S_Visitor
    Private TableCode As Long
    Private xCls_Object As New Cls_Visitor
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Public Sub New(Optional TableCode As Long = 0)

        ' This call is required by the designer.
        Me.TableCode = TableCode
        InitializeComponent()
        ' The caption comes from the Cls_Visitor instance rather than from the designer.
        Me.Text = xCls_Object.Z_Caption
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Z_User_Combo1.z_Load()
        ' Example: New(15) loads record 15 for editing, while New() leaves TableCode at 0 and
        ' proposes a fresh code.
        If TableCode > 0 Then     'Edit
            L_Data()
        Else        'New
            Me.Code_Visitor.Text = CStr(E_Data_Max(Me, xCls_Object))
        End If
    End Sub
    ''' <summary>
    ''' When the key-lost event fires on Fame_Visitor, focus moves to Code_SL_Noe.
    ''' </summary>
    Private Sub txtFame_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Fame_Visitor.Z_Keylost
        Code_SL_Noe.Focus()
    End Sub
    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' Checks stop at the first control that fails. If S_Data returns False, DialogResult is
        ' left unchanged.
        If Me.Code_Visitor.Check_Validate() = False Then Exit Sub
        If Me.Fame_Visitor.Check_Validate() = False Then Exit Sub
        If Me.Code_SL_Noe.Check_Validate() = False Then Exit Sub
        If S_Data() = True Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    Sub L_Data()
        ' If the select returns False, nothing is copied and the controls keep their current
        ' values.
        If E_Data_Select(Me, xCls_Object, TableCode, Nothing, False, Nothing) = False Then Exit Sub
        Try

            ' The save button stays visible only when the user combo's L_Data returns True for the
            ' record's Code_Shobe and Level_U.
            Me.CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)
            Me.Code_Visitor.Value = xCls_Object.Code_Visitor.Value
            Me.Name_Visitor.Value = xCls_Object.Name_Visitor.Value
            Me.Fame_Visitor.Value = xCls_Object.Fame_Visitor.Value
            Me.Mobile_Visitor.Value = xCls_Object.Mobile_Visitor.Value
            Me.Tel1_Visitor.Value = xCls_Object.Tel1_Visitor.Value
            Me.Tel2_Visitor.Value = xCls_Object.Tel2_Visitor.Value
            Me.Fax_Visitor.Value = xCls_Object.Fax_Visitor.Value
            Me.Code_SL_Noe.Value = xCls_Object.Code_SL_Noe.Value
            Me.Matn_Visitor.Value = xCls_Object.Matn_Visitor.Value
            ' Address fields are copied only when the stored address converts to a number above
            ' zero, so an empty or zero address leaves Z_ADD1 as it is.
            If Val(MdlsPoblic.E_Public.Null_Load(xCls_Object.ADD_Visitor.Value)) > 0 Then
                Me.Z_ADD1.Value = xCls_Object.ADD_Visitor.Value
                Me.Z_ADD1.ADD_Desc = xCls_Object.ADD_Dtl_Visitor.Value
                Me.Z_ADD1.ADD_Pelak = xCls_Object.ADD_Pelak_Visitor.Value
                Me.Z_ADD1.ADD_Vahed = xCls_Object.ADD_Vahed_Visitor.Value
                Me.Z_ADD1.L_Data(xCls_Object.Location_Visitor.Value)
            End If
        Catch ex As Exception                                               'Error Handling
            MdlsPoblic.E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)      'Error Handling
        End Try
    End Sub
    Private Function S_Data() As Boolean
        ' The SQL text depends on TableCode, so this one method serves both new and existing
        ' records.
        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode)
        Dim Param As New RALVELIN_ParametrCollection
        Param.Add("@STID", SqlDbType.Int, TableCode)
        xCls_Object.Code_Visitor.Set_Param(Param, Me.Code_Visitor.Value)
        xCls_Object.Name_Visitor.Set_Param(Param, Me.Name_Visitor.Value)
        xCls_Object.Fame_Visitor.Set_Param(Param, Me.Fame_Visitor.Value)
        xCls_Object.Mobile_Visitor.Set_Param(Param, Me.Mobile_Visitor.Value)
        xCls_Object.Tel1_Visitor.Set_Param(Param, Me.Tel1_Visitor.Value)
        xCls_Object.Tel2_Visitor.Set_Param(Param, Me.Tel2_Visitor.Value)
        xCls_Object.Fax_Visitor.Set_Param(Param, Me.Fax_Visitor.Value)
        xCls_Object.Code_SL_Noe.Set_Param(Param, Me.Code_SL_Noe.Value)
        xCls_Object.Matn_Visitor.Set_Param(Param, Me.Matn_Visitor.Value)

        xCls_Object.ADD_Visitor.Set_Param(Param, Me.Z_ADD1.Value)
        xCls_Object.ADD_Dtl_Visitor.Set_Param(Param, Me.Z_ADD1.ADD_Desc)
        xCls_Object.ADD_Pelak_Visitor.Set_Param(Param, Me.Z_ADD1.ADD_Pelak)
        xCls_Object.ADD_Vahed_Visitor.Set_Param(Param, Me.Z_ADD1.ADD_Vahed)
        Z_ADD1.Save_Location(Param, "@Location_Visitor")

        ' Status is always saved as 1.
        xCls_Object.Status.Set_Param(Param, 1)
        ' The user combo adds its own value under @Code_User.
        Z_User_Combo1.S_Data(Param, "@Code_User", False)
        If MdlsPoblic.E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, Param.Params, True) = True Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
