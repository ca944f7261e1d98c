''' <summary>
''' A form that backs up the current database, can compress and encrypt the backup, and uploads it
''' to an FTP server whose settings come from a stored record. On load it makes sure the settings
''' table exists and points Z_SH1 at record 1. Z_SH1_Z_Change fills oCls_FTP_Server from that record
''' and decrypts its passwords. A timer enables sending only once a ping succeeds. Cmdsend_Click
''' runs backup, optional zip, then an asynchronous upload, whose progress and finish events drive
''' the text box and progress bar.
''' </summary>
Public Class frm_FTP_Back
    Public E_Back As RALVELIN.Data.BackUP
    Private oCls_FTP_Server As New RALVELIN.EMVC.Subs.Cls_FTP_Server
    Private WithEvents Upload_FTP As RALVELIN.Public.Z_Upload_File
    Public Prefix As String
    Dim Ext_File As String
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Sub New(ByVal Prefix As String)
        ' Prefix starts the remote file name and is also passed on to Upload_Async.
        Me.Prefix = Prefix
        ' This call is required by the designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Upload_FTP = New RALVELIN.Public.Z_Upload_File
        Me.BackColor = Mdl_Public.zForm_BackColor
        Me.cmdSend.BackColor = Mdl_Public.zcmd_BackColor
        Me.CmdExit.BackColor = Mdl_Public.zcmd_BackColor
    End Sub
    Private Sub frm_FTP_Back_Load(ByVal ss As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Timer1.Enabled = True
        ' The settings table must exist before Z_SH1 can select a record from it.
        Mdl_Public.E_ExecuteNonquery(Me, oCls_FTP_Server.SQL_Create_Table, Nothing)
        Me.Z_SH1.Enabled = True
        Me.Z_SH1.ID = 1

    End Sub
    Private Sub Timer1_elapsed(ByVal ss As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Polling stops after the first successful ping; while it fails, the send button stays
        ' disabled and retries run every 3 seconds.
        If Mdl_Public.E_Error.RALVELIN_Public.CheckForInternetConnection_Ping("8.8.8.8") = True Then
            Me.lblNointernet.Text = "اتصال به اينترنت برقرار مي باشد"
            Me.lblNointernet.ForeColor = Color.Green
            Me.cmdSend.Enabled = True
            Me.Timer1.Enabled = False
        Else
            Me.lblNointernet.Text = "اتصال ايترنت برقرار نميباشد با مدير شبکه تماس رگيريد"
            Me.lblNointernet.ForeColor = Color.Maroon
            Me.cmdSend.Enabled = False
            Me.Timer1.Interval = 3000
        End If

    End Sub
    ''' <summary>
    ''' xCode is ByRef, so a handler's change to it flows back through Z_SH1_Z_Click to Z_SH1.
    ''' </summary>
    Public Event Panel_RENMENO(ByVal Sender As System.Object, ByRef xCode As Long)
    Private Sub Z_SH1_Z_Click(ByVal xObject As Object, ByRef Code As Long) Handles Z_SH1.Z_Click
        RaiseEvent Panel_RENMENO(xObject, Code)
    End Sub
    Private Sub ProgressBar1_ValueChanged(ByVal ss As Object, ByVal Value As Integer, ByVal mes As String) Handles Upload_FTP.Upload_Progress
        Me.Textbox1.Text = mes
        Me.ProgressBar1.Value = Value
    End Sub
    Private Sub UP_done(ByVal ss As Object, ByVal IS_Error As Boolean, ByVal Mes As String) Handles Upload_FTP.Upload_Finish
        ' The finish event can arrive off the UI thread, so the call is re-posted to the form's
        ' thread before controls are touched.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of Object, Boolean, String)(AddressOf UP_done), New Object() {ss, IS_Error, Mes})
        Else
            ' Re-enables the button that Cmdsend_Click disabled when the upload started.
            Me.cmdSend.Enabled = True
            If IS_Error = True Then
                Me.Textbox1.ForeColor = Color.Red
                Mdl_Public.E_Error.MDL_MsgBox(Mes, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.ZMsgCtritcal, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.NoeButtonOK)
                Me.Textbox1.Text = "خطا در برقراري ارتباط  " & Mes
            Else
                Me.Textbox1.ForeColor = Color.Green
                Me.Textbox1.Text = "ارسال با موفقيت انجام شد"
            End If
            ' The bar is filled on both success and error.
            Me.ProgressBar1.Value = Me.ProgressBar1.Maximum

        End If
    End Sub
    Private Sub Cmdsend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Me.Textbox1.ForeColor = Color.Green
        If Me.Z_SH1.Check_Validate = False Then Exit Sub
        Try
            ' Without a database name there is nothing to back up.
            If Mdl_Public.E_Data.db_Name = "" Then Return
            Dim Back_Path As String = Nothing
            Me.Textbox1.Text = "در حال تهيه فايل پشتيبان پايگاه داده"
            ' BackUp_Auto sets Back_Path to the written backup file; on failure the send stops
            ' here.
            If E_Back.BackUp_Auto(Me, Mdl_Public.E_Data.db_Name, False, Back_Path) = False Then Return
            ' Example: Prefix "A_", PreWord "bk_" and backup "db.bak" give the remote name
            ' "A_bk_db.bak".
            Dim FileFTP As String = Prefix & oCls_FTP_Server.PreWord.Value & (New IO.FileInfo(Back_Path)).Name
            If oCls_FTP_Server.IS_ZIP.Value = 1 Then
                Me.Textbox1.Text = "در حال فشرده سازي فايل پشتيبان"
                ' ZipCreate deletes the .bak and writes a .zip beside it, so both the local and
                ' remote names switch extension afterwards.
                If Me.ZipCreate(Back_Path, oCls_FTP_Server.ENC_Pass.Value, IIf(oCls_FTP_Server.IS_ZIP.Value = 1, True, False)) = False Then Return
                FileFTP = FileFTP.Replace(".bak", ".zip")
                Back_Path = Back_Path.Replace(".bak", ".zip")
            End If
            Me.Textbox1.Text = "در حال آماده سازي براي ارسال"
            ' Stays disabled until UP_done runs.
            Me.cmdSend.Enabled = False
            Me.Upload_FTP.Upload_Async(oCls_FTP_Server.Address_FTP.Value, oCls_FTP_Server.User_FTP.Value, oCls_FTP_Server.Pass_FTP.Value, Back_Path, FileFTP, Me.Prefix)
        Catch ex As Exception
            Mdl_Public.E_Error.Error_Box(ex)
        End Try
    End Sub
    Private Function ZipCreate(ByVal path As String, ByVal pass As String, ByVal Enc As Boolean) As Boolean
        Try
            ' Adds the file at the archive root with the fastest compression level and a per-entry
            ' password. AES-256 is used only when Enc is True.
            Using zipFile As New Ionic.Zip.ZipFile()
                If Enc = True Then zipFile.Encryption = Ionic.Zip.EncryptionAlgorithm.WinZipAes256
                zipFile.CompressionLevel = Ionic.Zlib.CompressionLevel.Level1
                zipFile.AddFile(path, "").Password = pass
                zipFile.Save(path.Replace(".bak", ".zip"))
                ' The original is deleted only after Save returns. Any exception is shown and
                ' yields False, so the caller stops the send.
                System.IO.File.Delete(path)
            End Using
            Return True
        Catch ex As Exception
            Mdl_Public.E_Error.Error_Box(ex)
            Return False
        End Try
    End Function
    Private Sub Z_SH1_Z_Change(ByVal Sender As System.Object) Handles Z_SH1.Z_Change
        If Me.Z_SH1.Enabled = True Then
            ' Loads record Val_ID into oCls_FTP_Server, then decrypts both passwords in place, so
            ' Cmdsend_Click works with plain values.
            If Mdl_Public.E_Data_Select(Me, Me.oCls_FTP_Server, Me.Z_SH1.Val_ID, Nothing) = False Then Exit Sub
            Me.oCls_FTP_Server.Pass_FTP.Value = Mdl_Public.E_Public.Mdl_DecryptStr(Me.oCls_FTP_Server.Pass_FTP.Value, Mdl_Public.FTP_U_ENC)
            Me.oCls_FTP_Server.ENC_Pass.Value = Mdl_Public.E_Public.Mdl_DecryptStr(Me.oCls_FTP_Server.ENC_Pass.Value, Mdl_Public.FTP_U_ENC)
        End If
    End Sub
    Private Sub frm_FTP_Back_Closing(ByVal s As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancels any running upload before the uploader reference is dropped.
        Me.Upload_FTP.Cancel_Upload()
        Me.Upload_FTP = Nothing
        Me.Dispose()
    End Sub
End Class
