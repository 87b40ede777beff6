<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblModeDescription = New System.Windows.Forms.Label()
        Me.btnSetupMode = New System.Windows.Forms.Button()
        Me.btnNormalMode = New System.Windows.Forms.Button()
        Me.lblModeStatus = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblModeDescription
        '
        Me.lblModeDescription.Location = New System.Drawing.Point(20, 15)
        Me.lblModeDescription.Name = "lblModeDescription"
        Me.lblModeDescription.Size = New System.Drawing.Size(420, 80)
        Me.lblModeDescription.TabIndex = 0
        Me.lblModeDescription.Text = "Setup Mode: the Wireless Base takes the settings of its gauges." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Normal Mode: the Wireless Base sends the gauges' readings."
        '
        'btnSetupMode
        '
        Me.btnSetupMode.Location = New System.Drawing.Point(20, 100)
        Me.btnSetupMode.Name = "btnSetupMode"
        Me.btnSetupMode.Size = New System.Drawing.Size(200, 40)
        Me.btnSetupMode.TabIndex = 1
        Me.btnSetupMode.Text = "Setup Mode"
        Me.btnSetupMode.UseVisualStyleBackColor = True
        '
        'btnNormalMode
        '
        Me.btnNormalMode.Location = New System.Drawing.Point(240, 100)
        Me.btnNormalMode.Name = "btnNormalMode"
        Me.btnNormalMode.Size = New System.Drawing.Size(200, 40)
        Me.btnNormalMode.TabIndex = 2
        Me.btnNormalMode.Text = "Normal Mode"
        Me.btnNormalMode.UseVisualStyleBackColor = True
        '
        'lblModeStatus
        '
        Me.lblModeStatus.Location = New System.Drawing.Point(20, 150)
        Me.lblModeStatus.Name = "lblModeStatus"
        Me.lblModeStatus.Size = New System.Drawing.Size(420, 50)
        Me.lblModeStatus.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(340, 205)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 35)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 255)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblModeStatus)
        Me.Controls.Add(Me.btnNormalMode)
        Me.Controls.Add(Me.btnSetupMode)
        Me.Controls.Add(Me.lblModeDescription)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wireless Base Mode"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblModeDescription As System.Windows.Forms.Label
    Friend WithEvents btnSetupMode As System.Windows.Forms.Button
    Friend WithEvents btnNormalMode As System.Windows.Forms.Button
    Friend WithEvents lblModeStatus As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
