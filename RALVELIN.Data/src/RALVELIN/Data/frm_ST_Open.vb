' Opens a database on a background worker while this modal form shows the server and database
' names. The result reaches the caller through the constructor's ByRef flag, which is copied once
' ShowDialog returns.
Imports System.ComponentModel
Imports RALVELIN.Public
Namespace RALVELIN.Data
Public Class frm_ST_Open
    Public EHS_Data As Databank

    Dim de_DatabaseName As String
    Dim de_DatabaseFile As String
    Dim de_DatabasePath As String

    ''' <summary>
    ''' Holds the open result. The worker thread writes it, and the constructor reads it after the
    ''' dialog closes.
    ''' </summary>
    Dim G_IS_TRUE As Boolean

    Public Sub New(ByRef EHS_Data As Databank, ByVal dbDataBase As String, ByVal xDbs_File As String, ByVal xDbs_Dir As String, ByRef IS_True As Boolean)

        Me.EHS_Data = EHS_Data
        de_DatabaseName = dbDataBase
        de_DatabaseFile = xDbs_File
        de_DatabasePath = xDbs_Dir

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.txtServer.Text = EHS_Data.db_ServerName
        Me.txtDatabase.Text = EHS_Data.db_Name
        ' The worker must start before ShowDialog, because ShowDialog blocks until the form
        ' closes.
        BackgroundWorker1.RunWorkerAsync()

        ShowDialog()
        IS_True = G_IS_TRUE

    End Sub


    Private Sub BackgroundWorker1_DoWork(e As Object, o As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        G_IS_TRUE = EHS_Data.Database_Open(de_DatabaseName, de_DatabaseFile, de_DatabasePath, True, Me)
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(e As Object, o As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If o.Error IsNot Nothing Then
            ' An exception raised in DoWork is reported as a failure before the error box is
            ' shown.
            G_IS_TRUE = False
            Global.AppGlobals.AppGlobals2.ErrorHandler.Error_Box(o.Error, Me, True, "DB")
        End If
        ' Disposing the form ends the modal dialog, so the constructor resumes and copies the
        ' flag.
        Me.Dispose()
    End Sub
End Class
End Namespace
