Imports RALVELIN.Data.Databank

''' <summary>
''' ورود کاربر. کلمه عبور همان گونه که frm_S_User ذخیره می کند بررسی می شود: Pass یک GUID است و
''' ID_S = HASHBYTES('SHA1', Pass + کلمه عبور)؛ مجوزها (En_C1..En_C4، PLW) و سطح (LVU) با کلید
''' Encript_Level &amp; Pass &amp; Code_User رمز شده اند.
''' </summary>
Module MdlUser
    ''' <summary>صندوق خود کاربر (frm_S_User)؛ 0 یعنی کاربر صندوق ثابتی ندارد.</summary>
    Public User_Code_F_Sandogh As Long

    ''' <summary>ثبت یک ذخیره کاربر (نوع، کد سند، شرح) در کارکرد کاربران.</summary>
    Public Sub Event_User_Save(ByVal Noe As RALVELIN.Public.User.ZS_User_Log, ByVal Code As Object, ByVal Matn As String)
        E_Public.User_Log(Noe, Code, Matn)
    End Sub

    ''' <summary>
    ''' False مگر آنکه کد و کلمه عبور با یک کاربر بخواند؛ فقط در این صورت اطلاعات کاربر، مجوزها،
    ''' شعبه و نمایش پنلها پر می شوند.
    ''' </summary>
    Public Function Mdl_UserCheck(ByVal Meform As System.Windows.Forms.Form, ByVal zUser As Long, ByVal zPass As String, Optional ByVal Is_First As Boolean = True) As Boolean
        Dim xUser As New CRM.Z_MVC.Cls_User_Setting
        Dim Params As New RALVELIN_ParametrCollection
        Dim DT As New DataTable
        ' The password goes in with the same column type frm_S_User saves it with, so the hash
        ' is taken over the same bytes.
        xUser.Code_User.Set_Param(Params, zUser)
        xUser.ID_S.Set_Param(Params, If(zPass, ""))
        If E_Data.Open_Data(Meform, DT, xUser.Select_SQL & " WHERE Code_User = @Code_User AND ID_S = HASHBYTES('SHA1', Pass + @ID_S)", Params.Params, True) = False Then Return False
        If DT.Rows.Count = 0 Then Return False
        xUser.Load_From_DB(DT)

        Dim Key As String = MdlsLock.Encript_Level & xUser.Pass.Value & xUser.Code_User.Value
        Dim Rights As String = ""
        For Each En As RALVELIN.EMVC.EMVC.V_Object In {xUser.En_C1, xUser.En_C2, xUser.En_C3, xUser.En_C4, xUser.PLW}
            Rights &= " " & E_Public.Mdl_DecryptStr(E_Public.Null_Load(En.Value), Key)
        Next

        With E_User
            .z_User.Code_User = xUser.Code_User.Value
            .z_User.Pass_User = zPass
            .z_User.Name_User = xUser.Name_User.Value.ToString
            .z_User.Extention = Val(E_Public.Null_Load(xUser.Internal.Value))
            .z_User.Vahed = Val(E_Public.Null_Load(xUser.Code_G_Vahed.Value))
            .SC_ZObU = Split(Rights.Trim, " ")
            .z_User.Level_User = Val(E_Public.Mdl_DecryptStr(E_Public.Null_Load(xUser.LVU.Value), Key))

            .z_User.User_Delete = .Mdl_User_FormS("User_Delete", False)
            .z_User.User_BGN = .Mdl_User_FormS("User_BGN", False)
            .z_User.User_Edit = .Mdl_User_FormS("User_Edit", False)
            .z_User.User_New = .Mdl_User_FormS("User_New", False)
            .z_User.User_SMS = .Mdl_User_FormS("User_SMS", False)
            .z_User.User_SMS_Timer = .Mdl_User_FormS("User_SMS_Timer", False)
            .z_User.User_Report = .Mdl_User_FormS("User_Report", False)
            .z_User.User_Report_Edit = .Mdl_User_FormS("User_Report_Edit", False)
            .z_User.User_Report_Save = .Mdl_User_FormS("User_Report_Save", False)
            .z_User.IS_Price = .Mdl_User_FormS("IS_Price", False)
            .z_User.Sanad_View = .Mdl_User_FormS("Sanad_View", False)
            Visible_SMS = .Mdl_User_FormS("Visible_SMS", False)
            Visible_Email = .Mdl_User_FormS("Visible_Email", False)
            Visible_Voip = .Mdl_User_FormS("Visible_Voip", False)
        End With
        Mdls_Amval.Code_Shobe = Val(E_Public.Null_Load(xUser.Code_Shobe.Value))
        User_Code_F_Sandogh = Val(E_Public.Null_Load(xUser.Code_F_Sandogh.Value))
        ID_SYS_TMP = E_User.z_User.Code_User
        E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Login, Nothing, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' کد کاربر و کلمه عبور را می پرسد (سه بار)؛ انصراف یا سه بار خطا False می دهد. بدون هیچ
    ''' کاربری، اول کاربر نخست با همه مجوزها تعریف می شود (frm_S_User در حالت نصب).
    ''' </summary>
    Public Function Mdl_Login() As Boolean
        If Val(E_Data.Find_Data(frm_ST_Load, "Select Count(*) From User_Setting")) = 0 Then
            subMain.MDL_Form_Load(frm_ST_Load, New frm_S_User(0, True), False, True)
        End If
        For Try_N As Integer = 1 To 3
            Dim Code As String = E_Error.Input_Box("كد كاربر:", "ورود به نرم افزار", Nothing, False, True)
            If Code Is Nothing Then Return False
            Dim Pass As String = E_Error.Input_Box("كلمه عبور:", "ورود به نرم افزار", Nothing, True)
            If Pass Is Nothing Then Return False
            If Mdl_UserCheck(frm_ST_Load, Val(Code), Pass) Then Return True
            E_Error.MDL_MsgBox("كد كاربر يا كلمه عبور اشتباه است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Error)
        Next
        Return False
    End Function

    ''' <summary>
    ''' آیا کاربر سطح لازم برای تغییر این سند را دارد؟ سطح 1 بالاترین است: سند با سطح کوچکتر از سطح
    ''' کاربر را تغییر نمی دهد. جدول بی ستون Level_U یا سند بی سطح آزاد است.
    ''' </summary>
    Public Function Mdl_User_Level(ByVal Meform As System.Windows.Forms.Form, ByVal Name_Table As String, ByVal Name_Code As String, ByVal Code_Data As Long) As Boolean
        Dim DT As New DataTable
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@Code_Data", SqlDbType.BigInt, Code_Data)
        If E_Data.Open_Data(Meform, DT, "Select Level_U From " & Name_Table & " Where " & Name_Code & " = @Code_Data", Params.Params, False) = False Then Return True
        If DT.Rows.Count = 0 OrElse IsDBNull(DT.Rows(0)(0)) Then Return True
        If Val(DT.Rows(0)(0)) >= E_User.z_User.Level_User Then Return True
        E_Error.MDL_MsgBox("سطح دسترسی شما برای تغییر این سند کافی نیست", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation)
        Return False
    End Function
End Module
