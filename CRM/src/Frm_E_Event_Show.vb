''' <summary>
''' A pop-up form that shows one event notification, slides up into the lower right corner of the
''' screen, and lets the user open the related record, mark it, forward it or close it. One
''' constructor only displays the caption, text and date it is given. The other takes an event key
''' and calls L_Data, which derives Code_Asl and Noe_Event from the event row, fills the labels by
''' event type and updates the row's status. cmdContact_Click later relies on those fields, or on
''' Noe_Event_GH for ET_Paraf events, to pick the screen it opens. Timer1 drives the slide, and
''' dragging lblCaption moves the window.
''' </summary>
Public Class frm_E_Event_Show
    ''' <summary>
    ''' Key of the related record, built in L_Data and passed on by cmdContact_Click; stays 0 when
    ''' the caption-only constructor is used.
    ''' </summary>
    Private Code_Asl As Long
    ''' <summary>
    ''' Key of the event row; set only by the second constructor, so cmdErja and cmdBGN get 0 after
    ''' the first one.
    ''' </summary>
    Private TableCode As Long

    Dim Noe_Event As Event_Class.Event_Type
    Private Time_Event_G

    Private xCls_Object As New Cls_C_Event

    ''' <summary>
    ''' Filled only for ET_Paraf events in L_Data; cmdContact_Click reads the type and
    ''' cmdParafs_Click opens the code.
    ''' </summary>
    Dim Code_Event_GH As Long
    Dim Noe_Event_GH As Event_Class.Event_Type

    ''' <summary>
    ''' Shows the given values without any data lookup, so Noe_Event keeps its default value.
    ''' </summary>
    Sub New(ByVal Caption As String, ByVal xCode As Long, ByVal xText As String, ByVal xDate As String, ByVal xFori As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Top = Screen.PrimaryScreen.WorkingArea.Height
        ' Top at the working-area height puts the form just below the visible area, right-aligned;
        ' the Load handler's timer then slides it up.
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width

        lblTitr.Text = Caption
        lblCaption.Text = lblTitr.Text

        lbldate.Text = xDate
        lblSubject.Text = xText
        lblCode.Text = xCode

        ' A zero code has no related record, so the buttons that act on one are disabled or
        ' hidden.
        If xCode = 0 Then
            cmdContact.Enabled = False
            cmdBGN.Visible = False
            cmdErja.Visible = False
            cmdParafs.Visible = False
        End If

        Me.Show(MdiMainForm)
    End Sub
    Sub New(ByVal TableCode As Long, Optional ByVal IS_Sub_Paraf As Boolean = False, Optional ByVal xTop As Integer = 0, Optional ByVal xLeft As Integer = 0)

        ' This call is required by the designer.
        Me.TableCode = TableCode
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If IS_Sub_Paraf Then
            Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            cmdBGN.Visible = False
            cmdErja.Visible = False
            cmdParafs.Visible = False
        Else
            ' The Integer sum is converted to Boolean, so any nonzero sum uses the given position;
            ' xTop 100 with xLeft -100 sums to 0 and falls back to the corner.
            If (xTop + xLeft) Then
                Me.Top = xTop
                Me.Left = xLeft
            Else
                Me.Top = Screen.PrimaryScreen.WorkingArea.Height
                Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            End If

        End If

        ' Runs before Show so the labels are filled and Code_Asl is set before the form appears.
        L_Data()
        Me.Show(MdiMainForm)
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PictureBox1.Image = My.Resources._3
        Me.Dispose()
    End Sub
    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.Image = My.Resources._2
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources._1
    End Sub

    ''' <summary>
    ''' Each tick raises the form by 10 pixels before testing, so even a form already in place moves
    ''' up once. With a working height of 1040 and a form height of 200, it stops at Top 840 after
    ''' 20 moves, counting the direct call from Load.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Top = Me.Top - 10
        If Me.Top <= Screen.PrimaryScreen.WorkingArea.Height - Me.Height Then Timer1.Enabled = False
    End Sub

    Dim xBool As Boolean
    Dim xX
    Dim xY
    ''' <summary>
    ''' Stores the press point inside the label; the move handler measures drag distance from it.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCaption.MouseDown
        xBool = True
        xX = e.X
        xY = e.Y
    End Sub

    ''' <summary>
    ''' Because the label moves with the form, e.X returns to about xX after each step, so the form
    ''' follows the cursor without drifting.
    ''' </summary>
    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCaption.MouseMove
        If xBool And e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - xX
            Me.Top = Me.Top + e.Y - xY
        End If
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCaption.MouseUp
        xBool = False
    End Sub


    Private Sub frm_Event_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Interval = 15
        ' The direct call moves the form once before the first 15 ms tick.
        Timer1_Tick(Timer1, e)
        Timer1.Enabled = True
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub
    Private Sub cmdErja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdErja.Click
        Dim xERja As Boolean
        ' The form closes itself only if xERja is True once the frm_E_Event_Paraf constructor
        ' returns.
        Dim xFrm_Paraf As New frm_E_Event_Paraf(Me, TableCode, xERja)

        If xERja Then Me.Dispose()
    End Sub
    Private Sub cmdContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContact.Click
        Dim Noe As Event_Class.Event_Type

        ' For an ET_Paraf event, the type of the event found in L_Data decides which screen opens,
        ' while Code_Asl is still the key used.
        If Noe_Event = Event_Class.Event_Type.ET_Paraf Then
            Noe = Noe_Event_GH
        Else
            Noe = Noe_Event
        End If

        ' Any other type, such as ET_SMS_Send, does nothing.
        Select Case Noe
            Case Event_Class.Event_Type.ET_AN_Recive, Event_Class.Event_Type.ET_AN_Recive_Copy
                ' Incoming letters have one screen, frm_AN_Recive (as the menu opens them).
                Call MDL_Form_Load(MdiMainForm, New frm_AN_Recive(Code_Asl, False), True, True, Nothing)

            Case Event_Class.Event_Type.ET_AN_Send, Event_Class.Event_Type.ET_AN_Send_Copy
                Call MDL_Form_Load(MdiMainForm, New frm_C_Andicator_Send(Code_Asl, False), True, True, Nothing)

            Case Event_Class.Event_Type.ET_SMS_Recive
                Dim xCode_SMS As Long = 0
                Dim xMatn_Rcv_SMS As String = Nothing
                Dim xMobile_SMS As String = Nothing

                ' Reads the SMS code and received text for the ID_RCV row; these two values feed
                ' the save call below.
                xMobile_SMS = E_Data.Find_Dual_Data(Me, "Select Matn_Rcv,Code_SMS,Mobile From SMS_Recive Where ID_RCV = " & Code_Asl, xCode_SMS, xMatn_Rcv_SMS, Nothing, Nothing, Nothing)

                Call MDL_SMS_Send_Save(Me, 0, Z_MVC.MVC_Classes.Table_Type.SMS_Recive, xCode_SMS, xMatn_Rcv_SMS, False, False)

            Case Event_Class.Event_Type.ET_Email_Recive
                MdiMainForm.Z_Email1.Email_Recive_Show(Me, Code_Asl)

            ' These types have no screen of their own, so Main_Event_Click gets the type and
            ' Code_Asl.
            Case Event_Class.Event_Type.ET_Note, Event_Class.Event_Type.ET_Paraf, Event_Class.Event_Type.ET_Tamas_Erja, Event_Class.Event_Type.ET_Tamas
                Call Main_Event_Click(Me, Noe, Code_Asl, 0, 0, True, 0, 0, 0)

        End Select
    End Sub


    Sub L_Data()
        Try
            ' If the select fails, the method stops and the labels keep whatever text they already
            ' had.
            If Not MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
            ' The eight source-key columns are added together, so the result is the related key
            ' only when one of them carries a value and the others load as 0. For example,
            ' Code_Mail 57 with the rest 0 gives 57.
            Code_Asl = E_Public.Null_Load(xCls_Object.Code_C_Andicator_Send.Value) + E_Public.Null_Load(xCls_Object.Code_C_Andicator_Recive.Value) + E_Public.Null_Load(xCls_Object.Code_Mail.Value) + E_Public.Null_Load(xCls_Object.Code_C_Notes.Value) + E_Public.Null_Load(xCls_Object.ID_RCV.Value) + E_Public.Null_Load(xCls_Object.ID_Send.Value) + E_Public.Null_Load(xCls_Object.Code_C_Paraf.Value) + E_Public.Null_Load(xCls_Object.Code_C_Tamas_Erja.Value)
            Noe_Event = xCls_Object.Noe_C_Event.Value
            lbldate.Text = xCls_Object.Date_C_Event.Value
            lblCode.Text = Code_Asl

            Dim xMatn As String = Nothing
            ' The quoted marker is placed inside the SQL text as a literal, and the Replace after
            ' the Select turns each occurrence into a line break.
            Dim xKMatn As String = "'@$@'"
            Select Case Noe_Event
                Case Event_Class.Event_Type.ET_AN_Recive, Event_Class.Event_Type.ET_AN_Recive_Copy
                    Dim xCls As New Z_MVC.Cls_C_Andicator_Recive
                    If MDL_MVC.E_Data_Select(Me, xCls, Code_Asl) Then
                        Dim xMatn_N As String = Nothing

                        xMatn_N = xMatn_N & "نامه به شماره : " & xCls.Code_C_Andicator_Recive.Value & vbNewLine
                        xMatn_N = xMatn_N & "از طرف : " & xCls.Code_Contacts.Value & vbNewLine
                        xMatn_N = xMatn_N & "موضوع : " & xCls.Code_SL_Mozo.Value & vbNewLine
                        xMatn_N = xMatn_N & xCls.KeyMatn_RC.Value

                        xMatn = xMatn_N
                    End If
                    lblTitr.Text = "نامه رسیده"

                Case Event_Class.Event_Type.ET_AN_Send, Event_Class.Event_Type.ET_AN_Send_Copy
                    Dim xCls As New Z_MVC.Cls_C_Andicator_Send
                    If MDL_MVC.E_Data_Select(Me, xCls, Code_Asl) Then
                        Dim xMatn_N As String = Nothing

                        xMatn_N = xMatn_N & "نامه به شماره : " & xCls.Code_C_Andicator_Send.Value & vbNewLine
                        xMatn_N = xMatn_N & "به : " & xCls.Code_Contacts.Value & vbNewLine
                        xMatn_N = xMatn_N & "موضوع : " & xCls.Code_SL_Mozo.Value & vbNewLine
                        xMatn_N = xMatn_N & xCls.KeyMatn_SC.Value

                        xMatn = xMatn_N
                    End If
                    lblTitr.Text = "نامه ارسالی"

                Case Event_Class.Event_Type.ET_SMS_Recive
                    lblTitr.Text = "پیامک دریافتی"
                    ' isnull drops the whole name part when Get_Name_SMS returns null, leaving
                    ' only the number and text.
                    xMatn = E_Data.Find_Data(Me, "Select 'پیامک از شماره ' + lTrim(Mobile) " & _
                                             " + isnull(' از طرف ' + dbo.Get_Name_SMS(Mobile),'') + ' '+ " & xKMatn & " + Matn_Rcv From SMS_Recive Where ID_RCV = " & Code_Asl)

                Case Event_Class.Event_Type.ET_SMS_Send
                    lblTitr.Text = "پیامک ارسالی"
                    xMatn = E_Data.Find_Data(Me, "Select 'پیامک به شماره ' + lTrim(Mobile) " & _
                                             " + isnull(' به ' + dbo.Get_Name_SMS(Mobile),'') + ' '+ " & xKMatn & " + Matn_Send From SMS_Send Where ID_Send = " & Code_Asl)

                Case Event_Class.Event_Type.ET_Email_Recive
                    lblTitr.Text = "ایمیل رسیده"
                    xMatn = E_Data.Find_Data(Me, "Select 'ایمیل از طرف ' + From_Mail + ' ' + Name_Mail + " & xKMatn & _
                                             " + ' برای: ' + To_Mail + " & xKMatn & " + ' موضوع: ' + Subject_Mail From Email_Recive Where Code_Mail = " & Code_Asl)


                Case Event_Class.Event_Type.ET_Note
                    lblTitr.Text = "یادداشت"
                    xMatn = xCls_Object.Matn_C_Event.Value

                Case Event_Class.Event_Type.ET_Paraf
                    ' The parent event and its type are kept for cmdContact_Click and
                    ' cmdParafs_Click.
                    Code_Event_GH = xCls_Object.Find_Code_GH(Me, TableCode)
                    Noe_Event_GH = xCls_Object.Find_Noe_GH(Me, Code_Event_GH)
                    lblTitr.Text = "ارجاع"
                    xMatn = xCls_Object.Matn_C_Event.Value

                    ' This runs after the constructor, so it shows the button again even in a
                    ' window opened with IS_Sub_Paraf.
                    cmdParafs.Visible = True

                Case Event_Class.Event_Type.ET_Tamas_Erja
                    lblTitr.Text = "ارجاع تماس"
                    xMatn = xCls_Object.Matn_C_Event.Value

            End Select

            ' VB compares Nothing as an empty string, so an empty query result also leaves
            ' lblSubject unchanged.
            If xMatn <> Nothing Then lblSubject.Text = xMatn.Replace("@$@", vbNewLine)
            ' Runs on every successful load, including each reopening through cmdParafs.
            xCls_Object.Update_Status(Me, TableCode, 2)

            lblCaption.Text = lblTitr.Text

        Catch ex As Exception
            ' On error, the message is shown and the constructor still goes on to show the form.
            E_Error.Error_Box(ex, Me)
        End Try

    End Sub

    Private Sub cmdBGN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBGN.Click
        ' The form stays open if the status update returns False.
        If xCls_Object.Update_Status(Me, TableCode, 10) Then Me.Dispose()
    End Sub

    Private Sub cmdParafs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdParafs.Click
        ' The new form shows itself from its constructor, centred with its action buttons hidden,
        ' so no reference to it is kept.
        Dim frm As New frm_E_Event_Show(Code_Event_GH, True)
    End Sub
End Class
