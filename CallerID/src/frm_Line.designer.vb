<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Line
    Inherits RALVELIN.Tools.Form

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
        Me.txt_Revice = New RALVELIN.Tools.Textbox
        Me.Z_CHB_Auto = New RALVELIN.Tools.Checkbox
        Me.CallLine5 = New CallLine
        Me.CallLine6 = New CallLine
        Me.CallLine7 = New CallLine
        Me.CallLine8 = New CallLine
        Me.CallLine4 = New CallLine
        Me.CallLine3 = New CallLine
        Me.CallLine2 = New CallLine
        Me.CallLine1 = New CallLine
        Me.SuspendLayout()
        '
        'txt_Revice
        '
        Me.txt_Revice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Revice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Revice.IS_NextFocus = True
        Me.txt_Revice.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Matin
        Me.txt_Revice.IS_Validate = False
        Me.txt_Revice.Location = New System.Drawing.Point(7, 557)
        Me.txt_Revice.Multiline = True
        Me.txt_Revice.Name = "txt_Revice"
        Me.txt_Revice.ReadOnly = True
        Me.txt_Revice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Revice.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_Revice.Size = New System.Drawing.Size(329, 67)
        Me.txt_Revice.TabIndex = 4
        '
        'Z_CHB_Auto
        '
        Me.Z_CHB_Auto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_CHB_Auto.AutoSize = True
        Me.Z_CHB_Auto.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_CHB_Auto.IS_NextFocus = True
        Me.Z_CHB_Auto.Location = New System.Drawing.Point(247, 537)
        Me.Z_CHB_Auto.Name = "Z_CHB_Auto"
        Me.Z_CHB_Auto.Size = New System.Drawing.Size(89, 23)
        Me.Z_CHB_Auto.TabIndex = 13
        Me.Z_CHB_Auto.Text = "نمایش خودکار"
        Me.Z_CHB_Auto.UseVisualStyleBackColor = True
        '
        'CallLine5
        '
        Me.CallLine5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine5.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine5.Line_Number = "5550100"
        Me.CallLine5.Location = New System.Drawing.Point(7, 274)
        Me.CallLine5.Name = "CallLine5"
        Me.CallLine5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine5.Size = New System.Drawing.Size(329, 65)
        Me.CallLine5.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine5.TabIndex = 12
        '
        'CallLine6
        '
        Me.CallLine6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine6.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine6.Line_Number = "5550100"
        Me.CallLine6.Location = New System.Drawing.Point(7, 340)
        Me.CallLine6.Name = "CallLine6"
        Me.CallLine6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine6.Size = New System.Drawing.Size(329, 65)
        Me.CallLine6.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine6.TabIndex = 11
        '
        'CallLine7
        '
        Me.CallLine7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine7.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine7.Line_Number = "5550100"
        Me.CallLine7.Location = New System.Drawing.Point(7, 406)
        Me.CallLine7.Name = "CallLine7"
        Me.CallLine7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine7.Size = New System.Drawing.Size(329, 65)
        Me.CallLine7.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine7.TabIndex = 10
        '
        'CallLine8
        '
        Me.CallLine8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine8.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine8.Line_Number = "5550100"
        Me.CallLine8.Location = New System.Drawing.Point(7, 472)
        Me.CallLine8.Name = "CallLine8"
        Me.CallLine8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine8.Size = New System.Drawing.Size(329, 65)
        Me.CallLine8.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine8.TabIndex = 9
        '
        'CallLine4
        '
        Me.CallLine4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine4.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine4.Line_Number = "5550100"
        Me.CallLine4.Location = New System.Drawing.Point(7, 208)
        Me.CallLine4.Name = "CallLine4"
        Me.CallLine4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine4.Size = New System.Drawing.Size(329, 65)
        Me.CallLine4.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine4.TabIndex = 8
        '
        'CallLine3
        '
        Me.CallLine3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine3.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine3.Line_Number = "5550100"
        Me.CallLine3.Location = New System.Drawing.Point(7, 142)
        Me.CallLine3.Name = "CallLine3"
        Me.CallLine3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine3.Size = New System.Drawing.Size(329, 65)
        Me.CallLine3.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine3.TabIndex = 7
        '
        'CallLine2
        '
        Me.CallLine2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine2.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine2.Line_Number = "5550100"
        Me.CallLine2.Location = New System.Drawing.Point(7, 76)
        Me.CallLine2.Name = "CallLine2"
        Me.CallLine2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine2.Size = New System.Drawing.Size(329, 65)
        Me.CallLine2.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine2.TabIndex = 6
        '
        'CallLine1
        '
        Me.CallLine1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CallLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CallLine1.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine1.Line_Number = "5550100"
        Me.CallLine1.Location = New System.Drawing.Point(7, 10)
        Me.CallLine1.Name = "CallLine1"
        Me.CallLine1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CallLine1.Size = New System.Drawing.Size(329, 65)
        Me.CallLine1.Status = CallerEventArgs.Status_Line.Offhook
        Me.CallLine1.TabIndex = 5
        '
        'frm_Line
        '
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(344, 629)
        Me.Controls.Add(Me.CallLine5)
        Me.Controls.Add(Me.CallLine6)
        Me.Controls.Add(Me.CallLine7)
        Me.Controls.Add(Me.CallLine8)
        Me.Controls.Add(Me.CallLine4)
        Me.Controls.Add(Me.CallLine3)
        Me.Controls.Add(Me.CallLine2)
        Me.Controls.Add(Me.CallLine1)
        Me.Controls.Add(Me.txt_Revice)
        Me.Controls.Add(Me.Z_CHB_Auto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_Line"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents txt_Revice As RALVELIN.Tools.Textbox
    Friend WithEvents CallLine1 As CallLine
    Friend WithEvents CallLine2 As CallLine
    Friend WithEvents CallLine3 As CallLine
    Friend WithEvents CallLine4 As CallLine
    Friend WithEvents CallLine5 As CallLine
    Friend WithEvents CallLine6 As CallLine
    Friend WithEvents CallLine7 As CallLine
    Friend WithEvents CallLine8 As CallLine
    Friend WithEvents Z_CHB_Auto As RALVELIN.Tools.Checkbox

End Class
