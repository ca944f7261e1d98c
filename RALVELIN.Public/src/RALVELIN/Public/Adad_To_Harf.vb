Namespace RALVELIN.[Public]
''' <summary>عدد به حروف فارسی، با نام واحد پول ("یکصد و بیست ریال").</summary>
Public Class Adad_To_Harf
    Public Enum Exchange
        Rial = 0
        Toman = 1
    End Enum
    Private Shared ReadOnly Yekan() As String = {"", "یک", "دو", "سه", "چهار", "پنج", "شش", "هفت", "هشت", "نه", "ده", "یازده", "دوازده", "سیزده", "چهارده", "پانزده", "شانزده", "هفده", "هجده", "نوزده"}
    Private Shared ReadOnly Dahgan() As String = {"", "", "بیست", "سی", "چهل", "پنجاه", "شصت", "هفتاد", "هشتاد", "نود"}
    Private Shared ReadOnly Sadgan() As String = {"", "یکصد", "دویست", "سیصد", "چهارصد", "پانصد", "ششصد", "هفتصد", "هشتصد", "نهصد"}
    Private Shared ReadOnly Mertabe() As String = {"", " هزار", " میلیون", " میلیارد", " تریلیون"}

    ''' <summary>بخش صحیح عدد به حروف؛ Noe نام واحد پول را پس از آن می آورد (Nothing: بی واحد).</summary>
    Public Function Horof(ByVal Adad As Decimal, Optional ByVal Noe As Object = Exchange.Rial) As String
        Dim N As Decimal = Decimal.Truncate(Math.Abs(Adad))
        Dim Parts As New List(Of String)
        Dim Level As Integer = 0
        If N = 0 Then Parts.Add("صفر")
        Do While N > 0 AndAlso Level < Mertabe.Length
            Dim Se As Integer = CInt(N Mod 1000)
            If Se > 0 Then Parts.Insert(0, Se_Raghami(Se) & Mertabe(Level))
            N = Decimal.Truncate(N / 1000) : Level += 1
        Loop
        Dim Res As String = If(Adad < 0, "منفی ", "") & String.Join(" و ", Parts)
        If Noe Is Nothing Then Return Res
        Return Res & If(CType(Noe, Exchange) = Exchange.Toman, " تومان", " ریال")
    End Function
    Private Function Se_Raghami(ByVal N As Integer) As String
        Dim P As New List(Of String)
        If N >= 100 Then P.Add(Sadgan(N \ 100))
        N = N Mod 100
        If N >= 20 Then
            P.Add(Dahgan(N \ 10))
            If N Mod 10 > 0 Then P.Add(Yekan(N Mod 10))
        ElseIf N > 0 Then
            P.Add(Yekan(N))
        End If
        Return String.Join(" و ", P)
    End Function
End Class
End Namespace
