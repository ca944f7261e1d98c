''' <summary>
''' Edits a single row of the table named in TableName. When TableCode is positive the row is loaded
''' and later saved with an Update; otherwise the form starts blank and saves with an Insert. The
''' unit price, discount, quantity and total controls recompute one another as they change, and
''' Enter moves focus field by field toward CmdSave. Before saving, CmdSave_Click checks the
''' required fields and looks for the two serial fields in other rows. After a successful save the
''' form clears itself and returns to insert mode, so further rows can be entered straight away.
''' </summary>
Public Class frm_KH_Khadamat_Dtl
    ''' <summary>
    ''' Meform is late-bound and must provide RENMENO.
    ''' </summary>
    Public TableCode As Long, TableName As String, Meform
    ''' <summary>
    ''' Set True only by L_data when the row is found. S_Data uses it to choose Update or Insert,
    ''' and Empty clears it.
    ''' </summary>
    Dim EditMode As Boolean = False
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles MyClass.FormClosing

    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        lblHorof.Text = Nothing
        lblVahed.Text = Nothing
        ' A zero or negative TableCode leaves the form empty for a new row.
        If TableCode > 0 Then L_data()
    End Sub

    Private Sub Price_Jame_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) _
    Handles Price_Jame.z_KeyPress
        If Val(txtNUM.Text) = 0 Then Exit Sub
        ' Derives the unit price from the total: Jame 1000, quantity 4 and discount 10 give
        ' Round(250 + 10) = 260. Math.Round uses banker's rounding, so 2.5 becomes 2. A zero
        ' quantity exits first to avoid dividing by zero.
        Price_Vahed.z_Price = Math.Round(Price_Jame.z_Price / Val(txtNUM.Text) + Price_Takhfif.z_Price)
    End Sub

    Private Sub TextBox_KeyPres(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtNUM.KeyPress, Z_KH_DTL.Z_KeyLost, txtSharh.KeyPress, Price_Vahed.Z_KeyLost, Price_Takhfif.Z_KeyLost, txtFild2.KeyPress, _
    txtFild1.KeyPress, Price_Jame.z_KeyPress
        Select Case sender.Name
            ' Key filtering for txtNUM runs before the Enter check, so every key typed there
            ' passes through MDL_Num_Adad.
            Case txtNUM.Name : RALVELIN_Public.MDL_Num_Adad(e, ".")
        End Select
        ' Only Enter moves focus; any other key stops here.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case Z_KH_DTL.Name : txtSharh.Focus() : If txtSharh.Text.Trim = "" Then txtSharh.Text = Z_KH_DTL.Text
            Case txtSharh.Name : txtNUM.Focus()
            ' A zero quantity keeps focus on txtNUM.
            Case txtNUM.Name : If Val(txtNUM.Text) = 0 Then Exit Sub Else Price_Vahed.Focus()
            Case Price_Vahed.Name : Price_Takhfif.Focus()
            Case Price_Takhfif.Name : txtFild1.Focus()
            Case txtFild1.Name : txtFild2.Focus()
            Case txtFild2.Name : CmdSave.Focus()
            Case Price_Jame.Name : CmdSave.Focus()
        End Select
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtNUM.GotFocus, txtSharh.GotFocus, txtFild2.GotFocus, txtFild1.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtNUM.LostFocus, txtSharh.LostFocus, txtFild2.LostFocus, txtFild1.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub

    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) _
    Handles Price_Vahed.z_Change, Price_Takhfif.z_Change
        ' The lblHorof text is refreshed only when the change comes from Price_Vahed.
        If Sender.name = Price_Vahed.Name Then lblHorof.Text = Price_Vahed.z_Horof(CType(1, RALVELIN.Public.Adad_To_Harf.Exchange))

        ' The inverse of the formula in Price_Jame_Z_Change: unit 260, discount 10 and quantity 4
        ' give (260 - 10) * 4 = 1000. An empty quantity gives Val 0 and so a total of 0.
        Price_Jame.z_Price = Math.Round((Price_Vahed.z_Price - Price_Takhfif.z_Price) * Val(txtNUM.Text))
    End Sub

    Private Sub txtNUM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtNUM.TextChanged
        ' Recomputes the total whenever the quantity text changes.
        Price_Vahed_Z_Change(Price_Vahed, e)
    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) _
    Handles Z_KH_DTL.Z_Change
        Dim Price As Long
        lblVahed.Text = RALVELIN_Data.Find_Dual_Data(Me, "Select Name_KH_Vahed,Price_DTL From KH_T_DTL Inner Join KH_Vahed On KH_Vahed.Code_KH_Vahed = KH_T_DTL.Code_KH_Vahed Where Code_KHS = " & Z_KH_DTL.ID, Price)
        ' The looked-up price is copied only when Price_Vahed is still 0, so a loaded or typed
        ' price is kept.
        If Price_Vahed.z_Price = 0 Then Price_Vahed.z_Price = Price

        If Me.txtSharh.Text = Nothing Then txtSharh.Text = Z_KH_DTL.Text

        ' Serial defaults are filled only for new rows (TableCode = 0) once a selection has text.
        If Z_KH_DTL.Text <> Nothing And TableCode = 0 Then
            txtFild1.Text = RALVELIN_Data.Max_Data(Me, "KH_Khadamat_DTL Where Code_KHS =" & Val(Z_KH_DTL.ID), "SN_KHS", 1)
            ' When the server name starts with that nine-character prefix, txtFild2 gets the first
            ' four digits of a rounded random number. Otherwise it comes from Max_Data over
            ' SN2_KHS for the same Code_KHS.
            If Mid(RALVELIN_Data.db_ServerName.ToUpper, 1, 9) = "AD-SERVER" Then
                Randomize()
                txtFild2.Text = Mid(CStr(Math.Round(Rnd() * 56464868)), 1, 4)
            Else
                txtFild2.Text = RALVELIN_Data.Max_Data(Me, "KH_Khadamat_DTL Where Code_KHS =" & Val(Z_KH_DTL.ID), "SN2_KHS", 1)
            End If
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo L0

        Dim ds As New DataSet
        ' A failed open or an empty result exits silently and leaves the form in insert mode.
        If RALVELIN_Data.Open_Data(Me, ds, "Select Code_KHS,Sharh,Num_KH,Price,SN_KHS,SN2_KHS,Takhfif from " & TableName & " Where ID_KH = " & TableCode, , "DB") = False Then Exit Sub
        With ds.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            Z_KH_DTL.ID = Val(.Rows(0)("Code_KHS").ToString)
            txtSharh.Text = .Rows(0)("Sharh").ToString
            txtNUM.Text = Val(.Rows(0)("Num_KH"))
            Price_Vahed.z_Price = Val(.Rows(0)("Price"))
            Price_Takhfif.z_Price = Val(.Rows(0)("Takhfif"))
            ' Called directly so Price_Jame and lblHorof reflect the loaded unit price, discount
            ' and quantity.
            Price_Vahed_Z_Change(Price_Vahed, Nothing)
            txtFild1.Text = .Rows(0)("SN_KHS").ToString
            txtFild2.Text = .Rows(0)("SN2_KHS").ToString
        End With
        Exit Sub
' Any error while loading is reported through Error_Box, and the method returns.
L0:     RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True)

    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim SQL As String = ""
        If EditMode Then
            SQL = " Update " & TableName & " Set "
            SQL &= "  Code_KHS = " & Val(Z_KH_DTL.ID)
            SQL &= ", Sharh = '" & txtSharh.Text.Trim.Replace("'", "''") & "'"
            ' The invariant culture keeps "." as the decimal separator in the SQL whatever the
            ' local settings are.
            SQL &= ", Num_KH = " & Val(txtNUM.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            SQL &= ", Price = " & Val(Price_Vahed.z_Price)
            SQL &= ", Takhfif = " & Val(Price_Takhfif.z_Price)
            SQL &= ", SN_KHS = '" & txtFild1.Text.Trim.Replace("'", "''") & "'"
            SQL &= ", SN2_KHS = '" & txtFild2.Text.Trim.Replace("'", "''") & "'"
            SQL &= "  Where ID_KH =" & TableCode
        Else
            SQL = "Insert into " & TableName & " (Code_KHS,Sharh,Num_KH,Price,Takhfif,SN_KHS,SN2_KHS) values("
            SQL &= " " & Val(Z_KH_DTL.ID)
            SQL &= ", '" & txtSharh.Text.Trim.Replace("'", "''") & "'"
            SQL &= ", " & Val(txtNUM.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            SQL &= ", " & Val(Price_Vahed.z_Price)
            SQL &= ", " & Val(Price_Takhfif.z_Price)
            SQL &= ", '" & txtFild1.Text.Trim.Replace("'", "''") & "'"
            SQL &= ", '" & txtFild2.Text.Trim.Replace("'", "''") & "'"
            SQL &= ")"
        End If
        ' On success the form is cleared and the owner refreshed through Meform.RENMENO. On failure
        ' the function returns False.
        If RALVELIN_Data.Sql_Command(Me, SQL, True) Then

            ' Empty resets TableCode and EditMode, so the next save inserts a new row.
            Empty()
            Meform.RENMENO()
            Return True
        End If
        Exit Function
' Errors raised while building or running the SQL are reported here, and the function then returns
' False.
L0:     RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True)
    End Function

    Private Sub Empty()
        Z_KH_DTL.Clear()
        txtSharh.Clear()
        txtNUM.Clear()
        lblHorof.Text = ""
        lblVahed.Text = ""
        txtFild1.Clear()
        txtFild2.Clear()
        Price_Vahed.Clear()
        Price_Takhfif.Clear()
        Price_Jame.Clear()
        ' Clearing TableCode here is what sends the next save down the Insert path of S_Data.
        TableCode = 0
        EditMode = False
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmdSave.Click
        ' Each failed check flags its control through EmptyError and cancels the save. Quantity
        ' and unit price must both be above zero.
        If Z_KH_DTL.Text = "" Then RALVELIN_Error.EmptyError(Z_KH_DTL, Z_KH_DTL.Caption) : Exit Sub
        If Val(txtNUM.Text) <= 0 Then RALVELIN_Error.EmptyError(txtNUM, " مقدار") : Exit Sub
        If Price_Vahed.z_Price <= 0 Then RALVELIN_Error.EmptyError(Price_Vahed, "مبلغ") : Exit Sub

        ' The owner is read late-bound and must expose TableCode. Rows whose Code_KH equals that
        ' value are left out of the duplicate checks below.
        Dim tmpX As Long, CodeFactor As Long = CObj(Owner).TableCode
        If txtFild1.Text <> "" Then
            tmpX = RALVELIN_Data.Find_Data(Me, "Select Code_KH From KH_Khadamat_DTL Where SN_KHS ='" & txtFild1.Text.Replace("'", "''") & "' AND Code_KH <>" & CodeFactor)
            ' A match in another row asks for confirmation, and any answer other than Yes cancels
            ' the save.
            If tmpX <> 0 Then If RALVELIN_Error.MDL_MsgBox("این فیلد قبلا در فاکتور شماره " & tmpX & " ذخیره شده؛ آیا مایل به ذخیره تکراری هستید؟", RALVELIN.[Error].RALVELIN_Error.Noe_Msgbox.MB_YESNO, "") <> MsgBoxResult.Yes Then Exit Sub
        End If

        If txtFild2.Text <> "" Then
            tmpX = RALVELIN_Data.Find_Data(Me, "Select Code_KH From KH_Khadamat_DTL Where SN2_KHS ='" & txtFild2.Text.Replace("'", "''") & "' AND Code_KH <>" & CodeFactor)
            If tmpX <> 0 Then If RALVELIN_Error.MDL_MsgBox("این فیلد قبلا در فاکتور شماره " & tmpX & " ذخیره شده؛ آیا مایل به ذخیره تکراری هستید؟", RALVELIN.[Error].RALVELIN_Error.Noe_Msgbox.MB_YESNO, "") <> MsgBoxResult.Yes Then Exit Sub
        End If

        ' The Boolean result is ignored. Focus returns to Z_KH_DTL whether or not the save
        ' succeeded.
        S_Data()
        Z_KH_DTL.Focus()
    End Sub

    Private Sub Price_Jame_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Price_Jame.z_KeyPress
    End Sub
End Class
