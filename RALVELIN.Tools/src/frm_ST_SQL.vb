''' <summary>
''' SQL console of the settings menu: runs the typed commands on the program's database (F5 or the
''' button), shows the rows a query returns or the number of rows a command changed, and writes
''' each run to the users' log.
''' </summary>
Public Class frm_ST_SQL
    Inherits Form

    Private ReadOnly txt_SQL As New System.Windows.Forms.TextBox
    Private ReadOnly DGW As New DataGridView
    Private ReadOnly lbl_Result As New Label
    Private WithEvents cmd_Run As New Button
    Private ReadOnly SPL As New SplitContainer
    Private ReadOnly Code_User As Long

    Public Sub New()
        Me.New(0)
    End Sub

    Public Sub New(ByVal Code_User As Long)
        Me.Code_User = Code_User
        Me.Text = "SQL"
        Me.Size = New Size(800, 600)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.KeyPreview = True
        SPL.Dock = DockStyle.Fill
        SPL.Orientation = Orientation.Horizontal
        txt_SQL.Multiline = True
        txt_SQL.ScrollBars = ScrollBars.Both
        txt_SQL.WordWrap = False
        txt_SQL.AcceptsTab = True
        txt_SQL.Dock = DockStyle.Fill
        txt_SQL.RightToLeft = System.Windows.Forms.RightToLeft.No
        txt_SQL.Font = New Font(FontFamily.GenericMonospace, 10)
        DGW.Dock = DockStyle.Fill
        DGW.ReadOnly = True
        DGW.AllowUserToAddRows = False
        lbl_Result.Dock = DockStyle.Bottom
        lbl_Result.AutoSize = True
        cmd_Run.Text = "اجرا (F5)"
        cmd_Run.Dock = DockStyle.Bottom
        SPL.Panel1.Controls.Add(txt_SQL)
        SPL.Panel2.Controls.Add(DGW)
        SPL.Panel2.Controls.Add(lbl_Result)
        Me.Controls.Add(SPL)
        Me.Controls.Add(cmd_Run)
    End Sub

    Private Sub frm_ST_SQL_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then e.Handled = True : cmd_Run.PerformClick()
    End Sub

    ''' <summary>Runs the selected text, or all of it when nothing is selected.</summary>
    Private Sub cmd_Run_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Run.Click
        Dim SQL As String = If(txt_SQL.SelectionLength > 0, txt_SQL.SelectedText, txt_SQL.Text)
        If SQL.Trim = "" Then Return
        DGW.DataSource = Nothing
        Try
            Using Cmd As New SqlClient.SqlCommand(SQL, Mdl_Public.E_Data.Con)
                Using Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader
                    Dim Dt As New DataTable
                    Dim IS_Query As Boolean = Reader.FieldCount > 0
                    If IS_Query Then Dt.Load(Reader) Else Reader.Close()
                    DGW.DataSource = Dt
                    lbl_Result.ForeColor = Color.Green
                    lbl_Result.Text = If(IS_Query, Dt.Rows.Count & " ردیف", Math.Max(Reader.RecordsAffected, 0) & " ردیف تغییر کرد")
                End Using
            End Using
            If Mdl_Public.E_Public IsNot Nothing Then Mdl_Public.E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Edit, Code_User, SQL)
        Catch ex As SqlClient.SqlException
            lbl_Result.ForeColor = Color.Red
            lbl_Result.Text = ex.Message
        End Try
    End Sub
End Class
