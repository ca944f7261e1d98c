''' <summary>
''' On load, hides the form and calls subMain.Main only while MdlsDate.MeDate equals Nothing, then
''' closes the form in both branches.
''' </summary>
Public Class frm_ST_Load
    Private Sub frmLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MdlsDate.MeDate = Nothing Then
            Me.Visible = False
            subMain.Main()
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub
End Class
