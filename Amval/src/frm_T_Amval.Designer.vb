<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Amval
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmdExit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdSNew = New System.Windows.Forms.Button
        Me.CmdSDelete = New System.Windows.Forms.Button
        Me.CmdSEdit = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtName = New RALVELIN.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbUser = New RALVELIN.Tools.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Z_Vaziat = New Amval.Z_Select
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtOmr = New RALVELIN.Tools.Textbox
        Me.Z_Pic1 = New RALVELIN.Tools.Z_Pic
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMatn = New RALVELIN.Tools.Textbox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPelak = New RALVELIN.Tools.Textbox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Z_Date2 = New Amval.Z_Date
        Me.Z_Hesab = New Amval.Z_SH
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Z_Price2 = New RALVELIN.Tools.Z_Price
        Me.Z_Price1 = New RALVELIN.Tools.Z_Price
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTel = New RALVELIN.Tools.Textbox
        Me.lbl_Fild_4 = New System.Windows.Forms.Label
        Me.lbl_Fild_3 = New System.Windows.Forms.Label
        Me.lbl_Fild_2 = New System.Windows.Forms.Label
        Me.txt2 = New RALVELIN.Tools.Textbox
        Me.lbl_Fild_1 = New System.Windows.Forms.Label
        Me.txt1 = New RALVELIN.Tools.Textbox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtModel = New RALVELIN.Tools.Textbox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNoe = New RALVELIN.Tools.Textbox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSerial = New RALVELIN.Tools.Textbox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCompany = New RALVELIN.Tools.Textbox
        Me.Z_Date3 = New Amval.Z_Date
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem
        Me.Z_Kala = New Amval.Z_SH
        Me.User_Info1 = New Amval.User_Info
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtMah = New RALVELIN.Tools.Textbox
        Me.txt3 = New RALVELIN.Tools.Z_Price
        Me.txt4 = New RALVELIN.Tools.Z_Price
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(292, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "عنوان اموال:"
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(763, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(752, 313)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(102, 35)
        Me.CmdSNew.TabIndex = 1
        Me.CmdSNew.Text = "ثبت جديد"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'CmdSDelete
        '
        Me.CmdSDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSDelete.Location = New System.Drawing.Point(534, 313)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(102, 35)
        Me.CmdSDelete.TabIndex = 3
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد قابل حذف نمي باشد و پيغام " & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
        Me.CmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdSEdit
        '
        Me.CmdSEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Location = New System.Drawing.Point(643, 313)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(102, 35)
        Me.CmdSEdit.TabIndex = 2
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد كد آن قابل اصلاح " & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(166, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(126, 35)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "ذخیره تعدادی"
        Me.ToltHelp.SetToolTip(Me.Button1, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_Number = 0
        Me.txtName.IS_Validate = True
        Me.txtName.Location = New System.Drawing.Point(13, 23)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(273, 36)
        Me.txtName.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(813, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(69, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد اموال:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_Number = 1
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(712, 23)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(95, 36)
        Me.txtCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbUser)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 468)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 68)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'cmbUser
        '
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.cmbUser.Location = New System.Drawing.Point(411, 23)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(129, 37)
        Me.cmbUser.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(541, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(89, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "قفل كاربري:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(13, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(870, 400)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtMah)
        Me.TabPage1.Controls.Add(Me.Z_Vaziat)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.txtOmr)
        Me.TabPage1.Controls.Add(Me.Z_Pic1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtMatn)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtPelak)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Z_Date2)
        Me.TabPage1.Controls.Add(Me.Z_Hesab)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(862, 358)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "مشخصات عمومی"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Z_Vaziat
        '
        Me.Z_Vaziat.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vaziat.Caption = "وضعیت:"
        Me.Z_Vaziat.Caption_Visible = True
        Me.Z_Vaziat.Code = 0
        Me.Z_Vaziat.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Vaziat.ID = 101
        Me.Z_Vaziat.IS_NextFocus = True
        Me.Z_Vaziat.Location = New System.Drawing.Point(275, 87)
        Me.Z_Vaziat.Name = "Z_Vaziat"
        Me.Z_Vaziat.Noe_Form = Amval.Z_Select.Noe_RENMENO.AT_Vaziat
        Me.Z_Vaziat.Size = New System.Drawing.Size(267, 37)
        Me.Z_Vaziat.SQL_Filter = Nothing
        Me.Z_Vaziat.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(664, 143)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 29)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "سال و"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(780, 143)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 29)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "عمر مفید:"
        '
        'txtOmr
        '
        Me.txtOmr.IS_NextFocus = True
        Me.txtOmr.IS_Number = 1
        Me.txtOmr.IS_Validate = False
        Me.txtOmr.Location = New System.Drawing.Point(715, 139)
        Me.txtOmr.MaxLength = 2
        Me.txtOmr.Name = "txtOmr"
        Me.txtOmr.Size = New System.Drawing.Size(56, 36)
        Me.txtOmr.TabIndex = 4
        '
        'Z_Pic1
        '
        Me.Z_Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Pic1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Z_Pic1.Image = Nothing
        Me.Z_Pic1.Location = New System.Drawing.Point(9, 88)
        Me.Z_Pic1.Margin = New System.Windows.Forms.Padding(24, 36, 24, 36)
        Me.Z_Pic1.Name = "Z_Pic1"
        Me.Z_Pic1.Scan_Visible = False
        Me.Z_Pic1.Size = New System.Drawing.Size(257, 260)
        Me.Z_Pic1.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(780, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 29)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "توضیحات:"
        '
        'txtMatn
        '
        Me.txtMatn.IS_NextFocus = True
        Me.txtMatn.IS_Number = 0
        Me.txtMatn.IS_Validate = False
        Me.txtMatn.Location = New System.Drawing.Point(275, 181)
        Me.txtMatn.MaxLength = 500
        Me.txtMatn.Multiline = True
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(496, 167)
        Me.txtMatn.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(275, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 29)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "شماره پلاک:"
        '
        'txtPelak
        '
        Me.txtPelak.IS_NextFocus = True
        Me.txtPelak.IS_Number = 0
        Me.txtPelak.IS_Validate = False
        Me.txtPelak.Location = New System.Drawing.Point(9, 26)
        Me.txtPelak.MaxLength = 15
        Me.txtPelak.Name = "txtPelak"
        Me.txtPelak.Size = New System.Drawing.Size(257, 36)
        Me.txtPelak.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(725, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(127, 29)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "تاریخ بهره برداری:"
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(548, 88)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(176, 36)
        Me.Z_Date2.TabIndex = 2
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_Hesab
        '
        Me.Z_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab.Caption = "ارتباط با حسابداری:"
        Me.Z_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab.ID = "0"
        Me.Z_Hesab.IS_NextFocus = True
        Me.Z_Hesab.Location = New System.Drawing.Point(381, 26)
        Me.Z_Hesab.Name = "Z_Hesab"
        Me.Z_Hesab.Name_Code = "Code_Hesab"
        Me.Z_Hesab.Name_Name = "Name_Hesab"
        Me.Z_Hesab.Name_Table = "AT_Hesab"
        Me.Z_Hesab.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Hesab
        Me.Z_Hesab.NoeCode = 0
        Me.Z_Hesab.Size = New System.Drawing.Size(475, 36)
        Me.Z_Hesab.SQL = Nothing
        Me.Z_Hesab.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txt4)
        Me.TabPage2.Controls.Add(Me.txt3)
        Me.TabPage2.Controls.Add(Me.Z_Price2)
        Me.TabPage2.Controls.Add(Me.Z_Price1)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.txtTel)
        Me.TabPage2.Controls.Add(Me.lbl_Fild_4)
        Me.TabPage2.Controls.Add(Me.lbl_Fild_3)
        Me.TabPage2.Controls.Add(Me.lbl_Fild_2)
        Me.TabPage2.Controls.Add(Me.txt2)
        Me.TabPage2.Controls.Add(Me.lbl_Fild_1)
        Me.TabPage2.Controls.Add(Me.txt1)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.txtModel)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.txtNoe)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtSerial)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.txtCompany)
        Me.TabPage2.Controls.Add(Me.Z_Date3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(862, 358)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "مشخصات تکمیلی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Z_Price2
        '
        Me.Z_Price2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price2.ForeColor = System.Drawing.Color.Blue
        Me.Z_Price2.IS_Focus_Format = True
        Me.Z_Price2.IS_NextFocus = True
        Me.Z_Price2.Location = New System.Drawing.Point(10, 80)
        Me.Z_Price2.Name = "Z_Price2"
        Me.Z_Price2.Size = New System.Drawing.Size(273, 35)
        Me.Z_Price2.TabIndex = 7
        Me.Z_Price2.text = "0"
        Me.Z_Price2.z_Price = 0.0R
        Me.Z_Price2.z_RedOnly = False
        '
        'Z_Price1
        '
        Me.Z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price1.ForeColor = System.Drawing.Color.Blue
        Me.Z_Price1.IS_Focus_Format = True
        Me.Z_Price1.IS_NextFocus = True
        Me.Z_Price1.Location = New System.Drawing.Point(433, 80)
        Me.Z_Price1.Name = "Z_Price1"
        Me.Z_Price1.Size = New System.Drawing.Size(273, 35)
        Me.Z_Price1.TabIndex = 5
        Me.Z_Price1.text = "0"
        Me.Z_Price1.z_Price = 0.0R
        Me.Z_Price1.z_RedOnly = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(289, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(138, 29)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "تلفن واحد گارانتی:"
        '
        'txtTel
        '
        Me.txtTel.IS_NextFocus = True
        Me.txtTel.IS_Number = 1
        Me.txtTel.IS_Validate = False
        Me.txtTel.Location = New System.Drawing.Point(10, 27)
        Me.txtTel.MaxLength = 50
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(273, 36)
        Me.txtTel.TabIndex = 3
        '
        'lbl_Fild_4
        '
        Me.lbl_Fild_4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_4.Location = New System.Drawing.Point(289, 295)
        Me.lbl_Fild_4.Name = "lbl_Fild_4"
        Me.lbl_Fild_4.Size = New System.Drawing.Size(138, 29)
        Me.lbl_Fild_4.TabIndex = 22
        Me.lbl_Fild_4.Text = "فیلد 4:"
        '
        'lbl_Fild_3
        '
        Me.lbl_Fild_3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_3.Location = New System.Drawing.Point(712, 295)
        Me.lbl_Fild_3.Name = "lbl_Fild_3"
        Me.lbl_Fild_3.Size = New System.Drawing.Size(138, 29)
        Me.lbl_Fild_3.TabIndex = 20
        Me.lbl_Fild_3.Text = "فیلد 3:"
        '
        'lbl_Fild_2
        '
        Me.lbl_Fild_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_2.Location = New System.Drawing.Point(289, 242)
        Me.lbl_Fild_2.Name = "lbl_Fild_2"
        Me.lbl_Fild_2.Size = New System.Drawing.Size(138, 29)
        Me.lbl_Fild_2.TabIndex = 18
        Me.lbl_Fild_2.Text = "فیلد 2:"
        '
        'txt2
        '
        Me.txt2.IS_NextFocus = True
        Me.txt2.IS_Number = 0
        Me.txt2.IS_Validate = False
        Me.txt2.Location = New System.Drawing.Point(10, 238)
        Me.txt2.MaxLength = 50
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(273, 36)
        Me.txt2.TabIndex = 19
        '
        'lbl_Fild_1
        '
        Me.lbl_Fild_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_1.Location = New System.Drawing.Point(712, 242)
        Me.lbl_Fild_1.Name = "lbl_Fild_1"
        Me.lbl_Fild_1.Size = New System.Drawing.Size(138, 29)
        Me.lbl_Fild_1.TabIndex = 16
        Me.lbl_Fild_1.Text = "فیلد 1:"
        '
        'txt1
        '
        Me.txt1.IS_NextFocus = True
        Me.txt1.IS_Number = 0
        Me.txt1.IS_Validate = False
        Me.txt1.Location = New System.Drawing.Point(433, 238)
        Me.txt1.MaxLength = 50
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(273, 36)
        Me.txt1.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(760, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(90, 29)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "تاریخ گارنتی:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(712, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(138, 29)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "ارزش دفتری:"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(712, 189)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 29)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "مدل:"
        '
        'txtModel
        '
        Me.txtModel.IS_NextFocus = True
        Me.txtModel.IS_Number = 0
        Me.txtModel.IS_Validate = False
        Me.txtModel.Location = New System.Drawing.Point(433, 185)
        Me.txtModel.MaxLength = 50
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(273, 36)
        Me.txtModel.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(289, 189)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 29)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "نوع:"
        '
        'txtNoe
        '
        Me.txtNoe.IS_NextFocus = True
        Me.txtNoe.IS_Number = 0
        Me.txtNoe.IS_Validate = False
        Me.txtNoe.Location = New System.Drawing.Point(10, 185)
        Me.txtNoe.MaxLength = 50
        Me.txtNoe.Name = "txtNoe"
        Me.txtNoe.Size = New System.Drawing.Size(273, 36)
        Me.txtNoe.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(289, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 29)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "شماره سریال:"
        '
        'txtSerial
        '
        Me.txtSerial.IS_NextFocus = True
        Me.txtSerial.IS_Number = 0
        Me.txtSerial.IS_Validate = False
        Me.txtSerial.Location = New System.Drawing.Point(10, 132)
        Me.txtSerial.MaxLength = 50
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(273, 36)
        Me.txtSerial.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(289, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 29)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "ارزش اسقاط:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(712, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 29)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "شرکت سازنده:"
        '
        'txtCompany
        '
        Me.txtCompany.IS_NextFocus = True
        Me.txtCompany.IS_Number = 0
        Me.txtCompany.IS_Validate = False
        Me.txtCompany.Location = New System.Drawing.Point(433, 132)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(273, 36)
        Me.txtCompany.TabIndex = 9
        '
        'Z_Date3
        '
        Me.Z_Date3.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date3.IS_NextFocus = True
        Me.Z_Date3.Location = New System.Drawing.Point(433, 27)
        Me.Z_Date3.Name = "Z_Date3"
        Me.Z_Date3.Size = New System.Drawing.Size(273, 36)
        Me.Z_Date3.TabIndex = 1
        Me.Z_Date3.Z_IS_No_Roz = False
        Me.Z_Date3.z_IS_No_Sale = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CmdSNew)
        Me.TabPage3.Controls.Add(Me.CmdSDelete)
        Me.TabPage3.Controls.Add(Me.CmdSEdit)
        Me.TabPage3.Controls.Add(Me.DGW)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(862, 358)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "اجزاء تشکیل دهنده"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DGW
        '
        Me.DGW.AllowDrop = True
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Location = New System.Drawing.Point(7, 13)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.ReadOnly = True
        Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowEditingIcon = False
        Me.DGW.Size = New System.Drawing.Size(847, 294)
        Me.DGW.TabIndex = 0
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delet})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(121, 70)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.Size = New System.Drawing.Size(120, 22)
        Me.TMI_New.Text = "ثبت جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.Size = New System.Drawing.Size(120, 22)
        Me.TMI_Edit.Text = "اصلاح ثبت"
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.Size = New System.Drawing.Size(120, 22)
        Me.TMI_Delet.Text = "حذف ثبت"
        '
        'Z_Kala
        '
        Me.Z_Kala.BackColor = System.Drawing.Color.Transparent
        Me.Z_Kala.Caption = "کد کالا:"
        Me.Z_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Kala.ID = "0"
        Me.Z_Kala.IS_NextFocus = True
        Me.Z_Kala.Location = New System.Drawing.Point(382, 23)
        Me.Z_Kala.Name = "Z_Kala"
        Me.Z_Kala.Name_Code = "Code_Kala"
        Me.Z_Kala.Name_Name = "Name_Kala"
        Me.Z_Kala.Name_Table = "AT_Kala"
        Me.Z_Kala.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Kala
        Me.Z_Kala.NoeCode = 0
        Me.Z_Kala.Size = New System.Drawing.Size(323, 36)
        Me.Z_Kala.SQL = Nothing
        Me.Z_Kala.TabIndex = 2
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.ForeColor = System.Drawing.Color.Maroon
        Me.User_Info1.Location = New System.Drawing.Point(695, 0)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.User_Info1.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(578, 143)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 29)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "ماه"
        '
        'txtMah
        '
        Me.txtMah.IS_NextFocus = True
        Me.txtMah.IS_Number = 1
        Me.txtMah.IS_Validate = False
        Me.txtMah.Location = New System.Drawing.Point(614, 139)
        Me.txtMah.MaxLength = 2
        Me.txtMah.Name = "txtMah"
        Me.txtMah.Size = New System.Drawing.Size(46, 36)
        Me.txtMah.TabIndex = 5
        '
        'txt3
        '
        Me.txt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt3.ForeColor = System.Drawing.Color.Blue
        Me.txt3.IS_Focus_Format = True
        Me.txt3.IS_NextFocus = True
        Me.txt3.Location = New System.Drawing.Point(433, 292)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(273, 35)
        Me.txt3.TabIndex = 23
        Me.txt3.text = "0"
        Me.txt3.z_Price = 0.0R
        Me.txt3.z_RedOnly = False
        '
        'txt4
        '
        Me.txt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt4.ForeColor = System.Drawing.Color.Blue
        Me.txt4.IS_Focus_Format = True
        Me.txt4.IS_NextFocus = True
        Me.txt4.Location = New System.Drawing.Point(10, 292)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(273, 35)
        Me.txt4.TabIndex = 24
        Me.txt4.text = "0"
        Me.txt4.z_Price = 0.0R
        Me.txt4.z_RedOnly = False
        '
        'frm_T_Amval
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(896, 548)
        Me.Controls.Add(Me.Z_Kala)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.User_Info1)
        Me.Name = "frm_T_Amval"
        Me.Text = "تعریف اموال و دارایی ها"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Hesab As Z_SH
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Kala As Z_SH
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Z_Date2 As Z_Date
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPelak As RALVELIN.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Pic1 As RALVELIN.Tools.Z_Pic
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents CmdSNew As System.Windows.Forms.Button
    Friend WithEvents CmdSDelete As System.Windows.Forms.Button
    Friend WithEvents CmdSEdit As System.Windows.Forms.Button
    Friend WithEvents lbl_Fild_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fild_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fild_2 As System.Windows.Forms.Label
    Friend WithEvents txt2 As RALVELIN.Tools.Textbox
    Friend WithEvents lbl_Fild_1 As System.Windows.Forms.Label
    Friend WithEvents txt1 As RALVELIN.Tools.Textbox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Z_Date3 As Z_Date
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtModel As RALVELIN.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNoe As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSerial As RALVELIN.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As RALVELIN.Tools.Textbox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTel As RALVELIN.Tools.Textbox
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Z_Price1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Price2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtOmr As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Vaziat As Z_Select
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents User_Info1 As User_Info
    Friend WithEvents cmbUser As RALVELIN.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMah As RALVELIN.Tools.Textbox
    Friend WithEvents txt4 As RALVELIN.Tools.Z_Price
    Friend WithEvents txt3 As RALVELIN.Tools.Z_Price
End Class
