''' <summary>
''' A support-request form that sends the user's name, description and attached files through a web
''' service once an internet connection is detected. The constructor styles the buttons and fills
''' the sender box. A timer keeps checking connectivity and enables Save only while online. The
''' error checkbox can add the error log and its .xml counterpart to the attachment control. Saving
''' zips every attachment into the request array before sending, then disposes the form.
''' </summary>
Public Class frm_Contact

#Region " Dispose "
  Private Sub DSPS_Dispose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Me.Dispose()
  End Sub
  Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
    Me.Dispose()
  End Sub
#End Region

#Region " New "
  Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.BackColor = Mdl_Public.zForm_BackColor
    Me.CmdSave.BackColor = Mdl_Public.zcmd_BackColor
    Me.CmdExit.BackColor = Mdl_Public.zcmd_BackColor

    TXT_sender.Text = Mdl_Public.E_Public.Company_Name & " (" & Mdl_Public.RALVELIN_User.z_User.Name_User & ")"
  End Sub
#End Region

#Region " LoadForm "
  ''' <summary>
  ''' Polls until a ping succeeds: each failure disables Save and sets the retry interval to 3000
  ''' ms, and the first success stops the timer for good.
  ''' </summary>
  Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    If Mdl_Public.E_Error.RALVELIN_Public.CheckForInternetConnection_Ping("google.com") Then
      Me.lblNointernet.Text = "اتصال به اینترنت برقرار است."
      Me.lblNointernet.ForeColor = Color.Green
      Me.CmdSave.Enabled = True
      Timer1.Enabled = False
    Else
      Me.lblNointernet.Text = "عدم ارتباط با اینترنت"
      Me.lblNointernet.ForeColor = Color.Maroon
      Me.CmdSave.Enabled = False
      Timer1.Interval = 3000
    End If
  End Sub
#End Region

#Region " Save "

  Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
    ' Only the name is required; an empty description is still sent.
    If Me.TXTName.Text = "" Then
      Mdl_Public.E_Error.EmptyError(Me.TXTName, Me.Label2.Text, "")
      Exit Sub
    End If

    S_Data()

  End Sub

  Private Sub S_Data()

    Try
      Dim zFile() As RALVELIN.Public.WSDL_Support.Atach_File = Nothing
      Dim zItem_Atach As Z_Atach.File_Atach
      Dim i As Integer
      ' The array is sized to the attachment count, so two attachments fill indices 0 and 1, and
      ' zero attachments give an empty array rather than Nothing.
      ReDim zFile(Z_Atach1.File_Atachs.Count - 1)
      For Each zItem_Atach In Z_Atach1.File_Atachs
        zFile(i) = New RALVELIN.Public.WSDL_Support.Atach_File
        zFile(i).File_Name = zItem_Atach.FileName
        zFile(i).FileByte = zItem_Atach.ZipByte(Mdl_Public.E_Public.Web_Support_Pass)
        i += 1
      Next
      Dim zError As String
      Dim sint_Code As Int64
      zError = Mdl_Public.E_Public.Send_Request(RALVELIN.Public.WSDL_Support.Noe_Request.Request_Support, Me.TXTName.Text, 99999999, Me.TXT_Desc.Text, zFile, sint_Code)
      Mdl_Public.E_Error.MDL_MsgBox(zError, 0, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.B_OK)
      ' A positive request code clears the error file. The form closes after any send that throws
      ' no exception, even when the code is not positive.
      If sint_Code > 0 Then Mdl_Public.E_Error.Error_File_Clear()
      Me.Dispose()
    Catch ex As Exception
      ' On an exception the form stays open, so the user can retry.
      Mdl_Public.E_Error.Error_Box(ex, Me, True, "", Nothing)
    End Try

  End Sub
#End Region

  Private Sub CHB_Error_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Error.CheckedChanged
    Dim zstr_Error As String = Mdl_Public.E_Public.Dir_Error

    ' Unchecking removes nothing, and each re-check adds the files again.
    If CHB_Error.Checked Then
      If My.Computer.FileSystem.FileExists(zstr_Error) Then
        Dim tmpAtach As Z_Atach.File_Atach
        tmpAtach = New Z_Atach.File_Atach
        tmpAtach.Load(My.Computer.FileSystem.GetFileInfo(zstr_Error).Name, zstr_Error, My.Computer.FileSystem.GetFileInfo(zstr_Error).Length, False)
        tmpAtach.FileType = Z_Atach.Noe_Type.Other
        Me.Z_Atach1.File_Atachs.Add(tmpAtach)
        Me.Z_Atach1.Load_Atach(Nothing)
      End If

      ' The XML sibling shares the log's path with ".log" replaced, for example "errors.log"
      ' becomes "errors.xml".
      zstr_Error = Replace(Mdl_Public.E_Public.Dir_Error, ".log", ".xml")
      If My.Computer.FileSystem.FileExists(zstr_Error) Then
        Dim tmpErrorXML As Z_Atach.File_Atach
        tmpErrorXML = New Z_Atach.File_Atach
        tmpErrorXML.Load(My.Computer.FileSystem.GetFileInfo(zstr_Error).Name, zstr_Error, My.Computer.FileSystem.GetFileInfo(zstr_Error).Length, False)
        tmpErrorXML.FileType = Z_Atach.Noe_Type.Other
        Me.Z_Atach1.File_Atachs.Add(tmpErrorXML)
        Me.Z_Atach1.Load_Atach(Nothing)
      End If
    End If
  End Sub
End Class
