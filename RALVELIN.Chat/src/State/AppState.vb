Imports RALVELIN.Public

Namespace State
    ''' <summary>
    ''' What the chat parts share: the chat server's address, the signed-in user and the host's
    ''' Poblic (set by Z_Chat.SetSession or frmLogin), and the error log of the chat client.
    ''' </summary>
    Public Module AppState
        Public ServerIp As String
        ''' <summary>
        ''' The chat server's port; 2345 as Chat_Client's default.
        ''' </summary>
        Public ServerPort As Integer = 2345
        Public CurrentUser As User
        Public ProfileData As Poblic

        Private ReadOnly LogLock As New Object
        ''' <summary>
        ''' Appends the error to Error.log in the working folder, as the other parts log theirs;
        ''' a failure to write is ignored so logging never raises.
        ''' </summary>
        Public Sub LogException(ByVal ex As Exception)
            Try
                SyncLock LogLock
                    System.IO.File.AppendAllText("Error.log", Now & " Chat: " & ex.ToString & vbCrLf)
                End SyncLock
            Catch
            End Try
        End Sub
    End Module
End Namespace
