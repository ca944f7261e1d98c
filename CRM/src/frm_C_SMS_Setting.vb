' A settings form for SMS that keeps one row in CRM_SMS_Setting, holding two message templates and
' an on/off flag for each. On load, three template editors are first set up with the lists from
' MDL_SMS_Set_List, then L_data copies the stored row into the controls. Save runs S_Data, which
' writes the controls back with one UPDATE and closes the form with Yes. Columns are matched by
' each control's Name, so renaming a control changes which column is read or written.
Imports RALVELIN

Public Class frm_C_SMS_Setting

    Public TableCode As Long
    Public TableName As String
    Private EditMode As Boolean = False

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Z_Magic_SMS_G.Z_Magic_SMS_Load(SMS_Gharar, Mdls_SMS.MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Gharar))
        Z_Magic_SMS_J.Z_Magic_SMS_Load(SMS_Jalase, Mdls_SMS.MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Jalase))
        Z_Magic_SMS_JS.Z_Magic_SMS_Load(txt_Sorat, Mdls_SMS.MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Jalase_S))
        L_data()
    End Sub


    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If S_Data() Then DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        Dim Mytabel As DataTable
        Dim SQL As String = Nothing
        ' Reads the table, and if it has no rows, inserts a default row and reads again, so the
        ' code below can rely on row 0 existing. A failed read or insert exits and leaves the
        ' controls unfilled.
        Do While True
            If Not RALVELIN_Data.Open_Data(Me, DS, "Select * from CRM_SMS_Setting ", Nothing, "DB") Then Exit Sub
            Mytabel = DS.Tables("DB")
            If Mytabel.Rows.Count Then Exit Do
            If Not RALVELIN_Data.Sql_Command(Me, "Insert into CRM_SMS_Setting Values(1,0,'',0,'') ") Then Exit Sub
        Loop
        EditMode = True
        ' Each value is looked up using the control's own Name as the column name.
        SMS_Gharar.Text = Mytabel.Rows(0)(SMS_Gharar.Name)
        IS_SMS_Gharar.Checked = Mytabel.Rows(0)(IS_SMS_Gharar.Name)
        SMS_Jalase.Text = Mytabel.Rows(0)(SMS_Jalase.Name)
        IS_SMS_Jalase.Checked = Mytabel.Rows(0)(IS_SMS_Jalase.Name)
        Mytabel = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        SQL = " Update CRM_SMS_Setting Set "
        ' Single quotes are doubled so the template text cannot end the SQL string literal. The
        ' UPDATE has no WHERE clause, so it sets every row, which matches the single row that
        ' L_data keeps.
        SQL &= SMS_Gharar.Name & " = '" & SMS_Gharar.Text.Trim.Replace("'", "''") & "'"
        ' IIf turns the checkbox state into a number, for example a checked box gives
        ' "IS_SMS_Gharar = 1".
        SQL &= "," & IS_SMS_Gharar.Name & " = " & IIf(IS_SMS_Gharar.Checked, 1, 0)
        SQL &= "," & SMS_Jalase.Name & " = '" & SMS_Jalase.Text.Trim.Replace("'", "''") & "'"
        SQL &= "," & IS_SMS_Jalase.Name & " = " & IIf(IS_SMS_Jalase.Checked, 1, 0)
        ' If the command fails, the function returns its default False and the form stays open.
        If Not RALVELIN_Data.Sql_Command(Me, SQL) Then Exit Function
        DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

    ''' <summary>
    ''' Pressing Enter on a checkbox moves focus to its template text box. Enter in the text boxes
    ''' is ignored here.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SMS_Jalase.KeyPress, IS_SMS_Jalase.KeyPress, IS_SMS_Gharar.KeyPress, SMS_Gharar.KeyPress
        Dim Done_Name As String = sender.Name
        If e.KeyChar = Chr(Keys.Enter) Then
            Select Case sender.Name
                Case IS_SMS_Gharar.Name : SMS_Gharar.Focus()
                Case IS_SMS_Jalase.Name : SMS_Jalase.Focus()
            End Select
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Passes the template with its matching list to Replcae_SMS_Find and shows the result in a
        ' message box.
        RALVELIN_Error.MDL_MsgBox(MdiMainForm.Z_SMS1.Replcae_SMS_Find(Mdls_SMS.MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Gharar), SMS_Gharar.Text))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RALVELIN_Error.MDL_MsgBox(MdiMainForm.Z_SMS1.Replcae_SMS_Find(Mdls_SMS.MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Jalase), SMS_Jalase.Text))
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        RALVELIN_Error.MDL_MsgBox(MdiMainForm.Z_SMS1.Replcae_SMS_Find(Mdls_SMS.MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Jalase_S), txt_Sorat.Text))
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        ' Puts the caret after the last character only when Focus_ reports success.
        If MouseKeybord.Focus_(txt_Sorat) Then txt_Sorat.SelectionStart = txt_Sorat.Text.Length
    End Sub


End Class
