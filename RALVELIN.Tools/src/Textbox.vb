''' <summary>
''' Text box of the forms. IS_Number sets what may be typed: any text, digits, digits kept as text
''' (telephone, code) or a number with a decimal point. Enter moves to the next control when
''' IS_NextFocus is set, and then raises Z_KeyLost. IS_Validate makes the field required for
''' Check_Validate.
''' </summary>
Public Class Textbox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' What the box takes. The designers use many names for the same four kinds: text (0), whole
    ''' number (1), digits kept as typed (2; telephone, code, left to right) and a number with a
    ''' decimal point (5).
    ''' </summary>
    Public Enum Noe_Text
        IS_Text = 0 : Text = 0 : All = 0 : Matn = 0 : ALL_Text = 0 : None_Number = 0 : Text_Farsi = 0
        Empty = 0 : T_Text = 0 : Normal = 0 : Character = 0 : Txt = 0 : [String] = 0 : None = 0
        My_Empty = 0 : Yes = 0 : No_Validate = 0 : String1 = 0 : Str = 0 : English = 0 : SngLbl = 0
        Matin = 0 : [Nothing] = 0 : N_Text = 0 : Same = 0 : Farsi = 0 : Z_Text = 0 : Enable_Text = 0
        IS_Number = 1 : Number = 1 : Numeric = 1 : Int = 1 : Num = 1 : Number_replace = 1 : Number2 = 1
        Adad = 1 : Number3 = 1 : Intger = 1 : Kamel = 1 : Z_Number = 1 : Enable_Number = 1
        NT_Number = 1 : Number_ = 1 : Numeric_5 = 1 : Only_Int = 1 : [Integer] = 1 : Int_Number = 1
        Zero_To_None = 1
        LTR = 2 : Tel = 2 : Code = 2 : Eng_Int = 2 : Phone = 2
        IS_Number_Ashar = 5 : [Double] = 5 : IS_double = 5 : Decimal1 = 5
    End Enum

    Private xIS_Number As Noe_Text = Noe_Text.IS_Text

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    Public Property IS_NextFocus As Boolean
    Public Property IS_Validate As Boolean
    ''' <summary>Clear leaves the text of a box with IS_No_Clear (settings and texts the program keeps).</summary>
    Public Property IS_No_Clear As Boolean

    Public Property IS_Number As Noe_Text
        Get
            Return xIS_Number
        End Get
        Set(ByVal value As Noe_Text)
            xIS_Number = value
            ' Digits kept as text read left to right, as telephone numbers do.
            If value = Noe_Text.LTR Then Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        End Set
    End Property

    ''' <summary>
    ''' The box's value: the number for whole and decimal numbers (0 when empty), the text
    ''' otherwise. Setting it shows the value as text; Nothing and DBNull give an empty box.
    ''' </summary>
    Public Property Value As Object
        Get
            Select Case xIS_Number
                Case Noe_Text.IS_Number : Return Z_Val
                Case Noe_Text.IS_Number_Ashar : Return Z_Val_Ashar
                Case Else : Return Me.Text
            End Select
        End Get
        Set(ByVal value As Object)
            If value Is Nothing OrElse IsDBNull(value) Then
                Me.Text = ""
            Else
                Me.Text = CStr(value)
            End If
        End Set
    End Property

    ''' <summary>The text read as a number (Val), 0 when it holds none.</summary>
    Public ReadOnly Property Z_Val As Double
        Get
            Return Val(Latin_Digits(Me.Text))
        End Get
    End Property

    ''' <summary>The text read as a decimal number.</summary>
    Public ReadOnly Property Z_Val_Ashar As Decimal
        Get
            Return CDec(Val(Latin_Digits(Me.Text)))
        End Get
    End Property

    ''' <summary>
    ''' False, with the "empty field" message and the focus back here, when the box is required
    ''' (IS_Validate) and holds nothing but spaces. Caption names the field in the message.
    ''' </summary>
    Public Function Check_Validate(Optional ByVal Caption As String = Nothing) As Boolean
        If Not IS_Validate Then Return True
        If Me.Text.Trim <> "" Then Return True
        Return Empty_Field(Me, Caption)
    End Function

    Public Shadows Sub Clear()
        If IS_No_Clear Then Return
        MyBase.Clear()
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Dim C As Char = Latin_Digit(e.KeyChar)
            Select Case xIS_Number
                Case Noe_Text.IS_Number, Noe_Text.LTR
                    If Not Char.IsDigit(C) Then e.Handled = True
                Case Noe_Text.IS_Number_Ashar
                    ' One decimal point at most.
                    If Not (Char.IsDigit(C) OrElse (C = "."c AndAlso Not Me.Text.Contains("."))) Then e.Handled = True
            End Select
            If Not e.Handled AndAlso C <> e.KeyChar Then e.KeyChar = C
        End If
        MyBase.OnKeyPress(e)
        If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
    End Sub
End Class
