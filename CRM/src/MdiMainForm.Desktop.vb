' Runs the main window's desktop. Menu items open child forms, and timers drive the clock, two
' sliding panels and periodic calls. Each user's layout of the "GR_" group boxes is stored in
' S_User_Desktop: Desktop_Load applies it, the Save button rewrites it, and Reset restores a
' default stack. SH_Create builds one shortcut button per S_User_ShortCut row. The handlers share
' cIS_Edit, cMouse_Drog and cMouse_x/cMouse_y, so dragging a button and its context menu only work
' after Edit has set cIS_Edit.
Partial Public Class MdiMainForm
    Inherits RALVELIN.Tools.Form

#Region "Load"


    Private Sub Mt_ST_U_Tarif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_ST_U_Report.Click,
                                                                                                Mt_ST_U_Tarif.Click,
                                                                                                Mt_ST_U_Setting.Click
        ' The sender is late-bound and matched by its Name string, so one handler serves all three
        ' menu items and each item's Name must be unique.
        Select Case sender.name


            Case Mt_ST_U_Tarif.Name : MDL_Form_RENMENO(Me, Z_MVC.MVC_Classes.Table_Type.UserS, False, True, Nothing, 0, 0)

            Case Mt_ST_U_Report.Name : MDL_Form_Load(Me, New frm_ST_G_User, True, True, Nothing)

            Case Mt_ST_U_Setting.Name : MDL_Form_Load(Me, New frm_ST_User_Setting(0), True, True, Nothing)

        End Select

    End Sub

    Private Sub Mt_S_B_SQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mt_S_B_SQL.Click
        MDL_Form_Load(Me, New RALVELIN.Tools.frm_ST_SQL, True, True, Nothing)
    End Sub

    Private Sub Mt_ST_Setting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_ST_Setting.Click
        MDL_Form_Load(Me, New frm_ST_Setting, True, True, Nothing)
    End Sub
    ''' <summary>
    ''' The date label is refreshed only on a tick whose TimeOfDay reads exactly 00:00:00, so a tick
    ''' interval that skips that second leaves the date unchanged.
    ''' </summary>
    Private Sub TimTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimTime.Tick
        TssTime.Text = CStr(TimeOfDay)

        If TimeOfDay = #12:00:00 AM# Then
            TslDate.Text = E_Date.Mdl_Date_sale(CDate(MeDate), "")
        End If
        TS_Time.Text = Format(Date.Now, "HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Slides Report_Panel 40 px per tick in the direction chosen by the toggle's caption. With
    ''' Width 210, hiding goes 0, -40 … -240, and stops at -240 because -240 &lt;= -210. Showing
    ''' from -240 reaches 0 after six ticks. The button is re-enabled only when the slide ends.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case Show_Panel_Report.Text
            Case ">"
                Report_Panel.Left = Report_Panel.Left - 40

                Show_Panel_Report.Left = Report_Panel.Left + Report_Panel.Width

                If Report_Panel.Left <= Report_Panel.Width * -1 Then
                    Timer1.Enabled = False
                    Show_Panel_Report.Left = 0
                    Show_Panel_Report.Enabled = True
                End If

            Case "<"
                Report_Panel.Left = Report_Panel.Left + 40

                Show_Panel_Report.Left = Report_Panel.Left + Report_Panel.Width
                ' Any overshoot past 0 is clamped, and the button is re-attached to the panel's
                ' right edge.
                If Report_Panel.Left >= 0 Then
                    Report_Panel.Left = 0
                    Show_Panel_Report.Left = Report_Panel.Left + Report_Panel.Width
                    Timer1.Enabled = False
                    Show_Panel_Report.Enabled = True
                End If

        End Select
    End Sub

#End Region

#Region "Desktop"
    ''' <summary>
    ''' Hides at 60 px per tick but shows at 100 px, so showing rarely lands on 0 exactly. With
    ''' Width 320, hiding stops at -360, the first value &lt;= -320. Showing then goes -260, -160,
    ''' -60, 40, and the clamp below resets 40 to 0.
    ''' </summary>
    Private Sub Tim_Panel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tim_Panel.Tick
        Select Case Show_Panel.Text
            Case ">"
                Panel1.Left = Panel1.Left - 60

                Show_Panel.Left = Panel1.Left + Panel1.Width

                If Panel1.Left <= Panel1.Width * -1 Then
                    Tim_Panel.Enabled = False
                    Show_Panel.Left = 0
                    Show_Panel.Enabled = True
                End If

            Case "<"
                Panel1.Left = Panel1.Left + 100

                Show_Panel.Left = Panel1.Left + Panel1.Width
                If Panel1.Left >= 0 Then
                    Panel1.Left = 0
                    Show_Panel.Left = Panel1.Left + Panel1.Width
                    Tim_Panel.Enabled = False
                    Show_Panel.Enabled = True
                End If
        End Select
    End Sub


#End Region

#Region "SMS"
    Private Sub Tim_RENMENO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tim_RENMENO.Tick
        RENMENO(False)
    End Sub

#End Region

    Private Sub Time_Event_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Time_Event.Tick
        MDL_Event_Load(Me)
    End Sub
    ''' <summary>
    ''' Although the name says "Report", this handles Show_Panel and reads Panel1.Left. A Left of 0
    ''' sets "&gt;" (hide) and a negative Left sets "&lt;" (show). A positive Left matches no case,
    ''' so nothing happens. The caption set here is what Tim_Panel_Tick switches on.
    ''' </summary>
    Public Sub Show_Panel_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Show_Panel.Click
        Select Case Panel1.Left
            Case 0
                sender.text = ">"
                ' The button stays disabled until Tim_Panel_Tick finishes, so a second click
                ' cannot reverse a slide halfway through.
                sender.Enabled = False
                Tim_Panel.Enabled = True

            Case Is < 0
                sender.text = "<"
                sender.Enabled = False
                Tim_Panel.Enabled = True

        End Select
    End Sub
    ''' <summary>
    ''' This handles Show_Panel_Report and drives Timer1. Unlike the Panel1 toggle, every Left value
    ''' is covered: zero or positive hides, negative shows.
    ''' </summary>
    Public Sub Show_Panel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Show_Panel_Report.Click
        Select Case Report_Panel.Left
            Case Is >= 0
                sender.text = ">"
                sender.Enabled = False
                Timer1.Enabled = True
            Case Is < 0
                sender.text = "<"
                sender.Enabled = False
                Timer1.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Applies the saved geometry and visibility to each Panel1 child whose Tag equals a row's
    ''' xTag. Rows with no matching child are ignored, and with no rows the current layout stays as
    ''' it is.
    ''' </summary>
    Sub Desktop_Load()
        Dim DT_Desktop As New DataTable
        Dim Pr As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Pr.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
        If E_Data.Open_Data(Me, DT_Desktop, "Select * from S_User_Desktop Where Code_User = @Code_User", Pr.Params, True) = False Then Exit Sub
        With DT_Desktop
            For i As Integer = 0 To .Rows.Count - 1
                For j As Integer = 0 To Panel1.Controls.Count - 1
                    If Me.Panel1.Controls(j).Tag = .Rows(i)("xTag").ToString Then
                        Panel1.Controls(j).Left = .Rows(i)("xLeft")
                        Panel1.Controls(j).Top = .Rows(i)("xTop")
                        Panel1.Controls(j).Width = .Rows(i)("xWidth")
                        Panel1.Controls(j).Height = .Rows(i)("xHeight")
                        Panel1.Controls(j).Visible = .Rows(i)("xVisible")
                        ' A value of 1 is what User_Desktop_Save writes for boxes that sat on the
                        ' form. Reparenting removes the control from Panel1.Controls, which shifts
                        ' the indexes, so the inner loop stops at once.
                        If .Rows(i)("xParent") = 1 Then
                            Panel1.Controls(j).Parent = Me
                            Exit For
                        End If
                    End If
                Next
            Next
        End With

    End Sub

    ''' <summary>
    ''' Edit sets cIS_Edit, which xBTn_MouseDown reads to allow dragging and the context menu.
    ''' </summary>
    Private Sub TL_Short_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TL_RENMENO_Short_Save.Click,
                                                                                                 TL_RENMENO_Short_Reset.Click,
                                                                                                 TL_RENMENO_Short_Edit.Click
        Select Case sender.name
            Case TL_RENMENO_Short_Edit.Name
                cIS_Edit = True
                TL_RENMENO_Short_Edit.Enabled = False
                TL_RENMENO_Short_Save.Enabled = True


            Case TL_RENMENO_Short_Save.Name
                cIS_Edit = False
                TL_RENMENO_Short_Edit.Enabled = True
                TL_RENMENO_Short_Save.Enabled = False
                Dim Prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
                Prm.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
                ' Save replaces the user's layout: all old rows are deleted first, then one row is
                ' inserted per "GR_" control. If the delete fails, nothing is inserted, but
                ' editing has already been switched off.
                If E_Data.ExecuteNonquery(Me, "Delete From S_User_Desktop Where Code_User = @Code_User ", CommandType.Text, Prm.Params, True, 0) = False Then Exit Sub
                For i As Integer = 0 To MyBase.Controls.Count - 1
                    If Mid(MyBase.Controls(i).Tag, 1, 3) = "GR_" Then
                        ' Boxes directly on the form are saved with parent 1 and boxes inside
                        ' Panel1 with 0, and Desktop_Load reads this back.
                        User_Desktop_Save(MyBase.Controls(i), 1)
                    End If
                Next
                For i As Integer = 0 To Panel1.Controls.Count - 1
                    If Mid(Panel1.Controls(i).Tag, 1, 3) = "GR_" Then
                        User_Desktop_Save(Panel1.Controls(i), 0)
                    End If
                Next

            ' The default layout is applied first and the stored rows are deleted. The following
            ' Desktop_Load then finds no rows and keeps that default. Boxes earlier moved onto the
            ' form stay on the form.
            Case TL_RENMENO_Short_Reset.Name : Desktop_Reset()
                Dim Prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
                Prm.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
                If E_Data.ExecuteNonquery(Me, "Delete From S_User_Desktop Where Code_User = @Code_User ", CommandType.Text, Prm.Params, True, 0) = False Then Exit Sub
                Desktop_Load()

        End Select
    End Sub
    ''' <summary>
    ''' Inserts one layout row for a control. The coordinates go into SmallInt columns, so they must
    ''' lie between -32768 and 32767. Visible is stored as bit 1 or 0.
    ''' </summary>
    Private Sub User_Desktop_Save(xBTN As Object, ByVal Parent As Integer)
        Dim Prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim _CMD As String = " Insert Into S_User_Desktop (Code_User,xTag,xTop,xLeft,xWidth,xHeight,xVisible,xParent) " _
                            & "Values (@Code_User,@xTag,@xTop,@xLeft,@xWidth,@xHeight,@xVisible,@xParent) "

        Prm.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
        Prm.Add("@xTag", SqlDbType.VarChar, xBTN.Tag, False, 0)
        Prm.Add("@xTop", SqlDbType.SmallInt, xBTN.Top, False, 0)
        Prm.Add("@xLeft", SqlDbType.SmallInt, xBTN.Left, False, 0)
        Prm.Add("@xWidth", SqlDbType.SmallInt, xBTN.Width, False, 0)
        Prm.Add("@xHeight", SqlDbType.SmallInt, xBTN.Height, False, 0)
        Prm.Add("@xVisible", SqlDbType.Bit, IIf(xBTN.Visible = True, 1, 0), False, 0)
        Prm.Add("@xParent", SqlDbType.TinyInt, Parent, False, 0)
        E_Data.ExecuteNonquery(Me, _CMD, CommandType.Text, Prm.Params, True, 0)
    End Sub
    ''' <summary>
    ''' Stacks the three boxes at Left 3, with heights of a quarter, a quarter and a half of Panel1.
    ''' With a height of 800 the boxes are 200, 200 and 400 high, sit at Top 0, 200 and 400, and the
    ''' grids get 170, 170 and 340. Because / gives a Double, 802 / 4 = 200.5 is stored as 200 by
    ''' round-half-to-even.
    ''' </summary>
    Sub Desktop_Reset()
        GR_Erja.Height = Me.Panel1.Height / 4
        GR_Note.Height = Me.Panel1.Height / 4
        GR_Other.Height = Me.Panel1.Height / 2

        GR_Erja.Left = 3
        GR_Note.Left = 3
        GR_Other.Left = 3

        GR_Erja.Top = 0
        GR_Note.Top = GR_Erja.Bottom
        GR_Other.Top = GR_Note.Bottom

        DGW_Erja.Height = GR_Erja.Height - 30
        DGW_Note.Height = GR_Note.Height - 30
        DGW_Other.Height = GR_Other.Height - 60
    End Sub

    ''' <summary>
    ''' If the query fails, the existing shortcut buttons are kept. If it returns no rows, they are
    ''' removed and none are created.
    ''' </summary>
    Sub SH_Create()
        Dim _DT As New DataTable
        Dim Pr As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Pr.Add("@Code_User", SqlDbType.Int, E_User.z_User.Code_User, False, 0)
        If E_Data.Open_Data(Me, _DT, "Select * from S_User_ShortCut Where Code_User = @Code_User", Pr.Params, True) = False Then Exit Sub

        ' Walking backwards means removing an item never shifts the index of an item not yet
        ' visited.
        For i As Integer = MyBase.Controls.Count - 1 To 0 Step -1
            Dim xOBJ As Control = MyBase.Controls(i)
            If Mid(xOBJ.Name, 1, 4) = "BTN_" Then
                MyBase.Controls.Remove(xOBJ)
                xOBJ.Dispose()
            End If
        Next
        With _DT
            If .Rows.Count = 0 Then Exit Sub
            For i As Integer = 0 To .Rows.Count - 1
                Dim XBTn As New Button
                AddHandler XBTn.Click, AddressOf xBTn_Click
                AddHandler XBTn.MouseDown, AddressOf xBTn_MouseDown
                AddHandler XBTn.MouseMove, AddressOf xBTn_MouseMove
                AddHandler XBTn.MouseUp, AddressOf xBTn_MouseUp

                XBTn.BackColor = G_Cmd_BackColor
                XBTn.FlatStyle = FlatStyle.Flat
                XBTn.UseVisualStyleBackColor = False
                XBTn.Visible = True
                ' The "BTN_" prefix is how the next SH_Create call finds these buttons to remove
                ' them.
                XBTn.Name = "BTN_" & .Rows(i).Item("USH_Name").ToString
                XBTn.Width = .Rows(i)("cWidth").ToString
                XBTn.Height = .Rows(i)("cHeight").ToString
                XBTn.Top = .Rows(i)("cTop").ToString
                XBTn.Left = .Rows(i)("cLeft").ToString
                ' This replaces the G_Cmd_BackColor set above. FromWin32 reads a Win32 COLORREF in
                ' BGR order, so 255 gives red.
                XBTn.BackColor = System.Drawing.ColorTranslator.FromWin32(CInt(.Rows(i)("cColor")))
                XBTn.ShortKey = .Rows(i)("HotKey").ToString
                XBTn.Text = .Rows(i)("Caption").ToString
                ' Tag holds the Operation value that xBTn_Click passes to MDL_Short_Run.
                XBTn.Tag = .Rows(i)("Operation").ToString
                XBTn.Z_Load_Byte(.Rows(i).Item("Pic"))
                MyBase.Controls.Add(XBTn)
            Next
        End With

    End Sub
    ''' <summary>
    ''' WinForms raises Click before MouseUp, so a left click in edit mode still sees cMouse_Drog
    ''' set and runs nothing.
    ''' </summary>
    Sub xBTn_Click(sender As System.Object, ByVale As System.EventArgs)
        If cMouse_Drog = True Then Exit Sub
        MDL_Short_Run(sender.tag)
    End Sub
    ''' <summary>
    ''' The menu is detached on every press, so a right-click shows CMS_Shortcut only in edit mode.
    ''' Attaching it here is what makes SourceControl point at this button in CMS_Shortcut_Click.
    ''' </summary>
    Sub xBTn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        sender.ContextMenuStrip = Nothing
        If cIS_Edit = True Then
            sender.ContextMenuStrip = CMS_Shortcut

            If e.Button = System.Windows.Forms.MouseButtons.Left And cIS_Edit = True Then
                cMouse_Drog = True
                cMouse_y = e.Y
                cMouse_x = e.X
                sender.Cursor = Cursors.SizeAll
            End If
        End If
    End Sub

    Sub xBTn_MouseMove(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If cMouse_Drog = True Then
            ' e.X and e.Y are relative to the button, so moving it by the change from the grab
            ' offset keeps the grab point under the cursor. Grabbed at x=10, a move to x=15 shifts
            ' Left by 5.
            sender.Left = sender.Left + e.X - cMouse_x
            sender.Top = sender.Top + e.Y - cMouse_y
        End If
    End Sub
    Sub xBTn_MouseUp(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Any mouse release ends the drag. The new position stays only on the control here.
        cMouse_Drog = False
        sender.Cursor = Cursors.Default
    End Sub

    Private Sub CMS_Shortcut_Click(ByVal sender As Object,
                                   ByVal e As System.EventArgs) _
        Handles CmM_Delete.Click,
                CmM_Edit.Click

        Select Case sender.name
            Case CmM_Delete.Name
                If E_Error.MDL_MsgBox("آيا مايل به حذف ميانبر هستيد؟", RALVELIN.[Error].RALVELIN_Error.Noe_Msgbox.Question, "حذف ميانبر", RALVELIN.[Error].RALVELIN_Error.Noe_Button.Yes_No) = vbYes Then
                    ' Removes the button from the form's Controls only. It is not disposed, and no
                    ' table row is written here.
                    Me.Controls.Remove(CMS_Shortcut.SourceControl)
                End If

            Case CmM_Edit.Name
                Dim xBTn As New Button
                ' SourceControl is the button whose MouseDown attached the menu.
                xBTn = CMS_Shortcut.SourceControl
                With frm_ST_Shotcut.xBTN
                    .Width = xBTn.Width
                    .Height = xBTn.Height
                    .Tag = xBTn.Tag
                    .ShortKey = xBTn.ShortKey
                    .Name = xBTn.Name
                    .Text = xBTn.Text
                    .BackColor = xBTn.BackColor
                    .BackgroundImage = xBTn.BackgroundImage
                    .UseVisualStyleBackColor = xBTn.UseVisualStyleBackColor
                    .FlatStyle = xBTn.FlatStyle
                    frm_ST_Shotcut.TableCode = 1
                    ' The copied values are written back only when the dialog returns Yes. Top and
                    ' Left are never copied, so the button keeps its position.
                    If frm_ST_Shotcut.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
                        CMS_Shortcut.SourceControl.Width = .Width
                        CMS_Shortcut.SourceControl.Height = .Height
                        CMS_Shortcut.SourceControl.Tag = .Tag
                        ' The cast is needed because ShortKey belongs to this Button type, not to
                        ' Control.
                        CType(CMS_Shortcut.SourceControl, Button).ShortKey = .ShortKey
                        CMS_Shortcut.SourceControl.Name = .Name
                        CMS_Shortcut.SourceControl.Text = .Text
                        CMS_Shortcut.SourceControl.BackColor = .BackColor
                        CMS_Shortcut.SourceControl.BackgroundImage = .BackgroundImage
                    End If
                End With
        End Select
    End Sub


End Class
