Namespace Resources
    ''' <summary>
    ''' The images of the chat panel's collapse button (second: collapsed, third: expanded). The
    ''' image files are not in the repo: each is a blank placeholder.
    ''' </summary>
    Public NotInheritable Class ChatResources
        Private Sub New()
        End Sub
        Public Shared Function GetSecondBitmap() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(24, 24)
        End Function
        Public Shared Function GetThirdBitmap() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(24, 24)
        End Function
    End Class
End Namespace
