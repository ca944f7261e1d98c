' Date box whose calendar click sets its Text to what MDL_K_Taghvim returns for its form and
' current text.
Partial Public Class Z_Date
    Inherits RALVELIN.Tools.Z_Date
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Calend_Clicks(ByVal sender As Z_Date, ByVal e As EventArgs) Handles MyBase.Z_Calend_Click
        sender.Text = CStr(MDL_K_Taghvim(sender.FindForm, sender.Text))
    End Sub
End Class
