''' <summary>
''' Displays a five-star rating. Assigning Stars swaps each of the five star images between a filled
''' and an empty picture. Resizing the control recomputes each star's width and position so the five
''' stars share the control's width evenly.
''' </summary>
Public Class Z_Star
#Region " Risk "
    ''' <summary>
    ''' Starts at 0, but the setter does not run for this initial value, so the star images stay as
    ''' the designer set them until Stars is first assigned.
    ''' </summary>
    Private _Stars As Integer = 0
    Public Property Stars() As Integer
        Get
            Return _Stars
        End Get
        Set(ByVal value As Integer)
            _Stars = value
            ' Values 0 to 4 fill that many stars from the left. Case Else catches every other
            ' value, including negatives, so Stars = -1 or Stars = 9 fills all five stars. The
            ' stored value is kept as given and is not clamped.
            Select Case _Stars
                Case 0
                    Me.Star_1.BackgroundImage = My.Resources.NoStar
                    Me.Star_2.BackgroundImage = My.Resources.NoStar
                    Me.Star_3.BackgroundImage = My.Resources.NoStar
                    Me.Star_4.BackgroundImage = My.Resources.NoStar
                    Me.Star_5.BackgroundImage = My.Resources.NoStar
                Case 1
                    Me.Star_1.BackgroundImage = My.Resources.news
                    Me.Star_2.BackgroundImage = My.Resources.NoStar
                    Me.Star_3.BackgroundImage = My.Resources.NoStar
                    Me.Star_4.BackgroundImage = My.Resources.NoStar
                    Me.Star_5.BackgroundImage = My.Resources.NoStar
                Case 2
                    Me.Star_1.BackgroundImage = My.Resources.news
                    Me.Star_2.BackgroundImage = My.Resources.news
                    Me.Star_3.BackgroundImage = My.Resources.NoStar
                    Me.Star_4.BackgroundImage = My.Resources.NoStar
                    Me.Star_5.BackgroundImage = My.Resources.NoStar
                Case 3
                    Me.Star_1.BackgroundImage = My.Resources.news
                    Me.Star_2.BackgroundImage = My.Resources.news
                    Me.Star_3.BackgroundImage = My.Resources.news
                    Me.Star_4.BackgroundImage = My.Resources.NoStar
                    Me.Star_5.BackgroundImage = My.Resources.NoStar
                Case 4
                    Me.Star_1.BackgroundImage = My.Resources.news
                    Me.Star_2.BackgroundImage = My.Resources.news
                    Me.Star_3.BackgroundImage = My.Resources.news
                    Me.Star_4.BackgroundImage = My.Resources.news
                    Me.Star_5.BackgroundImage = My.Resources.NoStar
                Case Else
                    Me.Star_1.BackgroundImage = My.Resources.news
                    Me.Star_2.BackgroundImage = My.Resources.news
                    Me.Star_3.BackgroundImage = My.Resources.news
                    Me.Star_4.BackgroundImage = My.Resources.news
                    Me.Star_5.BackgroundImage = My.Resources.news
            End Select
        End Set
    End Property

    Private Sub Z_Star_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Reserves 30 pixels for margins and splits the rest among five stars. For a width of 130,
        ' (130 - 30) / 5 = 20, and CInt rounds any fraction.
        Dim Width_Star As Integer = CInt((Me.Width - 30) / 5)
        Dim Margin_Star As Integer = 3
        Me.Star_1.Width = Width_Star
        Me.Star_1.Left = Margin_Star
        Me.Star_2.Width = Width_Star
        ' Each gap between stars is twice the left margin. At width 130 the stars span 3–23,
        ' 29–49, 55–75, 81–101 and 107–127, which leaves a 3-pixel right margin.
        Me.Star_2.Left = Me.Star_1.Right + Margin_Star * 2
        Me.Star_3.Width = Width_Star
        Me.Star_3.Left = Me.Star_2.Right + Margin_Star * 2
        Me.Star_4.Width = Width_Star
        Me.Star_4.Left = Me.Star_3.Right + Margin_Star * 2
        Me.Star_5.Width = Width_Star
        Me.Star_5.Left = Me.Star_4.Right + Margin_Star * 2

    End Sub
#End Region


End Class
