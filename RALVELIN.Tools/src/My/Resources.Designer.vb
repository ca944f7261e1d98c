Namespace My.Resources

    ''' <summary>
    ''' The project's pictures. Their files are missing, so each is a blank placeholder of its size
    ''' (the star pictures of Z_Star, the program icon of the settings windows).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Friend ReadOnly Property news() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend ReadOnly Property NoStar() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        ''' <summary>A blank 16x16 icon: one 32-bit image with its (empty) mask, in the .ico format.</summary>
        Friend ReadOnly Property Sytetia() As Global.System.Drawing.Icon
            Get
                Const Size As Integer = 16
                Dim Image_Bytes As Integer = 40 + Size * Size * 4 + Size * 4
                Using MS As New Global.System.IO.MemoryStream, W As New Global.System.IO.BinaryWriter(MS)
                    W.Write(CShort(0)) : W.Write(CShort(1)) : W.Write(CShort(1))
                    W.Write(CByte(Size)) : W.Write(CByte(Size)) : W.Write(CByte(0)) : W.Write(CByte(0))
                    W.Write(CShort(1)) : W.Write(CShort(32)) : W.Write(Image_Bytes) : W.Write(22)
                    W.Write(40) : W.Write(Size) : W.Write(Size * 2) : W.Write(CShort(1)) : W.Write(CShort(32))
                    W.Write(0) : W.Write(Size * Size * 4 + Size * 4) : W.Write(0) : W.Write(0) : W.Write(0) : W.Write(0)
                    W.Write(New Byte(Size * Size * 4 + Size * 4 - 1) {})
                    W.Flush()
                    MS.Position = 0
                    Return New Global.System.Drawing.Icon(MS)
                End Using
            End Get
        End Property
    End Module
End Namespace
