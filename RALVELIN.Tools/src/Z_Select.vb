''' <summary>
''' Code-and-name picker over a table: SQL_Select names the columns (the code first, then the name),
''' Name_Table the table and SQL_Filter a condition. Setting ID finds that row through the database
''' and shows its name; the "..." button lists the rows to choose from.
''' </summary>
Public Class Z_Select
    Inherits UserControl

    Private ReadOnly Parts As New Lookup_Parts(Me, 70, True)
    Private xID As Object = Nothing
    Private xLoad_Pending As Boolean

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    Public Property Name_Table As String
    ''' <summary>Column list, e.g. "Code_C_City as [كد], Name_C_City as [عنوان]": code first, name second.</summary>
    Public Property SQL_Select As String
    ''' <summary>Condition on the rows (without WHERE), or Nothing.</summary>
    Public Property SQL_Filter As String
    ''' <summary>Column whose value colours the row (the designers leave it Nothing).</summary>
    Public Property Name_Color As String
    ''' <summary>Check boxes on the list (the designers leave it False).</summary>
    Public Property IS_Check As Boolean
    ''' <summary>The programs' code of the kind of list shown.</summary>
    Public Property Code As Long
    Public Property IS_NextFocus As Boolean

    Public Sub New()
        AddHandler Parts.txt_Code.KeyPress, AddressOf Code_KeyPress
        AddHandler Parts.txt_Code.Leave, Sub(s, e) If Parts.txt_Code.Text <> CStr(If(xID, "")) Then ID = Parts.txt_Code.Text
        AddHandler Parts.cmd_Select.Click, Sub(s, e) Select_Row()
    End Sub

    Public Property Caption As String
        Get
            Return Parts.lbl_Caption.Text
        End Get
        Set(ByVal value As String)
            Parts.lbl_Caption.Text = value
        End Set
    End Property

    Public Property Caption_Visible As Boolean
        Get
            Return Parts.lbl_Caption.Visible
        End Get
        Set(ByVal value As Boolean)
            Parts.lbl_Caption.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' The chosen row's code (Nothing while none). Setting it finds the row by code through the
    ''' database and shows its name; a code with no row leaves the name empty.
    ''' </summary>
    Public Property ID As Object
        Get
            Return xID
        End Get
        Set(ByVal value As Object)
            If value Is Nothing OrElse IsDBNull(value) OrElse CStr(value).Trim = "" Then
                xID = Nothing
            Else
                xID = Latin_Digits(CStr(value)).Trim
            End If
            Parts.txt_Code.Text = CStr(If(xID, ""))
            Find_Row()
        End Set
    End Property

    ''' <summary>The code for a parameter: DBNull while no row is chosen.</summary>
    Public ReadOnly Property ID_Null As Object
        Get
            If xID Is Nothing OrElse Parts.txt_Name.Text = "" Then Return DBNull.Value
            Return xID
        End Get
    End Property

    Public Property Value As Long
        Get
            Return CLng(Val(CStr(If(xID, ""))))
        End Get
        Set(ByVal value As Long)
            ID = If(value = 0, Nothing, CObj(value))
        End Set
    End Property

    ''' <summary>The name of the chosen row.</summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return Parts.txt_Name.Text
        End Get
        Set(ByVal value As String)
            Parts.txt_Name.Text = value
        End Set
    End Property

    ''' <summary>False, with the "empty field" message, while no row is chosen.</summary>
    Public Function Check_Validate() As Boolean
        If Parts.txt_Name.Text <> "" Then Return True
        Return Empty_Field(Parts.txt_Code, Caption)
    End Function

    Public Sub Clear()
        ID = Nothing
    End Sub

    ''' <summary>The first column of SQL_Select without its alias: the code column.</summary>
    Private Function Code_Column() As String
        Dim First As String = SQL_Select.Split(","c)(0).Trim
        Dim I As Integer = First.IndexOf(" as ", StringComparison.OrdinalIgnoreCase)
        If I > 0 Then First = First.Substring(0, I).Trim
        Return First
    End Function

    ''' <summary>SQL_Filter may be a bare condition or start with AND.</summary>
    Private Function From_Where() As String
        If SQL_Filter = Nothing Then Return " From " & Name_Table & " Where 1 = 1 "
        If SQL_Filter.TrimStart.StartsWith("AND ", StringComparison.OrdinalIgnoreCase) Then Return " From " & Name_Table & " Where 1 = 1 " & SQL_Filter & " "
        Return " From " & Name_Table & " Where (" & SQL_Filter & ") "
    End Function

    ''' <summary>
    ''' Finds the row of the code. The designer sets the code before the table and columns, so until
    ''' they are named the search waits for Load.
    ''' </summary>
    Private Sub Find_Row()
        Parts.txt_Name.Text = ""
        xLoad_Pending = False
        If xID Is Nothing Then Return
        If Name_Table = Nothing OrElse SQL_Select = Nothing Then xLoad_Pending = True : Return
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Params.Add("@Code", SqlDbType.NVarChar, CStr(xID))
        Dim Dt As DataTable = Open_Table(Me, "Select " & SQL_Select & From_Where() & " AND " & Code_Column() & " = @Code", Params)
        If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then Return
        xID = Dt.Rows(0)(0)
        If Dt.Columns.Count > 1 Then Parts.txt_Name.Text = Dt.Rows(0)(1).ToString
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        If xLoad_Pending Then Find_Row()
    End Sub

    Private Sub Select_Row()
        If Name_Table = Nothing OrElse SQL_Select = Nothing Then Return
        Dim Code As Object = Zd_Select.Select_Code(Me, Caption, "Select " & SQL_Select & From_Where(), New RALVELIN.Data.Databank.RALVELIN_ParametrCollection)
        If Code IsNot Nothing AndAlso Not IsDBNull(Code) Then ID = Code
    End Sub

    Private Sub Code_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar <> ChrW(Keys.Return) Then Return
        If Parts.txt_Code.Text = "" Then
            Select_Row()
        ElseIf Parts.txt_Code.Text <> CStr(If(xID, "")) Then
            ID = Parts.txt_Code.Text
        End If
        If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
    End Sub
End Class
