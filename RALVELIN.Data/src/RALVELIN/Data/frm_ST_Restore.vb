' Restores a SQL Server database from a .bak file chosen by the user. Choosing a file fills
' txt_DIR, and its TextChanged handler calls CMD_Opne_Data to read the backup header and the
' server's file locations, enabling CmdSave only when that succeeds. CMD_Opne_Data stores the
' backup set position and the master data folder in fields that Restore_Database later uses. After
' confirmation, Restore_Database can first back up the current database, then reconnects to master
' and runs the restore, reopening the original database if any step fails.
Imports System.IO
Imports RALVELIN.Error
Imports RALVELIN.Error.RALVELIN_Error
Imports RALVELIN.Public
Imports RALVELIN.Public.Poblic
Imports RALVELIN.Data
Imports AppGlobals


Namespace RALVELIN.Data
Public Class frm_ST_Restore
#Region "Genaral"

    Public E_Data As Databank
    ''' <summary>
    ''' Folder of master's data file, set by CMD_Opne_Data; the safety backup in Restore_Database is
    ''' written there.
    ''' </summary>
    Dim DIR_RESTORE As String
    ' The backup set shown (its Position in the file), which the restore then reads.
    Dim File_Position As Integer = 1


    Public Sub New(ByVal E_Data As Databank)
        InitializeComponent()

        Me.E_Data = E_Data
        Me.BackColor = AppGlobals2.PublicTools.Form_Back_Color
        Me.CmdSave.BackColor = AppGlobals2.PublicTools.CMD_Back_Color
        Me.CmdExit.BackColor = AppGlobals2.PublicTools.CMD_Back_Color

    End Sub
    Private Sub frm_ST_Restore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub frm_ST_Restore_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()


    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Private Function CMD_Opne_Data() As Boolean
        Dim dt As New DataTable
        ' RESTORE HEADERONLY returns one row per backup set in the file; single quotes are doubled
        ' so a path containing an apostrophe stays inside the SQL literal.
        If E_Data.Open_Data(Me, dt, "Restore HeaderOnly from disk='" & Replace(txt_DIR.Text, "'", "''") & "'", True) = False Then Return False
        If dt.Rows.Count = 0 Then Return False
        ' The last row is the most recent set in the file; for a file holding three sets, in_last
        ' is 2 and File_Position comes from that row.
        Dim in_last As Integer = dt.Rows.Count - 1
        File_Position = dt.Rows(in_last).Item("Position")
        LI_BackupName.Text = AppGlobals2.PublicTools.Null_Load(dt.Rows(in_last).Item("BackupName"))
        LI_ServerName.Text = dt.Rows(in_last).Item("ServerName")
        LI_DatabaseName.Text = dt.Rows(in_last).Item("DatabaseName")
        LI_DatabaseCreationDate.Text = dt.Rows(in_last).Item("DatabaseCreationDate")

        ' Maps the compatibility level to a version label, so 782 shows "2000"; any unlisted level
        ' is shown as the raw number.
        Select Case dt.Rows(in_last).Item("CompatibilityLevel")
            Case 852
                LI_DatabaseVersion.Text = "2005"
            Case 782
                LI_DatabaseVersion.Text = "2000"
            Case 706, 684
                LI_DatabaseVersion.Text = "7.0"
            Case 660, 661
                LI_DatabaseVersion.Text = "6.5"
            Case 655
                LI_DatabaseVersion.Text = "6.0"
            Case Else
                LI_DatabaseVersion.Text = dt.Rows(in_last).Item("CompatibilityLevel")
        End Select

        XI_Server.Text = AppGlobals2.ReportTemplate
        XI_Dbname.Text = E_Data.db_Name

        dt = New DataTable
        If E_Data.Open_Data(Me, dt, "Select physical_name from sys.database_files", True) = False Then Return False
        Dim I As Integer
        For I = 0 To dt.Rows.Count - 1
            ' Appends each physical file of the current database on its own line.
            XI_Dir.Text &= dt.Rows(I).Item(0) & vbCrLf
        Next
        dt = New DataTable
        If E_Data.Open_Data(Me, dt, "Select physical_name from sys.master_files where database_id=db_id('master') and type_desc='ROWS'", True) = False Then Return False
        ' The directory of master's first data file becomes the restore folder; this reads row 0
        ' without checking that a row came back.
        DIR_RESTORE = System.IO.Path.GetDirectoryName(dt.Rows(0).Item(0))
        Return True

    End Function
    Private Sub cmd_Dir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Dir.Click
        On Error GoTo 1


        Dim OpenFileDialog As New OpenFileDialog()
        OpenFileDialog.CheckFileExists = True
        OpenFileDialog.CheckPathExists = True
        OpenFileDialog.DefaultExt = "*.bak"
        OpenFileDialog.Filter = "SQL Back File *.bak|*.bak*"
        OpenFileDialog.Title = "Browse SQL Back File"

        ' The input language is switched to English for the dialog and set back to Persian only
        ' when the dialog is cancelled.
        AppGlobals2.PublicTools.Mdl_Chang_Lang(Zen_Noe_Lang.English)
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            Dim sFile As String = Path.GetFileName(OpenFileDialog.FileName)
            Dim sPath As String = Path.GetDirectoryName(OpenFileDialog.FileName)
            Me.txt_DIR.Text = OpenFileDialog.FileName

        Else
            AppGlobals2.PublicTools.Mdl_Chang_Lang(Zen_Noe_Lang.Persian)
        End If
        Exit Sub
