<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IPSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_IPSettings))
        Me.lbl_IPSetting = New System.Windows.Forms.Label()
        Me.txt_IP_1 = New System.Windows.Forms.TextBox()
        Me.txt_IP_2 = New System.Windows.Forms.TextBox()
        Me.txt_IP_3 = New System.Windows.Forms.TextBox()
        Me.txt_IP_4 = New System.Windows.Forms.TextBox()
        Me.btn_SaveIP = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_IPSetting
        '
        Me.lbl_IPSetting.BackColor = System.Drawing.Color.Transparent
        Me.lbl_IPSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IPSetting.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_IPSetting.Location = New System.Drawing.Point(15, 35)
        Me.lbl_IPSetting.Name = "lbl_IPSetting"
        Me.lbl_IPSetting.Size = New System.Drawing.Size(274, 20)
        Me.lbl_IPSetting.TabIndex = 0
        Me.lbl_IPSetting.Text = "IP Setting (Game Manager)"
        Me.lbl_IPSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_IP_1
        '
        Me.txt_IP_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IP_1.Location = New System.Drawing.Point(15, 63)
        Me.txt_IP_1.MaxLength = 3
        Me.txt_IP_1.Name = "txt_IP_1"
        Me.txt_IP_1.Size = New System.Drawing.Size(58, 26)
        Me.txt_IP_1.TabIndex = 0
        Me.txt_IP_1.Text = "127"
        Me.txt_IP_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_IP_2
        '
        Me.txt_IP_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IP_2.Location = New System.Drawing.Point(87, 63)
        Me.txt_IP_2.MaxLength = 3
        Me.txt_IP_2.Name = "txt_IP_2"
        Me.txt_IP_2.Size = New System.Drawing.Size(58, 26)
        Me.txt_IP_2.TabIndex = 1
        Me.txt_IP_2.Text = "0"
        Me.txt_IP_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_IP_3
        '
        Me.txt_IP_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IP_3.Location = New System.Drawing.Point(159, 63)
        Me.txt_IP_3.MaxLength = 3
        Me.txt_IP_3.Name = "txt_IP_3"
        Me.txt_IP_3.Size = New System.Drawing.Size(58, 26)
        Me.txt_IP_3.TabIndex = 2
        Me.txt_IP_3.Text = "0"
        Me.txt_IP_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_IP_4
        '
        Me.txt_IP_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IP_4.Location = New System.Drawing.Point(231, 63)
        Me.txt_IP_4.MaxLength = 3
        Me.txt_IP_4.Name = "txt_IP_4"
        Me.txt_IP_4.Size = New System.Drawing.Size(58, 26)
        Me.txt_IP_4.TabIndex = 3
        Me.txt_IP_4.Text = "1"
        Me.txt_IP_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SaveIP
        '
        Me.btn_SaveIP.Location = New System.Drawing.Point(15, 96)
        Me.btn_SaveIP.Name = "btn_SaveIP"
        Me.btn_SaveIP.Size = New System.Drawing.Size(274, 29)
        Me.btn_SaveIP.TabIndex = 9
        Me.btn_SaveIP.TabStop = False
        Me.btn_SaveIP.Text = "Save"
        Me.btn_SaveIP.UseVisualStyleBackColor = True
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
        Me.btn_Close.Location = New System.Drawing.Point(279, 7)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(18, 18)
        Me.btn_Close.TabIndex = 278
        Me.btn_Close.TabStop = False
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(325, 11)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(56, 21)
        Me.btn_Focus.TabIndex = 610
        Me.btn_Focus.TabStop = False
        Me.btn_Focus.Text = "Button1"
        Me.btn_Focus.UseVisualStyleBackColor = True
        '
        'frm_IPSettings
        '
        Me.AcceptButton = Me.btn_SaveIP
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(305, 140)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_SaveIP)
        Me.Controls.Add(Me.txt_IP_4)
        Me.Controls.Add(Me.txt_IP_3)
        Me.Controls.Add(Me.txt_IP_2)
        Me.Controls.Add(Me.txt_IP_1)
        Me.Controls.Add(Me.lbl_IPSetting)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(305, 140)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(305, 140)
        Me.Name = "frm_IPSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IP Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_IPSetting As System.Windows.Forms.Label
    Friend WithEvents txt_IP_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_IP_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_IP_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_IP_4 As System.Windows.Forms.TextBox
    Friend WithEvents btn_SaveIP As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Focus As System.Windows.Forms.Button
End Class
