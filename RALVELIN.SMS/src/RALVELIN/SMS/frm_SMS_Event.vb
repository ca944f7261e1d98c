Namespace RALVELIN.SMS

''' <summary>
''' One message, shown modally as soon as it is made. Mode True writes a message for Z_SMS.One_Send
''' (the mobile, the text unless the send type locks it, a template and the users it is copied to);
''' Mode False shows a received one, with reply, its contact and a call record from it.
''' </summary>
Public Class frm_SMS_Event
    Inherits System.Windows.Forms.Form

    Private ReadOnly Z As Z_SMS
    Private ReadOnly Mode As Boolean
    Private ReadOnly Item As ZE_SMS

    Public Sub New(Z As Z_SMS, Mode As Boolean, Item As ZE_SMS)
        Me.Z = Z
        Me.Mode = Mode
        Me.Item = Item
        InitializeComponent()
        txt_Mobile.Text = Item.Mobile
        txt_Matn.Text = Item.Matn
        If Item.Mobile <> Nothing Then lbl_Name.Text = Z.Find_Name(Item.Mobile, Item.Code_SMS)
        If Mode Then
            Text = "ارسال پیامک"
            txt_Matn.ReadOnly = Z.Noe_Send = 1
            cmd_Template.Enabled = Not txt_Matn.ReadOnly
            Dim dt As New DataTable
            If Z.SQL_User_List <> Nothing AndAlso Data_Obj.Open_Data(Me, dt, Z.SQL_User_List, False) Then
                For Each R As DataRow In dt.Rows
                    clb_User.Items.Add(New User_Item With {.Code = R(0), .Name = R(1) & ""})
                Next
            End If
        Else
            Text = "پیامک دریافتی"
            txt_Mobile.ReadOnly = True
            txt_Matn.ReadOnly = True
            cmd_OK.Text = "پاسخ"
            cmd_Template.Visible = False
            clb_User.Visible = False
        End If
        ShowDialog()
    End Sub

    Private Class User_Item
        Public Code As Long
        Public Name As String
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Private Sub txt_Matn_TextChanged(sender As Object, e As EventArgs) Handles txt_Matn.TextChanged
        lbl_Count.Text = txt_Matn.TextLength & " حرف، " & SMS_INT.Split_Matn(txt_Matn.Text, Z.Engine.Len_Send).Length & " پیامک"
    End Sub

    Private Sub cmd_Template_Click(sender As Object, e As EventArgs) Handles cmd_Template.Click
        Dim S As String = Select_Template(Me, Z.Items)
        If S <> Nothing Then txt_Matn.Text = S
    End Sub

    Private Sub cmd_OK_Click(sender As Object, e As EventArgs) Handles cmd_OK.Click
        If Not Mode Then
            Close()
            Z.One_Send(Owner, Z.Items, Item.Code_SMS, Item.Mobile)
            Exit Sub
        End If
        If txt_Mobile.Text.Trim = "" OrElse txt_Matn.Text.Trim = "" Then
            Err_Obj.MDL_MsgBox("شماره همراه و متن پیامک را وارد نمایید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Text)
            Exit Sub
        End If
        If Item.Mobile <> txt_Mobile.Text.Trim Then Item.Code_SMS = 0
        Item.Mobile = txt_Mobile.Text.Trim
        Item.Matn = txt_Matn.Text
        Z.Copy_Users = String.Join(",", clb_User.CheckedItems.Cast(Of User_Item).Select(Function(x) x.Code))
        DialogResult = DialogResult.OK
    End Sub

    Private Sub cmd_Contact_Click(sender As Object, e As EventArgs) Handles cmd_Contact.Click
        Z.Show_Contact(Item)
    End Sub

    Private Sub cmd_Tamas_Click(sender As Object, e As EventArgs) Handles cmd_Tamas.Click
        Z.Show_Tamas(Item)
    End Sub

#Region "Controls"
    Friend WithEvents txt_Mobile As New TextBox With {.Location = New Point(180, 12), .Size = New Size(200, 22)}
    Friend WithEvents lbl_Name As New Label With {.Location = New Point(12, 15), .Size = New Size(160, 20)}
    Friend WithEvents txt_Matn As New TextBox With {.Location = New Point(180, 42), .Size = New Size(290, 150), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend WithEvents lbl_Count As New Label With {.Location = New Point(180, 196), .Size = New Size(290, 20)}
    Friend WithEvents clb_User As New CheckedListBox With {.Location = New Point(12, 42), .Size = New Size(160, 150), .CheckOnClick = True}
    Friend WithEvents cmd_OK As New Button With {.Location = New Point(390, 225), .Size = New Size(80, 28), .Text = "ارسال"}
    Friend WithEvents cmd_Template As New Button With {.Location = New Point(305, 225), .Size = New Size(80, 28), .Text = "الگوها"}
    Friend WithEvents cmd_Contact As New Button With {.Location = New Point(180, 225), .Size = New Size(80, 28), .Text = "مخاطب"}
    Friend WithEvents cmd_Tamas As New Button With {.Location = New Point(95, 225), .Size = New Size(80, 28), .Text = "ثبت تماس"}
    Friend WithEvents cmd_Exit As New Button With {.Location = New Point(12, 225), .Size = New Size(78, 28), .Text = "خروج", .DialogResult = DialogResult.Cancel}

    Private Sub InitializeComponent()
        SuspendLayout()
        Controls.AddRange(New Control() {txt_Mobile, lbl_Name, txt_Matn, lbl_Count, clb_User, cmd_OK, cmd_Template, cmd_Contact, cmd_Tamas, cmd_Exit,
                                         New Label With {.Text = "شماره همراه:", .Location = New Point(385, 15), .Size = New Size(85, 20)}})
        CancelButton = cmd_Exit
        ClientSize = New Size(482, 265)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        ResumeLayout(False)
    End Sub
#End Region

End Class
End Namespace
