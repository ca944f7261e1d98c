''' <summary>
''' An About window that shows the caption passed to its constructor and the version from E_Public,
''' takes shared colours, disposes itself when closing or on Exit, and opens a contact window from
''' its Contact button.
''' </summary>
Public Class frm_About
    Private Sub DispoForm(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Public Sub New(ByVal Soft_Caption As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = zForm_BackColor
        CmdContact.BackColor = zcmd_BackColor
        CmdExit.BackColor = zcmd_BackColor


        Me.TextBox1.Text = Soft_Caption
        Me.TextBox3.Text = E_Public.Version

    End Sub

    Private Sub frm_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CmdContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdContact.Click
        Dim f As New frm_Contact
        ' Passing Me makes this form the owner, and Show returns at once.
        f.Show(Me)

    End Sub
End Class
