<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_VibeSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_VibeSettings))
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_VibrationID = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbo_Location1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbo_Sound1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.nud_StartVol1 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nud_EndVol1 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nud_StartFreq1 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nud_EndFreq1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cbo_Location2 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cbo_Sound2 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.nud_StartVol2 = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.nud_EndVol2 = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.nud_StartFreq2 = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.nud_EndFreq2 = New System.Windows.Forms.NumericUpDown()
        Me.rad_SoundCard1 = New System.Windows.Forms.RadioButton()
        Me.rad_SoundCard2 = New System.Windows.Forms.RadioButton()
        Me.btn_TestTone = New System.Windows.Forms.Button()
        Me.btn_SaveVibeID = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbo_Sound_Main = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nud_MaxVol = New System.Windows.Forms.NumericUpDown()
        Me.btn_SaveMaxVol = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.BackgroundImage = CType(resources.GetObject("btn_Close.BackgroundImage"), System.Drawing.Image)
        Me.btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.Location = New System.Drawing.Point(576, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(18, 18)
        Me.btn_Close.TabStop = False
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(603, 5)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(47, 26)
        Me.btn_Focus.TabStop = False
        Me.btn_Focus.Text = "focus"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(21, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Vibration ID"
        '
        'cbo_VibrationID
        '
        Me.cbo_VibrationID.Location = New System.Drawing.Point(100, 9)
        Me.cbo_VibrationID.Name = "cbo_VibrationID"
        Me.cbo_VibrationID.Size = New System.Drawing.Size(180, 21)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cbo_Location1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cbo_Sound1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.nud_StartVol1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.nud_EndVol1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.nud_StartFreq1)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.nud_EndFreq1)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Location = New System.Drawing.Point(21, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 190)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sound Card #1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(10, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Location"
        '
        'cbo_Location1
        '
        Me.cbo_Location1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Location1.Location = New System.Drawing.Point(120, 22)
        Me.cbo_Location1.Name = "cbo_Location1"
        Me.cbo_Location1.Size = New System.Drawing.Size(130, 21)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(10, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Sound"
        '
        'cbo_Sound1
        '
        Me.cbo_Sound1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Sound1.Location = New System.Drawing.Point(120, 49)
        Me.cbo_Sound1.Name = "cbo_Sound1"
        Me.cbo_Sound1.Size = New System.Drawing.Size(130, 21)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(10, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Start Volume"
        '
        'nud_StartVol1
        '
        Me.nud_StartVol1.Location = New System.Drawing.Point(120, 76)
        Me.nud_StartVol1.Name = "nud_StartVol1"
        Me.nud_StartVol1.Size = New System.Drawing.Size(130, 21)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(10, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "End Volume"
        '
        'nud_EndVol1
        '
        Me.nud_EndVol1.Location = New System.Drawing.Point(120, 103)
        Me.nud_EndVol1.Name = "nud_EndVol1"
        Me.nud_EndVol1.Size = New System.Drawing.Size(130, 21)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.Control
        Me.Label14.Location = New System.Drawing.Point(10, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Start Frequency"
        '
        'nud_StartFreq1
        '
        Me.nud_StartFreq1.Location = New System.Drawing.Point(120, 130)
        Me.nud_StartFreq1.Name = "nud_StartFreq1"
        Me.nud_StartFreq1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nud_StartFreq1.Size = New System.Drawing.Size(130, 21)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(10, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "End Frequency"
        '
        'nud_EndFreq1
        '
        Me.nud_EndFreq1.Location = New System.Drawing.Point(120, 157)
        Me.nud_EndFreq1.Name = "nud_EndFreq1"
        Me.nud_EndFreq1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nud_EndFreq1.Size = New System.Drawing.Size(130, 21)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.cbo_Location2)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cbo_Sound2)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.nud_StartVol2)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.nud_EndVol2)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.nud_StartFreq2)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.nud_EndFreq2)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Location = New System.Drawing.Point(311, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(270, 190)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sound Card #2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.Control
        Me.Label20.Location = New System.Drawing.Point(10, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Location"
        '
        'cbo_Location2
        '
        Me.cbo_Location2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Location2.Location = New System.Drawing.Point(120, 22)
        Me.cbo_Location2.Name = "cbo_Location2"
        Me.cbo_Location2.Size = New System.Drawing.Size(130, 21)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.Control
        Me.Label21.Location = New System.Drawing.Point(10, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Sound"
        '
        'cbo_Sound2
        '
        Me.cbo_Sound2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Sound2.Location = New System.Drawing.Point(120, 49)
        Me.cbo_Sound2.Name = "cbo_Sound2"
        Me.cbo_Sound2.Size = New System.Drawing.Size(130, 21)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.Control
        Me.Label22.Location = New System.Drawing.Point(10, 79)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Start Volume"
        '
        'nud_StartVol2
        '
        Me.nud_StartVol2.Location = New System.Drawing.Point(120, 76)
        Me.nud_StartVol2.Name = "nud_StartVol2"
        Me.nud_StartVol2.Size = New System.Drawing.Size(130, 21)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.Control
        Me.Label23.Location = New System.Drawing.Point(10, 106)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "End Volume"
        '
        'nud_EndVol2
        '
        Me.nud_EndVol2.Location = New System.Drawing.Point(120, 103)
        Me.nud_EndVol2.Name = "nud_EndVol2"
        Me.nud_EndVol2.Size = New System.Drawing.Size(130, 21)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.Control
        Me.Label24.Location = New System.Drawing.Point(10, 133)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Start Frequency"
        '
        'nud_StartFreq2
        '
        Me.nud_StartFreq2.Location = New System.Drawing.Point(120, 130)
        Me.nud_StartFreq2.Name = "nud_StartFreq2"
        Me.nud_StartFreq2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nud_StartFreq2.Size = New System.Drawing.Size(130, 21)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.Control
        Me.Label25.Location = New System.Drawing.Point(10, 160)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "End Frequency"
        '
        'nud_EndFreq2
        '
        Me.nud_EndFreq2.Location = New System.Drawing.Point(120, 157)
        Me.nud_EndFreq2.Name = "nud_EndFreq2"
        Me.nud_EndFreq2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nud_EndFreq2.Size = New System.Drawing.Size(130, 21)
        '
        'rad_SoundCard1
        '
        Me.rad_SoundCard1.AutoSize = True
        Me.rad_SoundCard1.Checked = True
        Me.rad_SoundCard1.BackColor = System.Drawing.Color.Transparent
        Me.rad_SoundCard1.ForeColor = System.Drawing.SystemColors.Control
        Me.rad_SoundCard1.Location = New System.Drawing.Point(21, 240)
        Me.rad_SoundCard1.Name = "rad_SoundCard1"
        Me.rad_SoundCard1.Text = "Test Sound Card #1"
        '
        'rad_SoundCard2
        '
        Me.rad_SoundCard2.AutoSize = True
        Me.rad_SoundCard2.BackColor = System.Drawing.Color.Transparent
        Me.rad_SoundCard2.ForeColor = System.Drawing.SystemColors.Control
        Me.rad_SoundCard2.Location = New System.Drawing.Point(160, 240)
        Me.rad_SoundCard2.Name = "rad_SoundCard2"
        Me.rad_SoundCard2.Text = "Test Sound Card #2"
        '
        'btn_TestTone
        '
        Me.btn_TestTone.Enabled = False
        Me.btn_TestTone.Location = New System.Drawing.Point(311, 236)
        Me.btn_TestTone.Name = "btn_TestTone"
        Me.btn_TestTone.Size = New System.Drawing.Size(120, 25)
        Me.btn_TestTone.Text = "Test Tone"
        '
        'btn_SaveVibeID
        '
        Me.btn_SaveVibeID.Location = New System.Drawing.Point(451, 236)
        Me.btn_SaveVibeID.Name = "btn_SaveVibeID"
        Me.btn_SaveVibeID.Size = New System.Drawing.Size(120, 25)
        Me.btn_SaveVibeID.Text = "Save Vibration ID"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbo_Sound_Main)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.nud_MaxVol)
        Me.GroupBox3.Controls.Add(Me.btn_SaveMaxVol)
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Location = New System.Drawing.Point(21, 270)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(560, 55)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sound Levelling"
        '
        'cbo_Sound_Main
        '
        Me.cbo_Sound_Main.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Sound_Main.Location = New System.Drawing.Point(10, 22)
        Me.cbo_Sound_Main.Name = "cbo_Sound_Main"
        Me.cbo_Sound_Main.Size = New System.Drawing.Size(130, 21)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(160, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Max Volume"
        '
        'nud_MaxVol
        '
        Me.nud_MaxVol.Location = New System.Drawing.Point(250, 22)
        Me.nud_MaxVol.Name = "nud_MaxVol"
        Me.nud_MaxVol.Size = New System.Drawing.Size(80, 21)
        Me.nud_MaxVol.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btn_SaveMaxVol
        '
        Me.btn_SaveMaxVol.Location = New System.Drawing.Point(430, 20)
        Me.btn_SaveMaxVol.Name = "btn_SaveMaxVol"
        Me.btn_SaveMaxVol.Size = New System.Drawing.Size(120, 25)
        Me.btn_SaveMaxVol.Text = "Save Max Volume"
        '
        'frm_VibeSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(600, 340)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_SaveVibeID)
        Me.Controls.Add(Me.btn_TestTone)
        Me.Controls.Add(Me.rad_SoundCard2)
        Me.Controls.Add(Me.rad_SoundCard1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cbo_VibrationID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.btn_Close)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_VibeSettings"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vibe Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Focus As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbo_VibrationID As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbo_Location1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbo_Sound1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents nud_StartVol1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nud_EndVol1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents nud_StartFreq1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nud_EndFreq1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbo_Location2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cbo_Sound2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents nud_StartVol2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents nud_EndVol2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents nud_StartFreq2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents nud_EndFreq2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rad_SoundCard1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_SoundCard2 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_TestTone As System.Windows.Forms.Button
    Friend WithEvents btn_SaveVibeID As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_Sound_Main As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nud_MaxVol As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_SaveMaxVol As System.Windows.Forms.Button
End Class
