''' <summary>
''' رنگهای فرمها و دکمه ها (از تنظیمات کاربر) و رنگ جعبه متنی که فوکوس دارد.
''' </summary>
Module MdlsGraphic
    Public G_Form_BackColor As Color = My.Settings.Form_BackColor
    Public G_Cmd_BackColor As Color = My.Settings.cmd_BackColor
    ''' <summary>رنگ زمینه جعبه متنی که فوکوس دارد.</summary>
    Public G_Focus_BackColor As Color = Color.LightYellow

    ''' <summary>
    ''' رنگ فرم و دکمه های آن را می گذارد. Noe_Form = 1 پنجره اصلی است: فقط زمینه آن رنگ می گیرد.
    ''' </summary>
    Public Sub Mdl_GraphicLoad(ByVal MeForm As Form, ByVal Name_Form As String, ByVal Noe_Form As Integer)
        MeForm.BackColor = G_Form_BackColor
        If Noe_Form = 1 Then Exit Sub
        Graphic_Buttons(MeForm)
    End Sub
    Private Sub Graphic_Buttons(ByVal Parent As Control)
        For Each Ctl As Control In Parent.Controls
            If TypeOf Ctl Is System.Windows.Forms.Button Then Ctl.BackColor = G_Cmd_BackColor
            Graphic_Buttons(Ctl)
        Next
    End Sub

    Public Sub Mdl_GotFocus(ByVal sender As Object, Optional ByVal IS_Color As Boolean = True)
        If IS_Color Then sender.BackColor = G_Focus_BackColor
    End Sub
    Public Sub Mdl_LostFocus(ByVal sender As Object, Optional ByVal IS_Color As Boolean = True)
        If IS_Color Then sender.BackColor = SystemColors.Window
    End Sub
End Module
