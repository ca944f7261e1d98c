''' <summary>
''' Picker of the asset program's base lists, chosen by Noe_Form: units and cost centres (SUB_Child
''' rows of kind 100 and 102, by ID_SC) and asset statuses (AT_Vaziat).
''' </summary>
Public Class Z_Select
    Inherits RALVELIN.Tools.Z_Select

    Public Enum Noe_RENMENO
        AT_Vahed = 100
        AT_Vaziat = 101
        AT_Hazine = 102
    End Enum
    Private xNoe_Form As Noe_RENMENO
    Private xSQL_Filter As String

    Public Property Noe_Form As Noe_RENMENO
        Get
            Return xNoe_Form
        End Get
        Set(ByVal value As Noe_RENMENO)
            xNoe_Form = value
            If value = Noe_RENMENO.AT_Vaziat Then
                Name_Table = "AT_Vaziat"
                SQL_Select = "Code_AT_Vaziat as [كد], Name_AT_Vaziat as [عنوان]"
            Else
                Name_Table = "SUB_Child"
                SQL_Select = "ID_SC as [كد], Name_SC as [عنوان]"
            End If
            SQL_Filter = xSQL_Filter
        End Set
    End Property

    ''' <summary>Extra condition, starting with AND, on top of the list's kind.</summary>
    Public Shadows Property SQL_Filter As String
        Get
            Return xSQL_Filter
        End Get
        Set(ByVal value As String)
            xSQL_Filter = value
            If xNoe_Form = Noe_RENMENO.AT_Vahed OrElse xNoe_Form = Noe_RENMENO.AT_Hazine Then
                MyBase.SQL_Filter = "AND Noe_SC = " & CInt(xNoe_Form) & " " & value
            Else
                MyBase.SQL_Filter = value
            End If
        End Set
    End Property
End Class
