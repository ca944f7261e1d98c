' Edits one row of KH_T_Vizitor. On load, a positive TableCode reads that row; otherwise a new
' code is taken from Max_Data. Saving checks the inputs, then S_Data builds an UPDATE when L_data
' found the row, or an INSERT otherwise. The two radio buttons choose whether Z_Users or Z_SH1 is
' filled in. A successful save sets DialogResult to Yes.
Option Strict Off
Option Explicit On

Imports RALVELIN.Data

Public Class frm_KH_T_Vizitor
  ''' <summary>
  ''' The caller sets this before the form loads. A value above zero loads that row and is also the
  ''' key in the UPDATE's WHERE clause.
  ''' </summary>
  Public TableCode As Long
  Public TableName As String

  ''' <summary>
  ''' Only L_data sets this, and only after a row is found, so a missing row still leads to an
  ''' INSERT.
  ''' </summary>
  Dim EditMode As Boolean = False


  Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    Exit Sub
  End Sub

  Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If TableCode > 0 Then
      L_data()
    Else
      txtCode.Text = RALVELIN_Data.Max_Data(Me, "KH_T_Vizitor", "Code_AV", 1)
    End If

    Exit Sub
  End Sub

  Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
    ' Assigning 1 to a Boolean gives True, so Case MDL_Modde matches when RadioButton1 is checked.
    Dim MDL_Modde As Boolean = 1
    If Val(txtCode.Text) < 1 Then
      RALVELIN_Error.EmptyError(txtCode, Label1.Text, "")
      Exit Sub
    End If
    If txtName.Text = "" Then
      RALVELIN_Error.EmptyError(txtName, Label2.Text, "")
      Exit Sub
    End If

    ' RadioButton1 unchecked requires Z_SH1; RadioButton1 checked requires Z_Users.
    Select Case RadioButton1.Checked

      Case False
        If Z_SH1.Text = "" Then
          RALVELIN_Error.EmptyError(Z_SH1, Z_SH1.Caption, "")

          Exit Sub
        End If
      Case MDL_Modde
        If Z_Users.Text = "" Then
          RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")

          Exit Sub
        End If
    End Select
    ' The Boolean returned by S_Data is not checked here; focus returns to txtCode either way.
    S_Data()

    txtCode.Focus()

    Exit Sub
  End Sub
  Sub L_data()
    On Error GoTo L0
    Dim DS As New DataSet
    Dim da As System.Data.SqlClient.SqlDataAdapter = Nothing

    If RALVELIN_Data.Open_Data(Me, DS, "Select * from KH_T_Vizitor Where Code_AV = " & TableCode, da, "DB") = False Then Exit Sub
    Dim DT As DataTable
    DT = DS.Tables("DB")
    If DT.Rows.Count = 0 Then Exit Sub
    EditMode = True
    txtCode.Text = DT.Rows(0).Item(0).ToString
    txtName.Text = DT.Rows(0).Item(1).ToString

    Z_Users.ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_User"))
    Z_SH1.ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_CRM"))
    ' A positive Z_Users.ID selects RadioButton1, and any other value selects RadioButton2. The
    ' CheckedChanged handler then disables the lookup that does not belong to the checked button.
    If Z_Users.ID > 0 Then
      RadioButton1.Checked = 1
    Else
      RadioButton2.Checked = 1

    End If
    DT = Nothing

    Exit Sub
L0:
    RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
  End Sub
  Private Function S_Data() As Boolean
    On Error GoTo L0
    Dim Sql As String = ""

    If EditMode Then
      Sql = " Update KH_T_Vizitor Set "
      Sql &= "Code_AV = " & Val(txtCode.Text)
      ' Single quotes are doubled so the name stays inside the SQL string literal.
      Sql &= ",Name_AV = " & "'" & txtName.Text.Trim.Replace("'", "''") & "'"
      Sql &= ",Code_User = " & RALVELIN_Public.Null_Save(Val(Z_Users.ID))
      Sql &= ",Code_CRM = " & RALVELIN_Public.Null_Save(Val(Z_SH1.ID))


      Sql &= ",BGN =  1"
      ' The WHERE clause uses TableCode rather than txtCode, so the code itself can be changed by
      ' an edit.
      Sql &= " Where Code_AV =" & TableCode
    Else
      Sql = "Insert into KH_T_Vizitor values(" & Val(txtCode.Text) & "," & _
             "'" & txtName.Text.Trim.Replace("'", "''") & "'," & RALVELIN_Public.Null_Save(Val(Z_Users.ID)) & "," & RALVELIN_Public.Null_Save(Val(Z_SH1.ID))

      Sql &= ",1)"


    End If
    ' When Sql_Command reports failure, the function returns False and DialogResult is left
    ' unchanged.
    If RALVELIN_Data.Sql_Command(Me, Sql, True, "", Nothing) = False Then Exit Function
    Me.DialogResult = Windows.Forms.DialogResult.Yes
    S_Data = True
    Exit Function
L0:
    RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
  End Function


  Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, RadioButton1.KeyPress, RadioButton2.KeyPress, Z_Users.Z_KeyLost, Z_SH1.Z_KeyLost, txtCode.KeyPress
    Select Case sender.Name
      Case txtCode.Name
        ' Keystrokes in txtCode go through MDL_Num_Adad before the Enter check below.
        RALVELIN_Public.MDL_Num_Adad(e, "")
    End Select

    ' Only Enter moves focus, in the order txtCode, txtName, RadioButton1, then the enabled lookup
    ' or the next radio button, and finally CmdSave.
    If e.KeyChar <> Chr(13) Then Exit Sub
    Select Case sender.Name
      Case txtCode.Name : txtName.Focus()
      Case txtName.Name : RadioButton1.Focus()
      Case RadioButton1.Name
        If Z_Users.Enabled = True Then
          Z_Users.Focus()
        Else
          RadioButton2.Focus()

        End If
      Case RadioButton2.Name
        If Z_SH1.Enabled = True Then
          Z_SH1.Focus()
        Else
          CmdSave.Focus()

        End If

      Case Z_Users.Name, Z_SH1.Name
        CmdSave.Focus()

    End Select
  End Sub
  Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus, txtCode.GotFocus

    Mdl_GotFocus(sender, True)
  End Sub
  Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus, txtCode.LostFocus

    Mdl_LostFocus(sender, True)
  End Sub
  ''' <summary>
  ''' Both radio buttons share this handler. The lookup for the unchecked choice is cleared, so its
  ''' ID goes to Null_Save as empty.
  ''' </summary>
  Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
    Dim MDL_Modde As Boolean = 1
    Select Case RadioButton1.Checked
      Case False
        Z_SH1.Enabled = True
        Z_Users.Enabled = False
        Z_Users.Clear()
      Case MDL_Modde
        Z_SH1.Enabled = False
        Z_Users.Enabled = True
        Z_SH1.Clear()
    End Select
  End Sub
End Class
