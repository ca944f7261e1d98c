Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Net.NetworkInformation

Namespace RALVELIN.[Public]
''' <summary>
''' ابزار عمومی همه بخش ها: تبدیل تهی، رمزنگاری، نویسه های فارسی، قالب عدد و قیمت، پیام انتظار،
''' نام جدول موقت، ثبت عملیات کاربر، مشخصات شرکت و رنگ ها.
''' </summary>
Public Class Poblic
    ''' <summary>زبان صفحه کلید (کد فرهنگ ویندوز).</summary>
    Public Enum Zen_Noe_Lang
        English = 1033 : Zlng_En_Us = 1033
        Persian = 1065 : Zlng_Faresi = 1065 : ID_PHO00 = 1065
    End Enum
    ''' <summary>مشخصات اتصال به SQL Server برای بخش هایی که خودشان وصل می شوند (داشبورد).</summary>
    Public Class SQL_Conn
        Public db_Server As String
        Public db_Database As String
        Public db_Username As String
        Public db_Pass As String
    End Class

    Public Company_Name As String
    Public Company_Desc As String
    Public Company_ADD As String
    Public Company_Logo As Image
    ''' <summary>مسیر فایل خطا (RALVELIN_Error آن را در پوشه خطا می گذارد).</summary>
    Public Dir_Error As String
    ''' <summary>رمز فشرده سازی پیوست های درخواست پشتیبانی.</summary>
    Public Web_Support_Pass As String
    ''' <summary>اتصال باز بانک (Databank هنگام باز کردن بانک آن را می دهد)؛ User_Log با آن می نویسد.</summary>
    Public Connection As SqlConnection
    ''' <summary>کاربر وارد شده؛ User_Log کد او را می نویسد.</summary>
    Public User As User

    ''' <summary>
    ''' The colours are shared by all screens (Mdls_Public): the first Poblic sets them, later ones
    ''' (helpers made inside libraries) leave them; the properties change them for everyone.
    ''' </summary>
    Public Sub New(ByVal Form_Back_Color As Color, ByVal CMD_Back_Color As Color, Optional ByVal Dir_Error As String = Nothing)
        If Mdls_Public.Form_Back_Color.IsEmpty Then Me.Form_Back_Color = Form_Back_Color
        If Mdls_Public.CMD_Back_Color.IsEmpty Then Me.CMD_Back_Color = CMD_Back_Color
        If Dir_Error <> Nothing Then Me.Dir_Error = Dir_Error
    End Sub

    Public Property Form_Back_Color As Color
        Get
            Return Mdls_Public.Form_Back_Color
        End Get
        Set(ByVal value As Color)
            Mdls_Public.Form_Back_Color = value
        End Set
    End Property
    Public Property CMD_Back_Color As Color
        Get
            Return Mdls_Public.CMD_Back_Color
        End Get
        Set(ByVal value As Color)
            Mdls_Public.CMD_Back_Color = value
        End Set
    End Property

    Public ReadOnly Property Version As String
        Get
            Return If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetExecutingAssembly()).GetName().Version.ToString
        End Get
    End Property
    ''' <summary>نسخه "1.2.3.4" را عددی قابل مقایسه می کند (هر بخش چهار رقم): 1000200030004.</summary>
    Public Function Version_Format(ByVal Version As String) As Double
        Dim Str As String = ""
        For Each Part As String In Split(If(Version, "").Trim, ".")
            Str &= Format(CLng(Val(Part)), "0000")
        Next
        Return Val(Str)
    End Function

#Region "Null"
    Public Function Null_Load(ByVal Value As Object) As Object
        If Value Is Nothing OrElse IsDBNull(Value) Then Return Nothing
        Return Value
    End Function
    ''' <summary>برای متن SQL: مقدار خالی یا صفر "Null" می شود، در غیر این صورت خود مقدار.</summary>
    Public Function Null_Save(ByVal Value As Object) As Object
        If Value Is Nothing OrElse IsDBNull(Value) Then Return "Null"
        If TypeOf Value Is String AndAlso CStr(Value).Trim = "" Then Return "Null"
        If IsNumeric(Value) AndAlso Val(Value) = 0 Then Return "Null"
        Return Value
    End Function
#End Region

