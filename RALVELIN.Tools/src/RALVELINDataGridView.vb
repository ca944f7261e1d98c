Imports Janus.Windows.GridEX

''' <summary>
''' The list grid of the list forms: a GridEX (the Janus stand-in, a DataGridView) under a tool bar
''' with the search box and the column it searches (CMB_Find), the archive filter (BGN), the number
''' of rows (TOPCOUNT_List) and the order (Order_Sel). Initialize runs a query on xCon, replacing
''' the marker XXTTOOPP after SELECT by the TOP clause of TOPCOUNT_List; Initialize_DB shows a
''' table. Money columns are written with separators and, with IS_Sum, totalled under the grid.
''' Enter in the search box raises RENMENO for the form to query again.
''' </summary>
Public Class RALVELINDataGridView
    Inherits UserControl

    Private Const Count_Marker As String = "XXTTOOPP"

    Public ReadOnly Grid As New GridEX
    Public ReadOnly txt_Find As New System.Windows.Forms.TextBox
    Public ReadOnly CMB_Find As New System.Windows.Forms.ComboBox
    ''' <summary>Archive filter: 0 all rows, 1 active (BGN = 1), 2 archived (BGN = 2).</summary>
    Public ReadOnly BGN As New System.Windows.Forms.ComboBox
    Public ReadOnly TOPCOUNT_List As New System.Windows.Forms.ComboBox
    ''' <summary>0 ascending, 1 descending.</summary>
    Public ReadOnly Order_Sel As New System.Windows.Forms.ComboBox
    Private ReadOnly PNL_Top As New FlowLayoutPanel
    Private ReadOnly lbl_Sum As New Label
    Private xSum_Cols As New List(Of Integer)

    Public Property xCon As SqlClient.SqlConnection
    ''' <summary>" ORDER BY ..." of the list; Order_SQL_Fun adds the direction Order_Sel chose.</summary>
    Public Property Order_SQL As String
    ''' <summary>The designers' tool bar state; the tool bar has one size.</summary>
    Public Property Toolbar_Expand As Boolean

    Public Event RENMENO()
    Public Event BGN_SelectedIndexChanged(ByVal sender As Object, ByVal BGN As Integer)
    Public Event ORDER_SelectedIndexChanged(ByVal sender As Object, ByVal ORDER As Integer)
    Public Event Active_Find_Changhe(ByVal SelectedIndex As Integer)
    Public Event EndCustomEdit(ByVal sender As Object, ByVal e As EndCustomEditEventArgs)
    Public Event InitCustomEdit(ByVal sender As Object, ByVal e As InitCustomEditEventArgs)
    Public Event RecordUpdated(ByVal sender As Object, ByVal e As EventArgs)
    Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Grid.Dock = DockStyle.Fill
        Grid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        PNL_Top.Dock = DockStyle.Top
        PNL_Top.AutoSize = True
        PNL_Top.WrapContents = False
        lbl_Sum.Dock = DockStyle.Bottom
        lbl_Sum.AutoSize = True
        lbl_Sum.Visible = False
        txt_Find.Width = 180
        For Each C As System.Windows.Forms.ComboBox In {CMB_Find, BGN, TOPCOUNT_List, Order_Sel}
            C.DropDownStyle = ComboBoxStyle.DropDownList
            C.Width = 110
        Next
        BGN.Items.AddRange({"همه", "فعال", "بایگانی"})
        BGN.SelectedIndex = 1
        TOPCOUNT_List.Items.AddRange({"50", "100", "500", "1000", "5000", "100000"})
        TOPCOUNT_List.SelectedIndex = 2
        TOPCOUNT_List.Visible = False
        Order_Sel.Items.AddRange({"صعودی", "نزولی"})
        Order_Sel.SelectedIndex = 1
        Order_Sel.Visible = False
        PNL_Top.Controls.AddRange({txt_Find, CMB_Find, BGN, TOPCOUNT_List, Order_Sel})
        Me.Controls.Add(Grid)
        Me.Controls.Add(PNL_Top)
        Me.Controls.Add(lbl_Sum)

        AddHandler txt_Find.KeyDown, Sub(s, e)
                                         If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : RaiseEvent RENMENO()
                                         If e.KeyCode = Keys.Down Then Grid.Focus()
                                     End Sub
        AddHandler CMB_Find.SelectedIndexChanged, Sub(s, e) RaiseEvent Active_Find_Changhe(CMB_Find.SelectedIndex)
        AddHandler BGN.SelectedIndexChanged, Sub(s, e) RaiseEvent BGN_SelectedIndexChanged(Me, BGN.SelectedIndex)
        AddHandler Order_Sel.SelectedIndexChanged, Sub(s, e) RaiseEvent ORDER_SelectedIndexChanged(Me, Order_Sel.SelectedIndex)
        AddHandler TOPCOUNT_List.SelectedIndexChanged, Sub(s, e) RaiseEvent RENMENO()
        AddHandler Grid.InitCustomEdit, Sub(s, e) RaiseEvent InitCustomEdit(Me, e)
        AddHandler Grid.EndCustomEdit, Sub(s, e) RaiseEvent EndCustomEdit(Me, e)
        AddHandler Grid.RecordUpdated, Sub(s, e)
                                           Show_Sum()
                                           RaiseEvent RecordUpdated(Me, e)
                                       End Sub
        AddHandler Grid.SelectionChanged, Sub(s, e) RaiseEvent SelectionChanged(Me, e)
        AddHandler Grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Me.OnDoubleClick(e)
        AddHandler Grid.KeyDown, Sub(s, e) Me.OnKeyDown(e)
        AddHandler Grid.Click, Sub(s, e) Me.OnClick(e)
    End Sub

