' Renewal notice, shown by E_Lock when the lock's date is before the program's update date. It shows both
' dates and the lock's serial to quote to the maker. A renewal code is the maker's to make and to check,
' and no check of one is to be had here, so the form renews nothing: IS_OK stays False, SN_Date Nothing.
Public Class frm_Date
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Lock_Date As String, ByVal Date_Update As String, ByVal Serial As String, ByRef IS_OK As Boolean, ByRef SN_Date As String)
        MyBase.New()
        IS_OK = False
        SN_Date = Nothing
        Me.Text = "تمدید اشتراک"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(420, 160)
        Dim cmdExit As New System.Windows.Forms.Button With {.Text = "بستن", .DialogResult = System.Windows.Forms.DialogResult.Cancel, .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 36}
        Dim txtSerial As New System.Windows.Forms.TextBox With {.Text = Serial, .ReadOnly = True, .Dock = System.Windows.Forms.DockStyle.Top}
        Dim lblDate As New System.Windows.Forms.Label With {.Dock = System.Windows.Forms.DockStyle.Top, .Height = 80,
            .Text = "تاریخ قفل: " & Lock_Date & vbCrLf & "تاریخ بروزرسانی: " & Date_Update & vbCrLf & "جهت تمدید اشتراک، سریال قفل زیر را به شرکت سازنده اعلام نمایید"}
        Me.Controls.Add(txtSerial)
        Me.Controls.Add(lblDate)
        Me.Controls.Add(cmdExit)
        Me.CancelButton = cmdExit
        Me.ShowDialog()
        Me.Dispose()
    End Sub
End Class
