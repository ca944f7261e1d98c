' frm_D_Designer's InitializeComponent (its designer files hold only field declarations): it builds
' the dashboard designer surface and the view page its constructors show.
Partial Public Class frm_D_Designer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Z_Dashboard = New DevExpress.DashboardWin.DashboardDesigner()
        Me.ViewRibbonPage1 = New DevExpress.DashboardWin.Bars.ViewRibbonPage()
        Me.SuspendLayout()
        '
        'Z_Dashboard
        '
        Me.Z_Dashboard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Dashboard.Name = "Z_Dashboard"
        Me.ViewRibbonPage1.Name = "ViewRibbonPage1"
        '
        'frm_D_Designer
        '
        Me.ClientSize = New System.Drawing.Size(1151, 596)
        Me.Controls.Add(Me.Z_Dashboard)
        Me.Name = "frm_D_Designer"
        Me.Text = "Dashboard Designer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
    End Sub
End Class
