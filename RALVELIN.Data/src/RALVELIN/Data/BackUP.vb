' Backs up and restores SQL Server databases by building BACKUP and RESTORE statements and running
' them through a Databank object, and can pack a .bak into an AES-encrypted zip. BackUp_Auto
' builds a timestamped path from the Back_UP_* fields and passes it to Back_Data, which calls
' BackUp_Dir and then Mdl_Zip. Restore_Dir asks the user to confirm, then calls Restore_Database,
' which takes a safety backup in single-user mode before it reconnects to master and restores.
' Mdl_UnZip extracts the first entry of an archive to the temp folder and asks for a new password
' when the AES password is wrong. The module globals used by the constructor must be set before a
' BackUP is created.
Imports System.IO
Imports System.Data.SqlClient
Imports RALVELIN.Error
Imports RALVELIN.Error.RALVELIN_Error
Imports RALVELIN.Public
Imports Newtonsoft.Json
Imports Ionic.Zip
Imports AppGlobals

Namespace RALVELIN.Data
''' <summary>
''' The caller must assign the Back_UP_* and Back_Client fields; the constructor only sets
''' RALVELIN_Data.
''' </summary>
Public Class BackUP
#Region "فایل تنظیمات"
    ''فایل تنظیمات
    Public RALVELIN_Data As Databank
    Public Back_UP_Enc As Boolean
    Public Back_UP_Pass As String
    Public Back_UP_Sub As Boolean
    Public Back_UP_Dir As String
    Public Back_UP_Auto As Boolean
    Public Back_Client As Boolean 'کلاینت تهیه بک آپ می گیرد یا سرور
    ''' <summary>
    ''' Reads ServerName, DatabaseUser, DatabasePassword, PublicTools and ErrorHandler from the
    ''' module globals, so they must be set first, then makes the Databank use the caller's
    ''' connection.
    ''' </summary>
    Sub New(ByVal cConnection As SqlClient.SqlConnection, IS_Server As Boolean)
        RALVELIN_Data = New Databank(ServerName, DatabaseUser, DatabasePassword, PublicTools, ErrorHandler, 300, IS_Server)
        RALVELIN_Data.Con = cConnection
    End Sub
#End Region
#Region "تهیه نسخه پشتیبان"
    Function BackUp_Dir(ByVal Meform As Form, ByVal sDBFile As String, ByVal sBakDir As String) As Boolean
        Dim sSQL As String
        ' Quote_Name brackets the database name and single quotes in the path are doubled, so
        ' C:\a'b.bak becomes 'C:\a''b.bak'. The path is opened by the SQL Server process, and
        ' Stats = 10 reports progress every ten percent.
        sSQL = "Backup Database " & Quote_Name(sDBFile) & " To Disk = '" & Replace(sBakDir, "'", "''") & "' With Stats = 10"
        If RALVELIN_Data.Sql_Command(Meform, sSQL, True, "", Nothing) = False Then
            Return False
        Else
            Return True
        End If

    End Function

    Function Back_Server(ByVal Meform As Form) As Boolean
        Dim cConnection As New SqlConnection()
        ' The database=Master key is added last, so it overrides any database named earlier in the
        ' connection string and the backup runs from master.
        cConnection = New SqlConnection(RALVELIN_Data.Con.ConnectionString & ";database=Master;")
        cConnection.Open()
        ' The target has no folder, so SQL Server writes BackUp.bak to its default backup
        ' directory.
        If RALVELIN_Data.Sql_Command(Meform, "Backup Database DB_Manage To Disk = 'BackUp.bak' With Stats = 10", True, "", cConnection) = True Then
            cConnection.Close()
            cConnection.Dispose()
            Return True
        Else
            cConnection.Close()
            cConnection.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' BackName has no extension: the backup goes to BackName.bak and Mdl_Zip writes BackName.Zip
    ''' beside it. On Error Resume Next lets the backup go ahead even if creating the folder fails.
    ''' </summary>
    Function Back_Data(ByVal meform As Form, ByVal sDBName As String, ByVal BackName As String, Optional ByVal is_Msgbox As Boolean = True) As Boolean
        Dim Bk As Boolean
        Dim Name_File As String = Path.GetFileName(BackName)
        Dim Back_Dir As String = Path.GetDirectoryName(BackName)
        On Error Resume Next
        If RALVELIN_Data.IS_Server = True Then
            If My.Computer.FileSystem.DirectoryExists(Back_Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Back_Dir)
            End If
        End If
        If BackUp_Dir(meform, sDBName, BackName & ".bak") = True Then
            If Back_UP_Enc = True Then
                ' The .bak is deleted only after the zip is saved, so when zipping fails the
                ' unencrypted backup stays on disk.
                If Mdl_Zip(Back_Dir, Name_File, Back_UP_Pass, True) = True Then
                    Kill_File(BackName & ".bak")
                End If
            End If
            If is_Msgbox = True Then
                ErrorHandler.MDL_MsgBox("نسخه پشتیبان با موفقیت در مسیر  " & BackName & " ذخیره شد.", Noe_Msgbox.Info, "تایید", Noe_Button.Yes)
            End If
            Bk = True
        Else
            Bk = False
        End If
        Return Bk
    End Function
    ''' <summary>
    ''' Returns False at once when IS_Server is false. BackDir is joined to the file name with no
    ''' separator, so it must end in a backslash. Mdl_Zip adds its own backslash. The password
    ''' parameter hides the Back_UP_Pass field.
    ''' </summary>
    Function Back_Data_Zip(ByVal meform As Form, ByVal BackDir As String, ByVal Back_File_Name As String, ByVal Back_UP_Pass As String) As Boolean
        If RALVELIN_Data.IS_Server = True Then
            If My.Computer.FileSystem.DirectoryExists(BackDir) = False Then
                My.Computer.FileSystem.CreateDirectory(BackDir)
            End If
            If BackUp_Dir(meform, RALVELIN_Data.db_Name, BackDir & Back_File_Name & ".bak") = True Then
                ' After a successful zip it returns True whatever Kill_File reports.
                If Mdl_Zip(BackDir, Back_File_Name, Back_UP_Pass, True) = False Then Return False Else Kill_File(BackDir & Back_File_Name & ".bak") : Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
    Private Function Quote_Name(ByVal Name As String) As String
        ' Closing brackets are doubled, so a]b becomes [a]]b].
        Return "[" & Replace(Name, "]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Returns False instead of throwing when the file is missing or locked.
    ''' </summary>
    Private Function Kill_File(ByVal FileName As String) As Boolean
        Try
            Kill(FileName)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Back_File is ByRef and gets the .bak path before the backup runs, so it is set even when the
    ''' backup fails or the file is later replaced by a zip.
    ''' </summary>
    Function BackUp_Auto(ByVal Meform As Form, ByVal DataBase_Name As String, Optional ByVal is_Msgbox As Boolean = True, Optional ByRef Back_File As String = Nothing) As Boolean
        Dim Dir_Name As String = Nothing
        If Back_UP_Sub = True Then
            Dir_Name = Back_UP_Dir & "\" & DataBase_Name
        Else
            Dir_Name = Back_UP_Dir
        End If
        ' The trailing backslash puts the file name added below inside the folder rather than
        ' after its name.
        If Right(Dir_Name, 1) <> "\" Then Dir_Name &= "\"
        If RALVELIN_Data.IS_Server = True Then
            Try
                If Directory.Exists(Dir_Name) = False Then Directory.CreateDirectory(Dir_Name)
            Catch ex As Exception

            End Try
        End If
        ' Slashes in the loaded date become dashes so they cannot act as folder separators. Hour
        ' and minute are not padded, so 14:05 ends the name in -14.5).
        Dir_Name &= DataBase_Name & "(" & Replace(DateUtils.Mdl_Date_Load(Now), "/", "-") & "-" & Now.Hour & "." & Now.Minute & ")"
        Back_File = Dir_Name & ".bak"
        PublicTools.Mdl_Wait(Meform, "در حال تهیه فایل پشتیبان")
        Dim Bk As Boolean = Back_Data(Meform, DataBase_Name, Dir_Name, is_Msgbox)
        PublicTools.Mdl_Wait_Remove(Meform)
        ' Callers get the result of Back_Data.
        Return Bk
    End Function
    Function Restore_Data(ByVal E_Data As Databank) As Boolean
        Dim Fr As New frm_ST_Restore(E_Data)
        If Fr.ShowDialog = Windows.Forms.DialogResult.OK Then Return True Else Return False
    End Function
#End Region
#Region "بازگرداندن اطلاعات"
    ''' <summary>
    ''' On Error Resume Next lets MkDir fail quietly when a folder already exists.
    ''' </summary>
    Function Restore_Database(ByVal Meform As Form, ByVal sDBFile As String, ByVal sBakDir As String, ByVal is_Kill As Boolean) As Boolean
        On Error Resume Next
        Dim sSQL As String
        Dim NewFull As String = "C:/Dadeha/AutoBack/" & sDBFile
        MkDir("C:/Dadeha")
        MkDir("C:/Dadeha/AutoBack")
        MkDir(NewFull)
        ' The folders above are made on the local machine. When IS_Server is false,
        ' xp_create_subdir makes the same folder on the server, which is where BACKUP writes.
        If RALVELIN_Data.IS_Server = False Then RALVELIN_Data.ExecuteNonquery(Meform, "EXEC master.dbo.xp_create_subdir @Dir", CommandType.Text, {New Databank.RALVELIN_Parametr("@Dir", SqlDbType.NVarChar, NewFull)})
        ' single_user WITH ROLLBACK IMMEDIATE drops other sessions before the safety backup, so
        ' none can still hold the database when the restore runs.
        sSQL = "Use Master " & _
               "Alter database " & Quote_Name(sDBFile) & " set single_user with ROLLBACK IMMEDIATE " & _
               "Backup Database " & Quote_Name(sDBFile) & " To Disk = '" & Replace(NewFull & "\" & sDBFile & "_" & Format(Now, "yyyy-MM-dd  hh-mm-ss"), "'", "''") & ".bak' With Stats = 10"
        ' If the safety backup fails, the database goes back to multi_user and no restore is
        ' tried.
        If RALVELIN_Data.Sql_Command(Meform, sSQL, True, "", Nothing) = False Then
            RALVELIN_Data.Sql_Command(Meform, "Alter database " & Quote_Name(sDBFile) & " set multi_user", True, "", Nothing)
        Else
            ' The current connection is disposed and master is opened, so this session is not
            ' using the target database during RESTORE.
            RALVELIN_Data.Con.Dispose()
            RALVELIN_Data.Dir_Server(-1)
            If RALVELIN_Data.Database_Open("Master", "Master", "DB_Manage") = False Then Return False
            ' OFFLINE is set only when the database exists. WITH REPLACE lets the restore
            ' overwrite it even if the backup came from another database.
            sSQL = "IF  EXISTS (SELECT name FROM sys.databases WHERE name = N'" & Replace(sDBFile, "'", "''") & "')" & _
            " ALTER DATABASE [" & Replace(sDBFile, "]", "]]") & "] SET OFFLINE WITH ROLLBACK IMMEDIATE " & _
             "RESTORE DATABASE " & Quote_Name(sDBFile) & " FROM DISK='" & Replace(sBakDir, "'", "''") & "' WITH REPLACE"
            If RALVELIN_Data.Sql_Command(Meform, sSQL, True, "", Nothing) = False Then
                ' On failure it tries to bring the database back online and to multi_user, then
                ' reconnects to it.
                RALVELIN_Data.Sql_Command(Meform, "Alter database " & Quote_Name(sDBFile) & " set online Alter database " & Quote_Name(sDBFile) & " set multi_user", True, "", Nothing)
                RALVELIN_Data.Database_Open(sDBFile, sDBFile, "DB_Manage")
                PublicTools.Mdl_Wait_Remove(Meform)
                Return False
            End If
            PublicTools.Mdl_Wait_Remove(Meform)
            ErrorHandler.MDL_MsgBox("عملیات بازگردانی با موفقیت انجام گرفت", Noe_Msgbox.Info, "", Noe_Button.Yes)
            ' After a successful restore, multi_user access comes back, Delete_TMP_View runs, and
            ' the source .bak is deleted only when is_Kill is set.
            RALVELIN_Data.Sql_Command(Meform, "Alter database " & Quote_Name(sDBFile) & " set multi_user", True, "", Nothing)
            RALVELIN_Data.Delete_TMP_View()
            If is_Kill = True Then
                Kill_File(sBakDir)
            End If
            Return True
        End If
        ' Reached only when the safety backup failed; it reconnects to the original database.
        If RALVELIN_Data.Database_Open(sDBFile, sDBFile, "DB_Manage") = False Then
            Return False
        End If
        PublicTools.Mdl_Wait_Remove(Meform)

    End Function
    Function Restore_Dir(ByVal Meform As Form, ByVal sDBFile As String, ByVal sBakDir As String, ByVal Is_Kill As Boolean) As Boolean
        ' The wait indicator shown here is removed inside Restore_Database.
        If ErrorHandler.MDL_MsgBox("آیا مایل به بازگردانی نسخه پشتیبان هستید", Noe_Msgbox.Qtn, "بازگردانی پشتیبان", Noe_Button.Yes) <> MsgBoxResult.Yes Then Return False
        PublicTools.Mdl_Wait(Meform, "در حال بازگردانی اطلاعات")
        Return Restore_Database(Meform, sDBFile, sBakDir, Is_Kill)
    End Function
#End Region
#Region "Zip,UnZip"
    ''' <summary>
    ''' Builds cPatch\cName.Zip holding cPatch\cName.bak at the archive root. The password is set on
    ''' the entry, and AES-256 is used only when is_Encrypt is true. Any exception returns False.
    ''' </summary>
    Function Mdl_Zip(ByVal cPatch As String, ByVal cName As String, ByVal cPass As String, ByVal is_Encrypt As Boolean) As Boolean
        Try
            Using zip As New ZipFile()
                If is_Encrypt = True Then zip.Encryption = EncryptionAlgorithm.WinZipAes256
                zip.CompressionLevel = Ionic.Zlib.CompressionLevel.BestSpeed
                zip.AddFile(cPatch & "\" & cName & ".bak", "").Password = cPass

                zip.Save(cPatch & "\" & cName & ".Zip")

            End Using
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
'Modules Unzip
    Function Mdl_UnZip(ByVal cPatch As String, ByVal cName As String, ByVal cPass As String, ByVal is_Encrypt As Boolean) As String
        ' Unlike Mdl_Zip, cName includes its extension. It extracts only the first entry into the
        ' temp folder, overwriting any file there, and returns that path. An empty archive returns
        ' "".
        On Error GoTo Err

        Dim FileName2 As String = "" : Dim Rt As String = Nothing
' Control jumps back here to reopen the archive after the user types a new password.
Ret:
        Using zip As ZipFile = ZipFile.Read(cPatch & "\" & cName)
            If is_Encrypt = True Then
                zip.Encryption = EncryptionAlgorithm.WinZipAes256
            End If
            zip.Password = cPass
            If zip.Entries.Count > 0 Then
                For Each e As ZipEntry In zip
                    FileName2 = e.FileName
                    ' cPatch is pointed at the temp folder so the path returned below leads to the
                    ' extracted file.
                    cPatch = My.Computer.FileSystem.SpecialDirectories.Temp
                    e.Extract(cPatch, ExtractExistingFileAction.OverwriteSilently)
                    Exit For
                Next
            Else : Rt = "" : Return Rt

            End If
            Return cPatch & "\" & FileName2
        End Using
        Exit Function
Err:
        ' A wrong password is recognised by this exact exception text. Other errors are logged and
        ' shown, and the function returns Nothing, as it does when the password prompt is left
        ' empty.
        If Err.Description = "Bad password for AES entry." Then
            ErrorHandler.MDL_MsgBox("کلمه عبور اشتباه است." & vbCrLf & " لطفا دوباره تلاش کنید.", Noe_Msgbox.Info, "", Noe_Button.Yes)
            Dim Pss As String = InputBox("لطفا کلمه عبور خود را وارد نمایید", "کلمه عبور فایل پشتیبان")
            If Pss <> "" Then
                cPass = Pss
                GoTo Ret
            Else : Exit Function
            End If
        Else : ErrorHandler.Error_Log(Err)
        ErrorHandler.MDL_MsgBox(Err.Description, Noe_Msgbox.Info, "", Noe_Button.Yes)

        End If
    End Function
#End Region
End Class
End Namespace
Namespace AppGlobals
''' <summary>
''' Globals shared across the program. BackUP reads ErrorHandler, PublicTools, DateUtils and the
''' server credentials from here.
''' </summary>
Module AppGlobals2
#Region "declare general"
    Public ErrorHandler As RALVELIN.Error.RALVELIN_Error
    Public PublicTools As RALVELIN.Public.Poblic
    Public DateUtils As New RALVELIN.Public._Date
    Public PrimaryColor As Color, SecondaryColor As Color
    Public DefaultServer As String
    Public ErrorDirectory As String
    Public PublicSettingFile As String = "Public_Setting.RALVELIN" : Public RegistryKeyName As String = "Log_Setting.RALVELIN"
    Public CurrentUser As String
    Public LastCheckTicks As Long
    Public ServerName As String
    Public DatabaseUser As String
    Public DatabasePassword As String
    Public DefaultTable As String
    Public ReportTemplate As String
    Public LogFileName As String
    Public ExtraInfo As String
#End Region
#Region "نوشتن در رجیستری"
    ''' <summary>
    ''' Writes under HKEY_CURRENT_USER\Software\Key_Name, with errors ignored. Is_Defualt stores an
    ''' empty string; otherwise Key "App" and Item "Path" store the value "App\Path".
    ''' </summary>
    Sub SaveRegistryValue(ByVal Key_Name As String, ByVal Item_Name As String, ByVal Is_Defualt As Boolean)
        On Error Resume Next
        Select Case Is_Defualt
            Case True
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & Key_Name, Item_Name, "")
            Case False
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & Key_Name, Item_Name, Key_Name & "\" & Item_Name)
        End Select
    End Sub
#End Region
End Module
End Namespace
