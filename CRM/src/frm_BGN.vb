Imports RALVELIN.Data.Databank

''' <summary>
''' بایگانی یک سند فهرست (BGN = 2). با تایید، سند بایگانی و فرم با OK بسته می شود.
''' </summary>
Public Class frm_BGN
    Inherits RALVELIN.Tools.Form
    Protected BGN As Integer = 2
    Private ReadOnly Name_Table, Name_Code As String
    Private ReadOnly Code_Data As Long
    Protected ReadOnly lblMatn As New Label With {.Dock = DockStyle.Top, .Height = 60, .TextAlign = ContentAlignment.MiddleCenter}
    Private ReadOnly CmdSave As New System.Windows.Forms.Button With {.Text = "تایید", .Width = 90}
    Private ReadOnly CmdExit As New System.Windows.Forms.Button With {.Text = "انصراف", .Width = 90, .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal Name_Table As String, ByVal Name_Code As String, ByVal Code_Data As Long, ByVal Name_Data As Object)
        Me.Name_Table = Name_Table
        Me.Name_Code = Name_Code
        Me.Code_Data = Code_Data
        Text = "بایگانی"
        lblMatn.Text = "«" & E_Public.Null_Load(Name_Data) & "» بایگانی شود؟"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(320, 110)
        CmdSave.Location = New Point(170, 70)
        CmdExit.Location = New Point(60, 70)
        Controls.AddRange(New Control() {lblMatn, CmdSave, CmdExit})
        AcceptButton = CmdSave
        CancelButton = CmdExit
        AddHandler CmdSave.Click, AddressOf CmdSave_Click
        MdlsGraphic.Mdl_GraphicLoad(Me, Name, 0)
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        If E_User.Mdl_User_FormS("User_BGN", True) = False Then Exit Sub
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@BGN", SqlDbType.TinyInt, BGN)
        Params.Add("@Code_Data", SqlDbType.BigInt, Code_Data)
        If E_Data.ExecuteNonquery(Me, "Update " & Name_Table & " Set BGN = @BGN Where " & Name_Code & " = @Code_Data", CommandType.Text, Params.Params, True) Then
            E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Edit, Code_Data, Text)
            DialogResult = DialogResult.OK
        End If
    End Sub
End Class

''' <summary>فعال سازی دوباره سند بایگانی شده (BGN = 1).</summary>
Public Class frm_Active
    Inherits frm_BGN
    Public Sub New(ByVal Name_Table As String, ByVal Name_Code As String, ByVal Code_Data As Long, ByVal Name_Data As Object)
        MyBase.New(Name_Table, Name_Code, Code_Data, Name_Data)
        BGN = 1
        Text = "فعال سازی"
        lblMatn.Text = "«" & E_Public.Null_Load(Name_Data) & "» دوباره فعال شود؟"
    End Sub
End Class
