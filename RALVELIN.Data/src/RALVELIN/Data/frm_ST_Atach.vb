' Attaches a SQL Server database from a data file (.MDF) and a log file (.LDF). The constructor
' stores the database name, the path parts, the server and the password. Load builds default file
' paths from those parts and marks any path whose file is missing. The browse buttons can replace
' either path. Save runs the attach, and if the first attempt fails with a file-access error, it
' calls the folder permission routine and retries under the Windows account.
Imports System.Data.SqlClient
Imports System.IO
Imports RALVELIN.Public
Imports RALVELIN.Error
Imports AppGlobals
Namespace RALVELIN.Data
Public Class frm_ST_Atach
    Dim Mn_Data As Databank

    ''' <summary>
    ''' Load joins M_DBPatch, M_Dbs_dir and M_Dbs_File in that order with no separator between them,
    ''' so any backslashes must already be part of these values.
    ''' </summary>
    Dim M_DBPatch As String
    Dim M_ServerName As String
    ''' <summary>
    ''' Password for the sa login used on the first attach attempt.
    ''' </summary>
    Dim M_SqlPass As String

    Dim M_Xi_Dbname As String

    Dim M_Dbs_File As String
    Dim M_Dbs_dir As String
    Dim M_Dbs_Log As String


    ''' <summary>
    ''' Only stores the settings and applies the colours; the text boxes are filled later, in Load.
    ''' </summary>
    Public Sub New(ByVal E_Data As Databank, _
                   ByVal aDbName As String, _
                   ByVal xDbs_File As String, ByVal xDbs_Dir As String, _
                   ByVal db_Patch As String, _
                   ByVal db_ServerName As String, ByVal Sql_Pass As String)
        Mn_Data = E_Data
        M_DBPatch = db_Patch
        M_ServerName = db_ServerName
        M_SqlPass = Sql_Pass
        M_Xi_Dbname = aDbName

        M_Dbs_File = xDbs_File
        M_Dbs_dir = xDbs_Dir
        InitializeComponent()

        ' Runs after InitializeComponent, so these colours replace the designer's defaults.
        Me.BackColor = AppGlobals2.PublicTools.Form_Back_Color
        Me.CmdSave.BackColor = AppGlobals2.PublicTools.CMD_Back_Color
        Me.CmdExit.BackColor = AppGlobals2.PublicTools.CMD_Back_Color
    End Sub
    Private Sub frm_ST_Atach_Load(ByVal e As System.Object, ByVal o As System.EventArgs) Handles MyBase.Load
        ' The server box is filled from AppGlobals2.ReportTemplate, while both connections use
        ' M_ServerName.
        XI_Server.Text = AppGlobals2.ReportTemplate
        XI_Dbname.Text = M_Xi_Dbname
        ' Example: patch "C:\Data\", dir "Db\" and file "Main" give "C:\Data\Db\Main.MDF", and the
        ' next line gives "C:\Data\Db\Main.LDF".
        txt_DIR_Data.Text = M_DBPatch & M_Dbs_dir & M_Dbs_File & ".MDF"
        txt_DIR_Log.Text = M_DBPatch & M_Dbs_dir & M_Dbs_File & ".LDF"
        MDL_TXT_Check()
    End Sub

    Private Sub frm_ST_Atach_FormClosing(ByVal e As Object, _
                                         ByVal o As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Colours each path box red when no file exists at its path and white otherwise. The result is
    ''' True whatever the colours, so the data box's TextChanged handler leaves CmdSave enabled.
    ''' </summary>
    Private Function MDL_TXT_Check() As Boolean
        If Not (My.Computer.FileSystem.FileExists(txt_DIR_Data.Text)) Then
            txt_DIR_Data.BackColor = Color.Red
        Else
            txt_DIR_Data.BackColor = Color.White
        End If
        If Not (My.Computer.FileSystem.FileExists(txt_DIR_Log.Text)) Then
            txt_DIR_Log.BackColor = Color.Red
        Else
            txt_DIR_Log.BackColor = Color.White
        End If
        Return True
    End Function
    
    Private Sub cmd_Dir_Data_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles cmd_Dir_Data.Click
        ' Any runtime error jumps to the label at the end, so the handler exits without a message.
        On Error GoTo handel
        Dim oFileDialog As New OpenFileDialog()

        oFileDialog.CheckFileExists = True
        oFileDialog.CheckPathExists = True
        oFileDialog.DefaultExt = ".MDF"
        oFileDialog.Filter = "Access Files (*.MDF)|*.MDF|All Files (*.*)|*.*"
        oFileDialog.Title = "Open Database Wether Addresses"
        oFileDialog.FileName = txt_DIR_Data.Text
        ' Switches the UI language to English before the dialog opens. The cancel branch switches
        ' it back to Faresi.
        AppGlobals2.PublicTools.Mdl_Chang_Lang(RALVELIN.Public.Poblic.Zen_Noe_Lang.Zlng_En_Us)
        If oFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim strFile As String = System.IO.Path.GetFileName(oFileDialog.FileName)
            Dim strPath As String = System.IO.Path.GetDirectoryName(oFileDialog.FileName)
            ' Setting the text raises TextChanged, which recolours both boxes.
            txt_DIR_Data.Text = oFileDialog.FileName

        Else
            AppGlobals2.PublicTools.Mdl_Chang_Lang(RALVELIN.Public.Poblic.Zen_Noe_Lang.Zlng_Faresi)
            Exit Sub
        End If
handel:
    End Sub

    Private Sub cmd_Dir_Log_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles cmd_Dir_Log.Click
        ' Same flow as the data-file button, but for the .LDF path.
        On Error GoTo handel
        Dim oFileDialog As New OpenFileDialog()

        oFileDialog.CheckFileExists = True
        oFileDialog.CheckPathExists = True
        oFileDialog.DefaultExt = ".LDF"
        oFileDialog.Filter = "Access Files (*.LDF)|*.LDF|All Files (*.*)|*.*"
        oFileDialog.Title = "Open Database Wether Addresses"
        oFileDialog.FileName = txt_DIR_Log.Text
        AppGlobals2.PublicTools.Mdl_Chang_Lang(RALVELIN.Public.Poblic.Zen_Noe_Lang.Zlng_En_Us)
        If oFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim strFile As String = System.IO.Path.GetFileName(oFileDialog.FileName)
            Dim strPath As String = System.IO.Path.GetDirectoryName(oFileDialog.FileName)
            txt_DIR_Log.Text = oFileDialog.FileName
        Else
            AppGlobals2.PublicTools.Mdl_Chang_Lang(RALVELIN.Public.Poblic.Zen_Noe_Lang.Zlng_Faresi)
            Exit Sub
        End If
handel:
    End Sub
    Private Sub txt_DIR_Data_TextChanged(ByVal e As System.Object, ByVal o As System.EventArgs) Handles txt_DIR_Data.TextChanged
        If MDL_TXT_Check() Then
            Me.CmdSave.Enabled = True
        Else
            Me.CmdSave.Enabled = False
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Shows the wait message before the attach, which can take a while.
        AppGlobals2.PublicTools.Mdl_Wait(Me, "Database is attached to SQL Server ... ")
        If MDL_Atach_DataBase() Then
            ' Yes lets the caller of ShowDialog tell a successful attach from a plain close.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Dispose()
        End If
    End Sub

    Public Function MDL_Atach_DataBase() As Boolean
        Dim SqlCmd$ = Nothing
        Dim DB_Path$ = ""
        Dim createConnectionStringLog$ = ""
        Try
            DB_Path = txt_DIR_Data.Text
            createConnectionStringLog = txt_DIR_Log.Text
            ' The next statement overwrites this value, so only the CREATE DATABASE ... FOR ATTACH
            ' text is executed.
            SqlCmd = SqlCmd & "EXEC sp_attach_db @dbname= N'" & XI_Dbname.Text.Replace("'", "''") & "'"
            ' Quotes are escaped for the literals and "]" for the identifier. For example, the
            ' name a]b becomes [a]]b] and the path O'Neil becomes O''Neil.
            SqlCmd = "CREATE DATABASE [" & XI_Dbname.Text.Replace("]", "]]") & "] On " & _
                    " (FILENAME = '" & DB_Path.Replace("'", "''") & "')," & _
                    " (FILENAME = '" & createConnectionStringLog.Replace("'", "''") & "') " & _
                    " FOR ATTACH"

            ' First attempt: connects to master with the sa login and the stored password.
            Dim cn As New SqlConnection("Server=" & M_ServerName & _
                                        ";Database=" & "master" & _
                                        ";Uid=" & "sa" & _
                                        ";Pwd=" & M_SqlPass)
            cn.Open()

            Dim cmd As New SqlCommand( _
                    SqlCmd, cn)

            cmd.ExecuteNonQuery()
            AppGlobals2.ErrorHandler.MDL_MsgBox("Attach SuccessFul. ", RALVELIN_Error.Noe_Msgbox.Msg_Information, "", RALVELIN_Error.Noe_Button.Btn_Ok)

            MDL_Atach_DataBase = True
        Catch ex As SqlException
            Const attach_Permision_denied = -2146232060
            ' Retries only when the error code equals the constant and the first 30 characters of
            ' the message match the given text. Any other SQL error falls through to the error box
            ' below.
            If ex.ErrorCode = attach_Permision_denied And Strings.Left(ex.Message, 30) = Strings.Left("Operating system error 5(failed to retrieve text", 30) Then
                ' Called on both file paths before the second attempt.
                AppGlobals2.PublicTools.Folder_Permision(DB_Path)
                AppGlobals2.PublicTools.Folder_Permision(createConnectionStringLog)

                ' Second attempt: uses integrated security, that is, the Windows account running
                ' the process, instead of sa.
                Dim cn As New SqlConnection("Server=" & M_ServerName & _
                                            ";Database=" & "master" & _
                                            ";Trusted_Connection=Yes;")
                Try
                    cn.Open()

                    Dim cmd As New SqlCommand( _
                               SqlCmd, cn)

                    cmd.ExecuteNonQuery()
                    AppGlobals2.ErrorHandler.MDL_MsgBox("Attach SuccessFul. ", RALVELIN_Error.Noe_Msgbox.Msg_Information, "", RALVELIN_Error.Noe_Button.Btn_Ok)

                    MDL_Atach_DataBase = True
                    Exit Function
                Catch ex2 As SqlException
                    ' A failed retry reports its own error. Exit Function stops the original error
                    ' from being reported a second time.
                    AppGlobals2.ErrorHandler.Error_Box_SQL(ex2, Nothing, True, "", Nothing)

                    MDL_Atach_DataBase = False
                    Exit Function
                End Try
            End If
            ' Reached for SQL errors that do not meet the retry condition.
            AppGlobals2.ErrorHandler.Error_Box_SQL(ex, Nothing, True, "", Nothing)

            MDL_Atach_DataBase = False
        End Try

    End Function
End Class
End Namespace
