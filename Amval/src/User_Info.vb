Imports RALVELIN.Data.Databank
''' <summary>نام کاربری که سند را آخرین بار ثبت یا اصلاح کرده است.</summary>
Public Class User_Info
    Inherits UserControl
    Private ReadOnly lbl_User As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight}

    Public Sub New()
        Controls.Add(lbl_User)
    End Sub
    Public Sub Z_Load(ByVal Code_User As Object)
        Dim Params() As RALVELIN_Parametr = {New RALVELIN_Parametr("@Code_User", SqlDbType.Int, Val(RALVELIN_Public.Null_Load(Code_User)))}
        lbl_User.Text = "کاربر: " & RALVELIN_Data.Find_Data(Me.FindForm, "Select Name_User From User_Setting Where Code_User = @Code_User", Params)
    End Sub
End Class
