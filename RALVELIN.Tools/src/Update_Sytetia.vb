' Asks an update web service whether a newer version of the named software exists and reports the
' answer through Load_Version_Completed. Load_Version first pings the service host and returns
' silently if the host cannot be reached. Otherwise Load_VersionAsync starts the call, and the
' completion handler stores the returned version and download link, then raises the event with an
' update caption or Nothing. All three methods swallow exceptions, so an exception before
' RaiseEvent means no event is raised.
Imports RALVELIN.Public
Public Class Update_Sytetia
    Dim Soft_Name As String
    Dim MyVersion As String

    Public Sub New(ByVal Soft_Name As String, ByVal MyVersion As String)
        MyBase.New()
        Me.Soft_Name = Soft_Name
        Me.MyVersion = MyVersion
    End Sub

    Dim Result_Version As String

    Public Event Load_Version_Completed(ByVal Result_Version As String)

    Public Sub Load_Version()
        Try
            Dim U = New Uri(oWSL_Update.Url)
            If Not E_Public.CheckForInternetConnection_Ping(U.Host) Then Exit Sub
            ' zDown_Link is empty on the first call and holds the last returned link on later
            ' calls.
            Call Load_VersionAsync(Soft_Name, zDown_Link)

        Catch exp As Exception

        End Try
    End Sub

    Dim zDown_Link As String = ""
    Dim IsAsy As Boolean = False

    Dim oWSL_Update As New WSDL_Update.Check_Update

    Public Sub Load_VersionAsync(ByVal Soft_Name As String, ByVal Down_Link As String)
        Try
            ' Subscribes only once per instance, because a second subscription would raise the
            ' event twice for each reply.
            If IsAsy = False Then
                AddHandler oWSL_Update.Get_VersionCompleted, AddressOf oWSL_Update_CompletedEventHandler
                IsAsy = True
            End If

            oWSL_Update.Get_VersionAsync(Soft_Name, Down_Link)
        Catch exp As Exception

        End Try
    End Sub
    Private Sub oWSL_Update_CompletedEventHandler(ByVal sender As Object, ByVal e As WSDL_Update.Get_VersionCompletedEventArgs)
        Try
            Result_Version = e.Result
            zDown_Link = e.Down_Link
            If E_Public.Version_Format(Result_Version) > E_Public.Version_Format(MyVersion) Then
                RaiseEvent Load_Version_Completed(GE("گزینه به روز رسانی", "Update") & " " & Result_Version)
            Else
                RaiseEvent Load_Version_Completed(Nothing)
            End If
        Catch exp As Exception

        End Try
    End Sub
End Class
