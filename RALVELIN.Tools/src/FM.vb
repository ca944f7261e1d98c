' Builds a menu of lists from the FM_Object rows and turns one table's stored field definitions
' into a SELECT statement for its list or report. FM_View_List's constructor copies the tree rows
' into a temporary table. It adds one root menu item for each row and, under it, a child item for
' each row whose Name_Table_Parent names that root, then drops the copy. Clicking a child loads
' that table's fields into xFilde through Load_Object and opens frm_MSH with this instance, so
' RENMENO can later read the same xFilde. FM_Check and FM_List wrap a field and overwrite its SQL
' type with Bit.
Imports System.Windows.Forms
Imports RALVELIN.Public.E_Public
Imports RALVELIN.EMVC.Subs
Imports RALVELIN.Public
Imports RALVELIN.Data
Imports RALVELIN.EMVC
Imports Newtonsoft.Json
Imports RALVELIN.Error

Public Class FM_Check

    Public xFile As FM_Filde
    Public Checked As Boolean

    Public Sub New(ByVal xFile As FM_Filde, ByVal Checked As Boolean)
        ' This changes the FM_Filde that is passed in, not a copy. The field keeps its own
        ' IS_Required, and the size is 0.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Bit, 0, xFile.IS_Required, False)
        Me.xFile = xFile
        Me.Checked = Checked
    End Sub

End Class

Public Class FM_List

    Public xFile As FM_Filde
    Public Name_Table As String
    Public Primary_Key As String
    Public Foreign_Key As String

    Public Width, Height As Integer

    Public Sub New(ByVal xFile As FM_Filde, ByVal Name_Table As String, ByVal Primary_Key As String, ByVal Foreign_Key As String, ByVal Width As Integer, ByVal Height As Integer)
        ' Unlike FM_Check, this always sets the field as not required, whatever its IS_Required
        ' says.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Bit, 0, False, False)
        Me.xFile = xFile
        Me.Width = Width
        Me.Height = Height

        Me.Name_Table = Name_Table
        Me.Primary_Key = Primary_Key
        Me.Foreign_Key = Foreign_Key
    End Sub

