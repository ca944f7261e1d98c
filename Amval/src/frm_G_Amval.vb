''' <summary>
''' گزارش اموال: کارت اموالی که کد آنها در بازه و (اگر زده شود) تاریخ بهره برداری آنها در بازه است، با
''' ارزش دفتری، ذخیره استهلاک و وضعیت هر یک (گزارش AT_Amval).
''' </summary>
Public Class frm_G_Amval
    Inherits RALVELIN.Tools.Form
    Friend WithEvents Z_Amval1 As New Amval.Z_SH With {.Caption = "از اموال:", .Noe_Form = Z_SH.Noe_RENMENO.T_Amval, .Location = New Point(10, 10), .Size = New Size(480, 36)}
    Friend WithEvents Z_Amval2 As New Amval.Z_SH With {.Caption = "تا اموال:", .Noe_Form = Z_SH.Noe_RENMENO.T_Amval, .Location = New Point(10, 50), .Size = New Size(480, 36)}
    Friend WithEvents CHB_Date As New RALVELIN.Tools.Checkbox With {.Text = "تاریخ بهره برداری", .Location = New Point(330, 95), .Size = New Size(160, 30)}
    Friend WithEvents Z_Date1 As New Amval.Z_Date With {.Location = New Point(170, 95), .Size = New Size(150, 30)}
    Friend WithEvents Z_Date2 As New Amval.Z_Date With {.Location = New Point(10, 95), .Size = New Size(150, 30)}
    Friend WithEvents CmdReport As New Button With {.Text = "گزارش", .Location = New Point(390, 140), .Size = New Size(100, 35)}

    Public Sub New()
        Name = "frm_G_Amval"
        Text = "گزارش اموال"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(500, 185)
        Controls.AddRange(New Control() {Z_Amval1, Z_Amval2, CHB_Date, Z_Date1, Z_Date2, CmdReport})
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
    End Sub

    ''' <summary>The asset filter; an empty bound leaves that side open.</summary>
    Public Function Filter_SQL() As String
        Filter_SQL = " Where AT_Amval.Code_Amval > 0"
        If Z_Amval1.Val_ID > 0 Then Filter_SQL &= " AND AT_Amval.Code_Amval >= " & Z_Amval1.Val_ID
        If Z_Amval2.Val_ID > 0 Then Filter_SQL &= " AND AT_Amval.Code_Amval <= " & Z_Amval2.Val_ID
        If CHB_Date.Checked Then Filter_SQL &= " AND Date_B Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "'"
    End Function
    Private Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReport.Click
        Mdl_Reprot_Load(Me, New DataSet, "AT_Amval", Text, Filter_SQL())
    End Sub
End Class
