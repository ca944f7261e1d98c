Imports System.Windows.Forms

''' <summary>
''' Form showing two grids from the table named at construction, MSH_U and MSH_C, each with its own
''' add, edit and delete buttons; any change that reports success reloads both grids through
''' RENMENO.
''' </summary>
Public Class frm_AN_Copy
    Inherits RALVELIN.Tools.Form
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds the table name given to the constructor, which sets it before InitializeComponent so
    ''' the Load handler and all buttons can use it.
    ''' </summary>
    Dim xCls_Object As New Cls_C_Andicator_Copy
    Sub New(ByVal TMP_Ronevesht As String)

        xCls_Object.Z_Name_Table = TMP_Ronevesht
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        RENMENO()
    End Sub

    Private Sub cmdSNew_Click(sender As Object, e As EventArgs) Handles cmdSNew.Click

        ' True pairs with the MSH_U grid, as in cmdSEdit, and 0 stands where the edit handlers
        ' pass the selected row's key; the grids reload only when the detail form returns Yes.
        Dim xFrm As New frm_AN_Copy_Dtl(xCls_Object.Z_Name_Table, True, 0)

        If xFrm.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
            RENMENO()
        End If
        xFrm.Dispose()
    End Sub

    Private Sub cmdSNew2_Click(sender As Object, e As EventArgs) Handles cmdSNew2.Click

        ' False pairs with the MSH_C grid, matching cmdSEdit2.
        Dim xFrm As New frm_AN_Copy_Dtl(xCls_Object.Z_Name_Table, False, 0)

        If xFrm.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
            RENMENO()
        End If
        xFrm.Dispose()
    End Sub

    Private Sub cmdSEdit_Click(sender As Object, e As EventArgs) Handles cmdSEdit.Click

        ' Column 0 holds the row key that RENMENO hides; an empty grid or a key of zero or less
        ' opens nothing.
        If MSH_U.RowCount < 1 Then Exit Sub
        If MSH_U.CurrentValue(0) > 0 Then

            Dim xFrm As New frm_AN_Copy_Dtl(xCls_Object.Z_Name_Table, True, Val(MSH_U.CurrentDataRow(0)))

            If xFrm.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
                RENMENO()
            End If
            xFrm.Dispose()
        End If
    End Sub

    Private Sub cmdSEdit2_Click(sender As Object, e As EventArgs) Handles cmdSEdit2.Click

        If MSH_C.RowCount < 1 Then Exit Sub

        If MSH_C.CurrentValue(0) > 0 Then
            Dim xFrm As New frm_AN_Copy_Dtl(xCls_Object.Z_Name_Table, False, Val(MSH_C.CurrentDataRow(0)))
            If xFrm.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
                RENMENO()
            End If
            xFrm.Dispose()
        End If
    End Sub

    Private Sub cmdSDelete_Click(sender As Object, e As EventArgs) Handles cmdSDelete.Click

        If MSH_U.RowCount < 1 Then Exit Sub
        If MSH_U.CurrentValue(0) > 0 Then
            ' Passes the table, its key column and the selected key; the grids reload only when
            ' the delete returns True.
            If MdlsPoblic.E_Data.MsgBox_Delete(Me, xCls_Object.Z_Name_Table, xCls_Object.Z_Name_PK, Val(MSH_U.CurrentDataRow(0)), "", "", True, False) Then
                RENMENO()
            End If
        End If
    End Sub

    Private Sub cmdSDelete2_Click(sender As Object, e As EventArgs) Handles cmdSDelete2.Click

        If MSH_C.RowCount < 1 Then Exit Sub

        If MSH_C.CurrentValue(0) > 0 Then
            If MdlsPoblic.E_Data.MsgBox_Delete(Me, xCls_Object.Z_Name_Table, xCls_Object.Z_Name_PK, Val(MSH_C.CurrentDataRow(0)), "", "", True, False) Then
                RENMENO()
            End If
        End If
    End Sub
    Private Sub RENMENO()
        Dim DT As New DataTable
        ' If the first load fails, MSH_C is not reloaded either and both grids keep their earlier
        ' rows.
        If Not MdlsPoblic.E_Data.Open_Data(Me, DT, xCls_Object.RENMENO_Users(), True) Then Exit Sub

        MSH_U.Initialize_DB(DT, False, "", "", "")
        ' Hidden but kept first, because the edit and delete handlers read the key from column 0.
        MSH_U.Columns(0).Visible = False

        ' A new table, so MSH_C is not bound to the table that MSH_U shows.
        DT = New DataTable
        If Not MdlsPoblic.E_Data.Open_Data(Me, DT, xCls_Object.RENMENO_Contact(), True) Then Exit Sub
        MSH_C.Initialize_DB(DT, False, "", "", "")
        MSH_C.Columns(0).Visible = False
    End Sub

    Public Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Dispose()
    End Sub
End Class
