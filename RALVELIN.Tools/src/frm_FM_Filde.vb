' Shows a modal editor for one field of a user-defined table and turns it into a JSON definition
' plus the matching SQL Server schema change. The constructor fills the lists, loads any existing
' JSON through L_Data, and blocks on ShowDialog. The caller's ByRef string gets the new JSON only
' when CmdSave_Click gets a true result from Save_Column. CB_Type's index selects both the visible
' settings group and the concrete FM_* class that is read or written, so loading, showing and
' saving branch on the same Enum_Fild_Type values. Save_Column alters or adds the column, rebuilds
' an optional unique index, then replaces the field's FM_Object row.
Imports RALVELIN.Error
Imports Newtonsoft.Json
Public Class frm_FM_Filde
    ''' <summary>
    ''' Set by CmdSave_Click just before Save_Column runs, and handed back to the caller by the
    ''' constructor after the dialog closes with Yes.
    ''' </summary>
    Private Result_JSon As String
    ''' <summary>
    ''' Target table for every statement in Save_Column and for the tab and list lookups; it is
    ''' written once, in the constructor.
    ''' </summary>
    Private Main_Table As String
    ''' <summary>
    ''' Only L_Data sets this, so it is true exactly when the dialog was opened with existing JSON;
    ''' it makes Save_Column alter the column instead of adding it.
    ''' </summary>
    Private IS_Edit As Boolean

    ''' <summary>
    ''' Disposing the modal form ends ShowDialog without a Yes result, so the constructor hands the
    ''' caller Nothing.
    ''' </summary>
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' The constructor both builds the form and runs it modally, so creating the object does not
    ''' return until the user closes the dialog; Filde_JSon is input (the field to edit, or empty
    ''' for a new one) and output (the saved JSON, or Nothing).
    ''' </summary>
    Public Sub New(Name_Table As String, ByRef Filde_JSon As String)
        Main_Table = Name_Table

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = E_Public.Form_Back_Color
        CmdExit.BackColor = E_Public.CMD_Back_Color
        CmdSave.BackColor = E_Public.CMD_Back_Color

        ' The code compares CB_Type.SelectedIndex directly with Enum_Fild_Type members, so the
        ' order of these items must match that enum's values.
        CB_Type.Items.AddRange(New Object() {"متن:", "قیمت:", "لیست کامبو:", "کلید دار:"})
        CB_Type.Items.AddRange(New Object() {"تاریخ:", "زمان:", "تصویر:", "پیوست:"})
        CB_Type.Items.AddRange(New Object() {"انتخابی:", "گزارش انتخابی:", "کلید دار", "گزارشی"})
        CB_Type.Items.AddRange(New Object() {"چک باکس:", "تاریخ زمان:", "لیست"})
        ' Indexes here are likewise compared with Enum_Text_Type members and stored as Text_Type,
        ' so this order is part of the saved format.
        CB_TXT_Type.Items.AddRange(New Object() {"رشته", "متن چند خطی", "عدد کوچک", "عدد", "عدد بزرگ"})
        CB_TXT_Type.Items.AddRange(New Object() {"عدد اشار", "کد ملی", "تلفن همراه", "شماره همراه", "رمز عبور"})
        ' Setting the indexes raises the change handlers, so a new field starts with the first
        ' group shown and the string defaults filled in.
        CB_Type.SelectedIndex = 0
        CB_TXT_Type.SelectedIndex = 0

        Me.Width = 780
        Me.Height = 560
        Dim sql As String = "SELECT [Tab] as Code ,[Tab] AS Name "
        sql &= " FROM "
        sql &= "FM_Tab"
        ' Single quotes in the table name are doubled so the name stays inside the SQL literal,
        ' e.g. O'Neil becomes 'O''Neil'.
        sql &= " WHERE [Name_Table]='" & Replace(Name_Table, "'", "''") & "'"
        E_Data.FillComboBox(Me, CB_Tab, sql, False, -1)

        ' In Visual Basic a string compared with Nothing is treated as an empty string, so an
        ' empty input counts as a new field and skips loading.
        If Filde_JSon <> Nothing Then
            L_Data(Filde_JSon)
        End If
        ' Only a Yes result, set by CmdSave_Click after a successful save, returns JSON; any other
        ' way of closing clears the caller's string.
        If Me.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Filde_JSon = Result_JSon
        Else
            Filde_JSon = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Fills the form from saved JSON in two passes: first as FM_Object for the shared xFile
    ''' fields, then again as the concrete class picked by the stored type for its own settings.
    ''' </summary>
    Private Sub L_Data(Fild_JSon As String)
        ' The name is locked while editing because Save_Column finds the column, the index and the
        ' FM_Object row by this name.
        TXT_Name.Enabled = False
        IS_Edit = True
        Try
            Dim O_JsonData As FM_Object = JsonConvert.DeserializeObject(Of FM_Object)(Fild_JSon)
            TXT_Name.Text = O_JsonData.xFile.Name
            TXT_Onvan.Text = O_JsonData.xFile.Caption
            CB_Tab.Text = O_JsonData.xFile.Group
            TXT_Help.Text = O_JsonData.xFile.Help
            CHB_Validate.Checked = O_JsonData.xFile.IS_Required
            CHB_Unique.Checked = O_JsonData.xFile.IS_Unique
            CHB_V_List.Checked = O_JsonData.xFile.View_List
            CHB_V_Report.Checked = O_JsonData.xFile.View_Report
            ' This raises CB_Type_SelectedIndexChanged, so the right group is shown and its lookup
            ' lists are filled before the type-specific values below are set.
            CB_Type.SelectedIndex = O_JsonData.xFile.Type
            Text_Sort.Text = O_JsonData.xFile.Sort_ID
            Select Case CB_Type.SelectedIndex
                Case Enum_Fild_Type.T_Text
                    Dim O As FM_TextBox = JsonConvert.DeserializeObject(Of FM_TextBox)(Fild_JSon)
                    ' Setting the text kind raises CB_TXT_Type_SelectedIndexChanged, which writes
                    ' defaults into length, width and max; the saved values are assigned after it
                    ' so they override those defaults.
                    CB_TXT_Type.SelectedIndex = O.Text_Type
                    Text_TXT_Len.Text = O.Len
                    Text_TXT_Width.Text = O.Width
                    Text_TXT_Height.Text = O.Height
                    Text_TXT_Min.Text = O.Min
                    Text_TXT_Max.Text = O.Max
                    Text_TXT_PASS.Text = O.Pass
                Case Enum_Fild_Type.T_Price
                    Dim O As FM_Price = JsonConvert.DeserializeObject(Of FM_Price)(Fild_JSon)
                    Text_PRC_Width.Text = O.Width
                    Text_PRC_MIN.Text = O.Min
                    Text_PRC_MAX.Text = O.Max
                ' Combo and radio share FM_Combo and the same group, so one branch loads both.
                Case Enum_Fild_Type.T_Combo, Enum_Fild_Type.T_Radio
                    Dim O As FM_Combo = JsonConvert.DeserializeObject(Of FM_Combo)(Fild_JSon)
                    Text_COMBO_Width.Text = O.Width
                    CHB_COMBO_First.Checked = O.Select_First
                    ' Stored values are joined one per line, which is the form CmdSave_Click
                    ' splits again.
                    Text_COMBO_List.Text = Join(O.Values, vbNewLine)
                Case Enum_Fild_Type.T_Date
                    Dim O As FM_Date = JsonConvert.DeserializeObject(Of FM_Date)(Fild_JSon)
                    Text_DATE_Width.Text = O.Width
                    CHB_DATE_Def.Checked = O.Select_Date
                    Z_Date1.Text = O.Value
                Case Enum_Fild_Type.T_Time
                    Dim O As FM_Time = JsonConvert.DeserializeObject(Of FM_Time)(Fild_JSon)
                    Text_TIME_Width.Text = O.Width
                    CHB_TIme_Def.Checked = O.Select_Time
                    Z_Time1.Text = O.Value

                Case Enum_Fild_Type.T_Pic
                    Dim O As FM_Pic = JsonConvert.DeserializeObject(Of FM_Pic)(Fild_JSon)
                    Text_PIC_Width.Text = O.Width
                    Text_PIC_Height.Text = O.Height
                    CHB_PIC_Scan.Checked = O.IS_Scan
                Case Enum_Fild_Type.T_Atach
                    Dim O As FM_Atach = JsonConvert.DeserializeObject(Of FM_Atach)(Fild_JSon)
                    Text_Atach_Width.Text = O.Width
                Case Enum_Fild_Type.T_Select
                    Dim O As FM_Select = JsonConvert.DeserializeObject(Of FM_Select)(Fild_JSon)
                    Text_Select_Width.Text = O.Width
                    Text_Select_Noe.Text = O.Noe
                Case Enum_Fild_Type.T_Report_Select
                    Dim O As FM_Select_Report = JsonConvert.DeserializeObject(Of FM_Select_Report)(Fild_JSon)
                    Text_Select_Width.Text = O.Width
                    Text_Select_Noe.Text = O.Noe
                Case Enum_Fild_Type.T_SH
                    Dim O As FM_SH = JsonConvert.DeserializeObject(Of FM_SH)(Fild_JSon)
                    Text_SH_Width.Text = O.Width
                    ' The group's width and select box are read from FM_SH here, matching what
                    ' CmdSave_Click writes for this type.
                    Text_Select_Noe.Text = O.Noe
                    CB_SH_Table.Text = O.Table_Name
                    CB_SH_Code.Text = O.Code_Name
                    CB_SH_Name.Text = O.Caption_Name
                ' This type is saved as FM_SH without table, code or caption names, so only width
                ' and the select value are restored, into the shared select group.
                Case Enum_Fild_Type.T_SH_T
                    Dim O As FM_SH = JsonConvert.DeserializeObject(Of FM_SH)(Fild_JSon)
                    Text_Select_Width.Text = O.Width
                    Text_Select_Noe.Text = O.Noe
                Case Enum_Fild_Type.T_Check
                    Dim O As FM_Check = JsonConvert.DeserializeObject(Of FM_Check)(Fild_JSon)
                    CHB_CHB_Check.Checked = O.Checked
                Case Enum_Fild_Type.T_DateTime
                    Dim O As FM_DateTime = JsonConvert.DeserializeObject(Of FM_DateTime)(Fild_JSon)
                    Text_DT_Width.Text = O.Width
                    CHB_DT_Def.Checked = O.Select_Date
                    DateTimePicker1.Value = O.Value

                Case Enum_Fild_Type.T_List
                    Dim O As FM_List = JsonConvert.DeserializeObject(Of FM_List)(Fild_JSon)
                    Text_List_Width.Text = O.Width
                    Text_List_Height.Text = O.Height
                    CB_List_Table.Text = O.Name_Table
                    CB_List_Primary.Text = O.Primary_Key
                    CB_List_Foreign.Text = O.Foreign_Key
            End Select
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True)
        End Try
    End Sub
    ''' <summary>
    ''' Hides every settings group, then shows and places at (15,15) only the one for the chosen
    ''' type; some types share a group and only change its caption.
    ''' </summary>
    Private Sub CB_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Type.SelectedIndexChanged

        GRP_TXT.Visible = False
        GRP_PRC.Visible = False
        GRP_COMBO.Visible = False
        GRP_Date.Visible = False
        GRP_TIME.Visible = False
        GRP_PIC.Visible = False
        GRP_ATACH.Visible = False
        GRP_SELECT.Visible = False
        GRP_SH.Visible = False
        GRP_Check.Visible = False
        GRP_DateTime.Visible = False
        GRP_List.Visible = False
        Select Case CB_Type.SelectedIndex
            Case Enum_Fild_Type.T_Text
                GRP_TXT.Visible = True
                GRP_TXT.Left = 15
                GRP_TXT.Top = 15
            Case Enum_Fild_Type.T_Price
                GRP_PRC.Visible = True
                GRP_PRC.Left = 15
                GRP_PRC.Top = 15

            Case Enum_Fild_Type.T_Combo
                GRP_COMBO.Visible = True
                GRP_COMBO.Left = 15
                GRP_COMBO.Top = 15

            Case Enum_Fild_Type.T_Radio
                GRP_COMBO.Visible = True
                GRP_COMBO.Left = 15
                GRP_COMBO.Top = 15
                GRP_COMBO.Text = "کلید دار:"

            Case Enum_Fild_Type.T_Date
                GRP_Date.Visible = True
                GRP_Date.Left = 15
                GRP_Date.Top = 15
            Case Enum_Fild_Type.T_Time
                GRP_TIME.Visible = True
                GRP_TIME.Left = 15
                GRP_TIME.Top = 15

            Case Enum_Fild_Type.T_Pic
                GRP_PIC.Visible = True
                GRP_PIC.Left = 15
                GRP_PIC.Top = 15
            Case Enum_Fild_Type.T_Atach
                GRP_ATACH.Visible = True
                GRP_ATACH.Left = 15
                GRP_ATACH.Top = 15
            Case Enum_Fild_Type.T_Select
                GRP_SELECT.Visible = True
                GRP_SELECT.Left = 15
                GRP_SELECT.Top = 15
            Case Enum_Fild_Type.T_Report_Select
                GRP_SELECT.Visible = True
                GRP_SELECT.Left = 15
                GRP_SELECT.Top = 15
                GRP_SELECT.Text = "گزارش انتخابی:"

            Case Enum_Fild_Type.T_SH
                GRP_SH.Visible = True
                GRP_SH.Left = 15
                GRP_SH.Top = 15
                ' The table list for this type is loaded only the first time the group is shown,
                ' so later switches keep any selection already made.
                If CB_SH_Table.Items.Count = 0 Then
                    E_Data.FillComboBox(Me, CB_SH_Table, "select Table_Name as Code ,Table_Name as Name from FM_Files group by Table_Name", False, -1)
                End If

            Case Enum_Fild_Type.T_SH_T
                GRP_SELECT.Visible = True
                GRP_SELECT.Left = 15
                GRP_SELECT.Top = 15
                GRP_SELECT.Text = "گزارشی"
            Case Enum_Fild_Type.T_Check
                GRP_Check.Visible = True
                GRP_Check.Left = 15
                GRP_Check.Top = 15
            Case Enum_Fild_Type.T_DateTime
                GRP_DateTime.Visible = True
                GRP_DateTime.Left = 15
                GRP_DateTime.Top = 15
            Case Enum_Fild_Type.T_List
                GRP_List.Visible = True
                GRP_List.Left = 15
                GRP_List.Top = 15
                If CB_List_Table.Items.Count = 0 Then
                    ' Only tables whose Documents_Table equals this form's table are offered,
                    ' grouped so each name appears once; like the table list above, it is filled
                    ' only once.
                    E_Data.FillComboBox(Me, CB_List_Table, "select Name_Table as Code ,Name_Table as Name from FM_Files where Documents_Table='" & Replace(Main_Table, "'", "''") & "' group by Name_Table", False, -1)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Resets the text-type extras, then applies per-kind defaults for length, width and maximum,
    ''' and shows the number or password panel when it applies.
    ''' </summary>
    Private Sub CB_TXT_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_TXT_Type.SelectedIndexChanged
        Text_TXT_Height.Visible = False
        lbl_TXT_Height.Visible = False

        PNL_TXT_Number.Visible = False
        PNL_TXT_PASS.Visible = False
        Text_TXT_Len.Enabled = True
        Select Case CB_TXT_Type.SelectedIndex
            Case Enum_Text_Type.T_String
                Text_TXT_Len.Text = 50
            Case Enum_Text_Type.T_Multi
                Text_TXT_Height.Visible = True
                lbl_TXT_Height.Visible = True
            Case Enum_Text_Type.T_Smallint
                PNL_TXT_Number.Visible = True
                Text_TXT_Len.Enabled = False
                Text_TXT_Len.Text = 4
                Text_TXT_Width.Text = 70
                ' 32767, 2147483647 and 9223372036854775807 are the largest values of 16-, 32- and
                ' 64-bit signed integers, matching the smallint, int and bigint kinds.
                Text_TXT_Max.Text = "32767"
            Case Enum_Text_Type.T_Int
                PNL_TXT_Number.Visible = True
                Text_TXT_Len.Enabled = False
                Text_TXT_Len.Text = 9
                Text_TXT_Width.Text = 100
                Text_TXT_Max.Text = "2147483647"
            Case Enum_Text_Type.T_Bigint
                PNL_TXT_Number.Visible = True
                Text_TXT_Len.Enabled = False
                Text_TXT_Len.Text = 18
                Text_TXT_Width.Text = 150
                Text_TXT_Max.Text = "9223372036854775807"

            Case Enum_Text_Type.T_Ashar
                PNL_TXT_Number.Visible = True
                Text_TXT_Len.Enabled = False
                Text_TXT_Len.Text = 14
                Text_TXT_Width.Text = 150
                Text_TXT_Max.Text = "99999999999999"
            Case Enum_Text_Type.T_Number
                Text_TXT_Width.Text = 200
            ' Mobile and phone share one branch with a fixed length of 11 that the user cannot
            ' edit.
            Case Enum_Text_Type.T_Mobile, Enum_Text_Type.T_Tel
                Text_TXT_Len.Text = 11
                Text_TXT_Len.Enabled = False
                Text_TXT_Width.Text = 200
            Case Enum_Text_Type.T_Pass
                Text_TXT_Width.Text = 150
                PNL_TXT_PASS.Visible = True
        End Select
        ' The maximum box accepts at most as many characters as the length box holds; Val reads
        ' the leading number, e.g. a length of 18 allows 18 characters.
        Text_TXT_Max.MaxLength = Val(Text_TXT_Len.Text)

    End Sub

    ''' <summary>
    ''' Checked means the default date is used, so the manual date box and its label are enabled
    ''' only when the box is unchecked.
    ''' </summary>
    Private Sub CHB_DATE_Def_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_DATE_Def.CheckedChanged
        lbl_Date.Enabled = IIf(CHB_DATE_Def.Checked, False, True)
        Z_Date1.Enabled = lbl_Date.Enabled
    End Sub

    ''' <summary>
    ''' Same rule as the date option: checking the default disables the manual date-time picker.
    ''' </summary>
    Private Sub CHB_DT_Def_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_DT_Def.CheckedChanged
        lbldateTime.Enabled = IIf(CHB_DT_Def.Checked, False, True)
        DateTimePicker1.Enabled = lbldateTime.Enabled
    End Sub


    ''' <summary>
    ''' Same rule for time: checking the default disables the manual time box.
    ''' </summary>
    Private Sub CHB_TIme_Def_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_TIme_Def.CheckedChanged
        lbl_Time.Enabled = IIf(CHB_TIme_Def.Checked, False, True)
        Z_Time1.Enabled = lbl_Time.Enabled
    End Sub


    ''' <summary>
    ''' Builds the field from the form, serializes it, and closes with Yes only when Save_Column
    ''' applies every schema and metadata step.
    ''' </summary>
    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        If Not TXT_Onvan.Check_Validate(Nothing) Then Exit Sub
        If Not TXT_Name.Check_Validate(Nothing) Then Exit Sub
        Dim MS_Description As String = Nothing
        Dim O_Val As Object = Nothing
        Dim Val_Text_Type As String
        ' The text kind's caption is used when its combo is visible; otherwise the main type's
        ' caption is passed to FM_Filde.
        If CB_TXT_Type.Visible Then
            Val_Text_Type = CB_TXT_Type.Text
        Else
            Val_Text_Type = CB_Type.Text
        End If
        ' O_File carries the settings every type shares; each branch below wraps it in the
        ' concrete class for the chosen type, and only that object is serialized.
        Dim O_File As New FM_Filde(CB_Type.SelectedIndex, TXT_Name.Text, TXT_Onvan.Text, CB_Tab.Text, TXT_Help.Text, CHB_Validate.Checked, CHB_Unique.Checked, CHB_V_List.Checked, CHB_V_Report.Checked, Nothing, Val_Text_Type, Text_Sort.Z_Val)
        Select Case CB_Type.SelectedIndex
            Case Enum_Fild_Type.T_Text
                Dim O As New FM_TextBox(O_File, CB_TXT_Type.SelectedIndex, Text_TXT_Len.Z_Val, Text_TXT_Width.Z_Val, Text_TXT_Height.Z_Val, Text_TXT_Min.Z_Val, Text_TXT_Max.Z_Val, Text_TXT_PASS.Text)
                O_Val = O
            Case Enum_Fild_Type.T_Price
                Dim O As New FM_Price(O_File, Text_PRC_Width.Z_Val, Text_PRC_MIN.Z_Val, Text_PRC_MAX.Z_Val)
                O_Val = O
            Case Enum_Fild_Type.T_Combo, Enum_Fild_Type.T_Radio
                If Not Text_COMBO_List.Check_Validate(Nothing) Then Exit Sub
                ' Line feeds are removed and the text is split on carriage returns, giving one
                ' value per line: "A" CR LF "B" becomes {"A","B"}; a trailing newline leaves an
                ' empty last value.
                Dim O As New FM_Combo(O_File, Text_COMBO_Width.Z_Val, CHB_COMBO_First.Checked, Text_COMBO_List.Text.Replace(vbLf, "").Split(vbCr))
                O_Val = O
            Case Enum_Fild_Type.T_Date
                Dim O As New FM_Date(O_File, Text_DATE_Width.Z_Val, CHB_DATE_Def.Checked, Z_Date1.Text)
                O_Val = O
            Case Enum_Fild_Type.T_Time
                Dim O As New FM_Time(O_File, Text_TIME_Width.Z_Val, CHB_TIme_Def.Checked, Z_Time1.Text)
                O_Val = O
            Case Enum_Fild_Type.T_Pic
                Dim O As New FM_Pic(O_File, Text_PIC_Width.Z_Val, Text_PIC_Height.Z_Val, CHB_PIC_Scan.Checked)
                O_Val = O
            Case Enum_Fild_Type.T_Atach
                Dim O As New FM_Atach(O_File, Text_Atach_Width.Z_Val)
                O_Val = O
            Case Enum_Fild_Type.T_Select
                If Not Text_Select_Noe.Check_Validate(Nothing) Then Exit Sub
                Dim O As New FM_Select(O_File, Text_Select_Width.Z_Val, Text_Select_Noe.Z_Val)
                O_Val = O
            Case Enum_Fild_Type.T_Report_Select
                If Not Text_Select_Noe.Check_Validate(Nothing) Then Exit Sub
                Dim O As New FM_Select_Report(O_File, Text_Select_Width.Z_Val, Text_Select_Noe.Z_Val)
                O_Val = O
            Case Enum_Fild_Type.T_SH
                ' All three lookup names must pass validation, using their labels' text, before a
                ' linked field is built.
                If Not CB_SH_Table.Check_Validate(Label25.Text) Then Exit Sub
                If Not CB_SH_Code.Check_Validate(Label27.Text) Then Exit Sub
                If Not CB_SH_Name.Check_Validate(Label28.Text) Then Exit Sub
                ' This type stores 0 for the select value; the three names tell which table and
                ' which code and caption columns to use.
                Dim O As New FM_SH(O_File, Text_SH_Width.Z_Val, 0, CB_SH_Table.Text, CB_SH_Code.Text, CB_SH_Name.Text)
                O_Val = O
            Case Enum_Fild_Type.T_SH_T
                If Not Text_Select_Noe.Check_Validate(Nothing) Then Exit Sub
                ' The other FM_SH form keeps the select value but no table or column names,
                ' matching how L_Data reads it back.
                Dim O As New FM_SH(O_File, Text_Select_Width.Z_Val, Text_Select_Noe.Z_Val, Nothing, Nothing, Nothing)
                O_Val = O

            Case Enum_Fild_Type.T_Check
                Dim O As New FM_Check(O_File, CHB_CHB_Check.Checked)
                O_Val = O
            Case Enum_Fild_Type.T_DateTime
                Dim O As New FM_DateTime(O_File, Text_DT_Width.Z_Val, CHB_DT_Def.Checked, DateTimePicker1.Value)
                O_Val = O
            Case Enum_Fild_Type.T_List
                Dim O As New FM_List(O_File, CB_List_Table.Text, CB_List_Primary.Text, CB_List_Foreign.Text, Text_List_Width.Z_Val, Text_List_Height.Z_Val)
                O_Val = O
        End Select
        MS_Description = JsonConvert.SerializeObject(O_Val)
        Result_JSon = MS_Description
        ' Setting DialogResult closes the modal form, and the constructor then returns Result_JSon
        ' to the caller.
        If Save_Column(Result_JSon) Then Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub

    ''' <summary>
    ''' Selecting a list table reloads the primary-key choices from Cl__Tables, filtered to that
    ''' table's name.
    ''' </summary>
    Private Sub CB_List_Table_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_List_Table.SelectedIndexChanged
        E_Data.FillComboBox(Me, CB_List_Primary, "select Name_Table as Code ,Name_Table as Name from Cl__Tables where Name_Table='" & Replace(sender.Text, "'", "''") & "'", True, -1)

    End Sub
    ''' <summary>
    ''' Reloads the code choices for the chosen table, then copies the same items into the caption
    ''' list so both columns are chosen from one set.
    ''' </summary>
    Private Sub CB_SH_Table_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_SH_Table.SelectedIndexChanged
        E_Data.FillComboBox(Me, CB_SH_Code, "select Name_Table as Code ,Name_Table as Name from Cl__Tables where Name_Table='" & Replace(sender.Text, "'", "''") & "'", True, -1)
        CB_SH_Name.Items.Clear()
        For i As Integer = 0 To CB_SH_Code.Items.Count - 1
            CB_SH_Name.Items.Add(CB_SH_Code.Items(i))
        Next
    End Sub
    ''' <summary>
    ''' Reads the shared part of the JSON back as FM_Object, applies the column change to
    ''' Main_Table, rebuilds the optional unique index, then stores the definition row; it returns
    ''' False at the first statement that fails.
    ''' </summary>
    Public Function Save_Column(MS_Description As String) As Boolean

        Dim O As FM_Object = JsonConvert.DeserializeObject(Of FM_Object)(MS_Description)
        Dim sql As String = Nothing
        ' The index name joins a prefix, the table and the field, e.g. table Person and field Code
        ' give INDPersonCode, so each field has at most one such index.
        Dim Index_Name As String = "IND" & Main_Table & O.xFile.Name
        If IS_Edit Then
            ' SQL Server refuses to alter a column that an index depends on, so any existing index
            ' is dropped before the column is altered and is recreated below if the field is still
            ' unique.
            sql = "if exists (select * from sys.indexes where name = N'" & Replace(Index_Name, "'", "''") & "') drop index " & Quote_Name(Index_Name) & " on " & Quote_Name(Main_Table)
            If Not E_Data.ExecuteNonquery(Me, sql, True) Then Return False
            ' SQL_Return supplies the column's name and type definition, so the same text works
            ' after both alter column and add.
            sql = "alter table " & Quote_Name(Main_Table) & " alter column " & O.xFile.SQL_Return
            If Not E_Data.ExecuteNonquery(Me, sql, True) Then Return False
        Else
            ' The table's first field makes the table, keyed by ID_Code as frm_FM_New saves it.
            sql = "if object_id(N'" & Replace(Main_Table, "'", "''") & "') is null create table " & Quote_Name(Main_Table) & " ([ID_Code] [int] identity(1,1) not null primary key) "
            ' Both statements go in one batch, so the table exists before the column is added to
            ' it.
            sql &= "alter table " & Quote_Name(Main_Table) & " add " & O.xFile.SQL_Return
            If Not E_Data.ExecuteNonquery(Me, sql, True) Then Return False
        End If
        ' Unique fields get a nonclustered unique index on the single column; a non-unique field
        ' is left without one, and in edit mode the old index stays dropped.
        If O.xFile.IS_Unique Then
            sql = "create unique nonclustered index " & Quote_Name(Index_Name) & " on " & Quote_Name(Main_Table) & "(" & Quote_Name(O.xFile.Name) & ")"
            If Not E_Data.ExecuteNonquery(Me, sql, True) Then Return False
        End If
        ' The field's definition is kept as one FM_Object row (Name_Table, Name, JSON_Object,
        ' View_Index), where FM_View_List and frm_FM_New read it; an edit replaces the row.
        sql = "delete FM_Object where [Name_Table]=@Name_Table and [Name]=@Name and IS_Tree=0 "
        sql &= "insert into FM_Object ([Name_Table],[Name],[JSON_Object],[View_Index]) values (@Name_Table,@Name,@Show_col_Name,@View_Index)"
        Dim Pr As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        ' Values are bound as parameters, so the JSON text needs no quote escaping; the JSON goes
        ' into the JSON_Object column.
        Pr.Add("Show_col_Name", SqlDbType.VarChar, MS_Description, False, 0)
        Pr.Add("Name_Table", SqlDbType.VarChar, Main_Table, False, 0)
        Pr.Add("Name", SqlDbType.VarChar, O.xFile.Name, False, 0)
        ' Sort_ID becomes View_Index, the field's display position.
        Pr.Add("View_Index", SqlDbType.Int, O.xFile.Sort_ID, False, 0)
        If Not E_Data.ExecuteNonquery(Me, sql, CommandType.Text, Pr.Params, True, 0) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket so it stays one identifier:
    ''' a]b becomes [a]]b].
    ''' </summary>
    Private Shared Function Quote_Name(Name As String) As String
        Return "[" & Replace(Name, "]", "]]") & "]"
    End Function
End Class
