Imports RALVELIN.EMVC
Imports RALVELIN.EMVC.Subs
Imports CRM.Z_MVC.MVC_Classes

Public Module Mdl_Public
  ''' <summary>
  ''' Returns a new data object for the given record kind, or Nothing when the kind has no Case
  ''' below (Email_Recive, for one); callers must check for Nothing.
  ''' </summary>
  Function Load_Class(ByVal Noe_Table As Table_Type) As EMVC

    ' Every Case replaces this default, so the plain EMVC instance is never what gets returned.
    Dim Output As New EMVC
    Select Case Noe_Table
      Case Table_Type.C_Contacts : Output = New Cls_Contacts
      ' stays out: Cls_Campaign hides its strings
      'Case Table_Type.C_Campaign : Output = New Cls_Campaign
      Case Table_Type.UserS : Output = New Cls_User_Setting
      Case Table_Type.S_User_Event : Output = New Cls_S_User_Event
      ' stays out: Cls_Shobe hides its strings
      'Case Table_Type.Shobe : Output = New Cls_Shobe
      Case Table_Type.Visitor : Output = New Cls_Visitor
      ' stays out: Cls_C_Emtiaz hides its strings
      'Case Table_Type.C_Emtiaz : Output = New Cls_C_Emtiaz
      ' stays out: Cls_C_Tags hides its strings
      'Case Table_Type.C_Tags : Output = New Cls_C_Tags
      Case Table_Type.C_Meeting : Output = New Cls_C_Meeting
      Case Table_Type.C_Tamas : Output = New Cls_Tamas
      Case Table_Type.C_Tamas_Erja : Output = New Cls_Tamas_Erja
      Case Table_Type.C_Event : Output = New Cls_C_Event
      Case Table_Type.C_Notes : Output = New Cls_C_Notes
      Case Table_Type.C_Paraf : Output = New Cls_Paraf
      Case Table_Type.C_Survey : Output = New Cls_C_Survey
      Case Table_Type.C_Andicator_Recive : Output = New Cls_C_Andicator_Recive
      Case Table_Type.C_Andicator_Send : Output = New Cls_C_Andicator_Send
      Case Table_Type.C_Andicator_Copy : Output = New Cls_C_Andicator_Copy
      Case Table_Type.C_Andicator_Docs : Output = New Cls_C_Andicator_Docs
      Case Table_Type.SMS_Setting_Send : Output = New Cls_SMS_Setting_Send
      Case Table_Type.F_Faktor : Output = New Cls_F_Faktor
      ' stays out: Cls_F_Faktor_DTL hides its strings
      'Case Table_Type.F_Faktor_DTL : Output = New Cls_F_Faktor_DTL
      ' stays out: Cls_F_Anbar hides its strings
      'Case Table_Type.F_Anbar : Output = New Cls_F_Anbar
      ' stays out: Cls_F_Dore hides its strings
      'Case Table_Type.F_Dore : Output = New Cls_F_Dore
      ' stays out: Cls_F_Kala hides its strings
      'Case Table_Type.F_Kala : Output = New Cls_F_Kala
      ' Receipts map to Cls_F_Naghd and payments to Cls_F_N_Pardakht; the two class names are not
      ' parallel.
      ' stays out: Cls_F_Naghd hides its strings
      'Case Table_Type.F_Naghd_Daryaft : Output = New Cls_F_Naghd
      Case Table_Type.F_Naghd_Pardakht : Output = New Cls_F_N_Pardakht
      ' stays out: Cls_F_Sandogh hides its strings
      'Case Table_Type.F_Sandogh : Output = New Cls_F_Sandogh
      Case Table_Type.F_Bank : Output = New Cls_F_Bank
      Case Table_Type.F_Hesab_Bank : Output = New Cls_F_Hesab_Bank
      Case Table_Type.F_Hazine : Output = New Cls_F_Hazine
      Case Table_Type.K_Khadamat : Output = New Cls_K_Khadamat
      Case Table_Type.K_Khadamat_DTL : Output = New Cls_K_Khadamat_DTL
      Case Table_Type.K_Kala : Output = New Cls_K_Kala
      Case Table_Type.K_Nobat : Output = New Cls_K_Nobat
      Case Table_Type.K_Nobat_DTL : Output = New Cls_K_Nobat_DTL



      Case Table_Type.SMS_Send : Output = New Cls_SMS_Send
      Case Table_Type.SMS_Recive : Output = New Cls_SMS_Recive

      Case Table_Type.SMS_Panel : Output = New Cls_SMS_Panel
      Case Table_Type.SMS_I_Setting : Output = New Cls_SMS_I_Setting
      Case Table_Type.SMS_Setting : Output = New Cls_SMS_Setting
      Case Table_Type.SMS_Template : Output = New Cls_SMS_Template


      Case Table_Type.S_Monasebat : Output = New CLs_S_Monasebat

      ' Adding a member to Table_Type needs a matching Case here too, or that kind silently yields
      ' Nothing.
      Case Else : Return Nothing
    End Select
    If IsNothing(Output) Then Return Nothing
    Return Output
  End Function
