''' <summary>
''' پیش نمایش گزارش: ردیفهای نمای گزارش (یا گردش و پلاکهای یک اموال) در جدول، با چاپ. Filter با " AND"
''' آغاز می شود؛ در گزارش استهلاک شرط دوره است.
''' </summary>
Public Class frm_Prv
    Inherits RALVELIN.Tools.Form
    Public Enum Noe_Prv
        Gardesh = 1
        Pelak = 2
        Faktor = 3
        Jamdar = 4
        Estehlak = 5
        Enteghal = 6
        Tahvil = 7
    End Enum
    Dim Name_View As String
    Dim Noe_Report As Noe_Prv
    Dim Filter As String
    Friend WithEvents DGW As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents cmdPrint As New Button With {.Text = "چاپ", .Dock = DockStyle.Bottom}

    Public Sub New(ByVal Name_View As String, ByVal Noe_Report As Noe_Prv, ByVal zCaption As String, Optional ByVal Filter As String = Nothing)
        Me.Name_View = Name_View
        Me.Noe_Report = Noe_Report
        Me.Filter = Filter
        Name = "frm_Prv"
        Text = zCaption
        RightToLeft = RightToLeft.Yes
        Size = New Size(1000, 600)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(DGW)
        Controls.Add(cmdPrint)
    End Sub

    ''' <summary>The rows are read while the report view still stands (its form drops it once this one closes).</summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        RALVELIN_Data.RENMENO(Me, DGW, Report_SQL())
    End Sub
    Public Function Report_SQL() As String
        Select Case Noe_Report
            Case Noe_Prv.Estehlak
                Return "Select E.*, Name_Amval From A_Estehlak E Inner Join AT_Amval A On A.Code_Amval = E.Code_Amval Where E.Code_Amval In (Select Code_Amval From " & Name_View & ") " & Filter & " Order By E.Code_Amval, Date_Estehlak"
            Case Noe_Prv.Gardesh
                Return "Select * From " & Name_View & " Where 1 = 1 " & Filter & " Order By Date_A"
            Case Else
                Return "Select * From " & Name_View & " Where 1 = 1 " & Filter
        End Select
    End Function

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        If Noe_Report = Noe_Prv.Jamdar Then
            MDL_Print_Jamdar(Me, Name_View)
        Else
            Dim DS As New DataSet
            DS.Tables.Add(CType(DGW.DataSource, DataTable).Copy)
            DS.Tables(0).TableName = Text
            Mdl_Reprot_Load(Me, DS, "G_" & Noe_Report.ToString, Text)
        End If
    End Sub
End Class
