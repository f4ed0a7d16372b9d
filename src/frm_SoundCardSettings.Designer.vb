<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SoundCardSettings
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SoundCardSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_MaxVolFront1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sb_MaxVolFront1 = New System.Windows.Forms.HScrollBar()
        Me.txt_MaxAllVol1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.sb_MaxAllVol1 = New System.Windows.Forms.HScrollBar()
        Me.txt_MinVol1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sb_MinVol1 = New System.Windows.Forms.HScrollBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_SoundCard1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_MaxVolFront2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_MaxAllVol2 = New System.Windows.Forms.TextBox()
        Me.sb_MaxVolFront2 = New System.Windows.Forms.HScrollBar()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_MinVol2 = New System.Windows.Forms.TextBox()
        Me.sb_MaxAllVol2 = New System.Windows.Forms.HScrollBar()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.sb_MinVol2 = New System.Windows.Forms.HScrollBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbo_SoundCard2 = New System.Windows.Forms.ComboBox()
        Me.btn_SaveSoundCardSettings = New System.Windows.Forms.Button()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.rad_SoundCard1 = New System.Windows.Forms.RadioButton()
        Me.rad_SoundCard2 = New System.Windows.Forms.RadioButton()
        Me.btn_SoundTester1 = New System.Windows.Forms.Button()
        Me.btn_SoundTester2 = New System.Windows.Forms.Button()
        Me.txt_WhatTone = New System.Windows.Forms.TextBox()
        Me.tmr_SoundCorners = New System.Windows.Forms.Timer(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btn_Copy1to2 = New System.Windows.Forms.Button()
        Me.btn_Copy2to1 = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txt_MaxVolFront1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.sb_MaxVolFront1)
        Me.GroupBox1.Controls.Add(Me.txt_MaxAllVol1)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.sb_MaxAllVol1)
        Me.GroupBox1.Controls.Add(Me.txt_MinVol1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.sb_MinVol1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbo_SoundCard1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Location = New System.Drawing.Point(21, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(361, 213)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sound Card Settings #1"
        '
        'txt_MaxVolFront1
        '
        Me.txt_MaxVolFront1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MaxVolFront1.Location = New System.Drawing.Point(290, 132)
        Me.txt_MaxVolFront1.Name = "txt_MaxVolFront1"
        Me.txt_MaxVolFront1.ReadOnly = True
        Me.txt_MaxVolFront1.Size = New System.Drawing.Size(49, 24)
        Me.txt_MaxVolFront1.TabIndex = 26
        Me.txt_MaxVolFront1.TabStop = False
        Me.txt_MaxVolFront1.Text = "100"
        Me.txt_MaxVolFront1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(134, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Max Volume Front"
        '
        'sb_MaxVolFront1
        '
        Me.sb_MaxVolFront1.LargeChange = 1
        Me.sb_MaxVolFront1.Location = New System.Drawing.Point(21, 133)
        Me.sb_MaxVolFront1.Name = "sb_MaxVolFront1"
        Me.sb_MaxVolFront1.Size = New System.Drawing.Size(266, 22)
        Me.sb_MaxVolFront1.TabIndex = 24
        Me.sb_MaxVolFront1.Value = 100
        '
        'txt_MaxAllVol1
        '
        Me.txt_MaxAllVol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MaxAllVol1.Location = New System.Drawing.Point(290, 173)
        Me.txt_MaxAllVol1.Name = "txt_MaxAllVol1"
        Me.txt_MaxAllVol1.ReadOnly = True
        Me.txt_MaxAllVol1.Size = New System.Drawing.Size(49, 24)
        Me.txt_MaxAllVol1.TabIndex = 23
        Me.txt_MaxAllVol1.TabStop = False
        Me.txt_MaxAllVol1.Text = "100"
        Me.txt_MaxAllVol1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(141, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Max Volume All"
        '
        'sb_MaxAllVol1
        '
        Me.sb_MaxAllVol1.LargeChange = 1
        Me.sb_MaxAllVol1.Location = New System.Drawing.Point(21, 174)
        Me.sb_MaxAllVol1.Name = "sb_MaxAllVol1"
        Me.sb_MaxAllVol1.Size = New System.Drawing.Size(266, 22)
        Me.sb_MaxAllVol1.TabIndex = 21
        Me.sb_MaxAllVol1.Value = 100
        '
        'txt_MinVol1
        '
        Me.txt_MinVol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MinVol1.Location = New System.Drawing.Point(290, 91)
        Me.txt_MinVol1.Name = "txt_MinVol1"
        Me.txt_MinVol1.ReadOnly = True
        Me.txt_MinVol1.Size = New System.Drawing.Size(49, 24)
        Me.txt_MinVol1.TabIndex = 17
        Me.txt_MinVol1.TabStop = False
        Me.txt_MinVol1.Text = "0"
        Me.txt_MinVol1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(137, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Minimum Volume"
        '
        'sb_MinVol1
        '
        Me.sb_MinVol1.LargeChange = 1
        Me.sb_MinVol1.Location = New System.Drawing.Point(21, 92)
        Me.sb_MinVol1.Name = "sb_MinVol1"
        Me.sb_MinVol1.Size = New System.Drawing.Size(266, 22)
        Me.sb_MinVol1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(149, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sound Card"
        '
        'cbo_SoundCard1
        '
        Me.cbo_SoundCard1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SoundCard1.FormattingEnabled = True
        Me.cbo_SoundCard1.Location = New System.Drawing.Point(21, 38)
        Me.cbo_SoundCard1.Name = "cbo_SoundCard1"
        Me.cbo_SoundCard1.Size = New System.Drawing.Size(318, 21)
        Me.cbo_SoundCard1.TabIndex = 1
        Me.cbo_SoundCard1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txt_MaxVolFront2)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txt_MaxAllVol2)
        Me.GroupBox2.Controls.Add(Me.sb_MaxVolFront2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txt_MinVol2)
        Me.GroupBox2.Controls.Add(Me.sb_MaxAllVol2)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.sb_MinVol2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cbo_SoundCard2)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Location = New System.Drawing.Point(419, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 213)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sound Card Settings #2"
        '
        'txt_MaxVolFront2
        '
        Me.txt_MaxVolFront2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MaxVolFront2.Location = New System.Drawing.Point(293, 132)
        Me.txt_MaxVolFront2.Name = "txt_MaxVolFront2"
        Me.txt_MaxVolFront2.ReadOnly = True
        Me.txt_MaxVolFront2.Size = New System.Drawing.Size(49, 24)
        Me.txt_MaxVolFront2.TabIndex = 29
        Me.txt_MaxVolFront2.TabStop = False
        Me.txt_MaxVolFront2.Text = "100"
        Me.txt_MaxVolFront2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(137, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Max Volume Front"
        '
        'txt_MaxAllVol2
        '
        Me.txt_MaxAllVol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MaxAllVol2.Location = New System.Drawing.Point(293, 173)
        Me.txt_MaxAllVol2.Name = "txt_MaxAllVol2"
        Me.txt_MaxAllVol2.ReadOnly = True
        Me.txt_MaxAllVol2.Size = New System.Drawing.Size(49, 24)
        Me.txt_MaxAllVol2.TabIndex = 26
        Me.txt_MaxAllVol2.TabStop = False
        Me.txt_MaxAllVol2.Text = "100"
        Me.txt_MaxAllVol2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_MaxVolFront2
        '
        Me.sb_MaxVolFront2.LargeChange = 1
        Me.sb_MaxVolFront2.Location = New System.Drawing.Point(24, 133)
        Me.sb_MaxVolFront2.Name = "sb_MaxVolFront2"
        Me.sb_MaxVolFront2.Size = New System.Drawing.Size(266, 22)
        Me.sb_MaxVolFront2.TabIndex = 27
        Me.sb_MaxVolFront2.Value = 100
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.Control
        Me.Label16.Location = New System.Drawing.Point(144, 160)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Max Volume All"
        '
        'txt_MinVol2
        '
        Me.txt_MinVol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MinVol2.Location = New System.Drawing.Point(293, 91)
        Me.txt_MinVol2.Name = "txt_MinVol2"
        Me.txt_MinVol2.ReadOnly = True
        Me.txt_MinVol2.Size = New System.Drawing.Size(49, 24)
        Me.txt_MinVol2.TabIndex = 22
        Me.txt_MinVol2.TabStop = False
        Me.txt_MinVol2.Text = "0"
        Me.txt_MinVol2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_MaxAllVol2
        '
        Me.sb_MaxAllVol2.LargeChange = 1
        Me.sb_MaxAllVol2.Location = New System.Drawing.Point(24, 174)
        Me.sb_MaxAllVol2.Name = "sb_MaxAllVol2"
        Me.sb_MaxAllVol2.Size = New System.Drawing.Size(266, 22)
        Me.sb_MaxAllVol2.TabIndex = 24
        Me.sb_MaxAllVol2.Value = 100
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(140, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Minimum Volume"
        '
        'sb_MinVol2
        '
        Me.sb_MinVol2.LargeChange = 1
        Me.sb_MinVol2.Location = New System.Drawing.Point(24, 92)
        Me.sb_MinVol2.Name = "sb_MinVol2"
        Me.sb_MinVol2.Size = New System.Drawing.Size(266, 22)
        Me.sb_MinVol2.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.Control
        Me.Label14.Location = New System.Drawing.Point(152, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Sound Card"
        '
        'cbo_SoundCard2
        '
        Me.cbo_SoundCard2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_SoundCard2.FormattingEnabled = True
        Me.cbo_SoundCard2.Location = New System.Drawing.Point(24, 38)
        Me.cbo_SoundCard2.Name = "cbo_SoundCard2"
        Me.cbo_SoundCard2.Size = New System.Drawing.Size(318, 21)
        Me.cbo_SoundCard2.TabIndex = 1
        Me.cbo_SoundCard2.TabStop = False
        '
        'btn_SaveSoundCardSettings
        '
        Me.btn_SaveSoundCardSettings.Enabled = False
        Me.btn_SaveSoundCardSettings.Location = New System.Drawing.Point(645, 267)
        Me.btn_SaveSoundCardSettings.Name = "btn_SaveSoundCardSettings"
        Me.btn_SaveSoundCardSettings.Size = New System.Drawing.Size(135, 62)
        Me.btn_SaveSoundCardSettings.TabIndex = 5
        Me.btn_SaveSoundCardSettings.TabStop = False
        Me.btn_SaveSoundCardSettings.Text = "Save"
        Me.btn_SaveSoundCardSettings.UseVisualStyleBackColor = True
        '
        'btn_Clear
        '
        Me.btn_Clear.Location = New System.Drawing.Point(566, 267)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(75, 62)
        Me.btn_Clear.TabIndex = 26
        Me.btn_Clear.TabStop = False
        Me.btn_Clear.Text = "Clear"
        Me.btn_Clear.UseVisualStyleBackColor = True
        '
        'rad_SoundCard1
        '
        Me.rad_SoundCard1.AutoSize = True
        Me.rad_SoundCard1.Checked = True
        Me.rad_SoundCard1.ForeColor = System.Drawing.SystemColors.Control
        Me.rad_SoundCard1.Location = New System.Drawing.Point(421, 21)
        Me.rad_SoundCard1.Name = "rad_SoundCard1"
        Me.rad_SoundCard1.Size = New System.Drawing.Size(97, 17)
        Me.rad_SoundCard1.TabIndex = 27
        Me.rad_SoundCard1.TabStop = True
        Me.rad_SoundCard1.Text = "Sound Card #1"
        Me.rad_SoundCard1.UseVisualStyleBackColor = True
        '
        'rad_SoundCard2
        '
        Me.rad_SoundCard2.AutoSize = True
        Me.rad_SoundCard2.ForeColor = System.Drawing.SystemColors.Control
        Me.rad_SoundCard2.Location = New System.Drawing.Point(421, 46)
        Me.rad_SoundCard2.Name = "rad_SoundCard2"
        Me.rad_SoundCard2.Size = New System.Drawing.Size(97, 17)
        Me.rad_SoundCard2.TabIndex = 28
        Me.rad_SoundCard2.Text = "Sound Card #2"
        Me.rad_SoundCard2.UseVisualStyleBackColor = True
        '
        'btn_SoundTester1
        '
        Me.btn_SoundTester1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_SoundTester1.Location = New System.Drawing.Point(21, 34)
        Me.btn_SoundTester1.Name = "btn_SoundTester1"
        Me.btn_SoundTester1.Size = New System.Drawing.Size(135, 28)
        Me.btn_SoundTester1.TabIndex = 29
        Me.btn_SoundTester1.TabStop = False
        Me.btn_SoundTester1.Text = "Turn On"
        Me.btn_SoundTester1.UseVisualStyleBackColor = True
        '
        'btn_SoundTester2
        '
        Me.btn_SoundTester2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_SoundTester2.Location = New System.Drawing.Point(169, 34)
        Me.btn_SoundTester2.Name = "btn_SoundTester2"
        Me.btn_SoundTester2.Size = New System.Drawing.Size(135, 28)
        Me.btn_SoundTester2.TabIndex = 30
        Me.btn_SoundTester2.TabStop = False
        Me.btn_SoundTester2.Text = "Turn On"
        Me.btn_SoundTester2.UseVisualStyleBackColor = True
        '
        'txt_WhatTone
        '
        Me.txt_WhatTone.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_WhatTone.Location = New System.Drawing.Point(329, 28)
        Me.txt_WhatTone.Name = "txt_WhatTone"
        Me.txt_WhatTone.ReadOnly = True
        Me.txt_WhatTone.Size = New System.Drawing.Size(71, 29)
        Me.txt_WhatTone.TabIndex = 24
        Me.txt_WhatTone.TabStop = False
        Me.txt_WhatTone.Text = "-"
        Me.txt_WhatTone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tmr_SoundCorners
        '
        Me.tmr_SoundCorners.Interval = 1000
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.Control
        Me.Label18.Location = New System.Drawing.Point(45, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Minimum Volume"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.Control
        Me.Label19.Location = New System.Drawing.Point(194, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Volume Balance"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.btn_SoundTester1)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txt_WhatTone)
        Me.GroupBox3.Controls.Add(Me.rad_SoundCard2)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.rad_SoundCard1)
        Me.GroupBox3.Controls.Add(Me.btn_SoundTester2)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Location = New System.Drawing.Point(21, 257)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(530, 78)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Audio Testers"
        '
        'btn_Copy1to2
        '
        Me.btn_Copy1to2.Location = New System.Drawing.Point(391, 93)
        Me.btn_Copy1to2.Name = "btn_Copy1to2"
        Me.btn_Copy1to2.Size = New System.Drawing.Size(19, 51)
        Me.btn_Copy1to2.TabIndex = 34
        Me.btn_Copy1to2.TabStop = False
        Me.btn_Copy1to2.Text = ">"
        Me.btn_Copy1to2.UseVisualStyleBackColor = True
        '
        'btn_Copy2to1
        '
        Me.btn_Copy2to1.Location = New System.Drawing.Point(391, 146)
        Me.btn_Copy2to1.Name = "btn_Copy2to1"
        Me.btn_Copy2to1.Size = New System.Drawing.Size(19, 51)
        Me.btn_Copy2to1.TabIndex = 35
        Me.btn_Copy2to1.TabStop = False
        Me.btn_Copy2to1.Text = "<"
        Me.btn_Copy2to1.UseVisualStyleBackColor = True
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
        Me.btn_Close.Location = New System.Drawing.Point(776, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(18, 18)
        Me.btn_Close.TabIndex = 338
        Me.btn_Close.TabStop = False
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(803, 5)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(47, 26)
        Me.btn_Focus.TabIndex = 0
        Me.btn_Focus.TabStop = False
        Me.btn_Focus.Text = "focus"
        Me.btn_Focus.UseVisualStyleBackColor = True
        '
        'frm_SoundCardSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 350)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Copy2to1)
        Me.Controls.Add(Me.btn_Copy1to2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_SaveSoundCardSettings)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SoundCardSettings"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sb_MinVol1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbo_SoundCard1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_MinVol1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_MinVol2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_SaveSoundCardSettings As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents sb_MinVol2 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbo_SoundCard2 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_MaxAllVol1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents sb_MaxAllVol1 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_MaxAllVol2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents sb_MaxAllVol2 As System.Windows.Forms.HScrollBar
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents rad_SoundCard1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_SoundCard2 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_SoundTester1 As System.Windows.Forms.Button
    Friend WithEvents btn_SoundTester2 As System.Windows.Forms.Button
    Friend WithEvents txt_WhatTone As System.Windows.Forms.TextBox
    Friend WithEvents tmr_SoundCorners As System.Windows.Forms.Timer
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_MaxVolFront1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sb_MaxVolFront1 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_MaxVolFront2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents sb_MaxVolFront2 As System.Windows.Forms.HScrollBar
    Friend WithEvents btn_Copy1to2 As System.Windows.Forms.Button
    Friend WithEvents btn_Copy2to1 As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Focus As System.Windows.Forms.Button
End Class
