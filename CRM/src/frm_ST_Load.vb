''' <summary>
''' Form with an empty Load handler, which MdlsDate passes to the server-time query.
''' </summary>
Public Class frm_ST_Load

    Private Sub frmLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
