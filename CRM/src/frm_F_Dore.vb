' Edits one record of the Cls_F_Dore model. A positive TableCode passed to the constructor makes
' the load handler read that record and copy its fields into the controls; zero fills the code box
' from E_Data_Max instead. Saving validates three inputs, asks xCls_Object for the SQL text, binds
' the control values as parameters with @STID carrying TableCode, and signals success through
' DialogResult.Yes.
Imports System
Imports System.Data.SqlClient


Public Class frm_F_Dore
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub
    ''' <summary>
    ''' TableCode is stored before InitializeComponent. The caption can be read from xCls_Object
    ''' because its field initializer has already run.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0)
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = xCls_Object.Z_Caption
    End Sub

    Dim TableCode As Long
    Dim xCls_Object As New Z_MVC.Cls_F_Dore

#Region "Public Method"
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Z_User_Combo1.z_Load()

        ' Zero or a negative value is treated as a new record.
        If TableCode > 0 Then
            L_Data()
        Else
            Me.Code_Visitor.Text = E_Data_Max(Me, xCls_Object)
        End If
    End Sub
    Private Sub txtFame_Z_Keylost(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Fame_Visitor.Z_Keylost
        CmdSave.Focus()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' The checks stop at the first failing field, so later fields are not validated until
        ' earlier ones pass.
        If Code_Visitor.Check_Validate(Nothing) = False Then
            Exit Sub
        End If
        If Name_Visitor.Check_Validate(Nothing) = False Then
            Exit Sub
        End If
        If Fame_Visitor.Check_Validate(Nothing) = False Then
            Exit Sub
        End If

        Dim x As Boolean
        x = S_Data()
        If x = True Then Me.DialogResult = System.Windows.Forms.DialogResult.Yes

    End Sub
    Sub L_Data()
        If E_Data_Select(Me, xCls_Object, TableCode) = False Then
            Exit Sub
        End If

        Try
            ' The save button stays visible only when Z_User_Combo1.L_Data returns True for the
            ' record's Code_Shobe and Level_U values.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)


            Code_Visitor.Value = xCls_Object.Code_F_Dore.Value
            Name_Visitor.Value = xCls_Object.Name_F_Dore.Value
            Fame_Visitor.Value = xCls_Object.Name_F_DB.Value
            Darad_Maliat.Value = xCls_Object.Darad_Maliat.Value

        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try

    End Sub
    Private Function S_Data() As Boolean
        Dim Sql As String
        Sql = xCls_Object.Data_Save_SQL(TableCode, Nothing)

        Dim MyParams As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        MyParams.Add("@STID", SqlDbType.Int, TableCode, False, 0)

        xCls_Object.Code_F_Dore.Set_Param(MyParams, Code_Visitor.Value, False)
        xCls_Object.Name_F_Dore.Set_Param(MyParams, Name_Visitor.Value, False)
        xCls_Object.Name_F_DB.Set_Param(MyParams, Fame_Visitor.Value, False)

        xCls_Object.Darad_Maliat.Set_Param(MyParams, Darad_Maliat.Value, False)
        ' Status is always written as 1, whatever its stored value was.
        xCls_Object.Status.Set_Param(MyParams, 1, False)

        Z_User_Combo1.S_Data(MyParams, "@Code_User", False)

        ' A False result from ExecuteNonquery leaves DialogResult unchanged in CmdSave_Click.
        If E_Data.ExecuteNonquery(Me, Sql, CommandType.Text, MyParams.Params, True, 0) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region


End Class
