' Looks up contact data with a parameter collection built per call: duplicate mobile checks, key
' searches by any column, the latest invoice price for an item and the address text. Single values
' come from E_Data.Find_Data, and tables come from Open_Data, with Nothing returned on failure.
' Last_Price reads the contact key already loaded in Code_Contacts instead of taking it as an
' argument.
Imports RALVELIN.Data

Public Class Cls_Contacts
    Inherits CRM.Z_MVC.Cls_Contacts
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL = RENMENO_SQL(Nothing, False, Price_Kol.DB_Name)
        Dim DT_T As New DataTable
        cSQL = cSQL & " And " & Code_Contacts_Moaref.DB_Name & " = @Code_Contacts "
        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
    Public Function Check_Mobile(MeForm As Form, Code_C_Contacts As Int64, cMobile As String) As Boolean
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Mobile.Set_Param(XPa, cMobile)

        ' In Visual Basic an empty string also equals Nothing, so a blank mobile passes without a
        ' query.
        If cMobile = Nothing Then Return True
        Dim cSQL As String
        ' The contact's own key is excluded so a record does not clash with itself, and the key
        ' found is stored back in Code_C_Contacts.
        cSQL = "Select " & Z_Name_PK & " From " & Z_Name_Table & " Where " & Mobile.DB_Name_Param() & " AND " & Code_Contacts.DB_Name & " <> " & Code_C_Contacts
        Code_C_Contacts = E_Data.Find_Data(MeForm, cSQL, XPa.Params)
        If Code_C_Contacts > 0 Then
            ' A match asks a yes/no question that shows the mobile, with the other contact's key
            ' in the caption; only Yes allows the save.
            If E_Error.MDL_MsgBox("شخص دیگری با این شماره همراه ذخیره شده است, آیا مایل به ذخیره هستید؟" & vbNewLine & cMobile, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Question, "شماره " & Code_C_Contacts, RALVELIN.Error.RALVELIN_Error.Noe_Button.Button_Yes_NO) = MsgBoxResult.Yes Then Return True
            Return False
        End If
        Return True
    End Function
    Public Function Find_Contact_ID(MeForm As Form, xObj As RALVELIN.EMVC.EMVC.V_Object, Find_Object As Object, Optional IS_Like As Boolean = False) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        xObj.Set_Param(XPa, Find_Object)

        Dim cSQL As String
        cSQL = "Select " & Z_Name_PK & " From " & Z_Name_Table & " Where " & xObj.DB_Name_Param()
        ' The Like form wraps the value in % on both sides and relies on Set_Param naming the
        ' parameter @ plus the column name.
        If IS_Like Then cSQL = "Select " & Z_Name_PK & " From " & Z_Name_Table & " Where " & xObj.DB_Name & " Like '%' + @" & xObj.DB_Name & " + '%'"
        Dim Code_Data = E_Data.Find_Data(MeForm, cSQL, XPa.Params)
        Return Code_Data
    End Function
    Public Function Get_Last_OPR(MeForm As Form, cCode_Contacts As Int64) As Integer
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_Contacts.Set_Param(XPa, cCode_Contacts)

        Dim cSQL As String
        cSQL = "Select  '1395/01/01' as Last_OPR From " & Z_Name_Table & " Where " & Code_Contacts.DB_Name_Param()

        Return E_Data.Find_Data(MeForm, cSQL, XPa.Params)
    End Function
    Public Function Last_Price(Meform As Form, Code_F_Kala As Int64) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        ' Uses the key already held in Code_Contacts.Value, so a contact must be loaded first; Top
        ' 1 with the date descending picks the newest invoice line for the item.
        Code_Contacts.Set_Param(XPa, Code_Contacts.Value, True)
        XPa.Add("@Code_F_Kala", SqlDbType.Int, Code_F_Kala)

        Dim cSQL As String
        cSQL = "Select Top 1 Price_Kala From V_F_Faktor F Inner Join V_F_Faktor_DTL FF On F.Code_F_Faktor = FF.Code_F_Faktor Where " & Code_Contacts.DB_Name_Param() & " And Code_F_Kala = @Code_F_Kala Order By Date_F_Faktor Desc "
        Return E_Data.Find_Data(Meform, cSQL, XPa.Params)
    End Function
    Public Function Find_ADD(MeForm As Form, cCode_Contacts As Int64) As Object
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_Contacts.Set_Param(XPa, cCode_Contacts)

        Dim cSQL As String
        cSQL = "Select " & ADD_Text.DB_Name & " From " & Z_Name_Table & " Where " & Code_Contacts.DB_Name_Param()
        Return E_Data.Find_Data(MeForm, cSQL, XPa.Params)
    End Function
End Class
