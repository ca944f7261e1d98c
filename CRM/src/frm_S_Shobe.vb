' A Windows form that edits one branch record. A TableCode above zero loads that row into the
' controls through L_Data; otherwise the Load handler fills the code box from E_Data_Max. On save,
' a few required controls are validated in turn. S_Data then copies each control into a parameter
' collection through the matching Cls_Shobe field and runs the SQL that Data_Save_SQL builds for
' the same TableCode. The shared xCls_Object both receives the selected values and defines the
' save parameters.
Imports RALVELIN.Data.Databank
Imports CRM.Z_MVC
Imports RALVELIN.EMVC
Imports CRM.Z_MVC.MVC_Classes

Public Class frm_S_Shobe
#Region "ProjectVariable"
    Private TableCode As Long
    Private xCls_Object As New Cls_Shobe

    Sub New(Optional TableCode As Long = 0)

        ' This call is required by the designer.
        Me.TableCode = TableCode
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = xCls_Object.Z_Caption
        ' Starts the type list on its first entry, so a new record has a value there.
        Noe_Shobe.SelectedIndex = 0

    End Sub
#End Region

#Region "Form"
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        MyBase.Dispose()
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The combo is loaded first because L_Data calls Z_User_Combo1.L_Data on it.
        Z_User_Combo1.z_Load()
        If TableCode > 0 Then
            L_Data()
        Else
            Code_Shobe.Text = E_Data_Max(Me, xCls_Object)
        End If

    End Sub
    ''' <summary>
    ''' Leaving Noe_Shobe moves focus to Name_Rais.
    ''' </summary>
    Private Sub txtFame_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Noe_Shobe.Z_Keylost
        Name_Rais.Focus()
    End Sub
    ' bara save ya update
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Stops at the first control that fails, in this order. Name, phone and the other boxes
        ' are not checked here.
        If Code_Shobe.Check_Validate() = False Then Exit Sub
        If Name_Rais.Check_Validate() = False Then Exit Sub
        If Code_SL_City.Check_Validate = False Then Exit Sub
        If Z_ADD1.Check_Validate = False Then Exit Sub



        ' Yes is set only when the execute reports success; otherwise the form stays open.
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub
    Public Sub L_Data()

        ' If the select fails, the controls keep their defaults and CmdSave keeps its visibility.
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub

        Try
            ' Save stays visible only if the user combo allows this record's code and level.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)

            Code_Shobe.Value = xCls_Object.Code_Shobe.Value
            Name_Shobe.Value = xCls_Object.Name_Shobe.Value

            Noe_Shobe.Value = xCls_Object.Noe_Shobe.Value
            Name_Rais.Value = xCls_Object.Name_Rais.Value
            Mobile_Shobe.Value = xCls_Object.Mobile_Shobe.Value
            Tel1_Shobe.Value = xCls_Object.Tel1_Shobe.Value
            Tel2_Shobe.Value = xCls_Object.Tel2_Shobe.Value
            Fax_Shobe.Value = xCls_Object.Fax_Shobe.Value


            Code_SL_City.Value = xCls_Object.Code_SL_City.Value

            Matn_Shobe.Value = xCls_Object.Matn_Shobe.Value


            Code_Meli.Value = xCls_Object.Code_Meli.Value
            Code_Posti.Value = xCls_Object.Code_Posti.Value
            Code_Ehgtasadi.Value = xCls_Object.Code_Eghtesadi.Value

            Z_Pic1.Z_Load_Byte(xCls_Object.Logo_Shobe.Value)

            ' Address parts load only when ADD_Shobe, after Null_Load, is numerically above zero.
            ' For example, null or "0" leaves Z_ADD1 untouched.
            If Val(E_Public.Null_Load(xCls_Object.ADD_Shobe.Value)) > 0 Then
                Z_ADD1.Value = xCls_Object.ADD_Shobe.Value
                Z_ADD1.ADD_Desc = xCls_Object.ADD_Dtl_Shobe.Value
                Z_ADD1.ADD_Pelak = xCls_Object.ADD_Pelak_Shobe.Value
                Z_ADD1.ADD_Vahed = xCls_Object.ADD_Vahed_Shobe.Value

                Z_ADD1.L_Data(xCls_Object.Location_Shobe.Value)
            End If
        Catch ex As Exception
            ' An exception stops filling partway, so fields set before it keep their loaded
            ' values.
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try


    End Sub
    Private Function S_Data() As Boolean

        Dim SQL_Text As String = xCls_Object.Data_Save_SQL(TableCode)

        Dim Params As New RALVELIN_ParametrCollection
        ' For a new record this is 0, matching the SQL chosen for TableCode 0.
        Params.Add("@STID", SqlDbType.Int, TableCode)
        xCls_Object.Code_Shobe.Set_Param(Params, Code_Shobe.Value)
        xCls_Object.Name_Shobe.Set_Param(Params, Name_Shobe.Value)
        xCls_Object.Noe_Shobe.Set_Param(Params, Noe_Shobe.Value)
        xCls_Object.Name_Rais.Set_Param(Params, Name_Rais.Value)
        xCls_Object.Mobile_Shobe.Set_Param(Params, Mobile_Shobe.Value)
        xCls_Object.Tel1_Shobe.Set_Param(Params, Tel1_Shobe.Value)
        xCls_Object.Tel2_Shobe.Set_Param(Params, Tel2_Shobe.Value)
        xCls_Object.Fax_Shobe.Set_Param(Params, Fax_Shobe.Value)
        xCls_Object.Code_SL_City.Set_Param(Params, Code_SL_City.Value)
        xCls_Object.Matn_Shobe.Set_Param(Params, Matn_Shobe.Value)
        xCls_Object.ADD_Shobe.Set_Param(Params, Z_ADD1.Value)
        xCls_Object.ADD_Dtl_Shobe.Set_Param(Params, Z_ADD1.ADD_Desc)
        xCls_Object.ADD_Pelak_Shobe.Set_Param(Params, Z_ADD1.ADD_Pelak)
        xCls_Object.ADD_Vahed_Shobe.Set_Param(Params, Z_ADD1.ADD_Vahed)
        ' Z_ADD1 adds the location itself under this name, not through a Cls_Shobe field.
        Z_ADD1.Save_Location(Params, "@Location_Shobe")
        xCls_Object.Code_Meli.Set_Param(Params, Code_Meli.Value)
        xCls_Object.Code_Posti.Set_Param(Params, Code_Posti.Value)
        xCls_Object.Code_Eghtesadi.Set_Param(Params, Code_Ehgtasadi.Value)
        xCls_Object.Logo_Shobe.Set_Param(Params, Z_Pic1.Z_Save_Byte(), True)


        ' Every save writes status 1, whether inserting or updating.
        xCls_Object.Status.Set_Param(Params, 1)

        Z_User_Combo1.S_Data(Params, "@Code_User", True)

        If E_Data.ExecuteNonquery(Me, SQL_Text, CommandType.Text, Params.Params) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region



End Class
