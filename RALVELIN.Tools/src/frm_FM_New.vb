' Builds a data-entry dialog for one database table from the field definitions stored for it,
' loads one record into it and writes it back. The constructor reads the caption through FM_Info,
' creates FM_Creator, and has Load_Form build the tab pages and one set of controls per stored
' field. The Load event runs after this, so L_Data finds the controls in place to fill. Saving
' asks FM_Creator to validate, then to supply the column lists and parameters for an UPDATE or an
' INSERT.
Imports RALVELIN.Data.Databank
Public Class frm_FM_New
    Private Name_Table As String
    ''' <summary>
    ''' A positive value loads and updates that row; zero or below inserts a new row, and -1 also
    ''' hides Save.
    ''' </summary>
    Private ID_Code As Long
    Private IS_Copy As Boolean
    Private FM_Info As New FM_Table
    Private FM_Creator As FM_Create_Object
    Public Sub New(ByVal Name_Table As String, ByVal ID_Code As Long, ByVal Encript_Pass As String, ByVal Pass_Atach As String, ByVal IS_Copy As Boolean)
        Me.Name_Table = Name_Table
        Me.ID_Code = ID_Code
        Me.IS_Copy = IS_Copy
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If ID_Code = -1 Then
            ' With -1 nothing can be saved, and since -1 is not positive no record is loaded
            ' either.
            CmdSave.Visible = False
        End If
        If FM_Info.LoadJSon(Me, Name_Table) = True Then
            Me.Text = FM_Info.Caption
        End If
        FM_Creator = New FM_Create_Object(Me, TBC.Width - 20, Encript_Pass, Pass_Atach, Name_Table, ID_Code)
        Load_Form()
    End Sub
#Region "Form Method"
    Private Sub Exit_Form(ByVal e As Object, ByVal o As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Private Sub Load_Form(ByVal e As Object, ByVal o As System.EventArgs) Handles MyBase.Load
        If ID_Code > 0 Then
            L_Data()
        End If
    End Sub
    Private Sub Load_Form()
        Dim DT As New DataTable
        Dim SQL As String = ""
        ' The tabs are the ones frm_FM_Filde offers for a field's group (FM_Tab).
        SQL = "SELECT [Tab] FROM dbo.FM_Tab"
        SQL += vbCrLf + "WHERE Name_Table = '" & Replace(Name_Table, "'", "''") & "'"
        If Not E_Data.Open_Data(Me, DT, SQL, True) Then Exit Sub
        ' With no tab rows, or only one, all fields go on a single page named after the caption.
        If DT.Rows.Count <= 1 Then
            TBC.TabPages.Add(FM_Info.Caption)
        Else
            For i As Integer = 0 To DT.Rows.Count - 1
                With DT.Rows(i)
                    TBC.TabPages().Add(.Item(0))
                    TBC.TabPages.Item(i).AutoScroll = True
                End With
            Next
        End If
        Dim DT_Obj As New DataTable
        Dim Buffer As String
        Dim mPage As TabPage = Nothing
        ' Only the first 100 fields in View_Index order get controls. The fields are the FM_Object
        ' rows frm_FM_Filde.Save_Column keeps, as FM_View_List reads them.
        SQL = "SELECT TOP 100 *"
        SQL += vbCrLf + "FROM dbo.FM_Object"
        SQL += vbCrLf + "WHERE IS_DELETE = 0 AND Name_Table = '" & Replace(Name_Table, "'", "''") & "'"
        SQL += vbCrLf + "ORDER BY View_Index ASC"
        If Not E_Data.Open_Data(Me, DT_Obj, SQL, True) Then Exit Sub
        If DT_Obj.Rows.Count = 0 Then Exit Sub
        For i As Integer = 0 To DT_Obj.Rows.Count - 1
            Buffer = CStr(E_Public.Null_Load(DT_Obj.Rows(i).Item("JSON_Object")))
            ' In VB a string equals Nothing when it is empty, so empty JSON is skipped as well as
            ' a missing value.
            If Buffer <> Nothing Then
                Dim Obj As FM_Object = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FM_Object)(Buffer)
                For j As Integer = 0 To TBC.TabPages.Count - 1
                    ' The last page whose text matches wins. mPage is not reset between fields, so
                    ' a field whose group matches no page lands on the previous field's page; page
                    ' 0 is used only until some field has matched.
                    If Obj.xFile.Group = TBC.TabPages.Item(j).Text.Replace("&&", "&").Replace("&&", "&").Replace("&&", "&") Then
                        mPage = TBC.TabPages.Item(j)
                    End If
                Next
                If mPage Is Nothing Then
                    mPage = TBC.TabPages.Item(0)
                End If
                FM_Creator.Load_Object(Obj.xFile, mPage, Buffer)
            End If
        Next
    End Sub
#End Region
#Region "Save Event"
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' A failed check leaves the form open and writes nothing.
        If FM_Creator.Check_Validate = False Then Exit Sub
        If S_Data() = True Then
            ' On a modal form this closes the dialog and tells the caller the save succeeded.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub
#End Region
#Region "Data Method"
    Private Sub L_Data()
        Dim DT As New DataTable
        If Not E_Data.Open_Data(Me, DT, "SELECT * FROM dbo." & Name_Table & " WHERE ID_Code = " & ID_Code, True) Then Exit Sub
        FM_Creator.L_Data(DT)
        If IS_Copy = True Then
            ' Clearing both copies of the ID after the values are loaded makes S_Data take the
            ' INSERT path, so the copy becomes a new row.
            ID_Code = 0
            FM_Creator.ID_Code = 0
        End If
    End Sub
    Private Function S_Data() As Boolean
        Dim Sql As String = Nothing
        Select Case ID_Code
            Case Is > 0
                Sql = "UPDATE dbo." & Name_Table & " SET" & vbCrLf
                Sql += FM_Creator.S_Update() & vbCrLf
                Sql += "WHERE ID_Code = @ID_Code" & vbCrLf
            Case Else
                Sql = "INSERT INTO dbo." & Name_Table & " (" & vbCrLf
                Sql += FM_Creator.S_Insert(True) & vbCrLf
                Sql += ")VALUES(" + FM_Creator.S_Insert(False) & vbCrLf
                ' The new row's identity goes back through @ID_Code.
                Sql += ") SET @ID_Code = @@IDENTITY" & vbCrLf
        End Select
        Dim Params As New RALVELIN_ParametrCollection
        ' Both statement forms refer to @ID_Code, so it is added before FM_Creator adds the field
        ' parameters.
        Params.Add("@ID_Code", SqlDbType.Int, ID_Code, False, 0)
        FM_Creator.S_Data(Params)
        If E_Data.ExecuteNonquery(Me, Sql, CommandType.Text, Params.Params, True, 0) = False Then Return False
        Return True
    End Function
#End Region
End Class
