Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports RALVELIN.Public

Namespace RALVELIN.[Error]
''' <summary>
''' پیام ها و ثبت خطاهای برنامه: کادر پیام فارسی، نمایش خطا و نوشتن آن در فایل خطا (Dir_Error و همزاد xml آن).
''' </summary>
Public Class RALVELIN_Error
    Public RALVELIN_Public As Poblic
    ''' <summary>پوشه فایل خطا؛ فایل آن Error.log است.</summary>
    Public Dir_Log As String
    ''' <summary>
    ''' For a run without a user at the screen (tests, services): when set, MDL_MsgBox shows nothing,
    ''' writes the message to the error log and returns this answer.
    ''' </summary>
    Public Shared Answer As MsgBoxResult = 0

    ''' <summary>نوع پیام: آیکون و دکمه ها. اعداد 0..5 نیز به همین معنی فرستاده می شوند.</summary>
    Public Enum Noe_Msgbox
        Ok_Only = 0
        Information = 1 : Info = 1 : Msg_Information = 1 : ME_Msgbox_Information = 1 : OK_only_iinformation = 1
        [Error] = 2 : Error_ = 2 : error_Msg = 2 : msgError = 2 : Critical = 2 : ZMsgCtritcal = 2
        Exclamation = 3
        Question = 4 : Qtn = 4 : msg_Question = 4 : ME_Msgbox_Question = 4 : No_icon_quetion = 4 : Valid = 4 : IS_VALIDATE = 4
        YesNo = 5 : Yes_No = 5 : vbYesNo = 5 : MB_YESNO = 5 : msg_Yes_No = 5 : Msgbox_Yes_No = 5 : Warning = 5
        Retry_Ignore_Cancel = 6
        vbRetryCancel = 7
    End Enum
    ''' <summary>دکمه ها: انواع بله/خیر دکمه های بله و خیر می گذارند، No دکمه دوم را پیش فرض می کند.</summary>
    Public Enum Noe_Button
        Normal = 0 : OK = 0 : OkOnly = 0 : Ok_Only = 0 : Btn_Ok = 0 : NoeButtonOK = 0 : B_OK = 0
        Button1 = 0 : Msgbox_Def_Btn = 0 : Yes = 0
        Yes_No = 4 : YesNo = 4 : ME_button_YesNo = 4 : Button_Yes_NO = 4 : vbYesDefault = 4
        No = 256
    End Enum

    Public Sub New(ByVal RALVELIN_Public As Poblic, Optional ByVal Dir_Log As String = Nothing)
        Me.RALVELIN_Public = RALVELIN_Public
        If Dir_Log = Nothing Then Dir_Log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LOG_ERROR")
        Me.Dir_Log = Dir_Log
        If RALVELIN_Public IsNot Nothing Then RALVELIN_Public.Dir_Error = Path.Combine(Dir_Log, "Error.log")
    End Sub

    Private ReadOnly Property Log_File As String
        Get
            If RALVELIN_Public IsNot Nothing AndAlso RALVELIN_Public.Dir_Error <> Nothing Then Return RALVELIN_Public.Dir_Error
            Return Path.Combine(Dir_Log, "Error.log")
        End Get
    End Property

    Public Function MDL_MsgBox(ByVal Matn As Object, Optional ByVal Noe As Noe_Msgbox = Noe_Msgbox.Ok_Only, Optional ByVal Title As Object = "", Optional ByVal Button As Noe_Button = Noe_Button.Normal) As MsgBoxResult
        Dim Btn As MessageBoxButtons = MessageBoxButtons.OK
        Dim Icon As MessageBoxIcon = MessageBoxIcon.None
        Select Case Noe
            Case Noe_Msgbox.Information : Icon = MessageBoxIcon.Information
            Case Noe_Msgbox.Error : Icon = MessageBoxIcon.Error
            Case Noe_Msgbox.Exclamation : Icon = MessageBoxIcon.Exclamation
            Case Noe_Msgbox.Question : Icon = MessageBoxIcon.Question : Btn = MessageBoxButtons.YesNo
            Case Noe_Msgbox.YesNo : Icon = MessageBoxIcon.Exclamation : Btn = MessageBoxButtons.YesNo
            Case Noe_Msgbox.Retry_Ignore_Cancel : Icon = MessageBoxIcon.Error : Btn = MessageBoxButtons.AbortRetryIgnore
            Case Noe_Msgbox.vbRetryCancel : Icon = MessageBoxIcon.Exclamation : Btn = MessageBoxButtons.RetryCancel
        End Select
        If (Button And Noe_Button.Yes_No) = Noe_Button.Yes_No Then Btn = MessageBoxButtons.YesNo
        If Answer <> 0 Then Error_Log(Nothing, Nothing, "MsgBox " & CStr(If(Title, "")) & ": " & CStr(If(Matn, ""))) : Return Answer
        Dim Def As MessageBoxDefaultButton = If((Button And Noe_Button.No) = Noe_Button.No, MessageBoxDefaultButton.Button2, MessageBoxDefaultButton.Button1)
        Dim res As DialogResult = MessageBox.Show(CStr(If(Matn, "")), CStr(If(Title, "")), Btn, Icon, Def, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        Return CType(CInt(res), MsgBoxResult)
    End Function

    ''' <summary>خطای برنامه را در فایل خطا می نویسد و اگر Is_Box باشد نشان می دهد.</summary>
    Public Sub Error_Box(ByVal Ex As Exception, Optional ByVal MeForm As Object = Nothing, Optional ByVal Is_Box As Boolean = True, Optional ByVal Matn As String = "", Optional ByVal Sender As Object = Nothing)
        Error_Log(Ex, MeForm, Matn & If(Sender Is Nothing, "", " " & Sender.ToString))
        If Is_Box Then MDL_MsgBox(If(Ex Is Nothing, Matn, Ex.Message), Noe_Msgbox.Error, Form_Text(MeForm, Matn), Noe_Button.OK)
    End Sub
    Public Sub Error_Box(ByVal Err_Obj As ErrObject, ByVal MeForm As Object, ByVal Matn As String, Optional ByVal Is_Box As Boolean = True, Optional ByVal Sender As Object = Nothing)
        Error_Log(Err_Obj, MeForm, Matn & If(Sender Is Nothing, "", " " & Sender.ToString))
        If Is_Box Then MDL_MsgBox(If(Err_Obj Is Nothing, Matn, Err_Obj.Description), Noe_Msgbox.Error, Form_Text(MeForm, Matn), Noe_Button.OK)
    End Sub
    Public Sub Error_Box_SQL(ByVal Ex As SqlException, ByVal MeForm As Object, ByVal Is_Box As Boolean, ByVal Matn As String, ByVal Sender As Object)
        Error_Log(Ex, MeForm, "SQL " & If(Ex Is Nothing, "", Ex.Number.ToString) & " " & Matn & If(Sender Is Nothing, "", " " & Sender.ToString))
        If Is_Box Then MDL_MsgBox("خطا در بانک اطلاعاتی" & vbCrLf & If(Ex Is Nothing, Matn, Ex.Message), Noe_Msgbox.Error, Form_Text(MeForm, Matn), Noe_Button.OK)
    End Sub

    ''' <summary>یک سطر در فایل خطا و یک عنصر در همزاد xml آن؛ Err_Obj می تواند Exception، ErrObject یا فرم باشد.</summary>
    Public Sub Error_Log(ByVal Err_Obj As Object, Optional ByVal MeForm As Object = Nothing, Optional ByVal Matn As String = "")
        Try
            Dim Msg As String = "", Stack As String = ""
            If TypeOf Err_Obj Is Exception Then
                Msg = CType(Err_Obj, Exception).Message : Stack = CType(Err_Obj, Exception).StackTrace
            ElseIf TypeOf Err_Obj Is ErrObject Then
                Msg = CType(Err_Obj, ErrObject).Number & " " & CType(Err_Obj, ErrObject).Description
            ElseIf Err_Obj IsNot Nothing Then
                MeForm = If(MeForm, Err_Obj)
            End If
            Dim Frm As String = Form_Text(MeForm, "")
            Dim File_Log As String = Log_File
            Directory.CreateDirectory(Path.GetDirectoryName(File_Log))
            File.AppendAllText(File_Log, String.Join(" | ", Now.ToString("yyyy/MM/dd HH:mm:ss"), Frm, Matn, Msg) & vbCrLf & If(Stack, "") & vbCrLf)
            Dim File_Xml As String = Path.ChangeExtension(File_Log, ".xml")
            Dim Doc As XDocument = If(File.Exists(File_Xml), XDocument.Load(File_Xml), New XDocument(New XElement("Errors")))
            Doc.Root.Add(New XElement("Error", New XAttribute("Date", Now.ToString("yyyy/MM/dd HH:mm:ss")), New XElement("Form", Frm), New XElement("Text", Matn), New XElement("Message", Msg), New XElement("Stack", If(Stack, ""))))
            Doc.Save(File_Xml)
        Catch ex As Exception
            ' Logging never raises: a failed write leaves the program running.
        End Try
    End Sub
    ''' <summary>فایل خطا و همزاد xml آن را پاک می کند (پس از ارسال آنها به پشتیبانی).</summary>
    Public Sub Error_File_Clear()
        Try
            If File.Exists(Log_File) Then File.Delete(Log_File)
            If File.Exists(Path.ChangeExtension(Log_File, ".xml")) Then File.Delete(Path.ChangeExtension(Log_File, ".xml"))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>پیام خالی بودن فیلد؛ فوکوس به کنترل برمی گردد و فراخواننده خارج می شود.</summary>
    Public Sub EmptyError(ByVal Obj As Object, ByVal Caption As String, Optional ByVal Matn As String = "")
        MDL_MsgBox("لطفا " & Caption & " را وارد نمایید" & If(Matn = Nothing, "", vbCrLf & Matn), Noe_Msgbox.Exclamation, Caption, Noe_Button.OK)
        Try
            If Obj IsNot Nothing AndAlso Obj.CanFocus Then Obj.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>کادر ورود متن؛ انصراف Nothing می دهد. Is_Required تا متنی وارد نشود تایید را نمی پذیرد.</summary>
    Public Function Input_Box(ByVal Prompt As String, ByVal Title As String, Optional ByVal DefaultText As String = Nothing, Optional ByVal Is_Password As Boolean = False, Optional ByVal Is_Required As Boolean = False) As String
        Using Frm As New Form, Lbl As New Label, Txt As New TextBox, Cmd_OK As New Button, Cmd_Cancel As New Button
            Frm.Text = Title : Frm.RightToLeft = RightToLeft.Yes : Frm.FormBorderStyle = FormBorderStyle.FixedDialog
            Frm.StartPosition = FormStartPosition.CenterScreen : Frm.ClientSize = New Size(360, 130) : Frm.MinimizeBox = False : Frm.MaximizeBox = False
            Lbl.Text = Prompt : Lbl.SetBounds(10, 10, 340, 40)
            Txt.Text = DefaultText : Txt.UseSystemPasswordChar = Is_Password : Txt.SetBounds(10, 55, 340, 24)
            Cmd_OK.Text = "تایید" : Cmd_OK.DialogResult = DialogResult.OK : Cmd_OK.SetBounds(190, 92, 80, 28)
            Cmd_Cancel.Text = "انصراف" : Cmd_Cancel.DialogResult = DialogResult.Cancel : Cmd_Cancel.SetBounds(100, 92, 80, 28)
            AddHandler Frm.FormClosing, Sub(s, e) e.Cancel = Is_Required AndAlso Frm.DialogResult = DialogResult.OK AndAlso Txt.Text.Trim = ""
            Frm.Controls.AddRange(New Control() {Lbl, Txt, Cmd_OK, Cmd_Cancel})
            Frm.AcceptButton = Cmd_OK : Frm.CancelButton = Cmd_Cancel
            If Frm.ShowDialog() <> DialogResult.OK Then Return Nothing
            Return Txt.Text
        End Using
    End Function

    Private Function Form_Text(ByVal MeForm As Object, ByVal Matn As String) As String
        Try
            If TypeOf MeForm Is Control Then Return CType(MeForm, Control).Text
            If MeForm IsNot Nothing Then Return MeForm.ToString
        Catch ex As Exception
        End Try
        Return If(Matn, "")
    End Function
End Class
End Namespace
