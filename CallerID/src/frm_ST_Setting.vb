''' <summary>
''' Edits the single Setting row whose Code_Set is 1. Loading fills the three text boxes and Z_Pic1
''' from that row, and Save writes the text back, then the logo if one is shown, and reloads the
''' settings through Mdl_Setting_Data_load. Enter moves focus from field to field.
''' </summary>
Public Class frm_ST_Setting
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call L_data()
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If txtname.Text = "" Then
            RALVELIN_Error.EmptyError(txtname, Label2.Text, "")
            Exit Sub
        End If

        ' S_Data returns True only when the update succeeds; setting DialogResult to Yes then
        ' closes the form. On failure the form stays open and focus goes back to txtname.
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Exit Sub
        End If
        Call Focus_(txtname)
    End Sub
    Public Sub L_data()
        On Error GoTo L0

        Dim DS As New DataSet
        If Not RALVELIN_Data.Open_Data(Me, DS, "Select * from Setting Where Code_Set = 1") Then Exit Sub
        ' If no row has Code_Set 1, the fields keep their designer values. Any runtime error jumps
        ' to L0 and is reported with a tag built from the method name and the form title.
        If DS.Tables(0).Rows.Count = 0 Then Exit Sub

        txtname.Text = DS.Tables(0).Rows(0)("Titr_Report").ToString
        txtmatn.Text = DS.Tables(0).Rows(0)("Company_Desc").ToString
        txtadd.Text = DS.Tables(0).Rows(0)("Company_ADD").ToString

        Z_Pic1.Image = MDL_Load_Image(DS.Tables(0).Rows(0)("Company_Logo"))

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str_Sq As String = ""
        ' Each value is trimmed and its single quotes are doubled, so O'Neil is stored as O''Neil
        ' inside the literal. This only updates: no row is inserted when Code_Set 1 is absent.
        Str_Sq = "Update Setting Set Titr_Report = '" & txtname.Text.Trim.Replace("'", "''") & "',Company_Desc ='" & txtmatn.Text.Trim.Replace("'", "''") & "',Company_ADD ='" & txtadd.Text.Trim.Replace("'", "''") & "' Where Code_Set = 1"
        If RALVELIN_Data.Sql_Command(Me, Str_Sq) Then
            ' The logo is saved as a separate step after the text. When no image is shown, the
            ' stored logo is left untouched.
            If Z_Pic1.Image IsNot Nothing Then
                MDL_SaveImage(Me, 1, Z_Pic1.Image, "Setting", "Code_Set", "Company_Logo")
            End If
            Mdl_Setting_Data_load()
            Return True
        End If
        ' If the update command fails, the function returns its default, False.
        Exit Function
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtmatn.KeyPress, txtname.KeyPress
        Dim tmp As Object = sender.Name
        ' Only Enter (character 13) moves focus; any other key types normally.
        If e.KeyChar <> Chr(13) Then
            Exit Sub
        End If
        Select Case sender.Name
            Case txtname.Name
                Call Focus_(txtmatn)
            Case txtmatn.Name
                Call Focus_(txtadd)
            Case txtadd.Name
                Call Focus_(CmdSave)
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmatn.GotFocus, txtname.GotFocus, txtadd.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmatn.LostFocus, txtname.LostFocus, txtadd.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
End Class
