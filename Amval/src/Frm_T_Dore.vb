''' <summary>
''' Edits one row of the AT_Dore table: two percentages and three account IDs, keyed by Code_Dore. A
''' positive code from the constructor loads that row when the form opens. Otherwise txtCode is
''' filled from RALVELIN_Data.Max_Data on Code_Dore. Saving sends an UPDATE if loading found the row
''' and an INSERT otherwise. The dialog returns Yes only when Sql_Command reports success.
''' </summary>
Public Class frm_T_Dore

    Dim TableCode As Int64
    ''' <summary>
    ''' Only L_data sets this, and only when the row exists, so a positive code with no matching row
    ''' still saves as an insert.
    ''' </summary>
    Dim EditMode As Boolean = False

    Public Sub New(ByVal TableCode As Int64)
        MyBase.new()
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            Call L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Dore", "Code_Dore", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' A failed check on the code box leaves the form open with nothing written.
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim DsL As New DataSet

        If RALVELIN_Data.Open_Data(Me, DsL, "Select * from AT_Dore Where Code_Dore = " & TableCode, , "DB") = False Then
            Exit Sub
        End If

        With DsL.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub

            EditMode = True

            txtCode.Text = .Rows(0).Item(0)

            txt_Mal.Text = Val(.Rows(0).Item("Darsad_Mal"))
            txtAvarez.Text = Val(.Rows(0).Item("Darsad_Avarez"))
            Z_ACC1.ID = .Rows(0).Item("ACC_Mal")
            Z_ACC2.ID = .Rows(0).Item("ACC_Avarez")
            Z_ACC3.ID = .Rows(0).Item("ACC_Takhfif")

        End With
        Exit Sub
' Any error while loading is reported through Error_Box, tagged with the form caption.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        Dim str As String = ""
        If EditMode Then
            str = " Update AT_Dore Set "

            str += "Code_Dore = " & txtCode.Z_Val()
            str += ",Darsad_Mal = " & Val(txt_Mal.Text)
            ' Account IDs are quoted with single quotes doubled. Percentages go in as bare numbers
            ' from Val, so "12.5" gives 12.5 and "abc" gives 0.
            str += ",ACC_Mal = '" & Replace(Z_ACC1.ID & "", "'", "''") & "'"

            str += ",Darsad_Avarez = " & Val(txtAvarez.Text)
            str += ",ACC_Avarez = '" & Replace(Z_ACC2.ID & "", "'", "''") & "'"

            str += ",ACC_Takhfif = '" & Replace(Z_ACC3.ID & "", "'", "''") & "'"

            str += ",Date_Update = Getdate()"
            ' The filter uses the code the form opened with, so editing txtCode changes the row's
            ' key.
            str += " Where Code_Dore =" & TableCode
        Else
            str = "Insert into AT_Dore (Code_Dore,Darsad_Mal,Darsad_Avarez,ACC_Mal,ACC_Avarez,ACC_Takhfif,BGN,Date_Update) values(" & txtCode.Z_Val()
            str += ", " & Val(txt_Mal.Text)
            str += ", " & Val(txtAvarez.Text)
            str += ", '" & Replace(Z_ACC1.ID & "", "'", "''") & "'"
            str += ", '" & Replace(Z_ACC2.ID & "", "'", "''") & "'"
            str += ", '" & Replace(Z_ACC3.ID & "", "'", "''") & "'"
            ' New rows get BGN = 1.
            str += ",1,Getdate())"
        End If
        Return RALVELIN_Data.Sql_Command(Me, str, True, "", Nothing)
    End Function
End Class
