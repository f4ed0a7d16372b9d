Partial Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    Friend WithEvents sb_Volume_GameVibe2 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Volume_GameVibe3 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Volume_GameVibe4 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Volume_GameVibe4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Volume_GameVibe3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Volume_GameVibe2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Volume_GameVibe1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GameVibe1 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameVibe2 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameVibe3 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameVibe4 As System.Windows.Forms.Label
    Friend WithEvents sb_Volume_GameVibe5 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Volume_GameVibe6 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Volume_GameVibe7 As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Volume_GameVibe8 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Volume_GameVibe8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Volume_GameVibe7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Volume_GameVibe6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Volume_GameVibe5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GameVibe5 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameVibe6 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameVibe7 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameVibe8 As System.Windows.Forms.Label
    Friend WithEvents sb_Volume_GameVibe9 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Volume_GameVibe9 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GameVibe9 As System.Windows.Forms.Label
    Friend WithEvents btn_GameVive1_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive2_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive3_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive4_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive5_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive6_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive7_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive8_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GameVive9_OnOff As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt_BumpDuration As System.Windows.Forms.TextBox
    Friend WithEvents sb_BumpDuration As System.Windows.Forms.HScrollBar
    Friend WithEvents pic_button_FB As System.Windows.Forms.PictureBox
    Friend WithEvents pic_button_LR As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Delete_ProfileEditor As System.Windows.Forms.Button
    Friend WithEvents btn_Rename_ProfileEditor As System.Windows.Forms.Button
    Friend WithEvents btn_Copy_ProfileEditor As System.Windows.Forms.Button
End Class
