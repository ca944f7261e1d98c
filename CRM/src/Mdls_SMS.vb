' Fills SMS placeholder sets for a record type and uses them to send messages: one message after a
' record is saved, or a batch to records whose birth date matches a given day. MDL_SMS_Set_List is
' the shared first step. Its Magic_SMS array goes either to the shared MdiMainForm.Z_SMS1 sender
' or to the bulk-send form, which fill the message text from it. Bulk sending puts its recipients
' in a temporary database view, and that view is removed after the form closes.
Imports CRM.Z_MVC.MVC_Classes
Module Mdls_SMS
   Private Sub Bank_Shenase(ByRef _SMS As RALVELIN.Public.Magic_SMS, Pish_Name As String)
      _SMS.Add("@BANK_MELAT" & Pish_Name & "@", "dbo.FN_Bank_Melat(" & _SMS.Noe_Form & "," & _SMS.Table_Name & "." & _SMS.Name_Column_Code & ")", "شناسه بانک ملت " & _SMS.Caption, " ")

   End Sub

   ''' <summary>
   ''' Picks which placeholder sets a message may use. Contact returns [person]. The listed types
   ''' tied to a contact return [person, record], so for Nobat both contact and appointment
   ''' placeholders resolve. Every other type returns [record].
   ''' </summary>
   Public Function MDL_SMS_Set_List(Noe_Form As Table_Type) As RALVELIN.Public.Magic_SMS()
      Dim xRe() As RALVELIN.Public.Magic_SMS = Nothing
      Dim cPerson As New Cls_Contacts
      Dim PersonSMS As New RALVELIN.Public.Magic_SMS(cPerson.Z_Type, cPerson.Z_Caption, cPerson.Z_Name_Table, cPerson.Z_Name_PK)
      cPerson.Set_SMS_List(PersonSMS)

      ' The record class is loaded even for Contact, where its set is built and then dropped.
      Dim cPayeh As Z_MVC.MVC_Classes = Mdls_Amval.Load_Class(Noe_Form)
      Dim PayehSMS As New RALVELIN.Public.Magic_SMS(cPayeh.Z_Type, cPayeh.Z_Caption, cPayeh.Z_Name_Table, cPayeh.Z_Name_PK)
      cPayeh.Set_SMS_List(PayehSMS)

      Select Case Noe_Form
         Case Table_Type.Contact
            ReDim xRe(0)
            xRe(0) = PersonSMS

         Case Table_Type.K_Ax, Table_Type.K_sabt_Nam, Table_Type.K_Tavafoghname, Table_Type.Majmo_Pishnahad_Vagozari,
            Table_Type.Logestic, Table_Type.Nobat, Table_Type.K_Nobat
            ReDim xRe(1)
            xRe(0) = PersonSMS
            xRe(1) = PayehSMS

         Case Else
            ReDim xRe(0)
            xRe(0) = PayehSMS

      End Select
      Return xRe
   End Function

   Public Function Find_SMS_Name(Mobile As String, ByRef xOnvan As String, ByRef xName As String, ByRef Code_SMS As Long) As String
      Find_SMS_Name = ""
      ' Looks up the number through FindSmsNumber with the known code and the mobile, doubling
      ' quotes in the mobile. The title and name come back through the ByRef arguments.
      Dim Code As Object = E_Data.Find_Dual_Data(MdiMainForm, _
                      "Select * From dbo.FindSmsNumber(" & Code_SMS & ",'" & Replace(Mobile, "'", "''") & "')", xOnvan, Find_SMS_Name, Nothing, Nothing, Nothing)
      xName = Find_SMS_Name
      ' A code the caller already knows is kept; only a zero code is replaced by the one found.
      If Code_SMS = 0 Then Code_SMS = Code
   End Function

   Public Sub SMS_Tamas(cSMS As RALVELIN.SMS.ZE_SMS, Code_SMS As Long)
      MDL_Form_Load(MdiMainForm, New frm_C_Tamas(cSMS.Mobile, cSMS.Matn, cSMS.Refrence, False), True, True, Nothing)
   End Sub

   Public Sub SMS_Contact(cSMS As RALVELIN.SMS.ZE_SMS, Code_SMS As Long)
      Contact_Profile(MdiMainForm, Code_SMS, False)
   End Sub

   Public Function MDL_SMS_Date_Count(Meform As Form, Noe_Form As Table_Type, Date_Me As String) As Long
      ' Only the last five characters of Date_Tavalod are compared, so records match on that tail
      ' of the date whatever the rest holds.
      MDL_SMS_Date_Count = E_Data.Find_Data(Meform, "Select Count(*) From V_Tel Where Noe_CRM= " & Noe_Form & " and right(Date_Tavalod,5) ='" & Replace(Date_Me, "'", "''") & "'")
   End Function

   Public Function Mdl_SMS_Date_Send(Meform As Form, Noe_Form As Table_Type, Date_ME As String) As Boolean
      ' A temporary name is used so the bulk form can read the recipients as a view.
      Dim TMP_Name As String = E_Public.Get_TMP_Name("C_Rpt_", False)
      ' Recipients are active records (BGN = 1) of this type that have a mobile longer than three
      ' characters and a matching birth-date tail.
      Dim Qry As String = "Select Code_CRM as Code_SMS,Noe_Onvan + ' ' + Onvan as Onvan ,Name_CRM as Name_SMS, Mobile,Null as Code_SMS2," & _
                    "cast(Noe_CRM  as tinyint) as Noe_Form From V_Tel Where BGN = 1 AND len(Mobile) > 3 AND Right(Date_Tavalod,5) ='" & _
                  Replace(Date_ME, "'", "''") & "' AND Noe_CRM = " & Noe_Form
      If E_Data.Sql_Command(Meform, " Create View " & TMP_Name & " AS " & Qry, True, "", Nothing) = False Then Return False
      Dim SMS() As RALVELIN.Public.Magic_SMS = Mdls_SMS.MDL_SMS_Set_List(Noe_Form)
      ' Del_Filde runs on both branches so the view is always removed. Only a Yes result returns
      ' that removal's outcome; any other result returns False.
      If MDL_Form_Load(Meform, New RALVELIN.SMS.frm_SMS_All(TMP_Name, MdiMainForm.Z_SMS1, SMS, Nothing, Nothing), True, True, Nothing) = DialogResult.Yes Then
         Return E_Data.Sql_Command(Meform, " Del_Filde " & TMP_Name, True, "", Nothing)
      Else
         E_Data.Sql_Command(Meform, " Del_Filde " & TMP_Name, True, "", Nothing)
         Return False
      End If
   End Function

   Public Function MDL_SMS_Send_Save(MeForm As Form, IS_Edite_ As Long, Noe_Form As Table_Type, Code_CRM As Long, Mobile As String, IS_Auto As Boolean, Optional IS_MSH As Boolean = False) As Boolean
      ' A record being edited sends nothing and still counts as success.
      If IS_Edite_ > 0 Then Return True
      Dim SMS() As RALVELIN.Public.Magic_SMS = Mdls_SMS.MDL_SMS_Set_List(Noe_Form)
      Dim matn As String = Nothing
      Dim Noe_Send As Integer
      If IS_Auto Or IS_MSH Then
         Dim dt_SMS As New DataTable
         ' The template comes from the first active setting row for this type, and its
         ' placeholders are filled for Code_CRM.
         If Not E_Data.Open_Data(MeForm, dt_SMS, "Select * from SMS_Setting_Send Where IS_SMS = 1 AND BGN = 1 AND Noe_Form=" & Noe_Form, True) Then Return False
         If dt_SMS.Rows.Count > 0 Then
            matn = dt_SMS.Rows(0)!Matn_SMS
            Noe_Send = dt_SMS.Rows(0)!Noe_Send
            matn = MdiMainForm.Z_SMS1.Replcae_SMS_Find(SMS, matn, Code_CRM, "")
         End If
         ' With no template, an automatic send quietly stops. With IS_MSH it goes on with an empty
         ' text.
         If matn = Nothing And IS_MSH = False Then Return True
      End If
      Select Case Noe_Form
         ' For appointment types the mobile passed in is replaced by the linked contact's mobile.
         Case Table_Type.Nobat, Table_Type.K_Nobat
            Mobile = E_Data.Find_Data(MeForm, "Select C1.Mobile  From C_Contacts C1 Inner Join K_Nobat C2 On C1.Code_Contacts = C2.Code_Contacts And C2.Code_K_Nobat = " & Code_CRM)
         Case Table_Type.C_Meeting
            ' A meeting's message goes to the mobile of its contact.
            Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
            P.Add("@Code_C_Meeting", SqlDbType.BigInt, Code_CRM)
            Mobile = E_Data.Find_Data(MeForm, "Select C1.Mobile From C_Contacts C1 Inner Join MA_C_Meeting C2 On C1.Code_Contacts = C2.Code_Contacts Where C2.Code_C_Meeting = @Code_C_Meeting", P.Params)
      End Select
      ' With no mobile the method returns True without sending. The result of One_Send is not
      ' checked.
      If Mobile = Nothing Then Return True
      MdiMainForm.Z_SMS1.One_Send(MeForm, SMS, Code_CRM, Mobile, matn, Noe_Send, 0)
      Return True
   End Function

   Public Sub SMS_Send_Report(Meform As Object, Tablename As String)
      MDL_Form_Load(Meform, New frm_Prv(Tablename, Table_Type.Console_SMS_Send, "گزارش پیامهای ارسالی"), False, True, Nothing)
    End Sub
End Module
