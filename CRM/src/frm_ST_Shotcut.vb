''' <summary>
''' ساخت یا اصلاح یک دکمه میانبر پنجره اصلی روی xBTN: عنوان، کلید میانبر، فرمی که باز می کند (Tag:
''' نام فهرست مجوزها که MDL_Short_Run اجرا می کند)، اندازه و رنگ. TableCode 0 دکمه تازه است.
''' با تایید Yes برمی گردد.
''' </summary>
Public Class frm_ST_Shotcut
    Inherits RALVELIN.Tools.Form
    Public TableCode As Long
    Public xBTN As New Button With {.Width = 120, .Height = 40, .FlatStyle = FlatStyle.Flat, .UseVisualStyleBackColor = False}
    Private ReadOnly txtCaption As New TextBox With {.Location = New Point(120, 12), .Width = 200}
    Private ReadOnly txtKey As New TextBox With {.Location = New Point(120, 42), .Width = 40, .MaxLength = 1}
    Private ReadOnly cmbOperation As New ComboBox With {.Location = New Point(120, 72), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly numWidth As New NumericUpDown With {.Location = New Point(120, 102), .Width = 70, .Minimum = 20, .Maximum = 600}
    Private ReadOnly numHeight As New NumericUpDown With {.Location = New Point(250, 102), .Width = 70, .Minimum = 20, .Maximum = 600}
    Private ReadOnly CmdColor As New System.Windows.Forms.Button With {.Text = "رنگ", .Location = New Point(120, 132), .Width = 70}
    Private ReadOnly CmdSave As New System.Windows.Forms.Button With {.Text = "تایید", .Location = New Point(230, 175), .Width = 90}
    Private ReadOnly CmdExit As New System.Windows.Forms.Button With {.Text = "انصراف", .Location = New Point(120, 175), .Width = 90, .DialogResult = DialogResult.Cancel}
    Private ReadOnly Names As New List(Of String)

    Public Sub New()
        Text = "کلید میانبر"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(340, 215)
        Dim Y As Integer = 15
        For Each Cap As String In {"عنوان:", "كليد:", "فرم:", "عرض / ارتفاع:"}
            Controls.Add(New Label With {.Text = Cap, .Location = New Point(10, Y), .Width = 100})
            Y += 30
        Next
        Controls.AddRange(New Control() {txtCaption, txtKey, cmbOperation, numWidth, numHeight, CmdColor, CmdSave, CmdExit})
        AcceptButton = CmdSave
        CancelButton = CmdExit
        AddHandler CmdColor.Click, AddressOf CmdColor_Click
        AddHandler CmdSave.Click, AddressOf CmdSave_Click
        AddHandler Load, AddressOf Frm_Load
        MdlsGraphic.Mdl_GraphicLoad(Me, Name, 0)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the screens and lists the catalogue shows (Visible) can be put on a button.
        cmbOperation.Items.Clear()
        Names.Clear()
        For Each Item As RALVELIN.Public.User.Z_Obj In E_User.Short_z_Obj
            If Item.zName <> Nothing AndAlso Item.Visible Then
                Names.Add(Item.zName)
                cmbOperation.Items.Add(Item.zCaption)
            End If
        Next
        txtCaption.Text = xBTN.Text
        txtKey.Text = xBTN.ShortKey
        cmbOperation.SelectedIndex = Names.IndexOf(CStr(xBTN.Tag))
        numWidth.Value = Math.Max(numWidth.Minimum, Math.Min(numWidth.Maximum, xBTN.Width))
        numHeight.Value = Math.Max(numHeight.Minimum, Math.Min(numHeight.Maximum, xBTN.Height))
        CmdColor.BackColor = xBTN.BackColor
    End Sub

    Private Sub CmdColor_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using Dlg As New ColorDialog With {.Color = CmdColor.BackColor}
            If Dlg.ShowDialog(Me) = DialogResult.OK Then CmdColor.BackColor = Dlg.Color
        End Using
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        If txtCaption.Text.Trim = "" Then E_Error.EmptyError(txtCaption, "عنوان") : Exit Sub
        If cmbOperation.SelectedIndex < 0 Then E_Error.EmptyError(cmbOperation, "فرم") : Exit Sub
        With xBTN
            .Text = txtCaption.Text.Trim
            .ShortKey = txtKey.Text
            .Tag = Names(cmbOperation.SelectedIndex)
            ' A new button is named after its operation; an edited one keeps its name.
            If TableCode = 0 Then .Name = "BTN_" & .Tag
            .Width = numWidth.Value
            .Height = numHeight.Value
            .BackColor = CmdColor.BackColor
        End With
        DialogResult = DialogResult.Yes
    End Sub
End Class