End Class
Public Class FM_View_List
    Public Sub New(ByVal MeForm As Form, ByVal MenuRoot As ToolStripMenuItem, ByVal Encript_Pass As String, ByVal Pass_Atach As String)
        Me.Encript_Pass = Encript_Pass
        Me.Pass_Atach = Pass_Atach
        Me.MeForm = MeForm

        Dim xTable As New DataTable
        Dim xTable_Detail As New DataTable
        Dim Name_Table As String = Mdl_Public.E_Public.Get_TMP_Name("FM_Object", True)

        ' If the copy fails, the Sub exits before the Try, so the Finally never tries to drop a
        ' table that was not created.
        If Not Mdl_Public.E_Data.ExecuteNonquery(Me.MeForm, "Select * into [" & Name_Table & "] From [FM_Object] Where IS_Tree=1 And IS_DELETE=0", True) Then Exit Sub
        ' The Finally drops the temporary table on every exit from here, including each Exit Sub
        ' inside the Try.
        Try
        If Not Mdl_Public.E_Data.Open_Data(Me.MeForm, xTable, "Select * From " & Name_Table, True) Then Exit Sub
        If xTable.Rows.Count = 0 Then Exit Sub
        For I = 0 To xTable.Rows.Count - 1
            Dim Root_Name As String = xTable.Rows(I)("Name_Table")
            Dim Root As New ToolStripMenuItem(Root_Name)
            ' With no MenuRoot, the loop still walks every row but adds nothing, and the temporary
            ' table is still dropped.
            If MenuRoot Is Nothing Then Continue For
            MenuRoot.DropDownItems.Add(Root)
            ' Quotes in the root name are doubled so that a name such as O'Neil stays inside the
            ' SQL string literal.
            If Not Mdl_Public.E_Data.Open_Data(Me.MeForm, xTable_Detail, "Select * From [" & Name_Table & "] Where Name_Table_Parent='" & Replace(Root_Name, "'", "''") & "' ", True) Then Exit Sub
            For II As Integer = 0 To xTable_Detail.Rows.Count - 1
                Dim ChildeMenu As New ToolStripMenuItem(CStr(xTable_Detail.Rows(II)("Name_Tree")), Nothing, AddressOf Menu_Click_B)
                ' The "M_" prefix is what Menu_Click_B strips off again, so this name has to stay
                ' in step with that Mid call.
                ChildeMenu.Name = "M_" & xTable_Detail.Rows(II)("Name")
                Root.DropDownItems.Add(ChildeMenu)
            Next
        Next
        Finally
        Mdl_Public.E_Data.ExecuteNonquery(Me.MeForm, "Drop Table " & Name_Table, True)
        End Try
    End Sub
    Private Sub Menu_Click_B(sender As Object, e As EventArgs)
        ' Mid is 1-based, so starting at 3 drops the two prefix characters: "M_Customer" gives
        ' "Customer".
        Dim Name_Tab As String = Mid(CStr(sender.Name), 3)
        Load_Object(Name_Tab)
        Dim frm As New frm_MSH(Me.MeForm, Me, Name_Tab, False, "", 0)
    End Sub
    Public Encript_Pass As String
    Public Pass_Atach As String
    Public MeForm As Form
    Public xFilde() As FM_Filde
    ''' <summary>
    ''' Leaves xFilde as Nothing when the table has no live rows. RENMENO needs a filled xFilde.
    ''' </summary>
    Public Sub Load_Object(ByVal Name_Table As String)
        xFilde = Nothing
        Dim xTable As New DataTable
        Dim MyStrSQL As String
        MyStrSQL = "Select * From [FM_Object] "
        MyStrSQL = MyStrSQL & "Where IS_DELETE=0 "
        MyStrSQL = MyStrSQL & "And Name_Table='" & Replace(Name_Table, "'", "''") & "' "
        MyStrSQL = MyStrSQL & "Order By View_Index"
        If Not Mdl_Public.E_Data.Open_Data(Me.MeForm, xTable, MyStrSQL, True) Then Exit Sub
        If xTable.Rows.Count = 0 Then Exit Sub
        ' Slot 0 is always the Int key ID_Code (the key frm_FM_New saves under). Fields from the JSON
        ' follow in View_Index order.
        ReDim Preserve xFilde(0)
        ' Slot 0 is filled only after the query returns rows, so a table with no rows never gets
        ' the key slot either.
        xFilde(xFilde.Length - 1) = New FM_Filde(Enum_Fild_Type.T_Text, "ID_Code", "ສະເພາະລະຫັດ", Nothing, Nothing, False, False, True, True, New FM_SQL_Type(SqlDbType.Int, 0, True, True), Nothing, 0)
        For I = 0 To xTable.Rows.Count - 1
            Dim Val_Str As String = Mdl_Public.E_Public.Null_Load(xTable.Rows(I)("JSON_Object"))
            ' Rows with no JSON text are skipped, so they leave no empty slot in xFilde.
            If Val_Str <> Nothing Then
                Dim xFild As FM_Object = JsonConvert.DeserializeObject(Of FM_Object)(CStr(Val_Str))
                ' This grows the array by one slot. With a length of 1 the new upper bound is 1,
                ' and the field lands at index 1.
                ReDim Preserve xFilde(xFilde.Length)
                xFilde(xFilde.Length - 1) = xFild.xFile
            End If
        Next
    End Sub
    Public xFind As New Find_Object
    '*************************************************************************
    Public Function RENMENO(ByVal Tmp_Table_Name As String, ByVal Name_Table As String, ByVal Find_text As String, Optional ByVal SQL_Filter As String = Nothing) As String
        For I = 0 To xFilde.Length - 1
            ' A field is shown in the list only when View_List is set, and in a report only when
            ' View_Report is set. Slot 0 is included only if its own flags allow it.
            If (Tmp_Table_Name = Name_Table AndAlso xFilde(I).View_List) Or (Tmp_Table_Name <> Name_Table AndAlso xFilde(I).View_Report) Then
                ' Combo, Radio, Time and Report_Select are searched as plain text. A type that has
                ' no Case here adds no column.
                Select Case xFilde(I).Type
                    Case Enum_Fild_Type.T_Text
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Text, -1, True)
                    Case Enum_Fild_Type.T_Price
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Price, -1, True)
                    Case Enum_Fild_Type.T_Combo, Enum_Fild_Type.T_Radio, Enum_Fild_Type.T_Time
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Text, -1, True)
                    Case Enum_Fild_Type.T_Date
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Date_, -1, True)
                    Case Enum_Fild_Type.T_Select
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Sub_Child, -1, True)
                    Case Enum_Fild_Type.T_Report_Select
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Text, -1, True)
                    Case Enum_Fild_Type.T_Check
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Check, -1, True)
                    Case Enum_Fild_Type.T_DateTime
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.Date_Time, -1, True)
                    Case Enum_Fild_Type.T_SH, Enum_Fild_Type.T_SH_T
                        xFind.New_List(xFilde(I).Name, xFilde(I).Caption, Find_Object.Noe_Object.SH_ID, -1, True)
                End Select
            End If
        Next
        ' Custom find entries come from the FM_Object row whose Name_Table is the table name with
        ' "FM_" in front. The value from Find_Data is passed on as a string.
        xFind.New_List_Custome(CStr(Mdl_Public.E_Data.Find_Data(Me.MeForm, "Select * From [FM_Object] Where Name_Table='FM_" & Replace(Name_Table, "'", "''") & "' ")))
        Dim MyStrSQL = "Select " & xFind.Select_SQL()
        ' The list itself (Tmp_Table_Name = Name_Table) is read as it is; a report goes into its
        ' temporary table. Name_Table is the table's own name, as frm_FM_New saves into it.
        If Tmp_Table_Name <> Name_Table Then MyStrSQL = MyStrSQL & " Into [" & Tmp_Table_Name & "]"
        ' "Where 1=1" is always true, so every condition from Find_SQL and SQL_Filter can simply
        ' be appended after it.
        MyStrSQL = MyStrSQL & " From [" & Name_Table & "] Where 1=1 "
        MyStrSQL = MyStrSQL & xFind.Find_SQL(Find_text)
        ' SQL_Filter is appended as written. Left as Nothing, it adds nothing to the statement.
        MyStrSQL = MyStrSQL & SQL_Filter
        Return MyStrSQL
    End Function
    '*************************************************************************
    Public Event Report_Click(Sender As FM_View_List, ByVal Code_Data As Long)
    ''' <summary>
    ''' This only raises Report_Click with this instance as the sender. With no handler attached,
    ''' nothing happens.
    ''' </summary>
    Public Sub Report_Load(ByVal Code_Data As Long)
        RaiseEvent Report_Click(Me, Code_Data)
    End Sub
    '*************************************************************************
    Public Event Voip_Click(Sender As FM_View_List, ByVal Code_Data As Long)
    ''' <summary>
    ''' Voip_Click carries the same record code as the other events. All the work happens in
    ''' whatever handles it.
    ''' </summary>
    Public Sub Voip_Load(ByVal Code_Data As Long)
        RaiseEvent Voip_Click(Me, Code_Data)
    End Sub
    '*************************************************************************
    Public Event SMS_Click(Sender As FM_View_List, ByVal Code_Data As Long)
    ''' <summary>
    ''' SMS_Load follows the same pattern: it passes Code_Data straight through to the SMS_Click
    ''' handlers.
    ''' </summary>
    Public Sub SMS_Load(ByVal Code_Data As Long)
        RaiseEvent SMS_Click(Me, Code_Data)
    End Sub
End Class
