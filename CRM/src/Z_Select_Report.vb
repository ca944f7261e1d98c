Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' چند قلم از یک فهرست پایه (SUB_Child) برای فیلتر گزارش: Noe_Form شماره فهرست است.
''' </summary>
Public Class Z_Select_Report
    Inherits RALVELIN.Tools.Z_Select_Report
    Private xNoe_Form As Noe_Child
    Private xSQL_Filter As String

    Public Property Noe_Form As Noe_Child
        Get
            Return xNoe_Form
        End Get
        Set(ByVal value As Noe_Child)
            xNoe_Form = value
            Dim T As New RALVELIN.Tools.Z_Sub_Select.Table_Noe
            T.Set_New(CInt(value), Nothing, Nothing, "SUB_Child", "ID_SC", "Name_SC", False)
            MyBase.SQL_Filter = " AND Noe_SC = " & CInt(value) & " " & xSQL_Filter
            Table_ = T
        End Set
    End Property
    ''' <summary>شرط افزوده (با AND) پس از شماره فهرست.</summary>
    Public Shadows Property SQL_Filter As String
        Get
            Return xSQL_Filter
        End Get
        Set(ByVal value As String)
            xSQL_Filter = value
            MyBase.SQL_Filter = " AND Noe_SC = " & CInt(xNoe_Form) & " " & value
        End Set
    End Property
End Class
