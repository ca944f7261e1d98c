Imports RALVELIN.Public

Namespace RALVELIN.SMS

''' <summary>
''' Bulk SMS to the rows of a recipient view (columns Code_SMS, Onvan, Name_SMS, Mobile, as the
''' program's temporary views give them), filtered by Where_Str (" AND ..."). A number is listed once
''' (the same mobile in any of its forms). Each checked recipient gets Matn with its own placeholder
''' values, queued and sent in batches through Z_SMS. A send answers DialogResult.Yes.
''' </summary>
Public Class frm_SMS_All
    Inherits System.Windows.Forms.Form

    Private ReadOnly Z As Z_SMS
    Private ReadOnly Items() As Magic_SMS
    Private ReadOnly dt As New DataTable

    Public Sub New(Name_View As String, Z As Z_SMS, Items() As Magic_SMS, Matn As String, Where_Str As String)
        Me.Z = Z
        Me.Items = If(Items, New Magic_SMS() {})
        InitializeComponent()
        txt_Matn.Text = Matn
        Z_Magic_SMS1.Z_Magic_SMS_Load(txt_Matn, Me.Items)
        If Get_Data_Table(Me, dt, "Select Code_SMS, Onvan, Name_SMS, Mobile From " & Name_View & " Where 1 = 1" & Where_Str, Nothing, True) Then
            Delete_Tekrar(dt)
            dt.Columns.Add("Send", GetType(Boolean)).SetOrdinal(0)
            For Each R As DataRow In dt.Rows
                R("Send") = True
            Next
            DGV.DataSource = dt
            DGV.Columns("Code_SMS").Visible = False
            DGV.Columns("Onvan").HeaderText = "عنوان"
            DGV.Columns("Name_SMS").HeaderText = "نام"
            DGV.Columns("Mobile").HeaderText = "شماره همراه"
            DGV.Columns("Send").HeaderText = "ارسال"
        End If
        lbl_Count.Text = dt.Rows.Count & " گیرنده"
    End Sub

    ''' <summary>Drops rows without a mobile and every row after the first of the same mobile.</summary>
    Private Shared Sub Delete_Tekrar(dt As DataTable)
        Dim Seen As New HashSet(Of String)
        For Each R As DataRow In dt.Rows.Cast(Of DataRow).ToArray
            Dim M As String = Format_Mobile(Trim(R("Mobile") & ""))
            If M = "" OrElse Not Seen.Add(M) Then dt.Rows.Remove(R)
        Next
        dt.AcceptChanges()
    End Sub

    Private Sub cmd_Template_Click(sender As Object, e As EventArgs) Handles cmd_Template.Click
        Dim S As String = Select_Template(Me, Items)
        If S <> Nothing Then txt_Matn.Text = S
    End Sub

    Private Sub cmd_Send_Click(sender As Object, e As EventArgs) Handles cmd_Send.Click
        DGV.EndEdit()
        Dim Rows = dt.Rows.Cast(Of DataRow).Where(Function(r) CBool(r("Send"))).ToArray
        If txt_Matn.Text.Trim = "" OrElse Rows.Length = 0 Then
            Err_Obj.MDL_MsgBox("متن پیامک و گیرندگان را وارد نمایید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Text)
            Exit Sub
        End If
        Z.Z_Progress_Value = 0
        Try
            For i As Integer = 0 To Rows.Length - 1
                Dim Code As Long = Val(Pub.Null_Load(Rows(i)("Code_SMS")) & "")
                Dim Item As New ZE_SMS With {.Mobile = Trim(Rows(i)("Mobile")), .Code_SMS = Code,
                                             .Matn = If(Code > 0, Z.Replcae_SMS_Find(Items, txt_Matn.Text, Code), txt_Matn.Text)}
                If Items.Length > 0 Then Item.Noe_CRM = Items(Items.Length - 1).Noe_Form
                If Not Z.Queue_Item(Me, Item) Then Exit Sub
                Z.Z_Progress_Value = (i + 1) * 50 \ Rows.Length
            Next
            lbl_Count.Text = Z.Send_Saving() & " پیامک ارسال شد"
        Finally
            Z.Z_Progress_Value = -1
        End Try
        DialogResult = DialogResult.Yes
    End Sub

#Region "Controls"
    Friend WithEvents DGV As New DataGridView With {.Location = New Point(12, 12), .Size = New Size(420, 300), .AllowUserToAddRows = False, .AllowUserToDeleteRows = True,
                                                    .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents txt_Matn As New TextBox With {.Name = "txt_Matn", .Location = New Point(12, 320), .Size = New Size(420, 100), .Multiline = True, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents Z_Magic_SMS1 As New Z_Magic_SMS With {.Location = New Point(440, 12), .Size = New Size(175, 408), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents lbl_Count As New Label With {.Location = New Point(190, 432), .Size = New Size(240, 22), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmd_Send As New Button With {.Name = "cmd_Send", .Text = "ارسال", .Location = New Point(535, 428), .Size = New Size(80, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmd_Template As New Button With {.Text = "الگوها", .Location = New Point(450, 428), .Size = New Size(80, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmd_Exit As New Button With {.Text = "خروج", .Location = New Point(12, 428), .Size = New Size(80, 28), .DialogResult = DialogResult.Cancel, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}

    Private Sub InitializeComponent()
        SuspendLayout()
        Controls.AddRange(New Control() {DGV, txt_Matn, Z_Magic_SMS1, lbl_Count, cmd_Send, cmd_Template, cmd_Exit})
        CancelButton = cmd_Exit
        ClientSize = New Size(627, 466)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Text = "ارسال پیامک گروهی"
        ResumeLayout(False)
    End Sub
#End Region

End Class
End Namespace
