<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_RPT_Naghd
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
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTa_Takhfif = New System.Windows.Forms.Label()
        Me.ZZ_Peygiri2 = New RALVELIN.Tools.Textbox()
        Me.lblAz_Takhfif = New System.Windows.Forms.Label()
        Me.ZZ_Peygiri1 = New RALVELIN.Tools.Textbox()
        Me.CHB_Peygiri = New RALVELIN.Tools.Checkbox()
        Me.lblta_Kol = New System.Windows.Forms.Label()
        Me.ZZ_Erja2 = New RALVELIN.Tools.Textbox()
        Me.lblAz_Kol = New System.Windows.Forms.Label()
        Me.ZZ_Erja1 = New RALVELIN.Tools.Textbox()
        Me.CHB_Erja = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Date_F2 = New CRM.Z_Date()
        Me.ZZ_Date_F1 = New CRM.Z_Date()
        Me.ZZ_Date_T1 = New CRM.Z_Date()
        Me.ZZ_Date_T2 = New CRM.Z_Date()
        Me.CHB_Date_F = New RALVELIN.Tools.Checkbox()
        Me.lblTa_F = New System.Windows.Forms.Label()
        Me.lblAz_F = New System.Windows.Forms.Label()
        Me.lblTa_T = New System.Windows.Forms.Label()
        Me.lblAz_T = New System.Windows.Forms.Label()
        Me.CHB_Date_T = New RALVELIN.Tools.Checkbox()
        Me.lblTa_Bon = New System.Windows.Forms.Label()
        Me.ZZ_Price2 = New RALVELIN.Tools.Textbox()
        Me.lblaz_Bon = New System.Windows.Forms.Label()
        Me.ZZ_Price1 = New RALVELIN.Tools.Textbox()
        Me.CHB_Noe_Porsant = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Noe = New RALVELIN.Tools.ComboBox()
        Me.ZZ_Tavasot = New RALVELIN.Tools.Textbox()
        Me.CHB_Name = New RALVELIN.Tools.Checkbox()
        Me.CHB_Tavasot = New RALVELIN.Tools.Checkbox()
        Me.CHB_Moarefs = New RALVELIN.Tools.Checkbox()
        Me.CHB_Camps = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Sandogh = New CRM.Z_SH()
        Me.ZZ_Hesab = New CRM.Z_SH()
        Me.CHB_Price = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Matn = New RALVELIN.Tools.Textbox()
        Me.lblTa_Porsant = New System.Windows.Forms.Label()
        Me.ZZ_Check2 = New RALVELIN.Tools.Textbox()
        Me.lblaz_Porsant = New System.Windows.Forms.Label()
        Me.ZZ_Check1 = New RALVELIN.Tools.Textbox()
        Me.CHB_Check = New RALVELIN.Tools.Checkbox()
        Me.Panel1 = New System.Windows.Forms.Panel()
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
        Me.CHB_Bank = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Bank = New CRM.Z_SH()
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
        'ZZ_Peygiri2
        '
        Me.ZZ_Peygiri2.Enabled = False
        Me.ZZ_Peygiri2.IS_NextFocus = True
        Me.ZZ_Peygiri2.IS_No_Clear = False
        Me.ZZ_Peygiri2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Peygiri2.IS_Validate = True
        Me.ZZ_Peygiri2.Location = New System.Drawing.Point(9, 444)
        Me.ZZ_Peygiri2.MaxLength = 9
        Me.ZZ_Peygiri2.Name = "ZZ_Peygiri2"
        Me.ZZ_Peygiri2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Peygiri2.TabIndex = 420
        Me.ZZ_Peygiri2.Text = "99999999"
        Me.ZZ_Peygiri2.Value = "99999999"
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
        'ZZ_Peygiri1
        '
        Me.ZZ_Peygiri1.Enabled = False
        Me.ZZ_Peygiri1.IS_NextFocus = True
        Me.ZZ_Peygiri1.IS_No_Clear = False
        Me.ZZ_Peygiri1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Peygiri1.IS_Validate = True
        Me.ZZ_Peygiri1.Location = New System.Drawing.Point(169, 444)
        Me.ZZ_Peygiri1.MaxLength = 8
        Me.ZZ_Peygiri1.Name = "ZZ_Peygiri1"
        Me.ZZ_Peygiri1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Peygiri1.TabIndex = 419
        Me.ZZ_Peygiri1.Text = "0"
        Me.ZZ_Peygiri1.Value = "0"
        '
        'CHB_Peygiri
        '
        Me.CHB_Peygiri.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Peygiri.IS_NextFocus = True
        Me.CHB_Peygiri.Location = New System.Drawing.Point(326, 446)
        Me.CHB_Peygiri.Name = "CHB_Peygiri"
        Me.CHB_Peygiri.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Peygiri.TabIndex = 418
        Me.CHB_Peygiri.Text = "شماره پیگیری:"
        Me.CHB_Peygiri.UseVisualStyleBackColor = False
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
        'ZZ_Erja2
        '
        Me.ZZ_Erja2.Enabled = False
        Me.ZZ_Erja2.IS_NextFocus = True
        Me.ZZ_Erja2.IS_No_Clear = False
        Me.ZZ_Erja2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Erja2.IS_Validate = True
        Me.ZZ_Erja2.Location = New System.Drawing.Point(9, 492)
        Me.ZZ_Erja2.MaxLength = 9
        Me.ZZ_Erja2.Name = "ZZ_Erja2"
        Me.ZZ_Erja2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Erja2.TabIndex = 425
        Me.ZZ_Erja2.Text = "99999999"
        Me.ZZ_Erja2.Value = "99999999"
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
        'ZZ_Erja1
        '
        Me.ZZ_Erja1.Enabled = False
        Me.ZZ_Erja1.IS_NextFocus = True
        Me.ZZ_Erja1.IS_No_Clear = False
        Me.ZZ_Erja1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Erja1.IS_Validate = True
        Me.ZZ_Erja1.Location = New System.Drawing.Point(169, 492)
        Me.ZZ_Erja1.MaxLength = 8
        Me.ZZ_Erja1.Name = "ZZ_Erja1"
        Me.ZZ_Erja1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Erja1.TabIndex = 424
        Me.ZZ_Erja1.Text = "0"
        Me.ZZ_Erja1.Value = "0"
        '
        'CHB_Erja
        '
        Me.CHB_Erja.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Erja.IS_NextFocus = True
        Me.CHB_Erja.Location = New System.Drawing.Point(326, 494)
        Me.CHB_Erja.Name = "CHB_Erja"
        Me.CHB_Erja.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Erja.TabIndex = 423
        Me.CHB_Erja.Text = "شماره ارجاع:"
        Me.CHB_Erja.UseVisualStyleBackColor = False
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
        'CHB_Date_F
        '
        Me.CHB_Date_F.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_F.IS_NextFocus = True
        Me.CHB_Date_F.Location = New System.Drawing.Point(304, 347)
        Me.CHB_Date_F.Name = "CHB_Date_F"
        Me.CHB_Date_F.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Date_F.TabIndex = 29
        Me.CHB_Date_F.Text = "تاریخ چک/واریز:"
        Me.CHB_Date_F.UseVisualStyleBackColor = False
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
        'CHB_Date_T
        '
        Me.CHB_Date_T.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_T.IS_NextFocus = True
        Me.CHB_Date_T.Location = New System.Drawing.Point(304, 299)
        Me.CHB_Date_T.Name = "CHB_Date_T"
        Me.CHB_Date_T.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Date_T.TabIndex = 26
        Me.CHB_Date_T.Text = "تاریخ رسید:"
        Me.CHB_Date_T.UseVisualStyleBackColor = False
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
        'ZZ_Price2
        '
        Me.ZZ_Price2.Enabled = False
        Me.ZZ_Price2.IS_NextFocus = True
        Me.ZZ_Price2.IS_No_Clear = False
        Me.ZZ_Price2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Price2.IS_Validate = True
        Me.ZZ_Price2.Location = New System.Drawing.Point(9, 396)
        Me.ZZ_Price2.MaxLength = 9
        Me.ZZ_Price2.Name = "ZZ_Price2"
        Me.ZZ_Price2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Price2.TabIndex = 37
        Me.ZZ_Price2.Text = "99999999"
        Me.ZZ_Price2.Value = "99999999"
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
        'ZZ_Price1
        '
        Me.ZZ_Price1.Enabled = False
        Me.ZZ_Price1.IS_NextFocus = True
        Me.ZZ_Price1.IS_No_Clear = False
        Me.ZZ_Price1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Price1.IS_Validate = True
        Me.ZZ_Price1.Location = New System.Drawing.Point(169, 396)
        Me.ZZ_Price1.MaxLength = 8
        Me.ZZ_Price1.Name = "ZZ_Price1"
        Me.ZZ_Price1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Price1.TabIndex = 36
        Me.ZZ_Price1.Text = "0"
        Me.ZZ_Price1.Value = "0"
        '
        'CHB_Noe_Porsant
        '
        Me.CHB_Noe_Porsant.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Noe_Porsant.IS_NextFocus = True
        Me.CHB_Noe_Porsant.Location = New System.Drawing.Point(304, 151)
        Me.CHB_Noe_Porsant.Name = "CHB_Noe_Porsant"
        Me.CHB_Noe_Porsant.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Noe_Porsant.TabIndex = 16
        Me.CHB_Noe_Porsant.Text = "نوع دریافت:"
        Me.CHB_Noe_Porsant.UseVisualStyleBackColor = False
        '
        'ZZ_Noe
        '
        Me.ZZ_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZZ_Noe.Enabled = False
        Me.ZZ_Noe.FormattingEnabled = True
        Me.ZZ_Noe.IS_NextFocus = True
        Me.ZZ_Noe.Items.AddRange(New Object() {"دریافت نقد", "دریافت چک", "کارتخوان", "واریز به بانک", "کارت به کارت"})
        Me.ZZ_Noe.Location = New System.Drawing.Point(8, 149)
        Me.ZZ_Noe.Name = "ZZ_Noe"
        Me.ZZ_Noe.Size = New System.Drawing.Size(296, 37)
        Me.ZZ_Noe.TabIndex = 17
        Me.ZZ_Noe.Value = -1
        '
        'ZZ_Tavasot
        '
        Me.ZZ_Tavasot.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Tavasot.Enabled = False
        Me.ZZ_Tavasot.IS_NextFocus = True
        Me.ZZ_Tavasot.IS_No_Clear = False
        Me.ZZ_Tavasot.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Tavasot.IS_Validate = False
        Me.ZZ_Tavasot.Location = New System.Drawing.Point(8, 10)
        Me.ZZ_Tavasot.MaxLength = 200
        Me.ZZ_Tavasot.Name = "ZZ_Tavasot"
        Me.ZZ_Tavasot.Size = New System.Drawing.Size(296, 36)
        Me.ZZ_Tavasot.TabIndex = 3
        Me.ZZ_Tavasot.Value = ""
        '
        'CHB_Name
        '
        Me.CHB_Name.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Name.IS_NextFocus = True
        Me.CHB_Name.Location = New System.Drawing.Point(304, 13)
        Me.CHB_Name.Name = "CHB_Name"
        Me.CHB_Name.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Name.TabIndex = 2
        Me.CHB_Name.Text = "توسط:"
        Me.CHB_Name.UseVisualStyleBackColor = False
        '
        'CHB_Tavasot
        '
        Me.CHB_Tavasot.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tavasot.IS_NextFocus = True
        Me.CHB_Tavasot.Location = New System.Drawing.Point(304, 105)
        Me.CHB_Tavasot.Name = "CHB_Tavasot"
        Me.CHB_Tavasot.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Tavasot.TabIndex = 6
        Me.CHB_Tavasot.Text = "توضیحات:"
        Me.CHB_Tavasot.UseVisualStyleBackColor = False
        '
        'CHB_Moarefs
        '
        Me.CHB_Moarefs.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Moarefs.IS_NextFocus = True
        Me.CHB_Moarefs.Location = New System.Drawing.Point(304, 201)
        Me.CHB_Moarefs.Name = "CHB_Moarefs"
        Me.CHB_Moarefs.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Moarefs.TabIndex = 18
        Me.CHB_Moarefs.Text = "صندوق:"
        Me.CHB_Moarefs.UseVisualStyleBackColor = False
        '
        'CHB_Camps
        '
        Me.CHB_Camps.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Camps.IS_NextFocus = True
        Me.CHB_Camps.Location = New System.Drawing.Point(304, 249)
        Me.CHB_Camps.Name = "CHB_Camps"
        Me.CHB_Camps.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Camps.TabIndex = 20
        Me.CHB_Camps.Text = "حساب:"
        Me.CHB_Camps.UseVisualStyleBackColor = False
        '
        'ZZ_Sandogh
        '
        Me.ZZ_Sandogh.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Sandogh.Caption = ""
        Me.ZZ_Sandogh.Enabled = False
        Me.ZZ_Sandogh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Sandogh.ID = "0"
        Me.ZZ_Sandogh.IS_NextFocus = True
        Me.ZZ_Sandogh.Kala_NoeCode = 0
        Me.ZZ_Sandogh.Location = New System.Drawing.Point(8, 199)
        Me.ZZ_Sandogh.Name = "ZZ_Sandogh"
        Me.ZZ_Sandogh.Name_Code = "Code_F_Sandogh"
        Me.ZZ_Sandogh.Name_Name = "Name_F_Sandogh"
        Me.ZZ_Sandogh.Name_Table = "TM_F_Sandogh"
        Me.ZZ_Sandogh.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Fa_Sandogh
        Me.ZZ_Sandogh.NoeCode = 0
        Me.ZZ_Sandogh.Size = New System.Drawing.Size(295, 36)
        Me.ZZ_Sandogh.SQL = Nothing
        Me.ZZ_Sandogh.TabIndex = 19
        Me.ZZ_Sandogh.Value = CType(0, Long)
        '
        'ZZ_Hesab
        '
        Me.ZZ_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Hesab.Caption = ""
        Me.ZZ_Hesab.Enabled = False
        Me.ZZ_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Hesab.ID = "0"
        Me.ZZ_Hesab.IS_NextFocus = True
        Me.ZZ_Hesab.Kala_NoeCode = 0
        Me.ZZ_Hesab.Location = New System.Drawing.Point(8, 247)
        Me.ZZ_Hesab.Name = "ZZ_Hesab"
        Me.ZZ_Hesab.Name_Code = "Code_F_Hesab"
        Me.ZZ_Hesab.Name_Name = "SN_F_Hesab"
        Me.ZZ_Hesab.Name_Table = "TM_F_Hesab"
        Me.ZZ_Hesab.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Fa_Hesabha
        Me.ZZ_Hesab.NoeCode = 0
        Me.ZZ_Hesab.Size = New System.Drawing.Size(295, 36)
        Me.ZZ_Hesab.SQL = Nothing
        Me.ZZ_Hesab.TabIndex = 21
        Me.ZZ_Hesab.Value = CType(0, Long)
        '
        'CHB_Price
        '
        Me.CHB_Price.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Price.IS_NextFocus = True
        Me.CHB_Price.Location = New System.Drawing.Point(326, 398)
        Me.CHB_Price.Name = "CHB_Price"
        Me.CHB_Price.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Price.TabIndex = 35
        Me.CHB_Price.Text = "مبلغ :"
        Me.CHB_Price.UseVisualStyleBackColor = False
        '
        'ZZ_Matn
        '
        Me.ZZ_Matn.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Matn.Enabled = False
        Me.ZZ_Matn.IS_NextFocus = True
        Me.ZZ_Matn.IS_No_Clear = False
        Me.ZZ_Matn.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Matn.IS_Validate = False
        Me.ZZ_Matn.Location = New System.Drawing.Point(9, 102)
        Me.ZZ_Matn.MaxLength = 200
        Me.ZZ_Matn.Name = "ZZ_Matn"
        Me.ZZ_Matn.Size = New System.Drawing.Size(294, 36)
        Me.ZZ_Matn.TabIndex = 428
        Me.ZZ_Matn.Value = ""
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
        'ZZ_Check2
        '
        Me.ZZ_Check2.Enabled = False
        Me.ZZ_Check2.IS_NextFocus = True
        Me.ZZ_Check2.IS_No_Clear = False
        Me.ZZ_Check2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Check2.IS_Validate = True
        Me.ZZ_Check2.Location = New System.Drawing.Point(9, 541)
        Me.ZZ_Check2.MaxLength = 9
        Me.ZZ_Check2.Name = "ZZ_Check2"
        Me.ZZ_Check2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Check2.TabIndex = 431
        Me.ZZ_Check2.Text = "99999999"
        Me.ZZ_Check2.Value = "99999999"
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
        'ZZ_Check1
        '
        Me.ZZ_Check1.Enabled = False
        Me.ZZ_Check1.IS_NextFocus = True
        Me.ZZ_Check1.IS_No_Clear = False
        Me.ZZ_Check1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
        Me.ZZ_Check1.IS_Validate = True
        Me.ZZ_Check1.Location = New System.Drawing.Point(169, 541)
        Me.ZZ_Check1.MaxLength = 8
        Me.ZZ_Check1.Name = "ZZ_Check1"
        Me.ZZ_Check1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Check1.TabIndex = 430
        Me.ZZ_Check1.Text = "0"
        Me.ZZ_Check1.Value = "0"
        '
        'CHB_Check
        '
        Me.CHB_Check.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Check.IS_NextFocus = True
        Me.CHB_Check.Location = New System.Drawing.Point(326, 543)
        Me.CHB_Check.Name = "CHB_Check"
        Me.CHB_Check.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Check.TabIndex = 429
        Me.CHB_Check.Text = "شماره چک:"
        Me.CHB_Check.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.ZZ_Bank)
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
        Me.Panel1.Controls.Add(Me.CHB_Check)
        Me.Panel1.Controls.Add(Me.ZZ_Check1)
        Me.Panel1.Controls.Add(Me.lblaz_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Check2)
        Me.Panel1.Controls.Add(Me.lblTa_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Matn)
        Me.Panel1.Controls.Add(Me.CHB_Price)
        Me.Panel1.Controls.Add(Me.ZZ_Hesab)
        Me.Panel1.Controls.Add(Me.ZZ_Sandogh)
        Me.Panel1.Controls.Add(Me.CHB_Camps)
        Me.Panel1.Controls.Add(Me.CHB_Moarefs)
        Me.Panel1.Controls.Add(Me.CHB_Tavasot)
        Me.Panel1.Controls.Add(Me.CHB_Name)
        Me.Panel1.Controls.Add(Me.ZZ_Tavasot)
        Me.Panel1.Controls.Add(Me.ZZ_Noe)
        Me.Panel1.Controls.Add(Me.CHB_Bank)
        Me.Panel1.Controls.Add(Me.CHB_Noe_Porsant)
        Me.Panel1.Controls.Add(Me.ZZ_Price1)
        Me.Panel1.Controls.Add(Me.lblaz_Bon)
        Me.Panel1.Controls.Add(Me.ZZ_Price2)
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
        Me.Panel1.Controls.Add(Me.CHB_Erja)
        Me.Panel1.Controls.Add(Me.ZZ_Erja1)
        Me.Panel1.Controls.Add(Me.lblAz_Kol)
        Me.Panel1.Controls.Add(Me.ZZ_Erja2)
        Me.Panel1.Controls.Add(Me.lblta_Kol)
        Me.Panel1.Controls.Add(Me.CHB_Peygiri)
        Me.Panel1.Controls.Add(Me.ZZ_Peygiri1)
        Me.Panel1.Controls.Add(Me.lblAz_Takhfif)
        Me.Panel1.Controls.Add(Me.ZZ_Peygiri2)
        Me.Panel1.Controls.Add(Me.lblTa_Takhfif)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 631)
        Me.Panel1.TabIndex = 0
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
        Me.ZZ_Serial1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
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
        Me.ZZ_Serial2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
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
        Me.CHB_Code.Text = "شماره رسید:"
        Me.CHB_Code.UseVisualStyleBackColor = False
        '
        'ZZ_Code1
        '
        Me.ZZ_Code1.Enabled = False
        Me.ZZ_Code1.IS_NextFocus = True
        Me.ZZ_Code1.IS_No_Clear = False
        Me.ZZ_Code1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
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
        Me.ZZ_Code2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.All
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
        'CHB_Bank
        '
        Me.CHB_Bank.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Bank.IS_NextFocus = True
        Me.CHB_Bank.Location = New System.Drawing.Point(304, 59)
        Me.CHB_Bank.Name = "CHB_Bank"
        Me.CHB_Bank.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Bank.TabIndex = 4
        Me.CHB_Bank.Text = "بانک:"
        Me.CHB_Bank.UseVisualStyleBackColor = False
        '
        'ZZ_Bank
        '
        Me.ZZ_Bank.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Bank.Caption = ""
        Me.ZZ_Bank.Enabled = False
        Me.ZZ_Bank.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Bank.ID = "0"
        Me.ZZ_Bank.IS_NextFocus = True
        Me.ZZ_Bank.Kala_NoeCode = 0
        Me.ZZ_Bank.Location = New System.Drawing.Point(9, 54)
        Me.ZZ_Bank.Name = "ZZ_Bank"
        Me.ZZ_Bank.Name_Code = "Code_Contacts"
        Me.ZZ_Bank.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Bank.Name_Table = "C_Contacts"
        Me.ZZ_Bank.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.ZZ_Bank.NoeCode = 0
        Me.ZZ_Bank.Size = New System.Drawing.Size(295, 36)
        Me.ZZ_Bank.SQL = Nothing
        Me.ZZ_Bank.TabIndex = 457
        Me.ZZ_Bank.Value = CType(0, Long)
        '
        'UC_RPT_Naghd
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "UC_RPT_Naghd"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(475, 631)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTa_Takhfif As System.Windows.Forms.Label
    Friend WithEvents ZZ_Peygiri2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Takhfif As System.Windows.Forms.Label
    Friend WithEvents ZZ_Peygiri1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Peygiri As RALVELIN.Tools.Checkbox
    Friend WithEvents lblta_Kol As System.Windows.Forms.Label
    Friend WithEvents ZZ_Erja2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Kol As System.Windows.Forms.Label
    Friend WithEvents ZZ_Erja1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Erja As RALVELIN.Tools.Checkbox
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
    Friend WithEvents ZZ_Price2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Bon As System.Windows.Forms.Label
    Friend WithEvents ZZ_Price1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Noe_Porsant As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Noe As RALVELIN.Tools.ComboBox
    Friend WithEvents ZZ_Tavasot As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Name As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Tavasot As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Moarefs As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Camps As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Sandogh As CRM.Z_SH
    Friend WithEvents ZZ_Hesab As CRM.Z_SH
    Friend WithEvents CHB_Price As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Matn As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Porsant As System.Windows.Forms.Label
    Friend WithEvents ZZ_Check2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Porsant As System.Windows.Forms.Label
    Friend WithEvents ZZ_Check1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Check As RALVELIN.Tools.Checkbox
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
    Friend WithEvents CHB_Bank As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Bank As CRM.Z_SH

End Class
