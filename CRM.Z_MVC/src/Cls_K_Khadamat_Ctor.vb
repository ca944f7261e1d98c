Imports RALVELIN.EMVC.EMVC
Partial Public Class Cls_K_Khadamat

    ''' <summary>
    ''' Builds every field descriptor, then the table settings. Order matters: Price_Horof and
    ''' Z_Bed_Price both read Price_Kol, so it must be created before them.
    ''' </summary>
    Public Sub New()

        ' VB requires the base call first. Any defaults it sets are replaced by the table settings
        ' assigned below.
        MyBase.New()

        ' Fields use two V_Object overloads: this one takes a DataType and a size, while the
        ' Code_Contacts group below takes a Boolean and an integer in those positions instead.
        Code_K_Khadamat = New V_Object("Code_K_Khadamat", "کد", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Small_List)
        ' Date_K_Khadamat and Date_F_Peygiri below both get the caption "تاریخ", so the caption
        ' alone cannot tell the two fields apart.
        Date_K_Khadamat = New V_Object("Date_K_Khadamat", "تاریخ", V_Object.DataType.Date_Persian, 10, True, V_Object.List_View_Type.Small_List)
        SN_K_Khadamat = New V_Object("SN_K_Khadamat", "سریال ", V_Object.DataType.String, 12, True, V_Object.List_View_Type.Small_List)
        ' Across this constructor, only String and Date_Persian fields pass a nonzero size, such
        ' as 200 here and 10 for each date; every other data type passes 0.
        Matn_K_Khadamat = New V_Object("Matn_K_Khadamat", "متن", V_Object.DataType.String, 200, True, V_Object.List_View_Type.Complete_List)
        Name_K_Khadamat = New V_Object("Name_K_Khadamat", "عنوان", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Small_List)


        Tavasot = New V_Object("Tavasot", "توسط", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Complete_List)
        Tel_K_Khadamat = New V_Object("Tel_K_Khadamat", "تلفن", V_Object.DataType.Phone, 0, True, V_Object.List_View_Type.Small_List)


        ' These four fields use the overload with a Boolean third argument and an integer fourth.
        ' Code_Contacts and Code_Contacts_Moaref pass the same integer, 100, and differ in the
        ' first Boolean, the list view and the last flag.
        Code_Contacts = New V_Object("Code_Contacts", "کد مخاطب", True, 100, V_Object.List_View_Type.Small_List, True)
        Code_Campaign = New V_Object("Code_Campaign", "توضیحات", False, 101, V_Object.List_View_Type.Complete_List, False)

        Code_Contacts_Moaref = New V_Object("Code_Contacts_Moaref", "مخاطب معرف", False, 100, V_Object.List_View_Type.Complete_List, False)
        Code_K_Nobat = New V_Object("Code_K_Nobat", "نوبت", False, 173, V_Object.List_View_Type.Complete_List, True)


        Porsant_Price = New V_Object("Porsant_Price", "پورسانت", V_Object.DataType.Money, 0, False, V_Object.List_View_Type.Complete_List)
        Porsant_Darsad = New V_Object("Porsant_Darsad", "درصد پورسانت", V_Object.DataType.Double, 0, False, V_Object.List_View_Type.Complete_List)
        Date_F_Peygiri = New V_Object("Date_F_Peygiri", "تاریخ", V_Object.DataType.Date_Persian, 10, False, V_Object.List_View_Type.Complete_List)
        ' Unlike the overloads above, this call takes five arguments, with a Noe_Child enum value
        ' where the others pass a plain integer.
        Code_SL_Tasvie = New V_Object("Code_SL_Tasvie", "مشخصات تسویه", True, Noe_Child._152_SL_Pards, V_Object.List_View_Type.Complete_List)
        ' BGM and Level_U pair DataType.Tree with Tree_View, while Status, also a Tree, uses
        ' Complete_List instead.
        BGM = New V_Object("BGM", "BGM", V_Object.DataType.Tree, 0, True, V_Object.List_View_Type.Tree_View)


        IS_Mal = New V_Object("IS_Mal", "مالی", V_Object.DataType.Boolean, 0, True, V_Object.List_View_Type.Complete_List)
        Price_Kol = New V_Object("Price_Kol", "جمع کل", V_Object.DataType.Money, 0, True, V_Object.List_View_Type.Small_List)

        Takhfif_K_Khadamat = New V_Object("Takhfif_K_Khadamat", "مبلغ تخفیف", V_Object.DataType.Money, 0, True, V_Object.List_View_Type.Complete_List)
        Price_Bon = New V_Object("Price_Bon", "مبلغ بون", V_Object.DataType.Money, 0, True, V_Object.List_View_Type.Complete_List)
        ' Price_Mal's caption "مبلغ کل" differs from Price_Kol's "جمع کل", and only the latter is
        ' copied into Z_Bed_Price at the end.
        Price_Mal = New V_Object("Price_Mal", "مبلغ کل", V_Object.DataType.Money, 0, True, V_Object.List_View_Type.Complete_List)

        Code_F_Dore = New V_Object("Code_F_Dore", "کد فاز دوره", False, 145, V_Object.List_View_Type.Complete_List, False)

        ' Builds the name dbo.Fn_Horof(<Price_Kol.DB_Name>). If this line moves above Price_Kol's
        ' creation, it throws NullReferenceException.
        Price_Horof = New V_Object("dbo.Fn_Horof(" & Price_Kol.DB_Name & ")", "قیمت هر حرفنه ", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Detail)


        Level_U = New V_Object("Level_U", "Level_U", V_Object.DataType.Tree, 0, True, V_Object.List_View_Type.Tree_View)
        Status = New V_Object("Status", "وضعیت", V_Object.DataType.Tree, 0, True, V_Object.List_View_Type.Complete_List)

        Code_User = New V_Object("Code_User", "کد کاربر", True, 200, V_Object.List_View_Type.Complete_List, False)
        Code_Shobe = New V_Object("Code_Shobe", "کد شعبه", True, 202, V_Object.List_View_Type.Complete_List, False)

        Date_Update = New V_Object("Date_Update", "آخرین بروزرسانی", V_Object.DataType.DateTime_Persian, 0, True, V_Object.List_View_Type.Complete_List)
        Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Complete_List)


        ' Z_Type and Z_Type_SUB are both Table_Type values: _5_K_Khadamat for this table and
        ' _218_Horof as its sub type.
        Z_Type = Table_Type._5_K_Khadamat
        Z_Caption = "خدمات"
        Z_Name_Table = "tb_K_Khadamat"
        ' Must match Code_K_Khadamat's database name.
        Z_Name_PK = "Code_K_Khadamat"
        ' This string matches the first argument of the Name_K_Khadamat descriptor built above,
        ' the same way Z_Name_PK matches Code_K_Khadamat.
        Z_Name_Caption = "Name_K_Khadamat"
        Z_Name_Form = "K_Khadamat_F"
        IS_Identity = False

        Z_Type_SUB = Table_Type._218_Horof

        ' All four of these flags are turned on for this table.
        IS_SMS = True
        IS_EMail = True
        IS_Print = True
        IS_VOIP = True

        ' ReDim discards any earlier array and leaves one slot, index 0. That slot holds
        ' Price_Kol's caption, "جمع کل". Adding a second price means ReDim Z_Bed_Price(1) and
        ' filling index 1.
        ReDim Z_Bed_Price(0)
        ' The caption is copied here, not the database name, so editing Price_Kol's caption also
        ' changes this entry.
        Z_Bed_Price(0) = Price_Kol.Caption

    End Sub

End Class
