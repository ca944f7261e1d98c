''' <summary>
''' A detail form that edits one row of the table named by TableName, keyed by ID_FF, holding an
''' item code, a unit price and a discount. The constructor filters the item picker, and Load fills
''' the controls when TableCode is positive and sets EditMode. Saving writes an Update or Insert,
''' clears the form back to new-row state and calls RENMENO on the owning form. Any price change
''' sets Price_Jame to the rounded unit price minus the discount.
''' </summary>
Public Class frm_K_Faktor_Dtl
    Dim TableCode As Long
    Dim TableName As String

    Dim Meform As Object
    Dim EditMode As Boolean = False
    Public Sub New(ByVal Meform As Object, ByVal TableCode As Long, ByVal TableName As String, ByVal Parent_Code As Long)

        Me.Meform = Meform
        Me.TableCode = TableCode
        Me.TableName = TableName

        InitializeComponent()
        Z_Amval.IS_Tekrar = True
        ' With a positive Parent_Code, items already in AT_Faktor_DTL stay selectable only under
        ' that parent. In both branches, items used by other rows of TableName are excluded, so
        ' the row being edited keeps its own item.
        If Parent_Code > 0 Then
            Z_Amval.SQL = " AND Code_Amval Not IN (Select Code_Amval From AT_Faktor_DTL Where Code_F <>" & Parent_Code & " Union Select Code_Amval From " & TableName & " Where ID_FF <> " & TableCode & ")"
        Else
            Z_Amval.SQL = " AND Code_Amval Not IN (Select Code_Amval From AT_Faktor_DTL Union Select Code_Amval From " & TableName & " Where ID_FF <> " & TableCode & ")"
        End If
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        lblHorof.Text = Nothing
        lblVahed.Text = Nothing
        ' A TableCode of zero means a new row, so nothing is loaded.
        If TableCode > 0 Then L_data()
    End Sub

    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Price_Vahed.Z_Change, Price_Takhfif.Z_Change

        If Sender.name = Price_Vahed.Name Then
            lblHorof.Text = Price_Vahed.z_Horof()
        End If
        ' Only unit price changes refresh the words label, but both fields recompute the total,
        ' e.g. 1000 - 250.4 = 749.6, rounded to 750.
        Price_Jame.z_Price = Math.Round(Price_Vahed.z_Price - Price_Takhfif.z_Price)

    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_Amval.Z_Change

        Dim Price As Double
        lblVahed.Text = RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Child(Code_AT_Vahed),Price_Amval From AT_Amval A Inner Join AT_Kala K On A.Code_Kala = K.Code_Kala Where Code_Amval = " & Val(Z_Amval.ID), Price, Nothing, Nothing, Nothing, Nothing)
        ' Only new rows take the item's default price, so editing keeps the stored price.
        If TableCode = 0 Then Price_Vahed.z_Price = Price


    End Sub

    Sub L_data()
        On Error GoTo L0

        Dim DB_Data As New DataSet
        Dim Tbl As DataTable

        If Not RALVELIN_Data.Open_Data(Me, DB_Data, "Select * from " & TableName & " Where ID_FF = " & TableCode, Nothing) Then Exit Sub

        Tbl = DB_Data.Tables("DB")
        ' With no matching row, EditMode stays False and saving inserts.
        If Tbl.Rows.Count = 0 Then Exit Sub

        EditMode = True
        Z_Amval.ID = Val(Tbl.Rows(0).Item("Code_Amval").ToString)
        Price_Vahed.z_Price = Val(Tbl.Rows(0).Item("Price"))
        Price_Takhfif.z_Price = Val(Tbl.Rows(0).Item("Takhfif"))


        ' Called directly to refresh the words label and the total from the loaded prices.
        Price_Vahed_Z_Change(Price_Vahed, Nothing)
        Tbl = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True)


    End Sub

    Private Function S_Data() As Boolean

        On Error GoTo L0
        Dim Sql As String = ""
        If EditMode = True Then
            Sql = " Update " & TableName & " Set "
            Sql = Sql & "  Code_Amval = " & Val(Z_Amval.ID)
            Sql = Sql & ", Price = " & Val(Price_Vahed.z_Price)
            Sql = Sql & ", Takhfif = " & Val(Price_Takhfif.z_Price)
            Sql = Sql & "  Where ID_FF =" & TableCode
        Else
            Sql = "Insert into " & TableName & " (Code_Amval  ,Price ,Takhfif) values("
            Sql = Sql & " " & Val(Z_Amval.ID)
            Sql = Sql & ", " & Val(Price_Vahed.z_Price)
            Sql = Sql & ", " & Val(Price_Takhfif.z_Price)
            Sql = Sql & ")"
        End If

        ' On failure the form is not cleared and the function returns False.
        If Not RALVELIN_Data.Sql_Command(Me, Sql, True) Then Exit Function
        Call Empty()
        Call Meform.RENMENO()
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True)


    End Function

    Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        Dim New_Code As Long
        Dim New_Form As New frm_T_Amval(0, New_Code)


        ' Only a positive New_Code selects an item; otherwise focus goes back to the picker.
        If New_Code > 0 Then
            Z_Amval.ID = New_Code
            Price_Vahed.Focus()
        Else
            Z_Amval.Focus()

        End If

    End Sub
    Private Sub Empty()

        Z_Amval.Clear()
        lblHorof.Text = ""
        lblVahed.Text = ""
        Price_Vahed.Clear()
        Price_Takhfif.Clear()
        Price_Jame.Clear()

        ' Must run before TableCode is reset, since Replace matches the old ID. Later entries are
        ' then filtered as new rows.
        Z_Amval.SQL = Replace(Z_Amval.SQL, " Where ID_FF <> " & TableCode & ")", " Where ID_FF <> 0)")
        TableCode = 0

        EditMode = False

    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If Not Z_Amval.Check_Validate() Then Exit Sub
        If Not Price_Vahed.Check_Validate(Nothing, True) Then Exit Sub
        Call S_Data()


        ' Focus returns to the picker whether or not the save succeeded.
        Z_Amval.Focus()
    End Sub

End Class
