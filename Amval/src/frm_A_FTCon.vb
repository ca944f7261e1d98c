' Asks for a validated person in Z_Personel, opens frm_A_Tahvil for the stored Code_Faktor, and
' passes that dialog's outcome back as Yes or No.
Imports RALVELIN.Data
Public Class frm_A_FTCon
    Private Code_Faktor As Long

    Public Sub New(ByVal Code_Faktor As Long)
        MyBase.New()
        Me.Code_Faktor = Code_Faktor
        Me.InitializeComponent()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' If validation fails, DialogResult stays unset, so the form stays open.
        If Not Z_Personel.Check_Validate Then Exit Sub
        ' Code_Anbar comes from the AT_Faktor row whose Code_F equals Code_Faktor, converted with
        ' CLng.
        Dim frm As New frm_A_Tahvil(Z_Personel.Val_ID, Code_Faktor, CLng(RALVELIN_Data.Find_Dual_Data(Me, "Select Code_Anbar From AT_Faktor Where Code_F = " & Code_Faktor)))
        If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

End Class
