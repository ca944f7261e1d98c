' Draws one calendar day cell as a user control. Setting z_Date converts the Persian date to a
' DateTime, shows the Persian, Gregorian and Hijri day numbers with the month names, and colours
' Fridays. It then looks up ST_Taghvim for an event on that Persian or Hijri month and day, and
' stores its text as the hover tooltip. Def_BackColor is the resting colour that the mouse,
' selection and date code share, and selection is drawn over it. Double clicks on the cell or its
' labels reach listeners as one Z_DoubleClick event.
Imports RALVELIN.Data.Databank
Imports MdlsPoblic
Imports System.Drawing.Color


Imports System.Data.SqlClient
Imports RALVELIN.Data.Utility.ImageOperations
Imports RALVELIN.Data.Utility.GeneralFunctions
Imports RALVELIN.Public.Utility.StringOperations
Imports RALVELIN.Error.Utility.ErrorOperations

<System.Drawing.ToolboxBitmap("ico.ico")>
Public Class Z_Taghvim
    ''' <summary>
    ''' Keeps the last non-empty date, so an empty assignment leaves it unchanged.
    ''' </summary>
    Dim xxDate As String
    Dim xIS_Select As Boolean = False
    Dim Def_BackColor As System.Drawing.Color = Taghvim_BackColor

    Public zTooltTip, Tool_Tatil As String


    ''' <summary>
    ''' A counter label and its button stay visible only while the label's Tag holds a nonzero
    ''' count, so Tag must be set before Text for this check to see the new value.
    ''' </summary>
    Private Sub lblGhabz_TextChanged(sender As Object, e As System.EventArgs) Handles lblGhabz.TextChanged
        CMDGhabz.Visible = True
        sender.Visible = True
        If Val(sender.tag) = 0 Then
            CMDGhabz.Visible = False
            sender.Visible = False
        End If
    End Sub


    Private Sub lblHamkar_TextChanged(sender As Object, e As System.EventArgs) Handles lblHamkar.TextChanged
        CMD_Hamkar.Visible = True
        sender.Visible = True
        If Val(sender.tag) = 0 Then
            CMD_Hamkar.Visible = False
            sender.Visible = False
        End If
    End Sub

    Private Sub lblNote_TextChanged(sender As Object, e As System.EventArgs) Handles lblNote.TextChanged
        CMDNote.Visible = True
        sender.Visible = True
        If Val(sender.tag) = 0 Then
            CMDNote.Visible = False
            sender.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When an event was found, the tooltip uses the event kind set by z_Date as its title and
    ''' shows the event text below a separator line.
    ''' </summary>
    Private Sub Z_K_Taghvim_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter, lbl_Fa.MouseEnter, Label2.MouseEnter, Lbl_En.MouseEnter, lblGhabz.MouseEnter, lblHamkar.MouseEnter, lbl_Ar.MouseEnter, lbl_ENMah.MouseEnter, lbl_ARMah.MouseEnter
        If zTooltTip <> "" Then
            ToltHelp.ToolTipTitle = Tool_Tatil
            ToltHelp.SetToolTip(sender, "-------------------------" & vbCrLf & zTooltTip)
        Else
            ToltHelp.SetToolTip(sender, "")
        End If
        Me.BackColor = System.Drawing.Color.LightSlateGray
    End Sub

    ''' <summary>
    ''' Selection takes priority over the resting colour, so a selected cell goes back to
    ''' DarkSlateGray rather than to its day colour.
    ''' </summary>
    Private Sub Z_K_Taghvim_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave, lbl_Fa.MouseLeave, Label2.MouseLeave, Lbl_En.MouseLeave, lblGhabz.MouseLeave, lblHamkar.MouseLeave, lbl_Ar.MouseLeave, lbl_ENMah.MouseLeave, lbl_ARMah.MouseLeave
        Me.BackColor = Def_BackColor
        If xIS_Select Then Me.BackColor = DarkSlateGray
    End Sub

    Public Property zBackColor As System.Drawing.Color
        Get
            Return Def_BackColor
        End Get
        Set(value As System.Drawing.Color)
            Def_BackColor = value
            Me.BackColor = value
        End Set
    End Property

    Public Property z_IS_Select As Boolean
        Get
            Return xIS_Select
        End Get

        Set(value As Boolean)
            xIS_Select = value
            If xIS_Select = True Then
                Me.BackColor = DarkSlateGray
            Else
                Me.BackColor = Def_BackColor
            End If
        End Set
    End Property

    Public Property z_Date As String
        Get
            Return xxDate
        End Get
        Set(value As String)

            Dim da() As String
            Dim DT As DateTime

            ' These assignments run before the empty check, so their TextChanged handlers
            ' re-evaluate the labels against their current Tags even when no date follows.
            lblGhabz.Text = 0
            lblHamkar.Text = 0

            If value = "" Then
                Exit Property
            End If

            xxDate = value

            ' The value needs at least three slash-separated parts. The first three go to
            ' ToDateTime in order, and the second and third also form the Persian lookup key.
            Dim zTarih() As String = Split(value, "/")

            If zTarih.Length > 0 Then
                DT = RALVELIN_Date.Pdate.ToDateTime(zTarih(0), zTarih(1), zTarih(2), 1, 1, 1, 1)
                lbl_Fa.Text = zTarih(2)
                Lbl_En.Text = DT.Day

                da = Split(RALVELIN_Date.Mdl_Date_Load(DT, RALVELIN_Date.HijriAdjustment), "/")
                lbl_Ar.Text = da(2)
                lbl_ARMah.Text = RALVELIN_Date.Mdl_Date_Mah(da(1))
                lbl_ENMah.Text = MonthName(DT.Month)

                If DT.DayOfWeek = DayOfWeek.Friday Then
                    zBackColor = Maroon
                Else
                    zBackColor = Taghvim_BackColor
                End If

                zTooltTip = ""

                Dim xNoe, xDay As Integer
                Dim xTooltTip As String

                ' AND binds tighter than OR, so a row matches either as type 0 on the Persian
                ' month/day or as type 1 on the Hijri month/day. For a value Y/M/D, the Persian
                ' key is 'M/D'.
                xTooltTip = RALVELIN_Data.Find_Dual_Data(Me.FindForm(), "Select Matn,Noe_STG,Noe_Tatil From ST_Taghvim Where Date_STG ='" & zTarih(1) & "/" & zTarih(2) & "' AND Noe_STG = 0  Or Date_STG ='" & da(1) & "/" & da(2) & "' AND Noe_STG = 1 ", xDay, xNoe)
                If xTooltTip <> Nothing Then
                    zTooltTip = xTooltTip
                    ' Type 0 (official holiday) turns the cell Crimson and type 1 (special
                    ' occasion) turns it CadetBlue, replacing the Friday colour. Any other type
                    ' keeps the tooltip text but not a colour.
                    Select Case xNoe
                        Case 0
                            zBackColor = Crimson
                            Tool_Tatil = "تعطيل رسمي"

                        Case 1
                            zBackColor = CadetBlue
                            Tool_Tatil = "مناسبت ويژه"
                    End Select
                End If


                L_Data(xxDate)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each counter's Tag is written before its Text so the TextChanged handlers can judge
    ''' visibility. A positive count shows with a prefix, and zero gives empty text.
    ''' </summary>
    Private Sub L_Data(xxDate)

        Dim CNT As Double
        lblGhabz.Tag = CNT

        Dim CNT_HAMKAR As Double
        lblHamkar.Tag = CNT_HAMKAR

        Dim CNT_NOTE As Double
        lblNote.Tag = CNT_NOTE

        If CNT > 0 Then
            lblGhabz.Text = "خدمات: " & CNT
        Else
            lblGhabz.Text = ""
        End If

        If CNT_HAMKAR > 0 Then
            lblHamkar.Text = "همکار: " & CNT_HAMKAR
        Else
            lblHamkar.Text = ""
        End If

        If CNT_NOTE > 0 Then
            lblNote.Text = "يادداشتها: " & CNT_NOTE
        Else
            lblNote.Text = ""
        End If
    End Sub

    Public Event Z_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Raises the event with Me as sender, so listeners get the cell whichever listed child was
    ''' clicked.
    ''' </summary>
    Private Sub lbl_Fa_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DoubleClick, lbl_Fa.DoubleClick, Label2.DoubleClick, Lbl_En.DoubleClick, lblGhabz.DoubleClick, lblHamkar.DoubleClick
        RaiseEvent Z_DoubleClick(Me, e)
    End Sub
End Class
