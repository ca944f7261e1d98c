<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_RPT_Faktor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTa_Takhfif = New System.Windows.Forms.Label()
        Me.lblAz_Takhfif = New System.Windows.Forms.Label()
        Me.lblta_Kol = New System.Windows.Forms.Label()
        Me.lblAz_Kol = New System.Windows.Forms.Label()
        Me.lblTa_F = New System.Windows.Forms.Label()
        Me.lblAz_F = New System.Windows.Forms.Label()
        Me.lblTa_T = New System.Windows.Forms.Label()
        Me.lblAz_T = New System.Windows.Forms.Label()
        Me.lblTa_Bon = New System.Windows.Forms.Label()
        Me.lblaz_Bon = New System.Windows.Forms.Label()
        Me.lblTa_Porsant = New System.Windows.Forms.Label()
        Me.lblaz_Porsant = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CMD_Faktor_DTL = New System.Windows.Forms.Button()
        Me.ZZ_Visitor = New CRM.Z_Select_Report()
        Me.CHB_Visitor = New RALVELIN.Tools.Checkbox()
        Me.CHB_Kala = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Anbar = New CRM.Z_SH()
        Me.CHB_Anbar = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Kala = New CRM.Z_Kala_Sel()
        Me.CHB_NUM = New RALVELIN.Tools.Checkbox()
        Me.ZZ_NUM1 = New RALVELIN.Tools.Textbox()
        Me.lblaz_NUM = New System.Windows.Forms.Label()
        Me.ZZ_NUM2 = New RALVELIN.Tools.Textbox()
        Me.lblta_NUM = New System.Windows.Forms.Label()
        Me.CHB_Serial = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Serial1 = New RALVELIN.Tools.Textbox()
        Me.lblaz_Serial = New System.Windows.Forms.Label()
        Me.ZZ_Serial2 = New RALVELIN.Tools.Textbox()
        Me.lblTa_Serial = New System.Windows.Forms.Label()
        Me.CHB_Code = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Code1 = New RALVELIN.Tools.Textbox()
        Me.lblaz_Code = New System.Windows.Forms.Label()
        Me.ZZ_Code2 = New RALVELIN.Tools.Textbox()
        Me.lblTa_Code = New System.Windows.Forms.Label()
        Me.CHB_Porsant = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Porsant1 = New RALVELIN.Tools.Textbox()
        Me.ZZ_Porsant2 = New RALVELIN.Tools.Textbox()
        Me.ZZ_Tavasot = New RALVELIN.Tools.Textbox()
        Me.CHB_Bon = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Camp = New CRM.Z_SH()
        Me.ZZ_Moaref = New CRM.Z_SH()
        Me.CHB_Camps = New RALVELIN.Tools.Checkbox()
        Me.CHB_Moarefs = New RALVELIN.Tools.Checkbox()
        Me.CHB_Tavasot = New RALVELIN.Tools.Checkbox()
        Me.CHB_Name = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Name = New RALVELIN.Tools.Textbox()
        Me.ZZ_Tasvie = New CRM.Z_Select_Report()
        Me.ZZ_Noe_Porsant = New RALVELIN.Tools.ComboBox()
        Me.CHB_Tasvie = New RALVELIN.Tools.Checkbox()
        Me.CHB_Noe_Porsant = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Bon1 = New RALVELIN.Tools.Textbox()
        Me.ZZ_Bon2 = New RALVELIN.Tools.Textbox()
        Me.CHB_Date_T = New RALVELIN.Tools.Checkbox()
        Me.CHB_Date_F = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Date_T2 = New CRM.Z_Date()
        Me.ZZ_Date_T1 = New CRM.Z_Date()
        Me.ZZ_Date_F1 = New CRM.Z_Date()
        Me.ZZ_Date_F2 = New CRM.Z_Date()
        Me.CHB_Kol = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Kol1 = New RALVELIN.Tools.Textbox()
        Me.ZZ_Kol2 = New RALVELIN.Tools.Textbox()
        Me.CHB_Takhfif = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Takhfif1 = New RALVELIN.Tools.Textbox()
        Me.ZZ_Takhfif2 = New RALVELIN.Tools.Textbox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTa_Takhfif
        '
        Me.lblTa_Takhfif.AutoSize = True
        Me.lblTa_Takhfif.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Takhfif.Enabled = False
        Me.lblTa_Takhfif.Location = New System.Drawing.Point(146, 448)
        Me.lblTa_Takhfif.Name = "lblTa_Takhfif"
        Me.lblTa_Takhfif.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Takhfif.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Takhfif.TabIndex = 422
        Me.lblTa_Takhfif.Text = "تا"
        '
        'lblAz_Takhfif
        '
        Me.lblAz_Takhfif.AutoSize = True
        Me.lblAz_Takhfif.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Takhfif.Enabled = False
        Me.lblAz_Takhfif.Location = New System.Drawing.Point(308, 448)
        Me.lblAz_Takhfif.Name = "lblAz_Takhfif"
        Me.lblAz_Takhfif.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Takhfif.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Takhfif.TabIndex = 421
        Me.lblAz_Takhfif.Text = "از"
        '
        'lblta_Kol
        '
        Me.lblta_Kol.AutoSize = True
        Me.lblta_Kol.BackColor = System.Drawing.Color.Transparent
        Me.lblta_Kol.Enabled = False
        Me.lblta_Kol.Location = New System.Drawing.Point(146, 496)
        Me.lblta_Kol.Name = "lblta_Kol"
        Me.lblta_Kol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblta_Kol.Size = New System.Drawing.Size(22, 29)
        Me.lblta_Kol.TabIndex = 427
        Me.lblta_Kol.Text = "تا"
        '
        'lblAz_Kol
        '
        Me.lblAz_Kol.AutoSize = True
        Me.lblAz_Kol.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Kol.Enabled = False
        Me.lblAz_Kol.Location = New System.Drawing.Point(308, 496)
        Me.lblAz_Kol.Name = "lblAz_Kol"
        Me.lblAz_Kol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Kol.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Kol.TabIndex = 426
        Me.lblAz_Kol.Text = "از"
        '
        'lblTa_F
        '
        Me.lblTa_F.AutoSize = True
        Me.lblTa_F.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_F.Enabled = False
        Me.lblTa_F.Location = New System.Drawing.Point(146, 349)
        Me.lblTa_F.Name = "lblTa_F"
        Me.lblTa_F.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_F.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_F.TabIndex = 408
        Me.lblTa_F.Text = "تا"
        '
        'lblAz_F
        '
        Me.lblAz_F.AutoSize = True
        Me.lblAz_F.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_F.Enabled = False
        Me.lblAz_F.Location = New System.Drawing.Point(308, 349)
        Me.lblAz_F.Name = "lblAz_F"
        Me.lblAz_F.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_F.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_F.TabIndex = 407
        Me.lblAz_F.Text = "از"
        '
        'lblTa_T
        '
        Me.lblTa_T.AutoSize = True
        Me.lblTa_T.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_T.Enabled = False
        Me.lblTa_T.Location = New System.Drawing.Point(146, 301)
        Me.lblTa_T.Name = "lblTa_T"
        Me.lblTa_T.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_T.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_T.TabIndex = 410
        Me.lblTa_T.Text = "تا"
        '
        'lblAz_T
        '
        Me.lblAz_T.AutoSize = True
        Me.lblAz_T.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_T.Enabled = False
        Me.lblAz_T.Location = New System.Drawing.Point(308, 301)
        Me.lblAz_T.Name = "lblAz_T"
        Me.lblAz_T.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_T.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_T.TabIndex = 409
        Me.lblAz_T.Text = "از"
        '
        'lblTa_Bon
        '
        Me.lblTa_Bon.AutoSize = True
        Me.lblTa_Bon.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Bon.Enabled = False
        Me.lblTa_Bon.Location = New System.Drawing.Point(146, 400)
        Me.lblTa_Bon.Name = "lblTa_Bon"
        Me.lblTa_Bon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Bon.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Bon.TabIndex = 417
        Me.lblTa_Bon.Text = "تا"
        '
        'lblaz_Bon
        '
        Me.lblaz_Bon.AutoSize = True
        Me.lblaz_Bon.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Bon.Enabled = False
        Me.lblaz_Bon.Location = New System.Drawing.Point(308, 400)
        Me.lblaz_Bon.Name = "lblaz_Bon"
        Me.lblaz_Bon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Bon.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Bon.TabIndex = 416
        Me.lblaz_Bon.Text = "از"
        '
        'lblTa_Porsant
        '
        Me.lblTa_Porsant.AutoSize = True
        Me.lblTa_Porsant.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Porsant.Enabled = False
        Me.lblTa_Porsant.Location = New System.Drawing.Point(146, 545)
        Me.lblTa_Porsant.Name = "lblTa_Porsant"
        Me.lblTa_Porsant.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Porsant.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Porsant.TabIndex = 433
        Me.lblTa_Porsant.Text = "تا"
        '
        'lblaz_Porsant
        '
        Me.lblaz_Porsant.AutoSize = True
        Me.lblaz_Porsant.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Porsant.Enabled = False
        Me.lblaz_Porsant.Location = New System.Drawing.Point(308, 545)
        Me.lblaz_Porsant.Name = "lblaz_Porsant"
        Me.lblaz_Porsant.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Porsant.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Porsant.TabIndex = 432
        Me.lblaz_Porsant.Text = "از"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.CMD_Faktor_DTL)
        Me.Panel1.Controls.Add(Me.ZZ_Visitor)
        Me.Panel1.Controls.Add(Me.CHB_Visitor)
        Me.Panel1.Controls.Add(Me.CHB_Kala)
        Me.Panel1.Controls.Add(Me.ZZ_Anbar)
        Me.Panel1.Controls.Add(Me.CHB_Anbar)
        Me.Panel1.Controls.Add(Me.ZZ_Kala)
        Me.Panel1.Controls.Add(Me.CHB_NUM)
        Me.Panel1.Controls.Add(Me.ZZ_NUM1)
        Me.Panel1.Controls.Add(Me.lblaz_NUM)
        Me.Panel1.Controls.Add(Me.ZZ_NUM2)
        Me.Panel1.Controls.Add(Me.lblta_NUM)
        Me.Panel1.Controls.Add(Me.CHB_Serial)
        Me.Panel1.Controls.Add(Me.ZZ_Serial1)
        Me.Panel1.Controls.Add(Me.lblaz_Serial)
        Me.Panel1.Controls.Add(Me.ZZ_Serial2)
        Me.Panel1.Controls.Add(Me.lblTa_Serial)
        Me.Panel1.Controls.Add(Me.CHB_Code)
        Me.Panel1.Controls.Add(Me.ZZ_Code1)
        Me.Panel1.Controls.Add(Me.lblaz_Code)
        Me.Panel1.Controls.Add(Me.ZZ_Code2)
        Me.Panel1.Controls.Add(Me.lblTa_Code)
        Me.Panel1.Controls.Add(Me.CHB_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Porsant1)
        Me.Panel1.Controls.Add(Me.lblaz_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Porsant2)
        Me.Panel1.Controls.Add(Me.lblTa_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Tavasot)
        Me.Panel1.Controls.Add(Me.CHB_Bon)
        Me.Panel1.Controls.Add(Me.ZZ_Camp)
        Me.Panel1.Controls.Add(Me.ZZ_Moaref)
        Me.Panel1.Controls.Add(Me.CHB_Camps)
        Me.Panel1.Controls.Add(Me.CHB_Moarefs)
        Me.Panel1.Controls.Add(Me.CHB_Tavasot)
        Me.Panel1.Controls.Add(Me.CHB_Name)
        Me.Panel1.Controls.Add(Me.ZZ_Name)
        Me.Panel1.Controls.Add(Me.ZZ_Tasvie)
        Me.Panel1.Controls.Add(Me.ZZ_Noe_Porsant)
        Me.Panel1.Controls.Add(Me.CHB_Tasvie)
        Me.Panel1.Controls.Add(Me.CHB_Noe_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Bon1)
        Me.Panel1.Controls.Add(Me.lblaz_Bon)
        Me.Panel1.Controls.Add(Me.ZZ_Bon2)
        Me.Panel1.Controls.Add(Me.lblTa_Bon)
        Me.Panel1.Controls.Add(Me.CHB_Date_T)
        Me.Panel1.Controls.Add(Me.lblAz_T)
        Me.Panel1.Controls.Add(Me.lblTa_T)
        Me.Panel1.Controls.Add(Me.lblAz_F)
        Me.Panel1.Controls.Add(Me.lblTa_F)
        Me.Panel1.Controls.Add(Me.CHB_Date_F)
        Me.Panel1.Controls.Add(Me.ZZ_Date_T2)
        Me.Panel1.Controls.Add(Me.ZZ_Date_T1)
        Me.Panel1.Controls.Add(Me.ZZ_Date_F1)
        Me.Panel1.Controls.Add(Me.ZZ_Date_F2)
        Me.Panel1.Controls.Add(Me.CHB_Kol)
        Me.Panel1.Controls.Add(Me.ZZ_Kol1)
        Me.Panel1.Controls.Add(Me.lblAz_Kol)
        Me.Panel1.Controls.Add(Me.ZZ_Kol2)
        Me.Panel1.Controls.Add(Me.lblta_Kol)
        Me.Panel1.Controls.Add(Me.CHB_Takhfif)
        Me.Panel1.Controls.Add(Me.ZZ_Takhfif1)
        Me.Panel1.Controls.Add(Me.lblAz_Takhfif)
        Me.Panel1.Controls.Add(Me.ZZ_Takhfif2)
        Me.Panel1.Controls.Add(Me.lblTa_Takhfif)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 631)
        Me.Panel1.TabIndex = 0
        '
        'CMD_Faktor_DTL
        '
        Me.CMD_Faktor_DTL.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CMD_Faktor_DTL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMD_Faktor_DTL.Location = New System.Drawing.Point(9, 891)
        Me.CMD_Faktor_DTL.Name = "CMD_Faktor_DTL"
        Me.CMD_Faktor_DTL.Size = New System.Drawing.Size(154, 35)
        Me.CMD_Faktor_DTL.TabIndex = 456
        Me.CMD_Faktor_DTL.Text = "گزارش اقلام فاکتور"
        Me.CMD_Faktor_DTL.UseVisualStyleBackColor = False
        '
        'ZZ_Visitor
        '
        Me.ZZ_Visitor.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Visitor.Caption = "فروشنده:"
        Me.ZZ_Visitor.Enabled = False
        Me.ZZ_Visitor.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Visitor.IS_NextFocus = True
        Me.ZZ_Visitor.Location = New System.Drawing.Point(9, 800)
        Me.ZZ_Visitor.Name = "ZZ_Visitor"
        Me.ZZ_Visitor.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Visiter
        Me.ZZ_Visitor.Size = New System.Drawing.Size(303, 36)
        Me.ZZ_Visitor.SQL_Filter = Nothing
        Me.ZZ_Visitor.TabIndex = 455
        '
        'CHB_Visitor
        '
        Me.CHB_Visitor.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Visitor.IS_NextFocus = True
        Me.CHB_Visitor.Location = New System.Drawing.Point(326, 804)
        Me.CHB_Visitor.Name = "CHB_Visitor"
        Me.CHB_Visitor.Size = New System.Drawing.Size(124, 31)
        Me.CHB_Visitor.TabIndex = 454
        Me.CHB_Visitor.Text = "فروشنده:"
        Me.CHB_Visitor.UseVisualStyleBackColor = False
        '
        'CHB_Kala
        '
        Me.CHB_Kala.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Kala.IS_NextFocus = True
        Me.CHB_Kala.Location = New System.Drawing.Point(326, 756)
        Me.CHB_Kala.Name = "CHB_Kala"
        Me.CHB_Kala.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Kala.TabIndex = 453
        Me.CHB_Kala.Text = "کالا:"
        Me.CHB_Kala.UseVisualStyleBackColor = False
        '
        'ZZ_Anbar
        '
        Me.ZZ_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Anbar.Caption = ""
        Me.ZZ_Anbar.Enabled = False
        Me.ZZ_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Anbar.ID = "0"
        Me.ZZ_Anbar.IS_NextFocus = True
        Me.ZZ_Anbar.Kala_NoeCode = CType(0, Byte)
        Me.ZZ_Anbar.Location = New System.Drawing.Point(9, 706)
        Me.ZZ_Anbar.Name = "ZZ_Anbar"
        Me.ZZ_Anbar.Name_Code = "Code_F_Anbar"
        Me.ZZ_Anbar.Name_Name = "Name_F_Anbar"
        Me.ZZ_Anbar.Name_Table = "TM_F_Anbar"
        Me.ZZ_Anbar.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.TM_F_Anbar
        Me.ZZ_Anbar.NoeCode = CType(0, Short)
        Me.ZZ_Anbar.Size = New System.Drawing.Size(295, 36)
        Me.ZZ_Anbar.SQL = Nothing
        Me.ZZ_Anbar.TabIndex = 452
        Me.ZZ_Anbar.Value = CType(0, Long)
        '
        'CHB_Anbar
        '
        Me.CHB_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Anbar.IS_NextFocus = True
        Me.CHB_Anbar.Location = New System.Drawing.Point(326, 706)
        Me.CHB_Anbar.Name = "CHB_Anbar"
        Me.CHB_Anbar.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Anbar.TabIndex = 451
        Me.CHB_Anbar.Text = "انبار:"
        Me.CHB_Anbar.UseVisualStyleBackColor = False
        '
        'ZZ_Kala
        '
        Me.ZZ_Kala.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Kala.Caption = ""
        Me.ZZ_Kala.Code_AN = 1
        Me.ZZ_Kala.Code_F_Dore = -1
        Me.ZZ_Kala.Code_Faktor = 0
        Me.ZZ_Kala.Date_Faktor = Nothing
        Me.ZZ_Kala.Enabled = False
        Me.ZZ_Kala.Faktor_Noe = CRM.Z_MVC.Cls_F_Faktor.Enum_Faktor.Faktor
        Me.ZZ_Kala.ID = "0"
        Me.ZZ_Kala.Location = New System.Drawing.Point(9, 753)
        Me.ZZ_Kala.Name = "ZZ_Kala"
        Me.ZZ_Kala.Size = New System.Drawing.Size(301, 38)
        Me.ZZ_Kala.SQL = Nothing
        Me.ZZ_Kala.TabIndex = 450
        Me.ZZ_Kala.Value = CType(0, Long)
        '
        'CHB_NUM
        '
        Me.CHB_NUM.BackColor = System.Drawing.Color.Transparent
        Me.CHB_NUM.IS_NextFocus = True
        Me.CHB_NUM.Location = New System.Drawing.Point(326, 845)
        Me.CHB_NUM.Name = "CHB_NUM"
        Me.CHB_NUM.Size = New System.Drawing.Size(124, 33)
        Me.CHB_NUM.TabIndex = 445
        Me.CHB_NUM.Text = "مقدار:"
        Me.CHB_NUM.UseVisualStyleBackColor = False
        '
        'ZZ_NUM1
        '
        Me.ZZ_NUM1.Enabled = False
        Me.ZZ_NUM1.IS_NextFocus = True
        Me.ZZ_NUM1.IS_No_Clear = False
        Me.ZZ_NUM1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_NUM1.IS_Validate = True
        Me.ZZ_NUM1.Location = New System.Drawing.Point(169, 845)
        Me.ZZ_NUM1.MaxLength = 8
        Me.ZZ_NUM1.Name = "ZZ_NUM1"
        Me.ZZ_NUM1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_NUM1.TabIndex = 446
        Me.ZZ_NUM1.Text = "0"
        Me.ZZ_NUM1.Value = "0"
        '
        'lblaz_NUM
        '
        Me.lblaz_NUM.AutoSize = True
        Me.lblaz_NUM.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_NUM.Enabled = False
        Me.lblaz_NUM.Location = New System.Drawing.Point(308, 849)
        Me.lblaz_NUM.Name = "lblaz_NUM"
        Me.lblaz_NUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_NUM.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_NUM.TabIndex = 448
        Me.lblaz_NUM.Text = "از"
        '
        'ZZ_NUM2
        '
        Me.ZZ_NUM2.Enabled = False
        Me.ZZ_NUM2.IS_NextFocus = True
        Me.ZZ_NUM2.IS_No_Clear = False
        Me.ZZ_NUM2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_NUM2.IS_Validate = True
        Me.ZZ_NUM2.Location = New System.Drawing.Point(9, 845)
        Me.ZZ_NUM2.MaxLength = 9
        Me.ZZ_NUM2.Name = "ZZ_NUM2"
        Me.ZZ_NUM2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_NUM2.TabIndex = 447
        Me.ZZ_NUM2.Text = "99999999"
        Me.ZZ_NUM2.Value = "99999999"
        '
        'lblta_NUM
        '
        Me.lblta_NUM.AutoSize = True
        Me.lblta_NUM.BackColor = System.Drawing.Color.Transparent
        Me.lblta_NUM.Enabled = False
        Me.lblta_NUM.Location = New System.Drawing.Point(146, 849)
        Me.lblta_NUM.Name = "lblta_NUM"
        Me.lblta_NUM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblta_NUM.Size = New System.Drawing.Size(22, 29)
        Me.lblta_NUM.TabIndex = 449
        Me.lblta_NUM.Text = "تا"
        '
        'CHB_Serial
        '
        Me.CHB_Serial.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Serial.IS_NextFocus = True
        Me.CHB_Serial.Location = New System.Drawing.Point(326, 636)
        Me.CHB_Serial.Name = "CHB_Serial"
        Me.CHB_Serial.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Serial.TabIndex = 439
        Me.CHB_Serial.Text = "سریال:"
        Me.CHB_Serial.UseVisualStyleBackColor = False
        '
        'ZZ_Serial1
        '
        Me.ZZ_Serial1.Enabled = False
        Me.ZZ_Serial1.IS_NextFocus = True
        Me.ZZ_Serial1.IS_No_Clear = False
        Me.ZZ_Serial1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Serial1.IS_Validate = True
        Me.ZZ_Serial1.Location = New System.Drawing.Point(169, 634)
        Me.ZZ_Serial1.MaxLength = 8
        Me.ZZ_Serial1.Name = "ZZ_Serial1"
        Me.ZZ_Serial1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Serial1.TabIndex = 440
        Me.ZZ_Serial1.Text = "0"
        Me.ZZ_Serial1.Value = "0"
        '
        'lblaz_Serial
        '
        Me.lblaz_Serial.AutoSize = True
        Me.lblaz_Serial.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Serial.Enabled = False
        Me.lblaz_Serial.Location = New System.Drawing.Point(308, 638)
        Me.lblaz_Serial.Name = "lblaz_Serial"
        Me.lblaz_Serial.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Serial.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Serial.TabIndex = 442
        Me.lblaz_Serial.Text = "از"
        '
        'ZZ_Serial2
        '
        Me.ZZ_Serial2.Enabled = False
        Me.ZZ_Serial2.IS_NextFocus = True
        Me.ZZ_Serial2.IS_No_Clear = False
        Me.ZZ_Serial2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Serial2.IS_Validate = True
        Me.ZZ_Serial2.Location = New System.Drawing.Point(9, 634)
        Me.ZZ_Serial2.MaxLength = 9
        Me.ZZ_Serial2.Name = "ZZ_Serial2"
        Me.ZZ_Serial2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Serial2.TabIndex = 441
        Me.ZZ_Serial2.Text = "99999999"
        Me.ZZ_Serial2.Value = "99999999"
        '
        'lblTa_Serial
        '
        Me.lblTa_Serial.AutoSize = True
        Me.lblTa_Serial.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Serial.Enabled = False
        Me.lblTa_Serial.Location = New System.Drawing.Point(146, 638)
        Me.lblTa_Serial.Name = "lblTa_Serial"
        Me.lblTa_Serial.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Serial.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Serial.TabIndex = 443
        Me.lblTa_Serial.Text = "تا"
        '
        'CHB_Code
        '
        Me.CHB_Code.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Code.IS_NextFocus = True
        Me.CHB_Code.Location = New System.Drawing.Point(326, 589)
        Me.CHB_Code.Name = "CHB_Code"
        Me.CHB_Code.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Code.TabIndex = 434
        Me.CHB_Code.Text = "شماره فاکتور:"
        Me.CHB_Code.UseVisualStyleBackColor = False
        '
        'ZZ_Code1
        '
        Me.ZZ_Code1.Enabled = False
        Me.ZZ_Code1.IS_NextFocus = True
        Me.ZZ_Code1.IS_No_Clear = False
        Me.ZZ_Code1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Code1.IS_Validate = True
        Me.ZZ_Code1.Location = New System.Drawing.Point(169, 587)
        Me.ZZ_Code1.MaxLength = 8
        Me.ZZ_Code1.Name = "ZZ_Code1"
        Me.ZZ_Code1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Code1.TabIndex = 435
        Me.ZZ_Code1.Text = "0"
        Me.ZZ_Code1.Value = "0"
        '
        'lblaz_Code
        '
        Me.lblaz_Code.AutoSize = True
        Me.lblaz_Code.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Code.Enabled = False
        Me.lblaz_Code.Location = New System.Drawing.Point(308, 591)
        Me.lblaz_Code.Name = "lblaz_Code"
        Me.lblaz_Code.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Code.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Code.TabIndex = 437
        Me.lblaz_Code.Text = "از"
        '
        'ZZ_Code2
        '
        Me.ZZ_Code2.Enabled = False
        Me.ZZ_Code2.IS_NextFocus = True
        Me.ZZ_Code2.IS_No_Clear = False
        Me.ZZ_Code2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Code2.IS_Validate = True
        Me.ZZ_Code2.Location = New System.Drawing.Point(9, 587)
        Me.ZZ_Code2.MaxLength = 9
        Me.ZZ_Code2.Name = "ZZ_Code2"
        Me.ZZ_Code2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Code2.TabIndex = 436
        Me.ZZ_Code2.Text = "99999999"
        Me.ZZ_Code2.Value = "99999999"
        '
        'lblTa_Code
        '
        Me.lblTa_Code.AutoSize = True
        Me.lblTa_Code.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Code.Enabled = False
        Me.lblTa_Code.Location = New System.Drawing.Point(146, 591)
        Me.lblTa_Code.Name = "lblTa_Code"
        Me.lblTa_Code.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Code.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Code.TabIndex = 438
        Me.lblTa_Code.Text = "تا"
        '
        'CHB_Porsant
        '
        Me.CHB_Porsant.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Porsant.IS_NextFocus = True
        Me.CHB_Porsant.Location = New System.Drawing.Point(326, 543)
        Me.CHB_Porsant.Name = "CHB_Porsant"
        Me.CHB_Porsant.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Porsant.TabIndex = 429
        Me.CHB_Porsant.Text = "پورسانت:"
        Me.CHB_Porsant.UseVisualStyleBackColor = False
        '
        'ZZ_Porsant1
        '
        Me.ZZ_Porsant1.Enabled = False
        Me.ZZ_Porsant1.IS_NextFocus = True
        Me.ZZ_Porsant1.IS_No_Clear = False
        Me.ZZ_Porsant1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Porsant1.IS_Validate = True
        Me.ZZ_Porsant1.Location = New System.Drawing.Point(169, 541)
        Me.ZZ_Porsant1.MaxLength = 8
        Me.ZZ_Porsant1.Name = "ZZ_Porsant1"
        Me.ZZ_Porsant1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Porsant1.TabIndex = 430
        Me.ZZ_Porsant1.Text = "0"
        Me.ZZ_Porsant1.Value = "0"
        '
        'ZZ_Porsant2
        '
        Me.ZZ_Porsant2.Enabled = False
        Me.ZZ_Porsant2.IS_NextFocus = True
        Me.ZZ_Porsant2.IS_No_Clear = False
        Me.ZZ_Porsant2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Porsant2.IS_Validate = True
        Me.ZZ_Porsant2.Location = New System.Drawing.Point(9, 541)
        Me.ZZ_Porsant2.MaxLength = 9
        Me.ZZ_Porsant2.Name = "ZZ_Porsant2"
        Me.ZZ_Porsant2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Porsant2.TabIndex = 431
        Me.ZZ_Porsant2.Text = "99999999"
        Me.ZZ_Porsant2.Value = "99999999"
        '
        'ZZ_Tavasot
        '
        Me.ZZ_Tavasot.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Tavasot.Enabled = False
        Me.ZZ_Tavasot.IS_NextFocus = True
        Me.ZZ_Tavasot.IS_No_Clear = False
        Me.ZZ_Tavasot.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Tavasot.IS_Validate = False
        Me.ZZ_Tavasot.Location = New System.Drawing.Point(9, 102)
        Me.ZZ_Tavasot.MaxLength = 200
        Me.ZZ_Tavasot.Name = "ZZ_Tavasot"
        Me.ZZ_Tavasot.Size = New System.Drawing.Size(294, 36)
        Me.ZZ_Tavasot.TabIndex = 428
        Me.ZZ_Tavasot.Value = ""
        '
        'CHB_Bon
        '
        Me.CHB_Bon.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Bon.IS_NextFocus = True
        Me.CHB_Bon.Location = New System.Drawing.Point(326, 398)
        Me.CHB_Bon.Name = "CHB_Bon"
        Me.CHB_Bon.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Bon.TabIndex = 35
        Me.CHB_Bon.Text = "مبلغ بن:"
        Me.CHB_Bon.UseVisualStyleBackColor = False
        '
        'ZZ_Camp
        '
        Me.ZZ_Camp.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Camp.Caption = ""
        Me.ZZ_Camp.Enabled = False
        Me.ZZ_Camp.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Camp.ID = "0"
        Me.ZZ_Camp.IS_NextFocus = True
        Me.ZZ_Camp.Kala_NoeCode = CType(0, Byte)
        Me.ZZ_Camp.Location = New System.Drawing.Point(8, 247)
        Me.ZZ_Camp.Name = "ZZ_Camp"
        Me.ZZ_Camp.Name_Code = "Code_Contacts"
        Me.ZZ_Camp.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Camp.Name_Table = "C_Contacts"
        Me.ZZ_Camp.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.ZZ_Camp.NoeCode = CType(0, Short)
        Me.ZZ_Camp.Size = New System.Drawing.Size(295, 36)
        Me.ZZ_Camp.SQL = Nothing
        Me.ZZ_Camp.TabIndex = 21
        Me.ZZ_Camp.Value = CType(0, Long)
        '
        'ZZ_Moaref
        '
        Me.ZZ_Moaref.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Moaref.Caption = ""
        Me.ZZ_Moaref.Enabled = False
        Me.ZZ_Moaref.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Moaref.ID = "0"
        Me.ZZ_Moaref.IS_NextFocus = True
        Me.ZZ_Moaref.Kala_NoeCode = CType(0, Byte)
        Me.ZZ_Moaref.Location = New System.Drawing.Point(8, 199)
        Me.ZZ_Moaref.Name = "ZZ_Moaref"
        Me.ZZ_Moaref.Name_Code = "Code_Contacts"
        Me.ZZ_Moaref.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Moaref.Name_Table = "C_Contacts"
        Me.ZZ_Moaref.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.ZZ_Moaref.NoeCode = CType(0, Short)
        Me.ZZ_Moaref.Size = New System.Drawing.Size(295, 36)
        Me.ZZ_Moaref.SQL = Nothing
        Me.ZZ_Moaref.TabIndex = 19
        Me.ZZ_Moaref.Value = CType(0, Long)
        '
        'CHB_Camps
        '
        Me.CHB_Camps.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Camps.IS_NextFocus = True
        Me.CHB_Camps.Location = New System.Drawing.Point(304, 249)
        Me.CHB_Camps.Name = "CHB_Camps"
        Me.CHB_Camps.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Camps.TabIndex = 20
        Me.CHB_Camps.Text = "کمپین:"
        Me.CHB_Camps.UseVisualStyleBackColor = False
        '
        'CHB_Moarefs
        '
        Me.CHB_Moarefs.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Moarefs.IS_NextFocus = True
        Me.CHB_Moarefs.Location = New System.Drawing.Point(304, 201)
        Me.CHB_Moarefs.Name = "CHB_Moarefs"
        Me.CHB_Moarefs.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Moarefs.TabIndex = 18
        Me.CHB_Moarefs.Text = "معرف:"
        Me.CHB_Moarefs.UseVisualStyleBackColor = False
        '
        'CHB_Tavasot
        '
        Me.CHB_Tavasot.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tavasot.IS_NextFocus = True
        Me.CHB_Tavasot.Location = New System.Drawing.Point(304, 105)
        Me.CHB_Tavasot.Name = "CHB_Tavasot"
        Me.CHB_Tavasot.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Tavasot.TabIndex = 6
        Me.CHB_Tavasot.Text = "توسط:"
        Me.CHB_Tavasot.UseVisualStyleBackColor = False
        '
        'CHB_Name
        '
        Me.CHB_Name.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Name.IS_NextFocus = True
        Me.CHB_Name.Location = New System.Drawing.Point(304, 13)
        Me.CHB_Name.Name = "CHB_Name"
        Me.CHB_Name.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Name.TabIndex = 2
        Me.CHB_Name.Text = "نام خریدار:"
        Me.CHB_Name.UseVisualStyleBackColor = False
        '
        'ZZ_Name
        '
        Me.ZZ_Name.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Name.Enabled = False
        Me.ZZ_Name.IS_NextFocus = True
        Me.ZZ_Name.IS_No_Clear = False
        Me.ZZ_Name.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Name.IS_Validate = False
        Me.ZZ_Name.Location = New System.Drawing.Point(8, 10)
        Me.ZZ_Name.MaxLength = 200
        Me.ZZ_Name.Name = "ZZ_Name"
        Me.ZZ_Name.Size = New System.Drawing.Size(296, 36)
        Me.ZZ_Name.TabIndex = 3
        Me.ZZ_Name.Value = ""
        '
        'ZZ_Tasvie
        '
        Me.ZZ_Tasvie.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Tasvie.Caption = "مدرک تحصیلی:"
        Me.ZZ_Tasvie.Enabled = False
        Me.ZZ_Tasvie.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Tasvie.IS_NextFocus = True
        Me.ZZ_Tasvie.Location = New System.Drawing.Point(8, 56)
        Me.ZZ_Tasvie.Name = "ZZ_Tasvie"
        Me.ZZ_Tasvie.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Tasvie
        Me.ZZ_Tasvie.Size = New System.Drawing.Size(304, 36)
        Me.ZZ_Tasvie.SQL_Filter = Nothing
        Me.ZZ_Tasvie.TabIndex = 5
        '
        'ZZ_Noe_Porsant
        '
        Me.ZZ_Noe_Porsant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZZ_Noe_Porsant.Enabled = False
        Me.ZZ_Noe_Porsant.FormattingEnabled = True
        Me.ZZ_Noe_Porsant.IS_NextFocus = True
        Me.ZZ_Noe_Porsant.Items.AddRange(New Object() {"1 - بدون پورسانت", "2 - درصد از فاکتور", "3 - مبلغ ثابت"})
        Me.ZZ_Noe_Porsant.Location = New System.Drawing.Point(8, 149)
        Me.ZZ_Noe_Porsant.Name = "ZZ_Noe_Porsant"
        Me.ZZ_Noe_Porsant.Size = New System.Drawing.Size(296, 37)
        Me.ZZ_Noe_Porsant.TabIndex = 17
        Me.ZZ_Noe_Porsant.Value = -1
        '
        'CHB_Tasvie
        '
        Me.CHB_Tasvie.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tasvie.IS_NextFocus = True
        Me.CHB_Tasvie.Location = New System.Drawing.Point(304, 59)
        Me.CHB_Tasvie.Name = "CHB_Tasvie"
        Me.CHB_Tasvie.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Tasvie.TabIndex = 4
        Me.CHB_Tasvie.Text = "نحوه تسویه:"
        Me.CHB_Tasvie.UseVisualStyleBackColor = False
        '
        'CHB_Noe_Porsant
        '
        Me.CHB_Noe_Porsant.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Noe_Porsant.IS_NextFocus = True
        Me.CHB_Noe_Porsant.Location = New System.Drawing.Point(304, 151)
        Me.CHB_Noe_Porsant.Name = "CHB_Noe_Porsant"
        Me.CHB_Noe_Porsant.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Noe_Porsant.TabIndex = 16
        Me.CHB_Noe_Porsant.Text = "نوع پورسانت:"
        Me.CHB_Noe_Porsant.UseVisualStyleBackColor = False
        '
        'ZZ_Bon1
        '
        Me.ZZ_Bon1.Enabled = False
        Me.ZZ_Bon1.IS_NextFocus = True
        Me.ZZ_Bon1.IS_No_Clear = False
        Me.ZZ_Bon1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Bon1.IS_Validate = True
        Me.ZZ_Bon1.Location = New System.Drawing.Point(169, 396)
        Me.ZZ_Bon1.MaxLength = 8
        Me.ZZ_Bon1.Name = "ZZ_Bon1"
        Me.ZZ_Bon1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Bon1.TabIndex = 36
        Me.ZZ_Bon1.Text = "0"
        Me.ZZ_Bon1.Value = "0"
        '
        'ZZ_Bon2
        '
        Me.ZZ_Bon2.Enabled = False
        Me.ZZ_Bon2.IS_NextFocus = True
        Me.ZZ_Bon2.IS_No_Clear = False
        Me.ZZ_Bon2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Bon2.IS_Validate = True
        Me.ZZ_Bon2.Location = New System.Drawing.Point(9, 396)
        Me.ZZ_Bon2.MaxLength = 9
        Me.ZZ_Bon2.Name = "ZZ_Bon2"
        Me.ZZ_Bon2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Bon2.TabIndex = 37
        Me.ZZ_Bon2.Text = "99999999"
        Me.ZZ_Bon2.Value = "99999999"
        '
        'CHB_Date_T
        '
        Me.CHB_Date_T.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_T.IS_NextFocus = True
        Me.CHB_Date_T.Location = New System.Drawing.Point(304, 299)
        Me.CHB_Date_T.Name = "CHB_Date_T"
        Me.CHB_Date_T.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Date_T.TabIndex = 26
        Me.CHB_Date_T.Text = "تاریخ فاکتور:"
        Me.CHB_Date_T.UseVisualStyleBackColor = False
        '
        'CHB_Date_F
        '
        Me.CHB_Date_F.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_F.IS_NextFocus = True
        Me.CHB_Date_F.Location = New System.Drawing.Point(304, 347)
        Me.CHB_Date_F.Name = "CHB_Date_F"
        Me.CHB_Date_F.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Date_F.TabIndex = 29
        Me.CHB_Date_F.Text = "تاریخ پیگیری:"
        Me.CHB_Date_F.UseVisualStyleBackColor = False
        '
        'ZZ_Date_T2
        '
        Me.ZZ_Date_T2.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_T2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_T2.Enabled = False
        Me.ZZ_Date_T2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_T2.IS_NextFocus = True
        Me.ZZ_Date_T2.Location = New System.Drawing.Point(9, 297)
        Me.ZZ_Date_T2.Name = "ZZ_Date_T2"
        Me.ZZ_Date_T2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_T2.TabIndex = 28
        Me.ZZ_Date_T2.Value = "1387/01/01"
        Me.ZZ_Date_T2.Z_IS_No_Roz = False
        Me.ZZ_Date_T2.z_IS_No_Sale = True
        '
        'ZZ_Date_T1
        '
        Me.ZZ_Date_T1.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_T1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_T1.Enabled = False
        Me.ZZ_Date_T1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_T1.IS_NextFocus = True
        Me.ZZ_Date_T1.Location = New System.Drawing.Point(169, 297)
        Me.ZZ_Date_T1.Name = "ZZ_Date_T1"
        Me.ZZ_Date_T1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_T1.TabIndex = 27
        Me.ZZ_Date_T1.Value = "1387/01/01"
        Me.ZZ_Date_T1.Z_IS_No_Roz = False
        Me.ZZ_Date_T1.z_IS_No_Sale = True
        '
        'ZZ_Date_F1
        '
        Me.ZZ_Date_F1.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_F1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_F1.Enabled = False
        Me.ZZ_Date_F1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_F1.IS_NextFocus = True
        Me.ZZ_Date_F1.Location = New System.Drawing.Point(169, 345)
        Me.ZZ_Date_F1.Name = "ZZ_Date_F1"
        Me.ZZ_Date_F1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_F1.TabIndex = 30
        Me.ZZ_Date_F1.Value = "1387/01/01"
        Me.ZZ_Date_F1.Z_IS_No_Roz = False
        Me.ZZ_Date_F1.z_IS_No_Sale = True
        '
        'ZZ_Date_F2
        '
        Me.ZZ_Date_F2.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_F2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_F2.Enabled = False
        Me.ZZ_Date_F2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_F2.IS_NextFocus = True
        Me.ZZ_Date_F2.Location = New System.Drawing.Point(9, 345)
        Me.ZZ_Date_F2.Name = "ZZ_Date_F2"
        Me.ZZ_Date_F2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_F2.TabIndex = 31
        Me.ZZ_Date_F2.Value = "1387/01/01"
        Me.ZZ_Date_F2.Z_IS_No_Roz = False
        Me.ZZ_Date_F2.z_IS_No_Sale = True
        '
        'CHB_Kol
        '
        Me.CHB_Kol.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Kol.IS_NextFocus = True
        Me.CHB_Kol.Location = New System.Drawing.Point(326, 494)
        Me.CHB_Kol.Name = "CHB_Kol"
        Me.CHB_Kol.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Kol.TabIndex = 423
        Me.CHB_Kol.Text = "قابل پرداخت:"
        Me.CHB_Kol.UseVisualStyleBackColor = False
        '
        'ZZ_Kol1
        '
        Me.ZZ_Kol1.Enabled = False
        Me.ZZ_Kol1.IS_NextFocus = True
        Me.ZZ_Kol1.IS_No_Clear = False
        Me.ZZ_Kol1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Kol1.IS_Validate = True
        Me.ZZ_Kol1.Location = New System.Drawing.Point(169, 492)
        Me.ZZ_Kol1.MaxLength = 8
        Me.ZZ_Kol1.Name = "ZZ_Kol1"
        Me.ZZ_Kol1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Kol1.TabIndex = 424
        Me.ZZ_Kol1.Text = "0"
        Me.ZZ_Kol1.Value = "0"
        '
        'ZZ_Kol2
        '
        Me.ZZ_Kol2.Enabled = False
        Me.ZZ_Kol2.IS_NextFocus = True
        Me.ZZ_Kol2.IS_No_Clear = False
        Me.ZZ_Kol2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Kol2.IS_Validate = True
        Me.ZZ_Kol2.Location = New System.Drawing.Point(9, 492)
        Me.ZZ_Kol2.MaxLength = 9
        Me.ZZ_Kol2.Name = "ZZ_Kol2"
        Me.ZZ_Kol2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Kol2.TabIndex = 425
        Me.ZZ_Kol2.Text = "99999999"
        Me.ZZ_Kol2.Value = "99999999"
        '
        'CHB_Takhfif
        '
        Me.CHB_Takhfif.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Takhfif.IS_NextFocus = True
        Me.CHB_Takhfif.Location = New System.Drawing.Point(326, 446)
        Me.CHB_Takhfif.Name = "CHB_Takhfif"
        Me.CHB_Takhfif.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Takhfif.TabIndex = 418
        Me.CHB_Takhfif.Text = "تخفيف:"
        Me.CHB_Takhfif.UseVisualStyleBackColor = False
        '
        'ZZ_Takhfif1
        '
        Me.ZZ_Takhfif1.Enabled = False
        Me.ZZ_Takhfif1.IS_NextFocus = True
        Me.ZZ_Takhfif1.IS_No_Clear = False
        Me.ZZ_Takhfif1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Takhfif1.IS_Validate = True
        Me.ZZ_Takhfif1.Location = New System.Drawing.Point(169, 444)
        Me.ZZ_Takhfif1.MaxLength = 8
        Me.ZZ_Takhfif1.Name = "ZZ_Takhfif1"
        Me.ZZ_Takhfif1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Takhfif1.TabIndex = 419
        Me.ZZ_Takhfif1.Text = "0"
        Me.ZZ_Takhfif1.Value = "0"
        '
        'ZZ_Takhfif2
        '
        Me.ZZ_Takhfif2.Enabled = False
        Me.ZZ_Takhfif2.IS_NextFocus = True
        Me.ZZ_Takhfif2.IS_No_Clear = False
        Me.ZZ_Takhfif2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Takhfif2.IS_Validate = True
        Me.ZZ_Takhfif2.Location = New System.Drawing.Point(9, 444)
        Me.ZZ_Takhfif2.MaxLength = 9
        Me.ZZ_Takhfif2.Name = "ZZ_Takhfif2"
        Me.ZZ_Takhfif2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Takhfif2.TabIndex = 420
        Me.ZZ_Takhfif2.Text = "99999999"
        Me.ZZ_Takhfif2.Value = "99999999"
        '
        'UC_RPT_Faktor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "UC_RPT_Faktor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(475, 631)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTa_Takhfif As System.Windows.Forms.Label
    Friend WithEvents ZZ_Takhfif2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Takhfif As System.Windows.Forms.Label
    Friend WithEvents ZZ_Takhfif1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Takhfif As RALVELIN.Tools.Checkbox
    Friend WithEvents lblta_Kol As System.Windows.Forms.Label
    Friend WithEvents ZZ_Kol2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Kol As System.Windows.Forms.Label
    Friend WithEvents ZZ_Kol1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Kol As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Date_F2 As CRM.Z_Date
    Friend WithEvents ZZ_Date_F1 As CRM.Z_Date
    Friend WithEvents ZZ_Date_T1 As CRM.Z_Date
    Friend WithEvents ZZ_Date_T2 As CRM.Z_Date
    Friend WithEvents CHB_Date_F As RALVELIN.Tools.Checkbox
    Friend WithEvents lblTa_F As System.Windows.Forms.Label
    Friend WithEvents lblAz_F As System.Windows.Forms.Label
    Friend WithEvents lblTa_T As System.Windows.Forms.Label
    Friend WithEvents lblAz_T As System.Windows.Forms.Label
    Friend WithEvents CHB_Date_T As RALVELIN.Tools.Checkbox
    Friend WithEvents lblTa_Bon As System.Windows.Forms.Label
    Friend WithEvents ZZ_Bon2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Bon As System.Windows.Forms.Label
    Friend WithEvents ZZ_Bon1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Noe_Porsant As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Tasvie As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Noe_Porsant As RALVELIN.Tools.ComboBox
    Friend WithEvents ZZ_Tasvie As CRM.Z_Select_Report
    Friend WithEvents ZZ_Name As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Name As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Tavasot As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Moarefs As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Camps As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Moaref As CRM.Z_SH
    Friend WithEvents ZZ_Camp As CRM.Z_SH
    Friend WithEvents CHB_Bon As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Tavasot As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Porsant As System.Windows.Forms.Label
    Friend WithEvents ZZ_Porsant2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Porsant As System.Windows.Forms.Label
    Friend WithEvents ZZ_Porsant1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Porsant As RALVELIN.Tools.Checkbox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CHB_Serial As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Serial1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Serial As System.Windows.Forms.Label
    Friend WithEvents ZZ_Serial2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Serial As System.Windows.Forms.Label
    Friend WithEvents CHB_Code As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Code1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Code As System.Windows.Forms.Label
    Friend WithEvents ZZ_Code2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Code As System.Windows.Forms.Label
    Friend WithEvents CHB_NUM As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_NUM1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_NUM As System.Windows.Forms.Label
    Friend WithEvents ZZ_NUM2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblta_NUM As System.Windows.Forms.Label
    Friend WithEvents CHB_Kala As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Anbar As CRM.Z_SH
    Friend WithEvents CHB_Anbar As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Kala As CRM.Z_Kala_Sel
    Friend WithEvents ZZ_Visitor As CRM.Z_Select_Report
    Friend WithEvents CHB_Visitor As RALVELIN.Tools.Checkbox
    Friend WithEvents CMD_Faktor_DTL As System.Windows.Forms.Button

End Class
