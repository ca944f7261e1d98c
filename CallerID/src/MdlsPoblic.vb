Imports RALVELIN.Data.Databank
''' <summary>
''' اشیای مشترک برنامه تماسها که subMain.Main می سازد، کد انتخاب شده در فهرستها و ابزار تصویر بانک.
''' </summary>
Module MdlsPoblic
    Public RALVELIN_Data As RALVELIN.Data.Databank
    Public RALVELIN_User As RALVELIN.Public.User
    Public RALVELIN_Public As RALVELIN.Public.Poblic
    Public RALVELIN_Error As RALVELIN.Error.RALVELIN_Error
    Public RALVELIN_Date As RALVELIN.Public._Date
    Public RALVELIN_Back As RALVELIN.Data.BackUP
    ''' <summary>کدی که فهرست (frm_MSH) در حالت انتخاب برمی گرداند.</summary>
    Public MSH_Code As Long
    Public ComputerName As String

    ''' <summary>تصویر ذخیره شده در ستون image؛ تهی یا داده نامعتبر Nothing می دهد.</summary>
    Public Function MDL_Load_Image(ByVal Pic As Object) As Image
        If Pic Is Nothing OrElse IsDBNull(Pic) OrElse Not TypeOf Pic Is Byte() Then Return Nothing
        Try
            Return Image.FromStream(New IO.MemoryStream(CType(Pic, Byte())))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>تصویر را در ستون Name_Pic سطری از Name_Table که Name_Code آن Code است می نویسد.</summary>
    Public Function MDL_SaveImage(ByVal Meform As Form, ByVal Code As Long, ByVal Pic As Image, ByVal Name_Table As String, ByVal Name_Code As String, ByVal Name_Pic As String) As Boolean
        Dim Ms As New IO.MemoryStream
        Call New Bitmap(Pic).Save(Ms, Imaging.ImageFormat.Png)
        Dim Params() As RALVELIN_Parametr = {New RALVELIN_Parametr("@Pic", SqlDbType.VarBinary, Ms.ToArray), New RALVELIN_Parametr("@Code", SqlDbType.BigInt, Code)}
        Return RALVELIN_Data.ExecuteNonquery(Meform, "Update " & Name_Table & " Set " & Name_Pic & " = @Pic Where " & Name_Code & " = @Code", CommandType.Text, Params)
    End Function
End Module
