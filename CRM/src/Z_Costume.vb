''' <summary>
''' جای ستونهای سفارشی (ECO_...) جدول Name_Table در فرم سند.
''' </summary>
Public Class Z_Costume
    Inherits Panel
    Public Property Name_Table As String
    Private ReadOnly Fields As New List(Of KeyValuePair(Of CheckBox, TextBox))

    ''' <summary>
    ''' One row per ECO_ column of Name_Table (V_Table_Column; the description holds "id,,caption",
    ''' as Get_Custume_Report reads it): in report mode a check box that turns the field's filter on,
    ''' and a text box for the value.
    ''' </summary>
    Public Sub Z_Costume_Load(ByVal IS_Report As Boolean)
        Controls.Clear()
        Fields.Clear()
        Dim DT As New DataTable
        If Not E_Data.Open_Data(Nothing, DT, "Select cColumn,cDescription From V_Table_Column Where cTable = '" & Replace(Name_Table, "'", "''") & "' AND LEFT(cColumn,4) = 'ECO_'", True) Then Exit Sub
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim Parts() As String = Split(DT.Rows(I)("cDescription").ToString, ",")
            Dim CHB As New CheckBox With {.Name = DT.Rows(I)("cColumn").ToString, .Text = If(Parts.Length = 3, Parts(2), .Name),
                                          .Checked = Not IS_Report, .Visible = IS_Report, .AutoSize = True, .Top = 5 + I * 30}
            CHB.Left = Width - CHB.Width - 10
            Dim TXT As New TextBox With {.Top = CHB.Top, .Left = 10, .Width = Math.Max(100, Width - 180), .Enabled = CHB.Checked}
            AddHandler CHB.CheckedChanged, Sub() TXT.Enabled = CHB.Checked
            Controls.Add(CHB)
            Controls.Add(TXT)
            Fields.Add(New KeyValuePair(Of CheckBox, TextBox)(CHB, TXT))
        Next
    End Sub

    ''' <summary>" AND [ECO_x] LIKE N'%value%'" for each ticked field, as the report filters are written.</summary>
    Public Function SQL_Report() As String
        Dim SQL As String = ""
        For Each F In Fields
            If F.Key.Checked Then SQL &= " AND [" & F.Key.Name & "] LIKE N'%" & F.Value.Text.Replace("'", "''") & "%'"
        Next
        Return SQL
    End Function
End Class
