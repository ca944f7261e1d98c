' Provides a dialog for creating or editing one SMS_Setting_Send row, which holds a named SMS
' template, its options and the form type it belongs to. Choosing an entry in CB_Form sets
' Noe_Form and reloads the placeholder list (xList_List) that the template editor and the preview
' both use. The dialog opens in edit mode when it is given a positive ID_SSS: L_Data fills the
' controls, and setting CB_Form.SelectedIndex runs the same selection handler. Saving validates
' the two text boxes and then runs S_Data, which writes an UPDATE or an INSERT.
Imports RALVELIN.Tools
Imports RALVELIN.SMS
Imports RALVELIN.Public
Imports RALVELIN.Data
Imports RALVELIN.Error

Public Class frm_S_SMS_Setting
    ''' <summary>
    ''' The row key: 0 means a new record, and a positive value means edit mode.
    ''' </summary>
    Dim ID_SSS As Long
    Dim Noe_Form As Z_MVC.MVC_Classes.Table_Type
    Dim xList_List() As Magic_SMS = Nothing
    Sub New(Optional ByVal ID_SSS As Long = 0)
        Me.ID_SSS = ID_SSS
        InitializeComponent()
        ' The item order matters, because the SelectedIndex handler and L_Data map each position
        ' to a fixed Noe_Form code.
        CB_Form.Items.Add("مخاطبین")
        CB_Form.Items.Add("نظرسنجی")
        CB_Form.Items.Add("قرار ملاقات")
        CB_Form.Items.Add("نوبت دهی")
        CB_Form.Items.Add("فاکتور فروش")
        CB_Form.Items.Add("فاکتور خدمات")
        CB_Form.Items.Add("دریافت نقد")
        CB_Form.Items.Add("پرداخت نقد")
        Z_User_Combo1.z_Load()
    End Sub
    Private Sub CB_Form_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Form.SelectedIndexChanged
        ' Maps the combo position to the stored code, for example index 3 to 173; L_Data reverses
        ' this same table.
        Select Case CB_Form.SelectedIndex
            Case 0
                Noe_Form = 100
            Case 1
                Noe_Form = 109
            Case 2
                Noe_Form = 108
            Case 3
                Noe_Form = 173
            Case 4
                Noe_Form = 140
            Case 5
                Noe_Form = 170
            Case 6
                Noe_Form = 150
            Case 7
                Noe_Form = 151
        End Select
        ' Placeholders are reloaded on every change, so they always match the selected form type.
        xList_List = MDL_SMS_Set_List(Noe_Form)
        Z_Magic_SMS1.Z_Magic_SMS_Load(txt_Matn, xList_List)
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ID_SSS > 0 Then
            L_Data()
        Else
            ' This assignment raises SelectedIndexChanged, which initializes Noe_Form and
            ' xList_List for a new record.
            CB_Form.SelectedIndex = 0
            CB_Send.SelectedIndex = 0
        End If
    End Sub
    Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        If txt_Matn.Check_Validate(Nothing) = False Then Exit Sub
        If txt_Name.Check_Validate(Nothing) = False Then Exit Sub
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Private Sub cmd_Pish_Click(sender As Object, e As EventArgs) Handles cmd_Pish.Click
        ' Previews the template by running the current text through the placeholder list and
        ' showing the result in an info box.
        E_Error.MDL_MsgBox(MdiMainForm.Z_SMS1.Replcae_SMS_Find(xList_List, txt_Matn.Text, -1, ""), RALVELIN_Error.Noe_Msgbox.Info, "", RALVELIN_Error.Noe_Button.OK)
    End Sub
    Private Sub cmd_ADD_Click(sender As Object, e As EventArgs)
        txt_Matn.Text &= " " & sender.Tag
        ' The caret moves to the end only if focusing succeeded, so the next insert follows the
        ' appended tag.
        If MouseKeybord.Focus_(txt_Matn) Then txt_Matn.SelectionStart = txt_Matn.Text.Length
    End Sub
    Private Sub lbl_MouseEnter(sender As Object, e As EventArgs)
        sender.BackColor = Color.Red
    End Sub
    Private Sub lbl_MouseLeave(sender As Object, e As EventArgs)
        sender.BackColor = Color.SlateGray
    End Sub
#Region "SQL"
    Sub L_Data()
        On Error GoTo L0
        Dim DT As New DataTable
        ' If the query returns no rows, the Rows(0) read raises an error, which the On Error
        ' handler reports through Error_Box.
        If E_Data.Open_Data(Me, DT, "Select * from SMS_Setting_Send Where ID_SSS=" & ID_SSS) = False Then Exit Sub
        With DT
            txt_Name.Text = .Rows(0)("Name_SS")
            txt_Matn.Text = .Rows(0)("Matn_SMS")
            CHB_SMS.Checked = .Rows(0)("IS_SMS")
            CHB_BGN.Checked = .Rows(0)("BGN")
            CB_Send.SelectedIndex = .Rows(0)("Noe_Send")
            ' Setting SelectedIndex here fires the change handler, which restores Noe_Form and
            ' loads the matching placeholders.
            Select Case .Rows(0)("Noe_Form")
                Case 100
                    CB_Form.SelectedIndex = 0
                Case 109
                    CB_Form.SelectedIndex = 1
                Case 108
                    CB_Form.SelectedIndex = 2
                Case 173
                    CB_Form.SelectedIndex = 3
                Case 140
                    CB_Form.SelectedIndex = 4
                Case 170
                    CB_Form.SelectedIndex = 5
                Case 150
                    CB_Form.SelectedIndex = 6
                Case 151
                    CB_Form.SelectedIndex = 7
            End Select
            Z_User_Combo1.L_Data(.Rows(0)("Code_Shobe"), .Rows(0)("Level_U"))
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        Dim Sql As String = Nothing
        Select Case ID_SSS
            ' A positive ID updates the row. @STID holds the original key for the WHERE clause,
            ' while @ID_SSS is written back as the same value.
            Case Is > 0
                Sql = "UPDATE SMS_Setting_Send SET ID_SSS = @ID_SSS ,Noe_Form = @Noe_Form ,Name_SS = @Name_SS ,IS_SMS = @IS_SMS ,Noe_Send=@Noe_Send,Matn_SMS = @Matn_SMS ,Code_Shobe = @Code_Shobe ,BGN = @BGN ,Code_User = @Code_User ,Date_Update = Getdate() ,Save_Setting = @Save_Setting ,Level_U = @Level_U " & _
                    " WHERE ID_SSS = @STID "
            Case = 0
                Sql = "INSERT INTO SMS_Setting_Send("
                Sql &= "ID_SSS ,Noe_Form ,Name_SS ,IS_SMS ,Noe_Send,Matn_SMS ,Code_Shobe ,BGN ,Code_User ,Date_Update ,Save_Setting ,Level_U "
                Sql &= ") Values ("
                Sql &= "@ID_SSS ,@Noe_Form ,@Name_SS ,@IS_SMS ,@Noe_Send ,@Matn_SMS ,@Code_Shobe ,@BGN ,@Code_User ,GetDate() ,@Save_Setting ,@Level_U "
                Sql &= ")"
        End Select
        Dim PR As New Databank.RALVELIN_ParametrCollection
        Dim xID_SSS As Long = ID_SSS
        ' For a new record the key comes from E_Data.Max_Data on the ID_SSS column, passing 1.
        If ID_SSS = 0 Then xID_SSS = E_Data.Max_Data(Me, "SMS_Setting_Send", "ID_SSS", 1)
        PR.Add("@STID", SqlDbType.Int, ID_SSS, False, 0)
        PR.Add("@ID_SSS", SqlDbType.Int, xID_SSS, False, 0)
        PR.Add("@Noe_Form", SqlDbType.TinyInt, Noe_Form, False, 0)
        PR.Add("@Name_SS", SqlDbType.VarChar, txt_Name.Text, False, 0)
        PR.Add("@Matn_SMS", SqlDbType.VarChar, txt_Matn.Text, False, 0)
        ' The Boolean checkbox states are passed as TinyInt parameters.
        PR.Add("@IS_SMS", SqlDbType.TinyInt, CHB_SMS.Checked, False, 0)
        PR.Add("@Noe_Send", SqlDbType.TinyInt, CB_Send.SelectedIndex, False, 0)
        PR.Add("@BGN", SqlDbType.TinyInt, CHB_BGN.Checked, False, 0)
        ' The user combo adds its own values to PR under the given @Code_User name before the
        ' statement runs.
        Z_User_Combo1.S_Data(PR, "@Code_User", False)
        Return E_Data.ExecuteNonquery(Me, Sql, CommandType.Text, PR.Params, True, 0)
    End Function
#End Region
End Class
