Imports RALVELIN.Public

Namespace RALVELIN.SMS

''' <summary>
''' The placeholder list beside a message text: one button per field of each list (its caption);
''' a click puts the field's @key@ into the text at the caret.
''' </summary>
Public Class Z_Magic_SMS
    Inherits System.Windows.Forms.UserControl

    Private ReadOnly Pnl As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
    Private Txt As TextBoxBase

    Public Sub New()
        RightToLeft = RightToLeft.Yes
        Size = New Size(175, 408)
        Controls.Add(Pnl)
    End Sub

    Public Sub Z_Magic_SMS_Load(Txt As TextBoxBase, Items() As Magic_SMS)
        Me.Txt = Txt
        Pnl.Controls.Clear()
        If Items Is Nothing Then Exit Sub
        For Each M As Magic_SMS In Items
            Pnl.Controls.Add(New Label With {.Text = M.Caption, .AutoSize = False, .Width = Pnl.Width - 25, .Font = New Font(Font, FontStyle.Bold)})
            For Each I As Magic_SMS.Magic_Item In M.Items
                Dim B As New Button With {.Text = I.Caption, .Tag = I.Key, .Width = Pnl.Width - 25, .FlatStyle = FlatStyle.Flat}
                AddHandler B.Click, AddressOf Key_Click
                Pnl.Controls.Add(B)
            Next
        Next
    End Sub

    Private Sub Key_Click(sender As Object, e As EventArgs)
        If Txt Is Nothing Then Exit Sub
        Dim Key As String = CStr(CType(sender, Control).Tag)
        Dim At As Integer = Txt.SelectionStart
        Txt.Text = Txt.Text.Insert(At, Key)
        Txt.SelectionStart = At + Key.Length
        Txt.Focus()
    End Sub

End Class
End Namespace
