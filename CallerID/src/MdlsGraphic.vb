''' <summary>
''' رنگ فرمها و دکمه ها (از تنظیمات کاربر)، رنگ جعبه متنی که فوکوس دارد و رنگ روزهای تقویم.
''' </summary>
Module MdlsGraphic
    Public G_Form_BackColor As Color = My.Settings.Form_BackColor
    Public G_Cmd_BackColor As Color = My.Settings.cmd_BackColor
    ''' <summary>رنگ زمینه جعبه متنی که فوکوس دارد.</summary>
    Public G_Focus_BackColor As Color = Color.LightYellow
    ''' <summary>رنگ روز عادی در تقویم (Z_Taghvim)؛ جمعه و روزهای مناسبت رنگ خود را دارند.</summary>
    Public Taghvim_BackColor As Color = Color.LightSteelBlue

    ''' <summary>رنگ زمینه فرم و دکمه های آن را می گذارد.</summary>
    Public Sub Mdl_GraphicLoad(ByVal MeForm As Form, ByVal Name_Form As String, ByVal Noe_Form As Integer)
        MeForm.BackColor = G_Form_BackColor
        Graphic_Buttons(MeForm)
    End Sub
    Private Sub Graphic_Buttons(ByVal Parent As Control)
        For Each Ctl As Control In Parent.Controls
            If TypeOf Ctl Is Button Then Ctl.BackColor = G_Cmd_BackColor
            Graphic_Buttons(Ctl)
        Next
    End Sub

    Public Sub Mdl_GotFocus(ByVal sender As Object, ByVal IS_Color As Boolean)
        If IS_Color Then sender.BackColor = G_Focus_BackColor
    End Sub
    Public Sub Mdl_LostFocus(ByVal sender As Object, ByVal IS_Color As Boolean)
        If IS_Color Then sender.BackColor = SystemColors.Window
    End Sub
End Module
