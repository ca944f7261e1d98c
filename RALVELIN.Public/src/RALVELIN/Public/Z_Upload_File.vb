Imports System.IO
Imports System.Net
Imports System.Threading

Namespace RALVELIN.[Public]
''' <summary>ارسال فایل به سرور FTP در پس زمینه، با رویداد پیشرفت و پایان.</summary>
Public Class Z_Upload_File
    Public Event Upload_Progress(ByVal Sender As Object, ByVal Value As Integer, ByVal Mes As String)
    Public Event Upload_Finish(ByVal Sender As Object, ByVal IS_Error As Boolean, ByVal Mes As String)
    Private Cancel As CancellationTokenSource
    Private Context As SynchronizationContext

    ''' <summary>
    ''' File_Path را با نام Remote_Name در نشانی Address (میزبان یا ftp://میزبان/پوشه) می فرستد. Prefix
    ''' پیشوند نام فایل است که در Remote_Name آمده و جداگانه به کار نمی رود.
    ''' </summary>
    Public Sub Upload_Async(ByVal Address As String, ByVal User As String, ByVal Pass As String, ByVal File_Path As String, ByVal Remote_Name As String, Optional ByVal Prefix As String = "")
        Cancel = New CancellationTokenSource
        Dim Token As CancellationToken = Cancel.Token
        ' Progress is raised on the caller's (UI) thread when it has one.
        Context = If(SynchronizationContext.Current, New SynchronizationContext)
        Task.Run(Sub() Upload(Address, User, Pass, File_Path, Remote_Name, Token))
    End Sub
    Public Sub Cancel_Upload()
        If Cancel IsNot Nothing Then Cancel.Cancel()
    End Sub
    Private Sub Upload(ByVal Address As String, ByVal User As String, ByVal Pass As String, ByVal File_Path As String, ByVal Remote_Name As String, ByVal Token As CancellationToken)
        Try
            If Not Address.ToLower.StartsWith("ftp://") Then Address = "ftp://" & Address
            Dim Req As FtpWebRequest = CType(WebRequest.Create(Address.TrimEnd("/"c) & "/" & Remote_Name), FtpWebRequest)
            Req.Method = WebRequestMethods.Ftp.UploadFile
            Req.Credentials = New NetworkCredential(User, Pass)
            Req.UseBinary = True
            Using Src As FileStream = File.OpenRead(File_Path), Dst As Stream = Req.GetRequestStream()
                Dim Buf(65535) As Byte, Sent As Long, N As Integer
                Do
                    If Token.IsCancellationRequested Then RaiseEvent Upload_Finish(Me, True, "Canceled") : Exit Sub
                    N = Src.Read(Buf, 0, Buf.Length)
                    If N = 0 Then Exit Do
                    Dst.Write(Buf, 0, N) : Sent += N
                    Dim V As Integer = CInt(Sent * 100 / Math.Max(1, Src.Length)), M As String = Sent & " / " & Src.Length
                    Context.Post(Sub(o) RaiseEvent Upload_Progress(Me, V, M), Nothing)
                Loop
            End Using
            Using Res As FtpWebResponse = CType(Req.GetResponse(), FtpWebResponse)
                RaiseEvent Upload_Finish(Me, False, Res.StatusDescription)
            End Using
        Catch ex As Exception
            RaiseEvent Upload_Finish(Me, True, ex.Message)
        End Try
    End Sub
End Class
End Namespace
