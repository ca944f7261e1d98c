Namespace RALVELIN.[Public]
''' <summary>
''' نمایش و بستن فرم با حرکت: Slide فرم را از سوی Direction به جایش می برد و هنگام بستن به همان
''' سو بیرون می برد؛ Blend شفافیت را تغییر می دهد.
''' </summary>
Public Class FormAnimator
    Public Enum AnimationMethod
        Roll = 0
        Centre = 1
        Slide = 2
        Blend = 3
    End Enum
    <Flags> Public Enum AnimationDirection
        Right = 1
        Left = 2
        Down = 4
        Up = 8
    End Enum
    Public Method As AnimationMethod
    Public Direction As AnimationDirection
    Public Duration As Integer
    Private WithEvents Frm As Form
    Private WithEvents Tim As New Timer With {.Interval = 15}
    Private Start_Time As Date, Target As Point, Is_Closing As Boolean, Closed As Boolean

    Public Sub New(ByVal Form As Form, ByVal Method As AnimationMethod, ByVal Direction As AnimationDirection, ByVal Duration As Integer)
        Frm = Form : Me.Method = Method : Me.Direction = Direction : Me.Duration = Math.Max(1, Duration)
    End Sub
    Private Function Offset() As Size
        Dim Dx As Integer = If((Direction And AnimationDirection.Right) <> 0, -Frm.Width, If((Direction And AnimationDirection.Left) <> 0, Frm.Width, 0))
        Dim Dy As Integer = If((Direction And AnimationDirection.Down) <> 0, -Frm.Height, If((Direction And AnimationDirection.Up) <> 0, Frm.Height, 0))
        Return New Size(Dx, Dy)
    End Function
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Frm.Load
        Target = Frm.Location : Is_Closing = False
        If Method = AnimationMethod.Blend Then Frm.Opacity = 0 Else Frm.Location = Target + Offset()
        Start_Time = Now : Tim.Start()
    End Sub
    Private Sub Frm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Frm.FormClosing
        If Closed OrElse e.Cancel Then Exit Sub
        e.Cancel = True : Is_Closing = True : Target = Frm.Location
        Start_Time = Now : Tim.Start()
    End Sub
    Private Sub Tim_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tim.Tick
        Dim K As Double = Math.Min(1, (Now - Start_Time).TotalMilliseconds / Duration)
        Dim F As Double = If(Is_Closing, K, 1 - K)
        If Method = AnimationMethod.Blend Then
            Frm.Opacity = 1 - F
        Else
            Dim O As Size = Offset()
            Frm.Location = New Point(Target.X + CInt(O.Width * F), Target.Y + CInt(O.Height * F))
        End If
        If K < 1 Then Exit Sub
        Tim.Stop()
        If Is_Closing Then Closed = True : Frm.Close()
    End Sub
End Class
End Namespace
