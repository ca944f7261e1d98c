' Describes the Contacts table to the shared MVC layer. Each public property holds a V_Object that
' pairs a database column name or SQL expression with a caption, a data type and a list view
' placement. The constructor fills the table-level settings inherited from MVC_Classes. Most
' fields map straight to columns, while Price_Kol, Price_Bedehi, Last_Faktor and ADD_Text are SQL
' expressions built from other fields' DB_Name values. Those expressions read other properties
' while the object is being built, so they depend on VB running property initializers in
' declaration order, after MyBase.New and before the rest of the constructor body.
Imports RALVELIN.EMVC.EMVC
Imports RALVELIN.EMVC.Subs

''' <summary>
''' Only the inherited Z_ and IS_ settings are set here, in the constructor; all field metadata
''' comes from the property initializers.
''' </summary>
Public Class Cls_Contacts : Inherits MVC_Classes
    ''' <summary>
    ''' Its DB_Name is embedded in the computed price and invoice expressions further down, so this
    ''' declaration must stay above them. Its first argument must also stay equal to the Z_Name_PK
    ''' string set in the constructor.
    ''' </summary>
    Public Property Code_Contacts() As V_Object = _
        New V_Object("Code_Contacts", _
                     "و", V_Object.DataType.ONE_VAL, , True, V_Object.List_View_Type.View_2_Dynamic)

    Public Property Onvan() As V_Object = _
        New V_Object("Onvan", _
                     "عنوان", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.View_3_Carbord)
    ''' <summary>
    ''' The first argument must stay equal to Z_Name_Caption in the constructor, or the two will
    ''' name different columns.
    ''' </summary>
    Public Property Name_Contacts() As V_Object = _
    New V_Object("Name_Contacts", _
                 "نام و نام خانوادگی", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.View_3_Carbord)

    Public Property Fame_Contacts() As V_Object = _
        New V_Object("Fame_Contacts", _
                     "نسبت", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_2_Dynamic)

    Public Property Name_Company() As V_Object = _
        New V_Object("Name_Company", _
                     "سازمان مربوطه", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_2_Dynamic)


    Public Property Date_Tavalod() As V_Object = _
        New V_Object("Date_Tavalod", _
                     "تاریخ تولد مخاطب", V_Object.DataType.DATE_, 10, True, V_Object.List_View_Type.View_3_Carbord)

    ''' <summary>
    ''' Uses the overload that takes a Boolean and a Noe_Child value instead of a DataType; the
    ''' other Code_SL_ fields and List_Social share this shape.
    ''' </summary>
    Public Property Code_SL_Madrak() As V_Object = _
    New V_Object("Code_SL_Madrak", "مدارک نظام", True, Noe_Child.Madrak, V_Object.List_View_Type.View_3_Carbord)


    Public Property Code_SL_Jop() As V_Object = _
        New V_Object("Code_SL_Jop", "سمت", True, Noe_Child.Jop_C, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_G_Groh() As V_Object = _
      New V_Object("Code_G_Groh", _
                     "گروه", V_Object.DataType.CHK_Str_T, , True, V_Object.List_View_Type.View_2_Dynamic)
    Public Property Noe_Price() As V_Object = _
       New V_Object("Noe_Price", _
                    "نوع", V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Price_Etebar() As V_Object = _
       New V_Object("Price_Etebar", _
                    "اعتبار", V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_3_Carbord)

    Public Property Tel1() As V_Object = _
      New V_Object("Tel1", _
                     "شماره Phone (یک)", V_Object.DataType.TEL, 11, False, V_Object.List_View_Type.View_2_Dynamic)
    Public Property Tel2() As V_Object = _
      New V_Object("Tel2", _
                     "شماره Phone (دو)", V_Object.DataType.TEL, 11, False, V_Object.List_View_Type.View_3_Carbord)

    Public Property Telegram() As V_Object = _
     New V_Object("Telegram", _
                    "شماره تلگرام", V_Object.DataType.MOBILE, 11, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Mobile() As V_Object = _
      New V_Object("Mobile", _
                     "شماره Mobile", V_Object.DataType.MOBILE, 11, False, V_Object.List_View_Type.View_2_Dynamic)
    Public Property Code_SL_City() As V_Object = _
    New V_Object("Code_SL_City", "شهر", True, Noe_Child.City_C, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Contacts() As V_Object = _
      New V_Object("ADD_Contacts", _
                     "آدرس", V_Object.DataType.CHK_Str_T, , True, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Dtl_Contacts() As V_Object = _
      New V_Object("ADD_Dtl_Contacts", _
                     "منطقه", V_Object.DataType.STR, 150, True, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Pelak_Contacts() As V_Object = _
      New V_Object("ADD_Pelak_Contacts", _
                     "پلاک", V_Object.DataType.NUM_Str, 7, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property ADD_Vahed_Contacts() As V_Object = _
    New V_Object("ADD_Vahed_Contacts", _
                    "واحد", V_Object.DataType.ONE_VAL, , False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Location_Contacts() As V_Object = _
    New V_Object("Location_Contacts", _
                 "موقعیت", V_Object.DataType.GPS_Map, , False, V_Object.List_View_Type.Master_1)

    Public Property Email_Contacts() As V_Object = _
        New V_Object("Email_Contacts", _
                     "آدرس ایمیل", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Site_Contacts() As V_Object = _
        New V_Object("Site_Contacts", _
                     "آدرس سایت", V_Object.DataType.STR, 50, False, V_Object.List_View_Type.View_3_Carbord)




    Public Property Code_SL_First_C() As V_Object = _
    New V_Object("Code_SL_First_C", "نوع قشر اول مخاطب", True, Noe_Child.Gheshre_Aval, V_Object.List_View_Type.View_2_Dynamic)

    Public Property Code_SL_Tamas_C() As V_Object = _
    New V_Object("Code_SL_Tamas_C", "نوع ارتباط مخاطب با سازمان", True, Noe_Child.Tamas_Ba_C, V_Object.List_View_Type.View_2_Dynamic)
    Public Property List_Social() As V_Object = _
    New V_Object("List_Social", "شبکه های اجتماعی", True, Noe_Child.Social_Net, V_Object.List_View_Type.View_3_Carbord)

    Public Property Code_Posti() As V_Object = _
        New V_Object("Code_Posti", _
                     "کد پستی", V_Object.DataType.NUM, 12, False, V_Object.List_View_Type.View_3_Carbord)


    Public Property Code_Meli() As V_Object = _
        New V_Object("Code_Meli", _
                     "کد ملی", V_Object.DataType.NUM, 10, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_Sabt() As V_Object = _
        New V_Object("Code_Sabt", _
                     "کد ثبت شرکت", V_Object.DataType.NUM, 10, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_Eghtasad() As V_Object = _
        New V_Object("Code_Eghtasad", _
                     "کد اقتصادی", V_Object.DataType.NUM, 10, False, V_Object.List_View_Type.View_3_Carbord)

    Public Property Matn_Contacts() As V_Object = _
        New V_Object("Matn_Contacts", _
                     "توضیحات", V_Object.DataType.STR, 250, False, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_SL_Grade() As V_Object = _
        New V_Object("Code_SL_Grade", "سمت/جایگاه", True, Noe_Child.Jygah_shaghli, V_Object.List_View_Type.View_3_Carbord)
    ''' <summary>
    ''' Uses the overload with a Boolean, an Integer, a view type and a trailing Boolean;
    ''' Code_Campaign, Code_User and Code_Shobe share this shape with other integers and Boolean
    ''' values.
    ''' </summary>
    Public Property Code_Contacts_Moaref() As V_Object = _
   New V_Object("Code_Contacts_Moaref", "معرف", False, 100, V_Object.List_View_Type.View_3_Carbord, False)
    Public Property Code_Campaign() As V_Object = _
   New V_Object("Code_Campaign", "کمپین", False, 101, V_Object.List_View_Type.View_3_Carbord, False)


    Public Property Pic_Contacts() As V_Object = _
       New V_Object("Pic_Contacts", _
                    "عکس نماینده/مجموعه", V_Object.DataType.Img, , False, V_Object.List_View_Type.View_3_Carbord)

    ''' <summary>
    ''' The computed totals are functions of the contact's code (Code_Contacts.DB_Name), so they are
    ''' listed and never saved.
    ''' </summary>
    Public Property Price_Kol() As V_Object = _
        New V_Object("dbo.Get_Price_Kol(" & Code_Contacts.DB_Name & ")", _
                    ("قیمت کالا"), V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_4_Group)

    ''' <summary>
    ''' Like Price_Kol, this is a scalar function call on the contact code rather than a stored
    ''' column. Its Caption is copied into Z_Bed_Price by the constructor, so changing the caption
    ''' here also changes that array.
    ''' </summary>
    Public Property Price_Bedehi() As V_Object = _
      New V_Object("dbo.Get_Price_Bedehi(" & Code_Contacts.DB_Name & ")", _
                     ("مانده"), V_Object.DataType.GROUP, , False, V_Object.List_View_Type.View_5_Group)
    Public Property Stars() As V_Object = _
        New V_Object("Stars", _
                    ("امتیاز"), V_Object.DataType.STATUS, , False, V_Object.List_View_Type.View_5_Group)
    ''' <summary>
    ''' Follows the same function-call pattern on the contact code as the two price fields, but is
    ''' typed DATE_ rather than GROUP.
    ''' </summary>
    Public Property Last_Faktor() As V_Object = _
        New V_Object("dbo.Get_Last_Faktor(" & Code_Contacts.DB_Name & ")", _
                    ("آخرین فاکتور"), V_Object.DataType.DATE_, 10, False, V_Object.List_View_Type.View_5_Group)

    ' How loyalty points are earned is not in the product (its voucher class Cls_C_Emtiaz hides its
    ' strings), so the two point balances are shown empty.
    Public Property Emtiaz_Mande() As V_Object = _
        New V_Object("(NULL)", _
                    ("امتیاز مانده"), V_Object.DataType.ONE_VAL, , False, V_Object.List_View_Type.View_4_Group)

    Public Property Emtiaz_Jame() As V_Object = _
        New V_Object("(NULL)", _
                    ("امتیاز جمع"), V_Object.DataType.ONE_VAL, , False, V_Object.List_View_Type.View_4_Group)


    ''' <summary>
    ''' Builds one SQL expression that joins the four address fields with N'-' separators, nesting
    ''' each later part in parentheses. With columns A, B, C and D it reads
    ''' A+(N'-'+B+(N'-'+C+(N'-'+D))). Under SQL Server's default NULL handling for +, a NULL in any
    ''' part makes the whole text NULL. The four referenced properties must stay declared above this
    ''' one, or their DB_Name would be read while they are still Nothing.
    ''' </summary>
    Public Property ADD_Text() As V_Object = _
     New V_Object("" & ADD_Contacts.DB_Name & "+(N'-'+" & ADD_Dtl_Contacts.DB_Name & "+(N'-'+" & ADD_Pelak_Contacts.DB_Name & "+(N'-'+" & ADD_Vahed_Contacts.DB_Name & ")))", ("متن آدرس"), V_Object.DataType.STR, , , V_Object.List_View_Type.View_4_Group)

    Public Property Level_U() As V_Object = _
                       New V_Object("Level_U", _
                                    "", V_Object.DataType.STATUS, , True, V_Object.List_View_Type.Master_1)
    Public Property Status() As V_Object = _
                       New V_Object("Status", "Status", V_Object.DataType.STATUS, , True, V_Object.List_View_Type.View_3_Carbord)
    Public Property Code_User() As V_Object = _
       New V_Object("Code_User", _
                    "", True, 200, V_Object.List_View_Type.View_3_Carbord, False)
    Public Property Code_Shobe() As V_Object = _
      New V_Object("Code_Shobe", _
                    "", True, 202, V_Object.List_View_Type.View_3_Carbord, False)

    Public Property Date_Update() As V_Object = _
        New V_Object("Date_Update", _
                     "", V_Object.DataType.DATE_T, , True, V_Object.List_View_Type.View_3_Carbord)
    Public Property Save_Setting() As V_Object = _
                         New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.View_3_Carbord)
    ''' <summary>
    ''' Sets the table-level metadata once the field initializers have built every V_Object.
    ''' </summary>
    Public Sub New()
        ' MyBase.New runs first, then the property initializers above, then the lines below. That
        ' order is why Price_Kol and Price_Bedehi already hold objects when their captions are
        ' read.
        MyBase.New()
        Me.Z_Type = Table_Type.Contacts
        Me.Z_Caption = "مخاطبین"
        Me.Z_Name_Table = "Contacts"
        ' This string and the one for Z_Name_Caption must equal the first argument of
        ' Code_Contacts and Name_Contacts respectively.
        Me.Z_Name_PK = "Code_Contacts"
        Me.Z_Name_Caption = "Name_Contacts"
        Me.Z_Name_Form = "Contacts"
        Me.IS_Identity = False
        Me.IS_SMS = True
        Me.IS_EMail = True
        Me.IS_Print = True
        Me.IS_VOIP = True
        ' New String(1) {} makes a two-element array (upper bound 1, indexes 0 and 1), filled from
        ' the two price captions below. Adding a third caption needs a larger bound here.
        Me.Z_Bed_Price = New String(1) {}
        Me.Z_Bed_Price(0) = Me.Price_Kol.Caption
        Me.Z_Bed_Price(1) = Me.Price_Bedehi.Caption
    End Sub
End Class
