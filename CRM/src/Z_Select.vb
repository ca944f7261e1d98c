Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' انتخاب از فهرستهای پایه (SUB_Child): Noe_Form شماره فهرست است و ستونها و شرط جدول را می گذارد.
''' </summary>
Public Class Z_Select
    Inherits RALVELIN.Tools.Z_Select

    ''' <summary>فهرستهای فرمهای قدیمی تر که شماره فهرست پایه ندارند.</summary>
    Public Enum Noe_RENMENO
        U_Vahed = 210
    End Enum

    Private xNoe_Form As Noe_Child
    Public Property Noe_Form As Noe_Child
        Get
            Return xNoe_Form
        End Get
        Set(ByVal value As Noe_Child)
            xNoe_Form = value
            ' The list number goes into the table itself, so the form's own SQL_Filter stays free.
            Name_Table = "(Select ID_SC, Name_SC From SUB_Child Where Noe_SC = " & CInt(value) & ") AS SC"
            SQL_Select = "ID_SC as [كد], Name_SC as [عنوان]"
        End Set
    End Property
End Class
