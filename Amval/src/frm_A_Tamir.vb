Imports RALVELIN.Public.User
''' <summary>
''' Edits one A_Tamir row, either a new one or the row whose Code_Tamir is passed to the
''' constructor, and reports the outcome to the caller through DialogResult. The constructor stores
''' the code and fills cmbUser. The Load handler then either reads the row with L_Data or asks
''' Max_Data for a code for a new row. CmdSave_Click validates the inputs before S_Data writes them.
''' TableCode picks the mode throughout: zero means INSERT, and a positive value means load and
''' UPDATE that row. Level_U is kept as the user's own level plus the cmbUser index, so L_Data and
''' S_Data must stay the inverse of each other.
''' </summary>
Public Class frm_A_Tamir
    Dim TableName As String
    Dim TableCode As Long
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' No tells the caller nothing was saved; Yes is set only after a successful save.
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub


    ''' <summary>
    ''' The default TableCode of zero puts the form in new-record mode.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal TableName As String = Nothing)
        Me.TableName = TableName
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        MdlsPoblic.RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        ' Index 0 stands for the user's own level, because S_Data adds the index to Level_User.
        cmbUser.SelectedIndex = 0
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Z_Date1.Text = MdlsDate.MeDate
        If TableCode > 0 Then
            L_Data()
        Else
            txtCode.Text = MdlsPoblic.RALVELIN_Data.Max_Data(Me, "A_Tamir", "Code_Tamir", 1)
        End If
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' L_Data hides the button when Mdl_Level_Enable returns False for the record's level, and
        ' this check blocks saving even if the handler is reached another way.
        If CmdSave.Visible = False Then Exit Sub
        If txtCode.Check_Validate(Nothing) = False Then Exit Sub
        If Price_Vahed.Check_Validate(Nothing, True) = False Then Exit Sub
        If Z_KH_DTL.Check_Validate() = False Then Exit Sub

        If S_Data() Then
            DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub
    Dim EditMode As Boolean = False
    Sub L_Data()
        On Error GoTo ErorHand
        Dim ds As New DataSet, dt As DataTable
        ' If the query fails or finds no row, the form keeps the values set at load.
        If MdlsPoblic.RALVELIN_Data.Open_Data(Me, ds, "Select * from A_Tamir Where Code_Tamir =" & TableCode, Nothing, "DB") = False Then Exit Sub
        dt = ds.Tables("DB")
        If dt.Rows.Count = 0 Then Exit Sub
        txtCode.Text = dt.Rows(0).Item("Code_Tamir").ToString
        Z_Date1.Text = dt.Rows(0).Item("Date_Tamir").ToString
        txtSharh.Text = dt.Rows(0).Item("Matn_Tamir").ToString
        txtSN.Text = dt.Rows(0).Item("SN_Tamir").ToString
        Z_KH_DTL.ID = MdlsPoblic.RALVELIN_Public.Null_Load(dt.Rows(0).Item("Code_Amval"))


        ' Only 1 and 0 are mapped; any other value leaves the radio buttons as designed.
        Select Case dt.Rows(0).Item("Noe_Tamir")
            Case 1
                RadioButton1.Checked = True
            Case 0
                RadioButton2.Checked = True
        End Select
        Price_Vahed.z_Price = dt.Rows(0).Item("Price_Tamir").ToString


        ' Example: with Level_User 3, a stored Level_U of 5 selects index 2, and saving writes
        ' 3+2=5 again. A stored 2 selects index 0, so saving would write 3.
        If dt.Rows(0).Item("Level_U") < MdlsPoblic.RALVELIN_User.z_User.Level_User Then
            cmbUser.SelectedIndex = 0
        Else
            cmbUser.SelectedIndex = dt.Rows(0).Item("Level_U") - MdlsPoblic.RALVELIN_User.z_User.Level_User
        End If
        User_Info1.Z_Load(dt.Rows(0).Item("Code_User"))
        If Mdls_Amval.Mdl_Level_Enable(Me, "", CType(dt.Rows(0).Item("Level_U"), ZS_User_Levle), False) = False Then CmdSave.Visible = False


        dt = Nothing
        Exit Sub
' Any runtime error while loading is shown through Error_Box instead of being raised.
ErorHand:
        MdlsPoblic.RALVELIN_Error.Error_Box(Err, Me, "L_Data_" + Me.Text, True, "")
    End Sub

    Function S_Data() As Boolean
        ' A False result from Get_Code_Tekrar stops the save before any SQL is built.
        If Not MdlsPoblic.RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "A_Tamir", "Code_Tamir", TableCode) Then Return False
        Dim Str_Up As String = "", Str_Tabdil As String = "", Str_INSERT As String = ""
        '----------  InSert Command  ------------
        If TableCode = 0 Then
            Str_Up = "INSERT INTO A_Tamir (Code_Tamir ,Date_Tamir ,SN_Tamir ,Code_Amval ,Noe_Tamir ,Price_Tamir ,Matn_Tamir ,Level_U ,Code_User ,Date_Update ,BGN) "
            Str_Up += " VALUES( "
            Str_Up += "  " & txtCode.Z_Val & " "
            ' Single quotes in text are doubled so they stay inside the SQL string literal.
            Str_Up += ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
            Str_Up += ",'" & Replace(txtSN.Text, "'", "''") & "' "
            Str_Up += ", " & Z_KH_DTL.ID & " "

            Str_Up = Str_Up & ", " & IIf(RadioButton1.Checked, 1, 0)
            Str_Up += ", " & Price_Vahed.z_Price
            Str_Up += ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            Str_Up += ", " & MdlsPoblic.RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            Str_Up += ", " & MdlsPoblic.RALVELIN_User.z_User.Code_User & " "
            ' The server's Getdate() stamps Date_Update and BGN is set to 1 on insert only; the
            ' UPDATE branch leaves both columns unchanged.
            Str_Up += ",Getdate(),1)"

            '----------  Update Command  ------------
        Else
            Str_Up = "Update A_Tamir Set "
            Str_Up += " Code_Tamir  = " & txtCode.Z_Val & " "
            Str_Up += ", Date_Tamir='" & Replace(Z_Date1.Text, "'", "''") & "' "
            Str_Up += ", SN_Tamir='" & Replace(txtSN.Text, "'", "''") & "' "
            Str_Up += ", Code_Amval= " & Z_KH_DTL.ID & " "
            Str_Up = Str_Up & ", Noe_Tamir= " & IIf(RadioButton1.Checked, 1, 0)
            Str_Up += ", Price_Tamir=" & Price_Vahed.z_Price
            Str_Up += ", Matn_Tamir='" & Replace(txtSharh.Text, "'", "''") & "' "
            Str_Up += ", Level_U= " & MdlsPoblic.RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            Str_Up += ", Code_User= " & MdlsPoblic.RALVELIN_User.z_User.Code_User & " "

            ' The WHERE clause uses the loaded TableCode, so the edit may change Code_Tamir
            ' itself.
            Str_Up += " Where Code_Tamir = " & TableCode

        End If

        ' Str_Tabdil and Str_INSERT stay empty, so only Str_Up runs. When Sql_Command fails, the
        ' function falls through and returns False.
        If MdlsPoblic.RALVELIN_Data.Sql_Command(Me, Str_Tabdil & vbNewLine & Str_Up & vbNewLine & Str_INSERT, True, "", Nothing) = False Then
        Else
            Return True
        End If
    End Function

End Class
