' A dialog form that loads one A_Afzayesh row for editing, or proposes the next code for a new
' row, and writes the row back with a single INSERT or UPDATE. The constructor stores the key, and
' Load either calls L_Data or fills txtCode from Max_Data. Changing the price entry, Z_KH_DTL or
' any of the three radio buttons reruns Price_Data, which recomputes the shown totals from the
' AT_Amval row. Save validates the inputs and calls S_Data, and closes with Yes only when the
' write succeeds. Exit closes with No.
Imports System.Data
Imports System.Data.SqlClient
Public Class frm_A_Afzayesh
    Inherits RALVELIN.Tools.Form
    Private TableName As String
    ''' <summary>
    ''' Key of the row being edited. Zero means a new row, both in Frm_Load and in S_Data.
    ''' </summary>
    Private TableCode As Long
    Private EditMode As Boolean = False
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Both parameters are optional, so calling New() with no arguments opens the form for a new
    ''' row.
    ''' </summary>
    Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal TableName As String = Nothing)

        Me.TableName = TableName
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        MdlsPoblic.RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        ' Index 0 stands for the current user's own level, because S_Data stores Level_User plus
        ' this index. Setting it assumes Mdl_Lelvel_Local put at least one entry in the list.
        cmbUser.SelectedIndex = 0
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Z_Date1.Text = MeDate
        If TableCode > 0 Then
            L_Data()
        Else
            txtCode.Text = MdlsPoblic.RALVELIN_Data.Max_Data(Me, "A_Afzayesh", "Code_Afzayesh", 1)
        End If

    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Repeats the decision made in L_Data, which hides CmdSave when Mdl_Level_Enable refuses
        ' the row's level.
        If Not CmdSave.Visible Then Exit Sub
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not Price_Vahed.Check_Validate(Nothing, True) Then Exit Sub
        If Not Z_KH_DTL.Check_Validate() Then Exit Sub
        ' On a failed save DialogResult is left unchanged, so the form stays open.
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If


    End Sub

    Sub L_Data()
        ' Any runtime error jumps to ERR_L and is reported by Error_Box. Fields filled before the
        ' error keep their values.
        On Error GoTo ERR_L
        Dim DT_DB As New DataSet
        With MdlsPoblic.RALVELIN_Data
            If .Open_Data(Me, DT_DB, _
                          "Select * from A_Afzayesh Where Code_Afzayesh =" & TableCode _
                          , , "DB") = False Then Exit Sub
            Dim DT_Table As DataTable = DT_DB.Tables("DB")
            ' If no row matches, the form keeps the values set in Load and the constructor.
            If DT_Table.Rows.Count = 0 Then Exit Sub

            txtCode.Text = DT_Table.Rows(0).Item("Code_Afzayesh").ToString
            Z_Date1.Text = DT_Table.Rows(0).Item("Date_Afzayesh").ToString
            txtSharh.Text = DT_Table.Rows(0).Item("Matn_Afzayesh").ToString
            txtSN.Text = DT_Table.Rows(0).Item("SN_Afzayesh").ToString
            Z_KH_DTL.ID = MdlsPoblic.RALVELIN_Public.Null_Load(DT_Table.Rows(0).Item("Code_Amval"))
            ' Values 0, 1 and 2 map to RadioButton1 to 3, the same mapping S_Data uses when
            ' writing. Any other value leaves the radio buttons as they are.
            Select Case DT_Table.Rows(0).Item("Noe_Afzayesh")
                Case 0
                    RadioButton1.Checked = True
                Case 1
                    RadioButton2.Checked = True
                Case 2
                    RadioButton3.Checked = True
            End Select
            ' Type 1 is stored negated, so Abs gives back the positive amount that was entered.
            Price_Vahed.z_Price = Math.Abs(DT_Table.Rows(0).Item("Price_Afzayesh"))
            ' Turns the stored level back into a combo index relative to the user's level. For
            ' example, user level 3 and stored 5 give index 2. A stored level below the user's own
            ' is clamped to 0.
            If DT_Table.Rows(0).Item("Level_U") < MdlsPoblic.RALVELIN_User.z_User.Level_User Then
                cmbUser.SelectedIndex = 0
            Else
                cmbUser.SelectedIndex = DT_Table.Rows(0).Item("Level_U") - MdlsPoblic.RALVELIN_User.z_User.Level_User
            End If
            User_Info1.Z_Load(DT_Table.Rows(0).Item("Code_User"))
            If Not Mdls_Amval.Mdl_Level_Enable(Me, "", DT_Table.Rows(0).Item("Level_U"), False) Then
                CmdSave.Visible = False

            End If
        End With

        Exit Sub
ERR_L:
        MdlsPoblic.RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Text, True, "")
    End Sub

    Public Function S_Data() As Boolean

        With MdlsPoblic.RALVELIN_Data

            'Check Code
            If Not .Get_Code_Tekrar(Me, txtCode.Text, "A_Afzayesh", "Code_Afzayesh", TableCode) Then Return False
            ' If no radio button is checked, the price and the type both stay 0.
            Dim FInal_Price As Double
            Dim FInal_Noe As Integer
            If RadioButton1.Checked Then
                FInal_Price = Price_Vahed.z_Price
                FInal_Noe = 0
            End If
            If RadioButton2.Checked Then
                ' Type 1 is saved negated, so an entry of 250 is stored as -250.
                FInal_Price = Price_Vahed.z_Price * (-1)
                FInal_Noe = 1
            End If
            If RadioButton3.Checked Then
                FInal_Price = Price_Vahed.z_Price
                FInal_Noe = 2
            End If
            'Check & Get SQL Command 
            Dim SqlT As String = ""
            Dim sql_befor As String = ""
            Dim sql_after As String = ""

            ' Zero inserts. Otherwise the row whose current key is TableCode is updated, and its
            ' Code_Afzayesh may change to txtCode.
            If TableCode = 0 Then
                SqlT = "INSERT INTO A_Afzayesh (Code_Afzayesh ,Date_Afzayesh ,SN_Afzayesh ,Code_Amval ,Noe_Afzayesh ,Price_Afzayesh ,Matn_Afzayesh ,Level_U ,Code_User ,Date_Update ,BGN) "
                SqlT &= " VALUES( "
                SqlT &= "  " & txtCode.Z_Val & " "
                ' Single quotes are doubled so the text stays inside the SQL string literal.
                SqlT &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
                SqlT &= ",'" & Replace(txtSN.Text, "'", "''") & "' "
                SqlT &= ", " & Z_KH_DTL.ID & " "
                SqlT &= ", " & FInal_Noe
                SqlT &= ", " & FInal_Price
                SqlT &= ",'" & Replace(txtSharh.Text, "'", "''") & "' "
                ' Stored level is the user's level plus the combo index. For example, level 3 and
                ' index 2 give 5.
                SqlT &= ", " & MdlsPoblic.RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
                SqlT &= ", " & MdlsPoblic.RALVELIN_User.z_User.Code_User & " "
                ' Date_Update and BGN are written only on insert. The UPDATE branch leaves them
                ' unchanged.
                SqlT &= ",Getdate(),1)"

            Else
                SqlT = "Update A_Afzayesh Set "
                SqlT &= " Code_Afzayesh  = " & txtCode.Z_Val & " "
                SqlT &= ", Date_Afzayesh='" & Replace(Z_Date1.Text, "'", "''") & "' "
                SqlT &= ", SN_Afzayesh='" & Replace(txtSN.Text, "'", "''") & "' "
                SqlT &= ", Code_Amval= " & Z_KH_DTL.ID & " "
                SqlT &= ", Noe_Afzayesh= " & FInal_Noe
                SqlT &= ", Price_Afzayesh=" & FInal_Price
                SqlT &= ", Matn_Afzayesh='" & Replace(txtSharh.Text, "'", "''") & "' "
                SqlT &= ", Level_U= " & MdlsPoblic.RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
                SqlT &= ", Code_User= " & MdlsPoblic.RALVELIN_User.z_User.Code_User & " "
                SqlT &= " Where Code_Afzayesh = " & TableCode
            End If
            'SAVE DATA
            Dim Error_Save As String = ""
            ' sql_befor and sql_after are empty, so the batch is just SqlT. A failed command
            ' returns False, the function's default.
            If .Sql_Command(Me, sql_befor & vbCrLf & _
                                    SqlT & vbCrLf & _
                                    sql_after, True, Error_Save) = False Then Exit Function

            Return True
        End With
    End Function
    Private Sub Price_Data()
        With MdlsPoblic.RALVELIN_Data
            Dim Price_Amval, Price_ES As Double
            ' The query selects dbo.Get_Price_END and Price_ES for the current item. The result is
            ' taken as Price_ES, and Price_Amval is passed to the same call and later read by the
            ' type 2 branch.
            Price_ES = .Find_Dual_Data(Me, _
                                    "Select dbo.Get_Price_END(Code_Amval),Price_ES From AT_Amval Where Code_Amval= " & Z_KH_DTL.Val_ID, _
                                    Price_Amval)

            Price_Vahed.Enabled = True
            ' A Price_ES of zero clears both price boxes and leaves the entry enabled.
            If Price_ES = 0 Then
                Z_Price1.Clear()
                Price_Vahed.Clear()
                Exit Sub
            End If
            ' Type 0 adds and type 1 subtracts. With Price_ES 1000 and an entry of 200, the total
            ' becomes 1200 or 800.
            If RadioButton1.Checked Then Z_Price1.z_Price = Price_ES + Price_Vahed.z_Price
            If RadioButton2.Checked Then Z_Price1.z_Price = Price_ES - Price_Vahed.z_Price
            If RadioButton3.Checked Then
                ' Type 2 derives the amount itself and locks the entry. For example, 1000 and 700
                ' give an amount of 300 and a total of 700, so the total equals Price_Amval.
                Price_Vahed.z_Price = Price_ES - Price_Amval
                Price_Vahed.Enabled = False
                Z_Price1.z_Price = Price_ES - Price_Vahed.z_Price

            End If
        End With
    End Sub
    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Price_Vahed.Z_Change
        Price_Data()
    End Sub
    Private Sub Z_KH_DTL_Z_Change(ByVal sender As Object) Handles Z_KH_DTL.Z_Change
        Price_Data()
    End Sub

    ''' <summary>
    ''' Switching radio buttons raises CheckedChanged on both the cleared and the newly checked
    ''' button, so Price_Data runs twice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        Price_Data()
    End Sub

End Class
