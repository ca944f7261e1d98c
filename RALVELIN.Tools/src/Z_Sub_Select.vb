''' <summary>
''' Choice from a base-information table (Table_): the rows of one kind (Noe) listed by name, the
''' code kept as ID.
''' </summary>
Public Class Z_Sub_Select
    Inherits UserControl

    ''' <summary>Where the rows come from: [DB].[Schema].[Table], code and name columns, and the kind.</summary>
    Public Structure Table_Noe
        Public Noe As Integer
        Public DB_Name As String
        Public Schema_Name As String
        Public Table_Name As String
        Public Code_Column As String
        Public Name_Column As String
        ''' <summary>Only the rows whose Noe column equals Noe.</summary>
        Public IS_Noe As Boolean

        Public Sub Set_New(ByVal Noe As Integer, ByVal DB_Name As String, ByVal Schema_Name As String, ByVal Table_Name As String, ByVal Code_Column As String, ByVal Name_Column As String, ByVal IS_Noe As Boolean)
            Me.Noe = Noe
            Me.DB_Name = DB_Name
            Me.Schema_Name = Schema_Name
            Me.Table_Name = Table_Name
            Me.Code_Column = Code_Column
            Me.Name_Column = Name_Column
            Me.IS_Noe = IS_Noe
        End Sub

        ''' <summary>The rows' SQL: code and name, ordered by name; @Noe is the kind.</summary>
        Friend Function Rows_SQL(ByVal Params As RALVELIN.Data.Databank.RALVELIN_ParametrCollection, ByVal SQL_Filter As String) As String
            Dim SQL As String = "Select [" & Code_Column & "], [" & Name_Column & "] From " &
                If(DB_Name = Nothing, "", "[" & DB_Name & "].") & If(Schema_Name = Nothing, "", "[" & Schema_Name & "].") & "[" & Table_Name & "] Where 1 = 1 "
            If IS_Noe Then
                SQL &= " AND [Noe] = @Noe "
                Params.Add("@Noe", SqlDbType.Int, Noe)
            End If
            Return SQL & SQL_Filter & " Order By [" & Name_Column & "]"
        End Function
    End Structure

    Private ReadOnly lbl_Caption As New Label
    Private ReadOnly CMB As New System.Windows.Forms.ComboBox
    Private xTable As Table_Noe
    Private xID As Object

    Public Property IS_NextFocus As Boolean

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        lbl_Caption.Dock = DockStyle.Right
        lbl_Caption.AutoSize = True
        CMB.Dock = DockStyle.Fill
        CMB.DropDownStyle = ComboBoxStyle.DropDownList
        CMB.DisplayMember = "Name"
        Me.Controls.Add(CMB)
        Me.Controls.Add(lbl_Caption)
        AddHandler CMB.SelectedIndexChanged, Sub(s, e) If CMB.SelectedValue IsNot Nothing Then xID = CMB.SelectedValue
        AddHandler CMB.KeyPress, Sub(s, e) Enter_Key(Me, e, IS_NextFocus)
    End Sub

    Public Property Caption As String
        Get
            Return lbl_Caption.Text
        End Get
        Set(ByVal value As String)
            lbl_Caption.Text = value
        End Set
    End Property

    Public Property Table_ As Table_Noe
        Get
            Return xTable
        End Get
        Set(ByVal value As Table_Noe)
            xTable = value
            Load_Rows()
        End Set
    End Property

    ''' <summary>The chosen row's code; setting it chooses that row.</summary>
    Public Property ID As Object
        Get
            Return xID
        End Get
        Set(ByVal value As Object)
            xID = If(IsDBNull(value), Nothing, value)
            Show_ID()
        End Set
    End Property

    ''' <summary>The code for a parameter: DBNull while no row is chosen.</summary>
    Public ReadOnly Property ID_Null As Object
        Get
            If CMB.SelectedIndex < 0 OrElse xID Is Nothing Then Return DBNull.Value
            Return xID
        End Get
    End Property

    ''' <summary>False, with the "empty field" message, while no row is chosen.</summary>
    Public Function Check_Validate() As Boolean
        If CMB.SelectedIndex >= 0 Then Return True
        Return Empty_Field(CMB, Caption)
    End Function

    Private Sub Load_Rows()
        If xTable.Table_Name = Nothing Then Return
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Dt As DataTable = Open_Table(Me, xTable.Rows_SQL(Params, ""), Params)
        If Dt Is Nothing Then Return
        Dt.Columns(0).ColumnName = "Code"
        Dt.Columns(1).ColumnName = "Name"
        CMB.ValueMember = "Code"
        CMB.DataSource = Dt
        Show_ID()
    End Sub

    Private Sub Show_ID()
        If CMB.DataSource Is Nothing Then Return
        Dim Keep As Object = xID
        CMB.SelectedIndex = -1
        If Keep IsNot Nothing Then CMB.SelectedValue = Keep
        xID = Keep
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Load_Rows()
    End Sub
End Class
