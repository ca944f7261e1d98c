''' <summary>
''' ارسال گروهی پیامک از فایل اکسل: the rows of an .xls/.xlsx file whose first cell is a number (the
''' mobile; the second cell, where it holds one, the name) go to the group send, frm_SMS_All, over a
''' temporary view, as Mdls_SMS.Mdl_SMS_Date_Send sends the birthdays. A send closes it with Yes.
''' </summary>
Public Class frm_SMS_Send_Excell
    Inherits RALVELIN.Tools.Form
    Friend ReadOnly txt_File As New System.Windows.Forms.TextBox With {.Location = New Point(60, 15), .Width = 340}
    Private ReadOnly cmd_File As New System.Windows.Forms.Button With {.Text = "...", .Location = New Point(15, 13), .Width = 40}
    Friend ReadOnly cmd_Send As New System.Windows.Forms.Button With {.Text = "ارسال", .Location = New Point(310, 50), .Width = 90}

    Public Sub New()
        Text = "ارسال گروهی پیامک از فایل اکسل"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(420, 90)
        Controls.AddRange(New Control() {txt_File, cmd_File, cmd_Send})
        AddHandler cmd_File.Click, AddressOf cmd_File_Click
        AddHandler cmd_Send.Click, AddressOf cmd_Send_Click
        MdlsGraphic.Mdl_GraphicLoad(Me, Name, 0)
    End Sub

    Private Sub cmd_File_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using ofd As New OpenFileDialog With {.Filter = "Excell Files|*.xls;*.xlsx", .Title = "دسترسی به فایل اکسل"}
            If ofd.ShowDialog(Me) = DialogResult.OK Then txt_File.Text = ofd.FileName
        End Using
    End Sub

    Private Sub cmd_Send_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim DT_Mobile As New DataTable
        DT_Mobile.Columns.Add("Mobile")
        DT_Mobile.Columns.Add("Name_SMS")
        Try
            If IO.File.Exists(txt_File.Text) Then
                Using Stream As IO.Stream = IO.File.OpenRead(txt_File.Text), Reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(Stream)
                    While Reader.Read()
                        If IsNumeric(Reader.GetValue(0)) Then DT_Mobile.Rows.Add(Reader.GetValue(0).ToString, If(Reader.FieldCount > 1, Reader.GetValue(1), Nothing))
                    End While
                End Using
            End If
        Catch ex As Exception
            E_Error.Error_Box(ex, Me)
            Exit Sub
        End Try
        If DT_Mobile.Rows.Count = 0 Then
            E_Error.MDL_MsgBox("فایل اکسلی با شماره همراه برگزینید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Text)
            Exit Sub
        End If
        Dim TMP_Name As String = E_Public.Get_TMP_Name("TMP_SMS_Excell", False)
        If E_Data.Table_To_SQL(Me, TMP_Name & "_T", DT_Mobile) AndAlso E_Data.Sql_Command(Me, " Create View " & TMP_Name & " AS Select 0 as Code_SMS, N'' as Onvan, Name_SMS, Mobile From " & TMP_Name & "_T", True, "", Nothing) Then
            If MDL_Form_Load(Me, New RALVELIN.SMS.frm_SMS_All(TMP_Name, MdiMainForm.Z_SMS1, Nothing, Nothing, Nothing), True, True, Nothing) = DialogResult.Yes Then DialogResult = DialogResult.Yes
        End If
        E_Data.Sql_Command(Me, " Del_Filde " & TMP_Name, True, "", Nothing)
        E_Data.Sql_Command(Me, " Del_Filde " & TMP_Name & "_T", True, "", Nothing)
    End Sub
End Class
