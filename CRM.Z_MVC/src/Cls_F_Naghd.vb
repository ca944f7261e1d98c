' Describes the columns and table settings for one record type built on MVC_Classes. Each property
' holds a V_Object that the constructor creates once. After the fields exist, the constructor
' fills the inherited Z_ and IS_ settings: table, key, caption column, form name, list filter and
' price list. Two fields, Name_Contacts and Price_Horof, are not plain columns. Their source text
' is built from a view name, a where clause and another field's DB_Name, which ties them to fields
' created earlier.
Imports RALVELIN.EMVC.EMVC
Public Class Cls_F_Naghd
    Inherits MVC_Classes
    ''' <summary>
    ''' Every property is assigned exactly once in New, so reading one during construction, before
    ''' its line runs, gives Nothing.
    ''' </summary>
    Public Property [Code_F_Naghd] As V_Object
    Public Property [Date_F_Naghd] As V_Object
    Public Property [SN_F_Naghd] As V_Object
    Public Property [Code_Contacts] As V_Object
    Public Property [Name_Contacts] As V_Object
    Public Property [Tavasot] As V_Object
    Public Property [Code_F_Faktor] As V_Object
    Public Property [Code_K_Khadamat] As V_Object
    Public Property [BGM] As V_Object
    Public Property [Noe_F_Naghd] As V_Object
    Public Property [Price_F_Naghd] As V_Object
    Public Property [Matn_F_Naghd] As V_Object
    Public Property [Code_F_Dore] As V_Object
    Public Property [Code_F_Sandogh] As V_Object
    Public Property [CH_IS] As V_Object
    Public Property [Naghd_Noe] As V_Object
    Public Property [CH_Hesab] As V_Object
    Public Property [CH_Code] As V_Object
    Public Property [CH_Code_Bank] As V_Object
    Public Property [CH_Shobe] As V_Object
    Public Property [CH_Sarresid] As V_Object
    '===========================
    Public Property [VR_Peygiri] As V_Object
    Public Property [VR_Erja] As V_Object
    Public Property [VR_Code_Hesab] As V_Object
    Public Property [VR_Date] As V_Object
    '===========================
    Public Property [Price_Horof] As V_Object
    Public Property [Level_U] As V_Object
    Public Property [Status] As V_Object
    Public Property [Code_User] As V_Object
    Public Property [Code_Shobe] As V_Object
    Public Property [Date_Update] As V_Object
    Public Property [Save_Setting] As V_Object
    ''' <summary>
    ''' Order matters here. Name_Contacts reads Code_Contacts.DB_Name, Price_Horof reads
    ''' Code_F_Naghd.DB_Name, and the table settings below read Noe_F_Naghd and Price_F_Naghd. Any
    ''' of these read before its field is assigned is still Nothing and throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        Code_F_Naghd = New V_Object("Code_F_Naghd", _Dic("Code_F_Naghd"), V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Khali)
        Date_F_Naghd = New V_Object("Date_F_Naghd", _Dic("Date_F_Naghd"), V_Object.DataType.Date_Time, 10, True, V_Object.List_View_Type.Khali)
        SN_F_Naghd = New V_Object("SN_F_Naghd", _Dic("SN_F_Naghd"), V_Object.DataType.NVarChar, 12, True, V_Object.List_View_Type.Khali)

        ' Uses the V_Object overload with no DataType argument. Every other Code_ field except the
        ' key Code_F_Naghd uses this overload, as do CH_Code_Bank and VR_Code_Hesab.
        Code_Contacts = New V_Object("Code_Contacts", _Dic("Code_Contacts"), True, 100, V_Object.List_View_Type.Khali, True)
        ' The first argument is a source expression, not a column name. If Code_Contacts.DB_Name
        ' were X, the text would end in "where [Code_Contacts]=X", matching each row's contact to
        ' the view row with the same contact.
        Name_Contacts = New V_Object("[Dbo].[zh_F_Naghd_Detail_Contacts_View] where [Code_Contacts]=" & Code_Contacts.DB_Name, _Dic("Name_Contacts"), V_Object.DataType.NVarChar, 50, True, V_Object.List_View_Type.Naghd)
        Tavasot = New V_Object("Tavasot", _Dic("Tavasot"), V_Object.DataType.NVarChar, 50, True, V_Object.List_View_Type.Hide)
        Code_F_Faktor = New V_Object("Code_F_Faktor", _Dic("Code_F_Faktor"), False, 140, V_Object.List_View_Type.Hide, False)
        Code_K_Khadamat = New V_Object("Code_K_Khadamat", _Dic("Code_K_Khadamat"), False, 170, V_Object.List_View_Type.Hide, False)

        ' BGM, Level_U and Save_Setting pass a literal caption instead of a _Dic lookup, so their
        ' captions do not follow the dictionary.
        BGM = New V_Object("BGM", "BGM", V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.Tolid)
        Noe_F_Naghd = New V_Object("Noe_F_Naghd", _Dic("Noe_F_Naghd"), V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.Tolid)

        ' Z_Bes_Price reads this field, so it must stay above it.
        Price_F_Naghd = New V_Object("Price_F_Naghd", _Dic("Price_F_Naghd"), V_Object.DataType.Price, 0, True, V_Object.List_View_Type.Khali)
        Matn_F_Naghd = New V_Object("Matn_F_Naghd", _Dic("Matn_F_Naghd"), V_Object.DataType.NVarChar, 200, True, V_Object.List_View_Type.Khali)
        '==============================================
        '================ IF Cheque ==================
        '==============================================
        Code_F_Dore = New V_Object("Code_F_Dore", _Dic("Code_F_Dore"), False, 145, V_Object.List_View_Type.Hide, False)
        Code_F_Sandogh = New V_Object("Code_F_Sandogh", _Dic("Code_F_Sandogh"), True, 148, V_Object.List_View_Type.Hide, True)

        CH_IS = New V_Object("CH_IS", _Dic("CH_IS"), V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.Hide)
        Naghd_Noe = New V_Object("Naghd_Noe", _Dic("Naghd_Noe"), V_Object.DataType.NVarChar, 50, True, V_Object.List_View_Type.Naghd)
        ' From CH_Hesab through VR_Date, every field passes False as its first Boolean argument.
        ' The core fields above, CH_IS and Naghd_Noe pass True there, except Code_F_Faktor,
        ' Code_K_Khadamat and Code_F_Dore. CH_Hesab, CH_Code, VR_Peygiri and VR_Erja are the only
        ' fields typed Binary, with sizes 15 or 10.
        CH_Hesab = New V_Object("CH_Hesab", _Dic("CH_Hesab"), V_Object.DataType.Binary, 15, False, V_Object.List_View_Type.Hide)
        CH_Code = New V_Object("CH_Code", _Dic("CH_Code"), V_Object.DataType.Binary, 10, False, V_Object.List_View_Type.Khali)
        CH_Code_Bank = New V_Object("CH_Code_Bank", _Dic("CH_Code_Bank"), False, 147, V_Object.List_View_Type.Hide, True)
        CH_Shobe = New V_Object("CH_Shobe", _Dic("CH_Shobe"), V_Object.DataType.NVarChar, 50, False, V_Object.List_View_Type.Hide)
        CH_Sarresid = New V_Object("CH_Sarresid", _Dic("CH_Sarresid"), V_Object.DataType.Date_Time, 0, False, V_Object.List_View_Type.Khali)
        '===========================
        VR_Peygiri = New V_Object("VR_Peygiri", _Dic("VR_Peygiri"), V_Object.DataType.Binary, 10, False, V_Object.List_View_Type.Khali)
        VR_Erja = New V_Object("VR_Erja", _Dic("VR_Erja"), V_Object.DataType.Binary, 10, False, V_Object.List_View_Type.Hide)
        VR_Code_Hesab = New V_Object("VR_Code_Hesab", _Dic("VR_Code_Hesab"), False, 152, V_Object.List_View_Type.Hide, True)
        VR_Date = New V_Object("VR_Date", _Dic("VR_Date"), V_Object.DataType.Date_Time, 0, False, V_Object.List_View_Type.Hide)

        '==============================================
        '==============================================
        Price_Horof = New V_Object("[Dbo].[zh_F_Naghd_View] where [Code_F_Naghd]=" & Code_F_Naghd.DB_Name, _Dic("Price_Horof"), V_Object.DataType.NVarChar, 50, True, V_Object.List_View_Type.Caption)

        Level_U = New V_Object("Level_U", "Level_U", V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.Tolid)
        Status = New V_Object("Status", _Dic("Status"), V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.Hide)
        Code_User = New V_Object("Code_User", _Dic("Code_User"), True, 200, V_Object.List_View_Type.Hide, False)
        Code_Shobe = New V_Object("Code_Shobe", _Dic("Code_Shobe"), True, 202, V_Object.List_View_Type.Hide, False)
        ' Date_Update is the only field typed Date_Time_Now. Date_F_Naghd, CH_Sarresid and VR_Date
        ' use plain Date_Time.
        Date_Update = New V_Object("Date_Update", _Dic("Date_Update"), V_Object.DataType.Date_Time_Now, 0, True, V_Object.List_View_Type.Hide)
        Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.NVarChar, 50, True, V_Object.List_View_Type.Hide)

        Z_Type = Table_Type.F_Naghd
        ' The caption key is one whole string passed to _Dic, unlike the field captions, which are
        ' keyed by field name.
        Z_Caption = _Dic("F_Prozhe;Naghd")

        ' Name_Contacts and Price_Horof read from the zh_F_Naghd_Detail_Contacts_View and
        ' zh_F_Naghd_View views, not from this table.
        Z_Name_Table = "zh_F_Naghd_Detail"
        Z_Name_PK = "Code_F_Naghd"
        ' The caption column is Price_Horof, whose text is the zh_F_Naghd_View lookup keyed by
        ' Code_F_Naghd.DB_Name. The record caption therefore comes from that view, not from a
        ' column of zh_F_Naghd_Detail.
        Z_Name_Caption = "Price_Horof"
        Z_Name_Form = "Form_F_Naghd"
        ' The filter compares the Noe_F_Naghd column with the text of Noe_F_Naghd.DB_Name. For
        ' example, a DB_Name of X gives "where Noe_F_Naghd=X".
        Z_SQL_Option = "where Noe_F_Naghd=" & Noe_F_Naghd.DB_Name

        ' Of these four flags, only IS_Identity is set to False.
        IS_Identity = False
        IS_SMS = True
        IS_EMail = True
        IS_Print = True
        ' Stores the caption of Price_F_Naghd, not its DB_Name, as the only element of the array.
        ' The entry is whatever text _Dic returned for "Price_F_Naghd" when the field was built.
        Z_Bes_Price = {Price_F_Naghd.Caption}

    End Sub
End Class
