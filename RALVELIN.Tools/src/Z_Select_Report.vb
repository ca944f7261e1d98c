''' <summary>
''' Several rows of a base-information table (Table_, narrowed by SQL_Filter) checked for a report's
''' filter. ID(Quote) gives the checked codes joined by commas for an IN (...) list.
''' </summary>
Public Class Z_Select_Report
    Inherits UserControl

    Private ReadOnly lbl_Caption As New Label
    Private ReadOnly LST As New CheckedListBox
    Private xTable As Z_Sub_Select.Table_Noe
    Private xChecked As New List(Of String)

    ''' <summary>Condition starting with AND, added to the rows' SQL.</summary>
    Public Property SQL_Filter As String
    Public Property IS_NextFocus As Boolean

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        lbl_Caption.Dock = DockStyle.Top
        LST.Dock = DockStyle.Fill
        LST.CheckOnClick = True
        LST.IntegralHeight = False
        LST.DisplayMember = "Name"
        Me.Controls.Add(LST)
        Me.Controls.Add(lbl_Caption)
        AddHandler LST.KeyPress, Sub(s, e) Enter_Key(Me, e, IS_NextFocus)
    End Sub

    Public Property Caption As String
        Get
            Return lbl_Caption.Text
        End Get
        Set(ByVal value As String)
            lbl_Caption.Text = value
        End Set
    End Property

    Public Property Table_ As Z_Sub_Select.Table_Noe
        Get
            Return xTable
        End Get
        Set(ByVal value As Z_Sub_Select.Table_Noe)
            xTable = value
            Load_Rows()
        End Set
    End Property

    ''' <summary>The checked codes, each between Quote, joined by commas; "" when none is checked.</summary>
    Public ReadOnly Property ID(ByVal Quote As String) As String
        Get
            Dim Codes As New List(Of String)
            For Each Item As DataRowView In LST.CheckedItems
                Codes.Add(Quote & Item(0).ToString & Quote)
            Next
            Return String.Join(",", Codes)
        End Get
    End Property

    ''' <summary>Checks the codes of a stored value ("1,2,3"); Nothing or DBNull checks none.</summary>
    Public Sub L_data(ByVal Value As Object)
        xChecked = New List(Of String)
        If Value IsNot Nothing AndAlso Not IsDBNull(Value) Then
            For Each S As String In CStr(Value).Split(","c)
                If S.Trim(" "c, "'"c) <> "" Then xChecked.Add(S.Trim(" "c, "'"c))
            Next
        End If
        Show_Checked()
    End Sub

    ''' <summary>False, with the "empty field" message, while nothing is checked.</summary>
    Public Function Check_Validate() As Boolean
        If LST.CheckedItems.Count > 0 Then Return True
        Return Empty_Field(LST, Caption)
    End Function

    Private Sub Load_Rows()
        If xTable.Table_Name = Nothing Then Return
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Dt As DataTable = Open_Table(Me, xTable.Rows_SQL(Params, SQL_Filter), Params)
        If Dt Is Nothing Then Return
        Dt.Columns(1).ColumnName = "Name"
        LST.Items.Clear()
        For Each R As DataRowView In Dt.DefaultView
            LST.Items.Add(R)
        Next
        Show_Checked()
    End Sub

    Private Sub Show_Checked()
        For I As Integer = 0 To LST.Items.Count - 1
            LST.SetItemChecked(I, xChecked.Contains(CType(LST.Items(I), DataRowView)(0).ToString))
        Next
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Load_Rows()
    End Sub
End Class
