' Shows one E_Event notification in a small popup form. The constructor positions the form, L_Data
' reads the event row and builds a title and text from the record it links to, and the form then
' shows itself with MdiMainForm as owner. Loading marks the event as received (Status_Event 2),
' cmdBGN sets status 10, and cmdErja passes the event to frm_Event_Paraf. For a referral (Paraf)
' event, L_Data also stores the original event's id and type in Code_Event_G and Noe_Event_G,
' which cmdContact and cmdParafs then read. A timer slides a default-placed form up from below the
' screen, and dragging the caption label moves the form.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports RALVELIN.Tools

Public Class frm_Event_Show
    ''' <summary>
    ''' Key of the record the event points to, worked out in L_Data from the event row's link
    ''' columns and passed to the detail forms in cmdContact.
    ''' </summary>
    Dim Code_Asl As Long
    Dim Code_Event As Long
    Dim Noe_Event As Event_Class.Event_Type
    Dim Time_Event_G
    ''' <summary>
    ''' Original event behind a referral, together with Noe_Event_G below; both are filled only in
    ''' the Paraf branch of L_Data and stay zero otherwise.
    ''' </summary>
    Dim Code_Event_G As Long
    Dim Noe_Event_G As Event_Class.Event_Type
    ''' <summary>
    ''' InitializeComponent must run before L_Data, which writes to the labels, and the form shows
    ''' itself at the end, so creating an instance is enough to display it.
    ''' </summary>
    Sub New(ByVal Code_Event As Long, Optional ByVal IS_Sub_Paraf As Boolean = False, _
            Optional ByVal xTop As Integer = 0, Optional ByVal xLeft As Integer = 0)
        Me.Code_Event = Code_Event
        Call InitializeComponent()

        ' Sub-referral windows are centred. Otherwise an explicit position is used, or the form
        ' starts in the bottom-right corner.
        If IS_Sub_Paraf Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            ' The Integer sum is converted to Boolean, so any nonzero total uses the given
            ' position and 0,0 falls back to the corner.
            If xTop + xLeft Then
                Me.Top = xTop
                Me.Left = xLeft
            Else
                ' Setting Top to the working-area height puts the form just below the visible
                ' area, so Timer1 can slide it up into view.
                Me.Top = Screen.PrimaryScreen.WorkingArea.Height
                Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            End If
        End If
        Call L_Data()
        Call Me.Show(MdiMainForm)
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
    ''' Each tick raises the form 10 pixels until its bottom edge reaches the bottom of the working
    ''' area. Example: with a 1040-pixel working area and a 200-pixel form, the form starts at 1040
    ''' and stops at 840 after 20 steps.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Top = Me.Top - 10
        If Me.Top <= Screen.PrimaryScreen.WorkingArea.Height - Me.Height Then
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Drag state for the caption label. xBool is set between MouseDown and MouseUp, and xX/xY hold
    ''' the press point relative to the label.
    ''' </summary>
    Dim xBool As Boolean
    Dim xX, xY
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCaption.MouseDown
        xBool = True
        xX = e.X
        xY = e.Y
    End Sub

    ''' <summary>
    ''' e.X and e.Y are relative to the label, which moves with the form. Moving the form by the
    ''' difference keeps the cursor over the same point: pressing at x=30 and moving to x=45 shifts
    ''' the form 15 pixels right.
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
        ' The direct call makes the first 10-pixel step at once, and the timer then repeats it
        ' every 15 ms.
        Timer1.Interval = 15
        Call Timer1_Tick(Timer1, e)
        Timer1.Enabled = True
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub cmdErja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdErja.Click
        ' xOK starts False. The form closes and the main menu refreshes only if frm_Event_Paraf
        ' sets this argument to True during construction.
        Dim xOK As Boolean
        Dim X As New frm_Event_Paraf(Me, Code_Event, xOK)
        If xOK Then
            MdiMainForm.RENMENO(False)
            Me.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Opens the record the event refers to. A referral uses the original event's type from
    ''' Noe_Event_G, while the key is still Code_Asl from this event's row. Types with no case here
    ''' do nothing.
    ''' </summary>
    Private Sub cmdContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContact.Click
        Dim NE As Event_Class.Event_Type
        If Noe_Event = Event_Class.Event_Type.Paraf Then
            NE = Noe_Event_G
        Else
            NE = Noe_Event
        End If
        Select Case NE
            Case Event_Class.Event_Type.AN_Recive, Event_Class.Event_Type.AN_Recive_Copy
                Call MDL_Form_Load(Me, New frm_AN_Recive(Code_Asl, False, False), Code_Asl, Nothing, True, True)
            Case Event_Class.Event_Type.AN_Send, Event_Class.Event_Type.AN_Send_Copy, Event_Class.Event_Type.AN_Send_E
                Call MDL_Form_Load(Me, New frm_AN_Send(Code_Asl, False, False), Code_Asl, Nothing, True, True)
            Case Event_Class.Event_Type.SMS_Recive
                ' Judging by how its results are used in this form, Find_Dual_Data returns the
                ' first column and fills the following arguments with later columns. Here that
                ' gives xCode_Setad = Matn_Rcv, xCodePub = Code_SMS and Xmatn = Mobile.
                Dim xCodePub As Long, Xmatn As String, xCode_Setad As String
                xCode_Setad = RALVELIN_Data.Find_Dual_Data(Me, "Select Matn_Rcv,Code_SMS,Mobile From SMS_Recive Where ID_RCV = " & Code_Asl, xCodePub, Xmatn, Nothing, Nothing, Nothing)
                MdiMainForm.Z_SMS1.One_Send(MdiMainForm, MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_C_Contact), xCodePub, Xmatn, xCode_Setad, 0)
            Case Event_Class.Event_Type.Email_Recive
                Call MdiMainForm.Z_Email1.Email_Recive_Show(Me, Code_Asl)
            Case Event_Class.Event_Type.Gharar
                Call MDL_Form_Load(Me, New frm_C_Gharar(False), Code_Asl, Nothing, False, True)
            Case Event_Class.Event_Type.Jalase, Event_Class.Event_Type.Jalase_U
                Call MDL_Form_Load(Me, New frm_C_Jalase(False), Code_Asl, Nothing, False, True)
            Case Event_Class.Event_Type.Jalase_Paper
                Call MDL_Form_Load(Me, New frm_C_S_Jalase(False), Code_Asl, Nothing, False, True)
            Case Event_Class.Event_Type.Note
                Call MDL_Form_Load(Me, New frm_C_Note(False), Code_Asl, Nothing, False, True)
            Case Event_Class.Event_Type.Support
                Call MDL_Form_Load(Me, New frm_S_Support(), Code_Asl, Nothing, True, True)
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Loads the event, fills the labels, then marks the event as received. If the query fails or
    ''' finds no row, it exits before any label or status change.
    ''' </summary>
    Sub L_Data()
        Dim Dt_E As New DataTable
        Dim xtitr As String, xMatn As String
        If Not RALVELIN_Data.Open_Data(Me, Dt_E, "Select * From E_Event Where ID_Event = " & Code_Event, True) Then
            Exit Sub
        End If
        If Dt_E.Rows.Count = 0 Then
            Exit Sub
        End If
        ' The ten link columns are added together. This yields the linked key only when a single
        ' column holds a nonzero value: Code_ANR = 512 with the rest empty gives 512, but 40 and
        ' 12 in two columns would give 52.
        Code_Asl = RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_ANS")) + RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_ANR")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_Mail")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_Gharar")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_Jalase")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_S_Jalase")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_SP")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("Code_Note")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("ID_RCV")) + _
                    RALVELIN_Public.Null_Load(Dt_E.Rows(0).Item("ID_Send"))

        Noe_Event = Dt_E.Rows(0).Item("Noe_Event")

        lbldate.Text = Dt_E.Rows(0).Item("Date_Event")
        lblCode.Text = Code_Asl

        xtitr = Nothing : xMatn = "'@$@'"
        Select Case Noe_Event
            Case Event_Class.Event_Type.AN_Recive, Event_Class.Event_Type.AN_Recive_Copy
                lblTitr.Text = "نامه رسیده"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                    "Select 'نامه به شماره ' + lTrim(Code_Dabir) " & _
                    " + ' از طرف ' + dbo.Get_Name_CRM(Code_CRM) + ' '+ " & _
                    xMatn & "  + ' موضوع: ' + M.Name_AN_Mozo + ' ' + " & xMatn & " + KeyMatn" & _
                    " From AN_Recive R Inner Join AN_Mozo M On R.Code_AN_Mozo =M.Code_AN_Mozo" & _
                    " Where Code_ANR = " & Code_Asl)
            Case Event_Class.Event_Type.AN_Send, Event_Class.Event_Type.AN_Send_Copy, Event_Class.Event_Type.AN_Send_E
                lblTitr.Text = "نامه ارسالی"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                      "Select 'نامه به شماره ' + lTrim(Code_Dabir) " & _
                      " + ' به ' + dbo.Get_Name_CRM(Code_CRM) + ' '+ " & _
                      xMatn & " + ' موضوع: ' + M.Name_AN_Mozo + ' ' + " & xMatn & " + KeyMatn" & _
                      " From AN_Send R Inner Join AN_Mozo M On R.Code_AN_Mozo =M.Code_AN_Mozo" & _
                      " Where Code_ANS =" & Code_Asl)

            ' AN_Send_Show and Email_Send set nothing, so lblTitr and lblSubject keep their
            ' designer text.
            Case Event_Class.Event_Type.AN_Send_Show
            Case Event_Class.Event_Type.SMS_Recive
                lblTitr.Text = "پیامک دریافتی"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                    "Select 'پیامک از شماره ' + lTrim(Mobile) " & _
                    " + isnull(' از طرف ' + dbo.Get_Name_CRM(Code_SMS),'') + ' '+ " & _
                    xMatn & " + Matn_Rcv" & _
                    " From SMS_Recive Where ID_RCV = " & Code_Asl)
            Case Event_Class.Event_Type.SMS_Send
                lblTitr.Text = "پیامک ارسالی"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                    "Select 'پیامک به شماره ' + lTrim(Mobile) " & _
                    " + isnull(' به ' + dbo.Get_Name_CRM(Code_SMS),'') + ' '+ " & _
                    xMatn & " + Matn_Rcv" & _
                    " From SMS_Send Where ID_Send = " & Code_Asl)
            Case Event_Class.Event_Type.Email_Recive
                lblTitr.Text = "ایمیل رسیده"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                     "Select 'ایمیل از طرف ' + From_Mail + ' ' + Name_Mail + " & _
                     xMatn & " + ' برای: ' + To_Mail + " & _
                     xMatn & " + ' موضوع: ' + Subject_Mail " & _
                     "From Email_Recive Where Code_Mail = " & Code_Asl)
            Case Event_Class.Event_Type.Email_Send

            Case Event_Class.Event_Type.Gharar
                lblTitr.Text = "قرار ملاقات"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                "Select 'قرار ملاقات با '" & _
                " +  isnull(dbo.Get_Name_CRM(Code_CRM),'') + ' ' + '' + " & _
                xMatn & " + ' پروژه: ' + Name_C_Proje + " & _
                xMatn & " + ' زمان: ' + Date_Gharar +' ساعت: '+ dbo.Get_Time_S(Time_Gharar) + " & _
                xMatn & " + ' موضوع: ' + Matn_Gharar  + " & _
                xMatn & " + ' مکان: ' + ADD_Gharar" & _
                " From R_Gharar G Inner Join C_Proje P On G.Code_C_Proje = P.Code_C_Proje " & _
                "Where Code_Gharar =" & Code_Asl)

            Case Event_Class.Event_Type.Jalase
                lblTitr.Text = "قرار جلسه"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                "Select 'جلسه ' +  Name_Jalase + ' ' + " & _
                xMatn & " + ' پروژه: ' + Name_C_Proje + " & _
                xMatn & " + ' زمان: ' + Date_Jalase +' ساعت: '+ dbo.Get_Time_S(Time_Jalase) + " & _
                xMatn & " + ' صورت جلسه: ' + Matn_Jalase + " & _
                xMatn & " + ' مکان: ' + ADD_Jalase " & _
                " From R_Jalase J Inner Join C_Proje P On J.Code_C_Proje = P.Code_C_Proje " & _
                "Where Code_Jalase =" & Code_Asl)
            Case Event_Class.Event_Type.Jalase_U
                lblTitr.Text = "قرار جلسه"
                xtitr = RALVELIN_Data.Find_Data(Me, _
               "Select 'جلسه ' +  Name_Jalase + ' ' + " & _
               xMatn & " + ' پروژه: ' + Name_C_Proje + " & _
               xMatn & " + ' زمان: ' + Date_Jalase +' ساعت: '+ dbo.Get_Time_S(Time_Jalase) + " & _
               xMatn & " +' صورت جلسه: ' + Matn_Jalase + " & _
               xMatn & " + ' مکان: ' + ADD_Jalase + " & _
               xMatn & " + ' دستور جلسه: ' + Matn_Jalase_U" & _
               " From R_Jalase J Inner Join R_Jalase_U JU ON J.Code_Jalase = JU.Code_Jalase " & _
               " Inner Join C_Proje P On J.Code_C_Proje = P.Code_C_Proje " & _
               "Where J.Code_Jalase =" & Code_Asl)
            ' The join on R_S_Jalase_U with the current user's Code_User means a user without a
            ' row there gets no text.
            Case Event_Class.Event_Type.Jalase_Paper
                lblTitr.Text = "صورت جلسه"
                xtitr = RALVELIN_Data.Find_Data(Me, _
                "Select  'جلسه ' +  Name_Jalase + ' ' + " & _
                xMatn & " + ' صورت جلسه: ' + Matn_S_Jalase  + " & _
                xMatn & " + ' زمان: ' + Date_S_Jalase +' ساعت: '+ dbo.Get_Time_S(Time_S_Jalase) + " & _
                xMatn & " + ' مصوبات: ' + Matn_S_Jalase_U  " & _
                " From R_S_Jalase J Inner Join R_Jalase JJ On JJ.Code_Jalase = J.Code_Jalase Inner Join R_S_Jalase_U U On J.Code_S_Jalase  = U.Code_S_Jalase " & _
                "Where U.Code_User = " & RALVELIN_User.z_User.Code_User & " AND J.Code_S_Jalase = " & Code_Asl)

            Case Event_Class.Event_Type.Paraf
                lblTitr.Text = "ارجاع"
                Dim xErja As String = Nothing
                ' Matn_Event becomes the text, and the event's ID_Event_G goes into Code_Event_G
                ' for the next query.
                xtitr = RALVELIN_Data.Find_Dual_Data(Me, _
               "Select Matn_Event,ID_Event_G From E_Event Where ID_Event =" & Code_Event, Code_Event_G, Nothing, Nothing, Nothing, Nothing)

                ' Reads the original event's type into Noe_Event_G, its date into Time_Event_G and
                ' a "referred from" line into xErja. That line is appended beneath the text, and
                ' cmdParafs is revealed so the original can be opened.
                Noe_Event_G = RALVELIN_Data.Find_Dual_Data(Me, "Select Noe_Event,Date_Event,'ارجاع از : ' + dbo.Get_Name_User(Code_User) From E_Event Where ID_Event =" & CStr(Code_Event_G), Time_Event_G, xErja, Nothing, Nothing, Nothing)
                xtitr = xtitr & vbCrLf & xErja
                cmdParafs.Visible = True

            Case Event_Class.Event_Type.Note
                lblTitr.Text = "یادداشت"
                xtitr = RALVELIN_Data.Find_Data(Me, "Select Matn_Note From R_Note Where Code_Note = " & Code_Asl)
            Case Event_Class.Event_Type.Other
                lblTitr.Text = "متفرقه"
                xtitr = RALVELIN_Data.Find_Data(Me, "Select Matn_Event From E_Event Where ID_Event = " & Code_Event)

            Case Event_Class.Event_Type.Support
                lblTitr.Text = "درخواست های پشتیبانی"
                xtitr = RALVELIN_Data.Find_Data(Me, "Select " & _
                                               "'درخواست از طرف ' + Name_SP + " & _
                                               xMatn & " + ' برای واحد: ' + V.Name_S_Vahed + " & _
                                               xMatn & " + ' موضوع: ' + Titr_SP + " & _
                                               xMatn & " + Matn_SP " & _
                                               " From S_Support S Inner Join S_Vahed V On S.Code_S_Vahed = V.Code_S_Vahed" & _
                                               " Where Code_SP =" & Code_Asl)

        End Select
        ' VB treats Nothing as an empty string in this comparison, so a query that returned
        ' nothing or an empty string leaves lblSubject unchanged.
        If xtitr <> Nothing Then
            lblSubject.Text = xtitr.Replace("@$@", vbCrLf)
        End If
        ' Records the receipt on every display, including windows opened through cmdParafs for the
        ' original event. The machine name is cut to its first 50 characters and its quotes are
        ' doubled before being spliced into the SQL.
        Call RALVELIN_Data.Sql_Command(Me, "Update E_Event Set Status_Event = 2 ,Date_Recive = GetDate(),SysRecive = '" & Mid(My.Computer.Name, 1, 50).Replace("'", "''") & "' Where ID_Event =" & Code_Event, True, "", Nothing)
        lblCaption.Text = lblTitr.Text

    End Sub

    Private Sub cmdBGN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBGN.Click
        ' Sets status 10 instead of the 2 written on display, then refreshes the main menu before
        ' closing.
        Call RALVELIN_Data.Sql_Command(Me, "Update E_Event Set Status_Event = 10 Where ID_Event =" & Code_Event, True, "", Nothing)
        MdiMainForm.RENMENO(False)
        Me.Dispose()
    End Sub

    Private Sub cmdParafs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdParafs.Click
        ' The constructor shows the new window itself, centred because IS_Sub_Paraf is True.
        ' Code_Event_G is zero unless this event is a referral, and the button is only made
        ' visible in that case.
        Dim X As New frm_Event_Show(Code_Event_G, True, 0, 0)
    End Sub
End Class
