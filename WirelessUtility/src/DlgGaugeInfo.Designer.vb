<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgGaugeInfo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblModelText = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblLabelText = New System.Windows.Forms.Label()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.lblTypeText = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblFirmwareText = New System.Windows.Forms.Label()
        Me.lblFirmware = New System.Windows.Forms.Label()
        Me.lblFirmwareDateText = New System.Windows.Forms.Label()
        Me.lblFirmwareDate = New System.Windows.Forms.Label()
        Me.lblRadioVersionText = New System.Windows.Forms.Label()
        Me.lblRadioVersion = New System.Windows.Forms.Label()
        Me.lblModeText = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblForceUnitsText = New System.Windows.Forms.Label()
        Me.lblForceUnits = New System.Windows.Forms.Label()
        Me.lblVelocityUnitsText = New System.Windows.Forms.Label()
        Me.lblVelocityUnits = New System.Windows.Forms.Label()
        Me.lblTimeoutText = New System.Windows.Forms.Label()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(20, 12)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(480, 30)
        Me.lblHeader.TabIndex = 20
        Me.lblHeader.Text = "G-Force Gauge Information"
        '
        'lblModelText
        '
        Me.lblModelText.Location = New System.Drawing.Point(20, 50)
        Me.lblModelText.Name = "lblModelText"
        Me.lblModelText.Size = New System.Drawing.Size(170, 25)
        Me.lblModelText.TabIndex = 0
        Me.lblModelText.Text = "Model"
        '
        'lblModel
        '
        Me.lblModel.Location = New System.Drawing.Point(200, 50)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(300, 25)
        Me.lblModel.TabIndex = 1
        Me.lblModel.Text = "-"
        '
        'lblLabelText
        '
        Me.lblLabelText.Location = New System.Drawing.Point(20, 80)
        Me.lblLabelText.Name = "lblLabelText"
        Me.lblLabelText.Size = New System.Drawing.Size(170, 25)
        Me.lblLabelText.TabIndex = 2
        Me.lblLabelText.Text = "Label"
        '
        'lblLabel
        '
        Me.lblLabel.Location = New System.Drawing.Point(200, 80)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(300, 25)
        Me.lblLabel.TabIndex = 3
        Me.lblLabel.Text = "-"
        '
        'lblTypeText
        '
        Me.lblTypeText.Location = New System.Drawing.Point(20, 110)
        Me.lblTypeText.Name = "lblTypeText"
        Me.lblTypeText.Size = New System.Drawing.Size(170, 25)
        Me.lblTypeText.TabIndex = 4
        Me.lblTypeText.Text = "Type"
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(200, 110)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(300, 25)
        Me.lblType.TabIndex = 5
        Me.lblType.Text = "-"
        '
        'lblFirmwareText
        '
        Me.lblFirmwareText.Location = New System.Drawing.Point(20, 140)
        Me.lblFirmwareText.Name = "lblFirmwareText"
        Me.lblFirmwareText.Size = New System.Drawing.Size(170, 25)
        Me.lblFirmwareText.TabIndex = 6
        Me.lblFirmwareText.Text = "Firmware"
        '
        'lblFirmware
        '
        Me.lblFirmware.Location = New System.Drawing.Point(200, 140)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(300, 25)
        Me.lblFirmware.TabIndex = 7
        Me.lblFirmware.Text = "-"
        '
        'lblFirmwareDateText
        '
        Me.lblFirmwareDateText.Location = New System.Drawing.Point(20, 170)
        Me.lblFirmwareDateText.Name = "lblFirmwareDateText"
        Me.lblFirmwareDateText.Size = New System.Drawing.Size(170, 25)
        Me.lblFirmwareDateText.TabIndex = 8
        Me.lblFirmwareDateText.Text = "Firmware Date"
        '
        'lblFirmwareDate
        '
        Me.lblFirmwareDate.Location = New System.Drawing.Point(200, 170)
        Me.lblFirmwareDate.Name = "lblFirmwareDate"
        Me.lblFirmwareDate.Size = New System.Drawing.Size(300, 25)
        Me.lblFirmwareDate.TabIndex = 9
        Me.lblFirmwareDate.Text = "-"
        '
        'lblRadioVersionText
        '
        Me.lblRadioVersionText.Location = New System.Drawing.Point(20, 200)
        Me.lblRadioVersionText.Name = "lblRadioVersionText"
        Me.lblRadioVersionText.Size = New System.Drawing.Size(170, 25)
        Me.lblRadioVersionText.TabIndex = 10
        Me.lblRadioVersionText.Text = "Radio Version"
        '
        'lblRadioVersion
        '
        Me.lblRadioVersion.Location = New System.Drawing.Point(200, 200)
        Me.lblRadioVersion.Name = "lblRadioVersion"
        Me.lblRadioVersion.Size = New System.Drawing.Size(300, 25)
        Me.lblRadioVersion.TabIndex = 11
        Me.lblRadioVersion.Text = "-"
        '
        'lblModeText
        '
        Me.lblModeText.Location = New System.Drawing.Point(20, 230)
        Me.lblModeText.Name = "lblModeText"
        Me.lblModeText.Size = New System.Drawing.Size(170, 25)
        Me.lblModeText.TabIndex = 12
        Me.lblModeText.Text = "Mode"
        '
        'lblMode
        '
        Me.lblMode.Location = New System.Drawing.Point(200, 230)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(300, 25)
        Me.lblMode.TabIndex = 13
        Me.lblMode.Text = "-"
        '
        'lblForceUnitsText
        '
        Me.lblForceUnitsText.Location = New System.Drawing.Point(20, 260)
        Me.lblForceUnitsText.Name = "lblForceUnitsText"
        Me.lblForceUnitsText.Size = New System.Drawing.Size(170, 25)
        Me.lblForceUnitsText.TabIndex = 14
        Me.lblForceUnitsText.Text = "Force Units"
        '
        'lblForceUnits
        '
        Me.lblForceUnits.Location = New System.Drawing.Point(200, 260)
        Me.lblForceUnits.Name = "lblForceUnits"
        Me.lblForceUnits.Size = New System.Drawing.Size(300, 25)
        Me.lblForceUnits.TabIndex = 15
        Me.lblForceUnits.Text = "-"
        '
        'lblVelocityUnitsText
        '
        Me.lblVelocityUnitsText.Location = New System.Drawing.Point(20, 290)
        Me.lblVelocityUnitsText.Name = "lblVelocityUnitsText"
        Me.lblVelocityUnitsText.Size = New System.Drawing.Size(170, 25)
        Me.lblVelocityUnitsText.TabIndex = 16
        Me.lblVelocityUnitsText.Text = "Velocity Units"
        '
        'lblVelocityUnits
        '
        Me.lblVelocityUnits.Location = New System.Drawing.Point(200, 290)
        Me.lblVelocityUnits.Name = "lblVelocityUnits"
        Me.lblVelocityUnits.Size = New System.Drawing.Size(300, 25)
        Me.lblVelocityUnits.TabIndex = 17
        Me.lblVelocityUnits.Text = "-"
        '
        'lblTimeoutText
        '
        Me.lblTimeoutText.Location = New System.Drawing.Point(20, 320)
        Me.lblTimeoutText.Name = "lblTimeoutText"
        Me.lblTimeoutText.Size = New System.Drawing.Size(170, 25)
        Me.lblTimeoutText.TabIndex = 18
        Me.lblTimeoutText.Text = "Timeout"
        '
        'lblTimeout
        '
        Me.lblTimeout.Location = New System.Drawing.Point(200, 320)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(300, 25)
        Me.lblTimeout.TabIndex = 19
        Me.lblTimeout.Text = "-"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(400, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 35)
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'DlgGaugeInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 410)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblModelText)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblLabelText)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.lblTypeText)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblFirmwareText)
        Me.Controls.Add(Me.lblFirmware)
        Me.Controls.Add(Me.lblFirmwareDateText)
        Me.Controls.Add(Me.lblFirmwareDate)
        Me.Controls.Add(Me.lblRadioVersionText)
        Me.Controls.Add(Me.lblRadioVersion)
        Me.Controls.Add(Me.lblModeText)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.lblForceUnitsText)
        Me.Controls.Add(Me.lblForceUnits)
        Me.Controls.Add(Me.lblVelocityUnitsText)
        Me.Controls.Add(Me.lblVelocityUnits)
        Me.Controls.Add(Me.lblTimeoutText)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.lblHeader)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgGaugeInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gauge Information"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblModelText As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents lblLabelText As System.Windows.Forms.Label
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents lblTypeText As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblFirmwareText As System.Windows.Forms.Label
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents lblFirmwareDateText As System.Windows.Forms.Label
    Friend WithEvents lblFirmwareDate As System.Windows.Forms.Label
    Friend WithEvents lblRadioVersionText As System.Windows.Forms.Label
    Friend WithEvents lblRadioVersion As System.Windows.Forms.Label
    Friend WithEvents lblModeText As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblForceUnitsText As System.Windows.Forms.Label
    Friend WithEvents lblForceUnits As System.Windows.Forms.Label
    Friend WithEvents lblVelocityUnitsText As System.Windows.Forms.Label
    Friend WithEvents lblVelocityUnits As System.Windows.Forms.Label
    Friend WithEvents lblTimeoutText As System.Windows.Forms.Label
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
