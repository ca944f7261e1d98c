''' <summary>
''' Shows a list of paraf rows for one note code and one Tamas_Erja code. The caller can place the
''' form at a chosen screen position. On load, the rows are fetched through Cls_Paraf and bound to
''' MSH_Tamas.
''' </summary>
Public Class frm_E_Paraf_List
    Private xTop, xLeft As Integer
    Private Code_C_Notes As Long
    Private Code_C_Tamas_Erja As Long
    Private xCls_Object As Cls_Paraf = New Cls_Paraf()

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Both codes and the position are stored before InitializeComponent runs, because they are
    ''' only read later, in the Load handler.
    ''' </summary>
    Public Sub New(ByVal xTop As Integer, ByVal xLeft As Integer, ByVal Code_C_Notes As Long, ByVal Code_C_Tamas_Erja As Long)
        ' این فراخوانی توسط طراح فرم مورد نیاز است.
        Me.xLeft = xLeft
        Me.xTop = xTop
        Me.Code_C_Tamas_Erja = Code_C_Tamas_Erja
        Me.Code_C_Notes = Code_C_Notes
        'InitializeComponent را بعد از فراخوان افزوده کنید.
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The saved position is applied only when xLeft is positive. With xLeft 0, even a nonzero
        ' xTop is ignored and the default placement is kept.
        If Me.xLeft > 0 Then
            Me.Top = xTop
            Me.Left = xLeft
        End If
        Me.RENMENO()
    End Sub

    Sub RENMENO()
        Dim dt As New DataTable

        Dim Prams_Load As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection()

        dt = xCls_Object.RENMENO_Parafs(Me,
                   Me.Code_C_Notes,
                   Me.Code_C_Tamas_Erja)
        ' A Nothing result leaves MSH_Tamas unchanged instead of binding it.
        If dt IsNot Nothing Then
            MSH_Tamas.Initialize_DB(dt, False, "", "", "")
        End If
    End Sub

End Class
