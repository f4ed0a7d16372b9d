Partial Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbo_GameNameList As System.Windows.Forms.ComboBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tmr_PrintToForm As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HiLowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StopGo As System.Windows.Forms.Button
    Friend WithEvents tmr_LookForStartup_On As System.Windows.Forms.Timer
    Friend WithEvents btn_IpSettings As System.Windows.Forms.Button
    Friend WithEvents btn_SoundCardSettings As System.Windows.Forms.Button
    Friend WithEvents btn_VibeSettings As System.Windows.Forms.Button
    Friend WithEvents btn_HiLowSettings As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Editor As System.Windows.Forms.Label
    Friend WithEvents GameVibeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmr_LookForStartup_Off As System.Windows.Forms.Timer
    Friend WithEvents btn_Focus As System.Windows.Forms.Button
    Friend WithEvents pnl_ProfileSettings As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pnl_ProfileEditor As System.Windows.Forms.Panel
    Friend WithEvents txt_Profile_GameVibe9 As System.Windows.Forms.TextBox
    Friend WithEvents sb_Profile_GameVibe9 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Profile_GameVibe5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Profile_GameVibe6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Profile_GameVibe7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Profile_GameVibe8 As System.Windows.Forms.TextBox
    Friend WithEvents sb_Profile_GameVibe8 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Profile_GameVibe7 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Profile_GameVibe6 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Profile_GameVibe5 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Profile_GameVibe1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Profile_GameVibe2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Profile_GameVibe3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Profile_GameVibe4 As System.Windows.Forms.TextBox
    Friend WithEvents sb_Profile_GameVibe4 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Profile_GameVibe3 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Profile_GameVibe2 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Profile_GameVibe1 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Volume_GameVibe1 As System.Windows.Forms.HScrollBar

End Class
