Partial Class frm_HiLow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_HiLow))
        Me.cbo_GameSelected = New System.Windows.Forms.ComboBox()
        Me.txt_Hi_Vibe3_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe4_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe6_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe5_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe1_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe2_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe3_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe4_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe6_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe5_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe1_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe2_GameLimits = New System.Windows.Forms.TextBox()
        Me.btn_SaveNewLimits = New System.Windows.Forms.Button()
        Me.btn_CaptureHiLowLimits = New System.Windows.Forms.Button()
        Me.btn_ClearHiLowLimits = New System.Windows.Forms.Button()
        Me.txt_Hi_Vibe7_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe9_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Hi_Vibe8_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe7_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe9_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Low_Vibe8_GameLimits = New System.Windows.Forms.TextBox()
        Me.txt_Vibe3_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe4_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe6_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe5_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe1_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe2_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe7_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe8_Input = New System.Windows.Forms.TextBox()
        Me.txt_Vibe9_Input = New System.Windows.Forms.TextBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.lbl_Vibe1_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe2_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe9_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe3_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe4_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe5_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe6_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe7_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe8_Input = New System.Windows.Forms.Label()
        Me.lbl_Vibe8_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe7_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe6_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe5_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe4_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe3_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe9_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe2_GameLimits = New System.Windows.Forms.Label()
        Me.lbl_Vibe1_GameLimits = New System.Windows.Forms.Label()
        Me.btn_GameVibe9_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe8_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe7_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe6_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe5_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe4_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe3_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe2_Capture = New System.Windows.Forms.Button()
        Me.btn_GameVibe1_Capture = New System.Windows.Forms.Button()
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cbo_GameSelected
        '
        Me.cbo_GameSelected.AutoCompleteCustomSource.AddRange(New String() {"-", "Live for Speed", "Grid", "Grid 2", "Dirt", "Dirt 2", "Dirt 3", "Dirt ShowDown", "F1 2010", "F1 2011", "F1 2012"})
        Me.cbo_GameSelected.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_GameSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_GameSelected.FormattingEnabled = True
        Me.cbo_GameSelected.Items.AddRange(New Object() {"-"})
        Me.cbo_GameSelected.Location = New System.Drawing.Point(132, 233)
        Me.cbo_GameSelected.Name = "cbo_GameSelected"
        Me.cbo_GameSelected.Size = New System.Drawing.Size(207, 24)
        Me.cbo_GameSelected.TabIndex = 80
        Me.cbo_GameSelected.TabStop = False
        '
        'txt_Hi_Vibe3_GameLimits
        '
        Me.txt_Hi_Vibe3_GameLimits.Enabled = False
        Me.txt_Hi_Vibe3_GameLimits.Location = New System.Drawing.Point(213, 167)
        Me.txt_Hi_Vibe3_GameLimits.Name = "txt_Hi_Vibe3_GameLimits"
        Me.txt_Hi_Vibe3_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe3_GameLimits.TabIndex = 7
        '
        'txt_Hi_Vibe4_GameLimits
        '
        Me.txt_Hi_Vibe4_GameLimits.Enabled = False
        Me.txt_Hi_Vibe4_GameLimits.Location = New System.Drawing.Point(294, 167)
        Me.txt_Hi_Vibe4_GameLimits.Name = "txt_Hi_Vibe4_GameLimits"
        Me.txt_Hi_Vibe4_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe4_GameLimits.TabIndex = 9
        '
        'txt_Hi_Vibe6_GameLimits
        '
        Me.txt_Hi_Vibe6_GameLimits.Enabled = False
        Me.txt_Hi_Vibe6_GameLimits.Location = New System.Drawing.Point(456, 167)
        Me.txt_Hi_Vibe6_GameLimits.Name = "txt_Hi_Vibe6_GameLimits"
        Me.txt_Hi_Vibe6_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe6_GameLimits.TabIndex = 13
        '
        'txt_Hi_Vibe5_GameLimits
        '
        Me.txt_Hi_Vibe5_GameLimits.Enabled = False
        Me.txt_Hi_Vibe5_GameLimits.Location = New System.Drawing.Point(375, 167)
        Me.txt_Hi_Vibe5_GameLimits.Name = "txt_Hi_Vibe5_GameLimits"
        Me.txt_Hi_Vibe5_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe5_GameLimits.TabIndex = 11
        '
        'txt_Hi_Vibe1_GameLimits
        '
        Me.txt_Hi_Vibe1_GameLimits.Enabled = False
        Me.txt_Hi_Vibe1_GameLimits.Location = New System.Drawing.Point(51, 167)
        Me.txt_Hi_Vibe1_GameLimits.Name = "txt_Hi_Vibe1_GameLimits"
        Me.txt_Hi_Vibe1_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe1_GameLimits.TabIndex = 3
        '
        'txt_Hi_Vibe2_GameLimits
        '
        Me.txt_Hi_Vibe2_GameLimits.Enabled = False
        Me.txt_Hi_Vibe2_GameLimits.Location = New System.Drawing.Point(132, 167)
        Me.txt_Hi_Vibe2_GameLimits.Name = "txt_Hi_Vibe2_GameLimits"
        Me.txt_Hi_Vibe2_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe2_GameLimits.TabIndex = 5
        '
        'txt_Low_Vibe3_GameLimits
        '
        Me.txt_Low_Vibe3_GameLimits.Enabled = False
        Me.txt_Low_Vibe3_GameLimits.Location = New System.Drawing.Point(213, 191)
        Me.txt_Low_Vibe3_GameLimits.Name = "txt_Low_Vibe3_GameLimits"
        Me.txt_Low_Vibe3_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe3_GameLimits.TabIndex = 8
        '
        'txt_Low_Vibe4_GameLimits
        '
        Me.txt_Low_Vibe4_GameLimits.Enabled = False
        Me.txt_Low_Vibe4_GameLimits.Location = New System.Drawing.Point(294, 191)
        Me.txt_Low_Vibe4_GameLimits.Name = "txt_Low_Vibe4_GameLimits"
        Me.txt_Low_Vibe4_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe4_GameLimits.TabIndex = 10
        '
        'txt_Low_Vibe6_GameLimits
        '
        Me.txt_Low_Vibe6_GameLimits.Enabled = False
        Me.txt_Low_Vibe6_GameLimits.Location = New System.Drawing.Point(456, 191)
        Me.txt_Low_Vibe6_GameLimits.Name = "txt_Low_Vibe6_GameLimits"
        Me.txt_Low_Vibe6_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe6_GameLimits.TabIndex = 14
        '
        'txt_Low_Vibe5_GameLimits
        '
        Me.txt_Low_Vibe5_GameLimits.Enabled = False
        Me.txt_Low_Vibe5_GameLimits.Location = New System.Drawing.Point(375, 191)
        Me.txt_Low_Vibe5_GameLimits.Name = "txt_Low_Vibe5_GameLimits"
        Me.txt_Low_Vibe5_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe5_GameLimits.TabIndex = 12
        '
        'txt_Low_Vibe1_GameLimits
        '
        Me.txt_Low_Vibe1_GameLimits.Enabled = False
        Me.txt_Low_Vibe1_GameLimits.Location = New System.Drawing.Point(51, 191)
        Me.txt_Low_Vibe1_GameLimits.Name = "txt_Low_Vibe1_GameLimits"
        Me.txt_Low_Vibe1_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe1_GameLimits.TabIndex = 4
        '
        'txt_Low_Vibe2_GameLimits
        '
        Me.txt_Low_Vibe2_GameLimits.Enabled = False
        Me.txt_Low_Vibe2_GameLimits.Location = New System.Drawing.Point(132, 191)
        Me.txt_Low_Vibe2_GameLimits.Name = "txt_Low_Vibe2_GameLimits"
        Me.txt_Low_Vibe2_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe2_GameLimits.TabIndex = 6
        '
        'btn_SaveNewLimits
        '
        Me.btn_SaveNewLimits.Enabled = False
        Me.btn_SaveNewLimits.Location = New System.Drawing.Point(618, 230)
        Me.btn_SaveNewLimits.Name = "btn_SaveNewLimits"
        Me.btn_SaveNewLimits.Size = New System.Drawing.Size(158, 31)
        Me.btn_SaveNewLimits.TabIndex = 0
        Me.btn_SaveNewLimits.TabStop = False
        Me.btn_SaveNewLimits.Text = "Save New Settings"
        Me.btn_SaveNewLimits.UseVisualStyleBackColor = True
        '
        'btn_CaptureHiLowLimits
        '
        Me.btn_CaptureHiLowLimits.Location = New System.Drawing.Point(375, 230)
        Me.btn_CaptureHiLowLimits.Name = "btn_CaptureHiLowLimits"
        Me.btn_CaptureHiLowLimits.Size = New System.Drawing.Size(159, 31)
        Me.btn_CaptureHiLowLimits.TabIndex = 1
        Me.btn_CaptureHiLowLimits.TabStop = False
        Me.btn_CaptureHiLowLimits.Text = "Capture Hi Low"
        Me.btn_CaptureHiLowLimits.UseVisualStyleBackColor = True
        '
        'btn_ClearHiLowLimits
        '
        Me.btn_ClearHiLowLimits.Location = New System.Drawing.Point(537, 230)
        Me.btn_ClearHiLowLimits.Name = "btn_ClearHiLowLimits"
        Me.btn_ClearHiLowLimits.Size = New System.Drawing.Size(78, 31)
        Me.btn_ClearHiLowLimits.TabIndex = 2
        Me.btn_ClearHiLowLimits.TabStop = False
        Me.btn_ClearHiLowLimits.Text = "Reset"
        Me.btn_ClearHiLowLimits.UseVisualStyleBackColor = True
        '
        'txt_Hi_Vibe7_GameLimits
        '
        Me.txt_Hi_Vibe7_GameLimits.Enabled = False
        Me.txt_Hi_Vibe7_GameLimits.Location = New System.Drawing.Point(537, 167)
        Me.txt_Hi_Vibe7_GameLimits.Name = "txt_Hi_Vibe7_GameLimits"
        Me.txt_Hi_Vibe7_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe7_GameLimits.TabIndex = 45
        '
        'txt_Hi_Vibe9_GameLimits
        '
        Me.txt_Hi_Vibe9_GameLimits.Enabled = False
        Me.txt_Hi_Vibe9_GameLimits.Location = New System.Drawing.Point(699, 167)
        Me.txt_Hi_Vibe9_GameLimits.Name = "txt_Hi_Vibe9_GameLimits"
        Me.txt_Hi_Vibe9_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe9_GameLimits.TabIndex = 49
        '
        'txt_Hi_Vibe8_GameLimits
        '
        Me.txt_Hi_Vibe8_GameLimits.Enabled = False
        Me.txt_Hi_Vibe8_GameLimits.Location = New System.Drawing.Point(618, 167)
        Me.txt_Hi_Vibe8_GameLimits.Name = "txt_Hi_Vibe8_GameLimits"
        Me.txt_Hi_Vibe8_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Hi_Vibe8_GameLimits.TabIndex = 47
        '
        'txt_Low_Vibe7_GameLimits
        '
        Me.txt_Low_Vibe7_GameLimits.Enabled = False
        Me.txt_Low_Vibe7_GameLimits.Location = New System.Drawing.Point(537, 191)
        Me.txt_Low_Vibe7_GameLimits.Name = "txt_Low_Vibe7_GameLimits"
        Me.txt_Low_Vibe7_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe7_GameLimits.TabIndex = 46
        '
        'txt_Low_Vibe9_GameLimits
        '
        Me.txt_Low_Vibe9_GameLimits.Enabled = False
        Me.txt_Low_Vibe9_GameLimits.Location = New System.Drawing.Point(699, 191)
        Me.txt_Low_Vibe9_GameLimits.Name = "txt_Low_Vibe9_GameLimits"
        Me.txt_Low_Vibe9_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe9_GameLimits.TabIndex = 50
        '
        'txt_Low_Vibe8_GameLimits
        '
        Me.txt_Low_Vibe8_GameLimits.Enabled = False
        Me.txt_Low_Vibe8_GameLimits.Location = New System.Drawing.Point(618, 191)
        Me.txt_Low_Vibe8_GameLimits.Name = "txt_Low_Vibe8_GameLimits"
        Me.txt_Low_Vibe8_GameLimits.Size = New System.Drawing.Size(78, 20)
        Me.txt_Low_Vibe8_GameLimits.TabIndex = 48
        '
        'txt_Vibe3_Input
        '
        Me.txt_Vibe3_Input.Location = New System.Drawing.Point(192, 71)
        Me.txt_Vibe3_Input.Name = "txt_Vibe3_Input"
        Me.txt_Vibe3_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe3_Input.TabIndex = 2
        Me.txt_Vibe3_Input.TabStop = False
        '
        'txt_Vibe4_Input
        '
        Me.txt_Vibe4_Input.Location = New System.Drawing.Point(276, 71)
        Me.txt_Vibe4_Input.Name = "txt_Vibe4_Input"
        Me.txt_Vibe4_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe4_Input.TabIndex = 3
        Me.txt_Vibe4_Input.TabStop = False
        '
        'txt_Vibe6_Input
        '
        Me.txt_Vibe6_Input.Location = New System.Drawing.Point(444, 71)
        Me.txt_Vibe6_Input.Name = "txt_Vibe6_Input"
        Me.txt_Vibe6_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe6_Input.TabIndex = 5
        Me.txt_Vibe6_Input.TabStop = False
        '
        'txt_Vibe5_Input
        '
        Me.txt_Vibe5_Input.Location = New System.Drawing.Point(360, 71)
        Me.txt_Vibe5_Input.Name = "txt_Vibe5_Input"
        Me.txt_Vibe5_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe5_Input.TabIndex = 4
        Me.txt_Vibe5_Input.TabStop = False
        '
        'txt_Vibe1_Input
        '
        Me.txt_Vibe1_Input.Location = New System.Drawing.Point(24, 71)
        Me.txt_Vibe1_Input.Name = "txt_Vibe1_Input"
        Me.txt_Vibe1_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe1_Input.TabIndex = 0
        Me.txt_Vibe1_Input.TabStop = False
        '
        'txt_Vibe2_Input
        '
        Me.txt_Vibe2_Input.Location = New System.Drawing.Point(108, 71)
        Me.txt_Vibe2_Input.Name = "txt_Vibe2_Input"
        Me.txt_Vibe2_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe2_Input.TabIndex = 1
        Me.txt_Vibe2_Input.TabStop = False
        '
        'txt_Vibe7_Input
        '
        Me.txt_Vibe7_Input.Location = New System.Drawing.Point(528, 71)
        Me.txt_Vibe7_Input.Name = "txt_Vibe7_Input"
        Me.txt_Vibe7_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe7_Input.TabIndex = 14
        Me.txt_Vibe7_Input.TabStop = False
        '
        'txt_Vibe8_Input
        '
        Me.txt_Vibe8_Input.Location = New System.Drawing.Point(612, 71)
        Me.txt_Vibe8_Input.Name = "txt_Vibe8_Input"
        Me.txt_Vibe8_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe8_Input.TabIndex = 16
        Me.txt_Vibe8_Input.TabStop = False
        '
        'txt_Vibe9_Input
        '
        Me.txt_Vibe9_Input.Location = New System.Drawing.Point(696, 71)
        Me.txt_Vibe9_Input.Name = "txt_Vibe9_Input"
        Me.txt_Vibe9_Input.Size = New System.Drawing.Size(81, 20)
        Me.txt_Vibe9_Input.TabIndex = 18
        Me.txt_Vibe9_Input.TabStop = False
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
        Me.btn_Close.Location = New System.Drawing.Point(773, 7)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(18, 18)
        Me.btn_Close.TabIndex = 81
        Me.btn_Close.TabStop = False
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'lbl_Vibe1_Input
        '
        Me.lbl_Vibe1_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe1_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe1_Input.Location = New System.Drawing.Point(24, 54)
        Me.lbl_Vibe1_Input.Name = "lbl_Vibe1_Input"
        Me.lbl_Vibe1_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe1_Input.TabIndex = 1
        Me.lbl_Vibe1_Input.Text = "GameVibe1"
        Me.lbl_Vibe1_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe2_Input
        '
        Me.lbl_Vibe2_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe2_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe2_Input.Location = New System.Drawing.Point(108, 54)
        Me.lbl_Vibe2_Input.Name = "lbl_Vibe2_Input"
        Me.lbl_Vibe2_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe2_Input.TabIndex = 3
        Me.lbl_Vibe2_Input.Text = "GameVibe2"
        Me.lbl_Vibe2_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe9_Input
        '
        Me.lbl_Vibe9_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe9_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe9_Input.Location = New System.Drawing.Point(696, 54)
        Me.lbl_Vibe9_Input.Name = "lbl_Vibe9_Input"
        Me.lbl_Vibe9_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe9_Input.TabIndex = 5
        Me.lbl_Vibe9_Input.Text = "GameVibe9"
        Me.lbl_Vibe9_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe3_Input
        '
        Me.lbl_Vibe3_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe3_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe3_Input.Location = New System.Drawing.Point(192, 54)
        Me.lbl_Vibe3_Input.Name = "lbl_Vibe3_Input"
        Me.lbl_Vibe3_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe3_Input.TabIndex = 6
        Me.lbl_Vibe3_Input.Text = "GameVibe3"
        Me.lbl_Vibe3_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe4_Input
        '
        Me.lbl_Vibe4_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe4_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe4_Input.Location = New System.Drawing.Point(276, 54)
        Me.lbl_Vibe4_Input.Name = "lbl_Vibe4_Input"
        Me.lbl_Vibe4_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe4_Input.TabIndex = 7
        Me.lbl_Vibe4_Input.Text = "GameVibe4"
        Me.lbl_Vibe4_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe5_Input
        '
        Me.lbl_Vibe5_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe5_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe5_Input.Location = New System.Drawing.Point(360, 54)
        Me.lbl_Vibe5_Input.Name = "lbl_Vibe5_Input"
        Me.lbl_Vibe5_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe5_Input.TabIndex = 8
        Me.lbl_Vibe5_Input.Text = "GameVibe5"
        Me.lbl_Vibe5_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe6_Input
        '
        Me.lbl_Vibe6_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe6_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe6_Input.Location = New System.Drawing.Point(444, 54)
        Me.lbl_Vibe6_Input.Name = "lbl_Vibe6_Input"
        Me.lbl_Vibe6_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe6_Input.TabIndex = 9
        Me.lbl_Vibe6_Input.Text = "GameVibe6"
        Me.lbl_Vibe6_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe7_Input
        '
        Me.lbl_Vibe7_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe7_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe7_Input.Location = New System.Drawing.Point(528, 54)
        Me.lbl_Vibe7_Input.Name = "lbl_Vibe7_Input"
        Me.lbl_Vibe7_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe7_Input.TabIndex = 10
        Me.lbl_Vibe7_Input.Text = "GameVibe7"
        Me.lbl_Vibe7_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe8_Input
        '
        Me.lbl_Vibe8_Input.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe8_Input.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe8_Input.Location = New System.Drawing.Point(612, 54)
        Me.lbl_Vibe8_Input.Name = "lbl_Vibe8_Input"
        Me.lbl_Vibe8_Input.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Vibe8_Input.TabIndex = 11
        Me.lbl_Vibe8_Input.Text = "GameVibe8"
        Me.lbl_Vibe8_Input.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe8_GameLimits
        '
        Me.lbl_Vibe8_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe8_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe8_GameLimits.Location = New System.Drawing.Point(618, 150)
        Me.lbl_Vibe8_GameLimits.Name = "lbl_Vibe8_GameLimits"
        Me.lbl_Vibe8_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe8_GameLimits.TabIndex = 90
        Me.lbl_Vibe8_GameLimits.Text = "GameVibe8"
        Me.lbl_Vibe8_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe7_GameLimits
        '
        Me.lbl_Vibe7_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe7_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe7_GameLimits.Location = New System.Drawing.Point(537, 150)
        Me.lbl_Vibe7_GameLimits.Name = "lbl_Vibe7_GameLimits"
        Me.lbl_Vibe7_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe7_GameLimits.TabIndex = 89
        Me.lbl_Vibe7_GameLimits.Text = "GameVibe7"
        Me.lbl_Vibe7_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe6_GameLimits
        '
        Me.lbl_Vibe6_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe6_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe6_GameLimits.Location = New System.Drawing.Point(456, 150)
        Me.lbl_Vibe6_GameLimits.Name = "lbl_Vibe6_GameLimits"
        Me.lbl_Vibe6_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe6_GameLimits.TabIndex = 88
        Me.lbl_Vibe6_GameLimits.Text = "GameVibe6"
        Me.lbl_Vibe6_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe5_GameLimits
        '
        Me.lbl_Vibe5_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe5_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe5_GameLimits.Location = New System.Drawing.Point(375, 150)
        Me.lbl_Vibe5_GameLimits.Name = "lbl_Vibe5_GameLimits"
        Me.lbl_Vibe5_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe5_GameLimits.TabIndex = 87
        Me.lbl_Vibe5_GameLimits.Text = "GameVibe5"
        Me.lbl_Vibe5_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe4_GameLimits
        '
        Me.lbl_Vibe4_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe4_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe4_GameLimits.Location = New System.Drawing.Point(294, 150)
        Me.lbl_Vibe4_GameLimits.Name = "lbl_Vibe4_GameLimits"
        Me.lbl_Vibe4_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe4_GameLimits.TabIndex = 86
        Me.lbl_Vibe4_GameLimits.Text = "GameVibe4"
        Me.lbl_Vibe4_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe3_GameLimits
        '
        Me.lbl_Vibe3_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe3_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe3_GameLimits.Location = New System.Drawing.Point(213, 150)
        Me.lbl_Vibe3_GameLimits.Name = "lbl_Vibe3_GameLimits"
        Me.lbl_Vibe3_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe3_GameLimits.TabIndex = 85
        Me.lbl_Vibe3_GameLimits.Text = "GameVibe3"
        Me.lbl_Vibe3_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe9_GameLimits
        '
        Me.lbl_Vibe9_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe9_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe9_GameLimits.Location = New System.Drawing.Point(699, 150)
        Me.lbl_Vibe9_GameLimits.Name = "lbl_Vibe9_GameLimits"
        Me.lbl_Vibe9_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe9_GameLimits.TabIndex = 84
        Me.lbl_Vibe9_GameLimits.Text = "GameVibe9"
        Me.lbl_Vibe9_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe2_GameLimits
        '
        Me.lbl_Vibe2_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe2_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe2_GameLimits.Location = New System.Drawing.Point(132, 150)
        Me.lbl_Vibe2_GameLimits.Name = "lbl_Vibe2_GameLimits"
        Me.lbl_Vibe2_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe2_GameLimits.TabIndex = 83
        Me.lbl_Vibe2_GameLimits.Text = "GameVibe2"
        Me.lbl_Vibe2_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Vibe1_GameLimits
        '
        Me.lbl_Vibe1_GameLimits.BackColor = System.Drawing.Color.Black
        Me.lbl_Vibe1_GameLimits.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Vibe1_GameLimits.Location = New System.Drawing.Point(51, 150)
        Me.lbl_Vibe1_GameLimits.Name = "lbl_Vibe1_GameLimits"
        Me.lbl_Vibe1_GameLimits.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Vibe1_GameLimits.TabIndex = 82
        Me.lbl_Vibe1_GameLimits.Text = "GameVibe1"
        Me.lbl_Vibe1_GameLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_GameVibe9_Capture
        '
        Me.btn_GameVibe9_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe9_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe9_Capture.Location = New System.Drawing.Point(709, 134)
        Me.btn_GameVibe9_Capture.Name = "btn_GameVibe9_Capture"
        Me.btn_GameVibe9_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe9_Capture.TabIndex = 608
        Me.btn_GameVibe9_Capture.TabStop = False
        Me.btn_GameVibe9_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe8_Capture
        '
        Me.btn_GameVibe8_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe8_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe8_Capture.Location = New System.Drawing.Point(628, 134)
        Me.btn_GameVibe8_Capture.Name = "btn_GameVibe8_Capture"
        Me.btn_GameVibe8_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe8_Capture.TabIndex = 607
        Me.btn_GameVibe8_Capture.TabStop = False
        Me.btn_GameVibe8_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe7_Capture
        '
        Me.btn_GameVibe7_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe7_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe7_Capture.Location = New System.Drawing.Point(547, 134)
        Me.btn_GameVibe7_Capture.Name = "btn_GameVibe7_Capture"
        Me.btn_GameVibe7_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe7_Capture.TabIndex = 606
        Me.btn_GameVibe7_Capture.TabStop = False
        Me.btn_GameVibe7_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe6_Capture
        '
        Me.btn_GameVibe6_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe6_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe6_Capture.Location = New System.Drawing.Point(466, 134)
        Me.btn_GameVibe6_Capture.Name = "btn_GameVibe6_Capture"
        Me.btn_GameVibe6_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe6_Capture.TabIndex = 605
        Me.btn_GameVibe6_Capture.TabStop = False
        Me.btn_GameVibe6_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe5_Capture
        '
        Me.btn_GameVibe5_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe5_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe5_Capture.Location = New System.Drawing.Point(385, 134)
        Me.btn_GameVibe5_Capture.Name = "btn_GameVibe5_Capture"
        Me.btn_GameVibe5_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe5_Capture.TabIndex = 604
        Me.btn_GameVibe5_Capture.TabStop = False
        Me.btn_GameVibe5_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe4_Capture
        '
        Me.btn_GameVibe4_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe4_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe4_Capture.Location = New System.Drawing.Point(304, 134)
        Me.btn_GameVibe4_Capture.Name = "btn_GameVibe4_Capture"
        Me.btn_GameVibe4_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe4_Capture.TabIndex = 603
        Me.btn_GameVibe4_Capture.TabStop = False
        Me.btn_GameVibe4_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe3_Capture
        '
        Me.btn_GameVibe3_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe3_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe3_Capture.Location = New System.Drawing.Point(223, 134)
        Me.btn_GameVibe3_Capture.Name = "btn_GameVibe3_Capture"
        Me.btn_GameVibe3_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe3_Capture.TabIndex = 602
        Me.btn_GameVibe3_Capture.TabStop = False
        Me.btn_GameVibe3_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe2_Capture
        '
        Me.btn_GameVibe2_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe2_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe2_Capture.Location = New System.Drawing.Point(142, 134)
        Me.btn_GameVibe2_Capture.Name = "btn_GameVibe2_Capture"
        Me.btn_GameVibe2_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe2_Capture.TabIndex = 601
        Me.btn_GameVibe2_Capture.TabStop = False
        Me.btn_GameVibe2_Capture.UseVisualStyleBackColor = False
        '
        'btn_GameVibe1_Capture
        '
        Me.btn_GameVibe1_Capture.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleGreen
        Me.btn_GameVibe1_Capture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GameVibe1_Capture.Location = New System.Drawing.Point(61, 134)
        Me.btn_GameVibe1_Capture.Name = "btn_GameVibe1_Capture"
        Me.btn_GameVibe1_Capture.Size = New System.Drawing.Size(59, 12)
        Me.btn_GameVibe1_Capture.TabIndex = 600
        Me.btn_GameVibe1_Capture.TabStop = False
        Me.btn_GameVibe1_Capture.UseVisualStyleBackColor = False
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(817, 7)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(56, 21)
        Me.btn_Focus.TabIndex = 609
        Me.btn_Focus.TabStop = False
        Me.btn_Focus.Text = "Button1"
        Me.btn_Focus.UseVisualStyleBackColor = True
        '
        'frm_HiLow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(799, 274)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.btn_GameVibe9_Capture)
        Me.Controls.Add(Me.btn_GameVibe8_Capture)
        Me.Controls.Add(Me.btn_GameVibe7_Capture)
        Me.Controls.Add(Me.btn_GameVibe6_Capture)
        Me.Controls.Add(Me.btn_GameVibe5_Capture)
        Me.Controls.Add(Me.btn_GameVibe4_Capture)
        Me.Controls.Add(Me.btn_GameVibe3_Capture)
        Me.Controls.Add(Me.btn_GameVibe2_Capture)
        Me.Controls.Add(Me.btn_GameVibe1_Capture)
        Me.Controls.Add(Me.lbl_Vibe8_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe7_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe6_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe5_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe4_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe3_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe9_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe2_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe1_GameLimits)
        Me.Controls.Add(Me.lbl_Vibe8_Input)
        Me.Controls.Add(Me.lbl_Vibe7_Input)
        Me.Controls.Add(Me.lbl_Vibe6_Input)
        Me.Controls.Add(Me.lbl_Vibe5_Input)
        Me.Controls.Add(Me.lbl_Vibe4_Input)
        Me.Controls.Add(Me.lbl_Vibe3_Input)
        Me.Controls.Add(Me.lbl_Vibe9_Input)
        Me.Controls.Add(Me.lbl_Vibe2_Input)
        Me.Controls.Add(Me.lbl_Vibe1_Input)
        Me.Controls.Add(Me.txt_Hi_Vibe8_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe9_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe7_GameLimits)
        Me.Controls.Add(Me.cbo_GameSelected)
        Me.Controls.Add(Me.btn_ClearHiLowLimits)
        Me.Controls.Add(Me.btn_CaptureHiLowLimits)
        Me.Controls.Add(Me.btn_SaveNewLimits)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.txt_Vibe9_Input)
        Me.Controls.Add(Me.txt_Vibe3_Input)
        Me.Controls.Add(Me.txt_Vibe4_Input)
        Me.Controls.Add(Me.txt_Vibe8_Input)
        Me.Controls.Add(Me.txt_Low_Vibe8_GameLimits)
        Me.Controls.Add(Me.txt_Vibe6_Input)
        Me.Controls.Add(Me.txt_Low_Vibe9_GameLimits)
        Me.Controls.Add(Me.txt_Vibe5_Input)
        Me.Controls.Add(Me.txt_Low_Vibe7_GameLimits)
        Me.Controls.Add(Me.txt_Vibe1_Input)
        Me.Controls.Add(Me.txt_Vibe7_Input)
        Me.Controls.Add(Me.txt_Vibe2_Input)
        Me.Controls.Add(Me.txt_Low_Vibe2_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe3_GameLimits)
        Me.Controls.Add(Me.txt_Low_Vibe1_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe4_GameLimits)
        Me.Controls.Add(Me.txt_Low_Vibe5_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe6_GameLimits)
        Me.Controls.Add(Me.txt_Low_Vibe6_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe5_GameLimits)
        Me.Controls.Add(Me.txt_Low_Vibe4_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe1_GameLimits)
        Me.Controls.Add(Me.txt_Low_Vibe3_GameLimits)
        Me.Controls.Add(Me.txt_Hi_Vibe2_GameLimits)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(799, 274)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(799, 274)
        Me.Name = "frm_HiLow"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