#Region "Encrypt"
    ''' <summary>TripleDES با کلید MD5 کلید داده شده؛ خروجی Base64. یک متن و کلید همیشه یک خروجی می دهند.</summary>
    Public Function Mdl_EncryptStr(ByVal Matn As String, ByVal Key As String) As String
        If Matn Is Nothing Then Matn = ""
        Using Des = Crypt(Key)
            Dim Bytes() As Byte = Encoding.UTF8.GetBytes(Matn)
            Return Convert.ToBase64String(Des.CreateEncryptor.TransformFinalBlock(Bytes, 0, Bytes.Length))
        End Using
    End Function
    ''' <summary>عکس Mdl_EncryptStr؛ متن نامعتبر یا کلید نادرست "" می دهد.</summary>
    Public Function Mdl_DecryptStr(ByVal Matn As String, ByVal Key As String) As String
        Try
            Using Des = Crypt(Key)
                Dim Bytes() As Byte = Convert.FromBase64String(If(Matn, ""))
                Return Encoding.UTF8.GetString(Des.CreateDecryptor.TransformFinalBlock(Bytes, 0, Bytes.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Function Crypt(ByVal Key As String) As TripleDESCryptoServiceProvider
        Dim Des As New TripleDESCryptoServiceProvider
        Using Md5 As New MD5CryptoServiceProvider
            Des.Key = Md5.ComputeHash(Encoding.UTF8.GetBytes(If(Key, "")))
        End Using
        Des.Mode = CipherMode.ECB
        Des.Padding = PaddingMode.PKCS7
        Return Des
    End Function
    ''' <summary>متن دودویی UTF-8 که بایت به بایت خوانده شده (هر نویسه یک بایت) را به متن درست برمی گرداند.</summary>
    Public Function BinaryUTF8ToString(ByVal Matn As String) As String
        If Matn Is Nothing Then Return Nothing
        Return Encoding.UTF8.GetString(Encoding.GetEncoding(28591).GetBytes(Matn))
    End Function
#End Region

#Region "Text and numbers"
    ''' <summary>ي و ك عربی را ی و ک فارسی می کند.</summary>
    Public Function ConvertCharArabicToPersian(ByVal Matn As Object) As String
        If Matn Is Nothing OrElse IsDBNull(Matn) Then Return Nothing
        Return CStr(Matn).Replace(ChrW(&H64A), ChrW(&H6CC)).Replace(ChrW(&H649), ChrW(&H6CC)).Replace(ChrW(&H643), ChrW(&H6A9))
    End Function
    ''' <summary>فقط رقم (و نویسه های Extra، مثلا ".") و کلیدهای کنترلی را می پذیرد.</summary>
    Public Sub MDL_Num_Adad(ByVal e As KeyPressEventArgs, Optional ByVal Extra As String = "")
        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Exit Sub
        If Extra <> "" AndAlso Extra.Contains(e.KeyChar) Then Exit Sub
        e.Handled = True
    End Sub
    Public Function Mdl_Price_Format(ByVal Price As Object) As String
        Return Format(CDec(Val(If(Null_Load(Price), 0))), "#,##0")
    End Function
    ''' <summary>نام جدول یا نمای موقت: پیشوند + نام رایانه؛ با Is_Random یک عدد تصادفی هم می گیرد.</summary>
    Public Function Get_TMP_Name(ByVal Prefix As String, Optional ByVal Is_Random As Boolean = False) As String
        Dim Name As String = Prefix & If(Prefix.EndsWith("_"), "", "_") & Text.RegularExpressions.Regex.Replace(Environment.MachineName, "[^A-Za-z0-9_]", "_")
        If Is_Random Then Name &= "_" & New Random().Next(100000, 999999)
        Return Name
    End Function
#End Region

#Region "UI"
    Private Const Wait_Name As String = "Z_Wait_Panel"
    ''' <summary>پیام "لطفا صبر کنید" وسط فرم و نشانگر ساعت شنی.</summary>
    Public Sub Mdl_Wait(ByVal MeForm As Control, Optional ByVal Matn As String = "لطفا چند لحظه صبر كنيد...")
        Cursor.Current = Cursors.WaitCursor
        If MeForm Is Nothing OrElse MeForm.IsDisposed Then Exit Sub
        Mdl_Wait_Remove(MeForm)
        Dim Lbl As New Label With {.Name = Wait_Name, .Text = Matn, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter,
                                   .BorderStyle = BorderStyle.FixedSingle, .BackColor = Color.LightYellow, .Size = New Size(320, 60)}
        Lbl.Location = New Point(Math.Max(0, (MeForm.ClientSize.Width - Lbl.Width) \ 2), Math.Max(0, (MeForm.ClientSize.Height - Lbl.Height) \ 2))
        MeForm.Controls.Add(Lbl)
        Lbl.BringToFront()
        Lbl.Refresh()
    End Sub
    Public Sub Mdl_Wait_Remove(ByVal MeForm As Control)
        Cursor.Current = Cursors.Default
        If MeForm Is Nothing OrElse MeForm.IsDisposed Then Exit Sub
        For Each Ctl As Control In MeForm.Controls.Find(Wait_Name, False)
            MeForm.Controls.Remove(Ctl)
            Ctl.Dispose()
        Next
    End Sub
    ''' <summary>زبان ورودی را به زبان داده شده می برد، اگر آن زبان نصب باشد.</summary>
    Public Sub Mdl_Chang_Lang(ByVal Lang As Zen_Noe_Lang)
        Try
            For Each Lng As InputLanguage In InputLanguage.InstalledInputLanguages
                If Lng.Culture.LCID = Lang Then InputLanguage.CurrentInputLanguage = Lng : Exit Sub
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "System"
    ''' <summary>میزبان داده شده را ping می کند؛ تنظیم Ping_Host (app.config) آن را به میزبان دیگری (مثلا 127.0.0.1) می برد.</summary>
    Public Function CheckForInternetConnection_Ping(ByVal Host As String) As Boolean
        Dim Setting As String = Configuration.ConfigurationManager.AppSettings("Ping_Host")
        If Setting <> Nothing Then Host = Setting
        Try
            Using P As New Ping
                Return P.Send(Host, 3000).Status = IPStatus.Success
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>به همه دسترسی کامل به فایل یا پوشه می دهد (برای Attach بانک).</summary>
    Public Sub Folder_Permision(ByVal Path_File As String)
        Try
            Dim Rule As New Security.AccessControl.FileSystemAccessRule(New Security.Principal.SecurityIdentifier(Security.Principal.WellKnownSidType.WorldSid, Nothing),
                                                                       Security.AccessControl.FileSystemRights.FullControl, Security.AccessControl.AccessControlType.Allow)
            If Directory.Exists(Path_File) Then
                Dim Sec = Directory.GetAccessControl(Path_File) : Sec.AddAccessRule(Rule) : Directory.SetAccessControl(Path_File, Sec)
            ElseIf File.Exists(Path_File) Then
                File.SetAttributes(Path_File, File.GetAttributes(Path_File) And Not FileAttributes.ReadOnly)
                Dim Sec = File.GetAccessControl(Path_File) : Sec.AddAccessRule(Rule) : File.SetAccessControl(Path_File, Sec)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>ثبت عملیات کاربر در جدول User_Opr با اتصال Connection؛ پیش از ورود کاربر (کد 0) چیزی ثبت نمی شود.</summary>
    Public Sub User_Log(ByVal Noe As User.ZS_User_Log, Optional ByVal Code As Object = Nothing, Optional ByVal Matn As String = Nothing)
        If Connection Is Nothing OrElse User Is Nothing OrElse User.z_User.Code_User <= 0 Then Exit Sub
        Try
            Using Cmd As New SqlCommand("INSERT INTO User_Opr (Code_User, DTF, Name_Com, Code_SU, Matn_SU, Noe_SU) VALUES (@Code_User, @DTF, @Name_Com, @Code_SU, @Matn_SU, @Noe_SU)", Connection)
                Cmd.Parameters.AddWithValue("@Code_User", User.z_User.Code_User)
                Cmd.Parameters.AddWithValue("@DTF", New _Date().Mdl_Date_Load(Now))
                Cmd.Parameters.AddWithValue("@Name_Com", Environment.MachineName)
                Cmd.Parameters.AddWithValue("@Code_SU", If(Null_Load(Code), "").ToString)
                Cmd.Parameters.AddWithValue("@Matn_SU", ConvertCharArabicToPersian(If(Matn, "")))
                Cmd.Parameters.AddWithValue("@Noe_SU", CInt(Noe))
                Cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' A failed log line must not stop the operation being logged.
        End Try
    End Sub
    ''' <summary>درخواست پشتیبانی به سرویس وب پشتیبانی (نشانی از تنظیم WSDL_Support)؛ متن پاسخ یا خطا برمی گردد.</summary>
    Public Function Send_Request(ByVal Noe As WSDL_Support.Noe_Request, ByVal Name As String, ByVal Code_Customer As Long, ByVal Matn As String, ByVal Files() As WSDL_Support.Atach_File, ByRef Code As Long) As String
        Try
            Using Service As New WSDL_Support.Support
                Return Service.Send_Request(Noe, Name, Code_Customer, Matn, Files, Code)
            End Using
        Catch ex As Exception
            Code = 0
            Return ex.Message
        End Try
    End Function
#End Region
End Class
End Namespace
