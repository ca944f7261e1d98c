' A detail form that edits one row of a table whose name is passed in, with row ID 0 meaning a new
' row. On load, a positive ID makes L_data read the row into the fields and switch to edit mode.
' Saving runs validation, then S_Data builds an UPDATE or an INSERT from the field values
' depending on EditMode. After a successful save, Empty resets the form to insert mode, and the
' owning form is asked to refresh.
#Region "Option & import"
Option Explicit On
Imports System.Data.SqlClient
#End Region


Public Class frm_T_Amval_Dtl
#Region "Define"

    Dim TableCode As Long
    Dim TableName As String
    Dim Parent_Code As Long
    ''' <summary>
    ''' Set to True only when L_data finds the row, and cleared again by Empty.
    ''' </summary>
    Dim EditMode As Boolean = False
#End Region

#Region "Load"
    ''' <summary>
    ''' With the default TableCode of 0, Frm_Load skips reading and the first save inserts.
    ''' </summary>
    Sub New(ByVal Parent_Code As Long, ByVal TableName As String, Optional ByVal TableCode As Long = 0)
        Me.Parent_Code = Parent_Code
        Me.TableName = TableName
        Me.TableCode = TableCode
        ' Initialization of FORM Componants
        Me.InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then L_data()
    End Sub
#End Region

#Region "L-Data"
    Sub L_data()
        On Error GoTo L0
        Dim SQLDB_Adapter As SqlClient.SqlDataAdapter = Nothing
        Dim Tbl As System.Data.DataTable
        Dim DS As New DataSet
        ' Open_Data fills DS under the table name "DB", which is read back below; on failure the
        ' form stays empty in insert mode.
        If RALVELIN_Data.Open_Data(Me, DS, "Select Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ from " & TableName & " Where ID_AJ = " & TableCode, SQLDB_Adapter, "DB") = False Then _
       Exit Sub
        Tbl = DS.Tables("DB")
        ' If no row matches the ID, EditMode stays False, so saving inserts a new row instead of
        ' updating.
        If Tbl.Rows.Count = 0 Then Exit Sub

        EditMode = True
        txtSharh.Text = Tbl.Rows(0).Item("Sharh_AJ").ToString
        txtNUM.Text = CStr(Val(Tbl.Rows(0).Item("Num_AJ")))
        Z_Vahed.ID = CLng(Tbl.Rows(0).Item("Code_AT_Vahed"))
        Z_Date3.Text = Tbl.Rows(0).Item("Date_AJ").ToString
        txtMatn.Text = Tbl.Rows(0).Item("Mant_AJ").ToString
        Tbl = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
#End Region

#Region "S.Data"
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SqlUp As String = ""
        If EditMode = True Then
            SqlUp = " Update " & TableName & " Set "
            ' Doubling single quotes keeps the text inside its SQL literal, e.g. it's becomes
            ' 'it''s'.
            SqlUp &= "  Sharh_AJ = '" & txtSharh.Text.Trim.Replace("'", "''") & "'"
            SqlUp &= ", Num_AJ = " & Val(txtNUM.Text)
            SqlUp &= ", Code_AT_Vahed = " & Val(Z_Vahed.ID)
            SqlUp &= ", Date_AJ = '" & Z_Date3.Text.Trim.Replace("'", "''") & "'"
            SqlUp &= ", Mant_AJ = '" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SqlUp &= "  Where ID_AJ =" & TableCode
        Else
            SqlUp = "Insert into " & TableName & " (Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ) values("
            SqlUp &= " '" & txtSharh.Text.Trim.Replace("'", "''") & "'"
            SqlUp &= ", " & Val(txtNUM.Text)
            SqlUp &= ", " & Val(Z_Vahed.ID)
            SqlUp &= ", '" & Z_Date3.Text.Replace("'", "''") & "'"
            SqlUp &= ", '" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SqlUp &= ")"
        End If
        ' On failure it returns before Empty, so the user's input stays on screen for another try.
        If RALVELIN_Data.Sql_Command(Me, SqlUp, True, "", Nothing) = False Then Return False

        ' This resets TableCode and EditMode, so after an edit the next save inserts a new row.
        Empty()
        Dim OwnerForm As Object = Me.Owner
        ' Late-bound call: the owner must be set and expose a public RENMENO, or the error box shows
        ' after the row is already saved and the fields cleared.
        OwnerForm.RENMENO()
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

#End Region

#Region "Empty"
    Private Sub Empty()
        Me.txtNUM.Clear()
        Me.txtMatn.Clear()
        Me.txtSharh.Clear()
        Me.Z_Vahed.Clear()

        TableCode = 0
        EditMode = False
    End Sub
#End Region

#Region "Click"

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks run in order, and the first failure cancels the save.
        If Not txtSharh.Check_Validate(Nothing) Then Exit Sub
        If Not txtNUM.Check_Validate(Nothing) Then Exit Sub
        If Not Z_Vahed.Check_Validate() Then Exit Sub

        S_Data()
        txtSharh.Focus()
    End Sub

#End Region

End Class
