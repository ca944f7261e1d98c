' Imports an Excel workbook into SQL Server through a template picked by the user. Opening a file
' reads every sheet and lists the sheet names. Picking a sheet shows it in the MSH grid and copies
' it into the per-computer table Table_Source, and the test and save buttons are enabled only if
' that copy succeeds. Each template in CMB_Olgo, read from View_Export_ExcellTo_Sql, supplies a
' select over that table plus an optional prompt and insert. S_Data either previews that select in
' the grid or runs it to save.
Imports RALVELIN.Error
Imports RALVELIN.Data.Databank
Imports System.IO
Imports RALVELIN.Public
Public Class frm_Import_Excell
    Public TableCode As Long
    Public TableName As String
    Private XLS_Connection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Extended Properties=Excel 8.0"
    Private XLSX_Connection As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Extended Properties=Excel 12.0"
    Private Sql_Table_To_Source As String = "Select * From {0}"
    ''' <summary>The table the sheet is copied into (one per computer, made anew at each sheet); the template reads it as @Table_Name.</summary>
    Private Table_Source As String
    Private FileName As String
    ''' <summary>
    ''' Ext_File gets the full path of the chosen workbook and FileName gets its extension; only
    ''' Ext_File is read, by Open_Excell.
    ''' </summary>
    Private Ext_File As String
    Private Code_Sarfasl As Long, Me_Date As String

#Region "Main"
    Public Sub New(ByVal Code_User As Long, ByVal MeDate As String)
        Code_Sarfasl = Code_User
        Me_Date = MeDate

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.MSH.Find_Visible = False
    End Sub

#End Region


#Region "Form Events"

    Private Sub frm_List_Program_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Computed once per form, so every sheet copy, preview and save in this form uses the same
        ' table.
        Table_Source = E_Public.Get_TMP_Name("TMP_Excell", False)
        ' The templates' view is made when the database has none, before the list is read from it:
        ' the custom entry alone, with the columns S_Data reads (the statement put before the
        ' template's select, the prompt for a key, the select). A site's templates replace it.
        E_Data.ExecuteNonquery(Me, "if object_id(N'View_Export_ExcellTo_Sql') is null exec(N'Create View View_Export_ExcellTo_Sql As
Select 0 as Code,N''--- سفارشی ---'' as Name_Code,Cast(Null as nvarchar(max)) as Connection,Cast(Null as nvarchar(max)) as Name_Connection,Cast(Null as nvarchar(max)) as NameDelete')", True)
        E_Data.FillComboBox(Me, CMB_Olgo, " Select Code,Name_Code From View_Export_ExcellTo_Sql", True, 0)
        ' With no templates there is nothing to run, so both actions are hidden rather than
        ' disabled.
        If CMB_Olgo.Items.Count = 0 Then
            CmdSave.Visible = False
            CMD_Test.Visible = False
        End If
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        MyBase.Dispose()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' An empty grid means no sheet (or preview) is loaded, so there is nothing to import.
        If Me.MSH.RowCount = 0 Then Exit Sub
        If CMB_Olgo.Check_Validate(Nothing) = False Then Exit Sub
        If CMB_Tables.Check_Validate(Nothing) = False Then Exit Sub

        If E_Error.MDL_MsgBox("اطلاعات تایید می شود ؟", RALVELIN_Error.Noe_Msgbox.msg_Question, "", RALVELIN_Error.Noe_Button.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' Success needs both the prefixed select and any insert to succeed; DialogResult Yes then
        ' tells the caller that data was written.
        If S_Data(True) Then
            E_Error.MDL_MsgBox("اطلاعات با موفقیت ثبت شد", RALVELIN_Error.Noe_Msgbox.msg_Information, "", RALVELIN_Error.Noe_Button.YesNo)
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Private Sub CMD_Test_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_Test.Click
        If Me.MSH.RowCount = 0 Then Exit Sub

        S_Data(False)
    End Sub

    ''' <summary>
    ''' Runs the selected template over Table_Source; IS_Save True executes it as a command and then
    ''' the optional insert, False opens the select alone and shows its rows in MSH in place of the
    ''' sheet.
    ''' </summary>
    Private Function S_Data(ByVal IS_Save As Boolean) As Boolean
        E_Public.Mdl_Wait(Me, "لطفا کمی صبر کنید")
        Dim Sql As String = Nothing
        Dim NameKey As String = Nothing
        Dim Sql_Select As String = Nothing
        Dim Sql_Insert As String = Nothing

        ' CMB_Olgo.Text is placed in the Where clause as a number, and the returned string and the
        ' three ByRef strings come from that template's row.
        Dim NameConnection As String = E_Data.Find_Dual_Data(Me, "Select Connection,Name_Connection,NameDelete From View_Export_ExcellTo_Sql Where Code = " & CMB_Olgo.Text & " ", Sql, Sql_Select, Sql_Insert, Nothing, Nothing)
        If Sql <> Nothing Then
            ' A blank answer to the template's prompt cancels the run; with no prompt NameKey
            ' stays Nothing.
            NameKey = E_Error.Input_Box(Sql, Me.Text, Nothing, False, True)
            If NameKey = Nothing Then Return False
        End If
        ' A template without a select cannot run in either mode.
        If Sql_Select = Nothing Then Return False

        Dim Parameters As New RALVELIN_ParametrCollection
        Parameters.Add("@Code_User", SqlDbType.Int, Code_Sarfasl, False, 0)
        Parameters.Add("@MEDate", SqlDbType.VarChar, Me_Date, False, 0)
        ' If Table_Source were TMP_A, @Table_Name carries the text Select * From [TMP_A]; the
        ' brackets allow names that need quoting.
        Parameters.Add("@Table_Name", SqlDbType.VarChar, String.Format(Sql_Table_To_Source, "[" & Table_Source & "]"), False, 0)
        Parameters.Add("@Sql_Name_Key", SqlDbType.VarChar, NameKey, True, 0)

        ' The placeholder is also replaced as text, so a template can use @Table_Name as a
        ' subquery, e.g. From (@Table_Name) T.
        Sql_Select = Sql_Select.Replace("@Table_Name", String.Format(Sql_Table_To_Source, "[" & Table_Source & "]"))

        If IS_Save Then
            ' NameConnection is prepended only when saving; the preview runs the select without
            ' it.
            If E_Data.ExecuteNonquery(Me, NameConnection & Sql_Select, CommandType.Text, Parameters.Params, True, 0) Then
                ' The insert runs only after the first command succeeded, with the same
                ' parameters.
                If Sql_Insert <> Nothing Then
                    If E_Data.ExecuteNonquery(Me, Sql_Insert, CommandType.Text, Parameters.Params, True, 0) = False Then Return False
                End If
                Return True
            End If
        Else
            Dim dt As New DataTable
            If E_Data.Open_Data(Me, dt, Sql_Select, Parameters.Params, True) = True Then
                Me.MSH.Initialize_DB(dt, False, "", "", "")

                E_Public.Mdl_Wait_Remove(Me)
                Return True
            End If
        End If
        ' Reached when saving fails or the preview cannot be opened.
        E_Public.Mdl_Wait_Remove(Me)
        Return False
    End Function

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim ofd As New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True
        ofd.Filter = "Excell Files|*.xls;*.xlsx"
        ofd.Title = "دسترسی به فایل اکسل"

        Dim dlgResult As DialogResult = ofd.ShowDialog()
        If dlgResult = DialogResult.OK Then
            Dim fi As New FileInfo(ofd.FileName)
            Ext_File = fi.FullName
            FileName = fi.Extension
            ' Nothing asks Open_Excell to list the sheets rather than load one.
            Open_Excell(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, it handles CMB_Tables, so choosing a sheet loads and copies that sheet.
    ''' </summary>
    Private Sub CMB_Olgo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMB_Tables.SelectedIndexChanged
        Open_Excell(CMB_Tables.Text)
    End Sub

    Private Sub Open_Excell(ByVal Table As String)
        Try
            ' The Jet/ACE OLE DB providers (XLS_Connection, XLSX_Connection) are Windows-only: the
            ' sheets are read with ExcelDataReader, the first row giving the column names as the
            ' providers' HDR=Yes does.
            Dim Sheets As DataSet = Read_Excell(Ext_File)
            If Table Is Nothing Then
                CMB_Tables.Items.Clear()
                For Each Sheet As DataTable In Sheets.Tables
                    CMB_Tables.Items.Add(Sheet.TableName)
                Next
                ' Clear sets the index to -1, so setting 0 raises SelectedIndexChanged and loads
                ' the first sheet; a workbook with no sheets throws here and goes to the Catch.
                CMB_Tables.SelectedIndex = 0
            Else
                ' The whole workbook is read again on each sheet choice, so the file must still
                ' exist.
                Dim dtList As DataTable = Sheets.Tables(Table)

                Me.MSH.Initialize_DB(dtList, False, "", "", "")

                ' Table_To_SQL's result decides whether either action may run on this sheet.
                CmdSave.Enabled = E_Data.Table_To_SQL(Me, Table_Source, dtList, Nothing)
                CMD_Test.Enabled = CmdSave.Enabled
            End If

        Catch ex As Exception
            ' Any read, column or copy error is shown instead of propagating, leaving the buttons
            ' as they were.
            E_Error.Error_Box(ex, Me, True, "", Nothing)

        End Try
    End Sub

    ''' <summary>Each sheet of the workbook (.xls or .xlsx) as a table named as the sheet.</summary>
    Private Shared Function Read_Excell(ByVal Path As String) As DataSet
        Dim Sheets As New DataSet
        ' Using closes both the reader and the file stream, even on an exception.
        Using Stream As IO.Stream = File.OpenRead(Path), Reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(Stream)
            Do
                ' One DataTable per sheet, added in workbook order; the DataSet throws on a
                ' repeated sheet name.
                Dim Sheet As DataTable = Sheets.Tables.Add(Reader.Name)
                Dim Row As Integer = 0
                While Reader.Read()
                    Dim Values(Reader.FieldCount - 1) As Object
                    Reader.GetValues(Values)
                    If Row = 0 Then
                        For C As Integer = 0 To Values.Length - 1
                            ' A blank header cell gets a positional name, e.g. the third column
                            ' becomes F3; a repeated header text throws.
                            Sheet.Columns.Add(If(Values(C) Is Nothing, "F" & (C + 1), Values(C).ToString))
                        Next
                    Else
                        ' Values beyond the header's width are dropped; columns were added without
                        ' a type, so values are stored as String.
                        Sheet.Rows.Add(Values.Take(Sheet.Columns.Count).ToArray)
                    End If
                    Row += 1
                End While
            Loop While Reader.NextResult()
        End Using
        Return Sheets
    End Function

#End Region

End Class
