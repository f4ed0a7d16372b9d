<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_NameInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_NameInput))
        Me.txtNameBox = New System.Windows.Forms.TextBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.lbl_MainLabel = New System.Windows.Forms.Label()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtNameBox
        '
        Me.txtNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameBox.Location = New System.Drawing.Point(14, 64)
        Me.txtNameBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtNameBox.MaxLength = 25
        Me.txtNameBox.Name = "txtNameBox"
        Me.txtNameBox.Size = New System.Drawing.Size(274, 24)
        Me.txtNameBox.TabIndex = 0
        Me.txtNameBox.TabStop = False
        '
        'btn_OK
        '
        Me.btn_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.Location = New System.Drawing.Point(154, 95)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(134, 29)
        Me.btn_OK.TabIndex = 1
        Me.btn_OK.TabStop = False
        Me.btn_OK.Text = "Ok"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(14, 95)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(134, 29)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.TabStop = False
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'lbl_MainLabel
        '
        Me.lbl_MainLabel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_MainLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainLabel.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_MainLabel.Location = New System.Drawing.Point(11, 35)
        Me.lbl_MainLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_MainLabel.Name = "lbl_MainLabel"
        Me.lbl_MainLabel.Size = New System.Drawing.Size(283, 17)
        Me.lbl_MainLabel.TabIndex = 3
        Me.lbl_MainLabel.Text = "Label"
        Me.lbl_MainLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Title.Location = New System.Drawing.Point(30, 6)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(215, 20)
        Me.lbl_Title.TabIndex = 11
        Me.lbl_Title.Text = "Title"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(18, 18)
        Me.btn_Close.TabIndex = 278
        Me.btn_Close.TabStop = False
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(314, 12)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(56, 21)
        Me.btn_Focus.TabIndex = 611
        Me.btn_Focus.TabStop = False
        Me.btn_Focus.Text = "Button1"
        Me.btn_Focus.UseVisualStyleBackColor = True
        '
        'frm_NameInput
        '
        Me.AcceptButton = Me.btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.btn_Cancel
        Me.ClientSize = New System.Drawing.Size(305, 140)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.lbl_MainLabel)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.txtNameBox)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(305, 140)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(305, 140)
        Me.Name = "frm_NameInput"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmNameInput"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNameBox As System.Windows.Forms.TextBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_MainLabel As System.Windows.Forms.Label
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Focus As System.Windows.Forms.Button
End Class
