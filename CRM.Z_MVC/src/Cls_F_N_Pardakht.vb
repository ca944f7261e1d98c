''' <summary>
''' Describes the payment-record table F_N_Pardakht as metadata for the shared MVC_Classes base.
''' Each property is a V_Object built once in the constructor from a column expression, a caption
''' and display settings, which include whether it shows in lists, only in lists, only in reports,
''' or nowhere. The constructor then sets the base-class fields that name the table, its key, its
''' caption and form fields, its SMS, email and print flags, and the price captions. All settings
''' are fixed when an instance is created.
''' </summary>
Public Class Cls_F_N_Pardakht
    Inherits MVC_Classes
    Public Property Code_F_Pardakht As V_Object
    Public Property Date_F_Pardakht As V_Object
    Public Property SN_F_Pardakht As V_Object
    Public Property Code_Contacts As V_Object
    Public Property Name_Contacts As V_Object
    Public Property Tavasot As V_Object
    Public Property Code_F_Faktor As V_Object
    Public Property Code_K_Khadamat As V_Object
    Public Property BGM As V_Object
    Public Property Price_F_Pardakht As V_Object
    Public Property Matn_F_Pardakht As V_Object
    Public Property Code_F_Dore As V_Object
    Public Property Code_F_Sandogh As V_Object
    Public Property CH_IS As V_Object
    Public Property N_Pardakht_Noe As V_Object
    Public Property CH_Code As V_Object
    Public Property CH_Sarresid As V_Object
    Public Property Price_Horof As V_Object
    Public Property Level_U As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object
    Public Sub New()
        ' The DB name "Code_F_Pardakht" must stay equal to the Z_Name_PK string set further down,
        ' since the key is named only by text.
        Me.Code_F_Pardakht = New V_Object("Code_F_Pardakht", "File Table Pardakht", V_Object.DataType.Dt_Integer, 0, True, V_Object.List_View_Type.Lv_Show)
        Me.Date_F_Pardakht = New V_Object("Date_F_Pardakht", "Payment Record date", V_Object.DataType.Dt_Date, 10, True, V_Object.List_View_Type.Lv_Show)
        Me.SN_F_Pardakht = New V_Object("SN_F_Pardakht", "Payment Number", V_Object.DataType.Dt_String, 12, True, V_Object.List_View_Type.Lv_Show)
        ' This uses the other V_Object overload: a Boolean comes before the number and the view
        ' type, and a second Boolean ends the list.
        Me.Code_Contacts = New V_Object("Code_Contacts", "Code Of Person", True, 100, V_Object.List_View_Type.Lv_Show, True)
        ' No such column ("FML_Code_Contacts") exists: lists show the contact's name through
        ' Code_Contacts' lookup, so this list-only name stays empty, like N_Pardakht_Noe's.
        Me.Name_Contacts = New V_Object("", "", V_Object.DataType.Dt_String, 50, True, V_Object.List_View_Type.Lv_Only_List)
        Me.Tavasot = New V_Object("Tavasot", "Distributed By", V_Object.DataType.Dt_String, 50, True, V_Object.List_View_Type.Lv_Hide)
        Me.Code_F_Faktor = New V_Object("Code_F_Faktor", "Factor Code", False, 140, V_Object.List_View_Type.Lv_Hide, False)
        Me.Code_K_Khadamat = New V_Object("Code_K_Khadamat", "Product Code", False, 170, V_Object.List_View_Type.Lv_Hide, False)
        Me.BGM = New V_Object("BGM", "BGM", V_Object.DataType.Dt_Int_List, 0, True, V_Object.List_View_Type.Lv_None)
        Me.Price_F_Pardakht = New V_Object("Price_F_Pardakht", "Price", V_Object.DataType.Dt_Money, 0, True, V_Object.List_View_Type.Lv_Show)
        Me.Matn_F_Pardakht = New V_Object("Matn_F_Pardakht", "Description", V_Object.DataType.Dt_String, 200, True, V_Object.List_View_Type.Lv_Show)
        Me.Code_F_Dore = New V_Object("Code_F_Dore", "Edition code", False, 145, V_Object.List_View_Type.Lv_Hide, False)
        Me.Code_F_Sandogh = New V_Object("Code_F_Sandogh", "Cashbox code", True, 148, V_Object.List_View_Type.Lv_Hide, True)
        Me.CH_IS = New V_Object("CH_IS", "It is a cash register?", V_Object.DataType.Dt_Int_List, 0, True, V_Object.List_View_Type.Lv_Hide)
        ' Like Name_Contacts, this has an empty DB name and appears only in lists, so no column is
        ' read for it directly.
        Me.N_Pardakht_Noe = New V_Object("", "Type of payment", V_Object.DataType.Dt_String, 50, True, V_Object.List_View_Type.Lv_Only_List)
        Me.CH_Code = New V_Object("CH_Code", "Code Cheque", V_Object.DataType.Dt_Int_VarChar, 10, False, V_Object.List_View_Type.Lv_Show)
        Me.CH_Sarresid = New V_Object("CH_Sarresid", "Expiration date of the check", V_Object.DataType.Dt_Date, 0, False, V_Object.List_View_Type.Lv_Show)
        ' The column is a SQL expression built from Price_F_Pardakht's DB_Name, so
        ' Price_F_Pardakht must be constructed first; moving this line above it would dereference
        ' Nothing. With a DB_Name of Price_F_Pardakht, the text becomes
        ' "dbo.Fun_Convert_Number_To_Alphabet(Price_F_Pardakht)".
        Me.Price_Horof = New V_Object("dbo.Fun_Convert_Number_To_Alphabet(" + Me.Price_F_Pardakht.DB_Name + ")", "", V_Object.DataType.Dt_String, 50, True, V_Object.List_View_Type.Lv_Only_Report)
        Me.Level_U = New V_Object("Level_U", "Access level", V_Object.DataType.Dt_Int_List, 0, True, V_Object.List_View_Type.Lv_None)
        Me.Status = New V_Object("Status", "Statuse", V_Object.DataType.Dt_Int_List, 0, True, V_Object.List_View_Type.Lv_Hide)
        Me.Code_User = New V_Object("Code_User", "Operator code", True, 200, V_Object.List_View_Type.Lv_Hide, False)
        Me.Code_Shobe = New V_Object("Code_Shobe", "Branch code", True, 202, V_Object.List_View_Type.Lv_Hide, False)
        Me.Date_Update = New V_Object("Date_Update", "The Last Edit Time", V_Object.DataType.Dt_DateTime, 0, True, V_Object.List_View_Type.Lv_Hide)
        Me.Save_Setting = New V_Object("Save_Setting", "Save value", V_Object.DataType.Dt_String, 50, True, V_Object.List_View_Type.Lv_Hide)
        Z_Type = Table_Type.F_N_Pardakht
        Z_Caption = "Register Payment"
        Z_Name_Table = "F_N_Pardakht"
        Z_Name_PK = "Code_F_Pardakht"
        ' These refer to properties by their names, not by column names; both names here have
        ' empty DB names.
        Z_Name_Caption = "Name_Contacts"
        ' The two list-only field names are joined with "&" in a single string.
        Z_Name_Form = "Name_Contacts&N_Pardakht_Noe"
        IS_Identity = False
        IS_SMS = True
        IS_EMail = True
        IS_Print = True
        ' ReDim with upper bound 0 creates a one-element array. Its only entry is the Price
        ' caption text, not the column name, so renaming that caption changes this entry as well.
        ReDim Z_Bes_Price(0)
        Z_Bes_Price(0) = Me.Price_F_Pardakht.Caption
    End Sub
End Class
