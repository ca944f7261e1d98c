<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_A_Tahvil
    Inherits RALVELIN.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.Z_Date1 = New Amval.Z_Date
        Me.txtSN = New RALVELIN.Tools.Textbox
        Me.cmbUser = New RALVELIN.Tools.ComboBox
        Me.Z_Anbar = New Amval.Z_SH
        Me.Z_Personel = New Amval.Z_SH
        Me.Z_Hazine = New Amval.Z_Select
        Me.Z_Groh_D = New RALVELIN.Tools.Z_Groh
        Me.TxtName = New RALVELIN.Tools.Textbox
        Me.txtSharh = New RALVELIN.Tools.Textbox
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.Price_Kol = New RALVELIN.Tools.Z_Price
        Me.User_Info1 = New Amval.User_Info
        Me.CmdSNew = New System.Windows.Forms.Button
        Me.CmdSEdit = New System.Windows.Forms.Button
        Me.CmdSDelete = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Text = "شماره حواله:" : Me.Label1.Location = New System.Drawing.Point(880, 15) : Me.Label1.Size = New System.Drawing.Size(100, 25)
        Me.Label2.Text = "تاریخ:" : Me.Label2.Location = New System.Drawing.Point(640, 15) : Me.Label2.Size = New System.Drawing.Size(60, 25)
        Me.Label3.Text = "سریال:" : Me.Label3.Location = New System.Drawing.Point(420, 15) : Me.Label3.Size = New System.Drawing.Size(60, 25)
        Me.Label4.Text = "سطح:" : Me.Label4.Location = New System.Drawing.Point(180, 15) : Me.Label4.Size = New System.Drawing.Size(60, 25)
        Me.Label5.Text = "شرح:" : Me.Label5.Location = New System.Drawing.Point(880, 175) : Me.Label5.Size = New System.Drawing.Size(100, 25)
        Me.Label6.Text = "توضیحات:" : Me.Label6.Location = New System.Drawing.Point(420, 175) : Me.Label6.Size = New System.Drawing.Size(80, 25)
        Me.txtCode.Name = "txtCode" : Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number : Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(770, 12) : Me.txtCode.Size = New System.Drawing.Size(100, 27) : Me.txtCode.TabIndex = 0
        Me.Z_Date1.Name = "Z_Date1" : Me.Z_Date1.Location = New System.Drawing.Point(500, 10) : Me.Z_Date1.Size = New System.Drawing.Size(135, 30) : Me.Z_Date1.TabIndex = 1
        Me.txtSN.Name = "txtSN" : Me.txtSN.MaxLength = 12
        Me.txtSN.Location = New System.Drawing.Point(300, 12) : Me.txtSN.Size = New System.Drawing.Size(110, 27) : Me.txtSN.TabIndex = 2
        Me.cmbUser.Name = "cmbUser" : Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.Location = New System.Drawing.Point(40, 12) : Me.cmbUser.Size = New System.Drawing.Size(135, 27) : Me.cmbUser.TabIndex = 3
        Me.Z_Anbar.Name = "Z_Anbar" : Me.Z_Anbar.Caption = "انبار:" : Me.Z_Anbar.Noe_Form = Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_Anbar.Location = New System.Drawing.Point(500, 50) : Me.Z_Anbar.Size = New System.Drawing.Size(480, 36) : Me.Z_Anbar.TabIndex = 4
        Me.Z_Personel.Name = "Z_Personel" : Me.Z_Personel.Caption = "جمعدار:" : Me.Z_Personel.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
        Me.Z_Personel.Location = New System.Drawing.Point(10, 50) : Me.Z_Personel.Size = New System.Drawing.Size(480, 36) : Me.Z_Personel.TabIndex = 5
        Me.Z_Hazine.Name = "Z_Hazine" : Me.Z_Hazine.Caption = "مرکز هزینه:" : Me.Z_Hazine.Caption_Visible = True : Me.Z_Hazine.Noe_Form = Z_Select.Noe_RENMENO.AT_Hazine
        Me.Z_Hazine.Location = New System.Drawing.Point(500, 95) : Me.Z_Hazine.Size = New System.Drawing.Size(480, 36) : Me.Z_Hazine.TabIndex = 6
        Me.Z_Groh_D.Name = "Z_Groh_D" : Me.Z_Groh_D.Caption = "محل فیزیکی:" : Me.Z_Groh_D.Caption_Visible = True : Me.Z_Groh_D.ID = ""
        Me.Z_Groh_D.Noe_List = RALVELIN.Tools.Zd_Groh.en_List.Compleate : Me.Z_Groh_D.zCode_C_GH = "Code_C_GH" : Me.Z_Groh_D.zName_Table = "AT_Makan"
        Me.Z_Groh_D.Location = New System.Drawing.Point(10, 95) : Me.Z_Groh_D.Size = New System.Drawing.Size(480, 40) : Me.Z_Groh_D.TabIndex = 7
        Me.TxtName.Name = "TxtName" : Me.TxtName.MaxLength = 100
        Me.TxtName.Location = New System.Drawing.Point(500, 172) : Me.TxtName.Size = New System.Drawing.Size(370, 27) : Me.TxtName.TabIndex = 8
        Me.txtSharh.Name = "txtSharh" : Me.txtSharh.MaxLength = 100
        Me.txtSharh.Location = New System.Drawing.Point(10, 172) : Me.txtSharh.Size = New System.Drawing.Size(400, 27) : Me.txtSharh.TabIndex = 9
        Me.DGW.Name = "DGW" : Me.DGW.AllowUserToAddRows = False : Me.DGW.AllowUserToDeleteRows = False : Me.DGW.MultiSelect = False
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically : Me.DGW.ReadOnly = True
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect : Me.DGW.RowHeadersWidth = 25
        Me.DGW.Location = New System.Drawing.Point(10, 210) : Me.DGW.Size = New System.Drawing.Size(860, 260) : Me.DGW.TabIndex = 10
        Me.CmdSNew.Name = "CmdSNew" : Me.CmdSNew.Text = "ثبت جديد" : Me.CmdSNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSNew.Location = New System.Drawing.Point(880, 210) : Me.CmdSNew.Size = New System.Drawing.Size(100, 35) : Me.CmdSNew.TabIndex = 11
        Me.CmdSEdit.Name = "CmdSEdit" : Me.CmdSEdit.Text = "اصلاح" : Me.CmdSEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSEdit.Location = New System.Drawing.Point(880, 250) : Me.CmdSEdit.Size = New System.Drawing.Size(100, 35) : Me.CmdSEdit.TabIndex = 12
        Me.CmdSDelete.Name = "CmdSDelete" : Me.CmdSDelete.Text = "حذف" : Me.CmdSDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSDelete.Location = New System.Drawing.Point(880, 290) : Me.CmdSDelete.Size = New System.Drawing.Size(100, 35) : Me.CmdSDelete.TabIndex = 13
        Me.Price_Kol.Name = "Price_Kol" : Me.Price_Kol.z_RedOnly = True
        Me.Price_Kol.Location = New System.Drawing.Point(670, 480) : Me.Price_Kol.Size = New System.Drawing.Size(200, 30) : Me.Price_Kol.TabIndex = 14
        Me.User_Info1.Name = "User_Info1" : Me.User_Info1.Location = New System.Drawing.Point(10, 480) : Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.CmdSave.Name = "CmdSave" : Me.CmdSave.Text = "ذخیره" : Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.Location = New System.Drawing.Point(880, 520) : Me.CmdSave.Size = New System.Drawing.Size(100, 35) : Me.CmdSave.TabIndex = 15
        Me.cmdPrint.Name = "cmdPrint" : Me.cmdPrint.Text = "چاپ" : Me.cmdPrint.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdPrint.Location = New System.Drawing.Point(770, 520) : Me.cmdPrint.Size = New System.Drawing.Size(100, 35) : Me.cmdPrint.TabIndex = 16
        Me.CmdExit.Name = "CmdExit" : Me.CmdExit.Text = "خروج" : Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.Location = New System.Drawing.Point(660, 520) : Me.CmdExit.Size = New System.Drawing.Size(100, 35) : Me.CmdExit.TabIndex = 17
        Me.ClientSize = New System.Drawing.Size(990, 565)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.txtCode, Me.Z_Date1, Me.txtSN, Me.cmbUser, Me.Z_Anbar, Me.Z_Personel, Me.Z_Hazine, Me.Z_Groh_D, Me.TxtName, Me.txtSharh, Me.DGW, Me.CmdSNew, Me.CmdSEdit, Me.CmdSDelete, Me.Price_Kol, Me.User_Info1, Me.CmdSave, Me.cmdPrint, Me.CmdExit})
        Me.Font = New System.Drawing.Font("B Traffic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_A_Tahvil"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تحویل اموال"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1, Label2, Label3, Label4, Label5, Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCode, txtSN, TxtName, txtSharh As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Date1 As Amval.Z_Date
    Friend WithEvents cmbUser As RALVELIN.Tools.ComboBox
    Friend WithEvents Z_Anbar, Z_Personel As Amval.Z_SH
    Friend WithEvents Z_Hazine As Amval.Z_Select
    Friend WithEvents Z_Groh_D As RALVELIN.Tools.Z_Groh
    Public WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents Price_Kol As RALVELIN.Tools.Z_Price
    Friend WithEvents User_Info1 As Amval.User_Info
    Friend WithEvents CmdSNew, CmdSEdit, CmdSDelete, CmdSave, cmdPrint, CmdExit As System.Windows.Forms.Button
End Class
