<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ST_Load))
        Me.txt_DigitToPersianWord = New RALVELIN.Tools.Textbox()
        Me.Fix_ADD = New RALVELIN.Tools.Textbox()
        Me.txt_PR_VOIP_Name = New RALVELIN.Tools.Textbox()
        Me.txt_V_Dashboard_F = New RALVELIN.Tools.Textbox()
        Me.txt_Get_A_Price = New RALVELIN.Tools.Textbox()
        Me.txt_PR_First_OLTP = New RALVELIN.Tools.Textbox()
        Me.SuspendLayout()
        '
        'txt_DigitToPersianWord
        '
        Me.txt_DigitToPersianWord.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_DigitToPersianWord.IS_NextFocus = True
        Me.txt_DigitToPersianWord.IS_No_Clear = True
        Me.txt_DigitToPersianWord.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text_Farsi
        Me.txt_DigitToPersianWord.IS_Validate = False
        Me.txt_DigitToPersianWord.Location = New System.Drawing.Point(12, 39)
        Me.txt_DigitToPersianWord.Multiline = True
        Me.txt_DigitToPersianWord.Name = "txt_DigitToPersianWord"
        Me.txt_DigitToPersianWord.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_DigitToPersianWord.Size = New System.Drawing.Size(485, 21)
        Me.txt_DigitToPersianWord.TabIndex = 0
        Me.txt_DigitToPersianWord.Text = resources.GetString("txt_DigitToPersianWord.Text")
        Me.txt_DigitToPersianWord.Value = resources.GetString("txt_DigitToPersianWord.Value")
        Me.txt_DigitToPersianWord.Visible = False
        '
        'Fix_ADD
        '
        Me.Fix_ADD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Fix_ADD.IS_NextFocus = True
        Me.Fix_ADD.IS_No_Clear = True
        Me.Fix_ADD.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text_Farsi
        Me.Fix_ADD.IS_Validate = False
        Me.Fix_ADD.Location = New System.Drawing.Point(12, 12)
        Me.Fix_ADD.Multiline = True
        Me.Fix_ADD.Name = "Fix_ADD"
        Me.Fix_ADD.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.Fix_ADD.Size = New System.Drawing.Size(485, 21)
        Me.Fix_ADD.TabIndex = 11
        Me.Fix_ADD.Text = resources.GetString("Fix_ADD.Text")
        Me.Fix_ADD.Value = resources.GetString("Fix_ADD.Value")
        Me.Fix_ADD.Visible = False
        '
        'txt_PR_VOIP_Name
        '
        Me.txt_PR_VOIP_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_VOIP_Name.IS_NextFocus = True
        Me.txt_PR_VOIP_Name.IS_No_Clear = True
        Me.txt_PR_VOIP_Name.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text_Farsi
        Me.txt_PR_VOIP_Name.IS_Validate = False
        Me.txt_PR_VOIP_Name.Location = New System.Drawing.Point(12, 66)
        Me.txt_PR_VOIP_Name.Multiline = True
        Me.txt_PR_VOIP_Name.Name = "txt_PR_VOIP_Name"
        Me.txt_PR_VOIP_Name.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_VOIP_Name.Size = New System.Drawing.Size(485, 21)
        Me.txt_PR_VOIP_Name.TabIndex = 12
        Me.txt_PR_VOIP_Name.Text = resources.GetString("txt_PR_VOIP_Name.Text")
        Me.txt_PR_VOIP_Name.Value = resources.GetString("txt_PR_VOIP_Name.Value")
        Me.txt_PR_VOIP_Name.Visible = False
        '
        'txt_V_Dashboard_F
        '
        Me.txt_V_Dashboard_F.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_V_Dashboard_F.IS_NextFocus = True
        Me.txt_V_Dashboard_F.IS_No_Clear = True
        Me.txt_V_Dashboard_F.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text_Farsi
        Me.txt_V_Dashboard_F.IS_Validate = False
        Me.txt_V_Dashboard_F.Location = New System.Drawing.Point(12, 93)
        Me.txt_V_Dashboard_F.Multiline = True
        Me.txt_V_Dashboard_F.Name = "txt_V_Dashboard_F"
        Me.txt_V_Dashboard_F.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_V_Dashboard_F.Size = New System.Drawing.Size(485, 21)
        Me.txt_V_Dashboard_F.TabIndex = 13
        Me.txt_V_Dashboard_F.Text = resources.GetString("txt_V_Dashboard_F.Text")
        Me.txt_V_Dashboard_F.Value = resources.GetString("txt_V_Dashboard_F.Value")
        Me.txt_V_Dashboard_F.Visible = False
        '
        'txt_Get_A_Price
        '
        Me.txt_Get_A_Price.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Get_A_Price.IS_NextFocus = True
        Me.txt_Get_A_Price.IS_No_Clear = True
        Me.txt_Get_A_Price.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text_Farsi
        Me.txt_Get_A_Price.IS_Validate = False
        Me.txt_Get_A_Price.Location = New System.Drawing.Point(12, 120)
        Me.txt_Get_A_Price.Multiline = True
        Me.txt_Get_A_Price.Name = "txt_Get_A_Price"
        Me.txt_Get_A_Price.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_A_Price.Size = New System.Drawing.Size(485, 21)
        Me.txt_Get_A_Price.TabIndex = 14
        Me.txt_Get_A_Price.Text = resources.GetString("txt_Get_A_Price.Text")
        Me.txt_Get_A_Price.Value = resources.GetString("txt_Get_A_Price.Value")
        Me.txt_Get_A_Price.Visible = False
        '
        'txt_PR_First_OLTP
        '
        Me.txt_PR_First_OLTP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_First_OLTP.IS_NextFocus = True
        Me.txt_PR_First_OLTP.IS_No_Clear = True
        Me.txt_PR_First_OLTP.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text_Farsi
        Me.txt_PR_First_OLTP.IS_Validate = False
        Me.txt_PR_First_OLTP.Location = New System.Drawing.Point(12, 147)
        Me.txt_PR_First_OLTP.Multiline = True
        Me.txt_PR_First_OLTP.Name = "txt_PR_First_OLTP"
        Me.txt_PR_First_OLTP.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_First_OLTP.Size = New System.Drawing.Size(485, 21)
        Me.txt_PR_First_OLTP.TabIndex = 15
        Me.txt_PR_First_OLTP.Text = resources.GetString("txt_PR_First_OLTP.Text")
        Me.txt_PR_First_OLTP.Value = resources.GetString("txt_PR_First_OLTP.Value")
        Me.txt_PR_First_OLTP.Visible = False
        '
        'frm_ST_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 520)
        Me.Controls.Add(Me.txt_PR_First_OLTP)
        Me.Controls.Add(Me.txt_Get_A_Price)
        Me.Controls.Add(Me.txt_V_Dashboard_F)
        Me.Controls.Add(Me.txt_PR_VOIP_Name)
        Me.Controls.Add(Me.Fix_ADD)
        Me.Controls.Add(Me.txt_DigitToPersianWord)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_ST_Load"
        Me.Text = "frmLoad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_DigitToPersianWord As RALVELIN.Tools.Textbox
    Friend WithEvents Fix_ADD As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_VOIP_Name As RALVELIN.Tools.Textbox
    Friend WithEvents txt_V_Dashboard_F As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Get_A_Price As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_First_OLTP As RALVELIN.Tools.Textbox
End Class
