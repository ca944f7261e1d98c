Imports RALVELIN.EMVC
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
      Case Table_Type.C_Campaign : Output = New Cls_Campaign
      Case Table_Type.UserS : Output = New Cls_User_Setting
      Case Table_Type.S_User_Event : Output = New Cls_S_User_Event
      Case Table_Type.Shobe : Output = New Cls_Shobe
      Case Table_Type.Visitor : Output = New Cls_Visitor
      Case Table_Type.C_Emtiaz : Output = New Cls_C_Emtiaz
      Case Table_Type.C_Tags : Output = New Cls_C_Tags
      Case Table_Type.C_Meeting : Output = New Cls_C_Meeting
      Case Table_Type.C_Tamas : Output = New Cls_Tamas
      Case Table_Type.C_Tamas_Erja : Output = New Cls_Tamas_Erja
      Case Table_Type.C_Event : Output = New Cls_C_Event
      Case Table_Type.C_Notes : Output = New Cls_C_Notes
      Case Table_Type.C_Paraf : Output = New Cls_Paraf
      Case Table_Type.C_Survey : Output = New Cls_C_Survey
      ' The enum member is spelled Revice while the class is spelled Recive, so a search for one
      ' name will not find the other.
      Case Table_Type.C_Andicator_Revice : Output = New Cls_C_Andicator_Recive
      Case Table_Type.C_Andicator_Send : Output = New Cls_C_Andicator_Send
      Case Table_Type.C_Andicator_Copy : Output = New Cls_C_Andicator_Copy
      Case Table_Type.C_Andicator_Docs : Output = New Cls_C_Andicator_Docs
      Case Table_Type.SMS_Setting_Send : Output = New Cls_SMS_Setting_Send
      Case Table_Type.F_Faktor : Output = New Cls_F_Faktor
      Case Table_Type.F_Faktor_DTL : Output = New Cls_F_Faktor_DTL
      Case Table_Type.F_Anbar : Output = New Cls_F_Anbar
      Case Table_Type.F_Dore : Output = New Cls_F_Dore
      Case Table_Type.F_Kala : Output = New Cls_F_Kala
      ' Receipts map to Cls_F_Naghd and payments to Cls_F_N_Pardakht; the two class names are not
      ' parallel.
      Case Table_Type.F_Naghd_Daryaft : Output = New Cls_F_Naghd
      Case Table_Type.F_Naghd_Pardakht : Output = New Cls_F_N_Pardakht
      Case Table_Type.F_Sandogh : Output = New Cls_F_Sandogh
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
  Inherits EMVC

  ''' <summary>
  ''' The values are explicit and have gaps. Load_Class matches on the names, not on the numbers.
  ''' </summary>
  Public Enum Table_Type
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
    C_Andicator_Revice = 121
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
      Return False
    End If
  End Function

End Class
