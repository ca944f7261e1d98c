''' <summary>Check box of the forms: Enter moves to the next control when IS_NextFocus is set.</summary>
Public Class Checkbox
    Inherits System.Windows.Forms.CheckBox

    Public Property IS_NextFocus As Boolean

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        Enter_Key(Me, e, IS_NextFocus)
    End Sub
End Class
