Namespace RALVELIN.Email
''' <summary>
''' Received e-mails (menu "ایمیلهای دریافتی", 483 frm_Email_Recive_List): the rows of Email_Recive,
''' newest first; the chosen one opens with Z_Email.Email_Recive_Show. Given the table Email_Send, the
''' sent ones (menu "ایمیلهای ارسالی").
''' </summary>
Public Class frm_Email_Recive_List
    Private ReadOnly Z As Z_Email
    Private ReadOnly Table As String

    Public Sub New(ByVal Z As Z_Email, Optional ByVal Table As String = "Email_Recive")
        InitializeComponent()
        Me.Z = Z
        Me.Table = Table
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        L_Data()
    End Sub

    Public Sub L_Data()
        Dim DT As New DataTable
        If Not Z.E_Data.Open_Data(Me, DT, "SELECT Code_Mail AS [کد], Date_Mail, From_Mail AS [فرستنده], Name_Mail AS [نام], Subject_Mail AS [موضوع] " &
                                  "FROM " & Table & " ORDER BY Code_Mail DESC") Then Exit Sub
        ' Dates show in the Persian calendar.
        DT.Columns.Add("تاریخ", GetType(String)).SetOrdinal(1)
        For Each Row As DataRow In DT.Rows
            If Not IsDBNull(Row("Date_Mail")) Then Row("تاریخ") = Z.E_Date.Mdl_Date_Load(CDate(Row("Date_Mail")))
        Next
        DT.Columns.Remove("Date_Mail")
        DGW.DataSource = DT
    End Sub

    Private Function Current_Code() As Long
        If DGW.CurrentRow Is Nothing Then Return 0
        Return CLng(DGW.CurrentRow.Cells(0).Value)
    End Function

    Public Sub cmdShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdShow.Click, DGW.CellDoubleClick
        If Current_Code() = 0 Then Exit Sub
        Z.Email_Recive_Show(Me, Current_Code, Table)
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRefresh.Click
        L_Data()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
