Module Mdls_Report
    Public Name_tmp_G_Report_Tamas As String
    Function Mdl_Reprot_Load(ByVal Meform As Form, ByVal Rpt_Dataset As DataSet, ByVal Rpt_Name As String, ByVal Report_Caption As String, Optional ByVal IS_Print_Amval As String = "-1", Optional ByVal Print_Filter_String As String = "", Optional ByVal IS_Preview As Boolean = True, Optional ByVal Contact_Table As String = "AT_Amval", Optional ByVal IS_Print_Personel As String = "-1") As Boolean
      If RALVELIN_User.Mdl_User_Report = False Then Exit Function
      '--------------------------------------- كاربر/تاريخ/شركت/تاريخ چاپ
      Dim dsTMP As New SqlClient.SqlDataAdapter
      dsTMP.SelectCommand = New SqlClient.SqlCommand("Select '" & RALVELIN_User.z_User.Code_User & " " & Now.ToString & "' as [كليد كاربري],'" & MeDate & "' as [تاريخ چاپ], '" & Replace(RALVELIN_Public.Company_Name, "'", "''") & "' as [نام شركت] ,'" & Replace(RALVELIN_Public.Company_Desc, "'", "''") & "' as [توضيحات شركت],'" & Replace(RALVELIN_Public.Company_ADD, "'", "''") & "' as [آدرس شركت], '" & Replace(Print_Filter_String, "'", "''") & "' as [فيلترها], Company_Logo as [آرم شرکت],'" & Replace(Report_Caption, "'", "''") & "' As [عنوان] From Setting", RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "تنظيمات")
      dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT U.Code_User AS [كد كاربر], U.Name_User AS [نام كاربر], U.Pic_User AS تصوير, U.Tel_User AS تلفن, U.Mobile_User AS همراه, U.Email_User AS ايميل, U.Date_User AS [تاريخ تولد] FROM User_Setting as U", RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "كاربران")
      Dim SQL As String = "SELECT AT_Amval.Code_Amval as [کد اموال],Code_Kala as [کد کالا],Name_Amval as [عنوان اموال],Code_Hesab as [کد حساب],Pelak as [شماره پلاک],dbo.Get_Last_Pelak(AT_Amval.Code_Amval,AT_Amval.Pelak) as [آخرین پلاک],dbo.Get_Last_Pelak_Pr(AT_Amval.Code_Amval,AT_Amval.Pelak) as [پلاک قبلی],Date_B as [تاریخ بهره برداری],Matn_Amval as [توضیحات],Pic as [تصویر],Date_G as [تاریخ گارانتی],Tel as [تلفن پشتیبانی],Price_Amval as [ارزش دفتری],Price_Amval as [قیمت پایه],Price_ES as [ارزش اسقاط],Company as [شرکت سازنده],Serial as [شماره سریال],Model as [مدل],Noe as [نوع],Filde1 as [فیلد 1],Filde2 as [فیلد 2],Filde3 as [فیلد 3],Filde4 as [فیلد 4],AT_Amval.Code_User as [کد کاربر],AT_Amval.Date_Update as [تاریخ آخرین تغییرات],AT_Amval.BGN as [بایگانی],Omr_Amval as [عمر مفید],Omr_Mah as [عمر مفید-ماه],Code_AT_Vaziat as [کد وضعیت],dbo.Get_Child(Code_AT_Vaziat) as [وضعیت],dbo.Get_Vaziat(AT_Amval.Code_Amval,0) as [تحویل],Dore_ES as [آخرین استهلاک],dbo.Get_Price_END(AT_Amval.Code_Amval) as [آخرین مبلغ] "
      SQL &= " ,ltrim(Omr_Amval) + ':' + ltrim(Omr_Mah) as [عمر مفید-کامل]"
      SQL &= " ,Case when cast(Filde3 as bigint) > 0 then Filde3 else Price_First end as [مبلغ پایه آخر] "
      SQL &= " ,dbo.Get_Price_Z(AT_Amval.Code_Amval) as [دخیره استهلاک] "
      SQL &= " FROM " & Contact_Table
      If IS_Print_Amval <> "-1" Then
         If IS_Print_Amval = "0" Then IS_Print_Amval = ""
         dsTMP.SelectCommand = New SqlClient.SqlCommand(SQL & IS_Print_Amval, RALVELIN_Data.Con)
         dsTMP.Fill(Rpt_Dataset, "اموال")
         'كالا
         dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT Code_Kala as [کد کالا],Name_Kala as [نام کالا],Name_Latin as [نام لاتین],Matn_Kala as [توضیحات],K.Code_AT_Vahed as [کد واحد شمارش],K.Code_AT_Groh as [کد گروه دارایی],K.Code_Ravesh as [کد روش محاسبه],dbo.Get_Child(Code_AT_Vahed) as [واحد شمارش],Name_AT_Groh as [گروه دارایی],Name_Ravesh as [روش محاسبه],Code_User as [کد کاربر],K.Date_Update as [تاریخ آخرین تغییرات],K.BGN as [بایگانی] FROM AT_Kala K Inner Join AT_Groh On K.Code_AT_Groh = AT_Groh.Code_AT_Groh inner Join AT_Ravesh On K.Code_Ravesh = AT_Ravesh.Code_Ravesh", RALVELIN_Data.Con)
         dsTMP.Fill(Rpt_Dataset, "کالا")
         'اجزاء تشكيل دهنده
         dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT  ID_AJ as [کد] ,Code_Amval as [کد اموال] ,Sharh_AJ as [شرح اجزاء] ,Num_AJ as [تعداد] ,AT_Amval_Dtl.Code_AT_Vahed as [کد واحد شمارش] ,dbo.Get_Child(Code_AT_Vahed) as [واحد شمارش] ,Date_AJ as [تاریخ گارانتی] ,Mant_AJ as [توضیحات]  FROM  AT_Amval_Dtl ", RALVELIN_Data.Con)
         dsTMP.Fill(Rpt_Dataset, "اجزاء تشکیل دهنده")
      End If
      If IS_Print_Personel <> "-1" Then
         If IS_Print_Personel = "0" Then IS_Print_Personel = ""
         dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT Code_Personel as [کد جمعدار] ,Name_Personel as [نام جمعدار] ,Date_Start as [تاریخ شروع] ,Date_End as [تاریخ اتمام] ,Code_Personeli as [کد پرسنلی] ,Code_Shobe as [کد شعبه] ,dbo.Get_Name_Shobe(Code_Shobe) as [شعبه]  FROM AT_Personel Where Code_Personel > 0 " & IS_Print_Personel, RALVELIN_Data.Con)
         dsTMP.Fill(Rpt_Dataset, "جمعداران")
      End If
      RALVELIN_Public.User_Log(2, , Meform.Text)
      Dim R_comm As New RALVELIN.Tools.Report(Dir_Report)
      Mdl_Reprot_Load = R_comm.Reprot_Load(DirectCast(Meform, RALVELIN.Tools.Form), Rpt_Dataset, Rpt_Name, Report_Caption, Print_Filter_String)
   End Function
   Sub MDL_Chart_Load(ByVal Meform As Form, ByVal Chart_SQL_String As String, ByVal is_Price As Boolean, ByVal Report_Caption As String)
      '--------------------------------------- كاربر/تاريخ/شركت/تاريخ چاپ
      Dim dsTMP As New SqlClient.SqlDataAdapter
      Dim dt_Chart As New DataTable
      Dim Print_Filter_String As String = ""
      If RALVELIN_Data.Open_Data(Meform, dt_Chart, "Select '" & RALVELIN_User.z_User.Code_User & " " & Now.ToString & "' as [كليد كاربري],'" & MeDate & "' as [تاريخ چاپ], '" & Replace(RALVELIN_Public.Company_Name, "'", "''") & "' as [نام شركت] ,'" & Replace(RALVELIN_Public.Company_Desc, "'", "''") & "' as [توضيحات شركت],'" & Replace(RALVELIN_Public.Company_ADD, "'", "''") & "' as [آدرس شركت], '" & Replace(Print_Filter_String, "'", "''") & "' as [فيلترها], Company_Logo as [آرم شرکت],'" & Replace(Report_Caption, "'", "''") & "' As [عنوان] From Setting", True) = False Then Exit Sub
      Dim R_comm As New RALVELIN.Tools.Report(Dir_Report)
      R_comm.Chart_Load(DirectCast(Meform, RALVELIN.Tools.Form), Chart_SQL_String, dt_Chart, is_Price, Report_Caption, "گزارش آماری")
   End Sub
   Function MDL_Print_Tahvil(ByVal Meform As Form, ByVal Code_F As Long) As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_Tahvil As [شماره سند] ,Date_Tahvil As [تاریخ تحویل] ,SN_Tahvil As [سریال] ,dbo.Get_Child(Code_AT_Hazine) As [مرکز هزینه] ,dbo.Get_Name_AN(Code_Anbar) As [انبار] ,Sharh_Tahvil As [توضیحات تحویل] ,Code_Personel As [تحویل گیرنده] ,dbo.[Get_AT_Makan](A_Tahvil.Code_AT_Makan) as [محل فیزیکی],Name_AT_Makan As [محل فیزیکی تنها] ,Matn_Tahvil As [توضیحات] ,dbo.Get_AH_Harf(Price_Kol,'ریال') as [مبلغ به حروف],Code_User As [کد کاربر] ,Date_Update As [آخرین تغییرات]  FROM A_Tahvil Inner Join AT_Makan On A_Tahvil.Code_AT_Makan = AT_Makan.Code_AT_Makan Where Code_Tahvil =" & Code_F, , "تحویل اموال") = False Then Return False
      Code_Gozaresh = "A_Tahvil"
      dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT ID_TH as [کد] ,Code_Tahvil as [شماره سند] ,Code_Amval as [کد اموال] ,Price as [مبلغ] ,SN1 as [فیلد 1] ,SN2 as [فیلد 2]  FROM A_Tahvil_Dtl Where Code_Tahvil = " & Code_F, RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "اقلام تحویلی")
      dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT * FROM A_Estehlak Where Code_Tahvil = " & Code_F, RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "استهلاک")
      Dim s_Amval As String = " AT_Amval Inner Join A_Tahvil_Dtl On AT_Amval.Code_Amval = A_Tahvil_Dtl.Code_Amval Where Code_Tahvil =" & Code_F
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "تحویل اموال", "0", , True, s_Amval, "0")
   End Function
   Function MDL_Print_Faktor(ByVal Meform As Form, ByVal Code_F As Long) As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_F as [کد فاکتور] ,Date_F as [تاریخ] ,SN_F as [سریال],Ghabz_F as [شماره قبض] ,Code_Forosh as [کد فروشنده] ,dbo.Get_Name_Forosh(Code_Forosh) as [فروشنده] ,Code_Anbar as [کد انبار] ,dbo.Get_Name_AN(Code_Anbar) as [انبار] ,Sharh_F as [توضیحات] ,Takhfif_F as [تخفیف] ,Price_Kol as [مبلغ کل],dbo.Get_AH_Harf(Price_Kol,'ریال') as [مبلغ به حروف] ,IS_Mal as [مالیات] ,Price_Mal as [مبلغ مالیات] ,Price_Avarez as [مبلغ عوارض] ,Code_User as [کد کاربر] ,Date_Update as [آخرین تغییرات] ,Dore as [دوره] FROM AT_Faktor Where Code_F =" & Code_F, , "خرید اموال") = False Then Return False
      Code_Gozaresh = "A_Faktor"
      dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT ID_FF as [کد] ,Code_F as [کد فاکتور] ,AT_Faktor_DTL.Code_Amval as [کد اموال] ,Price as [مبلغ] ,Takhfif as [تخفیف]  FROM AT_Faktor_DTL Where Code_F = " & Code_F, RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "اقلام فاکتور")
      Dim s_Amval As String = " AT_Amval Inner Join AT_Faktor_DTL On AT_Amval.Code_Amval = AT_Faktor_DTL.Code_Amval Where Code_F =" & Code_F
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "خرید اموال", "0", , True, s_Amval)
   End Function
   Function MDL_Print_Enteghal(ByVal Meform As Form, ByVal Code_F As Long, Optional ByVal TMP_Name As String = "A_Enteghal") As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim Filter_SQL As String
      If Code_F > 0 Then
         Filter_SQL = "  Where Code_Enteghal =" & Code_F
      Else
         Filter_SQL = "  Where Code_Enteghal in(Select distinct Code_Enteghal From " & TMP_Name & ")"
      End If
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_Enteghal As [شماره سند] ,Date_Enteghal As [تاریخ انتقال] " & _
                                 " ,SN_Enteghal As [سریال] " & _
                                 " ,dbo.Get_Child(Code_AT_Hazine) As [مرکز هزینه] " & _
                                 " ,Code_Personel_V As [تحویل دهنده] " & _
                                 " ,Code_Anbar_V As [تحویل دهنده/انبار]" & _
                                 " ,Code_Personel As [تحویل گیرنده]  " & _
                                 " ,Code_Anbar_S As [تحویل گیرنده/انبار]" & _
                                 " ,dbo.Get_Name_Personel(Code_Personel_V) + dbo.Get_Name_AN(Code_Anbar_V) as [نام تحویل دهنده],dbo.Get_Name_Personel(Code_Personel) + dbo.Get_Name_AN(Code_Anbar_S)  as [نام تحویل گیرنده],Sharh_Enteghal As [توضیحات تحویل] " & _
                                 "  ,dbo.Get_AT_Makan(Code_AT_Makan) As [محل فیزیکی]" & _
                                 " ,Matn_Enteghal As [توضیحات] " & _
                                 " ,Code_User As [کد کاربر]" & _
                                 " ,Date_Update As [آخرین تغییرات]" & _
                                 " FROM  " & TMP_Name & Filter_SQL, , "انتقال اموال") = False Then Return False
      Code_Gozaresh = "A_Enteghal"
      dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT ID_THE as [کد] ,Code_Enteghal as [شماره سند] ,Code_Amval as [کد اموال] ,SN1 as [فیلد 1] ,SN2 as [فیلد 2],Pelak_N as [پلاک قدیم] FROM A_Enteghal_Dtl " & Filter_SQL, RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "اقلام انتقالی")
      dsTMP.SelectCommand = New SqlClient.SqlCommand("SELECT * FROM A_Estehlak " & Filter_SQL, RALVELIN_Data.Con)
      dsTMP.Fill(Rpt_Dataset, "استهلاک")
      Dim s_Amval As String = " AT_Amval Inner Join A_Enteghal_Dtl On AT_Amval.Code_Amval = A_Enteghal_Dtl.Code_Amval " & Filter_SQL
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "انتقال اموال", "0", , True, s_Amval, "0")
   End Function
   Function MDL_Print_Jamdar(ByVal Meform As Form, ByVal TMP_Name As String) As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_Amval as [کد اموال],Name_Amval as [عنوان],Pelak as [پلاک],Code_A as [کد حواله],Noe as [نوع],Date_A as [تاریخ],dbo.Get_Name_Personel(Code_Personel) as [تحویل گیرنده],Name_Shobe as [شعبه] ,dbo.Get_AT_Makan(Code_AT_Makan) as [محل فیزیکی],dbo.Get_Child(Code_AT_Hazine) as [مرکز هزینه],Code_A as [کد سند],Code_Personel as [کد جمعدار] FROM  " & TMP_Name, , "اموال گردانی") = False Then Return False
      Code_Gozaresh = "A_Jamdar"
      Dim s_Amval As String = " AT_Amval Where Code_Amval in(Select Code_Amval From " & TMP_Name & ")"
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "اموال گردانی", "0", , True, s_Amval, "-1")
   End Function
   Function MDL_Print_Afzayesh(ByVal Meform As Form, ByVal Code_F As Long) As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_Afzayesh as [کد سند],Date_Afzayesh as [تاریخ],dbo.Get_Last_Person(Code_Amval) as [جمعدار],SN_Afzayesh as [سریال],Code_Amval as [کد اموال],Noe_Afzayesh as [نوع],Price_Afzayesh as [مبلغ],Matn_Afzayesh as [توضیحات],Code_User as [کد کاربر],Date_Update as [تاریخ آخرین تغییرات],Code_S as [شماره سند]  FROM A_Afzayesh Where Code_Afzayesh =" & Code_F, , "افزایش و کاهش ارزش") = False Then Return False
      Code_Gozaresh = "A_Afzayesh"
      Dim s_Amval As String = " AT_Amval Inner Join A_Afzayesh On AT_Amval.Code_Amval = A_Afzayesh.Code_Amval Where Code_Afzayesh =" & Code_F
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "افزایش و کاهش ارزش", "0", , True, s_Amval, "-1")
   End Function
   Function MDL_Print_Forosh(ByVal Meform As Form, ByVal Code_F As Long, Optional ByVal TMP_Table As String = "A_Forosh") As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim Filter_SQL As String = ""
      If Code_F > 0 Then Filter_SQL = " Where Code_Forosh = " & Code_F
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_Forosh as [کد فاکتور] ,Date_Forosh as [تاریخ] ,SN_Forosh  as [سریال],Code_T_Forosh as [کد خریدار] ," & TMP_Table & ".Code_Amval as [کد اموال],dbo.Get_Name_Forosh(Code_T_Forosh) as [خریدار] ,Matn_Forosh as [توضیحات], Price_Forosh as [مبلغ],dbo.Get_AH_Harf(Price_Forosh,'ریال') as [مبلغ به حروف] ,Code_User as [کد کاربر] ,Date_Update as [آخرین تغییرات] ,Code_S as [کد سند] FROM " & TMP_Table & Filter_SQL, , "فروش اموال") = False Then Return False
      Code_Gozaresh = "A_Forosh"
      Dim s_Amval As String = " AT_Amval Inner Join " & TMP_Table & " On AT_Amval.Code_Amval = " & TMP_Table & ".Code_Amval " & Filter_SQL
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "فروش اموال", "0", , True, s_Amval, "-1")
   End Function
   Function MDL_Print_Zayeat(ByVal Meform As Form, ByVal Code_F As Long, Optional ByVal TMP_Table As String = "A_Zayeat") As Boolean
      Dim Rpt_Dataset As New DataSet
      Dim Code_Gozaresh As String = ""
      Dim Filter_SQL As String = ""
      If Code_F > 0 Then Filter_SQL = " Where Code_Zayeat = " & Code_F
      Dim dsTMP As New SqlClient.SqlDataAdapter
      If RALVELIN_Data.Open_Data(Meform, Rpt_Dataset, "SELECT Code_Zayeat as [کد سند],Date_Zayeat as [تاریخ],dbo.Get_Last_Person_Code(Code_Amval) as [کد جمعدار],SN_Zayeat as [سریال],Code_Amval as [کد اموال],Price_Zayeat as [مبلغ],Matn_Zayeat as [توضیحات] ,Code_Anbar as [کد انبار] ,dbo.Get_Name_AN(Code_Anbar) as [انبار],Code_User as [کد کاربر],Date_Update as [تاریخ آخرین تغییرات],Code_S as [شماره سند]  FROM " & TMP_Table & Filter_SQL, , "اسقاط کالا") = False Then Return False
      Code_Gozaresh = "A_Zayeat"
      Dim s_Amval As String = " AT_Amval Inner Join " & TMP_Table & " On AT_Amval.Code_Amval = " & TMP_Table & ".Code_Amval " & Filter_SQL
      Return Mdl_Reprot_Load(Meform, Rpt_Dataset, Code_Gozaresh, "اسقاط اموال", "0", , True, s_Amval, "0")
   End Function

End Module
