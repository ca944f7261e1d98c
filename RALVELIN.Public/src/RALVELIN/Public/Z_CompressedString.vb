Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography

Namespace RALVELIN.[Public]
''' <summary>
''' متن فشرده (GZip) و در صورت داشتن Passphrase رمز شده (AES با کلید SHA-256 آن)، به شکل Base64.
''' Compressed و UnCompressed دو روی یک مقدارند.
''' </summary>
Public Class Z_CompressedString
    Public Passphrase As String
    Private ReadOnly Enc As Text.Encoding
    Private _UnCompressed As String = ""

    Public Sub New(ByVal Encoding As Text.Encoding)
        Enc = Encoding
    End Sub
    Public Property UnCompressed As String
        Get
            Return _UnCompressed
        End Get
        Set(ByVal value As String)
            _UnCompressed = If(value, "")
        End Set
    End Property
    Public Property Compressed As String
        Get
            Dim Mem As New MemoryStream
            Using Zip As New GZipStream(Mem, CompressionMode.Compress, True)
                Dim B() As Byte = Enc.GetBytes(_UnCompressed)
                Zip.Write(B, 0, B.Length)
            End Using
            Return Convert.ToBase64String(Crypt(Mem.ToArray, True))
        End Get
        Set(ByVal value As String)
            Using Zip As New GZipStream(New MemoryStream(Crypt(Convert.FromBase64String(If(value, "")), False)), CompressionMode.Decompress), Out As New MemoryStream
                Zip.CopyTo(Out)
                _UnCompressed = Enc.GetString(Out.ToArray)
            End Using
        End Set
    End Property
    Private Function Crypt(ByVal Data() As Byte, ByVal IsEncrypt As Boolean) As Byte()
        If Passphrase = Nothing Then Return Data
        Using Aes As New AesManaged, Sha As New SHA256Managed
            Aes.Key = Sha.ComputeHash(Enc.GetBytes(Passphrase))
            Aes.IV = New Byte(15) {}
            Return If(IsEncrypt, Aes.CreateEncryptor, Aes.CreateDecryptor).TransformFinalBlock(Data, 0, Data.Length)
        End Using
    End Function
End Class
End Namespace
