<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FM_Table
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.TXT_SH_Code = New Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_Name = New Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_Onvan = New Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TXT_Menu = New Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_SH_Name = New Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Textbox1 = New Tools.Textbox()
        Me.MSH = New Tools.RALVELINDataGridView()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.cmd_Perview = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 558)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(858, 68)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(747, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 38
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(6, 25)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 39
        Me.CmdExit.Text = "خروج       "
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'TXT_SH_Code
        '
        Me.TXT_SH_Code.IS_NextFocus = True
        Me.TXT_SH_Code.IS_No_Clear = False
        Me.TXT_SH_Code.IS_Number = Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_SH_Code.IS_Validate = False
        Me.TXT_SH_Code.Location = New System.Drawing.Point(631, 76)
        Me.TXT_SH_Code.Name = "TXT_SH_Code"
        Me.TXT_SH_Code.Size = New System.Drawing.Size(109, 36)
        Me.TXT_SH_Code.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(741, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 29)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = ": کد اختصاصی"
        '
        'TXT_Name
        '
        Me.TXT_Name.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TXT_Name.IS_NextFocus = True
        Me.TXT_Name.IS_No_Clear = False
        Me.TXT_Name.IS_Number = Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_Name.IS_Validate = False
        Me.TXT_Name.Location = New System.Drawing.Point(71, 33)
        Me.TXT_Name.Name = "TXT_Name"
        Me.TXT_Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_Name.Size = New System.Drawing.Size(190, 35)
        Me.TXT_Name.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(267, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 29)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = ": نام جدول:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(765, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 29)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = ": عنوان جدول"
        '
        'TXT_Onvan
        '
        Me.TXT_Onvan.IS_NextFocus = True
        Me.TXT_Onvan.IS_No_Clear = False
        Me.TXT_Onvan.IS_Number = Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_Onvan.IS_Validate = False
        Me.TXT_Onvan.Location = New System.Drawing.Point(373, 32)
        Me.TXT_Onvan.Name = "TXT_Onvan"
        Me.TXT_Onvan.Size = New System.Drawing.Size(367, 36)
        Me.TXT_Onvan.TabIndex = 16
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TXT_Menu)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TXT_SH_Name)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Textbox1)
        Me.GroupBox2.Controls.Add(Me.TXT_SH_Code)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TXT_Name)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TXT_Onvan)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(856, 121)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        '
        'TXT_Menu
        '
        Me.TXT_Menu.IS_NextFocus = True
        Me.TXT_Menu.IS_No_Clear = False
        Me.TXT_Menu.IS_Number = Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_Menu.IS_Validate = False
        Me.TXT_Menu.Location = New System.Drawing.Point(8, 76)
        Me.TXT_Menu.Name = "TXT_Menu"
        Me.TXT_Menu.Size = New System.Drawing.Size(253, 36)
        Me.TXT_Menu.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(267, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 29)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = ": پنوشت"
        '
        'TXT_SH_Name
        '
        Me.TXT_SH_Name.IS_NextFocus = True
        Me.TXT_SH_Name.IS_No_Clear = False
        Me.TXT_SH_Name.IS_Number = Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_SH_Name.IS_Validate = False
        Me.TXT_SH_Name.Location = New System.Drawing.Point(373, 76)
        Me.TXT_SH_Name.Name = "TXT_SH_Name"
        Me.TXT_SH_Name.Size = New System.Drawing.Size(149, 36)
        Me.TXT_SH_Name.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(528, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 29)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = ": نام اختصاصی"
        '
        'Textbox1
        '
        Me.Textbox1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Textbox1.IS_NextFocus = True
        Me.Textbox1.IS_No_Clear = False
        Me.Textbox1.IS_Number = Tools.Textbox.Noe_Text.IS_Text
        Me.Textbox1.IS_Validate = False
        Me.Textbox1.Location = New System.Drawing.Point(8, 33)
        Me.Textbox1.Name = "Textbox1"
        Me.Textbox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Textbox1.Size = New System.Drawing.Size(64, 35)
        Me.Textbox1.TabIndex = 22
        Me.Textbox1.Text = "FM_"
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.Find_text = ""
        Me.MSH.Find_Visible = False
        Me.MSH.Location = New System.Drawing.Point(12, 137)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH.Size = New System.Drawing.Size(858, 383)
        Me.MSH.TabIndex = 23
        Me.MSH.Text = "sd"
        Me.MSH.Toolbar_Expand = False
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH.xCon = Nothing
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Location = New System.Drawing.Point(547, 526)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(100, 35)
        Me.cmdDelete.TabIndex = 26
        Me.cmdDelete.Text = "حذف"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(759, 526)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(100, 35)
        Me.CmdNew.TabIndex = 24
        Me.CmdNew.Text = "جدید"
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'CmdEdit
        '
        Me.CmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Location = New System.Drawing.Point(653, 526)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(100, 35)
        Me.CmdEdit.TabIndex = 25
        Me.CmdEdit.Text = "ویرایش"
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'cmd_Perview
        '
        Me.cmd_Perview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_Perview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Perview.Location = New System.Drawing.Point(12, 526)
        Me.cmd_Perview.Name = "cmd_Perview"
        Me.cmd_Perview.Size = New System.Drawing.Size(159, 35)
        Me.cmd_Perview.TabIndex = 27
        Me.cmd_Perview.Text = "ایحاد فیلد های جدید"
        Me.cmd_Perview.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(175, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(159, 35)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "ایحاد فیلد های جدید"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frm_FM_Table
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(882, 638)
        Me.Controls.Add(Me.cmd_Perview)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.CmdNew)
        Me.Controls.Add(Me.CmdEdit)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = True
        Me.Name = "frm_FM_Table"
        Me.ShowInTaskbar = True
        Me.Text = "جدول"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents TXT_SH_Code As Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TXT_Name As Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT_Onvan As Tools.Textbox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Textbox1 As Tools.Textbox
    Friend WithEvents TXT_SH_Name As Tools.Textbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TXT_Menu As Tools.Textbox
    Friend WithEvents MSH As Tools.RALVELINDataGridView
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmd_Perview As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
