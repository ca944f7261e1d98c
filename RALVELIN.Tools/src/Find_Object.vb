''' <summary>
''' The columns of a list form and its search. New_List adds a column (its SQL, caption, kind and
''' width); Select_SQL gives them as "field as [caption], ..." for the list's SELECT; Fill_Find
''' puts the captions in the search combo, whose choice (Activ_Item) Find_SQL searches the typed
''' text in. Once Select_SQL has been read, the next New_List starts a new list.
''' </summary>
Public Class Find_Object

    Public Enum Noe_Object
        Text = 0
        Number_Int = 1
        Number = 2
        Number_Real = 3
        Money = 4
        Price = 5
        Date_S = 6
        Date_ = 7
        Date_Time = 8
        Combo = 9
        Sub_Child = 10
        Check = 11
        SH_ID = 12
    End Enum

    Private Class Find_Item
        Public Field As String
        Public Caption As String
        Public Noe As Noe_Object
        Public Width As Integer
        Public IS_Visible As Boolean
    End Class

    Private ReadOnly Items As New List(Of Find_Item)
    Private xCustome As String = ""
    Private xNew_List As Boolean
    Private WithEvents CMB As System.Windows.Forms.ComboBox

    ''' <summary>The column searched (index in the list).</summary>
    Public Property Activ_Item As Integer

    ''' <summary>Adds a column: Width -1 leaves it to the grid, 0 hides it.</summary>
    Public Sub New_List(ByVal Field As String, ByVal Caption As String, Optional ByVal Noe As Noe_Object = Noe_Object.Text, Optional ByVal Width As Integer = -1, Optional ByVal IS_Visible As Boolean = True)
        If xNew_List Then Items.Clear() : xCustome = "" : xNew_List = False
        Items.Add(New Find_Item With {.Field = Field, .Caption = Caption, .Noe = Noe, .Width = Width, .IS_Visible = IS_Visible})
    End Sub

    ''' <summary>Adds a column; IS_Code marks the numeric code column.</summary>
    Public Sub New_List(ByVal Field As String, ByVal Caption As String, ByVal IS_Code As Boolean, ByVal IS_Visible As Boolean)
        New_List(Field, Caption, If(IS_Code, Noe_Object.Number_Int, Noe_Object.Text), -1, IS_Visible)
    End Sub

    ''' <summary>Columns of the program's own, written after the list's (e.g. ", x as [y]").</summary>
    Public Sub New_List_Custome(ByVal SQL As String)
        If xNew_List Then Items.Clear() : xCustome = "" : xNew_List = False
        xCustome &= SQL
    End Sub

    ''' <summary>" field as [caption], ..." for the SELECT of the list.</summary>
    Public Function Select_SQL() As String
        Dim Cols As New List(Of String)
        For Each I As Find_Item In Items
            If I.IS_Visible Then Cols.Add(I.Field & " as [" & I.Caption & "]")
        Next
        xNew_List = True
        Return " " & String.Join(", ", Cols) & " " & xCustome
    End Function

    ''' <summary>The widths of the columns for the grid's Resize_Grid ("100,-1,50").</summary>
    Public ReadOnly Property Resize_Grid As String
        Get
            Return String.Join(",", Items.Where(Function(I) I.IS_Visible).Select(Function(I) CStr(I.Width)))
        End Get
    End Property

    ''' <summary>
    ''' The condition (starting with AND) finding Find_Text in the searched column: numbers, money,
    ''' codes and checks by equality, the rest by containing the text. "" for no text.
    ''' </summary>
    Public Function Find_SQL(ByVal Find_Text As String) As String
        If Find_Text = Nothing OrElse Find_Text.Trim = "" Then Return ""
        Dim Visible As List(Of Find_Item) = Items.Where(Function(I) I.IS_Visible).ToList
        If Visible.Count = 0 Then Return ""
        Dim Item As Find_Item = Visible(If(Activ_Item >= 0 AndAlso Activ_Item < Visible.Count, Activ_Item, 0))
        Dim Matn As String = Latin_Digits(Find_Text.Trim)
        Select Case Item.Noe
            Case Noe_Object.Number_Int, Noe_Object.Number, Noe_Object.Number_Real, Noe_Object.Money, Noe_Object.Price, Noe_Object.Check, Noe_Object.SH_ID
                Return " AND " & Item.Field & " = " & Val(Matn.Replace(",", "")).ToString(Globalization.CultureInfo.InvariantCulture) & " "
            Case Else
                Return " AND " & Item.Field & " LIKE N'%" & Matn.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%' "
        End Select
    End Function

    ''' <summary>Puts the captions in the search combo and follows its choice.</summary>
    Public Sub Fill_Find(ByVal CMB_Find As System.Windows.Forms.ComboBox)
        CMB = Nothing
        CMB_Find.Items.Clear()
        For Each I As Find_Item In Items
            If I.IS_Visible Then CMB_Find.Items.Add(I.Caption)
        Next
        If Activ_Item >= CMB_Find.Items.Count Then Activ_Item = 0
        If CMB_Find.Items.Count > 0 Then CMB_Find.SelectedIndex = Activ_Item
        CMB = CMB_Find
    End Sub

    Private Sub CMB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CMB.SelectedIndexChanged
        If CMB.SelectedIndex >= 0 Then Activ_Item = CMB.SelectedIndex
    End Sub
End Class
