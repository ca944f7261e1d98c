''' <summary>
''' The parts a code-and-name box is made of, right to left: caption, code box, the "..." button and
''' the name (read only). Z_SH, Z_Select and Z_ACC lay them out in their UserControl.
''' </summary>
Friend Class Lookup_Parts
    Public ReadOnly lbl_Caption As New Label
    Public ReadOnly txt_Code As New System.Windows.Forms.TextBox
    Public ReadOnly cmd_Select As New Button
    Public ReadOnly txt_Name As New System.Windows.Forms.TextBox

    Public Sub New(ByVal Owner As UserControl, ByVal Code_Width As Integer, ByVal Has_Button As Boolean)
        Owner.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        txt_Name.Dock = DockStyle.Fill
        txt_Name.ReadOnly = True
        txt_Name.TabStop = False
        cmd_Select.Dock = DockStyle.Right
        cmd_Select.Width = 30
        cmd_Select.Text = "..."
        cmd_Select.TabStop = False
        cmd_Select.Visible = Has_Button
        txt_Code.Dock = DockStyle.Right
        txt_Code.Width = Code_Width
        txt_Code.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbl_Caption.Dock = DockStyle.Right
        lbl_Caption.AutoSize = True
        lbl_Caption.TextAlign = ContentAlignment.MiddleRight
        ' Docking runs from the last control added, so the caption takes the right edge first.
        Owner.Controls.Add(txt_Name)
        Owner.Controls.Add(cmd_Select)
        Owner.Controls.Add(txt_Code)
        Owner.Controls.Add(lbl_Caption)
    End Sub
End Class

''' <summary>
''' List of rows to choose one from (code in the first column). Enter or a double click takes the
''' current row; the dialog then holds its first column in Code.
''' </summary>
Friend Class Zd_Select
    Inherits System.Windows.Forms.Form

    Private ReadOnly DGW As New DataGridView
    Public Code As Object

    Public Sub New(ByVal Caption As String, ByVal Dt As DataTable)
        Me.Text = Caption
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(500, 400)
        DGW.Dock = DockStyle.Fill
        DGW.ReadOnly = True
        DGW.AllowUserToAddRows = False
        DGW.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGW.MultiSelect = False
        DGW.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DGW.DataSource = Dt
        Me.Controls.Add(DGW)
        AddHandler DGW.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Take_Row()
        AddHandler DGW.KeyDown, Sub(s, e)
                                    If e.KeyCode = Keys.Enter Then e.Handled = True : Take_Row()
                                    If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
                                End Sub
    End Sub

    Private Sub Take_Row()
        If DGW.CurrentRow Is Nothing Then Return
        Code = DGW.CurrentRow.Cells(0).Value
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>Shows the rows of SQL and gives the chosen row's code, Nothing when none is chosen.</summary>
    Public Shared Function Select_Code(ByVal Sender As Control, ByVal Caption As String, ByVal SQL As String, ByVal Params As RALVELIN.Data.Databank.RALVELIN_ParametrCollection) As Object
        Dim Dt As DataTable = Open_Table(Sender, SQL, Params)
        If Dt Is Nothing Then Return Nothing
        Using xFrm As New Zd_Select(Caption, Dt)
            If xFrm.ShowDialog(Sender.FindForm) = DialogResult.OK Then Return xFrm.Code
        End Using
        Return Nothing
    End Function
End Class