End Module

Public Class MVC_Classes
  Inherits RALVELIN.EMVC.Subs.MVC_Classes

  ''' <summary>
  ''' The values are explicit and have gaps. Load_Class matches on the names, not on the numbers.
  ''' </summary>
  Public Shadows Enum Table_Type
    C_Contacts = 100
    C_Campaign = 101
    C_Tamas = 102
    C_Event = 103
    C_Notes = 104
    C_Tamas_Erja = 105
    C_Paraf = 106
    C_Tags = 107
    C_Meeting = 108
    C_Survey = 109
    Email_Recive = 110

    C_Emtiaz = 115

    C_Andicator_Send = 120
    C_Andicator_Recive = 121
    C_Andicator_Copy = 122
    C_Andicator_Docs = 123

    F_Faktor = 140
    F_Faktor_DTL = 141

    F_Kala = 142
    F_Anbar = 143
    F_Dore = 145

    F_Bank = 147
    F_Sandogh = 148

    F_Naghd_Daryaft = 150
    F_Naghd_Pardakht = 151

    F_Hesab_Bank = 152

    F_Hazine = 160

    K_Khadamat = 170
    K_Khadamat_DTL = 171

    K_Kala = 172

    K_Nobat = 173
    K_Nobat_DTL = 174

    UserS = 200
    S_User_Event = 201

    Shobe = 202
    Visitor = 203

    SMS_Setting_Send = 205

    SMS_Send = 500
    SMS_Recive = 501

    SMS_Panel = 502
    SMS_I_Setting = 503
    SMS_Setting = 504
    SMS_Template = 505

    S_Monasebat = 560

    ' Other names the record classes give themselves: each equals the code Load_Class maps to that class.
    Contacts = 100
    Z_MVC = 102
    TBL = 103
    S_Form_Multi_Code = 104
    _Sys_tbl = 105
    MA_C_Meeting = 108
    Extera = 121
    TBL_107 = 123
    F_Naghd = 150
    F_N_Pardakht = 151
    Z_F_Hazine = 160
    _5_K_Khadamat = 170
    FR_K_Khadamat_DTL = 171
    DTL = 174
    TBL_13 = 205
    ' frm_Prv's call report, which lists the calls of a view through Cls_Tamas (its '102).
    Console_RENMENO_S_Tamas = 102
    ' Names the callers use that have no code of their own above: numbered from 1001.
    [SL_F_Faktor] = 1001
    [_218_Horof] = 1002
    [A_Anbar] = 1003
    [Andicator_Input] = 1004
    [Andicator_Output] = 1005
    [C_Contact] = 1006
    [C_Contacts5] = 1007
    [C_Data] = 1008
    [C_Star] = 1009
    [Campaign] = 1010
    [Campaigns] = 1011
    [Console_SMS_Send] = 1013
    [Console_User_OP] = 1014
    [Contact] = 1015
    [Contacts_Mashtari] = 1016
    [E_Moshtari_Asli] = 1017
    [Event_Paraf] = 1018
    [F_Faktor_Foroosh] = 1019
    [F_Hesab] = 1020
    [F_Naghd_D] = 1021
    [F_Naghd_P] = 1022
    [Fa_Hesabha] = 1023
    [Fa_Sandogh] = 1024
    [Group] = 1025
    [K_Ax] = 1026
    [K_Faktor_Khadamat] = 1027
    [K_Khadamat_Setting] = 1028
    [K_Tavafoghname] = 1029
    [K_sabt_Nam] = 1030
    [Khadamat_Faktor] = 1031
    [Logestic] = 1032
    [MARKETING_CAMPAIGN] = 1033
    [Majmo_Pishnahad_Vagozari] = 1034
    [Nobat] = 1035
    [ST_Monasebat] = 1036
    [S_SMS_Setting] = 1037
    [S_Shobe] = 1038
    [S_User] = 1039
    [S_User_Setting] = 1040
    [S_Visitor] = 1041
    [Select_Contacts] = 1042
    [Select_User] = 1043
    [TM_F_Anbar] = 1044
    [T_SMS_Smart_Setting] = 1045
    [T_SMS_Sys_Internet] = 1046
    [Tbl_Contacts] = 1047
    [Tbl_F_Faktor] = 1048
    [Tbl_K_Khadamat] = 1049
    [User_Setting] = 1050
    [X] = 1051
    [ZZZ___TM_SH] = 1052
    [Z_Hazine] = 1053
    [Z_Letter] = 1054
    [Z_Notes] = 1055
    [Z_Survey] = 1056
    [Z_Tamas] = 1057
    [Z_User] = 1058
  End Enum
  Public Enum Noe_Child
    SL_City = 100
    SL_Madrak = 101
    SL_Jop = 102
    SL_First_C = 103
    SL_Tamas_C = 104
    SL_Grade = 105
    SL_Social = 106
    SL_Bon = 107
    SL_Survery = 108
    SL_Ejra = 110
    SL_Hadaf = 111

    SL_V_Noe = 120
    SL_Vahed = 150
    SL_NoeKala = 151
    SL_Tasvie = 152
    SL_Foroshande = 153
    SL_Vahed_K = 154
    SL_Reserv = 155
    SL_Sarfasl = 156
    SL_AN_Mohal = 160
    SL_AN_Mozo = 161
    SL_AN_Noe_Send = 162
    SL_Note_Mozo = 170
    SL_Tamas_Noe = 180
    SL_Tamas_Elat = 181
    SL_Tamas_Natije = 182

    SL_Meeting = 183
    SL_BGN = 200

    ' Other names the record classes and forms give these lists (the same list as the member of that code).
    City_C = 100
    Madrak = 101
    Jop_C = 102
    Gheshre_Aval = 103
    Tamas_Ba_C = 104
    Jygah_shaghli = 105
    Social_Net = 106
    SL_Noe = 120
    SL_F_Faktor_Tasvie = 152
    _152_SL_Pards = 152
    Select_Tasvie = 152
    Sl_Rezerv = 155
    SL_Reserv1 = 155
    N_Resources_Classes_Name = 155
    Is_Fildsarfasl = 156
    SL_Mohal = 160
    SL_Mozo = 161
    SL_Noe_Send = 162
    _Master_Notes__ = 170
    MeetingS = 183
    ' Names the callers use that have no code of their own above: numbered from 1001.
    [CRM_C_Campaign_Grop] = 1001
    [CRM_C_Campaign_SL_Ejra] = 1002
    [C_Meeting] = 1003
    [Che_Modi_Sharh] = 1004
    [City] = 1005
    [Contact_Ashnaei] = 1006
    [Contact_Contacts] = 1007
    [Contact_Grade] = 1008
    [Contact_Madrak] = 1009
    [Contact_Tabliq] = 1010
    [First_C] = 1011
    [Gharardad_1] = 1012
    [Gharardad_2] = 1013
    [Grade_DS] = 1014
    [Jop] = 1015
    [M_Sub] = 1016
    [Madrak_Tahsili] = 1017
    [Noe_Visitor] = 1019
    [Sub_Child_Kargozar] = 1022
    [Tasvie] = 1023
    [Tbl_SL_Listview] = 1024
    [Visiter] = 1025
  End Enum
  Public Enum List_Type
    Select_One
  End Enum

  ''' <summary>
  ''' Overloads the base S_Data that takes a string argument, and reports only success or failure.
  ''' </summary>
  Public Overloads Function S_Data() As Boolean
    Dim Str_Out As String = Nothing
    If MyBase.S_Data(Str_Out) = True Then
      Return True
    Else
      ' With & concatenation, a Nothing detail from the base becomes empty text, so the fixed
      ' heading still shows.
      Str_Out = "خطا در ثبت سند دریافت وپرداخت" & vbNewLine & vbNewLine & Str_Out & ""
      MsgBox(Str_Out, MsgBoxStyle.Critical)
      Return False
    End If
  End Function

End Class
