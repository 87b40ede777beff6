<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgWChannelUpdate
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblCurrentChannelText = New System.Windows.Forms.Label()
        Me.lblCurrentChannel = New System.Windows.Forms.Label()
        Me.lblNewChannelText = New System.Windows.Forms.Label()
        Me.CboRFChannel = New System.Windows.Forms.ComboBox()
        Me.lblChannelStatus = New System.Windows.Forms.Label()
        Me.btnUpdateChannel = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCurrentChannelText
        '
        Me.lblCurrentChannelText.AutoSize = True
        Me.lblCurrentChannelText.Location = New System.Drawing.Point(20, 20)
        Me.lblCurrentChannelText.Name = "lblCurrentChannelText"
        Me.lblCurrentChannelText.Size = New System.Drawing.Size(150, 20)
        Me.lblCurrentChannelText.TabIndex = 0
        Me.lblCurrentChannelText.Text = "Base RF Channel"
        '
        'lblCurrentChannel
        '
        Me.lblCurrentChannel.AutoSize = True
        Me.lblCurrentChannel.Location = New System.Drawing.Point(220, 20)
        Me.lblCurrentChannel.Name = "lblCurrentChannel"
        Me.lblCurrentChannel.Size = New System.Drawing.Size(14, 20)
        Me.lblCurrentChannel.TabIndex = 1
        Me.lblCurrentChannel.Text = "-"
        '
        'lblNewChannelText
        '
        Me.lblNewChannelText.AutoSize = True
        Me.lblNewChannelText.Location = New System.Drawing.Point(20, 60)
        Me.lblNewChannelText.Name = "lblNewChannelText"
        Me.lblNewChannelText.Size = New System.Drawing.Size(160, 20)
        Me.lblNewChannelText.TabIndex = 2
        Me.lblNewChannelText.Text = "New RF Channel"
        '
        'CboRFChannel
        '
        Me.CboRFChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRFChannel.FormattingEnabled = True
        Me.CboRFChannel.Items.AddRange(New Object() {"11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26"})
        Me.CboRFChannel.Location = New System.Drawing.Point(220, 57)
        Me.CboRFChannel.Name = "CboRFChannel"
        Me.CboRFChannel.Size = New System.Drawing.Size(100, 28)
        Me.CboRFChannel.TabIndex = 3
        '
        'lblChannelStatus
        '
        Me.lblChannelStatus.Location = New System.Drawing.Point(20, 100)
        Me.lblChannelStatus.Name = "lblChannelStatus"
        Me.lblChannelStatus.Size = New System.Drawing.Size(400, 50)
        Me.lblChannelStatus.TabIndex = 4
        '
        'btnUpdateChannel
        '
        Me.btnUpdateChannel.Location = New System.Drawing.Point(200, 160)
        Me.btnUpdateChannel.Name = "btnUpdateChannel"
        Me.btnUpdateChannel.Size = New System.Drawing.Size(110, 35)
        Me.btnUpdateChannel.TabIndex = 5
        Me.btnUpdateChannel.Text = "Update"
        Me.btnUpdateChannel.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(320, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 35)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DlgWChannelUpdate
        '
        Me.AcceptButton = Me.btnUpdateChannel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 210)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdateChannel)
        Me.Controls.Add(Me.lblChannelStatus)
        Me.Controls.Add(Me.CboRFChannel)
        Me.Controls.Add(Me.lblNewChannelText)
        Me.Controls.Add(Me.lblCurrentChannel)
        Me.Controls.Add(Me.lblCurrentChannelText)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgWChannelUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wireless Base RF Channel"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCurrentChannelText As System.Windows.Forms.Label
    Friend WithEvents lblCurrentChannel As System.Windows.Forms.Label
    Friend WithEvents lblNewChannelText As System.Windows.Forms.Label
    Friend WithEvents CboRFChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lblChannelStatus As System.Windows.Forms.Label
    Friend WithEvents btnUpdateChannel As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
