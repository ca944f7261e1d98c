' Connects the CRM to a phone line. It dials the stored numbers of a record through the main
' form's CallLine1 and looks up caller details by phone number. It also connects a CallLine using
' server settings read from the S_Setting table.
Imports CRM.Z_MVC
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.Data
Imports RALVELIN.Data.Databank
Imports RALVELIN.VOIP
Module Mdls_Voip


    ''' <summary>
    ''' Loads the record of the given form type by ID into its MVC class, then dials that record's
    ''' Tel_List. If loading fails, the function exits with the default False.
    ''' </summary>
    Public Function Voip_Call(Noe_Form As Table_Type, ID_Data As Long) As Boolean

        Dim ID_Owner As Long = 0
        Dim Tel_User As String = Nothing
        Dim Tel_CM As String = Nothing
        Dim NameContact As String = Nothing
        Dim Tel_Cont As String = Nothing
        Dim Link_Main_Pic As String = Nothing
        Dim Noe_CRM As String = ""

        Dim Data As MVC_Classes = Load_Class(Noe_Form)

        If MDL_MVC.E_Data_Select(MdiMainForm, Data, ID_Data) = False Then Exit Function


        Return MdiMainForm.CallLine1.Z_Call(Tel_User, Data.Tel_List)


    End Function


    ''' <summary>
    ''' Fills MyContact from the first row that PR_VOIP_Name returns for its TelNumber. If there are
    ''' no rows or the query fails, the contact is left unchanged.
    ''' </summary>
    Public Sub Find_Voip_Name(MeForm As Form, MyContact As Z_Contact)
        Dim dt As New DataTable
        Dim pr As New RALVELIN_ParametrCollection
        pr.Add("@Tel", SqlDbType.VarChar, MyContact.TelNumber)
        If E_Data.Open_Data(MeForm, dt, "PR_VOIP_Name @Tel ", pr.Params, True) = False Then Exit Sub

        If dt.Rows.Count > 0 Then
            MyContact.Code_CRM = CLng(dt.Rows(0).Item("Code_CRM"))
            MyContact.Stars = CInt(dt.Rows(0).Item("Stars"))
            MyContact.Date_Tavalod = CStr(dt.Rows(0).Item("Date_Tavalod"))
            MyContact.Onvan = CStr(dt.Rows(0).Item("Onvan"))
            MyContact.Name_Contact = CStr(dt.Rows(0).Item("Name_Contact"))
            MyContact.Noe_CRM = CInt(dt.Rows(0).Item("Noe_CRM"))
            ' Desc receives the company name, not a description column.
            MyContact.Desc = CStr(dt.Rows(0).Item("Name_Company"))
            MyContact.Price_Mande = CDbl(dt.Rows(0).Item("Price_Bedehi"))
            MyContact.Pic_My = Mdl_Pic_Load(dt.Rows(0).Item("Pic_My"))
            MyContact.Name_Soft = CStr(dt.Rows(0).Item("Name_Soft"))
            ' Color.FromName returns a color with all components zero when it does not recognise
            ' the name.
            MyContact.Color_Soft = Color.FromName(CStr(dt.Rows(0).Item("Color")))
        End If

    End Sub


    ''' <summary>
    ''' تنظیمات اتصال به سرور تلفنی ارسال شده است
    ''' </summary>
    Public Function Voip_Connect(MeForm As Form, Call_L As CallLine) As Boolean

        Dim Host_Name As String = Nothing
        Dim Voip_Port As Integer = 0
        Dim Voip_UserName As String = Nothing
        Dim Voip_Pass As String = Nothing
        Dim City As String = Nothing
        Dim Code_Tel As String = Nothing


        ' Settings come from the row with Code_Set 1.
        Host_Name = E_Data.Find_Dual_Data(MeForm, "Select Voip_hostname, Voip_port, Voip_username, Voip_password,Voip_City,Voip_Code From S_Setting Where Code_Set = 1", Voip_Port, Voip_UserName, Voip_Pass, City, Code_Tel)


        ' The password is stored encrypted and is decrypted here before connecting.
        Voip_Pass = E_Public.Mdl_DecryptStr(Voip_Pass, "VOIP_ENCRYPTION_KEY_PLACEHOLDER")

        ' Enabled follows whether Connect succeeded for the current user's extension. The function
        ' still returns True either way.
        Call_L.Enabled = Call_L.Connect(CStr(E_User.z_User.Extention), Host_Name, Voip_Port, Voip_UserName, Voip_Pass, City, Code_Tel)

        Return True

    End Function
End Module
