' Edits one ST_Taghvim row holding a type index, a month/day date, a holiday index and a text. On
' load, a positive TableCode reads the row through L_data and sets EditMode, and an empty
' TableName gives a default date. Saving needs non-empty text and no other row with the same type
' and date. S_Data then writes an Update when EditMode is set, otherwise an Insert, and sets
' DialogResult to Yes on success.
Imports RALVELIN.Tools
Imports RALVELIN.Data
Imports RALVELIN.Error
Public Class frm_ST_Taghvim
    Private TableCode As Long
    Private TableName As String
    Private EditMode As Boolean = False
    Public SetFoucos As Boolean = True

    Public TextColor As Color
    Public SelectColor As Color = Color.LightCyan
    Public LBLColor As Color

    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal TableName As String = Nothing)

        ' This call is required by the Windows Form Designer.
        Me.TableName = TableName
        Me.TableCode = TableCode
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Keeps the combo's original BackColor before any focus handling changes colours.
        TextColor = cmb_Noe.BackColor

        cmb_Noe.SelectedIndex = 0
        cmb_Tatil.SelectedIndex = 0

        ' Without a passed date, the first four characters of MeDate are replaced by the fixed
        ' year 1999, so only month and day come from today.
        If TableName = "" Then TableName = "1999" & Mid(MdlsDate.MeDate, 5)
        Z_Date1.Text = TableName
        If TableCode > 0 Then L_data()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        Dim dt As String
        If txtMatn.Text = "" Then
            RALVELIN_Error.EmptyError(txtMatn, Label4.Text, "")
            Exit Sub
        End If

        ' Mid(...,6) drops the "1999/" prefix, so "1999/07/15" is compared as "07/15". ID_STG <>
        ' TableCode excludes the row being edited. For a new entry TableCode is 0, so every row of
        ' that type and date counts.
        dt = RALVELIN_Data.Find_Data(Me, "Select Matn From ST_Taghvim Where ID_STG <> " & Val(TableCode) & " AND Noe_STG =" & cmb_Noe.SelectedIndex & " And Date_STG ='" & Replace(Mid(Z_Date1.Text, 6), "'", "''") & "'")
        If dt <> vbNullString Then
            ' Shows the Matn of the clashing row under the message.
            RALVELIN_Error.MDL_MsgBox("اين تاريخ قبلا ذخيره شده است" & vbCrLf & dt, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "")
            Exit Sub
        End If

        S_Data()
        cmb_Noe.Focus()
    End Sub
    Public Sub L_data()
        On Error GoTo L0

        Dim DS As New DataSet, dt As DataTable
        If Not RALVELIN_Data.Open_Data(Me, DS, "Select * from ST_Taghvim Where ID_STG = " & TableCode, , "DB") Then Exit Sub
        dt = DS.Tables("DB")
        If dt.Rows.Count = 0 Then Exit Sub
        ' Switches S_Data from Insert to Update for this TableCode.
        EditMode = True
        cmb_Noe.SelectedIndex = dt.Rows(0).Item("Noe_STG")
        ' Restores the fixed year prefix that saving strips off.
        Z_Date1.Text = "1999/" & dt.Rows(0).Item("Date_STG").ToString
        cmb_Tatil.SelectedIndex = dt.Rows(0).Item("Noe_Tatil")
        txtMatn.Text = dt.Rows(0).Item("Matn").ToString
        dt = Nothing

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim sql As String = ""
        If EditMode Then
            sql = " Update ST_Taghvim Set "
            sql &= " Noe_STG = " & Val(cmb_Noe.SelectedIndex)
            sql &= ",Date_STG = '" & Replace(Mid(Z_Date1.Text, 6), "'", "''") & "'"
            sql &= ",Noe_Tatil = " & Val(cmb_Tatil.SelectedIndex)
            sql &= ",Matn = '" & Replace(txtMatn.Text.Trim, "'", "''") & "'"
            sql &= ",Name_Noe_STG = '" & cmb_Noe.Text & "'"
            sql &= ",Name_Noe_Tatil = '" & cmb_Tatil.Text & "'"
            sql &= " Where ID_STG =" & TableCode
        Else
            sql = "Insert into ST_Taghvim(Noe_STG,Date_STG,Noe_Tatil,Matn,Name_Noe_STG,Name_Noe_Tatil) values(" & Val(cmb_Noe.SelectedIndex)
            sql &= ",'" & Replace(Mid(Z_Date1.Text, 6), "'", "''") & "' "
            sql &= "," & Val(cmb_Tatil.SelectedIndex) & " "
            sql &= ",'" & Replace(txtMatn.Text.Trim, "'", "''") & "' "
            sql &= ",'" & cmb_Noe.Text & "' "
            sql &= ",'" & cmb_Tatil.Text & "' "
            sql &= ")"
        End If

        ' On failure the function returns False and DialogResult stays unchanged.
        If Not RALVELIN_Data.Sql_Command(Me, sql) Then Exit Function
        ' Lets the caller detect a successful save.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True

' Reached only through On Error, since the successful path returns above.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

    ''' <summary>
    ''' Enter moves focus through type, date, holiday and text in that order. Enter in txtMatn
    ''' matches no case and does nothing.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_Noe.KeyPress, Z_Date1.Z_KeyLost, cmb_Tatil.KeyPress, txtMatn.KeyPress
        If Not e.KeyChar = Chr(13) Then Exit Sub
        Select Case sender.Name
            Case cmb_Noe.Name : Z_Date1.Focus()
            Case Z_Date1.Name : cmb_Tatil.Focus()
            Case cmb_Tatil.Name : txtMatn.Focus()
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.GotFocus
        Mdl_GotFocus(sender, SetFoucos)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.LostFocus
        Mdl_LostFocus(sender, SetFoucos)
    End Sub

End Class
