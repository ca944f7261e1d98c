' Shows one of two per-invoice child tables (the Vizitor or the Hazine rows) in a grid, joined to
' its master table, with each row's amount computed by dbo.VH_Jame from Price_Kol and
' Price_Aghlam. The caller sets TableCode, TableName and both prices before the form loads. Load
' calls RENMENO, which picks the branch, sets Code_Fild and Noe_form, and fills the grid. The new,
' edit and delete handlers depend on those two fields and call RENMENO again to reload after a
' change. Every handler reads the record key from the hidden column 1 of the current row.
Imports RALVELIN.Tools

Public Class frm_KH_T_List
    ''' <summary>
    ''' Only 1 (Vizitor) and 2 (Hazine) are handled. Any other value leaves Code_Fild and Noe_form
    ''' unset and the grid unfilled.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Concatenated directly into both SELECT statements, and passed as the table to the delete,
    ''' new and edit calls.
    ''' </summary>
    Public TableName As String

    ''' <summary>
    ''' Key column name passed to MsgBox_Delete; assigned only inside RENMENO.
    ''' </summary>
    Private Code_Fild As String
    Private Noe_form As Z_SH.Noe_RENMENO

    ''' <summary>
    ''' Written as literals into the SQL text as the last two arguments of dbo.VH_Jame, so they must
    ''' be set before Load runs.
    ''' </summary>
    Public Price_Kol As Double
    Public Price_Aghlam As Double

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        RENMENO()


        ' Queues a Down and then an Up keystroke to whichever control has focus once loading
        ' finishes.
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{UP}")
    End Sub

    Public Sub RENMENO()
        Select Case Val(TableCode)
            Case 1  'vizitor
                Code_Fild = "ID_FAV"
                Noe_form = Z_SH.Noe_RENMENO.zn_KH_T_Vizitor
                RENMENO_Vizitor()

            Case 2  'Hazine
                Code_Fild = "ID_FHZ"
                Noe_form = Z_SH.Noe_RENMENO.zn_KH_T_Hazine
                RENMENO_Hazine()

        End Select

    End Sub

    Private Sub RENMENO_Hazine()
        Dim SQL As String = ""

        Me.Width = 700
        Me.Text = "هزينه هاي فاكتور"
        ' Column layout: 0 is a placeholder row number, 1 is the record key (hidden below), and 2
        ' to 5 are display columns. Other methods rely on this order because they read the key
        ' from Cells(1).
        SQL = "Select 0 as 'radif',ID_FHZ,Name_AHZ,Name_FHZ, Convert(real,Darsad), dbo.VH_Jame(ravesh,Darsad," & Price_Kol & "," & Price_Aghlam & ") as Price " & _
              " From " & TableName & " Inner Join KH_T_Hazine ON " & TableName & ".Code_AHZ = KH_T_Hazine.Code_AHZ" & _
              " Order By ID_FHZ"

        ' When the load fails, the method stops here and the column headers and widths are left
        ' unset.
        If RALVELIN_Data.RENMENO(Me, DGW, SQL, -1, -1) = False Then Exit Sub

        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(2).HeaderText = "نام هزينه"
            .Columns(3).HeaderText = "شرح هزينه"
            .Columns(4).HeaderText = "مبلغ/درصد"
            .Columns(5).HeaderText = "مبلغ از فاكتور"

            ' Widths are fractions of the grid width. For a 700-pixel grid they come to 35, 140,
            ' 280, 105 and 105.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Visible = False
            .Columns(2).Width = .Width * 0.2
            .Columns(3).Width = .Width * 0.4
            .Columns(4).Width = .Width * 0.15
            .Columns(5).Width = .Width * 0.15

            ' Replaces the 0 placeholder in column 0 with a 1-based row number.
            For i As Integer = 0 To DGW.Rows.Count - 1
                DGW.Rows(i).Cells(0).Value = i + 1
            Next
        End With
    End Sub

    Private Sub RENMENO_Vizitor()
        Dim SQL As String = ""


        Me.Text = "واسطه هاي فروش"
        SQL = "Select 0 'radif',ID_FAV,KH_T_Vizitor.Code_AV,Name_AV, Convert(real,Darsad),dbo.VH_Jame(ravesh,Darsad," & Price_Kol & "," & Price_Aghlam & ") as Price" & _
              " From " & TableName & " Inner Join KH_T_Vizitor ON " & TableName & ".Code_AV = KH_T_Vizitor.Code_AV" & _
              " Order By ID_FAV"

        If RALVELIN_Data.RENMENO(Me, DGW, SQL, -1, -1) = False Then Exit Sub

        Me.Width = 600
        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(2).HeaderText = "كد واسطه"
            .Columns(3).HeaderText = "نام واسطه"
            .Columns(4).HeaderText = "مبلغ/درصد"
            .Columns(5).HeaderText = "مبلغ كل"


            ' For a 600-pixel grid the widths come to 60, 60, 198, 120 and 120.
            .Columns(0).Width = .Width * 0.1
            .Columns(1).Visible = False
            .Columns(2).Width = .Width * 0.1
            .Columns(3).Width = .Width * 0.33
            .Columns(4).Width = .Width * 0.2
            .Columns(5).Width = .Width * 0.2

            For i As Integer = 0 To DGW.Rows.Count - 1
                DGW.Rows(i).Cells(0).Value = i + 1
            Next
        End With
    End Sub

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        If DGW.Rows.Count <= 0 Then Exit Sub
        If CmdSelect.Visible = False Then Exit Sub
        ' Val returns 0 for an empty cell, so rows without a positive key do nothing.
        If Val(DGW.CurrentRow.Cells(1).Value) > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Code_Select = Val(DGW.CurrentRow.Cells(1).Value)
            Me.Dispose()
        End If
    End Sub

    Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress
        ' Enter selects the row when the select button is visible, and opens it for editing
        ' otherwise.
        If e.KeyChar = Chr(13) Then    'ENTER
            If CmdSelect.Visible = True Then
                CmdSelect_Click(CmdSelect, Nothing)
            Else
                CmdEdit_Click(CmdEdit, Nothing)
            End If
        End If

    End Sub

    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click

        ' Checks the general "new" right first, then the right for this form, identified by
        ' Noe_form's name.
        If RALVELIN_User.Mdl_User_New = False Then Exit Sub
        If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then Exit Sub

        Select Case Noe_form
            Case Z_SH.Noe_RENMENO.zn_KH_T_Vizitor
                ' VariantType.Empty stands in for the key to mean a new record. The grid reloads
                ' only when the child form returns Yes.
                If MDL_Form_Load(Me, New frm_KH_Vizit, VariantType.Empty, TableName, False, True) = Windows.Forms.DialogResult.Yes Then RENMENO()


            Case Z_SH.Noe_RENMENO.zn_KH_T_Hazine
                If MDL_Form_Load(Me, New frm_KH_Hazine, VariantType.Empty, TableName, False, True) = Windows.Forms.DialogResult.Yes Then RENMENO()

        End Select
    End Sub

    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Edit = False Then Exit Sub
        If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then Exit Sub

        Select Case Noe_form
            Case Z_SH.Noe_RENMENO.zn_KH_T_Vizitor
                ' Passes the current row's key from hidden column 1 to open that record for
                ' editing.
                If MDL_Form_Load(Me, New frm_KH_Vizit, Val(DGW.CurrentRow.Cells(1).Value), TableName, False, True) = Windows.Forms.DialogResult.Yes Then RENMENO()

            Case Z_SH.Noe_RENMENO.zn_KH_T_Hazine
                If MDL_Form_Load(Me, New frm_KH_Hazine, Val(DGW.CurrentRow.Cells(1).Value), TableName, False, True) = Windows.Forms.DialogResult.Yes Then RENMENO()

        End Select
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If RALVELIN_User.Mdl_User_Delete = False Then Exit Sub
        If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then Exit Sub
        ' Permission checks run before this check for an empty grid.
        If DGW.Rows.Count <= 0 Then Exit Sub

        If Val(DGW.CurrentRow.Cells(1).Value) > 0 Then
            If RALVELIN_Data.MsgBox_Delete(Me, TableName, Code_Fild, Val(DGW.CurrentRow.Cells(1).Value), "", "", True, False) = True Then
                ' Must run before RENMENO(), which reloads the grid and moves the current row.
                RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Delete, Val(DGW.CurrentRow.Cells(1).Value), Me.Text)
                RENMENO()
            End If
        End If
    End Sub
End Class
