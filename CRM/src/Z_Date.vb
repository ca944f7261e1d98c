''' <summary>
''' جعبه تاریخ شمسی برنامه؛ دکمه تقویم آن تقویم برنامه (frm_ST_G_Taghvim) را باز می کند.
''' </summary>
Public Class Z_Date
    Inherits RALVELIN.Tools.Z_Date
    Private Sub Calend_Clicks(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Z_Calend_Click
        ' A closed calendar gives Nothing and keeps the date already typed.
        Dim Picked As Object = Mdls_Amval.MDL_K_Taghvim(FindForm, Text)
        If Picked <> Nothing Then Text = CStr(Picked)
    End Sub
End Class
