Imports RALVELIN.Public

Namespace RALVELIN.SMS

''' <summary>
''' Picks an SMS template (SMS_Template), shown modally as soon as it is made: Code gets the chosen
''' template's code (unchanged when none is chosen). Find_Str filters the names; the text is previewed
''' with the placeholders of Items shown by their captions.
''' </summary>
Public Class frm_Select
    Inherits System.Windows.Forms.Form

    Private ReadOnly Items() As Magic_SMS
    Private ReadOnly dt As New DataTable

    Public Sub New(Items() As Magic_SMS, Find_Str As String, ByRef Code As Long)
        Me.Items = If(Items, New Magic_SMS() {})
        InitializeComponent()
        txt_Find.Text = Find_Str
        Fill()
        If ShowDialog() = DialogResult.OK AndAlso lst_Template.SelectedIndex >= 0 Then Code = dt.Rows(lst_Template.SelectedIndex)(0)
    End Sub

    Private Sub Fill()
        Dim CR As New EMVC.Subs.Cls_SMS_Template
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        prm.Add("@Find", SqlDbType.NVarChar, "%" & txt_Find.Text & "%")
        dt.Clear()
        dt.Columns.Clear()
        Get_Data_Table(Me, dt, "Select " & CR.Code_SMS_Template.DB_Name & "," & CR.Name_SMS_Template.DB_Name & "," & CR.Matn_SMS_Template.DB_Name &
                               " From " & CR.Z_Name_Table & " Where " & CR.Name_SMS_Template.DB_Name & " Like @Find Order By " & CR.Name_SMS_Template.DB_Name, prm.Params, True)
        lst_Template.Items.Clear()
        For Each R As DataRow In dt.Rows
            lst_Template.Items.Add(R(1) & "")
        Next
    End Sub

    Private Sub txt_Find_TextChanged(sender As Object, e As EventArgs) Handles txt_Find.TextChanged
        If IsHandleCreated Then Fill()
    End Sub

    Private Sub lst_Template_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lst_Template.SelectedIndexChanged
        If lst_Template.SelectedIndex < 0 Then Exit Sub
        Dim S As String = dt.Rows(lst_Template.SelectedIndex)(2) & ""
        For Each M As Magic_SMS In Items
            For Each I As Magic_SMS.Magic_Item In M.Items
                S = S.Replace(I.Key, "«" & I.Caption & "»")
            Next
        Next
        txt_Matn.Text = S
    End Sub

    Private Sub lst_Template_DoubleClick(sender As Object, e As EventArgs) Handles lst_Template.DoubleClick
        If lst_Template.SelectedIndex >= 0 Then DialogResult = DialogResult.OK
    End Sub

#Region "Controls"
    Friend WithEvents txt_Find As New TextBox With {.Location = New Point(12, 12), .Size = New Size(300, 22)}
    Friend WithEvents lst_Template As New ListBox With {.Location = New Point(12, 40), .Size = New Size(300, 200)}
    Friend WithEvents txt_Matn As New TextBox With {.Location = New Point(320, 12), .Size = New Size(260, 228), .Multiline = True, .ReadOnly = True}
    Friend WithEvents cmd_OK As New Button With {.Location = New Point(500, 248), .Size = New Size(80, 28), .Text = "انتخاب", .DialogResult = DialogResult.OK}
    Friend WithEvents cmd_Exit As New Button With {.Location = New Point(12, 248), .Size = New Size(80, 28), .Text = "خروج", .DialogResult = DialogResult.Cancel}

    Private Sub InitializeComponent()
        SuspendLayout()
        Controls.AddRange(New Control() {txt_Find, lst_Template, txt_Matn, cmd_OK, cmd_Exit})
        AcceptButton = cmd_OK
        CancelButton = cmd_Exit
        ClientSize = New Size(592, 288)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Text = "الگوهای پیامک"
        ResumeLayout(False)
    End Sub
#End Region

End Class
End Namespace
