<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_K_Faktor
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSEdit = New System.Windows.Forms.Button
        Me.CmdSDelete = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdSNew = New System.Windows.Forms.Button
        Me.cmdNew_GR = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbUser = New RALVELIN.Tools.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSharh = New RALVELIN.Tools.Textbox
        Me.GRP = New System.Windows.Forms.GroupBox
        Me.Z_Anbar = New Z_SH
        Me.Z_S_Hesab = New Z_SH
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSN = New RALVELIN.Tools.Textbox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CHB_Mal = New RALVELIN.Tools.Checkbox
        Me.Price_Mal = New RALVELIN.Tools.Z_Price
        Me.Price_Kala = New RALVELIN.Tools.Z_Price
        Me.Price_Takhfif = New RALVELIN.Tools.Z_Price
        Me.Price_Mandeh = New RALVELIN.Tools.Z_Price
        Me.Label13 = New System.Windows.Forms.Label
        Me.Z_C_Dore = New RALVELIN.Tools.ComboBox
        Me.txtGhabz = New RALVELIN.Tools.Textbox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Z_Date1 = New Z_Date
        Me.User_Info1 = New User_Info
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRP.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.DarkGray
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 5
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdSEdit
        '
        Me.CmdSEdit.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Location = New System.Drawing.Point(499, 23)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(102, 35)
        Me.CmdSEdit.TabIndex = 3
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه" & _
                " داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'CmdSDelete
        '
        Me.CmdSDelete.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSDelete.Location = New System.Drawing.Point(390, 23)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(102, 35)
        Me.CmdSDelete.TabIndex = 4
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه د" & _
                "اده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد قابل حذف نمي باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
        Me.CmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(863, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخيره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(608, 23)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(102, 35)
        Me.CmdSNew.TabIndex = 2
        Me.CmdSNew.Text = "ثبت جديد"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'cmdNew_GR
        '
        Me.cmdNew_GR.BackColor = System.Drawing.Color.DarkGray
        Me.cmdNew_GR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew_GR.Location = New System.Drawing.Point(156, 23)
        Me.cmdNew_GR.Name = "cmdNew_GR"
        Me.cmdNew_GR.Size = New System.Drawing.Size(164, 35)
        Me.cmdNew_GR.TabIndex = 6
        Me.cmdNew_GR.Text = "ثبت تعدادی"
        Me.ToltHelp.SetToolTip(Me.cmdNew_GR, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.cmdNew_GR.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdPrint.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(745, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(112, 35)
        Me.cmdPrint.TabIndex = 13
        Me.cmdPrint.Text = "ذخيره و چاپ"
        Me.ToltHelp.SetToolTip(Me.cmdPrint, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.cmdPrint.UseVisualStyleBackColor = False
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
        Me.DGW.ContextMenuStrip = Me.CMS
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Location = New System.Drawing.Point(12, 142)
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
        Me.DGW.Size = New System.Drawing.Size(970, 260)
        Me.DGW.TabIndex = 8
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Controls.Add(Me.cmdNew_GR)
        Me.GroupBox1.Controls.Add(Me.CmdSNew)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdSDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 563)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(972, 68)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        '
        'cmbUser
        '
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.cmbUser.Location = New System.Drawing.Point(12, 30)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(129, 37)
        Me.cmbUser.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(142, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 29)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "قفل كاربري:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(889, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(96, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره فاكتور:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.My_Empty
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(798, 30)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(89, 36)
        Me.txtCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(711, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(88, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ فاكتور:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(903, 428)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSharh
        '
        Me.txtSharh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSharh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.My_Empty
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(280, 424)
        Me.txtSharh.MaxLength = 200
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(617, 36)
        Me.txtSharh.TabIndex = 20
        '
        'GRP
        '
        Me.GRP.Controls.Add(Me.Z_Anbar)
        Me.GRP.Controls.Add(Me.Z_S_Hesab)
        Me.GRP.Location = New System.Drawing.Point(12, 67)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(970, 70)
        Me.GRP.TabIndex = 7
        Me.GRP.TabStop = False
        '
        'Z_Anbar
        '
        Me.Z_Anbar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_Anbar.Caption = "انبار:"
        Me.Z_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Anbar.ID = "0"
        Me.Z_Anbar.IS_NextFocus = True
        Me.Z_Anbar.Location = New System.Drawing.Point(8, 28)
        Me.Z_Anbar.Name = "Z_Anbar"
        Me.Z_Anbar.Name_Code = "Code_Anbar"
        Me.Z_Anbar.Name_Name = "Name_Anbar"
        Me.Z_Anbar.Name_Table = "AT_Anbar"
        Me.Z_Anbar.Noe_Form = Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_Anbar.NoeCode = 0
        Me.Z_Anbar.Size = New System.Drawing.Size(494, 36)
        Me.Z_Anbar.SQL = Nothing
        Me.Z_Anbar.TabIndex = 1
        '
        'Z_S_Hesab
        '
        Me.Z_S_Hesab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hesab.Caption = "فروشنده:"
        Me.Z_S_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hesab.ID = "0"
        Me.Z_S_Hesab.IS_NextFocus = True
        Me.Z_S_Hesab.Location = New System.Drawing.Point(508, 29)
        Me.Z_S_Hesab.Name = "Z_S_Hesab"
        Me.Z_S_Hesab.Name_Code = "Code_Forosh"
        Me.Z_S_Hesab.Name_Name = "Name_Forosh"
        Me.Z_S_Hesab.Name_Table = "AT_Forosh"
        Me.Z_S_Hesab.Noe_Form = Z_SH.Noe_RENMENO.T_Forosh
        Me.Z_S_Hesab.NoeCode = 0
        Me.Z_S_Hesab.Size = New System.Drawing.Size(458, 36)
        Me.Z_S_Hesab.SQL = Nothing
        Me.Z_S_Hesab.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(509, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(56, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "سريال:"
        '
        'txtSN
        '
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.My_Empty
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(444, 30)
        Me.txtSN.MaxLength = 7
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(59, 36)
        Me.txtSN.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(149, 494)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(59, 29)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "تخفيف:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(147, 535)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(98, 29)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "قابل پرداخت:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(150, 411)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(65, 29)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "جمع كالا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CHB_Mal
        '
        Me.CHB_Mal.AutoSize = True
        Me.CHB_Mal.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CHB_Mal.ForeColor = System.Drawing.Color.Maroon
        Me.CHB_Mal.IS_NextFocus = True
        Me.CHB_Mal.Location = New System.Drawing.Point(149, 455)
        Me.CHB_Mal.Name = "CHB_Mal"
        Me.CHB_Mal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHB_Mal.Size = New System.Drawing.Size(99, 28)
        Me.CHB_Mal.TabIndex = 22
        Me.CHB_Mal.Text = "ارزش افزوده"
        Me.CHB_Mal.UseVisualStyleBackColor = True
        '
        'Price_Mal
        '
        Me.Price_Mal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mal.Enabled = False
        Me.Price_Mal.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mal.IS_Focus_Format = True
        Me.Price_Mal.IS_NextFocus = True
        Me.Price_Mal.Location = New System.Drawing.Point(11, 450)
        Me.Price_Mal.Name = "Price_Mal"
        Me.Price_Mal.Size = New System.Drawing.Size(136, 35)
        Me.Price_Mal.TabIndex = 23
        Me.Price_Mal.text = "0"
        Me.Price_Mal.Visible = False
        Me.Price_Mal.z_Price = 0.0R
        Me.Price_Mal.z_RedOnly = False
        '
        'Price_Kala
        '
        Me.Price_Kala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Kala.ForeColor = System.Drawing.Color.Blue
        Me.Price_Kala.IS_Focus_Format = True
        Me.Price_Kala.IS_NextFocus = True
        Me.Price_Kala.Location = New System.Drawing.Point(12, 408)
        Me.Price_Kala.Name = "Price_Kala"
        Me.Price_Kala.Size = New System.Drawing.Size(135, 35)
        Me.Price_Kala.TabIndex = 14
        Me.Price_Kala.text = "0"
        Me.Price_Kala.z_Price = 0.0R
        Me.Price_Kala.z_RedOnly = True
        '
        'Price_Takhfif
        '
        Me.Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Takhfif.Enabled = False
        Me.Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Takhfif.IS_Focus_Format = True
        Me.Price_Takhfif.IS_NextFocus = True
        Me.Price_Takhfif.Location = New System.Drawing.Point(11, 491)
        Me.Price_Takhfif.Name = "Price_Takhfif"
        Me.Price_Takhfif.Size = New System.Drawing.Size(136, 35)
        Me.Price_Takhfif.TabIndex = 12
        Me.Price_Takhfif.text = "0"
        Me.Price_Takhfif.z_Price = 0.0R
        Me.Price_Takhfif.z_RedOnly = False
        '
        'Price_Mandeh
        '
        Me.Price_Mandeh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mandeh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mandeh.IS_Focus_Format = True
        Me.Price_Mandeh.IS_NextFocus = True
        Me.Price_Mandeh.Location = New System.Drawing.Point(12, 532)
        Me.Price_Mandeh.Name = "Price_Mandeh"
        Me.Price_Mandeh.Size = New System.Drawing.Size(135, 35)
        Me.Price_Mandeh.TabIndex = 16
        Me.Price_Mandeh.text = "0"
        Me.Price_Mandeh.z_Price = 0.0R
        Me.Price_Mandeh.z_RedOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(391, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 29)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "دوره:"
        '
        'Z_C_Dore
        '
        Me.Z_C_Dore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_C_Dore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Z_C_Dore.FormattingEnabled = True
        Me.Z_C_Dore.IS_NextFocus = True
        Me.Z_C_Dore.Location = New System.Drawing.Point(304, 29)
        Me.Z_C_Dore.Name = "Z_C_Dore"
        Me.Z_C_Dore.Size = New System.Drawing.Size(87, 37)
        Me.Z_C_Dore.TabIndex = 27
        '
        'txtGhabz
        '
        Me.txtGhabz.IS_NextFocus = True
        Me.txtGhabz.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.My_Empty
        Me.txtGhabz.IS_Validate = False
        Me.txtGhabz.Location = New System.Drawing.Point(798, 478)
        Me.txtGhabz.MaxLength = 7
        Me.txtGhabz.Name = "txtGhabz"
        Me.txtGhabz.Size = New System.Drawing.Size(99, 36)
        Me.txtGhabz.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(895, 481)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(93, 29)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "شماره قبض :"
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(565, 30)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(147, 36)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.ForeColor = System.Drawing.Color.Maroon
        Me.User_Info1.Location = New System.Drawing.Point(796, 1)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(198, 26)
        Me.User_Info1.TabIndex = 30
        '
        'frm_K_Faktor
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(994, 635)
        Me.Controls.Add(Me.txtGhabz)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Z_C_Dore)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.Price_Mal)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CHB_Mal)
        Me.Controls.Add(Me.GRP)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.Price_Kala)
        Me.Controls.Add(Me.Price_Takhfif)
        Me.Controls.Add(Me.Price_Mandeh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.User_Info1)
        Me.DoubleBuffered = True
        Me.Name = "frm_K_Faktor"
        Me.Text = "قبض ورود به انبار"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GRP.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdSEdit As System.Windows.Forms.Button
    Friend WithEvents CmdSDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSNew As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSharh As RALVELIN.Tools.Textbox
    Friend WithEvents cmbUser As RALVELIN.Tools.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents Price_Kala As RALVELIN.Tools.Z_Price
    Friend WithEvents Price_Mandeh As RALVELIN.Tools.Z_Price
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Z_S_Hesab As Z_SH
    Friend WithEvents GRP As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSN As RALVELIN.Tools.Textbox
    Friend WithEvents Price_Takhfif As RALVELIN.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CHB_Mal As RALVELIN.Tools.Checkbox
    Friend WithEvents Price_Mal As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Anbar As Z_SH
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Z_C_Dore As RALVELIN.Tools.ComboBox
    Friend WithEvents cmdNew_GR As System.Windows.Forms.Button
    Friend WithEvents txtGhabz As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents User_Info1 As User_Info
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
End Class
