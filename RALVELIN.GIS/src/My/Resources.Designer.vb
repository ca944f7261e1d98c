' The map tool strip's pictures (My.Resources) are not in the repo: each is a blank placeholder of the
' strip's image size.
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property [In] As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property out As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property Zoom As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property Move As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property MEssure As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property [Select] As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property Add_loc As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property Layer As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
    End Module
End Namespace
