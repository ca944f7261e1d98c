Imports RALVELIN.Data.Databank
''' <summary>گزارش کاربران: عملیات ثبت شده کاربران (User_Opr) از تاریخی تا تاریخی.</summary>
Public Class frm_ST_G_User
    Inherits RALVELIN.Tools.Form
    Friend WithEvents Z_Date1 As New Amval.Z_Date With {.Location = New Point(340, 10), .Size = New Size(150, 30)}
    Friend WithEvents Z_Date2 As New Amval.Z_Date With {.Location = New Point(180, 10), .Size = New Size(150, 30)}
    Friend WithEvents CmdReport As New Button With {.Text = "گزارش", .Location = New Point(70, 8), .Size = New Size(100, 35)}
    Friend WithEvents DGW As New DataGridView With {.Location = New Point(10, 50), .Size = New Size(780, 400), .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Name = "frm_ST_G_User"
        Text = "گزارش كاربران"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(800, 460)
        Controls.AddRange(New Control() {Z_Date1, Z_Date2, CmdReport, DGW})
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
    End Sub
    Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReport.Click
        Dim Dt As New DataTable
        Dim Params() As RALVELIN_Parametr = {New RALVELIN_Parametr("@Date1", SqlDbType.NVarChar, Z_Date1.Text), New RALVELIN_Parametr("@Date2", SqlDbType.NVarChar, Z_Date2.Text)}
        If RALVELIN_Data.Open_Data(Me, Dt, "Select O.Code_User as [كد كاربر], Name_User as [نام كاربر], DTF as [تاريخ], Time_SU as [ساعت], Name_Com as [كامپيوتر], Code_SU as [كد], Matn_SU as [فرم], Noe_SU as [عمليات] From User_Opr O Inner Join User_Setting U On O.Code_User = U.Code_User Where DTF Between @Date1 And @Date2 Order By ID_SU", Params) Then DGW.DataSource = Dt
    End Sub
End Class
