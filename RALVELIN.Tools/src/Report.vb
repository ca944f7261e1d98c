''' <summary>
''' Reports and charts of the programs. The report engine and its templates (in the report folder)
''' are not to be had here, so this is a plain stand-in: the report's tables are shown in a
''' preview window (one tab each) that prints them as rows of text, and a chart is shown as the
''' totals of its figure (Price) for each value of its other columns.
''' </summary>
Public Class Report
    Private ReadOnly Dir_Report As String

    Public Sub New(ByVal Dir_Report As String)
        Me.Dir_Report = Dir_Report
    End Sub

    ''' <summary>Shows the tables of Rpt_Dataset for the report Rpt_Name; True once shown.</summary>
    Public Function Reprot_Load(ByVal MeForm As System.Windows.Forms.Form, ByVal Rpt_Dataset As DataSet, ByVal Rpt_Name As String, ByVal Report_Caption As String, Optional ByVal Print_Filter As String = "") As Boolean
        Dim Tables As New List(Of DataTable)
        For Each T As DataTable In Rpt_Dataset.Tables
            Tables.Add(T)
        Next
        Using xFrm As New frm_Report(Report_Caption, Print_Filter, IO.Path.Combine(If(Dir_Report, ""), If(Rpt_Name, "")), Tables)
            xFrm.ShowDialog(MeForm)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' The chart of the view Chart_View (columns Price and Date_Chart, and columns to group by):
    ''' for each grouping column, the sum of Price (Is_Price) or the count of rows for each value.
    ''' Header holds the company's lines of the report.
    ''' </summary>
    Public Sub Chart_Load(ByVal MeForm As System.Windows.Forms.Form, ByVal Chart_View As String, ByVal Header As DataTable, ByVal Is_Price As Boolean, ByVal Report_Caption As String, Optional ByVal Title As String = "")
        Dim Dt As New DataTable
        If Not Mdl_Public.E_Data.Open_Data(MeForm, Dt, "Select * From " & Chart_View, True) Then Return
        Dim Tables As New List(Of DataTable)
        For Each C As DataColumn In Dt.Columns
            If C.ColumnName = "Price" Then Continue For
            Dim Sum As New DataTable(C.ColumnName)
            Sum.Columns.Add(C.ColumnName, GetType(String))
            Sum.Columns.Add(If(Is_Price, "مبلغ", "تعداد"), GetType(Decimal))
            For Each G In Dt.Rows.Cast(Of DataRow).GroupBy(Function(R) R(C).ToString).OrderBy(Function(X) X.Key)
                Sum.Rows.Add(G.Key, If(Is_Price, G.Sum(Function(R) If(IsDBNull(R("Price")), 0D, CDec(R("Price")))), CDec(G.Count)))
            Next
            Tables.Add(Sum)
        Next
        If Header IsNot Nothing Then Tables.Add(Header)
        Using xFrm As New frm_Report(Title & " " & Report_Caption, "", Chart_View, Tables)
            xFrm.ShowDialog(MeForm)
        End Using
    End Sub
End Class

''' <summary>The preview window of Report: a tab for each table, and printing of the chosen one.</summary>
Friend Class frm_Report
    Inherits Form

    Private ReadOnly TAB As New TabControl
    Private WithEvents cmd_Print As New Button
    Private WithEvents Print_Doc As New Drawing.Printing.PrintDocument
    Private xPrint_Row As Integer

    Public Sub New(ByVal Caption As String, ByVal Filter As String, ByVal Template As String, ByVal Tables As List(Of DataTable))
        Me.Text = Caption
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Size = New Size(800, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        Dim lbl As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Text = Caption & If(Filter = Nothing, "", vbCrLf & Filter) & vbCrLf & Template}
        TAB.Dock = DockStyle.Fill
        For Each T As DataTable In Tables
            Dim Page As New TabPage(T.TableName)
            Dim DGW As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = T}
            Page.Controls.Add(DGW)
            TAB.TabPages.Add(Page)
        Next
        cmd_Print.Text = "چاپ"
        cmd_Print.Dock = DockStyle.Bottom
        Me.Controls.Add(TAB)
        Me.Controls.Add(lbl)
        Me.Controls.Add(cmd_Print)
    End Sub

    Private Sub cmd_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Print.Click
        If TAB.SelectedTab Is Nothing Then Return
        Using PD As New PrintDialog With {.Document = Print_Doc}
            If PD.ShowDialog(Me) <> DialogResult.OK Then Return
            xPrint_Row = 0
            Print_Doc.Print()
        End Using
    End Sub

    ''' <summary>The chosen table's rows as lines of text, right to left, page after page.</summary>
    Private Sub Print_Doc_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles Print_Doc.PrintPage
        Dim T As DataTable = CType(CType(TAB.SelectedTab.Controls(0), DataGridView).DataSource, DataTable)
        Dim F As New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim Y As Single = e.MarginBounds.Top
        Dim H As Single = Me.Font.GetHeight(e.Graphics) + 2
        If xPrint_Row = 0 Then
            e.Graphics.DrawString(Me.Text, Me.Font, Brushes.Black, e.MarginBounds.Right, Y, F) : Y += H * 2
            e.Graphics.DrawString(String.Join(" | ", T.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName)), Me.Font, Brushes.Black, e.MarginBounds.Right, Y, F) : Y += H
        End If
        Do While xPrint_Row < T.Rows.Count AndAlso Y + H <= e.MarginBounds.Bottom
            e.Graphics.DrawString(String.Join(" | ", T.Rows(xPrint_Row).ItemArray.Select(Function(V) V.ToString)), Me.Font, Brushes.Black, e.MarginBounds.Right, Y, F)
            Y += H
            xPrint_Row += 1
        Loop
        e.HasMorePages = xPrint_Row < T.Rows.Count
    End Sub
End Class
