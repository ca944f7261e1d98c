' Backs up the current database to a file whose path the user can edit or pick, with options
' depending on whether this machine is the server and on the stored backup settings. On load,
' L_Data sets which controls are usable and fills txtDir with the backup directory plus a name
' from Name_Dore_Back. Save then passes the database name and the path in txtDir to Back_Data.
' Back_Db_Name is set only in L_Data, so Name_Dore_Back must run after it.
Imports RALVELIN.Tools
Imports RALVELIN.Error
Imports RALVELIN.Public
Imports RALVELIN.Data
Public Class frm_ST_Back_Up
    Inherits RALVELIN.Tools.Form
    Dim Dore_List() As String
    Dim CMD As New Windows.Forms.SaveFileDialog
    Dim Back_Db_Name As String
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub
    Private Sub Frm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Text = "پشتيبانگيري از اطلاعات"
        Call L_Data()

    End Sub

    Public Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()

    End Sub
    Public Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' The wait overlay is shown before the enabled check and removed after the backup call
        ' returns.
        Call RALVELIN_Public.Mdl_Wait(Me, "در حال پشتيبانگيري...")
        If CmdSave.Enabled = False Then
            Exit Sub
        End If
        Call RALVELIN_Back.Back_Data(Me, Back_Db_Name, txtDir.Text, True)
        Call RALVELIN_Public.Mdl_Wait_Remove(Me)
    End Sub
    Private Sub TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDir.KeyPress
        ' Enter in the path box moves focus to the save button.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Dim Name_Textbox = sender.name
        If Name_Textbox <> txtDir.Name Then Exit Sub
        Call MouseKeybord.Focus_(CmdSave)
    End Sub
    Private Sub TextBox_GotFocus(sender As Object, e As System.EventArgs) Handles txtDir.GotFocus
        Call MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(sender As Object, e As System.EventArgs) Handles txtDir.LostFocus
        Call MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub
    ''' <summary>
    ''' Runs once on load and decides which controls stay usable before building the default path.
    ''' </summary>
    Private Sub L_Data()
        CmdSave.Enabled = True
        ' When client backups are not allowed and this is not the server, saving is disabled and
        ' no path is filled in.
        If Back_Client = False And RALVELIN_Data.IS_Server = False Then
            RALVELIN_Error.MDL_MsgBox("پشتيبانگيري رمزنگاري شده فقط در سيستم سرور قابل اجرا مي باشد", 1, "")
            CmdSave.Enabled = False
            Exit Sub
        End If
        ' On a client the path cannot be changed, and encrypted backups are refused. Otherwise the
        ' message explains that the path applies on the server.
        If RALVELIN_Data.IS_Server = False Then
            CmdSelect.Enabled = False
            txtDir.Enabled = False
            If Back_UP_Enc = True Then
                RALVELIN_Error.MDL_MsgBox("پشتيبانگيري رمزنگاري شده فقط در سيستم سرور قابل اجرا مي باشد", 1, "")
                CmdSave.Enabled = False
            Else
                RALVELIN_Error.MDL_MsgBox("مسير پشتيبانگيري فقط در سرور قابل تغيير است" & vbCrLf & "در صورت صحيح بودن مسير در سرور،  فايل پشتيبان در سرور ذخيره مي شود", 0, "")

            End If
        End If


        CMD.InitialDirectory = Back_UP_Dir
        Dim Back_Mdr As String = Nothing
        ' Must be set before Name_Dore_Back is called below.
        Back_Db_Name = RALVELIN_Data.db_Name
        Back_Mdr = CMD.InitialDirectory
        If Back_UP_Sub = True And CMD.InitialDirectory = Back_UP_Dir Then Back_Mdr = Back_UP_Dir

        txtDir.Text = Back_Mdr & Name_Dore_Back()
    End Sub
    Private Function Name_Dore_Back() As String
        Dim Back_Name_Ext As String = ".BAK"
        If Back_UP_Enc = True Then Back_Name_Ext = ".EBF"
        ' Slashes become safe characters, e.g. Back_Db_Name "Co/2", MeDate "A/B/C" at 14:05 gives
        ' "Co_2(A-B-C_14-5)"; minutes are not zero-padded.
        Name_Dore_Back = Replace(Back_Db_Name, "/", "_") & "(" & Replace(MeDate, "/", "-") & "_" & Now.Hour & "-" & Now.Minute & ")"
    End Function
    Private Sub CmdSelect_Click(sender As System.Object, e As System.EventArgs) Handles CmdSelect.Click
        ' Any error jumps to L0 and ends the handler with no message.
        On Error GoTo L0
        Dim Out_Chr_Pos As Object = Name_Dore_Back()
        CMD.CreatePrompt = False
        CMD.CheckFileExists = False
        CMD.CheckPathExists = True
        CMD.OverwritePrompt = True
        CMD.FileName = Back_UP_Dir & Out_Chr_Pos
        CMD.Filter = "Sytetia BackUp File|*.*"
        CMD.Title = "پشتيبانگيري از اطلاعات"
        ' Windows locale 1033 (English, US) is set while the dialog is open, and 1065 (Persian) is
        ' set again afterwards.
        RALVELIN_Public.Mdl_Chang_Lang(1033)
        Dim DR_CMD As Windows.Forms.DialogResult = CMD.ShowDialog
        If DR_CMD = Windows.Forms.DialogResult.OK Then
            txtDir.Text = CMD.FileName
        End If
        RALVELIN_Public.Mdl_Chang_Lang(1065)
L0:
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call subMain.MDL_Form_Load(Me, frm_ST_Back_UP_Setting, True, True)
    End Sub
End Class
