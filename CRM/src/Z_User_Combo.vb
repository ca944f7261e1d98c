Imports RALVELIN.Data.Databank

''' <summary>
''' کاربر ثبت کننده و سطح دسترسی سند: z_Load سطحهای مجاز کاربر را می آورد، L_Data سطح سند را
''' نشان می دهد و می گوید کاربر اجازه تغییر آن را دارد یا نه، و S_Data پارامترهای کاربر، سطح،
''' شعبه و رایانه ثبت کننده را به ذخیره سند می افزاید.
''' </summary>
Public Class Z_User_Combo
    Inherits UserControl
    Private ReadOnly lblUser As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight}
    Private ReadOnly cmbLevel As New System.Windows.Forms.ComboBox With {.Dock = DockStyle.Left, .Width = 120, .DropDownStyle = ComboBoxStyle.DropDownList}

    Public Sub New()
        Controls.Add(lblUser)
        Controls.Add(cmbLevel)
    End Sub

    Public Sub z_Load()
        E_User.Mdl_Lelvel_Local(cmbLevel, False)
        lblUser.Text = "کاربر: " & E_User.z_User.Name_User
    End Sub

    ''' <summary>سطح انتخاب شده (سطح 1 بالاترین است).</summary>
    Public ReadOnly Property Level_U As Integer
        Get
            Return Val(cmbLevel.Text.Replace("سطح", ""))
        End Get
    End Property

    ''' <summary>
    ''' سطح سند را نشان می دهد؛ True اگر کاربر اجازه تغییر آن را دارد: سطح سند از سطح کاربر کوچکتر
    ''' (بالاتر) نباشد. سند بی سطح آزاد است.
    ''' </summary>
    Public Function L_Data(ByVal Code_Shobe As Object, ByVal Level_Data As Object) As Boolean
        Level_Data = E_Public.Null_Load(Level_Data)
        If Level_Data Is Nothing Then Return True
        Dim I As Integer = cmbLevel.FindStringExact("سطح " & CInt(Level_Data))
        If I >= 0 Then cmbLevel.SelectedIndex = I
        Return CInt(Level_Data) >= E_User.z_User.Level_User
    End Function

    ''' <summary>
    ''' پارامترهای ثبت: کاربر (با نام Name_Param)، سطح (@Level_U)، رایانه (@Save_Setting) و شعبه
    ''' (@Code_Shobe)؛ IS_Shobe_Table یعنی سند خود شعبه است و کد شعبه را فرم می دهد.
    ''' </summary>
    Public Sub S_Data(ByVal Params As RALVELIN_ParametrCollection, Optional ByVal Name_Param As String = "@Code_User", Optional ByVal IS_Shobe_Table As Boolean = False)
        Params.Add(Name_Param, SqlDbType.Int, E_User.z_User.Code_User)
        Params.Add("@Level_U", SqlDbType.TinyInt, Math.Max(1, Level_U))
        Params.Add("@Save_Setting", SqlDbType.NVarChar, Mdls_Amval.Save_Setting(), False, 50)
        If Not IS_Shobe_Table Then Params.Add("@Code_Shobe", SqlDbType.Int, Mdls_Amval.Code_Shobe)
    End Sub
End Class
