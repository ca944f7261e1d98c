Partial Class MdiMainForm
    Inherits RALVELIN.Tools.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents مديريتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimTime As System.Windows.Forms.Timer
    Friend WithEvents CMS_Shortcut As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmM_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmM_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_ST_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents خروجToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بانكاطلاعاتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_S_B_BackDore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_S_B_Restore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_S_B_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TssTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TS_Time As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Mt_S_B_SQL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Z_SMS1 As RALVELIN.SMS.Z_SMS
    Friend WithEvents Z_Email1 As RALVELIN.Email.Z_Email
    Friend WithEvents سامانهپيامكToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سامانهپيامكToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Modem_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Setting_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_SendOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_SendList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_SendBGN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_Recive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Recive_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_Send_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_G_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_Send_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ایمیلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_Email_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_Email_User As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator

End Class
