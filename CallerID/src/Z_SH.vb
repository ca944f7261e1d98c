Public Class Z_SH
    Inherits RALVELIN.Tools.Z_SH
    Private xNoe_Form As Noe_RENMENO
    ''' <summary>
    ''' xCode is ByRef, so the value assigned here is handed back to the code that raised Z_Click.
    ''' </summary>
    Private Sub Z_Click_RENMENO(ByVal Sender As RALVELIN.Tools.Z_SH, ByRef xCode As Long) Handles MyBase.Z_Click
        xCode = MDL_Form_RENMENO(Sender.FindForm, Noe_Form, True, False, Sender.SQL)
    End Sub
    Public Enum Noe_RENMENO
        User_Setting = 1
        ST_Taghvim = 2
        CI_Line = 5
        CI_Contact = 6
    End Enum
    ''' <summary>
    ''' Noe_Form is passed as-is to MDL_Form_RENMENO. When unset it is 0, which matches no Noe_RENMENO
    ''' member.
    ''' </summary>
    Public Property Noe_Form() As Noe_RENMENO
        Get
            Return xNoe_Form
        End Get
        Set(ByVal Value As Noe_RENMENO)
            xNoe_Form = Value
        End Set
    End Property
End Class
