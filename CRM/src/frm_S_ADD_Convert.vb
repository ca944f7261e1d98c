''' <summary>
''' Dialog that moves one address node (Z_Groh1) under a new parent node (Z_Groh2) in the ST_ADD
''' tree. Either node can be preset through the constructor. On save it validates both pickers,
''' refuses moves that would create a cycle, and asks for confirmation. It then rewrites Code_ST_GH,
''' runs the follow-up SQL held in frm_ST_Load.Fix_ADD, logs the edit and closes with OK.
''' </summary>
Public Class frm_S_ADD_Convert
    Sub New(Optional ByVal ADD_1 As Long = 0, Optional ByVal ADD_2 As Long = 0)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If ADD_1 > 0 Then
            Z_Groh1.ID = ADD_1
        End If
        If ADD_2 > 0 Then
            Z_Groh2.ID = ADD_2
        End If

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_Groh1.Check_Validate() = False Then Return
        If Z_Groh2.Check_Validate() = False Then Return
        ' The new parent may be neither the address itself nor one below it (walked up through
        ' Code_ST_GH, as deep as Get_ADD goes).
        Dim xParent As Object = Z_Groh2.ID
        For Depth As Integer = 1 To 50
            ' Reaching a root, or a missing row whose lookup yields no value, ends the walk. For
            ' example, moving A under its grandchild C walks C, then B, then A and is rejected.
            If Val(xParent) <= 0 Then Exit For
            If Val(xParent) = Val(Z_Groh1.ID) Then E_Error.MDL_MsgBox("جابجایی " & Z_Groh1.Text & " به زیر مجموعه خودش ممکن نیست") : Return
            Dim xPa As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
            xPa.Add("@Code_ST_ADD", SqlDbType.Int, Val(xParent))
            xParent = E_Data.Find_Data(Me, "Select Code_ST_GH From ST_ADD Where Code_ST_ADD = @Code_ST_ADD", xPa.Params)
        Next
        If E_Error.MDL_MsgBox("مایل به جابجایی " & Z_Groh1.Text & " به زیر مجموعه " & Z_Groh2.Text & " هستید؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Question) <> MsgBoxResult.Yes Then Return

        Dim SQL_Save As String
        SQL_Save = "Update ST_ADD Set Code_ST_GH = " & Z_Groh2.ID & " Where Code_ST_ADD = " & Z_Groh1.ID
        If E_Data.Sql_Command(Me, SQL_Save) = True Then
            ' The log and success message run only if the Fix_ADD statement also succeeds, but the
            ' update above is not rolled back when it fails.
            If E_Data.Sql_Command(frm_ST_Load, frm_ST_Load.Fix_ADD.Text) = True Then
                E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Edit, Z_Groh1.ID, Me.Text)
                E_Error.MDL_MsgBox("جابجایی با موفقیت انجام شد")
                ' Setting DialogResult closes the modal dialog and signals the caller to refresh.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If

    End Sub
End Class
