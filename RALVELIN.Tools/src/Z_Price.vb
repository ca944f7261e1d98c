''' <summary>
''' Amount box: takes digits and shows the amount with thousands separators ("1,250,000").
''' z_Price (and Value) is the amount as a number, z_Horof the amount in Persian words. While the
''' box has the focus the separators stay only with IS_Focus_Format; they come back when it is left.
''' Z_Change follows every change of the amount, Z_KeyPress every typed key once the amount took it,
''' Z_KeyLost the Enter that leaves the box (IS_NextFocus).
''' </summary>
Public Class Z_Price
    Inherits System.Windows.Forms.TextBox

    Private xUpdating As Boolean
    Private xKey As KeyPressEventArgs

    Public Event Z_Change(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    Public Property IS_NextFocus As Boolean
    Public Property IS_Focus_Format As Boolean

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextAlign = HorizontalAlignment.Center
    End Sub

    Public Property z_RedOnly As Boolean
        Get
            Return Me.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            Me.ReadOnly = value
        End Set
    End Property

    ''' <summary>The amount; 0 for an empty box.</summary>
    Public Property z_Price As Double
        Get
            Return Val(Latin_Digits(Me.Text).Replace(",", ""))
        End Get
        Set(ByVal value As Double)
            Me.Text = Price_Format(value)
        End Set
    End Property

    Public Property Value As Double
        Get
            Return z_Price
        End Get
        Set(ByVal value As Double)
            z_Price = value
        End Set
    End Property

    ''' <summary>"1250000.5" as "1,250,000.5"; an empty text stays empty.</summary>
    Friend Shared Function Price_Format(ByVal Price As Double) As String
        Return Price.ToString("#,##0.##", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The amount in Persian words, in rials unless Noe says tomans.</summary>
    Public Function z_Horof(Optional ByVal Noe As RALVELIN.Public.Adad_To_Harf.Exchange = RALVELIN.Public.Adad_To_Harf.Exchange.Rial) As String
        Return Mdl_Public.RALVELIN_Adad.Horof(CDec(z_Price), Noe)
    End Function

    ''' <summary>
    ''' False, with the "empty field" message, for an empty box, and with IS_Zero also for an
    ''' amount of 0.
    ''' </summary>
    Public Function Check_Validate(Optional ByVal Caption As String = Nothing, Optional ByVal IS_Zero As Boolean = False) As Boolean
        If Me.Text.Trim <> "" AndAlso Not (IS_Zero AndAlso z_Price = 0) Then Return True
        Return Empty_Field(Me, Caption)
    End Function

    Private Sub Show_Format(ByVal With_Separator As Boolean)
        If Me.Text.Trim = "" Then Return
        Dim Matn As String = If(With_Separator, Price_Format(z_Price), z_Price.ToString(Globalization.CultureInfo.InvariantCulture))
        If Matn = Me.Text Then Return
        xUpdating = True
        Me.Text = Matn
        Me.SelectionStart = Me.TextLength
        xUpdating = False
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        If xUpdating Then Return
        Show_Format(IS_Focus_Format OrElse Not Me.Focused)
        MyBase.OnTextChanged(e)
        RaiseEvent Z_Change(Me, e)
        If xKey IsNot Nothing Then
            Dim K As KeyPressEventArgs = xKey
            xKey = Nothing
            RaiseEvent Z_KeyPress(Me, K)
        End If
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Dim C As Char = Latin_Digit(e.KeyChar)
            If Not Char.IsDigit(C) Then e.Handled = True Else e.KeyChar = C
        End If
        MyBase.OnKeyPress(e)
        If Not e.Handled AndAlso e.KeyChar <> ChrW(Keys.Return) Then xKey = e
        If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        If Not IS_Focus_Format Then Show_Format(False)
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        xKey = Nothing
        Show_Format(True)
        MyBase.OnLeave(e)
    End Sub
End Class
