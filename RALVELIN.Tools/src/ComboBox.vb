''' <summary>
''' Drop-down list of the forms. Value is the chosen item's index (as the record stores it);
''' Check_Validate refuses an empty choice. Enter moves to the next control when IS_NextFocus is
''' set, and then raises Z_Keylost.
''' </summary>
Public Class ComboBox
    Inherits System.Windows.Forms.ComboBox

    Public Event Z_Keylost(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    Public Property IS_NextFocus As Boolean

    ''' <summary>
    ''' The chosen index, -1 for none. Setting a number out of the list's range, Nothing or DBNull
    ''' leaves no item chosen.
    ''' </summary>
    Public Property Value As Object
        Get
            Return Me.SelectedIndex
        End Get
        Set(ByVal value As Object)
            Dim I As Integer = -1
            If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso IsNumeric(value) Then I = CInt(value)
            If I < -1 OrElse I >= Me.Items.Count Then I = -1
            Me.SelectedIndex = I
        End Set
    End Property

    ''' <summary>False, with the "empty field" message, when nothing is chosen or typed.</summary>
    Public Function Check_Validate(Optional ByVal Caption As String = Nothing) As Boolean
        If Me.SelectedIndex >= 0 OrElse Me.Text.Trim <> "" Then Return True
        Return Empty_Field(Me, Caption)
    End Function

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_Keylost(Me, e)
    End Sub
End Class
