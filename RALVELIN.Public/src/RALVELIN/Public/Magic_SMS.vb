Namespace RALVELIN.[Public]
''' <summary>
''' کلمه های جادویی پیامک یک جدول: هر کلید (مثلا "@BANK_MELAT@") با عبارت SQL که مقدارش را از
''' ستون کد جدول می سازد، عنوانی برای فهرست و مقدار پیش فرض.
''' </summary>
Public Class Magic_SMS
    Public Class Magic_Item
        Public Key As String
        Public SQL As String
        Public Caption As String
        Public Default_Value As String
    End Class
    Public Noe_Form As Integer
    Public Caption As String
    Public Table_Name As String
    Public Name_Column_Code As String
    Public Items As New List(Of Magic_Item)

    Public Sub New(ByVal Noe_Form As Integer, ByVal Caption As String, ByVal Table_Name As String, ByVal Name_Column_Code As String)
        Me.Noe_Form = Noe_Form
        Me.Caption = Caption
        Me.Table_Name = Table_Name
        Me.Name_Column_Code = Name_Column_Code
    End Sub
    Public Sub Add(ByVal Key As String, ByVal SQL As String, ByVal Caption As String, Optional ByVal Default_Value As String = "")
        Items.Add(New Magic_Item With {.Key = Key, .SQL = SQL, .Caption = Caption, .Default_Value = Default_Value})
    End Sub
End Class
End Namespace
