' The name frm_Lock offers as the lock server's network address and Dir_Lock compares the stored host
' with: this computer's name.
Friend NotInheritable Class AppInfo
    Friend NotInheritable Class ProductInfo
        Friend NotInheritable Class ProductIdentity
            Friend Shared ReadOnly Property Name As String
                Get
                    Return Environment.MachineName
                End Get
            End Property
        End Class
    End Class
End Class
