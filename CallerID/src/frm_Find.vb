' Searches the List_Tel phone list, shows up to 1000 matching rows in a grid, and opens a call
' report for the phone number of the chosen row. RENMENO builds the query and fills the grid. It
' runs on load, when Find is clicked and when Enter is pressed in the search box. The optional
' clause given to the constructor is appended to every query after the user's filter. Selecting a
' row by button, double-click or Enter passes its phone number to the report form.
Option Explicit On
Imports RALVELIN.Tools
Imports CallerID.MdlsPoblic
Imports CallerID.MdlPrintFile
Public Class frm_Find
    Private MainName As String
    Private SQL_Report As String
    Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' SQL_Report is appended right after the Where conditions and before Order By, so it has to
    ''' supply its own leading AND or similar keyword.
    ''' </summary>
    Public Sub New(Optional ByVal SQL_Report As String = Nothing)
        MyBase.New()
        InitializeComponent()
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Me.SQL_Report = SQL_Report
        MSH.xCon = RALVELIN_Data.Con
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RENMENO()
    End Sub
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles MSH.DoubleClick
        cmdSelect_Click(cmdSelect, Nothing)
    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MSH.KeyDown
        ' Ctrl+Enter always selects, while plain Enter selects only when the select button is
        ' visible.
        If e.KeyCode = Keys.Enter Then
            If e.Control = True Then
                cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible = True Then
                    cmdSelect_Click(cmdSelect, Nothing)
                Else
                End If
            End If
        End If
    End Sub
    Sub RENMENO()
        On Error GoTo L2
        Dim Filter$
        Dim SearchText As String = Replace(txtCode.Text, "'", "''")
        ' On first load the combo is still empty, so SelectedIndex is -1, no case matches, and
        ' Filter stays empty.
        Select Case ComboBox1.SelectedIndex
            ' Val reads only the leading digits, so "12a" filters on code 12 and non-numeric text
            ' filters on code 0.
            Case 0 : Filter = " AND Code_T =" & Val(txtCode.Text)
            Case 1 : Filter = " AND " & "Soft Like '%" & SearchText & "%'"
            Case 2 : Filter = " AND " & "ltrim(Onvan + ' ' + Name_T + ' ' + Fame_T) Like '%" & SearchText & "%'"
            Case 3 : Filter = " AND " & "Company Like '%" & SearchText & "%'"
            Case 4 : Filter = " AND " & "Tel Like '%" & SearchText & "%'"
        End Select
        MainName = "RENMENO_Call"
        Me.Width = 1000
        Dim SQL As String = " SELECT Top 1000 Code_T as [کد]," & _
                                                "Soft as [نرم افزار]," & _
                                                "ltrim(Onvan + ' ' + Name_T + ' ' + Fame_T) as [نام]," & _
                                                "Company as [شرکت]," & _
                                                "Tel as [تلفن] " & _
                                            "From List_Tel " & _
                                            "Where Len(Tel) > 2 " & _
                                            Filter & _
                                            SQL_Report
        RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        MSH.Initialize(SQL & " Order By Code_T", False, "", "", "", 0)
        MSH.Resize_Grid("100,150,300,250,120", "")

        ' The combo items come from the grid captions in SELECT order, so indexes 0 to 4 line up
        ' with the cases above; index 2 is the name column.
        If ComboBox1.Items.Count = 0 Then
            Dim A As Integer
            For A = 0 To MSH.Columns.Count - 1
                ComboBox1.Items.Add(MSH.Columns(A).Caption)
            Next
            ComboBox1.SelectedIndex = 2
        End If
        RALVELIN_Public.Mdl_Wait_Remove(Me)
        Exit Sub
' The wait message is removed before the error box appears, so it does not stay on the form.
L2:     RALVELIN_Public.Mdl_Wait_Remove(Me)
        RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text, True, "")
    End Sub
    Public Sub cmdFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFind.Click
        RENMENO()
    End Sub
    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdFind_Click(cmdFind, Nothing)
        End If
    End Sub
    Public Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelect.Click
        ' Rows whose code is below 1 or not numeric are ignored.
        If Val(MSH.CurrentDataRow(0)) < 1 Then Exit Sub
        ' Appending an empty string turns a null phone value into text before the quotes are
        ' doubled.
        Dim Filter As String = " Where Tel = '" & Replace(MSH.CurrentDataRow("تلفن") & "", "'", "''") & "'"
        subMain.MDL_Form_Load(Me, New frm_Prv(Filter, 16, "گزارش تماسهای " & MSH.CurrentDataRow("نام"), Nothing), False, True)
    End Sub
End Class