1:
    End Sub
    Private Sub txt_DIR_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_DIR.TextChanged
        ' Every text change queries the server again; on failure the labels are cleared and
        ' CmdSave is disabled, so a restore cannot start from a header that was not read.
        If CMD_Opne_Data() Then
            CmdSave.Enabled = True
        Else
            CmdSave.Enabled = False
            LI_BackupName.Text = Nothing
            LI_ServerName.Text = Nothing
            LI_DatabaseName.Text = Nothing
            LI_DatabaseCreationDate.Text = Nothing
            XI_Dir.Text = Nothing
            LI_DatabaseVersion.Text = Nothing
        End If
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim msResult As MsgBoxResult = AppGlobals2.ErrorHandler.MDL_MsgBox("بازیابی اطلاعات :" + vbCrLf + "آیا مایل به ادامه می باشید", Noe_Msgbox.ME_Msgbox_Question, "پشتیبانی گیری", Noe_Button.ME_button_YesNo)
        If Not msResult = MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' Restore_Database removes this wait indicator on both its success and failure paths.
        AppGlobals2.PublicTools.Mdl_Wait(Me, "لطفا صبور باشید چند لحظه منتظر بمانید")

        If Restore_Database(Me, XI_Dbname.Text, txt_DIR.Text, CHB_IS_Back.Checked, CHB_Close.Checked, CHB_Replace.Checked, DIR_RESTORE) Then
            ' OK tells the caller the restore completed.
            Me.DialogResult = Global.System.Windows.Forms.DialogResult.OK

            Me.Dispose()
        End If
    End Sub
#End Region
#Region "FUNCTIONS"

    Private Function Restore_Database(ByVal frm As Form, ByVal database_name As String, ByVal file_backup As String, ByVal is_disable_backup As Boolean, ByVal is_close_program As Boolean, ByVal is_Replace As Boolean, ByVal dir_data As String) As Boolean
        Dim txt As String
        ' The safety backup is named database_yyyyMMdd_HHmm.bak; Stats=30 reports progress every
        ' 30 percent and Checksum verifies pages while writing.
        txt = "Backup Database " & database_name & " to disk='" & dir_data & "\" & database_name & "_" & Format(Now, "yyyyMMdd_HHmm") & ".bak' with Stats=30, Checksum"
        If is_disable_backup Then
            If E_Data.Sql_Command(frm, txt, True, "", Nothing) = False Then GoTo 1
        End If
        ' The connection to the target database is released before the restore, because a database
        ' in use cannot be restored; the next steps reconnect to master instead.
        E_Data.Con.Dispose()

        E_Data.Dir_Server(-1)
        If E_Data.Database_Open("master", "master", "\") = False Then GoTo 1

        txt = Nothing
        ' Single-user with rollback immediate drops other sessions and rolls back their work so
        ' the restore gets exclusive access; the multi_user line after it must follow the restore
        ' to reopen the database.
        If is_close_program Then txt &= "alter database " & database_name & " set single_user with rollback immediate " & vbCrLf
        txt &= "Restore Database " & database_name & " from disk='" & Replace(file_backup, "'", "''") & "' WITH FILE=" & File_Position & ", NOUNLOAD, STATS=30" & vbCrLf
        ' REPLACE lets the restore overwrite the existing database.
        If is_Replace Then txt &= ", REPLACE" & vbCrLf
        If is_close_program Then txt &= "alter database " & database_name & " set multi_user"

        If E_Data.Sql_Command(frm, txt, True, "", Nothing) = False Then GoTo 1
        Call AppGlobals2.PublicTools.Mdl_Wait_Remove(frm)
        Call AppGlobals2.ErrorHandler.MDL_MsgBox("اطلاعات با موفقیت بازیابی شد", Noe_Msgbox.ME_Msgbox_Information, "", Noe_Button.ME_button_YesNo)
        E_Data.Delete_TMP_View()
        Return True
1:      E_Data.Database_Open(database_name, database_name, "\")
        Call AppGlobals2.PublicTools.Mdl_Wait_Remove(frm)
        Return False
    End Function


#End Region

End Class
End Namespace
