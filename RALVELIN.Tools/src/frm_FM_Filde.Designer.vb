<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FM_Filde
    Inherits Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TXT_Onvan = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_Name = New RALVELIN.Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CB_Type = New RALVELIN.Tools.ComboBox()
        Me.CHB_Validate = New RALVELIN.Tools.Checkbox()
        Me.CHB_V_List = New RALVELIN.Tools.Checkbox()
        Me.CHB_V_Report = New RALVELIN.Tools.Checkbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_Help = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GRP_TXT = New System.Windows.Forms.GroupBox()
        Me.PNL_TXT_PASS = New System.Windows.Forms.Panel()
        Me.Text_TXT_PASS = New RALVELIN.Tools.Textbox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PNL_TXT_Number = New System.Windows.Forms.Panel()
        Me.Text_TXT_Max = New RALVELIN.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text_TXT_Min = New RALVELIN.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text_TXT_Height = New RALVELIN.Tools.Textbox()
        Me.lbl_TXT_Height = New System.Windows.Forms.Label()
        Me.Text_TXT_Width = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text_TXT_Len = New RALVELIN.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CB_TXT_Type = New RALVELIN.Tools.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CHB_Unique = New RALVELIN.Tools.Checkbox()
        Me.GRP_PRC = New System.Windows.Forms.GroupBox()
        Me.Text_PRC_MAX = New RALVELIN.Tools.Textbox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text_PRC_MIN = New RALVELIN.Tools.Textbox()
        Me.Text_PRC_Width = New RALVELIN.Tools.Textbox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GRP_COMBO = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CHB_COMBO_First = New RALVELIN.Tools.Checkbox()
        Me.Text_COMBO_List = New RALVELIN.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_COMBO_Width = New RALVELIN.Tools.Textbox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GRP_Date = New System.Windows.Forms.GroupBox()
        Me.Z_Date1 = New RALVELIN.Tools.Z_Date()
        Me.lbl_Date = New System.Windows.Forms.Label()
        Me.CHB_DATE_Def = New RALVELIN.Tools.Checkbox()
        Me.Text_DATE_Width = New RALVELIN.Tools.Textbox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GRP_TIME = New System.Windows.Forms.GroupBox()
        Me.Z_Time1 = New RALVELIN.Tools.Z_Time()
        Me.lbl_Time = New System.Windows.Forms.Label()
        Me.CHB_TIme_Def = New RALVELIN.Tools.Checkbox()
        Me.Text_TIME_Width = New RALVELIN.Tools.Textbox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GRP_PIC = New System.Windows.Forms.GroupBox()
        Me.CHB_PIC_Scan = New RALVELIN.Tools.Checkbox()
        Me.Text_PIC_Height = New RALVELIN.Tools.Textbox()
        Me.Text_PIC_Width = New RALVELIN.Tools.Textbox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Text_Atach_Width = New RALVELIN.Tools.Textbox()
        Me.GRP_ATACH = New System.Windows.Forms.GroupBox()
        Me.GRP_SELECT = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text_Select_Noe = New RALVELIN.Tools.Textbox()
        Me.Text_Select_Width = New RALVELIN.Tools.Textbox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GRP_SH = New System.Windows.Forms.GroupBox()
        Me.CB_SH_Name = New RALVELIN.Tools.ComboBox()
        Me.CB_SH_Code = New RALVELIN.Tools.ComboBox()
        Me.CB_SH_Table = New RALVELIN.Tools.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Text_SH_Width = New RALVELIN.Tools.Textbox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GRP_Check = New System.Windows.Forms.GroupBox()
        Me.CHB_CHB_Check = New RALVELIN.Tools.Checkbox()
        Me.GRP_DateTime = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.lbldateTime = New System.Windows.Forms.Label()
        Me.CHB_DT_Def = New RALVELIN.Tools.Checkbox()
        Me.Text_DT_Width = New RALVELIN.Tools.Textbox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GRP_List = New System.Windows.Forms.GroupBox()
        Me.CB_List_Foreign = New RALVELIN.Tools.ComboBox()
        Me.CB_List_Primary = New RALVELIN.Tools.ComboBox()
        Me.CB_List_Table = New RALVELIN.Tools.ComboBox()
        Me.Text_List_Height = New RALVELIN.Tools.Textbox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Text_List_Width = New RALVELIN.Tools.Textbox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CB_Tab = New RALVELIN.Tools.ComboBox()
        Me.Text_Sort = New RALVELIN.Tools.Textbox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GRP_TXT.SuspendLayout()
        Me.PNL_TXT_PASS.SuspendLayout()
        Me.PNL_TXT_Number.SuspendLayout()
        Me.GRP_PRC.SuspendLayout()
        Me.GRP_COMBO.SuspendLayout()
        Me.GRP_Date.SuspendLayout()
        Me.GRP_TIME.SuspendLayout()
        Me.GRP_PIC.SuspendLayout()
        Me.GRP_ATACH.SuspendLayout()
        Me.GRP_SELECT.SuspendLayout()
        Me.GRP_SH.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRP_Check.SuspendLayout()
        Me.GRP_DateTime.SuspendLayout()
        Me.GRP_List.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT_Onvan
        '
        Me.TXT_Onvan.IS_NextFocus = True
        Me.TXT_Onvan.IS_No_Clear = False
        Me.TXT_Onvan.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_Onvan.IS_Validate = False
        Me.TXT_Onvan.Location = New System.Drawing.Point(394, 28)
        Me.TXT_Onvan.Name = "TXT_Onvan"
        Me.TXT_Onvan.Size = New System.Drawing.Size(255, 36)
        Me.TXT_Onvan.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(665, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 29)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "عنوان فیلد:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(665, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 29)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "نام سیستمی:"
        '
        'TXT_Name
        '
        Me.TXT_Name.IS_NextFocus = True
        Me.TXT_Name.IS_No_Clear = False
        Me.TXT_Name.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_Name.IS_Validate = False
        Me.TXT_Name.Location = New System.Drawing.Point(394, 78)
        Me.TXT_Name.Name = "TXT_Name"
        Me.TXT_Name.Size = New System.Drawing.Size(255, 36)
        Me.TXT_Name.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(665, 336)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "نوع فیلد:"
        '
        'CB_Type
        '
        Me.CB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Type.FormattingEnabled = True
        Me.CB_Type.IS_NextFocus = True
        Me.CB_Type.Location = New System.Drawing.Point(394, 335)
        Me.CB_Type.Name = "CB_Type"
        Me.CB_Type.Size = New System.Drawing.Size(255, 37)
        Me.CB_Type.TabIndex = 4
        '
        'CHB_Validate
        '
        Me.CHB_Validate.AutoSize = True
        Me.CHB_Validate.IS_NextFocus = True
        Me.CHB_Validate.Location = New System.Drawing.Point(546, 383)
        Me.CHB_Validate.Name = "CHB_Validate"
        Me.CHB_Validate.Size = New System.Drawing.Size(103, 33)
        Me.CHB_Validate.TabIndex = 5
        Me.CHB_Validate.Text = "اجباری"
        Me.CHB_Validate.UseVisualStyleBackColor = True
        '
        'CHB_V_List
        '
        Me.CHB_V_List.AutoSize = True
        Me.CHB_V_List.Checked = True
        Me.CHB_V_List.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_V_List.IS_NextFocus = True
        Me.CHB_V_List.Location = New System.Drawing.Point(502, 422)
        Me.CHB_V_List.Name = "CHB_V_List"
        Me.CHB_V_List.Size = New System.Drawing.Size(147, 33)
        Me.CHB_V_List.TabIndex = 7
        Me.CHB_V_List.Text = "نمایش در لیست"
        Me.CHB_V_List.UseVisualStyleBackColor = True
        '
        'CHB_V_Report
        '
        Me.CHB_V_Report.AutoSize = True
        Me.CHB_V_Report.Checked = True
        Me.CHB_V_Report.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_V_Report.IS_NextFocus = True
        Me.CHB_V_Report.Location = New System.Drawing.Point(496, 461)
        Me.CHB_V_Report.Name = "CHB_V_Report"
        Me.CHB_V_Report.Size = New System.Drawing.Size(153, 33)
        Me.CHB_V_Report.TabIndex = 8
        Me.CHB_V_Report.Text = "نمایش در گزارش"
        Me.CHB_V_Report.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(665, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 29)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "راهنما:"
        '
        'TXT_Help
        '
        Me.TXT_Help.IS_NextFocus = False
        Me.TXT_Help.IS_No_Clear = False
        Me.TXT_Help.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_Help.IS_Validate = False
        Me.TXT_Help.Location = New System.Drawing.Point(394, 180)
        Me.TXT_Help.Multiline = True
        Me.TXT_Help.Name = "TXT_Help"
        Me.TXT_Help.Size = New System.Drawing.Size(255, 137)
        Me.TXT_Help.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(665, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 29)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "تر / عنوان:"
        '
        'GRP_TXT
        '
        Me.GRP_TXT.Controls.Add(Me.PNL_TXT_PASS)
        Me.GRP_TXT.Controls.Add(Me.PNL_TXT_Number)
        Me.GRP_TXT.Controls.Add(Me.Text_TXT_Height)
        Me.GRP_TXT.Controls.Add(Me.lbl_TXT_Height)
        Me.GRP_TXT.Controls.Add(Me.Text_TXT_Width)
        Me.GRP_TXT.Controls.Add(Me.Label8)
        Me.GRP_TXT.Controls.Add(Me.Text_TXT_Len)
        Me.GRP_TXT.Controls.Add(Me.Label7)
        Me.GRP_TXT.Controls.Add(Me.CB_TXT_Type)
        Me.GRP_TXT.Controls.Add(Me.Label6)
        Me.GRP_TXT.Location = New System.Drawing.Point(750, 19)
        Me.GRP_TXT.Name = "GRP_TXT"
        Me.GRP_TXT.Size = New System.Drawing.Size(364, 262)
        Me.GRP_TXT.TabIndex = 16
        Me.GRP_TXT.TabStop = False
        Me.GRP_TXT.Text = "متن:"
        Me.GRP_TXT.Visible = False
        '
        'PNL_TXT_PASS
        '
        Me.PNL_TXT_PASS.Controls.Add(Me.Text_TXT_PASS)
        Me.PNL_TXT_PASS.Controls.Add(Me.Label12)
        Me.PNL_TXT_PASS.Location = New System.Drawing.Point(12, 207)
        Me.PNL_TXT_PASS.Name = "PNL_TXT_PASS"
        Me.PNL_TXT_PASS.Size = New System.Drawing.Size(298, 44)
        Me.PNL_TXT_PASS.TabIndex = 29
        '
        'Text_TXT_PASS
        '
        Me.Text_TXT_PASS.IS_NextFocus = True
        Me.Text_TXT_PASS.IS_No_Clear = False
        Me.Text_TXT_PASS.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.Text_TXT_PASS.IS_Validate = True
        Me.Text_TXT_PASS.Location = New System.Drawing.Point(185, 3)
        Me.Text_TXT_PASS.MaxLength = 1
        Me.Text_TXT_PASS.Name = "Text_TXT_PASS"
        Me.Text_TXT_PASS.Size = New System.Drawing.Size(46, 36)
        Me.Text_TXT_PASS.TabIndex = 0
        Me.Text_TXT_PASS.Text = "*"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(236, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 29)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "کاراکتر:"
        '
        'PNL_TXT_Number
        '
        Me.PNL_TXT_Number.Controls.Add(Me.Text_TXT_Max)
        Me.PNL_TXT_Number.Controls.Add(Me.Label9)
        Me.PNL_TXT_Number.Controls.Add(Me.Text_TXT_Min)
        Me.PNL_TXT_Number.Controls.Add(Me.Label10)
        Me.PNL_TXT_Number.Location = New System.Drawing.Point(12, 190)
        Me.PNL_TXT_Number.Name = "PNL_TXT_Number"
        Me.PNL_TXT_Number.Size = New System.Drawing.Size(298, 44)
        Me.PNL_TXT_Number.TabIndex = 28
        '
        'Text_TXT_Max
        '
        Me.Text_TXT_Max.IS_NextFocus = True
        Me.Text_TXT_Max.IS_No_Clear = False
        Me.Text_TXT_Max.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_TXT_Max.IS_Validate = True
        Me.Text_TXT_Max.Location = New System.Drawing.Point(3, 3)
        Me.Text_TXT_Max.MaxLength = 18
        Me.Text_TXT_Max.Name = "Text_TXT_Max"
        Me.Text_TXT_Max.Size = New System.Drawing.Size(118, 36)
        Me.Text_TXT_Max.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(121, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 29)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "حداکثر:"
        '
        'Text_TXT_Min
        '
        Me.Text_TXT_Min.IS_NextFocus = True
        Me.Text_TXT_Min.IS_No_Clear = False
        Me.Text_TXT_Min.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_TXT_Min.IS_Validate = False
        Me.Text_TXT_Min.Location = New System.Drawing.Point(185, 3)
        Me.Text_TXT_Min.MaxLength = 10
        Me.Text_TXT_Min.Name = "Text_TXT_Min"
        Me.Text_TXT_Min.Size = New System.Drawing.Size(46, 36)
        Me.Text_TXT_Min.TabIndex = 0
        Me.Text_TXT_Min.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(236, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 29)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "حداقل:"
        '
        'Text_TXT_Height
        '
        Me.Text_TXT_Height.IS_NextFocus = True
        Me.Text_TXT_Height.IS_No_Clear = False
        Me.Text_TXT_Height.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_TXT_Height.IS_Validate = False
        Me.Text_TXT_Height.Location = New System.Drawing.Point(15, 148)
        Me.Text_TXT_Height.MaxLength = 3
        Me.Text_TXT_Height.Name = "Text_TXT_Height"
        Me.Text_TXT_Height.Size = New System.Drawing.Size(46, 36)
        Me.Text_TXT_Height.TabIndex = 3
        '
        'lbl_TXT_Height
        '
        Me.lbl_TXT_Height.AutoSize = True
        Me.lbl_TXT_Height.Location = New System.Drawing.Point(67, 152)
        Me.lbl_TXT_Height.Name = "lbl_TXT_Height"
        Me.lbl_TXT_Height.Size = New System.Drawing.Size(52, 29)
        Me.lbl_TXT_Height.TabIndex = 22
        Me.lbl_TXT_Height.Text = "ارتفاع:"
        '
        'Text_TXT_Width
        '
        Me.Text_TXT_Width.IS_NextFocus = True
        Me.Text_TXT_Width.IS_No_Clear = False
        Me.Text_TXT_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_TXT_Width.IS_Validate = False
        Me.Text_TXT_Width.Location = New System.Drawing.Point(197, 148)
        Me.Text_TXT_Width.MaxLength = 3
        Me.Text_TXT_Width.Name = "Text_TXT_Width"
        Me.Text_TXT_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_TXT_Width.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(249, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 29)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "عرض:"
        '
        'Text_TXT_Len
        '
        Me.Text_TXT_Len.IS_NextFocus = True
        Me.Text_TXT_Len.IS_No_Clear = False
        Me.Text_TXT_Len.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_TXT_Len.IS_Validate = False
        Me.Text_TXT_Len.Location = New System.Drawing.Point(15, 93)
        Me.Text_TXT_Len.MaxLength = 5
        Me.Text_TXT_Len.Name = "Text_TXT_Len"
        Me.Text_TXT_Len.Size = New System.Drawing.Size(228, 36)
        Me.Text_TXT_Len.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(259, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 29)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "حداکثر لن:"
        '
        'CB_TXT_Type
        '
        Me.CB_TXT_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TXT_Type.FormattingEnabled = True
        Me.CB_TXT_Type.IS_NextFocus = True
        Me.CB_TXT_Type.Location = New System.Drawing.Point(15, 35)
        Me.CB_TXT_Type.Name = "CB_TXT_Type"
        Me.CB_TXT_Type.Size = New System.Drawing.Size(228, 37)
        Me.CB_TXT_Type.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(249, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 29)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "نوع متن فیلد:"
        '
        'CHB_Unique
        '
        Me.CHB_Unique.AutoSize = True
        Me.CHB_Unique.IS_NextFocus = True
        Me.CHB_Unique.Location = New System.Drawing.Point(382, 383)
        Me.CHB_Unique.Name = "CHB_Unique"
        Me.CHB_Unique.Size = New System.Drawing.Size(158, 33)
        Me.CHB_Unique.TabIndex = 6
        Me.CHB_Unique.Text = "مقدار یکتا باشد"
        Me.CHB_Unique.UseVisualStyleBackColor = True
        '
        'GRP_PRC
        '
        Me.GRP_PRC.Controls.Add(Me.Text_PRC_MAX)
        Me.GRP_PRC.Controls.Add(Me.Label14)
        Me.GRP_PRC.Controls.Add(Me.Text_PRC_MIN)
        Me.GRP_PRC.Controls.Add(Me.Text_PRC_Width)
        Me.GRP_PRC.Controls.Add(Me.Label15)
        Me.GRP_PRC.Controls.Add(Me.Label13)
        Me.GRP_PRC.Location = New System.Drawing.Point(1120, 413)
        Me.GRP_PRC.Name = "GRP_PRC"
        Me.GRP_PRC.Size = New System.Drawing.Size(364, 133)
        Me.GRP_PRC.TabIndex = 12
        Me.GRP_PRC.TabStop = False
        Me.GRP_PRC.Text = "قیمت:"
        '
        'Text_PRC_MAX
        '
        Me.Text_PRC_MAX.IS_NextFocus = True
        Me.Text_PRC_MAX.IS_No_Clear = False
        Me.Text_PRC_MAX.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_PRC_MAX.IS_Validate = True
        Me.Text_PRC_MAX.Location = New System.Drawing.Point(19, 84)
        Me.Text_PRC_MAX.MaxLength = 12
        Me.Text_PRC_MAX.Name = "Text_PRC_MAX"
        Me.Text_PRC_MAX.Size = New System.Drawing.Size(118, 36)
        Me.Text_PRC_MAX.TabIndex = 2
        Me.Text_PRC_MAX.Text = "999999999999"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(137, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 29)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "حداکثر:"
        '
        'Text_PRC_MIN
        '
        Me.Text_PRC_MIN.IS_NextFocus = True
        Me.Text_PRC_MIN.IS_No_Clear = False
        Me.Text_PRC_MIN.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_PRC_MIN.IS_Validate = False
        Me.Text_PRC_MIN.Location = New System.Drawing.Point(201, 84)
        Me.Text_PRC_MIN.MaxLength = 10
        Me.Text_PRC_MIN.Name = "Text_PRC_MIN"
        Me.Text_PRC_MIN.Size = New System.Drawing.Size(46, 36)
        Me.Text_PRC_MIN.TabIndex = 1
        Me.Text_PRC_MIN.Text = "0"
        '
        'Text_PRC_Width
        '
        Me.Text_PRC_Width.IS_NextFocus = True
        Me.Text_PRC_Width.IS_No_Clear = False
        Me.Text_PRC_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_PRC_Width.IS_Validate = False
        Me.Text_PRC_Width.Location = New System.Drawing.Point(201, 35)
        Me.Text_PRC_Width.MaxLength = 3
        Me.Text_PRC_Width.Name = "Text_PRC_Width"
        Me.Text_PRC_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_PRC_Width.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(252, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 29)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "حداقل:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(253, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 29)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "عرض:"
        '
        'GRP_COMBO
        '
        Me.GRP_COMBO.Controls.Add(Me.Label16)
        Me.GRP_COMBO.Controls.Add(Me.CHB_COMBO_First)
        Me.GRP_COMBO.Controls.Add(Me.Text_COMBO_List)
        Me.GRP_COMBO.Controls.Add(Me.Label11)
        Me.GRP_COMBO.Controls.Add(Me.Text_COMBO_Width)
        Me.GRP_COMBO.Controls.Add(Me.Label17)
        Me.GRP_COMBO.Location = New System.Drawing.Point(750, 378)
        Me.GRP_COMBO.Name = "GRP_COMBO"
        Me.GRP_COMBO.Size = New System.Drawing.Size(364, 217)
        Me.GRP_COMBO.TabIndex = 10
        Me.GRP_COMBO.TabStop = False
        Me.GRP_COMBO.Text = "لیست کامبو:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("B Nazanin", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(276, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 19)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "هر سطر یک آیتم"
        '
        'CHB_COMBO_First
        '
        Me.CHB_COMBO_First.AutoSize = True
        Me.CHB_COMBO_First.IS_NextFocus = True
        Me.CHB_COMBO_First.Location = New System.Drawing.Point(12, 28)
        Me.CHB_COMBO_First.Name = "CHB_COMBO_First"
        Me.CHB_COMBO_First.Size = New System.Drawing.Size(211, 33)
        Me.CHB_COMBO_First.TabIndex = 1
        Me.CHB_COMBO_First.Text = "اولین آیتم غیر فعال باشد"
        Me.CHB_COMBO_First.UseVisualStyleBackColor = True
        '
        'Text_COMBO_List
        '
        Me.Text_COMBO_List.IS_NextFocus = False
        Me.Text_COMBO_List.IS_No_Clear = False
        Me.Text_COMBO_List.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.Text_COMBO_List.IS_Validate = True
        Me.Text_COMBO_List.Location = New System.Drawing.Point(12, 67)
        Me.Text_COMBO_List.MaxLength = 300
        Me.Text_COMBO_List.Multiline = True
        Me.Text_COMBO_List.Name = "Text_COMBO_List"
        Me.Text_COMBO_List.Size = New System.Drawing.Size(264, 137)
        Me.Text_COMBO_List.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(282, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 29)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "موارد:"
        '
        'Text_COMBO_Width
        '
        Me.Text_COMBO_Width.IS_NextFocus = True
        Me.Text_COMBO_Width.IS_No_Clear = False
        Me.Text_COMBO_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_COMBO_Width.IS_Validate = False
        Me.Text_COMBO_Width.Location = New System.Drawing.Point(230, 26)
        Me.Text_COMBO_Width.MaxLength = 3
        Me.Text_COMBO_Width.Name = "Text_COMBO_Width"
        Me.Text_COMBO_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_COMBO_Width.TabIndex = 0
        Me.Text_COMBO_Width.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(282, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 29)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "عرض:"
        '
        'GRP_Date
        '
        Me.GRP_Date.Controls.Add(Me.Z_Date1)
        Me.GRP_Date.Controls.Add(Me.lbl_Date)
        Me.GRP_Date.Controls.Add(Me.CHB_DATE_Def)
        Me.GRP_Date.Controls.Add(Me.Text_DATE_Width)
        Me.GRP_Date.Controls.Add(Me.Label20)
        Me.GRP_Date.Location = New System.Drawing.Point(1120, 19)
        Me.GRP_Date.Name = "GRP_Date"
        Me.GRP_Date.Size = New System.Drawing.Size(364, 123)
        Me.GRP_Date.TabIndex = 15
        Me.GRP_Date.TabStop = False
        Me.GRP_Date.Text = "تاریخ:"
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(9, 74)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(221, 35)
        Me.Z_Date1.TabIndex = 2
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'lbl_Date
        '
        Me.lbl_Date.AutoSize = True
        Me.lbl_Date.Enabled = False
        Me.lbl_Date.Location = New System.Drawing.Point(237, 77)
        Me.lbl_Date.Name = "lbl_Date"
        Me.lbl_Date.Size = New System.Drawing.Size(108, 29)
        Me.lbl_Date.TabIndex = 29
        Me.lbl_Date.Text = "مقدار پیش فرض:"
        '
        'CHB_DATE_Def
        '
        Me.CHB_DATE_Def.AutoSize = True
        Me.CHB_DATE_Def.Checked = True
        Me.CHB_DATE_Def.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_DATE_Def.IS_NextFocus = True
        Me.CHB_DATE_Def.Location = New System.Drawing.Point(12, 28)
        Me.CHB_DATE_Def.Name = "CHB_DATE_Def"
        Me.CHB_DATE_Def.Size = New System.Drawing.Size(207, 33)
        Me.CHB_DATE_Def.TabIndex = 1
        Me.CHB_DATE_Def.Text = "تاریخ امروز پیش فرض"
        Me.CHB_DATE_Def.UseVisualStyleBackColor = True
        '
        'Text_DATE_Width
        '
        Me.Text_DATE_Width.IS_NextFocus = True
        Me.Text_DATE_Width.IS_No_Clear = False
        Me.Text_DATE_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_DATE_Width.IS_Validate = False
        Me.Text_DATE_Width.Location = New System.Drawing.Point(230, 26)
        Me.Text_DATE_Width.MaxLength = 3
        Me.Text_DATE_Width.Name = "Text_DATE_Width"
        Me.Text_DATE_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_DATE_Width.TabIndex = 0
        Me.Text_DATE_Width.Text = "115"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(282, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 29)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "عرض:"
        '
        'GRP_TIME
        '
        Me.GRP_TIME.Controls.Add(Me.Z_Time1)
        Me.GRP_TIME.Controls.Add(Me.lbl_Time)
        Me.GRP_TIME.Controls.Add(Me.CHB_TIme_Def)
        Me.GRP_TIME.Controls.Add(Me.Text_TIME_Width)
        Me.GRP_TIME.Controls.Add(Me.Label19)
        Me.GRP_TIME.Location = New System.Drawing.Point(1120, 148)
        Me.GRP_TIME.Name = "GRP_TIME"
        Me.GRP_TIME.Size = New System.Drawing.Size(364, 123)
        Me.GRP_TIME.TabIndex = 14
        Me.GRP_TIME.TabStop = False
        Me.GRP_TIME.Text = "زمان:"
        '
        'Z_Time1
        '
        Me.Z_Time1.BackColor = System.Drawing.Color.White
        Me.Z_Time1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Time1.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Time1.IS_NextFocus = True
        Me.Z_Time1.Location = New System.Drawing.Point(160, 74)
        Me.Z_Time1.Name = "Z_Time1"
        Me.Z_Time1.Size = New System.Drawing.Size(69, 35)
        Me.Z_Time1.TabIndex = 2
        '
        'lbl_Time
        '
        Me.lbl_Time.AutoSize = True
        Me.lbl_Time.Enabled = False
        Me.lbl_Time.Location = New System.Drawing.Point(237, 77)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(118, 29)
        Me.lbl_Time.TabIndex = 29
        Me.lbl_Time.Text = "مقدار پیش فرض ساعت:"
        '
        'CHB_TIme_Def
        '
        Me.CHB_TIme_Def.AutoSize = True
        Me.CHB_TIme_Def.Checked = True
        Me.CHB_TIme_Def.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_TIme_Def.IS_NextFocus = True
        Me.CHB_TIme_Def.Location = New System.Drawing.Point(12, 28)
        Me.CHB_TIme_Def.Name = "CHB_TIme_Def"
        Me.CHB_TIme_Def.Size = New System.Drawing.Size(217, 33)
        Me.CHB_TIme_Def.TabIndex = 1
        Me.CHB_TIme_Def.Text = "ساعت کنونی پیش فرض"
        Me.CHB_TIme_Def.UseVisualStyleBackColor = True
        '
        'Text_TIME_Width
        '
        Me.Text_TIME_Width.IS_NextFocus = True
        Me.Text_TIME_Width.IS_No_Clear = False
        Me.Text_TIME_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_TIME_Width.IS_Validate = False
        Me.Text_TIME_Width.Location = New System.Drawing.Point(232, 26)
        Me.Text_TIME_Width.MaxLength = 3
        Me.Text_TIME_Width.Name = "Text_TIME_Width"
        Me.Text_TIME_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_TIME_Width.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(282, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 29)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "عرض:"
        '
        'GRP_PIC
        '
        Me.GRP_PIC.Controls.Add(Me.CHB_PIC_Scan)
        Me.GRP_PIC.Controls.Add(Me.Text_PIC_Height)
        Me.GRP_PIC.Controls.Add(Me.Text_PIC_Width)
        Me.GRP_PIC.Controls.Add(Me.Label21)
        Me.GRP_PIC.Controls.Add(Me.Label22)
        Me.GRP_PIC.Location = New System.Drawing.Point(1120, 279)
        Me.GRP_PIC.Name = "GRP_PIC"
        Me.GRP_PIC.Size = New System.Drawing.Size(364, 123)
        Me.GRP_PIC.TabIndex = 13
        Me.GRP_PIC.TabStop = False
        Me.GRP_PIC.Text = "تصویر:"
        '
        'CHB_PIC_Scan
        '
        Me.CHB_PIC_Scan.AutoSize = True
        Me.CHB_PIC_Scan.Checked = True
        Me.CHB_PIC_Scan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_PIC_Scan.IS_NextFocus = True
        Me.CHB_PIC_Scan.Location = New System.Drawing.Point(95, 83)
        Me.CHB_PIC_Scan.Name = "CHB_PIC_Scan"
        Me.CHB_PIC_Scan.Size = New System.Drawing.Size(199, 33)
        Me.CHB_PIC_Scan.TabIndex = 2
        Me.CHB_PIC_Scan.Text = "دکمه اسکن گشوده شود:"
        Me.CHB_PIC_Scan.UseVisualStyleBackColor = True
        '
        'Text_PIC_Height
        '
        Me.Text_PIC_Height.IS_NextFocus = True
        Me.Text_PIC_Height.IS_No_Clear = False
        Me.Text_PIC_Height.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_PIC_Height.IS_Validate = False
        Me.Text_PIC_Height.Location = New System.Drawing.Point(44, 36)
        Me.Text_PIC_Height.MaxLength = 3
        Me.Text_PIC_Height.Name = "Text_PIC_Height"
        Me.Text_PIC_Height.Size = New System.Drawing.Size(46, 36)
        Me.Text_PIC_Height.TabIndex = 1
        '
        'Text_PIC_Width
        '
        Me.Text_PIC_Width.IS_NextFocus = True
        Me.Text_PIC_Width.IS_No_Clear = False
        Me.Text_PIC_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_PIC_Width.IS_Validate = False
        Me.Text_PIC_Width.Location = New System.Drawing.Point(201, 35)
        Me.Text_PIC_Width.MaxLength = 3
        Me.Text_PIC_Width.Name = "Text_PIC_Width"
        Me.Text_PIC_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_PIC_Width.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(95, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 29)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "ارتفاع:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(253, 39)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 29)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "عرض:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(253, 39)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 29)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "عرض:"
        '
        'Text_Atach_Width
        '
        Me.Text_Atach_Width.IS_NextFocus = True
        Me.Text_Atach_Width.IS_No_Clear = False
        Me.Text_Atach_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_Atach_Width.IS_Validate = False
        Me.Text_Atach_Width.Location = New System.Drawing.Point(201, 35)
        Me.Text_Atach_Width.MaxLength = 3
        Me.Text_Atach_Width.Name = "Text_Atach_Width"
        Me.Text_Atach_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_Atach_Width.TabIndex = 0
        '
        'GRP_ATACH
        '
        Me.GRP_ATACH.Controls.Add(Me.Text_Atach_Width)
        Me.GRP_ATACH.Controls.Add(Me.Label23)
        Me.GRP_ATACH.Location = New System.Drawing.Point(750, 287)
        Me.GRP_ATACH.Name = "GRP_ATACH"
        Me.GRP_ATACH.Size = New System.Drawing.Size(364, 85)
        Me.GRP_ATACH.TabIndex = 11
        Me.GRP_ATACH.TabStop = False
        Me.GRP_ATACH.Text = "پیوست:"
        '
        'GRP_SELECT
        '
        Me.GRP_SELECT.Controls.Add(Me.Label24)
        Me.GRP_SELECT.Controls.Add(Me.Text_Select_Noe)
        Me.GRP_SELECT.Controls.Add(Me.Text_Select_Width)
        Me.GRP_SELECT.Controls.Add(Me.Label18)
        Me.GRP_SELECT.Location = New System.Drawing.Point(12, 249)
        Me.GRP_SELECT.Name = "GRP_SELECT"
        Me.GRP_SELECT.Size = New System.Drawing.Size(364, 85)
        Me.GRP_SELECT.TabIndex = 36
        Me.GRP_SELECT.TabStop = False
        Me.GRP_SELECT.Text = "انتخابی:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(65, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 29)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "نوع انتخابی:"
        '
        'Text_Select_Noe
        '
        Me.Text_Select_Noe.IS_NextFocus = True
        Me.Text_Select_Noe.IS_No_Clear = False
        Me.Text_Select_Noe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_Select_Noe.IS_Validate = True
        Me.Text_Select_Noe.Location = New System.Drawing.Point(13, 32)
        Me.Text_Select_Noe.MaxLength = 3
        Me.Text_Select_Noe.Name = "Text_Select_Noe"
        Me.Text_Select_Noe.Size = New System.Drawing.Size(46, 36)
        Me.Text_Select_Noe.TabIndex = 26
        '
        'Text_Select_Width
        '
        Me.Text_Select_Width.IS_NextFocus = True
        Me.Text_Select_Width.IS_No_Clear = False
        Me.Text_Select_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_Select_Width.IS_Validate = True
        Me.Text_Select_Width.Location = New System.Drawing.Point(240, 35)
        Me.Text_Select_Width.MaxLength = 3
        Me.Text_Select_Width.Name = "Text_Select_Width"
        Me.Text_Select_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_Select_Width.TabIndex = 25
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(292, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 29)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "عرض:"
        '
        'GRP_SH
        '
        Me.GRP_SH.Controls.Add(Me.CB_SH_Name)
        Me.GRP_SH.Controls.Add(Me.CB_SH_Code)
        Me.GRP_SH.Controls.Add(Me.CB_SH_Table)
        Me.GRP_SH.Controls.Add(Me.Label28)
        Me.GRP_SH.Controls.Add(Me.Label27)
        Me.GRP_SH.Controls.Add(Me.Label25)
        Me.GRP_SH.Controls.Add(Me.Text_SH_Width)
        Me.GRP_SH.Controls.Add(Me.Label26)
        Me.GRP_SH.Location = New System.Drawing.Point(12, 28)
        Me.GRP_SH.Name = "GRP_SH"
        Me.GRP_SH.Size = New System.Drawing.Size(364, 215)
        Me.GRP_SH.TabIndex = 9
        Me.GRP_SH.TabStop = False
        Me.GRP_SH.Text = "انتخابی:"
        '
        'CB_SH_Name
        '
        Me.CB_SH_Name.FormattingEnabled = True
        Me.CB_SH_Name.IS_NextFocus = True
        Me.CB_SH_Name.Location = New System.Drawing.Point(6, 166)
        Me.CB_SH_Name.Name = "CB_SH_Name"
        Me.CB_SH_Name.Size = New System.Drawing.Size(255, 37)
        Me.CB_SH_Name.TabIndex = 3
        '
        'CB_SH_Code
        '
        Me.CB_SH_Code.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SH_Code.FormattingEnabled = True
        Me.CB_SH_Code.IS_NextFocus = True
        Me.CB_SH_Code.Location = New System.Drawing.Point(6, 122)
        Me.CB_SH_Code.Name = "CB_SH_Code"
        Me.CB_SH_Code.Size = New System.Drawing.Size(255, 37)
        Me.CB_SH_Code.TabIndex = 2
        '
        'CB_SH_Table
        '
        Me.CB_SH_Table.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SH_Table.FormattingEnabled = True
        Me.CB_SH_Table.IS_NextFocus = True
        Me.CB_SH_Table.Location = New System.Drawing.Point(6, 77)
        Me.CB_SH_Table.Name = "CB_SH_Table"
        Me.CB_SH_Table.Size = New System.Drawing.Size(255, 37)
        Me.CB_SH_Table.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(267, 170)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 29)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "نام نمایشگر:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(267, 126)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 29)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "نام کلیدی:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(267, 81)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 29)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "جدول ارجاع:"
        '
        'Text_SH_Width
        '
        Me.Text_SH_Width.IS_NextFocus = True
        Me.Text_SH_Width.IS_No_Clear = False
        Me.Text_SH_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_SH_Width.IS_Validate = True
        Me.Text_SH_Width.Location = New System.Drawing.Point(215, 35)
        Me.Text_SH_Width.MaxLength = 3
        Me.Text_SH_Width.Name = "Text_SH_Width"
        Me.Text_SH_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_SH_Width.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(267, 38)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 29)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "عرض:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 432)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(457, 62)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'CmdSave
        '
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(371, 21)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(80, 35)
        Me.CmdSave.TabIndex = 5
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 21)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(80, 35)
        Me.CmdExit.TabIndex = 6
        Me.CmdExit.Text = "&انـصراف"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'GRP_Check
        '
        Me.GRP_Check.Controls.Add(Me.CHB_CHB_Check)
        Me.GRP_Check.Location = New System.Drawing.Point(12, 336)
        Me.GRP_Check.Name = "GRP_Check"
        Me.GRP_Check.Size = New System.Drawing.Size(364, 66)
        Me.GRP_Check.TabIndex = 39
        Me.GRP_Check.TabStop = False
        Me.GRP_Check.Text = "چک باکس:"
        '
        'CHB_CHB_Check
        '
        Me.CHB_CHB_Check.AutoSize = True
        Me.CHB_CHB_Check.Checked = True
        Me.CHB_CHB_Check.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_CHB_Check.IS_NextFocus = True
        Me.CHB_CHB_Check.Location = New System.Drawing.Point(212, 27)
        Me.CHB_CHB_Check.Name = "CHB_CHB_Check"
        Me.CHB_CHB_Check.Size = New System.Drawing.Size(141, 33)
        Me.CHB_CHB_Check.TabIndex = 1
        Me.CHB_CHB_Check.Text = "پیش فرض فعال"
        Me.CHB_CHB_Check.UseVisualStyleBackColor = True
        '
        'GRP_DateTime
        '
        Me.GRP_DateTime.Controls.Add(Me.DateTimePicker1)
        Me.GRP_DateTime.Controls.Add(Me.lbldateTime)
        Me.GRP_DateTime.Controls.Add(Me.CHB_DT_Def)
        Me.GRP_DateTime.Controls.Add(Me.Text_DT_Width)
        Me.GRP_DateTime.Controls.Add(Me.Label30)
        Me.GRP_DateTime.Location = New System.Drawing.Point(364, 501)
        Me.GRP_DateTime.Name = "GRP_DateTime"
        Me.GRP_DateTime.Size = New System.Drawing.Size(364, 123)
        Me.GRP_DateTime.TabIndex = 40
        Me.GRP_DateTime.TabStop = False
        Me.GRP_DateTime.Text = "تاریخ زمان:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(18, 73)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(213, 36)
        Me.DateTimePicker1.TabIndex = 30
        '
        'lbldateTime
        '
        Me.lbldateTime.AutoSize = True
        Me.lbldateTime.Enabled = False
        Me.lbldateTime.Location = New System.Drawing.Point(237, 77)
        Me.lbldateTime.Name = "lbldateTime"
        Me.lbldateTime.Size = New System.Drawing.Size(108, 29)
        Me.lbldateTime.TabIndex = 29
        Me.lbldateTime.Text = "مقدار پیش فرض:"
        '
        'CHB_DT_Def
        '
        Me.CHB_DT_Def.AutoSize = True
        Me.CHB_DT_Def.Checked = True
        Me.CHB_DT_Def.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_DT_Def.IS_NextFocus = True
        Me.CHB_DT_Def.Location = New System.Drawing.Point(12, 28)
        Me.CHB_DT_Def.Name = "CHB_DT_Def"
        Me.CHB_DT_Def.Size = New System.Drawing.Size(207, 33)
        Me.CHB_DT_Def.TabIndex = 1
        Me.CHB_DT_Def.Text = "تاریخ امروز پیش فرض"
        Me.CHB_DT_Def.UseVisualStyleBackColor = True
        '
        'Text_DT_Width
        '
        Me.Text_DT_Width.IS_NextFocus = True
        Me.Text_DT_Width.IS_No_Clear = False
        Me.Text_DT_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_DT_Width.IS_Validate = False
        Me.Text_DT_Width.Location = New System.Drawing.Point(230, 26)
        Me.Text_DT_Width.MaxLength = 3
        Me.Text_DT_Width.Name = "Text_DT_Width"
        Me.Text_DT_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_DT_Width.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(282, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(44, 29)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "عرض:"
        '
        'GRP_List
        '
        Me.GRP_List.Controls.Add(Me.CB_List_Foreign)
        Me.GRP_List.Controls.Add(Me.CB_List_Primary)
        Me.GRP_List.Controls.Add(Me.CB_List_Table)
        Me.GRP_List.Controls.Add(Me.Text_List_Height)
        Me.GRP_List.Controls.Add(Me.Label34)
        Me.GRP_List.Controls.Add(Me.Label29)
        Me.GRP_List.Controls.Add(Me.Label31)
        Me.GRP_List.Controls.Add(Me.Label32)
        Me.GRP_List.Controls.Add(Me.Text_List_Width)
        Me.GRP_List.Controls.Add(Me.Label33)
        Me.GRP_List.Location = New System.Drawing.Point(1120, 552)
        Me.GRP_List.Name = "GRP_List"
        Me.GRP_List.Size = New System.Drawing.Size(364, 215)
        Me.GRP_List.TabIndex = 31
        Me.GRP_List.TabStop = False
        Me.GRP_List.Text = "انتخابی:"
        '
        'CB_List_Foreign
        '
        Me.CB_List_Foreign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_List_Foreign.FormattingEnabled = True
        Me.CB_List_Foreign.IS_NextFocus = True
        Me.CB_List_Foreign.Location = New System.Drawing.Point(6, 166)
        Me.CB_List_Foreign.Name = "CB_List_Foreign"
        Me.CB_List_Foreign.Size = New System.Drawing.Size(255, 37)
        Me.CB_List_Foreign.TabIndex = 4
        '
        'CB_List_Primary
        '
        Me.CB_List_Primary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_List_Primary.FormattingEnabled = True
        Me.CB_List_Primary.IS_NextFocus = True
        Me.CB_List_Primary.Location = New System.Drawing.Point(6, 123)
        Me.CB_List_Primary.Name = "CB_List_Primary"
        Me.CB_List_Primary.Size = New System.Drawing.Size(255, 37)
        Me.CB_List_Primary.TabIndex = 3
        '
        'CB_List_Table
        '
        Me.CB_List_Table.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_List_Table.FormattingEnabled = True
        Me.CB_List_Table.IS_NextFocus = True
        Me.CB_List_Table.Location = New System.Drawing.Point(6, 80)
        Me.CB_List_Table.Name = "CB_List_Table"
        Me.CB_List_Table.Size = New System.Drawing.Size(255, 37)
        Me.CB_List_Table.TabIndex = 2
        '
        'Text_List_Height
        '
        Me.Text_List_Height.IS_NextFocus = True
        Me.Text_List_Height.IS_No_Clear = False
        Me.Text_List_Height.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_List_Height.IS_Validate = False
        Me.Text_List_Height.Location = New System.Drawing.Point(6, 35)
        Me.Text_List_Height.MaxLength = 2
        Me.Text_List_Height.Name = "Text_List_Height"
        Me.Text_List_Height.Size = New System.Drawing.Size(46, 36)
        Me.Text_List_Height.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(58, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 29)
        Me.Label34.TabIndex = 32
        Me.Label34.Text = "ارتفاع:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(267, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 29)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "کلید خارجی:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(267, 127)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 29)
        Me.Label31.TabIndex = 28
        Me.Label31.Text = "کلید اصلی:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(267, 84)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 29)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "جدول ارجاع:"
        '
        'Text_List_Width
        '
        Me.Text_List_Width.IS_NextFocus = True
        Me.Text_List_Width.IS_No_Clear = False
        Me.Text_List_Width.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_List_Width.IS_Validate = True
        Me.Text_List_Width.Location = New System.Drawing.Point(215, 35)
        Me.Text_List_Width.MaxLength = 3
        Me.Text_List_Width.Name = "Text_List_Width"
        Me.Text_List_Width.Size = New System.Drawing.Size(46, 36)
        Me.Text_List_Width.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(267, 38)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 29)
        Me.Label33.TabIndex = 24
        Me.Label33.Text = "عرض:"
        '
        'CB_Tab
        '
        Me.CB_Tab.FormattingEnabled = True
        Me.CB_Tab.IS_NextFocus = True
        Me.CB_Tab.Location = New System.Drawing.Point(394, 127)
        Me.CB_Tab.Name = "CB_Tab"
        Me.CB_Tab.Size = New System.Drawing.Size(255, 37)
        Me.CB_Tab.TabIndex = 2
        '
        'Text_Sort
        '
        Me.Text_Sort.IS_NextFocus = True
        Me.Text_Sort.IS_No_Clear = False
        Me.Text_Sort.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.Text_Sort.IS_Validate = True
        Me.Text_Sort.Location = New System.Drawing.Point(279, 408)
        Me.Text_Sort.MaxLength = 3
        Me.Text_Sort.Name = "Text_Sort"
        Me.Text_Sort.Size = New System.Drawing.Size(46, 36)
        Me.Text_Sort.TabIndex = 29
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(331, 412)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(57, 29)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "ترتیب:"
        '
        'frm_FM_Filde
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1358, 610)
        Me.Controls.Add(Me.Text_Sort)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.CB_Tab)
        Me.Controls.Add(Me.GRP_List)
        Me.Controls.Add(Me.GRP_DateTime)
        Me.Controls.Add(Me.GRP_Check)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRP_SH)
        Me.Controls.Add(Me.GRP_SELECT)
        Me.Controls.Add(Me.GRP_ATACH)
        Me.Controls.Add(Me.GRP_PIC)
        Me.Controls.Add(Me.GRP_TIME)
        Me.Controls.Add(Me.GRP_Date)
        Me.Controls.Add(Me.GRP_COMBO)
        Me.Controls.Add(Me.GRP_PRC)
        Me.Controls.Add(Me.CHB_Unique)
        Me.Controls.Add(Me.GRP_TXT)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TXT_Help)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CHB_V_Report)
        Me.Controls.Add(Me.CHB_V_List)
        Me.Controls.Add(Me.CHB_Validate)
        Me.Controls.Add(Me.CB_Type)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TXT_Name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXT_Onvan)
        Me.Name = "frm_FM_Filde"
        Me.ShowInTaskbar = True
        Me.Text = "فیلد - ایجاد فیلد جدید"
        Me.GRP_TXT.ResumeLayout(False)
        Me.GRP_TXT.PerformLayout()
        Me.PNL_TXT_PASS.ResumeLayout(False)
        Me.PNL_TXT_PASS.PerformLayout()
        Me.PNL_TXT_Number.ResumeLayout(False)
        Me.PNL_TXT_Number.PerformLayout()
        Me.GRP_PRC.ResumeLayout(False)
        Me.GRP_PRC.PerformLayout()
        Me.GRP_COMBO.ResumeLayout(False)
        Me.GRP_COMBO.PerformLayout()
        Me.GRP_Date.ResumeLayout(False)
        Me.GRP_Date.PerformLayout()
        Me.GRP_TIME.ResumeLayout(False)
        Me.GRP_TIME.PerformLayout()
        Me.GRP_PIC.ResumeLayout(False)
        Me.GRP_PIC.PerformLayout()
        Me.GRP_ATACH.ResumeLayout(False)
        Me.GRP_ATACH.PerformLayout()
        Me.GRP_SELECT.ResumeLayout(False)
        Me.GRP_SELECT.PerformLayout()
        Me.GRP_SH.ResumeLayout(False)
        Me.GRP_SH.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GRP_Check.ResumeLayout(False)
        Me.GRP_Check.PerformLayout()
        Me.GRP_DateTime.ResumeLayout(False)
        Me.GRP_DateTime.PerformLayout()
        Me.GRP_List.ResumeLayout(False)
        Me.GRP_List.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TXT_Onvan As Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT_Name As Textbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CB_Type As ComboBox
    Friend WithEvents CHB_Validate As Checkbox
    Friend WithEvents CHB_V_List As Checkbox
    Friend WithEvents CHB_V_Report As Checkbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TXT_Help As Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GRP_TXT As System.Windows.Forms.GroupBox
    Friend WithEvents CB_TXT_Type As ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text_TXT_Len As Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text_TXT_Height As Textbox
    Friend WithEvents lbl_TXT_Height As System.Windows.Forms.Label
    Friend WithEvents Text_TXT_Width As Textbox
    Friend WithEvents Text_TXT_Max As Textbox
    Friend WithEvents Text_TXT_Min As Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PNL_TXT_Number As System.Windows.Forms.Panel
    Friend WithEvents CHB_Unique As Checkbox
    Friend WithEvents PNL_TXT_PASS As System.Windows.Forms.Panel
    Friend WithEvents Text_TXT_PASS As Textbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GRP_PRC As System.Windows.Forms.GroupBox
    Friend WithEvents Text_PRC_MAX As Textbox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text_PRC_MIN As Textbox
    Friend WithEvents Text_PRC_Width As Textbox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GRP_COMBO As System.Windows.Forms.GroupBox
    Friend WithEvents Text_COMBO_Width As Textbox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Text_COMBO_List As Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CHB_COMBO_First As Checkbox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GRP_Date As System.Windows.Forms.GroupBox
    Friend WithEvents CHB_DATE_Def As Checkbox
    Friend WithEvents Text_DATE_Width As Textbox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents GRP_TIME As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents CHB_TIme_Def As Checkbox
    Friend WithEvents Text_TIME_Width As Textbox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Z_Time1 As Z_Time
    Friend WithEvents GRP_PIC As System.Windows.Forms.GroupBox
    Friend WithEvents Text_PIC_Height As Textbox
    Friend WithEvents Text_PIC_Width As Textbox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CHB_PIC_Scan As Checkbox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Text_Atach_Width As Textbox
    Friend WithEvents GRP_ATACH As System.Windows.Forms.GroupBox
    Friend WithEvents GRP_SELECT As System.Windows.Forms.GroupBox
    Friend WithEvents Text_Select_Width As Textbox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Text_Select_Noe As Textbox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GRP_SH As System.Windows.Forms.GroupBox
    Friend WithEvents Text_SH_Width As Textbox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents GRP_Check As System.Windows.Forms.GroupBox
    Friend WithEvents CHB_CHB_Check As Checkbox
    Friend WithEvents GRP_DateTime As System.Windows.Forms.GroupBox
    Friend WithEvents lbldateTime As System.Windows.Forms.Label
    Friend WithEvents CHB_DT_Def As Checkbox
    Friend WithEvents Text_DT_Width As Textbox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GRP_List As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Text_List_Width As Textbox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Text_List_Height As Textbox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CB_List_Table As ComboBox
    Friend WithEvents CB_List_Primary As ComboBox
    Friend WithEvents CB_List_Foreign As ComboBox
    Friend WithEvents CB_SH_Code As ComboBox
    Friend WithEvents CB_SH_Table As ComboBox
    Friend WithEvents CB_SH_Name As ComboBox
    Friend WithEvents CB_Tab As ComboBox
    Friend WithEvents Text_Sort As Textbox
    Friend WithEvents Label35 As System.Windows.Forms.Label

End Class
