' Shows the total Price_Kol from KH_Khadamat for three consecutive dates, starting at MeDate when
' the form loads. L_data fills the three groups and stores each group's date in its Tag. The
' buttons read these Tags back, either to move the window by three days or to open the KH_Khadamat
' list for one chosen date.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports RALVELIN.Public
Imports System.Math
Imports RALVELIN.Tools
Imports RALVELIN.SMS

Public Class frm_K_Alert
    Public TableCode As Long
    Public TableName As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        '-----------------------------------------
        ' Add any initialization after the InitializeComponent() call.
        '-----------------------------------------
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        L_data(MeDate)
    End Sub

    ''' <summary>
    ''' Queries xDate, xDate+1 and xDate+2 in turn. Single quotes are doubled so the date stays
    ''' inside its SQL literal, and Val turns the returned text into a number.
    ''' </summary>
    Public Sub L_data(ByVal xDate As String)

        Z_Price_S1.z_Price = Val(RALVELIN_Data.Find_Data(FindForm(), "Select Sum(Price_Kol) From KH_Khadamat Where Date_KP = '" & Replace(xDate, "'", "''") & "'"))
        GR_1.Text = "امروز :  " & xDate
        ' The Tag is the only place the displayed date is kept, and the navigation and detail
        ' buttons rely on it.
        GR_1.Tag = xDate
        xDate = RALVELIN_Date.Mdl_Date_Add(xDate, 1)

        Z_Price_S2.z_Price = Val(RALVELIN_Data.Find_Data(FindForm(), "Select Sum(Price_Kol) From KH_Khadamat Where Date_KP = '" & Replace(xDate, "'", "''") & "'"))
        GR_2.Text = "فردا :  " & xDate
        GR_2.Tag = xDate
        xDate = RALVELIN_Date.Mdl_Date_Add(xDate, 1)

        Z_Price_S3.z_Price = Val(RALVELIN_Data.Find_Data(FindForm(), "Select Sum(Price_Kol) From KH_Khadamat Where Date_KP = '" & Replace(xDate, "'", "''") & "'"))
        GR_3.Text = "پس فردا :  " & xDate
        GR_3.Tag = xDate

    End Sub
    Private Sub CmdShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdShow.Click
        Mdls_Amval.MDL_K_Taghvim(Me, MeDate)
    End Sub
    Private Sub cmd_S_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_S1.Click, cmd_S2.Click, cmd_S3.Click
        ' Falls back to the first day if the sender's name matches none of the three buttons.
        Dim xDate As String = GR_1.Tag
        Select Case sender.Name
            Case cmd_S1.Name : xDate = GR_1.Tag
            Case cmd_S2.Name : xDate = GR_2.Tag
            Case cmd_S3.Name : xDate = GR_3.Tag
        End Select
        ' Passes an extra condition so the opened list shows only records dated xDate.
        MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.zn_KH_Khadamat, False, False, " And [Date_KP] = '" & Replace(xDate, "'", "''") & "'", 0)
    End Sub
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Starts the next window the day after the third date, so days 1–3 become days 4–6.
        Me.L_data(RALVELIN_Date.Mdl_Date_Add(GR_3.Tag, 1))
    End Sub
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Close()
    End Sub
    Private Sub cmdPer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPer.Click
        ' Going back three days from the first date turns days 4–6 into days 1–3.
        Me.L_data(RALVELIN_Date.Mdl_Date_Add(GR_1.Tag, -3))
    End Sub
End Class
