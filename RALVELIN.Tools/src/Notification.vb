''' <summary>
''' Pop-up that slides into the lower right of the primary screen, stacks above earlier ones and
''' closes when its timer fires.
''' </summary>
Public Class Notification
    Private Declare Function GetForeground Lib "user32" Alias "GetForegroundWindow" () As IntPtr
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean

    ''' <summary>
    ''' Shared by all notifications and kept in order of appearance, so the oldest is first and sits
    ''' highest on screen.
    ''' </summary>
    Private Shared notifications As New List(Of Notification)

    Private IsFullyShown As Boolean = False
    ''' <summary>
    ''' Nothing when built with the parameterless constructor, hence the check in
    ''' Notification_Shown.
    ''' </summary>
    Private anim As FormAnimator
    Private PreviousFormHandle As IntPtr

    'Constructs an already animated form.
    Public Sub New(ByVal lifeTime As Integer, ByVal message As String)
        'Sets up basic form properties. 
        InitializeComponent()

        'Sets up the lifetime of the form which is represented
        'by a timer.
        lifeTimer.Interval = lifeTime

        'Sets up the notification message.
        Me.messageLabel.Text = message

        'Creates the animation.
        anim = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Up, 500)
    End Sub

    'Constructs a form without animation.
    Public Sub New()
        'Sets up basic form properties. 
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shadows Form.Show instead of overriding it, so the window is recorded only when called
    ''' through a Notification reference. It is read before MyBase.Show brings this form forward.
    ''' </summary>
    Public Overloads Sub Show()
        'Save the reference to the previous form
        Me.PreviousFormHandle = GetForeground()
        'Call the base method
        MyBase.Show()
    End Sub

    'Displays the form with it's animation and properties.
    Private Sub Notification_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Sets the location of the form.
        'NOTE: These are global properties that do not need to be modified
        'or overriden in descendants of this form (since they are NOT animation properties).
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 5, Screen.PrimaryScreen.WorkingArea.Height - Me.Height - 5)

        'Shift all notifications up.
        Dim i As Notification : For Each i In notifications
            ' Each older notification moves up by this one's height plus a 5 px gap, which is 128
            ' px at the designer height of 123.
            i.Top -= Me.Height + 5

        Next

        'Adds the notification to the list of notifications.
        notifications.Add(Me)

        'Starts the lifetime timer.
        lifeTimer.Start()
    End Sub

    Private Sub Notification_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        'Keep focus on the previous form
        If Not IsFullyShown Then
            ' Until Shown fires, every activation hands the foreground back to the window recorded
            ' in Show.
            SetForegroundWindow(Me.PreviousFormHandle)
        End If
    End Sub

    'Once the animation has finished showing the form, this event method is fired.
    'EXTREMLY IMPORTANT: Setups for code relying on the fully animated form must
    'be written here instead of Notification_Load, Notification_Shown, ... etc.
    Private Sub Notification_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Remember that we are fully shown already
        IsFullyShown = True
        'Configures the form for closing.
        If Me.anim IsNot Nothing Then
            Me.anim.Direction = FormAnimator.AnimationDirection.Down
        End If
    End Sub

    'Removes the notification from the notifications list and pushes the top
    'ones down, if necessary.
    Private Sub Notification_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        'Readjust all notifications that are displaying above
        'this form.
        Dim i As Notification : For Each i In notifications
            'Break when we reach to the same form (itself)
            If i Is Me Then Exit For

            ' Only entries before this one are older and sit above it, so they drop by the space
            ' this form frees.
            i.Top += Me.Height + 5
        Next

        'Removes from list.
        notifications.Remove(Me)
    End Sub

    'Once the timer has reached it's interval, the form closes.
    Private Sub lifeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles lifeTimer.Tick
        ' Closing raises FormClosed, which restacks the notifications above this one.
        Me.Close()
    End Sub

End Class
