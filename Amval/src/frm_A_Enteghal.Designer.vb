<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_A_Enteghal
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmdExit = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSEdit = New System.Windows.Forms.Button
        Me.CmdSDelete = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdSNew = New System.Windows.Forms.Button
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TMI_Gardhesh = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbUser = New RALVELIN.Tools.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSharh = New RALVELIN.Tools.Textbox
        Me.GRP = New System.Windows.Forms.GroupBox
        Me.CMB_Noe_S = New RALVELIN.Tools.ComboBox
        Me.Z_Groh_D = New RALVELIN.Tools.Z_Groh
        Me.Z_Personel_S = New Z_SH
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSN = New RALVELIN.Tools.Textbox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtName = New RALVELIN.Tools.Textbox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CMB_Noe_V = New RALVELIN.Tools.ComboBox
        Me.Z_Personel_V = New Z_SH
        Me.Z_Hazine = New Z_Select
        Me.Z_Date1 = New Z_Date
        Me.User_Info1 = New User_Info
        Me.TMI_Pelak = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRP.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 7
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
        Me.CmdSEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Location = New System.Drawing.Point(499, 23)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(102, 35)
        Me.CmdSEdit.TabIndex = 3
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اس" & _
                "تفاده قرار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'CmdSDelete
        '
        Me.CmdSDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSDelete.Location = New System.Drawing.Point(390, 23)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(102, 35)
        Me.CmdSDelete.TabIndex = 4
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استف" & _
                "اده قرار گرفته باشد قابل حذف نمي باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
        Me.CmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(863, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخيره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات" & _
                " بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(608, 23)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(102, 35)
        Me.CmdSNew.TabIndex = 2
        Me.CmdSNew.Text = "ثبت جديد"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'DGW
        '
        Me.DGW.AllowDrop = True
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.ContextMenuStrip = Me.CMS
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Location = New System.Drawing.Point(11, 241)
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
        Me.DGW.Size = New System.Drawing.Size(972, 253)
        Me.DGW.TabIndex = 12
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delet, Me.ToolStripSeparator1, Me.TMI_Gardhesh, Me.TMI_Pelak})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(154, 142)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.Size = New System.Drawing.Size(153, 22)
        Me.TMI_New.Text = "ثبت جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.Size = New System.Drawing.Size(153, 22)
        Me.TMI_Edit.Text = "اصلاح ثبت"
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.Size = New System.Drawing.Size(153, 22)
        Me.TMI_Delet.Text = "حذف ثبت"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(150, 6)
        '
        'TMI_Gardhesh
        '
        Me.TMI_Gardhesh.Name = "TMI_Gardhesh"
        Me.TMI_Gardhesh.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.TMI_Gardhesh.Size = New System.Drawing.Size(153, 22)
        Me.TMI_Gardhesh.Text = "گردش اموال"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSNew)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdSDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSEdit)
        Me.GroupBox1.Controls.Add(Me.cmbUser)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 542)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(972, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'cmbUser
        '
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.cmbUser.Location = New System.Drawing.Point(125, 23)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(145, 37)
        Me.cmbUser.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(270, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 29)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "قفل كاربري:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(900, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(86, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره سند:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_NUMBER
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(798, 31)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(99, 36)
        Me.txtCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(745, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(47, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(908, 511)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSharh
        '
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_TEXT
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(11, 506)
        Me.txtSharh.MaxLength = 100
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(886, 36)
        Me.txtSharh.TabIndex = 10
        '
        'GRP
        '
        Me.GRP.Controls.Add(Me.CMB_Noe_S)
        Me.GRP.Controls.Add(Me.Z_Groh_D)
        Me.GRP.Controls.Add(Me.Z_Personel_S)
        Me.GRP.Location = New System.Drawing.Point(11, 157)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(972, 78)
        Me.GRP.TabIndex = 8
        Me.GRP.TabStop = False
        Me.GRP.Text = "تحویل گیرنده "
        '
        'CMB_Noe_S
        '
        Me.CMB_Noe_S.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe_S.FormattingEnabled = True
        Me.CMB_Noe_S.IS_NextFocus = True
        Me.CMB_Noe_S.Items.AddRange(New Object() {"جمعدار", "انبار"})
        Me.CMB_Noe_S.Location = New System.Drawing.Point(870, 32)
        Me.CMB_Noe_S.Name = "CMB_Noe_S"
        Me.CMB_Noe_S.Size = New System.Drawing.Size(89, 37)
        Me.CMB_Noe_S.TabIndex = 0
        '
        'Z_Groh_D
        '
        Me.Z_Groh_D.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh_D.Caption = "محل فیزیکی:"
        Me.Z_Groh_D.Caption_Visible = True
        Me.Z_Groh_D.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh_D.Get_Funtcion = Nothing
        Me.Z_Groh_D.ID = ""
        Me.Z_Groh_D.IS_NextFocus = True
        Me.Z_Groh_D.Location = New System.Drawing.Point(6, 30)
        Me.Z_Groh_D.Name = "Z_Groh_D"
        Me.Z_Groh_D.Noe_List = RALVELIN.Tools.Zd_Groh.en_List.Compleate
        Me.Z_Groh_D.Size = New System.Drawing.Size(485, 40)
        Me.Z_Groh_D.TabIndex = 2
        Me.Z_Groh_D.zCode_C_GH = "Code_C_GH"
        Me.Z_Groh_D.zName_Table = "AT_Makan"
        '
        'Z_Personel_S
        '
        Me.Z_Personel_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Personel_S.BackColor = System.Drawing.Color.Transparent
        Me.Z_Personel_S.Caption = ""
        Me.Z_Personel_S.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Personel_S.ID = "0"
        Me.Z_Personel_S.IS_NextFocus = True
        Me.Z_Personel_S.Location = New System.Drawing.Point(497, 32)
        Me.Z_Personel_S.Name = "Z_Personel_S"
        Me.Z_Personel_S.Name_Code = "Code_Personel"
        Me.Z_Personel_S.Name_Name = "Name_Personel"
        Me.Z_Personel_S.Name_Table = "AT_Personel"
        Me.Z_Personel_S.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
        Me.Z_Personel_S.NoeCode = 0
        Me.Z_Personel_S.Size = New System.Drawing.Size(371, 36)
        Me.Z_Personel_S.SQL = Nothing
        Me.Z_Personel_S.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(509, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(56, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "سريال:"
        '
        'txtSN
        '
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_No_Clear = False
        Me.txtSN.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_NUMBER
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(366, 31)
        Me.txtSN.MaxLength = 7
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(137, 36)
        Me.txtSN.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(415, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(76, 29)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "توضیحات:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtName
        '
        Me.TxtName.IS_NextFocus = True
        Me.TxtName.IS_No_Clear = False
        Me.TxtName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_TEXT
        Me.TxtName.IS_Validate = False
        Me.TxtName.Location = New System.Drawing.Point(6, 32)
        Me.TxtName.MaxLength = 100
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(390, 36)
        Me.TxtName.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CMB_Noe_V)
        Me.GroupBox3.Controls.Add(Me.Z_Personel_V)
        Me.GroupBox3.Controls.Add(Me.TxtName)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 73)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(972, 78)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تحویل دهنده"
        '
        'CMB_Noe_V
        '
        Me.CMB_Noe_V.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe_V.FormattingEnabled = True
        Me.CMB_Noe_V.IS_NextFocus = True
        Me.CMB_Noe_V.Items.AddRange(New Object() {"جمعدار", "انبار"})
        Me.CMB_Noe_V.Location = New System.Drawing.Point(870, 28)
        Me.CMB_Noe_V.Name = "CMB_Noe_V"
        Me.CMB_Noe_V.Size = New System.Drawing.Size(89, 37)
        Me.CMB_Noe_V.TabIndex = 0
        '
        'Z_Personel_V
        '
        Me.Z_Personel_V.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Personel_V.BackColor = System.Drawing.Color.Transparent
        Me.Z_Personel_V.Caption = ""
        Me.Z_Personel_V.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Personel_V.ID = "0"
        Me.Z_Personel_V.IS_NextFocus = True
        Me.Z_Personel_V.Location = New System.Drawing.Point(495, 28)
        Me.Z_Personel_V.Name = "Z_Personel_V"
        Me.Z_Personel_V.Name_Code = "Code_Personel"
        Me.Z_Personel_V.Name_Name = "Name_Personel"
        Me.Z_Personel_V.Name_Table = "AT_Personel"
        Me.Z_Personel_V.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
        Me.Z_Personel_V.NoeCode = 0
        Me.Z_Personel_V.Size = New System.Drawing.Size(373, 36)
        Me.Z_Personel_V.SQL = Nothing
        Me.Z_Personel_V.TabIndex = 1
        '
        'Z_Hazine
        '
        Me.Z_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hazine.Caption = "مرکز هزینه:"
        Me.Z_Hazine.Caption_Visible = True
        Me.Z_Hazine.Code = 0
        Me.Z_Hazine.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hazine.ID = CType(102, Long)
        Me.Z_Hazine.IS_Check = False
        Me.Z_Hazine.IS_NextFocus = True
        Me.Z_Hazine.Location = New System.Drawing.Point(11, 31)
        Me.Z_Hazine.Name = "Z_Hazine"
        Me.Z_Hazine.Noe_Form = Z_Select.Noe_RENMENO.AT_Hazine
        Me.Z_Hazine.Size = New System.Drawing.Size(349, 36)
        Me.Z_Hazine.SQL_Filter = Nothing
        Me.Z_Hazine.TabIndex = 6
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(571, 31)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(175, 36)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.ForeColor = System.Drawing.Color.Maroon
        Me.User_Info1.Location = New System.Drawing.Point(790, 2)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.User_Info1.TabIndex = 32
        '
        'TMI_Pelak
        '
        Me.TMI_Pelak.Name = "TMI_Pelak"
        Me.TMI_Pelak.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.TMI_Pelak.Size = New System.Drawing.Size(153, 22)
        Me.TMI_Pelak.Text = "گردش پلاک"
        '
        'frm_A_Enteghal
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(994, 614)
        Me.Controls.Add(Me.Z_Hazine)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.GRP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.User_Info1)
        Me.DoubleBuffered = True
        Me.Name = "frm_A_Enteghal"
        Me.Text = "فرم انتقال اموال"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GRP.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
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
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GRP As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSN As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Hazine As Z_Select
    Friend WithEvents Z_Personel_S As Z_SH
    Friend WithEvents Z_Groh_D As RALVELIN.Tools.Z_Groh
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtName As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Personel_V As Z_SH
    Friend WithEvents User_Info1 As User_Info
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_Gardhesh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMB_Noe_V As RALVELIN.Tools.ComboBox
    Friend WithEvents CMB_Noe_S As RALVELIN.Tools.ComboBox
    Friend WithEvents TMI_Pelak As System.Windows.Forms.ToolStripMenuItem
End Class
