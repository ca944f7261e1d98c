''' <summary>
''' Cls_F_Faktor describes the TBL_F_Faktor table to the MVC_Classes base: its constructor builds
''' one V_Object per column and then sets table-level members it inherits. Some descriptors take a
''' SQL expression instead of a plain column name as their first argument. These expressions are
''' built by joining the DB_Name of descriptors created earlier, so the order of the constructor
''' lines is a real dependency. The Z_Bed_Price and Z_Bes_Price arrays get the captions of the total
''' and remaining-balance descriptors. Enum_Faktor gives three numbered kinds.
''' </summary>
Public Class Cls_F_Faktor
    Inherits MVC_Classes

    Sub New()
        ' The base constructor runs before any assignment here, so every value set below overrides
        ' whatever the base constructor left in the inherited members.
        MyBase.New()
        Code_F_Faktor = New V_Object("Code_F_Faktor", "", V_Object.DataType.Code, 0, True, V_Object.List_View_Type.Search_Full_Input)
        Date_F_Faktor = New V_Object("Date_F_Faktor", "تاریخ", V_Object.DataType.Date_Miladi, 10, True, V_Object.List_View_Type.Search_Full_Input)
        SN_F_Faktor = New V_Object("شماره سریال فاکتور", "شماره سریال", V_Object.DataType.String_Unlimited, 12, True, V_Object.List_View_Type.Normal)
        Name_F_Faktor = New V_Object("Name_F_Faktor", "نام فاکتور", V_Object.DataType.String_Unlimited, 50, True, V_Object.List_View_Type.Search_Full_Input)
        Tavasot = New V_Object("", "", V_Object.DataType.String_Unlimited, 50, True, V_Object.List_View_Type.Normal)
        Tel_F_Faktor = New V_Object("Tel_F_Faktor", "تلفن", V_Object.DataType.Tel, 0, True, V_Object.List_View_Type.Search_Full_Input)
        ' This uses another V_Object overload, taking a Boolean and a number (100) where the other
        ' lines pass a DataType and a length; Code_Contacts_Moaref passes the same number.
        Code_Contacts = New V_Object("", "", True, 100, V_Object.List_View_Type.Search_Full_Input, True)
        ' This reads Me.Code_Contacts.DB_Name, so Code_Contacts must already be built on the line
        ' above; if the order changes, the property is still Nothing and this line throws a
        ' NullReferenceException.
        Name_Contacts = New V_Object("نام " & Me.Code_Contacts.DB_Name & ")", "", V_Object.DataType.String_Unlimited, 50, True, V_Object.List_View_Type.PluS_Nmenu_Dynamic_shart)
        Code_Campaign = New V_Object("", "", False, 101, V_Object.List_View_Type.Normal, True)
        Code_Contacts_Moaref = New V_Object("", "", False, 100, V_Object.List_View_Type.Normal, False)
        Porsant_Price = New V_Object("مبلغ پورسانت", "پورسانت", V_Object.DataType.Decimal, 0, False, V_Object.List_View_Type.Normal)
        Porsant_Darsad = New V_Object("درصد پورسانت", "پورسانت", V_Object.DataType.Integer, 0, False, V_Object.List_View_Type.Normal)
        Date_F_Peygiri = New V_Object("تاریخ پیگیری", "تاریخ", V_Object.DataType.Date_Miladi, 10, False, V_Object.List_View_Type.Normal)
        Code_F_Faktor_B = New V_Object("", "", False, 140, V_Object.List_View_Type.Normal, False)
        ' Here the number argument is the Noe_Child.SL_F_Faktor_Tasvie enum value instead of a
        ' literal like 100 or 140.
        Code_SL_Tasvie = New V_Object("کد پیش فاکتور", "کد پیش فاکتور", True, Noe_Child.SL_F_Faktor_Tasvie, V_Object.List_View_Type.Normal)
        Afzayesh_Price = New V_Object("افزایش مبلغ", "افزایش قیمت", V_Object.DataType.Decimal, 0, False, V_Object.List_View_Type.Normal)
        Afzayesh_Darsad = New V_Object("افزایش درصد", "افزایش درصد", V_Object.DataType.Double, 0, False, V_Object.List_View_Type.Normal)
        BGM = New V_Object("", "", V_Object.DataType.Combo, 0, True, V_Object.List_View_Type.Search_Full_Input)
        Noe_F_Faktor = New V_Object("", "", V_Object.DataType.Combo, 0, True, V_Object.List_View_Type.Non_Grid)
        IS_Mal = New V_Object("IS_Mal", "اعمال مالیات", V_Object.DataType.Checkbox, 0, True, V_Object.List_View_Type.Normal)
        Price_Kol = New V_Object("قیمت کل", "قیمت کل", V_Object.DataType.Decimal, 0, True, V_Object.List_View_Type.Search_Full_Input)
        Matn_F_Faktor = New V_Object("متن فاکتور", "متن", V_Object.DataType.String_Unlimited, 200, True, V_Object.List_View_Type.Search_Full_Input)
        ' Remaining balance is an SQL expression: Price_Kol minus the sum of TBL_Pardakht.Price whose
        ' invoice code matches this row's code (zero if none). It reads Price_Kol.DB_Name and
        ' Code_F_Faktor.DB_Name, so both must be built before this line.
        Price_Mande = New V_Object(Price_Kol.DB_Name &
                                   "-(Select isnull(sum(dbo.TBL_Pardakht.Price),0) from dbo.TBL_Pardakht where dbo.TBL_Pardakht." & Code_F_Faktor.DB_Name &
                                   "=dbo.TBL_F_Faktor." & Code_F_Faktor.DB_Name &
                                   ")", "مبلغ مانده", V_Object.DataType.Decimal, 0, True, V_Object.List_View_Type.PluS_Nmenu_Dynamic_shart)
        Takhfif_F_Faktor = New V_Object("Takhfif_F_Faktor", "تخفیف فاکتور", V_Object.DataType.Decimal, 0, True, V_Object.List_View_Type.Normal)
        Price_Bon = New V_Object("مبلغ بن کارت", "مبلغ بن کارت", V_Object.DataType.Decimal, 0, True, V_Object.List_View_Type.Normal)
        Price_Mal = New V_Object("مبلغ مالیات", "مبلغ مالیات", V_Object.DataType.Decimal, 0, True, V_Object.List_View_Type.Normal)
        Code_F_Dore = New V_Object("", "", False, 145, V_Object.List_View_Type.Normal, False)
        ' The first argument is a call to the database function dbo.Fun_Convert_Number_To_Alphabet
        ' with the total's column name, so the value is worked out by the server, not read from a
        ' stored column; Price_Kol must be built first.
        Price_Horof = New V_Object("dbo.Fun_Convert_Number_To_Alphabet(" & Price_Kol.DB_Name & ")", "قیمت کل به حروف", V_Object.DataType.String_Unlimited, 50, True, V_Object.List_View_Type.Non_Grid_Formula)
        BGM_Type = New V_Object("Def_BGM=case dbo." & BGM.DB_Name & " when 217 then 'POI'ELse 'POR' end", "وضعیت", V_Object.DataType.String_Unlimited, 50, True, V_Object.List_View_Type.PluS_Nmenu_Dynamic_shart)
        Level_U = New V_Object("Level_U", "سطح", V_Object.DataType.Combo, 0, True, V_Object.List_View_Type.Non_Grid)
        Status = New V_Object("Status", "وضعیت", V_Object.DataType.Combo, 0, True, V_Object.List_View_Type.Normal)
        Code_User = New V_Object("Code_User", "", True, 200, V_Object.List_View_Type.Normal, True)
        Code_Shobe = New V_Object("Code_Shobe", "شعبه", True, 202, V_Object.List_View_Type.Normal, False)
        Date_Update = New V_Object("تاریخ آخرین ویرایش", "", V_Object.DataType.Datetime, 0, True, V_Object.List_View_Type.Normal)
        Save_Setting = New V_Object("تنظیمات ذخیره شده", "تنظیمات ذخیره شده", V_Object.DataType.String_Unlimited, 50, True, V_Object.List_View_Type.Normal)
        Z_Type = Table_Type.F_Faktor
        Z_Caption = ""
        Z_Name_Table = "TBL_F_Faktor"
        ' The primary-key name is the same text as Code_F_Faktor's first argument, which the
        ' Price_Mande subquery also uses to match payments to this table.
        Z_Name_PK = "Code_F_Faktor"
        Z_Name_Caption = ""
        Z_Name_Form = ""
        IS_Identity = False
        ' This links the table to a second table type, SL_F_Faktor, in the same way Code_SL_Tasvie
        ' points to a child type.
        Z_Type_SUB = Table_Type.SL_F_Faktor
        IS_SMS = True
        IS_EMail = True
        IS_Print = True
        IS_VOIP = True
        ' New String(0) {} makes an array with one slot (upper bound 0), which the next line fills
        ' with the total's caption.
        Z_Bed_Price = New String(0) {}
        Z_Bed_Price(0) = Price_Kol.Caption
        ' Likewise one slot, holding the remaining-balance caption, so both arrays read their text
        ' from descriptors built above.
        Z_Bes_Price = New String(0) {}
        Z_Bes_Price(0) = Price_Mande.Caption
    End Sub

    ''' <summary>
    ''' The kinds are numbered 1 to 3, so zero is not a valid member.
    ''' </summary>
    Enum Enum_Faktor
        Forosh = 1
        Pish = 2
        Bargasht = 3
    End Enum
    Public Property Code_F_Faktor As V_Object
    Public Property Date_F_Faktor As V_Object
    Public Property SN_F_Faktor As V_Object
    Public Property Name_F_Faktor As V_Object
    Public Property Tavasot As V_Object
    Public Property Tel_F_Faktor As V_Object
    Public Property Code_Contacts As V_Object
    Public Property Name_Contacts As V_Object
    Public Property Code_Campaign As V_Object
    Public Property Code_Contacts_Moaref As V_Object
    Public Property Porsant_Price As V_Object
    Public Property Porsant_Darsad As V_Object
    Public Property Date_F_Peygiri As V_Object
    Public Property Code_F_Faktor_B As V_Object
    Public Property Code_SL_Tasvie As V_Object
    Public Property Afzayesh_Price As V_Object
    Public Property Afzayesh_Darsad As V_Object
    Public Property BGM As V_Object
    Public Property Noe_F_Faktor As V_Object
    Public Property IS_Mal As V_Object
    ''' <summary>
    ''' The expressions for Price_Mande and Price_Horof copy Price_Kol.DB_Name as a string at
    ''' construction time, so setting this property to a new object later does not change those
    ''' expressions.
    ''' </summary>
    Public Property Price_Kol As V_Object
    Public Property Matn_F_Faktor As V_Object
    Public Property Price_Mande As V_Object
    Public Property Takhfif_F_Faktor As V_Object
    Public Property Price_Bon As V_Object
    Public Property Price_Mal As V_Object
    Public Property Code_F_Dore As V_Object
    Public Property Price_Horof As V_Object
    Public Property BGM_Type As V_Object
    Public Property Level_U As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object
End Class
