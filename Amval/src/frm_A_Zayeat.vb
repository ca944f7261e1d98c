' A dialog form that creates or edits one record in the A_Zayeat table. Each record is tied to an
' asset chosen in Z_KH_DTL and to a warehouse chosen in Z_Anbar. A nonzero TableCode given to the
' constructor selects edit mode: Load then fills the controls through L_Data, while a new record
' is offered the next free code. Save validates the controls and calls S_Data, which writes an
' INSERT or UPDATE, and the dialog returns Yes only when that write succeeds. Changing the asset
' recalculates prices through Price_Data.
Imports RALVELIN.Public.User

Public Class frm_A_Zayeat
    Dim TableName As String
    Dim TableCode As Long
    Dim EditMode As Boolean = False

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' A TableCode of 0 means a new record. cmbUser must hold at least one item once it is filled,
    ''' because index 0 is selected right away.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal TableName As String = Nothing)
        Me.TableName = TableName
        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        RALVELIN_User.Mdl_Lelvel_Local(Me.cmbUser, False)
        Me.cmbUser.SelectedIndex = 0

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Z_Date1.Text = MeDate
        If TableCode > 0 Then
            ' In edit mode the filter also admits the asset already stored on this record, so it
            ' stays selectable even if V_Jamdar no longer lists it.
            Z_KH_DTL.SQL = "AND (Code_Amval in (Select Code_Amval From V_Jamdar) OR Code_Amval in (Select Code_Amval From A_Zayeat Where Code_Zayeat =" & TableCode & ")) "
            L_Data()
        Else
            Z_KH_DTL.SQL = "AND Code_Amval in (Select Code_Amval From V_Jamdar) "
            Me.txtCode.Text = RALVELIN_Data.Max_Data(Me, "A_Zayeat", "Code_Zayeat", 1)
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' L_Data hides this button when the user's level may not edit the record. This check keeps
        ' a direct call from saving anyway.
        If Not Me.CmdSave.Visible Then Return
        If Not Me.txtCode.Check_Validate(Nothing) Then Return
        If Not Me.Price_Vahed.Check_Validate(Nothing, True) Then Return
        If Not Me.Z_KH_DTL.Check_Validate() Then Return
        If Not Me.Z_Anbar.Check_Validate() Then Return
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Public Sub L_Data()
        On Error GoTo Err_Renamed
        Dim DT As New DataSet
        ' If the query fails or returns no row, the controls keep the values Load gave them.
        If Not RALVELIN_Data.Open_Data(Me, DT, "Select * from A_Zayeat Where Code_Zayeat =" & TableCode, Nothing, "DB") Then Exit Sub
        With DT.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            Me.txtCode.Text = .Rows(0)("Code_Zayeat").ToString
            Me.Z_Date1.Text = .Rows(0)("Date_Zayeat").ToString
            Me.txtSharh.Text = .Rows(0)("Matn_Zayeat").ToString
            Me.txtSN.Text = .Rows(0)("SN_Zayeat").ToString
            Me.Z_KH_DTL.ID = .Rows(0)("Code_Amval")
            Me.Z_Anbar.ID = .Rows(0)("Code_Anbar")
            ' The stored price is shown as its absolute value.
            Me.Price_Vahed.z_Price = Math.Abs(.Rows(0)("Price_Zayeat"))
            ' The cmbUser index is an offset from the current user's level. For example, user
            ' level 2 with a stored Level_U of 4 gives index 2, and a stored level below the
            ' user's is shown as 0. S_Data reverses this by adding the index back.
            If .Rows(0)("Level_U") < RALVELIN_User.z_User.Level_User Then
                Me.cmbUser.SelectedIndex = 0
            Else
                Me.cmbUser.SelectedIndex = .Rows(0)("Level_U") - RALVELIN_User.z_User.Level_User
            End If
            Me.User_Info1.Z_Load(.Rows(0)("Code_User"))
            If Not Mdl_Level_Enable(Me, "", .Rows(0)("Level_U"), False) Then Me.CmdSave.Visible = False
        End With
        Exit Sub
Err_Renamed:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Public Function S_Data() As Boolean
        ' Nothing is written when the duplicate-code check on the typed code returns False.
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, Me.txtCode.Text, "A_Zayeat", "Code_Zayeat", TableCode) Then Return False
        Dim Mablagh As Double = Me.Price_Vahed.z_Price
        Dim Sh1 As String = ""
        Dim Sh2 As String = ""
        Dim Sh3 As String = ""
        If Me.TableCode = 0 Then
            Sh1 = "INSERT INTO A_Zayeat (Code_Zayeat ,Date_Zayeat ,SN_Zayeat ,Code_Amval ,Code_Anbar,Price_Zayeat ,Matn_Zayeat ,Level_U ,Code_User ,Date_Update ,BGN) "
            Sh1 &= " VALUES( "
            Sh1 &= "  " & Me.txtCode.Z_Val & " "
            ' Single quotes in text values are doubled so they stay inside the SQL literal.
            ' Numeric values are concatenated as they are.
            Sh1 &= ",'" & Replace(Me.Z_Date1.Text, "'", "''") & "' "
            Sh1 &= ",'" & Replace(Me.txtSN.Text, "'", "''") & "' "
            Sh1 &= ", " & Me.Z_KH_DTL.ID & " "
            Sh1 &= ", " & Me.Z_Anbar.ID & " "
            Sh1 &= ", " & Mablagh
            Sh1 &= ",'" & Replace(Me.txtSharh.Text, "'", "''") & "' "
            Sh1 &= ", " & RALVELIN_User.z_User.Level_User + Me.cmbUser.SelectedIndex & " "
            Sh1 &= ", " & RALVELIN_User.z_User.Code_User & " "
            Sh1 &= ",Getdate(),1)"
        Else
            Sh1 = "Update A_Zayeat Set "
            Sh1 &= " Code_Zayeat  = " & Me.txtCode.Z_Val & " "
            Sh1 &= ", Date_Zayeat='" & Replace(Me.Z_Date1.Text, "'", "''") & "' "
            Sh1 &= ", SN_Zayeat='" & Replace(Me.txtSN.Text, "'", "''") & "' "
            Sh1 &= ", Code_Amval= " & Me.Z_KH_DTL.ID & " "
            Sh1 &= ", Code_Anbar= " & Me.Z_Anbar.ID & " "
            Sh1 &= ", Price_Zayeat=" & Mablagh
            Sh1 &= ", Matn_Zayeat='" & Replace(Me.txtSharh.Text, "'", "''") & "' "
            Sh1 &= ", Level_U= " & RALVELIN_User.z_User.Level_User + Me.cmbUser.SelectedIndex & " "
            Sh1 &= ", Code_User= " & RALVELIN_User.z_User.Code_User & " "
            ' The row is matched on the code it was loaded with, so Code_Zayeat itself can be
            ' changed.
            Sh1 &= " Where Code_Zayeat = " & Me.TableCode
        End If
        ' Sh2 and Sh3 are empty, so only Sh1 is executed.
        If Not RALVELIN_Data.Sql_Command(Me, Sh2 & vbNewLine & Sh1 & vbNewLine & Sh3, True, "", Nothing) Then Return False
        Return True
    End Function

    Private Sub Price_Data()
        Dim P_A, P_E As Double
        ' The query returns the asset's end price and Price_ES. For example, P_E 1000 and P_A 300
        ' set Price_Vahed to 700 and lock it, and Z_Price1 to 300. A P_E of 0 clears both fields.
        P_E = RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Price_END(Code_Amval),Price_ES From AT_Amval Where Code_Amval= " & Me.Z_KH_DTL.Val_ID, P_A, Nothing, Nothing, Nothing, Nothing)
        If P_E = 0 Then
            Z_Price1.Clear()
            Me.Price_Vahed.Clear()
        Else
            Me.Price_Vahed.z_Price = P_E - P_A
            Me.Price_Vahed.Enabled = False
            Me.Z_Price1.z_Price = P_E - Me.Price_Vahed.z_Price
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the selected asset.
    ''' </summary>
    Private Sub Z_KH_DTL_Z_Change(ByVal sender As Object) Handles Z_KH_DTL.Z_Change
        Price_Data()
    End Sub
End Class
