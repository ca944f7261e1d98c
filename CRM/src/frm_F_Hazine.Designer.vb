<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_F_Hazine
    Inherits RALVELIN.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo
        Me.Z_Dore1 = New CRM.Z_Dore
        Me.Label_Code = New System.Windows.Forms.Label
        Me.Code_F_Hazine = New RALVELIN.Tools.Textbox
        Me.Label_Date = New System.Windows.Forms.Label
        Me.Date_F_Hazine = New CRM.Z_Date
        Me.Label_SN = New System.Windows.Forms.Label
        Me.SN_F_Hazine = New RALVELIN.Tools.Textbox
        Me.Label_Tavasot = New System.Windows.Forms.Label
        Me.Tavasot = New RALVELIN.Tools.Textbox
        Me.Label_Noe = New System.Windows.Forms.Label
        Me.Noe_F_Hazine = New RALVELIN.Tools.ComboBox
        Me.Label_Price = New System.Windows.Forms.Label
        Me.Price_F_Hazine = New RALVELIN.Tools.Z_Price
        Me.Z_Code_F_Sandogh = New CRM.Z_SH
        Me.Code_SL_Sarfasl = New CRM.Z_Select
        Me.Label_CH_IS = New System.Windows.Forms.Label
        Me.CH_IS = New RALVELIN.Tools.ComboBox
        Me.Label_CH_Code = New System.Windows.Forms.Label
        Me.CH_Code = New RALVELIN.Tools.Textbox
        Me.Label_Sarresid = New System.Windows.Forms.Label
        Me.Date_CH_Sarresid = New CRM.Z_Date
        Me.Label_Matn = New System.Windows.Forms.Label
        Me.Matn_F_Hazine = New RALVELIN.Tools.Textbox
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        Me.Z_User_Combo1.Location = New System.Drawing.Point(12, 8)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(400, 30)
        Me.Z_Dore1.Location = New System.Drawing.Point(418, 8)
        Me.Z_Dore1.Name = "Z_Dore1"
        Me.Z_Dore1.Size = New System.Drawing.Size(190, 30)
        Me.Label_Code.Location = New System.Drawing.Point(520, 48)
        Me.Label_Code.Size = New System.Drawing.Size(88, 26)
        Me.Label_Code.Text = "شماره:"
        Me.Code_F_Hazine.Enabled = False
        Me.Code_F_Hazine.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_F_Hazine.Location = New System.Drawing.Point(420, 46)
        Me.Code_F_Hazine.Name = "Code_F_Hazine"
        Me.Code_F_Hazine.Size = New System.Drawing.Size(95, 26)
        Me.Label_Date.Location = New System.Drawing.Point(320, 48)
        Me.Label_Date.Size = New System.Drawing.Size(90, 26)
        Me.Label_Date.Text = "تاریخ:"
        Me.Date_F_Hazine.Location = New System.Drawing.Point(140, 46)
        Me.Date_F_Hazine.Name = "Date_F_Hazine"
        Me.Date_F_Hazine.Size = New System.Drawing.Size(175, 30)
        Me.Label_SN.Location = New System.Drawing.Point(520, 84)
        Me.Label_SN.Size = New System.Drawing.Size(88, 26)
        Me.Label_SN.Text = "شماره فاکتور:"
        Me.SN_F_Hazine.Location = New System.Drawing.Point(420, 84)
        Me.SN_F_Hazine.MaxLength = 12
        Me.SN_F_Hazine.Name = "SN_F_Hazine"
        Me.SN_F_Hazine.Size = New System.Drawing.Size(95, 26)
        Me.Label_Tavasot.Location = New System.Drawing.Point(320, 84)
        Me.Label_Tavasot.Size = New System.Drawing.Size(90, 26)
        Me.Label_Tavasot.Text = "توسط:"
        Me.Tavasot.Location = New System.Drawing.Point(12, 84)
        Me.Tavasot.MaxLength = 50
        Me.Tavasot.Name = "Tavasot"
        Me.Tavasot.Size = New System.Drawing.Size(303, 26)
        Me.Label_Noe.Location = New System.Drawing.Point(520, 120)
        Me.Label_Noe.Size = New System.Drawing.Size(88, 26)
        Me.Label_Noe.Text = "نوع سند:"
        Me.Noe_F_Hazine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Noe_F_Hazine.Items.AddRange(New Object() {"هزینه", "درآمد"})
        Me.Noe_F_Hazine.Location = New System.Drawing.Point(420, 118)
        Me.Noe_F_Hazine.Name = "Noe_F_Hazine"
        Me.Noe_F_Hazine.Size = New System.Drawing.Size(95, 28)
        Me.Label_Price.Location = New System.Drawing.Point(320, 120)
        Me.Label_Price.Size = New System.Drawing.Size(90, 26)
        Me.Label_Price.Text = "مبلغ:"
        Me.Price_F_Hazine.Location = New System.Drawing.Point(140, 118)
        Me.Price_F_Hazine.Name = "Price_F_Hazine"
        Me.Price_F_Hazine.Size = New System.Drawing.Size(175, 28)
        Me.Z_Code_F_Sandogh.Caption = "صندوق:"
        Me.Z_Code_F_Sandogh.Location = New System.Drawing.Point(12, 156)
        Me.Z_Code_F_Sandogh.Name = "Z_Code_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Code = "Code_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Name = "Name_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Table = "TM_F_Sandogh"
        Me.Z_Code_F_Sandogh.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.F_Sandogh
        Me.Z_Code_F_Sandogh.Size = New System.Drawing.Size(596, 32)
        Me.Code_SL_Sarfasl.Caption = "سرفصل:"
        Me.Code_SL_Sarfasl.Location = New System.Drawing.Point(12, 194)
        Me.Code_SL_Sarfasl.Name = "Code_SL_Sarfasl"
        Me.Code_SL_Sarfasl.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Is_Fildsarfasl
        Me.Code_SL_Sarfasl.Size = New System.Drawing.Size(596, 32)
        Me.Label_CH_IS.Location = New System.Drawing.Point(520, 236)
        Me.Label_CH_IS.Size = New System.Drawing.Size(88, 26)
        Me.Label_CH_IS.Text = "نحوه پرداخت:"
        Me.CH_IS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CH_IS.Items.AddRange(New Object() {"نقدی", "چک"})
        Me.CH_IS.Location = New System.Drawing.Point(420, 234)
        Me.CH_IS.Name = "CH_IS"
        Me.CH_IS.Size = New System.Drawing.Size(95, 28)
        Me.Label_CH_Code.Location = New System.Drawing.Point(330, 236)
        Me.Label_CH_Code.Size = New System.Drawing.Size(80, 26)
        Me.Label_CH_Code.Text = "شماره چک:"
        Me.CH_Code.Enabled = False
        Me.CH_Code.Location = New System.Drawing.Point(230, 236)
        Me.CH_Code.MaxLength = 10
        Me.CH_Code.Name = "CH_Code"
        Me.CH_Code.Size = New System.Drawing.Size(95, 26)
        Me.Label_Sarresid.Location = New System.Drawing.Point(160, 236)
        Me.Label_Sarresid.Size = New System.Drawing.Size(65, 26)
        Me.Label_Sarresid.Text = "سررسید:"
        Me.Date_CH_Sarresid.Enabled = False
        Me.Date_CH_Sarresid.Location = New System.Drawing.Point(12, 234)
        Me.Date_CH_Sarresid.Name = "Date_CH_Sarresid"
        Me.Date_CH_Sarresid.Size = New System.Drawing.Size(145, 30)
        Me.Label_Matn.Location = New System.Drawing.Point(520, 274)
        Me.Label_Matn.Size = New System.Drawing.Size(88, 26)
        Me.Label_Matn.Text = "شرح:"
        Me.Matn_F_Hazine.Location = New System.Drawing.Point(12, 274)
        Me.Matn_F_Hazine.MaxLength = 200
        Me.Matn_F_Hazine.Multiline = True
        Me.Matn_F_Hazine.Name = "Matn_F_Hazine"
        Me.Matn_F_Hazine.Size = New System.Drawing.Size(503, 70)
        Me.CmdSave.Location = New System.Drawing.Point(498, 356)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(110, 34)
        Me.CmdSave.Text = "ذخيره"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(382, 356)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(110, 34)
        Me.CmdExit.Text = "خروج"
        '
        'frm_F_Hazine
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(620, 402)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_User_Combo1, Me.Z_Dore1, Me.Label_Code, Me.Code_F_Hazine, Me.Label_Date,
            Me.Date_F_Hazine, Me.Label_SN, Me.SN_F_Hazine, Me.Label_Tavasot, Me.Tavasot, Me.Label_Noe, Me.Noe_F_Hazine, Me.Label_Price,
            Me.Price_F_Hazine, Me.Z_Code_F_Sandogh, Me.Code_SL_Sarfasl, Me.Label_CH_IS, Me.CH_IS, Me.Label_CH_Code, Me.CH_Code,
            Me.Label_Sarresid, Me.Date_CH_Sarresid, Me.Label_Matn, Me.Matn_F_Hazine, Me.CmdSave, Me.CmdExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_F_Hazine"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سند درآمد و هزینه"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Z_Dore1 As CRM.Z_Dore
    Friend WithEvents Label_Code As System.Windows.Forms.Label
    Friend WithEvents Code_F_Hazine As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Date As System.Windows.Forms.Label
    Friend WithEvents Date_F_Hazine As CRM.Z_Date
    Friend WithEvents Label_SN As System.Windows.Forms.Label
    Friend WithEvents SN_F_Hazine As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Tavasot As System.Windows.Forms.Label
    Friend WithEvents Tavasot As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Noe As System.Windows.Forms.Label
    Friend WithEvents Noe_F_Hazine As RALVELIN.Tools.ComboBox
    Friend WithEvents Label_Price As System.Windows.Forms.Label
    Friend WithEvents Price_F_Hazine As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Code_F_Sandogh As CRM.Z_SH
    Friend WithEvents Code_SL_Sarfasl As CRM.Z_Select
    Friend WithEvents Label_CH_IS As System.Windows.Forms.Label
    Friend WithEvents CH_IS As RALVELIN.Tools.ComboBox
    Friend WithEvents Label_CH_Code As System.Windows.Forms.Label
    Friend WithEvents CH_Code As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Sarresid As System.Windows.Forms.Label
    Friend WithEvents Date_CH_Sarresid As CRM.Z_Date
    Friend WithEvents Label_Matn As System.Windows.Forms.Label
    Friend WithEvents Matn_F_Hazine As RALVELIN.Tools.Textbox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
