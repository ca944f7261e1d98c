' A dialog for creating or editing one campaign record through xCls_Object. When TableCode is
' zero, loading pre-fills the code from E_Data_Max; when it is positive, L_Data reads the record
' and copies its fields into the controls. Saving runs four validations, then S_Data builds
' parameters from the controls and executes the SQL from Data_Save_SQL. Success sets DialogResult
' to Yes.
Imports RALVELIN.Data.Databank

Imports CRM.Z_MVC
Imports RALVELIN.EMVC
Public Class frm_C_Campaign
    Private TableCode As Long
    Private xCls_Object As New Cls_Campaign

#Region "Public"

#Region "Sub New"
    Public Sub New(Optional ByVal TableCode As Long = 0)

        ' Stored before the form loads, because Frm_Load reads it to choose between loading and
        ' numbering a new record.
        Me.TableCode = TableCode

        ' This call is required by the designer.
        InitializeComponent()

        Me.Text = xCls_Object.Z_Caption
        Date_Campaign.Reset()

    End Sub
#End Region

#Region "cmd"

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Disposing without setting DialogResult means the caller never sees Yes from this path.
        Me.Dispose()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Validation stops at the first control that fails, in this order, and nothing is saved.
        If Not Code_Campaign.Check_Validate(Nothing) Then Exit Sub
        If Not Name_Campaign.Check_Validate(Nothing) Then Exit Sub
        If Not Code_SL_Ejra.Check_Validate Then Exit Sub
        If Not Code_User_Eghdam.Check_Validate Then Exit Sub

        ' The form stays open when the save fails.
        If S_Data() = True Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

#End Region

#Region "MSG"
#End Region
#End Region

#Region "Friend"
#End Region


#Region "Private"

#Region "Form"
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loaded before L_Data, which calls Z_User_Combo1.L_Data.
        Z_User_Combo1.z_Load()
        If TableCode > 0 Then
            L_Data()
        Else
            Code_Campaign.Value = E_Data_Max(Me, xCls_Object)
        End If
    End Sub

    Private Sub Date_Campaign_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Campaign.Z_KeyLost
        Code_SL_Ejra.Focus()
    End Sub
#End Region

    Public Sub L_Data()
        ' If the select fails, the controls keep their defaults.
        If E_Data_Select(Me, xCls_Object, TableCode) = False Then Exit Sub
        Try

            ' Save is shown only when Z_User_Combo1 accepts the record's Code_Shobe and Level_U
            ' values.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)
            Code_Campaign.Value = xCls_Object.Code_Campaign.Value
            Name_Campaign.Value = xCls_Object.Name_Campaign.Value
            Date_Campaign.Value = xCls_Object.Date_Campaign.Value
            Hadaf_Campaign.Value = xCls_Object.Hadaf_Campaign.Value
            Matn_Campaign.Value = xCls_Object.Matn_Campaign.Value
            Code_SL_Ejra.Value = xCls_Object.Code_SL_Ejra.Value
            Code_User_Eghdam.Value = xCls_Object.Code_User_Eghdam.Value
            List_Hadaf.Value = xCls_Object.List_Hadaf.Value
            Bodje_Campaign.Value = xCls_Object.Bodje_Campaign.Value
            Hazine_Campaign.Value = xCls_Object.Hazine_Campaign.Value
            Darsad_Takhfif.Value = xCls_Object.Darsad_Takhfif.Value
            '====================================================================
        Catch ex As Exception
            Call E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean

        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim xParam As New RALVELIN_ParametrCollection

        xParam.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_Campaign.Set_Param(xParam, Code_Campaign.Value, False)
        xCls_Object.Name_Campaign.Set_Param(xParam, Name_Campaign.Value, False)
        xCls_Object.Date_Campaign.Set_Param(xParam, Date_Campaign.Value, False)
        xCls_Object.Hadaf_Campaign.Set_Param(xParam, Hadaf_Campaign.Value, False)
        xCls_Object.Matn_Campaign.Set_Param(xParam, Matn_Campaign.Value, False)
        xCls_Object.Code_SL_Ejra.Set_Param(xParam, Code_SL_Ejra.Value, False)
        xCls_Object.Code_User_Eghdam.Set_Param(xParam, Code_User_Eghdam.Value, False)
        xCls_Object.List_Hadaf.Set_Param(xParam, List_Hadaf.Value, False)
        xCls_Object.Bodje_Campaign.Set_Param(xParam, Bodje_Campaign.Value, False)
        xCls_Object.Hazine_Campaign.Set_Param(xParam, Hazine_Campaign.Value, False)
        xCls_Object.Darsad_Takhfif.Set_Param(xParam, Darsad_Takhfif.Value, False)
        ' Status is always saved as 1, whatever the record held.
        xCls_Object.Status.Set_Param(xParam, 1, False)
        ' Z_User_Combo1 adds its own @Code_User parameter.
        Z_User_Combo1.S_Data(xParam, "@Code_User", False)
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, xParam.Params, True, 0) = True Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

End Class
