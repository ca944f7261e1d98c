Imports RALVELIN.EMVC.EMVC
Imports RALVELIN.EMVC.Subs

''' <summary>
''' Field map for the contacts table. Each property pairs a caption with a column, type, length,
''' required flag and list view. The computed columns near the end build their expressions from
''' other properties, so the order of declaration matters.
''' </summary>
Public Class Cls_Contacts : Inherits MVC_Classes
    ''' <summary>
    ''' This is declared first because several later initializers read Code_Contacts.DB_Name.
    ''' Property initializers run top to bottom, so moving this below them would leave it Nothing
    ''' when they run and throw.
    ''' </summary>
    Public Property Code_Contacts() As V_Object = _
        New V_Object(("و"), _
                     "Code", V_Object.DataType.ONE_VAL, , True, V_Object.List_View_Type.View_2_Dynamic)

    Public Property Onvan() As V_Object = _
        New V_Object(("عنوان"), _
                     "Title", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.View_3_Carbord)
    Public Property Name_Contacts() As V_Object = _
    New V_Object(("نام و نام خانوادگی"), _
                 "Name", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.View_3_Carbord)

    Public Property Fame_Contacts() As V_Object = _
        New V_Object(("نسبت"), _
                     "Fame", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_2_Dynamic)

    Public Property Name_Company() As V_Object = _
        New V_Object(("سازمان مربوطه"), _
                     "Company", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_2_Dynamic)


    Public Property Date_Tavalod() As V_Object = _
        New V_Object(("تاریخ تولد مخاطب"), _
                     "Birthday", V_Object.DataType.DATE_, 10, True, V_Object.List_View_Type.View_3_Carbord)

    ''' <summary>
    ''' Lookup fields use the overload that takes a Noe_Child list in place of a data type and
    ''' length.
    ''' </summary>
    Public Property Code_SL_Madrak() As V_Object = _
    New V_Object(("مدارک نظام"), "Code_SL_Madrak", True, Noe_Child.Madrak, V_Object.List_View_Type.View_3_Carbord)


    Public Property Code_SL_Jop() As V_Object = _
        New V_Object(("سمت"), "Code_SL_Jop", True, Noe_Child.Jop_C, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_G_Groh() As V_Object = _
      New V_Object(("گروه"), _
                     "Code_G_Groh", V_Object.DataType.CHK_Str_T, , True, V_Object.List_View_Type.View_2_Dynamic)
    Public Property Noe_Price() As V_Object = _
       New V_Object(("نوع"), _
                    "Noe", V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Price_Etebar() As V_Object = _
       New V_Object(("اعتبار"), _
                    "Etebar", V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_3_Carbord)

    Public Property Tel1() As V_Object = _
      New V_Object(("شماره Phone (یک)"), _
                     "Tel1", V_Object.DataType.TEL, 11, False, V_Object.List_View_Type.View_2_Dynamic)
    Public Property Tel2() As V_Object = _
      New V_Object(("شماره Phone (دو)"), _
                     "Tel2", V_Object.DataType.TEL, 11, False, V_Object.List_View_Type.View_3_Carbord)

    Public Property Telegram() As V_Object = _
     New V_Object(("شماره تلگرام"), _
                    "Telegram", V_Object.DataType.MOBILE, 11, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Mobile() As V_Object = _
      New V_Object(("شماره Mobile"), _
                     "Mobile", V_Object.DataType.MOBILE, 11, False, V_Object.List_View_Type.View_2_Dynamic)
    Public Property Code_SL_City() As V_Object = _
    New V_Object(("شهر"), "Code_SL_City", True, Noe_Child.City_C, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Contacts() As V_Object = _
      New V_Object(("آدرس"), _
                     "ADD", V_Object.DataType.CHK_Str_T, , True, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Dtl_Contacts() As V_Object = _
      New V_Object(("منطقه"), _
                     "ADD_Dtl", V_Object.DataType.STR, 150, True, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Pelak_Contacts() As V_Object = _
      New V_Object(("پلاک"), _
                     "ADD_Pelak", V_Object.DataType.NUM_Str, 7, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Vahed_Contacts() As V_Object = _
    New V_Object(("واحد"), _
                    "ADD_Vahed", V_Object.DataType.ONE_VAL, , False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Location_Contacts() As V_Object = _
    New V_Object(("موقعیت"), _
                 "Location", V_Object.DataType.GPS_Map, , False, V_Object.List_View_Type.Master_1)

    Public Property Email_Contacts() As V_Object = _
        New V_Object(("آدرس ایمیل"), _
                     "Email", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Site_Contacts() As V_Object = _
        New V_Object(("آدرس سایت"), _
                     "Site", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_3_Carbord)




    Public Property Code_SL_First_C() As V_Object = _
    New V_Object(("نوع قشر اول مخاطب"), "Code_SL_First_C", True, Noe_Child.Gheshre_Aval, V_Object.List_View_Type.View_2_Dynamic)

    Public Property Code_SL_Tamas_C() As V_Object = _
    New V_Object(("نوع ارتباط مخاطب با سازمان"), "Code_SL_Tamas_C", True, Noe_Child.Tamas_Ba_C, V_Object.List_View_Type.View_2_Dynamic)
    Public Property List_Social() As V_Object = _
    New V_Object(("شبکه های اجتماعی"), "List_Soc", True, Noe_Child.Social_Net, V_Object.List_View_Type.View_3_Carbord)

    Public Property Code_Posti() As V_Object = _
        New V_Object(("کد پستی"), _
                     "Code_Posti", V_Object.DataType.NUM, 12, False, V_Object.List_View_Type.View_3_Carbord)


    Public Property Code_Meli() As V_Object = _
        New V_Object(("کد ملی"), _
                     "Code_Meli", V_Object.DataType.NUM, 10, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_Sabt() As V_Object = _
        New V_Object(("کد ثبت شرکت"), _
                     "Code_Sabt", V_Object.DataType.NUM, 10, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_Eghtasad() As V_Object = _
        New V_Object(("کد اقتصادی"), _
                     "Code_Eghtasad", V_Object.DataType.NUM, 10, False, V_Object.List_View_Type.View_3_Carbord)

    Public Property Matn_Contacts() As V_Object = _
        New V_Object(("توضیحات"), _
                     "Matn", V_Object.DataType.STR, 250, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_SL_Grade() As V_Object = _
        New V_Object(("سمت/جایگاه"), "Code_SL_Grade", True, Noe_Child.Jygah_shaghli, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_Contacts_Moaref() As V_Object = _
   New V_Object(("معرف"), "Code_Contacts_Moaref", False, 100, V_Object.List_View_Type.View_3_Carbord, False)
    Public Property Code_Campaign() As V_Object = _
   New V_Object(("کمپین"), "Code_Campaign", False, 101, V_Object.List_View_Type.View_3_Carbord, False)


    Public Property Pic_Contacts() As V_Object = _
       New V_Object(("عکس نماینده/مجموعه"), _
                    "Pic", V_Object.DataType.Img, , False, V_Object.List_View_Type.View_3_Carbord)

    ''' <summary>
    ''' This computed total takes its name from Code_Contacts.DB_Name, so renaming that column
    ''' renames this one too. For example, a DB_Name of Code gives Code_Price_Kol.
    ''' </summary>
    Public Property Price_Kol() As V_Object = _
        New V_Object("" & Code_Contacts.DB_Name & "_Price_Kol", _
                    ("قیمت کالا"), V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_4_Group)

    ''' <summary>
    ''' Same naming rule as Price_Kol. Its caption is read back in the constructor as the second
    ''' entry of Z_Bed_Price.
    ''' </summary>
    Public Property Price_Bedehi() As V_Object = _
      New V_Object("" & Code_Contacts.DB_Name & "_Gheymat_ATaraf_kol", _
                     ("مانده"), V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_5_Group)
    Public Property Stars() As V_Object = _
        New V_Object("" & Code_Contacts.DB_Name & "_Score", _
                    ("امتیاز"), V_Object.DataType.STATUS, , False, V_Object.List_View_Type.View_5_Group)
    Public Property Last_Faktor() As V_Object = _
        New V_Object("" & Code_Contacts.DB_Name & "_" & Code_Contacts.DB_Name & "", _
                    ("آخرین فاکتور"), V_Object.DataType.DATE_, 10, False, V_Object.List_View_Type.View_5_Group)

    Public Property Emtiaz_Mande() As V_Object = _
        New V_Object("" & Code_Contacts.DB_Name & "_Emtiaz_Mande", _
                    ("امتیاز مانده"), V_Object.DataType.ONE_VAL, , False, V_Object.List_View_Type.View_4_Group)

    Public Property Emtiaz_Jame() As V_Object = _
        New V_Object("" & Code_Contacts.DB_Name & "_Emtiaz_Jame", _
                    ("امتیاز جمع"), V_Object.DataType.ONE_VAL, , False, V_Object.List_View_Type.View_4_Group)


    ''' <summary>
    ''' The address text is built from the four address properties. They must stay declared above
    ''' this line for the same initialization-order reason as the totals.
    ''' </summary>
    Public Property ADD_Text() As V_Object = _
     New V_Object("" & ADD_Contacts.DB_Name & "+(N'-'+" & ADD_Dtl_Contacts.DB_Name & "+(N'-'+" & ADD_Pelak_Contacts.DB_Name & "+(N'-'+" & ADD_Vahed_Contacts.DB_Name & "", ("متن آدرس"), V_Object.DataType.STR, , , V_Object.List_View_Type.View_4_Group)

    Public Property Level_U() As V_Object = _
                       New V_Object((""), _
                                    "", V_Object.DataType.STATUS, , True, V_Object.List_View_Type.Master_1)
    Public Property Status() As V_Object = _
                       New V_Object("Status", "Status", V_Object.DataType.STATUS, , True, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_User() As V_Object = _
       New V_Object((""), _
                    "", True, 200, V_Object.List_View_Type.View_3_Carbord, False)
    Public Property Code_Shobe() As V_Object = _
      New V_Object((""), _
                    "", True, 202, V_Object.List_View_Type.View_3_Carbord, False)

    Public Property Date_Update() As V_Object = _
        New V_Object((""), _
                     "", V_Object.DataType.DATE_T, , True, V_Object.List_View_Type.View_3_Carbord)
    Public Property Save_Setting() As V_Object = _
                         New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.View_3_Carbord)
    ''' <summary>
    ''' This runs after MyBase.New and after every property initializer, so each V_Object above
    ''' already exists when its caption is read here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.Z_Type = Table_Type.Contacts
        Me.Z_Caption = "مخاطبین"
        Me.Z_Name_Table = "Contacts"
        Me.Z_Name_PK = "و"
        Me.Z_Name_Caption = ""
        Me.Z_Name_Form = "Contacts"
        Me.IS_Identity = False
        ' These four flags enable the SMS, e-mail, print and VoIP channels for this table.
        Me.IS_SMS = True
        Me.IS_EMail = True
        Me.IS_Print = True
        Me.IS_VOIP = True
        ' New String(1) gives two slots, because 1 is the upper bound and not the length. Index 0
        ' holds the Price_Kol caption and index 1 holds the Price_Bedehi caption. A third balance
        ' column would need New String(2) and one more assignment.
        Me.Z_Bed_Price = New String(1) {}
        Me.Z_Bed_Price(0) = Me.Price_Kol.Caption
        Me.Z_Bed_Price(1) = Me.Price_Bedehi.Caption
    End Sub
End Class
