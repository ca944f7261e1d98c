''' <summary>
''' فرم پنهان کمکی شروع برنامه: نمونه پیش فرض آن فرم فراخوان دستورات بانک در Mdls_Update و
''' MdlsBackUP است (پیامهای خطای بانک روی آن می آیند). هرگز نمایش داده نمی شود.
''' </summary>
Public Class frm_ST_Load
    Inherits RALVELIN.Tools.Form
    Public Sub New()
        Name = "frm_ST_Load"
        Text = "نرم افزار مدیریت تماسها"
        ShowInTaskbar = False
    End Sub
End Class
