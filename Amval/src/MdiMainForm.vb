''' <summary>
''' پنجره اصلی: منوی تعاریف، عملیات، گزارشها و سیستم. عنوان هر منو عنوان همان مورد در MDL_Short_Load است
''' و فهرستها (frm_MSH) نام و عنوان خود را از منوهای Mt_ می گیرند. هر منو نام (zName) خود را در Tag دارد.
''' </summary>
Public Class MdiMainForm
    Inherits RALVELIN.Tools.Form
    Friend Mt_T_Ravesh, Mt_T_Personel, Mt_T_Hesab, Mt_T_Kala, Mt_T_Amval, Mt_T_Anbar, Mt_T_Shobe, Mt_T_Forosh, Mt_T_Dore As ToolStripMenuItem
    Friend Mt_A_Kharid, Mt_A_Tahvil, Mt_A_Enteghal, Mt_A_Tamir, Mt_A_Afzayesh, Mt_A_Forosh, Mt_A_Zayeat As ToolStripMenuItem
    Friend Mt_ST_U_Tarif As ToolStripMenuItem
    Private ReadOnly Menu_Main As New MenuStrip
    Private ReadOnly Status As New StatusStrip

    Public Sub New()
        Dim Mn As ToolStripMenuItem = Add_Menu("تعاریف پایه")
        Mt_T_Ravesh = Add_Item(Mn, "Mt_T_Ravesh", 1) : Mt_T_Personel = Add_Item(Mn, "Mt_T_Personel", 2) : Mt_T_Hesab = Add_Item(Mn, "Mt_T_Hesab", 3)
        Mt_T_Kala = Add_Item(Mn, "Mt_T_Kala", 4) : Mt_T_Amval = Add_Item(Mn, "Mt_T_Amval", 5) : Mt_T_Anbar = Add_Item(Mn, "Mt_T_Anbar", 6)
        Mt_T_Shobe = Add_Item(Mn, "Mt_T_Shobe", 7) : Mt_T_Forosh = Add_Item(Mn, "Mt_T_Forosh", 8) : Mt_T_Dore = Add_Item(Mn, "Mt_T_Dore", 9)
        Mn = Add_Menu("عملیات")
        Mt_A_Kharid = Add_Item(Mn, "Mt_A_Kharid", 15) : Mt_A_Tahvil = Add_Item(Mn, "Mt_A_Tahvil", 20) : Mt_A_Enteghal = Add_Item(Mn, "Mt_A_Enteghal", 21)
        Mt_A_Tamir = Add_Item(Mn, "Mt_A_Tamir", 22) : Mt_A_Afzayesh = Add_Item(Mn, "Mt_A_Afzayesh", 23) : Mt_A_Forosh = Add_Item(Mn, "Mt_A_Forosh", 24)
        Mt_A_Zayeat = Add_Item(Mn, "Mt_A_Zayeat", 25)
        Mn = Add_Menu("گزارشها")
        For Each ID As Integer In {80, 81, 82, 83, 84}
            Add_Item(Mn, "Mt_G_" & ID, ID)
        Next
        Mn = Add_Menu("سیستم")
        Mt_ST_U_Tarif = Add_Item(Mn, "Mt_ST_U_Tarif", 103)
        For Each ID As Integer In {96, 97, 100, 102, 104}
            Add_Item(Mn, "Mt_ST_" & ID, ID)
        Next
        Menu_Main.RightToLeft = RightToLeft.Yes
        Status.RightToLeft = RightToLeft.Yes
        Status.Items.Add(RALVELIN_User.z_User.Name_User)
        Status.Items.Add(MeDate)
        Controls.Add(Menu_Main)
        Controls.Add(Status)
        MainMenuStrip = Menu_Main
        RightToLeft = RightToLeft.Yes
        RightToLeftLayout = True
        Name = "MdiMainForm"
        Text = MeCaption & If(RALVELIN_Public.Company_Name = Nothing, "", " - " & RALVELIN_Public.Company_Name)
        WindowState = FormWindowState.Maximized
    End Sub

    Private Function Add_Menu(ByVal Caption As String) As ToolStripMenuItem
        Add_Menu = New ToolStripMenuItem(Caption)
        Menu_Main.Items.Add(Add_Menu)
    End Function
    ''' <summary>An item with the caption and zName of shortcut ID.</summary>
    Private Function Add_Item(ByVal Parent As ToolStripMenuItem, ByVal Name As String, ByVal ID As Integer) As ToolStripMenuItem
        Add_Item = New ToolStripMenuItem(RALVELIN_User.Short_z_Obj(ID).zCaption) With {.Name = Name, .Tag = RALVELIN_User.Short_z_Obj(ID).zName}
        AddHandler Add_Item.Click, AddressOf Item_Click
        Parent.DropDownItems.Add(Add_Item)
    End Function

    ''' <summary>Report forms and the users list open here; everything else goes to MDL_Short_Run.</summary>
    Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs)
        Select Case sender.Tag
            Case "frm_G_Faktor" : MDL_Form_Load(Me, New frm_G_Faktor(""), True, True)
            Case "frm_G_Tahvil" : MDL_Form_Load(Me, New frm_G_Tahvil(""), True, True)
            Case "frm_G_Enteghal" : MDL_Form_Load(Me, New frm_G_Enteghal(""), True, True)
            Case "frm_G_Anbar" : MDL_Form_Load(Me, New frm_G_Anbar(""), True, True)
            Case Z_SH.Noe_RENMENO.User_Setting.ToString : MDL_Form_RENMENO(Me, Z_SH.Noe_RENMENO.User_Setting)
            Case Else : MDL_Short_Run(sender.Tag)
        End Select
    End Sub
End Class
