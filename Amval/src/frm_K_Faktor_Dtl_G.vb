' Adds a range of asset codes to a detail table named at construction, priced either from the
' typed unit price and discount or from each asset's stored price. The constructor builds one SQL
' filter that excludes assets already in AT_Faktor_DTL or in the target table, and both pickers
' share it. Saving reuses that filter, first to count the matching assets and then to insert them,
' so the confirmed count and the inserted rows use the same conditions. A successful insert closes
' the dialog with DialogResult.Yes.
Imports RALVELIN.Error.RALVELIN_Error


Public Class frm_K_Faktor_Dtl_G

    Private TableName As String
    Dim EditMode As Boolean = False

    Public Sub New(ByVal TableName As String, ByVal Parent_Code As Long)

        Me.TableName = TableName

        InitializeComponent()

        ' A Parent_Code of zero or less excludes every asset in AT_Faktor_DTL. A positive one
        ' still allows assets that sit only on that parent's rows.
        If Parent_Code > 0 Then
            Z_Amval1.SQL = " AND Code_Amval Not IN (Select Code_Amval From AT_Faktor_DTL Where Code_F <>" & Parent_Code & " Union Select Code_Amval From " & TableName & ")"
        Else
            Z_Amval1.SQL = " AND Code_Amval Not IN (Select Code_Amval From AT_Faktor_DTL Union Select Code_Amval From " & TableName & ")"
        End If
        Z_Amval2.SQL = Z_Amval1.SQL
    End Sub

    Private Sub Frm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        lblHorof.Text = Nothing
        lblVahed1.Text = Nothing
        lblVahed2.Text = Nothing
    End Sub

    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Price_Vahed.Z_Change, Price_Takhfif.Z_Change
        If Sender.name = Price_Vahed.Name Then lblHorof.Text = Price_Vahed.z_Horof()

        ' The total is the unit price minus the discount, so 1000 and 150 give 850. Only a unit
        ' price change refreshes the amount-in-words label.
        Price_Jame.z_Price = Price_Vahed.z_Price - Price_Takhfif.z_Price
    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_Amval1.Z_Change
        lblVahed1.Text = RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Child(Code_AT_Vahed) From AT_Amval A Inner Join AT_Kala K On A.Code_Kala = K.Code_Kala Where Code_Amval = " & Val(Z_Amval1.ID))
    End Sub
    Private Sub Z_S_Kala_Z_Change2(ByVal sender As Object) Handles Z_Amval2.Z_Change
        lblVahed2.Text = RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Child(Code_AT_Vahed) From AT_Amval A Inner Join AT_Kala K On A.Code_Kala = K.Code_Kala Where Code_Amval = " & Val(Z_Amval2.ID))
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo ER
        Dim Sql As String = ""

        Sql = "Insert into " & TableName & " (Code_Amval  ,Price ,Takhfif) Select "
        Sql = Sql & " Code_Amval "
        ' When CHB_Price is checked, each row takes its own Price_Amval and a zero discount
        ' instead of the typed values.
        Sql = Sql & ", " & IIf(CHB_Price.Checked = False, Val(Price_Vahed.z_Price), " Price_Amval ")
        Sql = Sql & ", " & IIf(CHB_Price.Checked = False, Val(Price_Takhfif.z_Price), " 0 ")

        ' The range includes both picked codes, and appending the shared filter limits the insert
        ' to the rows counted in CmdSave_Click.
        Sql = Sql & " From AT_Amval Where Code_Amval Between " & CLng(Val(Z_Amval1.ID)) & " AND " & CLng(Val(Z_Amval2.ID))
        Sql = Sql & Z_Amval1.SQL

        If RALVELIN_Data.Sql_Command(Me, Sql) = False Then Return False

        Me.DialogResult = Windows.Forms.DialogResult.Yes

        Return True
' After reporting the error, the function falls through and returns the default False.
ER:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If Z_Amval1.Check_Validate = False Then Exit Sub
        If Z_Amval2.Check_Validate = False Then Exit Sub
        If Price_Vahed.Check_Validate = False Then Exit Sub

        Dim Temp As Long = RALVELIN_Data.Find_Data(Me, "Select Count(*) From AT_Amval Where Code_Amval Between " & CLng(Val(Z_Amval1.ID)) & " AND " & CLng(Val(Z_Amval2.ID)) & Z_Amval1.SQL)

        ' A count of zero stops the save before the confirmation prompt.
        If Temp > 0 = False Then RALVELIN_Error.MDL_MsgBox("تعداد انتخابی معتبر نمی باشد", 0, "", 0) : Exit Sub

        Dim n = RALVELIN_Error.MDL_MsgBox("مایل به ذخیره " & Temp & " عدد اموال هستید؟", 5, Me.Text, 0)
        ' Only a reply code of 6 continues to the insert.
        If Not n = 6 Then Exit Sub

        S_Data()
    End Sub

    Private Sub CHB_Price_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Price.CheckedChanged
        ' The price inputs are disabled while stored asset prices are used.
        GroupBox3.Enabled = CHB_Price.Checked = False
    End Sub
End Class
