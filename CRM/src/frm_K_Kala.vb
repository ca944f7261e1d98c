' Creates or edits one K_Kala record through a Cls_K_Kala object that supplies the caption, the
' SQL and the parameter mapping. The constructor stores the record key. On load, a positive key
' fills the controls through L_Data; otherwise the code box is prefilled from MDL_MVC.E_Data_Max.
' Saving validates three required controls, then S_Data turns the control values into parameters
' and runs the object's save SQL. The same TableCode drives loading, the save SQL choice and
' @STID.
Imports CRM.Z_MVC.MVC_Classes
Public Class frm_K_Kala
    ''' <summary>
    ''' Zero, the default, means a new record; a positive value is the key of the row to load and
    ''' overwrite.
    ''' </summary>
    Private TableCode As Int64
    Private xCls_Object As New CRM.Z_MVC.Cls_K_Kala
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Sub New(Optional ByVal TableCode As Int64 = 0)
        Me.TableCode = TableCode
        ' Required for Windows Form Designer support
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Z_User_Combo1.z_Load()

        ' Zero and negative keys both take the new-record branch.
        If TableCode > 0 Then
            L_Data()
        Else

            Code_K_Kala.Text = MDL_MVC.E_Data_Max(Me, xCls_Object)
        End If
    End Sub

    Private Sub txtFame_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SN_K_Kala.Z_Keylost
        CmdSave.Focus()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks stop at the first failing control, so S_Data runs only when code, name and unit
        ' all pass.
        If Code_K_Kala.Check_Validate() = False Then
            Exit Sub
        End If
        If Name_K_Kala.Check_Validate() = False Then
            Exit Sub
        End If
        If Code_SL_Vahed.Check_Validate() = False Then
            Exit Sub
        End If
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub
    Public Sub L_Data()
        ' If the select fails, the controls keep their defaults and Save keeps its visibility.
        If MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode) = False Then
            Exit Sub
        End If
        Try
            ' The user combo judges the row's branch and level, and its answer shows or hides
            ' Save.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)

            Code_K_Kala.Value = xCls_Object.Code_K_Kala.Value
            Name_K_Kala.Value = xCls_Object.Name_K_Kala.Value
            SN_K_Kala.Value = xCls_Object.SN_K_Kala.Value
            Matn_K_Kala.Value = xCls_Object.Matn_K_Kala.Value
            Code_SL_Vahed.Value = xCls_Object.Code_SL_Vahed.Value


            Price_K_Kala_1.Value = xCls_Object.Price_K_Kala_1.Value
            Price_K_Kala_2.Value = xCls_Object.Price_K_Kala_2.Value
            Price_K_Kala_3.Value = xCls_Object.Price_K_Kala_3.Value

        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean

        Dim SQL = xCls_Object.Data_Save_SQL(TableCode)
        Dim Param As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        Param.Add("@STID", SqlDbType.Int, TableCode)

        xCls_Object.Code_K_Kala.Set_Param(Param, Code_K_Kala.Value)
        xCls_Object.Name_K_Kala.Set_Param(Param, Name_K_Kala.Value)
        xCls_Object.SN_K_Kala.Set_Param(Param, SN_K_Kala.Value)
        xCls_Object.Matn_K_Kala.Set_Param(Param, Matn_K_Kala.Value)
        xCls_Object.Code_SL_Vahed.Set_Param(Param, Code_SL_Vahed.Value)


        xCls_Object.Price_K_Kala_1.Set_Param(Param, Price_K_Kala_1.Value)
        xCls_Object.Price_K_Kala_2.Set_Param(Param, Price_K_Kala_2.Value)
        xCls_Object.Price_K_Kala_3.Set_Param(Param, Price_K_Kala_3.Value)

        ' Every save writes Status as 1.
        xCls_Object.Status.Set_Param(Param, 1)

        Z_User_Combo1.S_Data(Param, "@Code_User")


        ' On failure DialogResult is left unset, so the form stays open.
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, Param.Params, True) Then

            Return True
        Else

            Return False
        End If

    End Function

End Class
