''' <summary>
''' Shows one record of Cls_Tamas_Erja, chosen by TableCode, as read-only labels, placing the form
''' at the coordinates passed to the constructor. On Load, L_Data fills the labels through MDL_MVC
''' and stores related codes in button Tags. The two follow-up buttons, cmdTamas and cmdListParaf,
''' pass those Tag codes to Main_Event_Click to open related records. cmdParaf records a paraf for
''' this record and refreshes through Main_RENMENO_Erja only when MDL_Paraf returns True.
''' </summary>
Public Class frm_E_Tamas_Erja
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Dim TableCode As Long
    Private xTop As Integer
    Private xLeft As Integer
    Public Sub New(ByVal xTop As Integer, ByVal xLeft As Integer, Optional TableCode As Long = 0)
        MyBase.New()
        Me.xLeft = xLeft
        Me.xTop = xTop
        Me.TableCode = TableCode
        InitializeComponent()

    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Position is applied only when xLeft is positive, so a zero xLeft keeps the designer
        ' position even if xTop is set.
        If xLeft > 0 Then
            Me.Top = xTop
            Me.Left = xLeft
        End If
        If TableCode > 0 Then
            L_Data()
        End If

    End Sub
    Public Sub L_Data()
        Dim Cls As New Cls_Tamas_Erja
        ' On a failed select the labels keep their designer text.
        If Not MDL_MVC.E_Data_Select(Me, Cls, TableCode) Then Exit Sub
        With Cls
            lblUser.Text = MDL_MVC.Get_Name_User(Me, .Code_User_Tamas_Erja.Value)
            lblMozo.Text = MDL_MVC.E_Get_Child(Me, .Code_SL_Note_Mozo.Value)
            lblDate.Text = .Date_C_Tamas_Erja.Value
            lblTime.Text = Format(.Date_Update.Value, "HH:mm")
            ' Shown one higher than stored, so 0 displays as 1.
            lblFori.Text = .Fori_C_Tamas_Erja.Value + 1
            lblSecur.Text = .Security_C_Tamas_Erja.Value + 1
            lblMatn.Text = .Matn_C_Tamas_Erja.Value.ToString()
            cmdTamas.Tag = .Code_C_Tamas.Value
            cmdTamas.Visible = IIf(Val(cmdTamas.Tag) > 0, True, False)
        End With
        Dim Code_Paraf As Long
        Dim Cls_Paraf As Cls_Paraf
        Cls_Paraf = New Cls_Paraf
        Code_Paraf = Cls_Paraf.Find_From_Erja(Me, TableCode)
        ' The button is never hidden here, so a later reload without a paraf leaves its old Tag.
        If Code_Paraf > 0 Then
            cmdListParaf.Tag = Code_Paraf
            cmdListParaf.Visible = True
        End If
    End Sub
    Private Sub cmdTamas_Click(sender As Object, e As EventArgs) Handles cmdTamas.Click
        Main_Event_Click(Me, Event_Class.Event_Type.ET_Tamas, Val(cmdTamas.Tag), Me.Top + 100, Me.Left + 100, True, 0, 0, 0)
    End Sub
    Private Sub cmdParaf_Click(sender As Object, e As EventArgs) Handles cmdParaf.Click
        If MDL_Paraf(Me, Event_Class.Event_Type.ET_Tamas_Erja, TableCode) Then
            Main_RENMENO_Erja(False)
        End If
    End Sub
    Private Sub cmdListParaf_Click(sender As Object, e As EventArgs) Handles cmdListParaf.Click
        ' Offsets come from the constructor position, not the form's current Top/Left as in
        ' cmdTamas.
        Main_Event_Click(Me, Event_Class.Event_Type.ET_Paraf, Val(cmdListParaf.Tag), xTop - 50, xLeft + 50, True, 0, TableCode, 0)
    End Sub
End Class
