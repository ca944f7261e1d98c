Namespace RALVELIN.SMS

''' <summary>One SMS as the panel hands it on: to or from Mobile, its text, the provider's id
''' (Refrence), the contact or record it belongs to (Code_SMS, of record type Noe_CRM) and the panel.</summary>
Public Class ZE_SMS
    Public Mobile As String
    Public Matn As String
    Public Refrence As Long
    Public Code_SMS As Long
    Public Code_IPN As Long
    Public Noe_CRM As Integer
End Class
End Namespace