#Region "Tools"
    Public Property Visible_Top_Tools As Boolean
        Get
            Return PNL_Top.Visible
        End Get
        Set(ByVal value As Boolean)
            PNL_Top.Visible = value
        End Set
    End Property

    Public Property Find_Visible As Boolean
        Get
            Return txt_Find.Visible
        End Get
        Set(ByVal value As Boolean)
            txt_Find.Visible = value
            CMB_Find.Visible = value
        End Set
    End Property

    Public Property Find_text As String
        Get
            Return txt_Find.Text
        End Get
        Set(ByVal value As String)
            txt_Find.Text = value
        End Set
    End Property

    ''' <summary>The searched column (CMB_Find); a number outside the list is kept for later.</summary>
    Public Property SelectedIndex As Integer
        Get
            Return CMB_Find.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            If value < CMB_Find.Items.Count Then CMB_Find.SelectedIndex = value
        End Set
    End Property

    ''' <summary>Rows TOPCOUNT_List asks for.</summary>
    Public ReadOnly Property TOP_Count As Integer
        Get
            Return CInt(Val(TOPCOUNT_List.Text))
        End Get
    End Property

    ''' <summary>Filter (e.g. " AND T.BGN ") completed by the archive choice; "" for all rows.</summary>
    Public Function BGN_STR(ByVal Filter As String) As String
        Select Case BGN.SelectedIndex
            Case 1 : Return Filter & " = 1 "
            Case 2 : Return Filter & " = 2 "
            Case Else : Return ""
        End Select
    End Function

    Public ReadOnly Property Order_SQL_Fun As String
        Get
            Return Order_SQL & If(Order_Sel.SelectedIndex = 1, " DESC ", " ")
        End Get
    End Property
#End Region

#Region "Grid"
    Public Property RowHeaders As InheritableBoolean
        Get
            Return If(Grid.RowHeadersVisible, InheritableBoolean.True, InheritableBoolean.False)
        End Get
        Set(ByVal value As InheritableBoolean)
            Grid.RowHeadersVisible = value <> InheritableBoolean.False
        End Set
    End Property

    Public Property VisualStyle As VisualStyle
        Get
            Return Grid.VisualStyle
        End Get
        Set(ByVal value As VisualStyle)
            Grid.VisualStyle = value
        End Set
    End Property

    ''' <summary>The table shown; Nothing empties the grid.</summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property DataSource As Object
        Get
            Return Grid.DataSource
        End Get
        Set(ByVal value As Object)
            Grid.DataSource = value
        End Set
    End Property

    ''' <summary>The current row's index, -1 without rows.</summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property CurrentRowIndex As Integer
        Get
            Return Grid.Row
        End Get
        Set(ByVal value As Integer)
            Grid.Row = value
        End Set
    End Property

    Public ReadOnly Property RowCount As Integer
        Get
            Return Grid.Rows.Count
        End Get
    End Property

    Public ReadOnly Property Rows As DataGridViewRow()
        Get
            Return Grid.Rows.Cast(Of DataGridViewRow).ToArray
        End Get
    End Property

    Public ReadOnly Property Columns As GridEXColumnCollection
        Get
            Return Grid.RootTable.Columns
        End Get
    End Property

    ''' <summary>The current row's record, Nothing without one.</summary>
    Public ReadOnly Property CurrentDataRow As DataRow
        Get
            If Grid.CurrentRow Is Nothing Then Return Nothing
            Dim V As DataRowView = TryCast(Grid.CurrentRow.DataBoundItem, DataRowView)
            Return If(V Is Nothing, Nothing, V.Row)
        End Get
    End Property

    ''' <summary>The current row's cell in a column (index or caption); Nothing without a row.</summary>
    Public Function CurrentValue(ByVal Column As Object) As Object
        If Grid.CurrentRow Is Nothing Then Return Nothing
        Dim I As Integer = Column_Index(Column)
        If I < 0 Then Return Nothing
        Dim V As Object = Grid.CurrentRow.Cells(I).Value
        Return If(IsDBNull(V), Nothing, V)
    End Function

    Private Function Column_Index(ByVal Column As Object) As Integer
        If TypeOf Column Is String Then Return ColumnID(CStr(Column))
        Return CInt(Column)
    End Function

    ''' <summary>Index of the column with this caption, -1 when there is none.</summary>
    Public Function ColumnID(ByVal Caption As String) As Integer
        For Each C As DataGridViewColumn In Grid.Columns
            If C.HeaderText = Caption OrElse C.Name = Caption Then Return C.Index
        Next
        Return -1
    End Function

    ''' <summary>Whether a column (index or caption) may be edited; making one editable opens the grid for it alone.</summary>
    Public Property [ReadOnly](ByVal Column As Object) As Boolean
        Get
            Dim I As Integer = Column_Index(Column)
            Return Grid.ReadOnly OrElse (I >= 0 AndAlso Grid.Columns(I).ReadOnly)
        End Get
        Set(ByVal value As Boolean)
            Dim I As Integer = Column_Index(Column)
            If I < 0 Then Return
            If Not value AndAlso Grid.ReadOnly Then
                Grid.ReadOnly = False
                For Each C As DataGridViewColumn In Grid.Columns
                    C.ReadOnly = True
                Next
            End If
            Grid.Columns(I).ReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Runs SQL on xCon and shows its rows. XXTTOOPP after SELECT becomes " TOP n " when
    ''' TOPCOUNT_List shows, "" otherwise. Price_Col and Sum_Col are column indexes ("6,7"):
    ''' Price_Col are written as money, both are totalled when IS_Sum is set. Row_Select is the row
    ''' to select after loading (-1: the first). The last two are not read.
    ''' </summary>
    Public Function Initialize(ByVal SQL As String, Optional ByVal IS_Sum As Boolean = False, Optional ByVal Price_Col As String = "", Optional ByVal Sum_Col As String = "",
                               Optional ByVal Hide_Col As String = "", Optional ByVal Row_Select As Integer = -1, Optional ByVal xTag As Object = Nothing, Optional ByVal xNote As String = "") As Boolean
        SQL = SQL.Replace(Count_Marker, If(TOPCOUNT_List.Visible, " TOP " & TOP_Count & " ", " "))
        Dim Dt As New DataTable
        Try
            Using DA As New SqlClient.SqlDataAdapter(SQL, xCon)
                DA.Fill(Dt)
            End Using
        Catch ex As Exception
            Mdl_Public.E_Error.Error_Box(ex, Me.FindForm, True, "Initialize_" & Me.Name)
            Return False
        End Try
        Initialize_DB(Dt, IS_Sum, Price_Col, Sum_Col, Hide_Col)
        If Row_Select > 0 Then Grid.Row = Row_Select
        Return True
    End Function

    ''' <summary>Shows Dt; the other arguments as for Initialize.</summary>
    Public Sub Initialize_DB(ByVal Dt As DataTable, Optional ByVal IS_Sum As Boolean = False, Optional ByVal Price_Col As String = "", Optional ByVal Sum_Col As String = "", Optional ByVal Hide_Col As String = "")
        Grid.RootTable.FormatConditions.Clear()
        Grid.DataSource = Nothing
        Grid.Columns.Clear()
        Grid.DataSource = Dt
        For Each C As DataGridViewColumn In Grid.Columns
            C.SortMode = DataGridViewColumnSortMode.Automatic
        Next
        xSum_Cols.Clear()
        For Each I As Integer In Col_List(Price_Col)
            Grid.Columns(I).DefaultCellStyle.Format = "#,##0.##"
            If IS_Sum Then xSum_Cols.Add(I)
        Next
        If IS_Sum Then xSum_Cols.AddRange(Col_List(Sum_Col).Except(xSum_Cols))
        For Each I As Integer In Col_List(Hide_Col)
            Grid.Columns(I).Visible = False
        Next
        Show_Sum()
    End Sub

    Private Function Col_List(ByVal Cols As String) As List(Of Integer)
        Dim L As New List(Of Integer)
        If Cols = Nothing Then Return L
        For Each S As String In Cols.Split(","c)
            If S.Trim <> "" AndAlso Val(S) >= 0 AndAlso Val(S) < Grid.Columns.Count Then L.Add(CInt(Val(S)))
        Next
        Return L
    End Function

    ''' <summary>Totals of the summed columns, written under the grid.</summary>
    Private Sub Show_Sum()
        Dim Parts As New List(Of String)
        For Each I As Integer In xSum_Cols
            If I < Grid.Columns.Count Then Parts.Add(Grid.Columns(I).HeaderText & ": " & Format(Grid.GetTotal(Grid.RootTable.Columns(I), AggregateFunction.Sum), "#,##0.##"))
        Next
        lbl_Sum.Text = String.Join("   ", Parts)
        lbl_Sum.Visible = Parts.Count > 0
    End Sub

    ''' <summary>Column widths in order ("100,50,..."): a width over 0 is set, 0 hides the column, less leaves it.</summary>
    Public Sub Resize_Grid(ByVal Widths As String, Optional ByVal Captions As String = "")
        If Widths = Nothing Then Return
        Dim W() As String = Widths.Split(","c)
        Dim Visible_Cols As List(Of DataGridViewColumn) = Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(C) C.Visible).ToList
        For I As Integer = 0 To Math.Min(W.Length, Visible_Cols.Count) - 1
            Dim N As Integer = CInt(Val(W(I)))
            If N > 0 Then
                Visible_Cols(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                Visible_Cols(I).Width = N
            ElseIf N = 0 AndAlso W(I).Trim <> "" Then
                Visible_Cols(I).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the column with this caption as a number with separators and, for Sum, totals it
    ''' under the grid (in Color when given). Title is the designers' style name, not read.
    ''' </summary>
    Public Sub Format_Number(ByVal Caption As String, ByVal Title As String, ByVal Aggregate As AggregateFunction, Optional ByVal Color As Color = Nothing)
        Dim I As Integer = ColumnID(Caption)
        If I < 0 Then Return
        Grid.Columns(I).DefaultCellStyle.Format = "#,##0.##"
        If Color <> Nothing Then Grid.Columns(I).DefaultCellStyle.ForeColor = Color
        If Aggregate = AggregateFunction.Sum AndAlso Not xSum_Cols.Contains(I) Then xSum_Cols.Add(I)
        If Color <> Nothing Then lbl_Sum.ForeColor = Color
        Show_Sum()
    End Sub

    ''' <summary>Every column of numbers is written with separators.</summary>
    Public Sub Format_Auto()
        For Each C As DataGridViewColumn In Grid.Columns
            Select Case Type.GetTypeCode(C.ValueType)
                Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                    C.DefaultCellStyle.Format = "#,##0.##"
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Rows whose cell in Column meets the operator with Value1 (Between: up to Value2) take Color.
    ''' Column2 is the designers' second column, not read: the whole row takes the colour.
    ''' </summary>
    Public Sub Row_Style(ByVal Column As Integer, ByVal Operator_ As ConditionOperator, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Column2 As Integer, ByVal Color As Color)
        If Column < 0 OrElse Column >= Grid.Columns.Count Then Return
        Dim Condition As New GridEXFormatCondition(Grid.RootTable.Columns(Column), Operator_, Value1, Value2)
        Condition.FormatStyle.BackColor = Color
        Grid.RootTable.FormatConditions.Add(Condition)
    End Sub

    ''' <summary>The cells of the column with this caption in the rows whose check column is ticked, joined by commas; Nothing for none.</summary>
    Public Function GetCheckedInGrid(ByVal Caption As String, ByVal Check_Col As Integer) As String
        Grid.EndEdit()
        Dim I As Integer = ColumnID(Caption)
        If I < 0 Then Return Nothing
        Dim Values As New List(Of String)
        For Each R As DataGridViewRow In Grid.Rows
            Dim V As Object = R.Cells(Check_Col).Value
            If V IsNot Nothing AndAlso Not IsDBNull(V) AndAlso CBool(V) Then Values.Add(R.Cells(I).Value.ToString)
        Next
        If Values.Count = 0 Then Return Nothing
        Return String.Join(",", Values)
    End Function
#End Region
End Class
