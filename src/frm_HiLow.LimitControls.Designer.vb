Partial Class frm_HiLow
    Inherits System.Windows.Forms.Form


    Friend WithEvents cbo_GameSelected As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Hi_Vibe3_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe4_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe6_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe5_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe1_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe2_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe3_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe4_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe6_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe5_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe1_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe2_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents btn_SaveNewLimits As System.Windows.Forms.Button
    Friend WithEvents btn_CaptureHiLowLimits As System.Windows.Forms.Button
    Friend WithEvents btn_ClearHiLowLimits As System.Windows.Forms.Button
    Friend WithEvents txt_Hi_Vibe7_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe9_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Hi_Vibe8_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe7_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe9_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Low_Vibe8_GameLimits As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe3_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe4_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe6_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe5_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe1_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe2_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe7_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe8_Input As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vibe9_Input As System.Windows.Forms.TextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
