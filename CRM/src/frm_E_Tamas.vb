Imports System.Windows.Forms
Public Class frm_E_Tamas
    ''' <summary>
    ''' Disposes the form rather than hiding it, so this instance cannot be shown again after
    ''' closing.
    ''' </summary>
    Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Private TableCode As Long
    Private xTop As Integer, xLeft As Integer
    ''' <summary>
    ''' Fields are set before InitializeComponent because the Load handler reads them later.
    ''' </summary>
    Public Sub New(ByVal xTop As Integer, ByVal xLeft As Integer, Optional ByVal TableCode As Long = 0)
        Me.xLeft = xLeft
        Me.xTop = xTop
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The position is applied only when xLeft is positive, so xLeft 0 with xTop 200 keeps the
        ' default position.
        If xLeft > 0 Then
            Me.Top = xTop
            Me.Left = xLeft
        End If
        ' With the default TableCode of zero the labels keep their designer text.
        If TableCode > 0 Then
            L_Data()
        End If
    End Sub
    Public Sub L_Data()
        Dim _Cls As New CRM.Cls_Tamas
        ' When E_Data_Select returns False, nothing is filled in.
        If E_Data_Select(Me, _Cls, TableCode, Nothing, False, Nothing) = False Then
            Return
        End If
        With _Cls
            lblUser.Text = Get_Name_User(Me, .Code_User.Value)
            lblDate.Text = .Date_C_Tamas.Value
            lblTime.Text = Format(.Time_C_Tamas.Value, "HH:mm")
            ' The label shows Fori plus one, so a stored 0 displays as 1.
            lblFori.Text = .Fori.Value + 1
            lblMatn.Text = .Matn_C_Tamas.Value
            lblNoe.Text = E_Get_Child(Me, .Code_SL_Noe.Value)
            lblElat.Text = E_Get_Child(Me, .Code_SL_Elat.Value)
            lblNatije.Text = E_Get_Child(Me, .Code_SL_Natije.Value)
            lblTel.Text = .Tel_C_Tamas.Value
            lblName.Text = MdlsPoblic.E_Public.Null_Load(.Name_C_Tamas.Value)

        End With
    End Sub
End Class
