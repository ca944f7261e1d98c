''' <summary>
''' Group box over a tree table zName_Table (codes in Code_&lt;table&gt;, names in Name_&lt;table&gt;,
''' the parent's code in zCode_C_GH). The "..." button opens the tree (Zd_Groh) to choose a group;
''' the name shown comes from the database function Get_Funtcion ("Get_G_Groh(@)", @ standing for the
''' code) or, without one, from the tree.
''' </summary>
Public Class Z_Groh
    Inherits UserControl

    Private ReadOnly Parts As New Lookup_Parts(Me, 0, True)
    Private xID As String = ""
    Private xLoad_Pending As Boolean

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    Public Property zName_Table As String
    ''' <summary>Column holding the parent group's code.</summary>
    Public Property zCode_C_GH As String
    ''' <summary>Database function giving the shown name, "@" standing for the code; or Nothing.</summary>
    Public Property Get_Funtcion As String
    Public Property Noe_List As Zd_Groh.en_List
    Public Property IS_NextFocus As Boolean

    Public Sub New()
        Parts.txt_Code.Visible = False
        Parts.txt_Name.TabStop = True
        AddHandler Parts.cmd_Select.Click, Sub(s, e) Select_Groh()
        AddHandler Parts.txt_Name.KeyPress, Sub(s, e)
                                                If e.KeyChar = ChrW(Keys.Space) Then Select_Groh()
                                                If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
                                            End Sub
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

    ''' <summary>The chosen group's code ("" for none); setting it shows the group's name.</summary>
    Public Property ID As Object
        Get
            Return xID
        End Get
        Set(ByVal value As Object)
            xID = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value).Trim)
            Find_Name()
        End Set
    End Property

    Public Property Value As Object
        Get
            Return ID
        End Get
        Set(ByVal value As Object)
            ID = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return Parts.txt_Name.Text
        End Get
        Set(ByVal value As String)
            Parts.txt_Name.Text = value
        End Set
    End Property

    ''' <summary>False, with the "empty field" message, while no group is chosen.</summary>
    Public Function Check_Validate() As Boolean
        If xID <> "" AndAlso Val(xID) <> 0 Then Return True
        Return Empty_Field(Parts.txt_Name, Caption)
    End Function

    Private Sub Find_Name()
        Parts.txt_Name.Text = ""
        xLoad_Pending = False
        If xID = "" OrElse Val(xID) = 0 Then Return
        If zName_Table = Nothing Then xLoad_Pending = True : Return
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Params.Add("@Code", SqlDbType.Int, CInt(Val(xID)))
        Dim SQL As String
        If Get_Funtcion <> Nothing Then
            SQL = "Select dbo." & Get_Funtcion.Replace("@", "@Code")
        Else
            SQL = "Select Name_" & zName_Table & " From " & zName_Table & " Where Code_" & zName_Table & " = @Code"
        End If
        Dim Dt As DataTable = Open_Table(Me, SQL, Params)
        If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then Parts.txt_Name.Text = Dt.Rows(0)(0).ToString
        If Get_Funtcion = Nothing AndAlso Noe_List = Zd_Groh.en_List.Compleate Then
            Dim Tree As DataTable = Zd_Groh.Load_Tree(Me, zName_Table, zCode_C_GH)
            If Tree IsNot Nothing Then Parts.txt_Name.Text = Zd_Groh.Path_Name(Tree, CInt(Val(xID)))
        End If
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        If xLoad_Pending Then Find_Name()
    End Sub

    Private Sub Select_Groh()
        If zName_Table = Nothing OrElse zCode_C_GH = Nothing Then Return
        Dim Code As Integer = Zd_Groh.Show_Tree(Me.FindForm, Caption, zName_Table, zCode_C_GH, CInt(Val(xID)))
        If Code <> 0 Then ID = Code
    End Sub
End Class

''' <summary>
''' The tree of groups to choose one from: each row (code, name, parent's code) hangs under its
''' parent; rows whose parent is 0 or missing are roots. Its bar, shown where the tree is opened to be
''' edited, edits the tree table: the name typed is added under the chosen group (a root with none
''' chosen) or given to it; or the group is deleted.
''' </summary>
Public Class Zd_Groh
    Inherits System.Windows.Forms.Form

    ''' <summary>Compleate: the name shown is the whole path from the root.</summary>
    Public Enum en_List
        Normal = 0
        Compleate = 1
    End Enum

    Private ReadOnly TRV As New TreeView
    Private ReadOnly txtName As New System.Windows.Forms.TextBox With {.Name = "txtName", .Dock = DockStyle.Fill}
    Private ReadOnly Name_Table As String, Code_Parent As String
    Friend Code As Integer

    Friend Sub New(ByVal Caption As String, ByVal Tree As DataTable, ByVal Selected_Code As Integer, ByVal Name_Table As String, ByVal Code_Parent As String, ByVal Editable As Boolean)
        Me.Name_Table = Name_Table
        Me.Code_Parent = Code_Parent
        Me.Text = Caption
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(400, 450)
        TRV.Dock = DockStyle.Fill
        TRV.HideSelection = False
        Me.Controls.Add(TRV)
        Dim Bar As New Panel With {.Dock = DockStyle.Bottom, .Height = 26, .Visible = Editable}
        Bar.Controls.Add(txtName)
        For Each Cmd As String() In {({"cmdDelete", "حذف"}), ({"cmdRename", "تغییر نام"}), ({"cmdNew", "جدید"})}
            Dim Kind As String = Cmd(0)
            Dim B As New Button With {.Name = Kind, .Text = Cmd(1), .Dock = DockStyle.Right, .Width = 70}
            AddHandler B.Click, Sub(s, e) Edit_Node(Kind)
            Bar.Controls.Add(B)
        Next
        Me.Controls.Add(Bar)
        Dim Nodes As New Dictionary(Of Integer, TreeNode)
        For Each Row As DataRow In Tree.Rows
            Dim N As New TreeNode(Row(1).ToString) With {.Tag = CInt(Row(0))}
            Nodes(CInt(Row(0))) = N
        Next
        For Each Row As DataRow In Tree.Rows
            Dim Parent As Integer = If(IsDBNull(Row(2)), 0, CInt(Row(2)))
            Dim N As TreeNode = Nodes(CInt(Row(0)))
            If Parent <> CInt(Row(0)) AndAlso Nodes.ContainsKey(Parent) Then
                Nodes(Parent).Nodes.Add(N)
            Else
                TRV.Nodes.Add(N)
            End If
        Next
        If Nodes.ContainsKey(Selected_Code) Then TRV.SelectedNode = Nodes(Selected_Code)
        AddHandler TRV.NodeMouseDoubleClick, Sub(s, e) Take(e.Node)
        AddHandler TRV.KeyDown, Sub(s, e)
                                    If e.KeyCode = Keys.Enter Then Take(TRV.SelectedNode)
                                    If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
                                End Sub
    End Sub

    Private Sub Take(ByVal N As TreeNode)
        If N Is Nothing Then Return
        Code = CInt(N.Tag)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>cmdNew, cmdRename or cmdDelete on the chosen group; an empty name is refused.</summary>
    Private Sub Edit_Node(ByVal Kind As String)
        Dim N As TreeNode = TRV.SelectedNode
        If Kind <> "cmdDelete" AndAlso txtName.Text.Trim = "" Then Empty_Field(txtName, "نام") : Return
        If Kind <> "cmdNew" AndAlso N Is Nothing Then Return
        Dim T As String = Name_Table
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim xCode As Integer = If(N Is Nothing, 0, CInt(N.Tag))
        Dim SQL As String = "Delete From " & T & " Where Code_" & T & " = @Code"
        If Kind = "cmdRename" Then SQL = "Update " & T & " Set Name_" & T & " = @Name Where Code_" & T & " = @Code"
        If Kind = "cmdNew" Then
            Params.Add("@Parent", SqlDbType.Int, xCode)
            xCode = CInt(Mdl_Public.E_Data.Max_Data(Me, T, "Code_" & T))
            SQL = "Insert Into " & T & " (Code_" & T & ", Name_" & T & ", " & Code_Parent & ") Values (@Code, @Name, @Parent)"
        End If
        Params.Add("@Code", SqlDbType.Int, xCode)
        If Kind <> "cmdDelete" Then Params.Add("@Name", SqlDbType.NVarChar, txtName.Text.Trim)
        If Not Mdl_Public.E_Data.ExecuteNonquery(Me, SQL, Params) Then Return
        If Kind = "cmdDelete" Then N.Remove() : Return
        If Kind = "cmdRename" Then N.Text = txtName.Text.Trim : Return
        Dim Added As New TreeNode(txtName.Text.Trim) With {.Tag = xCode}
        If N Is Nothing Then TRV.Nodes.Add(Added) Else N.Nodes.Add(Added)
        TRV.SelectedNode = Added
    End Sub

    ''' <summary>
    ''' Shows the tree of Name_Table (parent's code in Code_Parent) with Selected_Code chosen; gives the
    ''' code of the group taken, 0 for none. Editable shows the bar that edits the tree.
    ''' </summary>
    Public Shared Function Show_Tree(ByVal Owner As Control, ByVal Caption As String, ByVal Name_Table As String, ByVal Code_Parent As String,
                                     Optional ByVal Selected_Code As Integer = 0, Optional ByVal Editable As Boolean = False) As Integer
        Dim Tree As DataTable = Load_Tree(Owner, Name_Table, Code_Parent)
        If Tree Is Nothing Then Return 0
        Using xFrm As New Zd_Groh(Caption, Tree, Selected_Code, Name_Table, Code_Parent, Editable)
            If xFrm.ShowDialog(Owner) = DialogResult.OK Then Return xFrm.Code
        End Using
        Return 0
    End Function

    ''' <summary>The rows of the tree table: code, name, parent's code.</summary>
    Friend Shared Function Load_Tree(ByVal Sender As Control, ByVal Name_Table As String, ByVal Code_Parent As String) As DataTable
        Return Open_Table(Sender, "Select Code_" & Name_Table & ", Name_" & Name_Table & ", " & Code_Parent & " From " & Name_Table & " Order By Code_" & Name_Table, New RALVELIN.Data.Databank.RALVELIN_ParametrCollection)
    End Function

    ''' <summary>The names from the root down to the group, joined by " - ".</summary>
    Friend Shared Function Path_Name(ByVal Tree As DataTable, ByVal Code As Integer) As String
        Dim Names As New List(Of String)
        Dim Seen As New HashSet(Of Integer)
        Do While Seen.Add(Code)
            Dim Rows() As DataRow = Tree.Select(Tree.Columns(0).ColumnName & " = " & Code)
            If Rows.Length = 0 Then Exit Do
            Names.Insert(0, Rows(0)(1).ToString)
            If IsDBNull(Rows(0)(2)) Then Exit Do
            Code = CInt(Rows(0)(2))
        Loop
        Return String.Join(" - ", Names)
    End Function
End Class
