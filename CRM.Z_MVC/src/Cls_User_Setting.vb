''' <summary>
''' Describes the User_Setting table as a set of column descriptors layered on the shared
''' MVC_Classes base. The constructor builds one V_Object per column, passing the column name twice,
''' a data type, a number, a flag and where the column appears in list or form views. It then sets
''' the base-class table metadata that ties the descriptors to the table, with Code_User as the key
''' and Name_User as the caption column. Each public property holds one descriptor, so adding a
''' column needs both a property and a line in the constructor.
''' </summary>
Public Class Cls_User_Setting
    Inherits MVC_Classes
    Public Sub New()
        ' The base constructor runs first, and every assignment below comes after it, so values
        ' set here replace anything it sets for the same members.
        MyBase.New()
        ' The key column is typed Int with a zero number and a False flag, and it is shown in
        ' lists; its name must stay equal to the Z_Name_PK string set further down.
        Code_User = New RALVELIN.EMVC.EMVC.V_Object("Code_User", "Code_User", RALVELIN.EMVC.EMVC.V_Object.DataType.Int, 0, False, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_List)
        Name_User = New RALVELIN.EMVC.EMVC.V_Object("Name_User", "Name_User", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_List)
        Code_G_Vahed = New RALVELIN.EMVC.EMVC.V_Object("Code_G_Vahed", "Code_G_Vahed", RALVELIN.EMVC.EMVC.V_Object.DataType.Combo, 0, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_List)
        Internal = New RALVELIN.EMVC.EMVC.V_Object("Internal", "Internal", RALVELIN.EMVC.EMVC.V_Object.DataType.Number, 0, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_List)
        ' Email_User is shown only in forms, unlike the listed columns around it.
        Email_User = New RALVELIN.EMVC.EMVC.V_Object("Email_User", "Email_User", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form)
        Mobile_User = New RALVELIN.EMVC.EMVC.V_Object("Mobile_User", "Mobile_User", RALVELIN.EMVC.EMVC.V_Object.DataType.Mobile, 0, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_List)
        Pic_User = New RALVELIN.EMVC.EMVC.V_Object("Pic_User", "Pic_User", RALVELIN.EMVC.EMVC.V_Object.DataType.Picture, 0, False, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form)
        ' Code_F_Sandogh, Code_User_Save and Code_Shobe use a different V_Object overload that
        ' takes True, a number and a trailing False instead of a DataType; the numbers 148, 200
        ' and 202 each belong to their own column.
        Code_F_Sandogh = New RALVELIN.EMVC.EMVC.V_Object("Code_F_Sandogh", "Code_F_Sandogh", True, 148, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form, False)
        ' From Pass down to Level_U every column is Hidden in views; the numbers passed for these
        ' Text columns range from 20 to 1000.
        Pass = New RALVELIN.EMVC.EMVC.V_Object("Pass", "Pass", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 250, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        ID_S = New RALVELIN.EMVC.EMVC.V_Object("ID_S", "ID_S", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 20, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        ' En_C1 through En_C5 are set up identically and differ only in name.
        En_C1 = New RALVELIN.EMVC.EMVC.V_Object("En_C1", "En_C1", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 1000, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        En_C2 = New RALVELIN.EMVC.EMVC.V_Object("En_C2", "En_C2", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 1000, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        En_C3 = New RALVELIN.EMVC.EMVC.V_Object("En_C3", "En_C3", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 1000, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        En_C4 = New RALVELIN.EMVC.EMVC.V_Object("En_C4", "En_C4", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 1000, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        En_C5 = New RALVELIN.EMVC.EMVC.V_Object("En_C5", "En_C5", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 1000, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        PLW = New RALVELIN.EMVC.EMVC.V_Object("PLW", "PLW", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 500, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        LVU = New RALVELIN.EMVC.EMVC.V_Object("LVU", "LVU", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        Level_U = New RALVELIN.EMVC.EMVC.V_Object("Level_U", "Level_U", RALVELIN.EMVC.EMVC.V_Object.DataType.Byte, 0, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Hidden)
        ' Status has the same Byte type as Level_U, but Status is shown in forms while Level_U
        ' stays hidden.
        Status = New RALVELIN.EMVC.EMVC.V_Object("Status", "Status", RALVELIN.EMVC.EMVC.V_Object.DataType.Byte, 0, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form)
        Code_User_Save = New RALVELIN.EMVC.EMVC.V_Object("Code_User_Save", "Code_User_Save", True, 200, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form, False)
        Code_Shobe = New RALVELIN.EMVC.EMVC.V_Object("Code_Shobe", "Code_Shobe", True, 202, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form, False)
        Date_Update = New RALVELIN.EMVC.EMVC.V_Object("Date_Update", "Date_Update", RALVELIN.EMVC.EMVC.V_Object.DataType.DateTime, 0, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form)
        Save_Setting = New RALVELIN.EMVC.EMVC.V_Object("Save_Setting", "Save_Setting", RALVELIN.EMVC.EMVC.V_Object.DataType.Text, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Form)
        Z_Type = Table_Type.UserS
        Z_Caption = "تنظیمات کاربران سیستم"
        Z_Name_Table = "User_Setting"
        ' Z_Name_PK and Z_Name_Caption are plain strings rather than references, so renaming
        ' Code_User or Name_User above means updating them by hand; Z_Name_Form repeats the class
        ' name in the same way.
        Z_Name_PK = "Code_User"
        Z_Name_Caption = "Name_User"
        Z_Name_Form = "Cls_User_Setting"
        IS_Identity = False : IS_SMS = True : IS_EMail = True : IS_Print = False : IS_VOIP = True
    End Sub
    ''' <summary>
    ''' These properties are Nothing until the constructor fills them; their setters are public, so
    ''' a caller can replace a descriptor after construction.
    ''' </summary>
    Public Property Code_User As RALVELIN.EMVC.EMVC.V_Object
    Public Property Name_User As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_G_Vahed As RALVELIN.EMVC.EMVC.V_Object
    Public Property Internal As RALVELIN.EMVC.EMVC.V_Object
    Public Property Email_User As RALVELIN.EMVC.EMVC.V_Object
    Public Property Mobile_User As RALVELIN.EMVC.EMVC.V_Object
    Public Property Pic_User As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_F_Sandogh As RALVELIN.EMVC.EMVC.V_Object
    Public Property Pass As RALVELIN.EMVC.EMVC.V_Object
    Public Property ID_S As RALVELIN.EMVC.EMVC.V_Object
    Public Property En_C1 As RALVELIN.EMVC.EMVC.V_Object
    Public Property En_C2 As RALVELIN.EMVC.EMVC.V_Object
    Public Property En_C3 As RALVELIN.EMVC.EMVC.V_Object
    Public Property En_C4 As RALVELIN.EMVC.EMVC.V_Object
    Public Property En_C5 As RALVELIN.EMVC.EMVC.V_Object
    Public Property PLW As RALVELIN.EMVC.EMVC.V_Object
    Public Property LVU As RALVELIN.EMVC.EMVC.V_Object
    Public Property Level_U As RALVELIN.EMVC.EMVC.V_Object
    Public Property Status As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_User_Save As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_Shobe As RALVELIN.EMVC.EMVC.V_Object
    Public Property Date_Update As RALVELIN.EMVC.EMVC.V_Object
    Public Property Save_Setting As RALVELIN.EMVC.EMVC.V_Object
End Class
