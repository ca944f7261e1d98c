''' <summary>
''' پنجره تنظیمات برنامه تماسها (دکمه خانه نوار تماس): منوی تعاریف، گزارشها و سیستم. عنوان هر منو عنوان
''' همان صفحه در MDL_Short_Load است و نام (zName) آن در Tag می ماند؛ فهرستها (frm_MSH) نام و عنوان خود را از
''' منوهای Mt_T_Lines و Mt_ST_U_Tarif می گیرند.
''' </summary>
Public Class MdiMainForm
    Inherits RALVELIN.Tools.Form
    Friend Mt_T_Lines, Mt_ST_U_Tarif As ToolStripMenuItem
    Private ReadOnly Menu_Main As New MenuStrip

    Public Sub New()
        Dim Mn As ToolStripMenuItem = Add_Menu("تعاریف")
        Mt_T_Lines = Add_Item(Mn, "Mt_T_Lines", 1)
        Add_Item(Mn, "Mt_T_Soft", 2)
        Add_Item(Mn, "Mt_ST_Taghvim", 98)
        Add_Item(Mn, "Mt_ST_G_Taghvim", 95)
        Mn = Add_Menu("گزارشها")
        Add_Item(Mn, "Mt_G_Contact", 107)
        Add_Item(Mn, "Mt_ST_G_User", 104)
        Mn = Add_Menu("سیستم")
        Mt_ST_U_Tarif = Add_Item(Mn, "Mt_ST_U_Tarif", 103)
        For Each ID As Integer In {106, 96, 97, 100, 101}
            Add_Item(Mn, "Mt_ST_" & ID, ID)
        Next
        Menu_Main.RightToLeft = RightToLeft.Yes
        Controls.Add(Menu_Main)
        MainMenuStrip = Menu_Main
        RightToLeft = RightToLeft.Yes
        Name = "MdiMainForm"
        Text = "تنظیمات - " & RALVELIN_User.z_User.Name_User
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(420, 60)
        MdlsGraphic.Mdl_GraphicLoad(Me, Name, 1)
    End Sub

    Private Function Add_Menu(ByVal Caption As String) As ToolStripMenuItem
        Add_Menu = New ToolStripMenuItem(Caption)
        Menu_Main.Items.Add(Add_Menu)
    End Function
    ''' <summary>An item with the caption and zName of screen ID.</summary>
    Private Function Add_Item(ByVal Parent As ToolStripMenuItem, ByVal Name As String, ByVal ID As Integer) As ToolStripMenuItem
        Add_Item = New ToolStripMenuItem(RALVELIN_User.Short_z_Obj(ID).zCaption) With {.Name = Name, .Tag = RALVELIN_User.Short_z_Obj(ID).zName}
        AddHandler Add_Item.Click, Sub(s, e) MDL_Short_Run(s.Tag)
        Parent.DropDownItems.Add(Add_Item)
    End Function

    ''' <summary>Opens the screen registered under NameForm (MDL_Short_Load), checking the user's right to it.</summary>
    Public Sub MDL_Short_Run(ByVal NameForm As String)
        Select Case NameForm
            Case Z_SH.Noe_RENMENO.CI_Line.ToString : MDL_Form_RENMENO(Me, Z_SH.Noe_RENMENO.CI_Line, False, True)
            Case Z_SH.Noe_RENMENO.ST_Taghvim.ToString : MDL_Form_RENMENO(Me, Z_SH.Noe_RENMENO.ST_Taghvim, False, True)
            Case Z_SH.Noe_RENMENO.User_Setting.ToString : MDL_Form_RENMENO(Me, Z_SH.Noe_RENMENO.User_Setting, False, True)
            Case "frm_T_Soft" : MDL_Form_Load(Me, New frm_T_Soft, True, True)
            Case "frm_ST_G_Taghvim" : MDL_Form_Load(Me, New frm_ST_G_Taghvim(0, MeDate), True, True)
            Case "frm_ST_Setting" : MDL_Form_Load(Me, New frm_ST_Setting, True, True)
            Case "frm_ST_Back_UP_Setting" : MDL_Form_Load(Me, frm_ST_Back_UP_Setting, True, True)
            Case "frm_ST_Back_Up" : MDL_Form_Load(Me, New frm_ST_Back_Up, True, True)
            Case "MD_Restore_Data" : If RALVELIN_User.Mdl_User_FormS(NameForm, True) Then RALVELIN_Back.Restore_Data(RALVELIN_Data)
            Case "frm_ST_G_User" : MDL_Form_Load(Me, New frm_ST_G_User, True, True)
            Case "frm_ST_User_Setting" : MDL_Form_Load(Me, New frm_ST_User_Setting, True, True)
            Case "frm_G_Contact" : MDL_Form_Load(Me, New frm_G_Contact, True, True)
        End Select
    End Sub
End Class
