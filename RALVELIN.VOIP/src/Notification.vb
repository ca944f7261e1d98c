''' <summary>
''' Shows a caller's contact details in a small popup at the bottom-right of the primary screen's
''' working area, and closes it after one minute or when PictureBox1 is clicked. Open popups share a
''' static list that stacks them: each new one lifts the ones already open, and a closing one lets
''' the older ones drop back. Show records the foreground window first, so Activated can hand focus
''' back to it until Shown sets IsLoad. Clicks on cmdProfile and on the contact picture raise events
''' that carry the phone number, the unique id or the contact.
''' </summary>
Public Class Notification
    Public Event Call_Save(ByVal Sender As System.Object, ByVal Tel_Number As String, ByVal UniqueId As String)
    Public Event Pic_Click(ByVal Sender As System.Object, ByVal MyContact As Z_Contact)
    ''' <summary>
    ''' Shared by all instances and ordered oldest first; Load appends and FormClosed removes, and
    ''' an entry's position decides which popups move.
    ''' </summary>
    Private Shared List As New System.Collections.Generic.List(Of Notification)
    ''' <summary>
    ''' Stays False until Shown; while False, Activated returns focus to LastHandle so the popup
    ''' doesn't take focus from the user's window.
    ''' </summary>
    Dim IsLoad As Boolean = False
    Private Anim As RALVELIN.Public.FormAnimator
    Private LastHandle As IntPtr
#Region "Focus comd"
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal p0 As IntPtr) As Boolean
#End Region
    Private MyContactInfo As Z_Contact
    Private UniqueId_STR As String
    Sub New(ByVal MyContact As Z_Contact, ByVal UniqueId As String)
        MyBase.New()
        Me.UniqueId_STR = UniqueId
        MyContactInfo = MyContact
        InitializeComponent()
        ' 60000 ms, so lifeTimer closes the popup one minute after Load starts it.
        lifeTimer.Interval = 60000
        Me.Opacity = 0.8
        Z_Star1.Stars = MyContact.Stars
        Me.lblCode.Text = MyContact.Code_CRM
        Me.lbl_Tel.Text = MyContact.TelNumber
        Me.lbl_Name.Text = MyContact.Name_Onvan
        Me.lbl_Tavalod.Text = MyContact.Date_Tavalod
        Me.lbl_Desc.Text = MyContact.Desc
        Me.lbl_Soft.Text = MyContact.Name_Soft
        Me.lbl_Price.Text = MyContact.Price_Mande
        ' A balance of 0 leaves the label empty instead of showing zero.
        If Me.lbl_Price.Text = 0 Then Me.lbl_Price.Text = Nothing
        If MyContact.Picture Is Nothing Then
            Pic_My.Image = Global.Resources.ButtonImages.NoPic()
        Else
            Pic_My.Image = MyContact.Picture
        End If
        lbl_Soft.ForeColor = MyContact.Color_Soft
        ' The opening slide runs upward; Shown then switches Direction to Down.
        Anim = New RALVELIN.Public.FormAnimator(Me, RALVELIN.Public.FormAnimator.AnimationMethod.Slide, RALVELIN.Public.FormAnimator.AnimationDirection.Up, 500)
    End Sub
    ''' <summary>
    ''' Hides Form.Show by signature, so a call through a Form-typed reference skips the foreground
    ''' capture.
    ''' </summary>
    Public Overloads Sub Show()
        Try
            ' user32 is only on Windows; elsewhere the focus is simply not handed back.
            LastHandle = GetForegroundWindow()
        Catch ex As Exception
        End Try
        MyBase.Show()
    End Sub
    Private Sub frmNotification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With a 1920 px wide working area and a 300 px form, Left becomes 1920 - 300 - 5 = 1615.
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 5, Screen.PrimaryScreen.WorkingArea.Height - Me.Height - 5)
        For Each w As Notification In List
            ' With a 120 px form, each popup already open rises 125 px.
            w.Top -= Me.Height + 5
        Next
        List.Add(Me)
        lifeTimer.Start()
    End Sub
    Private Sub lifeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lifeTimer.Tick
        Me.Close()
    End Sub
    Private Sub frmNotification_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            If IsLoad = False Then SetForegroundWindow(LastHandle)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frmNotification_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        IsLoad = True
        Anim.Direction = RALVELIN.Public.FormAnimator.AnimationDirection.Down
    End Sub
    Private Sub Call_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        For Each w As Notification In List
            ' Only popups ahead of this one in the list are older ones that were lifted when it
            ' opened, so they drop back by the same amount and newer ones stay put.
            If w Is Me Then Exit For
            w.Top += Me.Height + 5
        Next
        List.Remove(Me)
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.Width = 30
        PictureBox1.Height = 30
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Width = 28
        PictureBox1.Height = 28
    End Sub

#Region "Other Events"
    Private Sub cmdProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile.Click
        ' Gives the owner the phone number from the contact and the unique id passed to the
        ' constructor.
        RaiseEvent Call_Save(Me, MyContactInfo.TelNumber, Me.UniqueId_STR)
    End Sub

    Private Sub Pic_My_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_My.Click
        RaiseEvent Pic_Click(Me, MyContactInfo)
    End Sub

#End Region

End Class
