Imports System.Globalization

Namespace RALVELIN.[Public]
''' <summary>
''' تاریخ شمسی به شکل متن "1399/01/15" (تقویم PersianCalendar) و تبدیل آن به میلادی و برعکس.
''' </summary>
Public Class _Date
    Public Pdate As New PersianCalendar
    ''' <summary>روزهای اصلاح تاریخ قمری (Mdl_Date_Load با این عدد تاریخ قمری می دهد).</summary>
    Public HijriAdjustment As Integer = 0

    Private Shared ReadOnly Mah_Names() As String = {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"}
    Private Shared ReadOnly Mah_Ghamari() As String = {"محرم", "صفر", "ربیع الاول", "ربیع الثانی", "جمادی الاول", "جمادی الثانی", "رجب", "شعبان", "رمضان", "شوال", "ذی القعده", "ذی الحجه"}
    Private Shared ReadOnly Roz_Names() As String = {"یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنجشنبه", "جمعه", "شنبه"}

    ''' <summary>تاریخ امروز به شمسی.</summary>
    Public ReadOnly Property MeDate As String
        Get
            Return Mdl_Date_Load(Now)
        End Get
    End Property

    ''' <summary>تاریخ میلادی به شمسی "yyyy/MM/dd".</summary>
    Public Function Mdl_Date_Load(ByVal xDate As Date) As String
        Return Pdate.GetYear(xDate).ToString("0000") & "/" & Pdate.GetMonth(xDate).ToString("00") & "/" & Pdate.GetDayOfMonth(xDate).ToString("00")
    End Function
    ''' <summary>تاریخ میلادی به قمری "yyyy/MM/dd" با اصلاح HijriAdjustment روز.</summary>
    Public Function Mdl_Date_Load(ByVal xDate As Date, ByVal HijriAdjustment As Integer) As String
        Dim Hijri As New HijriCalendar With {.HijriAdjustment = HijriAdjustment}
        Return Hijri.GetYear(xDate).ToString("0000") & "/" & Hijri.GetMonth(xDate).ToString("00") & "/" & Hijri.GetDayOfMonth(xDate).ToString("00")
    End Function

    ''' <summary>شمسی "yyyy/MM/dd" (و ساعت "HH:mm" اگر داده شود) به میلادی؛ متن نادرست Nothing (Date.MinValue) می دهد.</summary>
    Public Function Mdl_Date_To_Miladi(ByVal Shamsi As String, Optional ByVal Time As String = "") As Date
        Dim Y, M, D As Integer
        If Not Split_Date(Shamsi, Y, M, D) Then Return Nothing
        Dim H, Mi As Integer
        If Time <> Nothing AndAlso Time.Contains(":") Then
            Dim T() As String = Time.Trim.Split(":"c)
            H = CInt(Val(T(0))) : Mi = CInt(Val(T(1)))
        End If
        Return Pdate.ToDateTime(Y, M, D, H, Mi, 0, 0)
    End Function
    ''' <summary>چند روز به تاریخ شمسی اضافه (یا با عدد منفی کم) می کند.</summary>
    Public Function Mdl_Date_Add(ByVal Shamsi As String, ByVal Roz As Integer) As String
        Dim Miladi As Date = Mdl_Date_To_Miladi(Shamsi)
        If Miladi = Nothing Then Return ""
        Return Mdl_Date_Load(Miladi.AddDays(Roz))
    End Function
    ''' <summary>چند ماه به تاریخ شمسی اضافه می کند؛ روز بیش از طول ماه به روز آخر ماه می آید.</summary>
    Public Function Mdl_Date_Add_Mah(ByVal Shamsi As String, ByVal Mah As Integer) As String
        Dim Miladi As Date = Mdl_Date_To_Miladi(Shamsi)
        If Miladi = Nothing Then Return ""
        Return Mdl_Date_Load(Pdate.AddMonths(Miladi, Mah))
    End Function
    ''' <summary>نام ماه قمری (1 تا 12)، مانند برچسب ماه قمری تقویم.</summary>
    Public Function Mdl_Date_Mah(ByVal Mah As String) As String
        Dim M As Integer = CInt(Val(Mah))
        If M < 1 OrElse M > 12 Then Return ""
        Return Mah_Ghamari(M - 1)
    End Function
    ''' <summary>
    ''' تاریخ کامل برای نوار وضعیت: "شنبه 15 فروردین 1399". تاریخی با سال کمتر از 1700 خودش شمسی
    ''' است (CDate روی متن شمسی)، پس اجزایش همان روز و ماه و سال شمسی اند.
    ''' </summary>
    Public Function Mdl_Date_sale(ByVal xDate As Date, Optional ByVal Sep As String = "") As String
        If Sep = Nothing Then Sep = " "
        If xDate.Year < 1700 Then xDate = Pdate.ToDateTime(xDate.Year, xDate.Month, xDate.Day, 0, 0, 0, 0)
        Return Roz_Names(xDate.DayOfWeek) & Sep & Pdate.GetDayOfMonth(xDate) & Sep & Mah_Names(Pdate.GetMonth(xDate) - 1) & Sep & Pdate.GetYear(xDate)
    End Function

    Private Function Split_Date(ByVal Shamsi As String, ByRef Y As Integer, ByRef M As Integer, ByRef D As Integer) As Boolean
        If Shamsi = Nothing Then Return False
        Dim P() As String = Shamsi.Trim.Split("/"c, "-"c)
        If P.Length < 3 Then Return False
        Y = CInt(Val(P(0))) : M = CInt(Val(P(1))) : D = CInt(Val(P(2)))
        If Y < 100 Then Y += 1300
        Try
            Return M >= 1 AndAlso M <= 12 AndAlso D >= 1 AndAlso D <= Pdate.GetDaysInMonth(Y, M)
        Catch ex As ArgumentOutOfRangeException
            Return False
        End Try
    End Function
End Class
End Namespace
