' Edits one record that links a text and either a staff user or a contact, depending on the flag
' given to the constructor. The constructor gives the shared record object its table name and sets
' up the lookup control for users or contacts. Load reads the existing row only when the code is
' positive. Save first checks the lookup, then sends a parameterised SQL command built from the
' same record object.
Imports RALVELIN
Imports RALVELIN.Public
Imports RALVELIN.Tools
Imports RALVELIN.Data.Databank
Public Class frm_AN_Copy_Dtl : Inherits RALVELIN.Tools.Form

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Closes the dialog without setting DialogResult.
        Me.Dispose()
    End Sub


    Dim TableCode As Long
    Dim IS_User As Boolean
    ''' <summary>
    ''' The load and save methods both use this object for field values, parameters and SQL.
    ''' </summary>
    Dim xCls_Object As New Cls_C_Andicator_Copy
    Public Sub New(ByVal TMP_Ronevesht As String, ByVal IS_User As Boolean, ByVal TableCode As Long)

        xCls_Object.Z_Name_Table = TMP_Ronevesht
        Me.TableCode = TableCode
        Me.IS_User = IS_User
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Select Case IS_User
            Case False
                Z_Users.Caption = "مخاطبین :"
                Z_Users.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Select_Contacts
            Case True
                Z_Users.Caption = "پرسنل :"
                Z_Users.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Select_User
                ' Staff are looked up among the users (the designer names the contacts' table).
                Z_Users.Name_Table = "User_Setting" : Z_Users.Name_Code = "Code_User" : Z_Users.Name_Name = "Name_User"
        End Select
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            Call L_Data()
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_Users.Check_Validate = False Then
            Exit Sub
        End If

        ' DialogResult becomes Yes only when the save succeeds; on failure the dialog stays open.
        If S_Data() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Sub L_Data()
        ' On failure the controls keep their designer defaults.
        If MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode, , , ) = False Then Exit Sub
        txtAdd.Value = xCls_Object.Matn_C_Andicator_Copy.Value

        ' Reads the same field that the constructor chose for the lookup control.
        Select Case IS_User
            Case True
                Z_Users.Value = xCls_Object.Code_User.Value
            Case False
                Z_Users.Value = xCls_Object.Code_Contacts.Value
        End Select
    End Sub

    Private Function S_Data() As Boolean
        Dim sSQL As String = xCls_Object.Data_Save_SQL(TableCode)
        Dim Prm As New RALVELIN_ParametrCollection

        Prm.Add("@STID", SqlDbType.Int, TableCode)

        xCls_Object.Matn_C_Andicator_Copy.Set_Param(Prm, txtAdd.Value)

        ' These two codes are always added without a value from the form.
        xCls_Object.Code_C_Andicator_Recive.Set_Param(Prm, , True)
        xCls_Object.Code_C_Andicator_Send.Set_Param(Prm, , True)


        ' Only one of the user or contact columns gets the lookup value. The other is added
        ' without a value.
        Select Case IS_User
            Case True
                xCls_Object.Code_User.Set_Param(Prm, Z_Users.Value)
                xCls_Object.Code_Contacts.Set_Param(Prm, , True)
            Case False
                xCls_Object.Code_User.Set_Param(Prm, , True)
                xCls_Object.Code_Contacts.Set_Param(Prm, Z_Users.Value)
        End Select

        Return E_Data.ExecuteNonquery(Me, sSQL, CommandType.Text, Prm.Params)
    End Function

End Class
