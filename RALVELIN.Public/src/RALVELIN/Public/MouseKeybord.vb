Namespace RALVELIN.[Public]
Public Module MouseKeybord
    ''' <summary>Returns True only when focus was requested; False if the control cannot take focus.</summary>
    Public Function Focus_(ByVal sender As Object) As Boolean
        Try
            If sender IsNot Nothing AndAlso sender.CanFocus Then
                sender.Focus()
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
End Module
End Namespace
