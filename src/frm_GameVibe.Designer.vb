<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_GameVibe))
        Me.cbo_GameNameList = New System.Windows.Forms.ComboBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HiLowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameVibeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tmr_PrintToForm = New System.Windows.Forms.Timer(Me.components)
        Me.btn_StopGo = New System.Windows.Forms.Button()
        Me.tmr_LookForStartup_On = New System.Windows.Forms.Timer(Me.components)
        Me.btn_IpSettings = New System.Windows.Forms.Button()
        Me.btn_SoundCardSettings = New System.Windows.Forms.Button()
        Me.btn_VibeSettings = New System.Windows.Forms.Button()
        Me.btn_HiLowSettings = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pic_button_FB = New System.Windows.Forms.PictureBox()
        Me.pic_button_LR = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_BumpDuration = New System.Windows.Forms.TextBox()
        Me.sb_BumpDuration = New System.Windows.Forms.HScrollBar()
        Me.lbl_Editor = New System.Windows.Forms.Label()
        Me.tmr_LookForStartup_Off = New System.Windows.Forms.Timer(Me.components)
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.pnl_ProfileSettings = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_Delete_ProfileEditor = New System.Windows.Forms.Button()
        Me.cb_SelectedProfile_ProfileEditor = New System.Windows.Forms.ComboBox()
        Me.btn_Rename_ProfileEditor = New System.Windows.Forms.Button()
        Me.btn_Copy_ProfileEditor = New System.Windows.Forms.Button()
        Me.pnl_ProfileEditor = New System.Windows.Forms.Panel()
        Me.txt_Profile_GameVibe9 = New System.Windows.Forms.TextBox()
        Me.sb_Profile_GameVibe9 = New System.Windows.Forms.HScrollBar()
        Me.txt_Profile_GameVibe5 = New System.Windows.Forms.TextBox()
        Me.txt_Profile_GameVibe6 = New System.Windows.Forms.TextBox()
        Me.txt_Profile_GameVibe7 = New System.Windows.Forms.TextBox()
        Me.txt_Profile_GameVibe8 = New System.Windows.Forms.TextBox()
        Me.sb_Profile_GameVibe8 = New System.Windows.Forms.HScrollBar()
        Me.sb_Profile_GameVibe7 = New System.Windows.Forms.HScrollBar()
        Me.sb_Profile_GameVibe6 = New System.Windows.Forms.HScrollBar()
        Me.sb_Profile_GameVibe5 = New System.Windows.Forms.HScrollBar()
        Me.txt_Profile_GameVibe1 = New System.Windows.Forms.TextBox()
        Me.txt_Profile_GameVibe2 = New System.Windows.Forms.TextBox()
        Me.txt_Profile_GameVibe3 = New System.Windows.Forms.TextBox()
        Me.txt_Profile_GameVibe4 = New System.Windows.Forms.TextBox()
        Me.sb_Profile_GameVibe4 = New System.Windows.Forms.HScrollBar()
        Me.sb_Profile_GameVibe3 = New System.Windows.Forms.HScrollBar()
        Me.sb_Profile_GameVibe2 = New System.Windows.Forms.HScrollBar()
        Me.sb_Profile_GameVibe1 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe1 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe2 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe3 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe4 = New System.Windows.Forms.HScrollBar()
        Me.txt_Volume_GameVibe4 = New System.Windows.Forms.TextBox()
        Me.txt_Volume_GameVibe3 = New System.Windows.Forms.TextBox()
        Me.txt_Volume_GameVibe2 = New System.Windows.Forms.TextBox()
        Me.txt_Volume_GameVibe1 = New System.Windows.Forms.TextBox()
        Me.lbl_GameVibe1 = New System.Windows.Forms.Label()
        Me.lbl_GameVibe2 = New System.Windows.Forms.Label()
        Me.lbl_GameVibe3 = New System.Windows.Forms.Label()
        Me.lbl_GameVibe4 = New System.Windows.Forms.Label()
        Me.sb_Volume_GameVibe5 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe6 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe7 = New System.Windows.Forms.HScrollBar()
        Me.sb_Volume_GameVibe8 = New System.Windows.Forms.HScrollBar()
        Me.txt_Volume_GameVibe8 = New System.Windows.Forms.TextBox()
        Me.txt_Volume_GameVibe7 = New System.Windows.Forms.TextBox()
        Me.txt_Volume_GameVibe6 = New System.Windows.Forms.TextBox()
        Me.txt_Volume_GameVibe5 = New System.Windows.Forms.TextBox()
        Me.lbl_GameVibe5 = New System.Windows.Forms.Label()
        Me.lbl_GameVibe6 = New System.Windows.Forms.Label()
        Me.lbl_GameVibe7 = New System.Windows.Forms.Label()
        Me.lbl_GameVibe8 = New System.Windows.Forms.Label()
        Me.sb_Volume_GameVibe9 = New System.Windows.Forms.HScrollBar()
        Me.txt_Volume_GameVibe9 = New System.Windows.Forms.TextBox()
        Me.lbl_GameVibe9 = New System.Windows.Forms.Label()
        Me.btn_GameVive1_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive2_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive3_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive4_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive5_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive6_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive7_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive8_OnOff = New System.Windows.Forms.PictureBox()
        Me.btn_GameVive9_OnOff = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_ProfileEditor = New System.Windows.Forms.Button()
        Me.btn_SoundSettings = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.pic_button_FB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_button_LR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_ProfileSettings.SuspendLayout()
        Me.pnl_ProfileEditor.SuspendLayout()
        CType(Me.btn_GameVive1_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive2_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive3_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive4_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive5_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive6_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive7_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive8_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_GameVive9_OnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo_GameNameList
        '
        Me.cbo_GameNameList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_GameNameList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_GameNameList.FormattingEnabled = True
        Me.cbo_GameNameList.Items.AddRange(New Object() {"-"})
        Me.cbo_GameNameList.Location = New System.Drawing.Point(85, 53)
        Me.cbo_GameNameList.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cbo_GameNameList.Name = "cbo_GameNameList"
        Me.cbo_GameNameList.Size = New System.Drawing.Size(248, 23)
        Me.cbo_GameNameList.TabIndex = 0
        Me.cbo_GameNameList.TabStop = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "GameVibe"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HiLowToolStripMenuItem, Me.GameVibeToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(151, 76)
        '
        'HiLowToolStripMenuItem
        '
        Me.HiLowToolStripMenuItem.Name = "HiLowToolStripMenuItem"
        Me.HiLowToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.HiLowToolStripMenuItem.Text = "Tuning Center"
        '
        'GameVibeToolStripMenuItem
        '
        Me.GameVibeToolStripMenuItem.Name = "GameVibeToolStripMenuItem"
        Me.GameVibeToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.GameVibeToolStripMenuItem.Text = "Game Vibe"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(147, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(172, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Game Name"
        '
        'tmr_PrintToForm
        '
        Me.tmr_PrintToForm.Interval = 5
        '
        'btn_StopGo
        '
        Me.btn_StopGo.BackgroundImage = CType(resources.GetObject("btn_StopGo.BackgroundImage"), System.Drawing.Image)
        Me.btn_StopGo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_StopGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_StopGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_StopGo.Location = New System.Drawing.Point(8, 33)
        Me.btn_StopGo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_StopGo.Name = "btn_StopGo"
        Me.btn_StopGo.Size = New System.Drawing.Size(70, 45)
        Me.btn_StopGo.TabIndex = 24
        Me.btn_StopGo.TabStop = False
        Me.btn_StopGo.Tag = "On"
        Me.btn_StopGo.UseVisualStyleBackColor = True
        '
        'tmr_LookForStartup_On
        '
        Me.tmr_LookForStartup_On.Interval = 25
        '
        'btn_IpSettings
        '
        Me.btn_IpSettings.Location = New System.Drawing.Point(335, 52)
        Me.btn_IpSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_IpSettings.Name = "btn_IpSettings"
        Me.btn_IpSettings.Size = New System.Drawing.Size(86, 25)
        Me.btn_IpSettings.TabIndex = 1
        Me.btn_IpSettings.TabStop = False
        Me.btn_IpSettings.Text = "IP Setting"
        Me.btn_IpSettings.UseVisualStyleBackColor = True
        '
        'btn_SoundCardSettings
        '
        Me.btn_SoundCardSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SoundCardSettings.Location = New System.Drawing.Point(7, 524)
        Me.btn_SoundCardSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_SoundCardSettings.Name = "btn_SoundCardSettings"
        Me.btn_SoundCardSettings.Size = New System.Drawing.Size(137, 30)
        Me.btn_SoundCardSettings.TabIndex = 4
        Me.btn_SoundCardSettings.TabStop = False
        Me.btn_SoundCardSettings.Text = "Sound Card Setup"
        Me.btn_SoundCardSettings.UseVisualStyleBackColor = True
        '
        'btn_VibeSettings
        '
        Me.btn_VibeSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_VibeSettings.Location = New System.Drawing.Point(145, 524)
        Me.btn_VibeSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_VibeSettings.Name = "btn_VibeSettings"
        Me.btn_VibeSettings.Size = New System.Drawing.Size(139, 30)
        Me.btn_VibeSettings.TabIndex = 5
        Me.btn_VibeSettings.TabStop = False
        Me.btn_VibeSettings.Text = "Vibe Creator"
        Me.btn_VibeSettings.UseVisualStyleBackColor = True
        '
        'btn_HiLowSettings
        '
        Me.btn_HiLowSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_HiLowSettings.Location = New System.Drawing.Point(284, 524)
        Me.btn_HiLowSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_HiLowSettings.Name = "btn_HiLowSettings"
        Me.btn_HiLowSettings.Size = New System.Drawing.Size(137, 30)
        Me.btn_HiLowSettings.TabIndex = 6
        Me.btn_HiLowSettings.TabStop = False
        Me.btn_HiLowSettings.Text = "Tuning Center"
        Me.btn_HiLowSettings.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.BackgroundImage = CType(resources.GetObject("btn_Close.BackgroundImage"), System.Drawing.Image)
        Me.btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Close.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlText
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.ForeColor = System.Drawing.SystemColors.Control
        Me.btn_Close.Location = New System.Drawing.Point(400, 7)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(18, 17)
        Me.btn_Close.TabIndex = 338
        Me.btn_Close.TabStop = False
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.pic_button_FB)
        Me.Panel2.Controls.Add(Me.pic_button_LR)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txt_BumpDuration)
        Me.Panel2.Controls.Add(Me.sb_BumpDuration)
        Me.Panel2.Location = New System.Drawing.Point(12, 113)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(401, 90)
        Me.Panel2.TabIndex = 339
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(8, 1)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 348
        Me.Label4.Text = "Volume Options"
        '
        'pic_button_FB
        '
        Me.pic_button_FB.BackgroundImage = CType(resources.GetObject("pic_button_FB.BackgroundImage"), System.Drawing.Image)
        Me.pic_button_FB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_button_FB.Location = New System.Drawing.Point(173, 53)
        Me.pic_button_FB.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pic_button_FB.Name = "pic_button_FB"
        Me.pic_button_FB.Size = New System.Drawing.Size(18, 18)
        Me.pic_button_FB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic_button_FB.TabIndex = 72
        Me.pic_button_FB.TabStop = False
        Me.pic_button_FB.Tag = "On"
        '
        'pic_button_LR
        '
        Me.pic_button_LR.BackgroundImage = CType(resources.GetObject("pic_button_LR.BackgroundImage"), System.Drawing.Image)
        Me.pic_button_LR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_button_LR.Location = New System.Drawing.Point(79, 53)
        Me.pic_button_LR.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pic_button_LR.Name = "pic_button_LR"
        Me.pic_button_LR.Size = New System.Drawing.Size(18, 18)
        Me.pic_button_LR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic_button_LR.TabIndex = 71
        Me.pic_button_LR.TabStop = False
        Me.pic_button_LR.Tag = "On"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.SystemColors.Control
        Me.Label18.Location = New System.Drawing.Point(104, 55)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 13)
        Me.Label18.TabIndex = 77
        Me.Label18.Text = "Front / Back"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.SystemColors.Control
        Me.Label17.Location = New System.Drawing.Point(17, 55)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Left / Right"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.SystemColors.Control
        Me.Label16.Location = New System.Drawing.Point(26, 30)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(154, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "3D Collision Settings (Direction)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(224, 32)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Shift Bump Duration          ( ms )"
        '
        'txt_BumpDuration
        '
        Me.txt_BumpDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_BumpDuration.Location = New System.Drawing.Point(342, 49)
        Me.txt_BumpDuration.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_BumpDuration.Name = "txt_BumpDuration"
        Me.txt_BumpDuration.ReadOnly = True
        Me.txt_BumpDuration.Size = New System.Drawing.Size(45, 24)
        Me.txt_BumpDuration.TabIndex = 71
        Me.txt_BumpDuration.TabStop = False
        Me.txt_BumpDuration.Text = "100"
        Me.txt_BumpDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_BumpDuration
        '
        Me.sb_BumpDuration.LargeChange = 1
        Me.sb_BumpDuration.Location = New System.Drawing.Point(210, 50)
        Me.sb_BumpDuration.Maximum = 250
        Me.sb_BumpDuration.Minimum = 50
        Me.sb_BumpDuration.Name = "sb_BumpDuration"
        Me.sb_BumpDuration.Size = New System.Drawing.Size(128, 22)
        Me.sb_BumpDuration.TabIndex = 71
        Me.sb_BumpDuration.Value = 100
        '
        'lbl_Editor
        '
        Me.lbl_Editor.AutoSize = True
        Me.lbl_Editor.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Editor.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Editor.Location = New System.Drawing.Point(20, 205)
        Me.lbl_Editor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Editor.Name = "lbl_Editor"
        Me.lbl_Editor.Size = New System.Drawing.Size(66, 13)
        Me.lbl_Editor.TabIndex = 342
        Me.lbl_Editor.Text = "Profile Editor"
        '
        'tmr_LookForStartup_Off
        '
        Me.tmr_LookForStartup_Off.Interval = 250
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(445, 12)
        Me.btn_Focus.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(52, 26)
        Me.btn_Focus.TabIndex = 7
        Me.btn_Focus.TabStop = False
        Me.btn_Focus.Text = "focus"
        Me.btn_Focus.UseVisualStyleBackColor = True
        '
        'pnl_ProfileSettings
        '
        Me.pnl_ProfileSettings.BackColor = System.Drawing.Color.Transparent
        Me.pnl_ProfileSettings.Controls.Add(Me.Label3)
        Me.pnl_ProfileSettings.Controls.Add(Me.Label13)
        Me.pnl_ProfileSettings.Controls.Add(Me.btn_Delete_ProfileEditor)
        Me.pnl_ProfileSettings.Controls.Add(Me.cb_SelectedProfile_ProfileEditor)
        Me.pnl_ProfileSettings.Controls.Add(Me.btn_Rename_ProfileEditor)
        Me.pnl_ProfileSettings.Controls.Add(Me.btn_Copy_ProfileEditor)
        Me.pnl_ProfileSettings.Location = New System.Drawing.Point(8, 113)
        Me.pnl_ProfileSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pnl_ProfileSettings.Name = "pnl_ProfileSettings"
        Me.pnl_ProfileSettings.Size = New System.Drawing.Size(414, 90)
        Me.pnl_ProfileSettings.TabIndex = 340
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(12, 1)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 347
        Me.Label3.Text = "Profile Management"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(29, 27)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 13)
        Me.Label13.TabIndex = 344
        Me.Label13.Text = "Current Profile Selected:"
        '
        'btn_Delete_ProfileEditor
        '
        Me.btn_Delete_ProfileEditor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Delete_ProfileEditor.Location = New System.Drawing.Point(268, 52)
        Me.btn_Delete_ProfileEditor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Delete_ProfileEditor.Name = "btn_Delete_ProfileEditor"
        Me.btn_Delete_ProfileEditor.Size = New System.Drawing.Size(118, 26)
        Me.btn_Delete_ProfileEditor.TabIndex = 348
        Me.btn_Delete_ProfileEditor.TabStop = False
        Me.btn_Delete_ProfileEditor.Text = "Delete"
        Me.btn_Delete_ProfileEditor.UseVisualStyleBackColor = True
        '
        'cb_SelectedProfile_ProfileEditor
        '
        Me.cb_SelectedProfile_ProfileEditor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_SelectedProfile_ProfileEditor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_SelectedProfile_ProfileEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_SelectedProfile_ProfileEditor.FormattingEnabled = True
        Me.cb_SelectedProfile_ProfileEditor.Location = New System.Drawing.Point(164, 22)
        Me.cb_SelectedProfile_ProfileEditor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cb_SelectedProfile_ProfileEditor.Name = "cb_SelectedProfile_ProfileEditor"
        Me.cb_SelectedProfile_ProfileEditor.Size = New System.Drawing.Size(220, 23)
        Me.cb_SelectedProfile_ProfileEditor.TabIndex = 345
        Me.cb_SelectedProfile_ProfileEditor.TabStop = False
        '
        'btn_Rename_ProfileEditor
        '
        Me.btn_Rename_ProfileEditor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Rename_ProfileEditor.Location = New System.Drawing.Point(148, 52)
        Me.btn_Rename_ProfileEditor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Rename_ProfileEditor.Name = "btn_Rename_ProfileEditor"
        Me.btn_Rename_ProfileEditor.Size = New System.Drawing.Size(118, 26)
        Me.btn_Rename_ProfileEditor.TabIndex = 347
        Me.btn_Rename_ProfileEditor.TabStop = False
        Me.btn_Rename_ProfileEditor.Text = "Rename"
        Me.btn_Rename_ProfileEditor.UseVisualStyleBackColor = True
        '
        'btn_Copy_ProfileEditor
        '
        Me.btn_Copy_ProfileEditor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Copy_ProfileEditor.Location = New System.Drawing.Point(28, 52)
        Me.btn_Copy_ProfileEditor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Copy_ProfileEditor.Name = "btn_Copy_ProfileEditor"
        Me.btn_Copy_ProfileEditor.Size = New System.Drawing.Size(118, 26)
        Me.btn_Copy_ProfileEditor.TabIndex = 346
        Me.btn_Copy_ProfileEditor.TabStop = False
        Me.btn_Copy_ProfileEditor.Text = "Copy"
        Me.btn_Copy_ProfileEditor.UseVisualStyleBackColor = True
        '
        'pnl_ProfileEditor
        '
        Me.pnl_ProfileEditor.BackColor = System.Drawing.Color.Transparent
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe9)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe9)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe5)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe6)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe7)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe8)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe8)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe7)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe6)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe5)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe1)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe2)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe3)
        Me.pnl_ProfileEditor.Controls.Add(Me.txt_Profile_GameVibe4)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe4)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe3)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe2)
        Me.pnl_ProfileEditor.Controls.Add(Me.sb_Profile_GameVibe1)
        Me.pnl_ProfileEditor.Location = New System.Drawing.Point(137, 9)
        Me.pnl_ProfileEditor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pnl_ProfileEditor.Name = "pnl_ProfileEditor"
        Me.pnl_ProfileEditor.Size = New System.Drawing.Size(252, 280)
        Me.pnl_ProfileEditor.TabIndex = 33
        '
        'txt_Profile_GameVibe9
        '
        Me.txt_Profile_GameVibe9.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe9.Location = New System.Drawing.Point(203, 252)
        Me.txt_Profile_GameVibe9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe9.Name = "txt_Profile_GameVibe9"
        Me.txt_Profile_GameVibe9.ReadOnly = True
        Me.txt_Profile_GameVibe9.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe9.TabIndex = 60
        Me.txt_Profile_GameVibe9.TabStop = False
        Me.txt_Profile_GameVibe9.Text = "0"
        Me.txt_Profile_GameVibe9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_Profile_GameVibe9
        '
        Me.sb_Profile_GameVibe9.LargeChange = 1
        Me.sb_Profile_GameVibe9.Location = New System.Drawing.Point(2, 253)
        Me.sb_Profile_GameVibe9.Maximum = 50
        Me.sb_Profile_GameVibe9.Minimum = -50
        Me.sb_Profile_GameVibe9.Name = "sb_Profile_GameVibe9"
        Me.sb_Profile_GameVibe9.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe9.TabIndex = 59
        '
        'txt_Profile_GameVibe5
        '
        Me.txt_Profile_GameVibe5.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe5.Location = New System.Drawing.Point(203, 128)
        Me.txt_Profile_GameVibe5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe5.Name = "txt_Profile_GameVibe5"
        Me.txt_Profile_GameVibe5.ReadOnly = True
        Me.txt_Profile_GameVibe5.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe5.TabIndex = 54
        Me.txt_Profile_GameVibe5.TabStop = False
        Me.txt_Profile_GameVibe5.Text = "0"
        Me.txt_Profile_GameVibe5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Profile_GameVibe6
        '
        Me.txt_Profile_GameVibe6.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe6.Location = New System.Drawing.Point(203, 159)
        Me.txt_Profile_GameVibe6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe6.Name = "txt_Profile_GameVibe6"
        Me.txt_Profile_GameVibe6.ReadOnly = True
        Me.txt_Profile_GameVibe6.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe6.TabIndex = 53
        Me.txt_Profile_GameVibe6.TabStop = False
        Me.txt_Profile_GameVibe6.Text = "0"
        Me.txt_Profile_GameVibe6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Profile_GameVibe7
        '
        Me.txt_Profile_GameVibe7.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe7.Location = New System.Drawing.Point(203, 190)
        Me.txt_Profile_GameVibe7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe7.Name = "txt_Profile_GameVibe7"
        Me.txt_Profile_GameVibe7.ReadOnly = True
        Me.txt_Profile_GameVibe7.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe7.TabIndex = 52
        Me.txt_Profile_GameVibe7.TabStop = False
        Me.txt_Profile_GameVibe7.Text = "0"
        Me.txt_Profile_GameVibe7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Profile_GameVibe8
        '
        Me.txt_Profile_GameVibe8.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe8.Location = New System.Drawing.Point(203, 221)
        Me.txt_Profile_GameVibe8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe8.Name = "txt_Profile_GameVibe8"
        Me.txt_Profile_GameVibe8.ReadOnly = True
        Me.txt_Profile_GameVibe8.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe8.TabIndex = 51
        Me.txt_Profile_GameVibe8.TabStop = False
        Me.txt_Profile_GameVibe8.Text = "0"
        Me.txt_Profile_GameVibe8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_Profile_GameVibe8
        '
        Me.sb_Profile_GameVibe8.LargeChange = 1
        Me.sb_Profile_GameVibe8.Location = New System.Drawing.Point(2, 222)
        Me.sb_Profile_GameVibe8.Maximum = 50
        Me.sb_Profile_GameVibe8.Minimum = -50
        Me.sb_Profile_GameVibe8.Name = "sb_Profile_GameVibe8"
        Me.sb_Profile_GameVibe8.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe8.TabIndex = 50
        '
        'sb_Profile_GameVibe7
        '
        Me.sb_Profile_GameVibe7.LargeChange = 1
        Me.sb_Profile_GameVibe7.Location = New System.Drawing.Point(2, 191)
        Me.sb_Profile_GameVibe7.Maximum = 50
        Me.sb_Profile_GameVibe7.Minimum = -50
        Me.sb_Profile_GameVibe7.Name = "sb_Profile_GameVibe7"
        Me.sb_Profile_GameVibe7.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe7.TabIndex = 49
        '
        'sb_Profile_GameVibe6
        '
        Me.sb_Profile_GameVibe6.LargeChange = 1
        Me.sb_Profile_GameVibe6.Location = New System.Drawing.Point(2, 160)
        Me.sb_Profile_GameVibe6.Maximum = 50
        Me.sb_Profile_GameVibe6.Minimum = -50
        Me.sb_Profile_GameVibe6.Name = "sb_Profile_GameVibe6"
        Me.sb_Profile_GameVibe6.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe6.TabIndex = 48
        '
        'sb_Profile_GameVibe5
        '
        Me.sb_Profile_GameVibe5.LargeChange = 1
        Me.sb_Profile_GameVibe5.Location = New System.Drawing.Point(2, 129)
        Me.sb_Profile_GameVibe5.Maximum = 50
        Me.sb_Profile_GameVibe5.Minimum = -50
        Me.sb_Profile_GameVibe5.Name = "sb_Profile_GameVibe5"
        Me.sb_Profile_GameVibe5.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe5.TabIndex = 47
        '
        'txt_Profile_GameVibe1
        '
        Me.txt_Profile_GameVibe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe1.Location = New System.Drawing.Point(203, 4)
        Me.txt_Profile_GameVibe1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe1.Name = "txt_Profile_GameVibe1"
        Me.txt_Profile_GameVibe1.ReadOnly = True
        Me.txt_Profile_GameVibe1.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe1.TabIndex = 42
        Me.txt_Profile_GameVibe1.TabStop = False
        Me.txt_Profile_GameVibe1.Text = "0"
        Me.txt_Profile_GameVibe1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Profile_GameVibe2
        '
        Me.txt_Profile_GameVibe2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe2.Location = New System.Drawing.Point(203, 35)
        Me.txt_Profile_GameVibe2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe2.Name = "txt_Profile_GameVibe2"
        Me.txt_Profile_GameVibe2.ReadOnly = True
        Me.txt_Profile_GameVibe2.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe2.TabIndex = 41
        Me.txt_Profile_GameVibe2.TabStop = False
        Me.txt_Profile_GameVibe2.Text = "0"
        Me.txt_Profile_GameVibe2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Profile_GameVibe3
        '
        Me.txt_Profile_GameVibe3.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe3.Location = New System.Drawing.Point(203, 66)
        Me.txt_Profile_GameVibe3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe3.Name = "txt_Profile_GameVibe3"
        Me.txt_Profile_GameVibe3.ReadOnly = True
        Me.txt_Profile_GameVibe3.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe3.TabIndex = 40
        Me.txt_Profile_GameVibe3.TabStop = False
        Me.txt_Profile_GameVibe3.Text = "0"
        Me.txt_Profile_GameVibe3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Profile_GameVibe4
        '
        Me.txt_Profile_GameVibe4.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Profile_GameVibe4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Profile_GameVibe4.Location = New System.Drawing.Point(203, 97)
        Me.txt_Profile_GameVibe4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Profile_GameVibe4.Name = "txt_Profile_GameVibe4"
        Me.txt_Profile_GameVibe4.ReadOnly = True
        Me.txt_Profile_GameVibe4.Size = New System.Drawing.Size(45, 24)
        Me.txt_Profile_GameVibe4.TabIndex = 39
        Me.txt_Profile_GameVibe4.TabStop = False
        Me.txt_Profile_GameVibe4.Text = "0"
        Me.txt_Profile_GameVibe4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_Profile_GameVibe4
        '
        Me.sb_Profile_GameVibe4.LargeChange = 1
        Me.sb_Profile_GameVibe4.Location = New System.Drawing.Point(2, 98)
        Me.sb_Profile_GameVibe4.Maximum = 50
        Me.sb_Profile_GameVibe4.Minimum = -50
        Me.sb_Profile_GameVibe4.Name = "sb_Profile_GameVibe4"
        Me.sb_Profile_GameVibe4.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe4.TabIndex = 35
        '
        'sb_Profile_GameVibe3
        '
        Me.sb_Profile_GameVibe3.LargeChange = 1
        Me.sb_Profile_GameVibe3.Location = New System.Drawing.Point(2, 67)
        Me.sb_Profile_GameVibe3.Maximum = 50
        Me.sb_Profile_GameVibe3.Minimum = -50
        Me.sb_Profile_GameVibe3.Name = "sb_Profile_GameVibe3"
        Me.sb_Profile_GameVibe3.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe3.TabIndex = 34
        '
        'sb_Profile_GameVibe2
        '
        Me.sb_Profile_GameVibe2.LargeChange = 1
        Me.sb_Profile_GameVibe2.Location = New System.Drawing.Point(2, 36)
        Me.sb_Profile_GameVibe2.Maximum = 50
        Me.sb_Profile_GameVibe2.Minimum = -50
        Me.sb_Profile_GameVibe2.Name = "sb_Profile_GameVibe2"
        Me.sb_Profile_GameVibe2.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe2.TabIndex = 33
        '
        'sb_Profile_GameVibe1
        '
        Me.sb_Profile_GameVibe1.LargeChange = 1
        Me.sb_Profile_GameVibe1.Location = New System.Drawing.Point(2, 5)
        Me.sb_Profile_GameVibe1.Maximum = 50
        Me.sb_Profile_GameVibe1.Minimum = -50
        Me.sb_Profile_GameVibe1.Name = "sb_Profile_GameVibe1"
        Me.sb_Profile_GameVibe1.Size = New System.Drawing.Size(198, 22)
        Me.sb_Profile_GameVibe1.TabIndex = 32
        '
        'sb_Volume_GameVibe1
        '
        Me.sb_Volume_GameVibe1.LargeChange = 1
        Me.sb_Volume_GameVibe1.Location = New System.Drawing.Point(139, 14)
        Me.sb_Volume_GameVibe1.Name = "sb_Volume_GameVibe1"
        Me.sb_Volume_GameVibe1.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe1.TabIndex = 32
        Me.sb_Volume_GameVibe1.Value = 100
        '
        'sb_Volume_GameVibe2
        '
        Me.sb_Volume_GameVibe2.LargeChange = 1
        Me.sb_Volume_GameVibe2.Location = New System.Drawing.Point(139, 45)
        Me.sb_Volume_GameVibe2.Name = "sb_Volume_GameVibe2"
        Me.sb_Volume_GameVibe2.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe2.TabIndex = 33
        Me.sb_Volume_GameVibe2.Value = 100
        '
        'sb_Volume_GameVibe3
        '
        Me.sb_Volume_GameVibe3.LargeChange = 1
        Me.sb_Volume_GameVibe3.Location = New System.Drawing.Point(139, 76)
        Me.sb_Volume_GameVibe3.Name = "sb_Volume_GameVibe3"
        Me.sb_Volume_GameVibe3.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe3.TabIndex = 34
        Me.sb_Volume_GameVibe3.Value = 100
        '
        'sb_Volume_GameVibe4
        '
        Me.sb_Volume_GameVibe4.LargeChange = 1
        Me.sb_Volume_GameVibe4.Location = New System.Drawing.Point(139, 107)
        Me.sb_Volume_GameVibe4.Name = "sb_Volume_GameVibe4"
        Me.sb_Volume_GameVibe4.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe4.TabIndex = 35
        Me.sb_Volume_GameVibe4.Value = 100
        '
        'txt_Volume_GameVibe4
        '
        Me.txt_Volume_GameVibe4.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe4.Location = New System.Drawing.Point(340, 106)
        Me.txt_Volume_GameVibe4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe4.Name = "txt_Volume_GameVibe4"
        Me.txt_Volume_GameVibe4.ReadOnly = True
        Me.txt_Volume_GameVibe4.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe4.TabIndex = 39
        Me.txt_Volume_GameVibe4.TabStop = False
        Me.txt_Volume_GameVibe4.Text = "100"
        Me.txt_Volume_GameVibe4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Volume_GameVibe3
        '
        Me.txt_Volume_GameVibe3.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe3.Location = New System.Drawing.Point(340, 75)
        Me.txt_Volume_GameVibe3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe3.Name = "txt_Volume_GameVibe3"
        Me.txt_Volume_GameVibe3.ReadOnly = True
        Me.txt_Volume_GameVibe3.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe3.TabIndex = 40
        Me.txt_Volume_GameVibe3.TabStop = False
        Me.txt_Volume_GameVibe3.Text = "100"
        Me.txt_Volume_GameVibe3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Volume_GameVibe2
        '
        Me.txt_Volume_GameVibe2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe2.Location = New System.Drawing.Point(340, 44)
        Me.txt_Volume_GameVibe2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe2.Name = "txt_Volume_GameVibe2"
        Me.txt_Volume_GameVibe2.ReadOnly = True
        Me.txt_Volume_GameVibe2.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe2.TabIndex = 41
        Me.txt_Volume_GameVibe2.TabStop = False
        Me.txt_Volume_GameVibe2.Text = "100"
        Me.txt_Volume_GameVibe2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Volume_GameVibe1
        '
        Me.txt_Volume_GameVibe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe1.Location = New System.Drawing.Point(340, 13)
        Me.txt_Volume_GameVibe1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe1.Name = "txt_Volume_GameVibe1"
        Me.txt_Volume_GameVibe1.ReadOnly = True
        Me.txt_Volume_GameVibe1.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe1.TabIndex = 42
        Me.txt_Volume_GameVibe1.TabStop = False
        Me.txt_Volume_GameVibe1.Text = "100"
        Me.txt_Volume_GameVibe1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_GameVibe1
        '
        Me.lbl_GameVibe1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe1.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe1.Location = New System.Drawing.Point(13, 10)
        Me.lbl_GameVibe1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe1.Name = "lbl_GameVibe1"
        Me.lbl_GameVibe1.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe1.TabIndex = 43
        Me.lbl_GameVibe1.Text = "GameVibe1"
        Me.lbl_GameVibe1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_GameVibe2
        '
        Me.lbl_GameVibe2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe2.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe2.Location = New System.Drawing.Point(13, 41)
        Me.lbl_GameVibe2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe2.Name = "lbl_GameVibe2"
        Me.lbl_GameVibe2.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe2.TabIndex = 44
        Me.lbl_GameVibe2.Text = "GameVibe2"
        Me.lbl_GameVibe2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_GameVibe3
        '
        Me.lbl_GameVibe3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe3.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe3.Location = New System.Drawing.Point(13, 72)
        Me.lbl_GameVibe3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe3.Name = "lbl_GameVibe3"
        Me.lbl_GameVibe3.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe3.TabIndex = 45
        Me.lbl_GameVibe3.Text = "GameVibe3"
        Me.lbl_GameVibe3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_GameVibe4
        '
        Me.lbl_GameVibe4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe4.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe4.Location = New System.Drawing.Point(13, 103)
        Me.lbl_GameVibe4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe4.Name = "lbl_GameVibe4"
        Me.lbl_GameVibe4.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe4.TabIndex = 46
        Me.lbl_GameVibe4.Text = "GameVibe4"
        Me.lbl_GameVibe4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'sb_Volume_GameVibe5
        '
        Me.sb_Volume_GameVibe5.LargeChange = 1
        Me.sb_Volume_GameVibe5.Location = New System.Drawing.Point(139, 138)
        Me.sb_Volume_GameVibe5.Name = "sb_Volume_GameVibe5"
        Me.sb_Volume_GameVibe5.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe5.TabIndex = 47
        Me.sb_Volume_GameVibe5.Value = 100
        '
        'sb_Volume_GameVibe6
        '
        Me.sb_Volume_GameVibe6.LargeChange = 1
        Me.sb_Volume_GameVibe6.Location = New System.Drawing.Point(139, 169)
        Me.sb_Volume_GameVibe6.Name = "sb_Volume_GameVibe6"
        Me.sb_Volume_GameVibe6.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe6.TabIndex = 48
        Me.sb_Volume_GameVibe6.Value = 100
        '
        'sb_Volume_GameVibe7
        '
        Me.sb_Volume_GameVibe7.LargeChange = 1
        Me.sb_Volume_GameVibe7.Location = New System.Drawing.Point(139, 200)
        Me.sb_Volume_GameVibe7.Name = "sb_Volume_GameVibe7"
        Me.sb_Volume_GameVibe7.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe7.TabIndex = 49
        Me.sb_Volume_GameVibe7.Value = 100
        '
        'sb_Volume_GameVibe8
        '
        Me.sb_Volume_GameVibe8.LargeChange = 1
        Me.sb_Volume_GameVibe8.Location = New System.Drawing.Point(139, 231)
        Me.sb_Volume_GameVibe8.Name = "sb_Volume_GameVibe8"
        Me.sb_Volume_GameVibe8.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe8.TabIndex = 50
        Me.sb_Volume_GameVibe8.Value = 100
        '
        'txt_Volume_GameVibe8
        '
        Me.txt_Volume_GameVibe8.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe8.Location = New System.Drawing.Point(340, 230)
        Me.txt_Volume_GameVibe8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe8.Name = "txt_Volume_GameVibe8"
        Me.txt_Volume_GameVibe8.ReadOnly = True
        Me.txt_Volume_GameVibe8.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe8.TabIndex = 51
        Me.txt_Volume_GameVibe8.TabStop = False
        Me.txt_Volume_GameVibe8.Text = "100"
        Me.txt_Volume_GameVibe8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Volume_GameVibe7
        '
        Me.txt_Volume_GameVibe7.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe7.Location = New System.Drawing.Point(340, 199)
        Me.txt_Volume_GameVibe7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe7.Name = "txt_Volume_GameVibe7"
        Me.txt_Volume_GameVibe7.ReadOnly = True
        Me.txt_Volume_GameVibe7.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe7.TabIndex = 52
        Me.txt_Volume_GameVibe7.TabStop = False
        Me.txt_Volume_GameVibe7.Text = "100"
        Me.txt_Volume_GameVibe7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Volume_GameVibe6
        '
        Me.txt_Volume_GameVibe6.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe6.Location = New System.Drawing.Point(340, 168)
        Me.txt_Volume_GameVibe6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe6.Name = "txt_Volume_GameVibe6"
        Me.txt_Volume_GameVibe6.ReadOnly = True
        Me.txt_Volume_GameVibe6.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe6.TabIndex = 53
        Me.txt_Volume_GameVibe6.TabStop = False
        Me.txt_Volume_GameVibe6.Text = "100"
        Me.txt_Volume_GameVibe6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Volume_GameVibe5
        '
        Me.txt_Volume_GameVibe5.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe5.Location = New System.Drawing.Point(340, 137)
        Me.txt_Volume_GameVibe5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe5.Name = "txt_Volume_GameVibe5"
        Me.txt_Volume_GameVibe5.ReadOnly = True
        Me.txt_Volume_GameVibe5.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe5.TabIndex = 54
        Me.txt_Volume_GameVibe5.TabStop = False
        Me.txt_Volume_GameVibe5.Text = "100"
        Me.txt_Volume_GameVibe5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_GameVibe5
        '
        Me.lbl_GameVibe5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe5.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe5.Location = New System.Drawing.Point(13, 134)
        Me.lbl_GameVibe5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe5.Name = "lbl_GameVibe5"
        Me.lbl_GameVibe5.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe5.TabIndex = 55
        Me.lbl_GameVibe5.Text = "GameVibe5"
        Me.lbl_GameVibe5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_GameVibe6
        '
        Me.lbl_GameVibe6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe6.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe6.Location = New System.Drawing.Point(13, 165)
        Me.lbl_GameVibe6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe6.Name = "lbl_GameVibe6"
        Me.lbl_GameVibe6.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe6.TabIndex = 56
        Me.lbl_GameVibe6.Text = "GameVibe6"
        Me.lbl_GameVibe6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_GameVibe7
        '
        Me.lbl_GameVibe7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe7.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe7.Location = New System.Drawing.Point(13, 196)
        Me.lbl_GameVibe7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe7.Name = "lbl_GameVibe7"
        Me.lbl_GameVibe7.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe7.TabIndex = 57
        Me.lbl_GameVibe7.Text = "GameVibe7"
        Me.lbl_GameVibe7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_GameVibe8
        '
        Me.lbl_GameVibe8.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe8.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe8.Location = New System.Drawing.Point(13, 227)
        Me.lbl_GameVibe8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe8.Name = "lbl_GameVibe8"
        Me.lbl_GameVibe8.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe8.TabIndex = 58
        Me.lbl_GameVibe8.Text = "GameVibe8"
        Me.lbl_GameVibe8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'sb_Volume_GameVibe9
        '
        Me.sb_Volume_GameVibe9.LargeChange = 1
        Me.sb_Volume_GameVibe9.Location = New System.Drawing.Point(139, 262)
        Me.sb_Volume_GameVibe9.Name = "sb_Volume_GameVibe9"
        Me.sb_Volume_GameVibe9.Size = New System.Drawing.Size(198, 22)
        Me.sb_Volume_GameVibe9.TabIndex = 59
        Me.sb_Volume_GameVibe9.Value = 100
        '
        'txt_Volume_GameVibe9
        '
        Me.txt_Volume_GameVibe9.Cursor = System.Windows.Forms.Cursors.Default
        Me.txt_Volume_GameVibe9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Volume_GameVibe9.Location = New System.Drawing.Point(340, 261)
        Me.txt_Volume_GameVibe9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txt_Volume_GameVibe9.Name = "txt_Volume_GameVibe9"
        Me.txt_Volume_GameVibe9.ReadOnly = True
        Me.txt_Volume_GameVibe9.Size = New System.Drawing.Size(45, 24)
        Me.txt_Volume_GameVibe9.TabIndex = 60
        Me.txt_Volume_GameVibe9.TabStop = False
        Me.txt_Volume_GameVibe9.Text = "100"
        Me.txt_Volume_GameVibe9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_GameVibe9
        '
        Me.lbl_GameVibe9.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameVibe9.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameVibe9.Location = New System.Drawing.Point(13, 258)
        Me.lbl_GameVibe9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_GameVibe9.Name = "lbl_GameVibe9"
        Me.lbl_GameVibe9.Size = New System.Drawing.Size(90, 22)
        Me.lbl_GameVibe9.TabIndex = 61
        Me.lbl_GameVibe9.Text = "GameVibe9"
        Me.lbl_GameVibe9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btn_GameVive1_OnOff
        '
        Me.btn_GameVive1_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive1_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive1_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive1_OnOff.Location = New System.Drawing.Point(111, 12)
        Me.btn_GameVive1_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive1_OnOff.Name = "btn_GameVive1_OnOff"
        Me.btn_GameVive1_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive1_OnOff.TabIndex = 62
        Me.btn_GameVive1_OnOff.TabStop = False
        Me.btn_GameVive1_OnOff.Tag = "On"
        '
        'btn_GameVive2_OnOff
        '
        Me.btn_GameVive2_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive2_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive2_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive2_OnOff.Location = New System.Drawing.Point(111, 43)
        Me.btn_GameVive2_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive2_OnOff.Name = "btn_GameVive2_OnOff"
        Me.btn_GameVive2_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive2_OnOff.TabIndex = 63
        Me.btn_GameVive2_OnOff.TabStop = False
        Me.btn_GameVive2_OnOff.Tag = "On"
        '
        'btn_GameVive3_OnOff
        '
        Me.btn_GameVive3_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive3_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive3_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive3_OnOff.Location = New System.Drawing.Point(111, 74)
        Me.btn_GameVive3_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive3_OnOff.Name = "btn_GameVive3_OnOff"
        Me.btn_GameVive3_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive3_OnOff.TabIndex = 64
        Me.btn_GameVive3_OnOff.TabStop = False
        Me.btn_GameVive3_OnOff.Tag = "On"
        '
        'btn_GameVive4_OnOff
        '
        Me.btn_GameVive4_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive4_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive4_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive4_OnOff.Location = New System.Drawing.Point(111, 105)
        Me.btn_GameVive4_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive4_OnOff.Name = "btn_GameVive4_OnOff"
        Me.btn_GameVive4_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive4_OnOff.TabIndex = 65
        Me.btn_GameVive4_OnOff.TabStop = False
        Me.btn_GameVive4_OnOff.Tag = "On"
        '
        'btn_GameVive5_OnOff
        '
        Me.btn_GameVive5_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive5_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive5_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive5_OnOff.Location = New System.Drawing.Point(111, 136)
        Me.btn_GameVive5_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive5_OnOff.Name = "btn_GameVive5_OnOff"
        Me.btn_GameVive5_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive5_OnOff.TabIndex = 66
        Me.btn_GameVive5_OnOff.TabStop = False
        Me.btn_GameVive5_OnOff.Tag = "On"
        '
        'btn_GameVive6_OnOff
        '
        Me.btn_GameVive6_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive6_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive6_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive6_OnOff.Location = New System.Drawing.Point(111, 167)
        Me.btn_GameVive6_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive6_OnOff.Name = "btn_GameVive6_OnOff"
        Me.btn_GameVive6_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive6_OnOff.TabIndex = 67
        Me.btn_GameVive6_OnOff.TabStop = False
        Me.btn_GameVive6_OnOff.Tag = "On"
        '
        'btn_GameVive7_OnOff
        '
        Me.btn_GameVive7_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive7_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive7_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive7_OnOff.Location = New System.Drawing.Point(111, 198)
        Me.btn_GameVive7_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive7_OnOff.Name = "btn_GameVive7_OnOff"
        Me.btn_GameVive7_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive7_OnOff.TabIndex = 68
        Me.btn_GameVive7_OnOff.TabStop = False
        Me.btn_GameVive7_OnOff.Tag = "On"
        '
        'btn_GameVive8_OnOff
        '
        Me.btn_GameVive8_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive8_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive8_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive8_OnOff.Location = New System.Drawing.Point(111, 229)
        Me.btn_GameVive8_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive8_OnOff.Name = "btn_GameVive8_OnOff"
        Me.btn_GameVive8_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive8_OnOff.TabIndex = 69
        Me.btn_GameVive8_OnOff.TabStop = False
        Me.btn_GameVive8_OnOff.Tag = "On"
        '
        'btn_GameVive9_OnOff
        '
        Me.btn_GameVive9_OnOff.BackgroundImage = CType(resources.GetObject("btn_GameVive9_OnOff.BackgroundImage"), System.Drawing.Image)
        Me.btn_GameVive9_OnOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_GameVive9_OnOff.Location = New System.Drawing.Point(111, 260)
        Me.btn_GameVive9_OnOff.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_GameVive9_OnOff.Name = "btn_GameVive9_OnOff"
        Me.btn_GameVive9_OnOff.Size = New System.Drawing.Size(24, 24)
        Me.btn_GameVive9_OnOff.TabIndex = 70
        Me.btn_GameVive9_OnOff.TabStop = False
        Me.btn_GameVive9_OnOff.Tag = "On"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.pnl_ProfileEditor)
        Me.Panel1.Controls.Add(Me.btn_GameVive9_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive8_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive7_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive6_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive5_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive4_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive3_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive2_OnOff)
        Me.Panel1.Controls.Add(Me.btn_GameVive1_OnOff)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe9)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe9)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe9)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe8)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe7)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe6)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe5)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe5)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe6)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe7)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe8)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe8)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe7)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe6)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe5)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe4)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe3)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe2)
        Me.Panel1.Controls.Add(Me.lbl_GameVibe1)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe1)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe2)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe3)
        Me.Panel1.Controls.Add(Me.txt_Volume_GameVibe4)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe4)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe3)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe2)
        Me.Panel1.Controls.Add(Me.sb_Volume_GameVibe1)
        Me.Panel1.Location = New System.Drawing.Point(12, 212)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(401, 296)
        Me.Panel1.TabIndex = 32
        '
        'btn_ProfileEditor
        '
        Me.btn_ProfileEditor.FlatAppearance.BorderSize = 0
        Me.btn_ProfileEditor.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_ProfileEditor.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlLight
        Me.btn_ProfileEditor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ProfileEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ProfileEditor.Location = New System.Drawing.Point(8, 82)
        Me.btn_ProfileEditor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_ProfileEditor.Name = "btn_ProfileEditor"
        Me.btn_ProfileEditor.Size = New System.Drawing.Size(205, 24)
        Me.btn_ProfileEditor.TabIndex = 2
        Me.btn_ProfileEditor.TabStop = False
        Me.btn_ProfileEditor.Text = "Profile Editor"
        Me.btn_ProfileEditor.UseVisualStyleBackColor = True
        '
        'btn_SoundSettings
        '
        Me.btn_SoundSettings.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btn_SoundSettings.FlatAppearance.BorderSize = 0
        Me.btn_SoundSettings.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlDark
        Me.btn_SoundSettings.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlDark
        Me.btn_SoundSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SoundSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SoundSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_SoundSettings.Location = New System.Drawing.Point(215, 82)
        Me.btn_SoundSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_SoundSettings.Name = "btn_SoundSettings"
        Me.btn_SoundSettings.Size = New System.Drawing.Size(205, 24)
        Me.btn_SoundSettings.TabIndex = 3
        Me.btn_SoundSettings.TabStop = False
        Me.btn_SoundSettings.Text = "Volume Settings"
        Me.btn_SoundSettings.UseVisualStyleBackColor = False
        '
        'frm_GameVibe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(428, 560)
        Me.Controls.Add(Me.pnl_ProfileSettings)
        Me.Controls.Add(Me.btn_ProfileEditor)
        Me.Controls.Add(Me.btn_SoundSettings)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.lbl_Editor)
        Me.Controls.Add(Me.btn_IpSettings)
        Me.Controls.Add(Me.btn_StopGo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbo_GameNameList)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_HiLowSettings)
        Me.Controls.Add(Me.btn_VibeSettings)
        Me.Controls.Add(Me.btn_SoundCardSettings)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(428, 560)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(428, 560)
        Me.Name = "frm_GameVibe"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.pic_button_FB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_button_LR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_ProfileSettings.ResumeLayout(False)
        Me.pnl_ProfileSettings.PerformLayout()
        Me.pnl_ProfileEditor.ResumeLayout(False)
        Me.pnl_ProfileEditor.PerformLayout()
        CType(Me.btn_GameVive1_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive2_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive3_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive4_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive5_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive6_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive7_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive8_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_GameVive9_OnOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
