''' <summary>
''' دکمه با کلید میانبر (ShortKey، یک حرف) و تصویری که از بایتهای بانک می آید؛ دکمه های میانبر
''' پنجره اصلی (S_User_ShortCut) از این نوع ساخته می شوند.
''' </summary>
Public Class Button
    Inherits System.Windows.Forms.Button

    ''' <summary>حرفی که فشردن آن در پنجره اصلی این دکمه را اجرا می کند (S_User_ShortCut.HotKey).</summary>
    Public Property ShortKey As String

    ''' <summary>تصویر دکمه از بایتهای ذخیره شده؛ DBNull یا خالی تصویر را برمی دارد.</summary>
    Public Sub Z_Load_Byte(ByVal Data As Object)
        Me.Image = Mdls_Amval.Mdl_Pic_Load(Data)
        If Me.Image IsNot Nothing Then Me.TextImageRelation = TextImageRelation.ImageAboveText
    End Sub
End Class
