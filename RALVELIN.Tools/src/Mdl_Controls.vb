''' <summary>
''' What the Tools input controls share: Enter moving on to the next control, digits typed in
''' Persian or Arabic read as Latin ones, and the message for an empty required field.
''' </summary>
Friend Module Mdl_Controls

    ''' <summary>
    ''' Enter (ChrW(13)) leaves the control: with IS_NextFocus the focus moves to the next control in
    ''' tab order first, so a Z_KeyLost handler that moves the focus itself has the last word.
    ''' Returns True for Enter.
    ''' </summary>
    Public Function Enter_Key(ByVal Sender As Control, ByVal e As KeyPressEventArgs, ByVal IS_NextFocus As Boolean) As Boolean
        If e.KeyChar <> ChrW(Keys.Return) Then Return False
        If IS_NextFocus Then
            e.Handled = True
            Dim xForm As System.Windows.Forms.Form = Sender.FindForm
            If xForm IsNot Nothing Then xForm.SelectNextControl(Sender, True, True, True, True)
        End If
        Return True
    End Function

    ''' <summary>Persian (۰..۹) and Arabic (٠..٩) digits become 0..9; other characters stay.</summary>
    Public Function Latin_Digit(ByVal C As Char) As Char
        If C >= ChrW(&H6F0) AndAlso C <= ChrW(&H6F9) Then Return ChrW(AscW(C) - &H6F0 + 48)
        If C >= ChrW(&H660) AndAlso C <= ChrW(&H669) Then Return ChrW(AscW(C) - &H660 + 48)
        Return C
    End Function

    ''' <summary>Persian and Arabic digits in a text become 0..9.</summary>
    Public Function Latin_Digits(ByVal Matn As String) As String
        If Matn = Nothing Then Return ""
        Dim C() As Char = Matn.ToCharArray
        For i As Integer = 0 To C.Length - 1
            C(i) = Latin_Digit(C(i))
        Next
        Return New String(C)
    End Function

    ''' <summary>
    ''' The "field is empty" message through the program's RALVELIN_Error, which puts the focus back
    ''' on the control. Always False, for Check_Validate to return.
    ''' </summary>
    Public Function Empty_Field(ByVal Sender As Control, ByVal Caption As String) As Boolean
        If Caption <> Nothing Then Caption = Caption.Replace(":", "").Trim
        Mdl_Public.E_Error.EmptyError(Sender, Caption, "")
        Return False
    End Function

    ''' <summary>Runs a query through E_Data and gives its table; Nothing when the query fails.</summary>
    Public Function Open_Table(ByVal Sender As Control, ByVal SQL As String, ByVal Params As RALVELIN.Data.Databank.RALVELIN_ParametrCollection) As DataTable
        Dim Dt As New DataTable
        If Not Mdl_Public.E_Data.Open_Data(Sender.FindForm, Dt, SQL, Params.Params, True) Then Return Nothing
        Return Dt
    End Function
End Module
