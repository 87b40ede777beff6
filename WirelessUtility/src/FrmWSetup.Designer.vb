<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWSetup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWSetup))
        Me.PnlMainForm = New System.Windows.Forms.Panel()
        Me.PnlBottomForm = New System.Windows.Forms.Panel()
        Me.PnlBaseQueryCount = New System.Windows.Forms.Panel()
        Me.lblBaseQueryCount = New System.Windows.Forms.Label()
        Me.lblFormStatus = New System.Windows.Forms.Label()
        Me.PicOK = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnReset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddWireless = New System.Windows.Forms.ToolStripButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblGRidNotification = New System.Windows.Forms.Label()
        Me.UserControl11 = New Wireless_Utility.UserControl1()
        Me.DGWirelessInfo = New System.Windows.Forms.DataGridView()
        Me.GaugeModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GaugeLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GaugeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Association = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OffsetXY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpanXY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CALLOWXY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CALLHIXY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CALMasterXY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MMInches = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Invert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PnlOption2Wireless = New System.Windows.Forms.Panel()
        Me.rdoOption2_GlobalOutput = New System.Windows.Forms.RadioButton()
        Me.PnlOption1Wireless = New System.Windows.Forms.Panel()
        Me.rdoOption1_GlobalOutput = New System.Windows.Forms.RadioButton()
        Me.PnlStandardWireless = New System.Windows.Forms.Panel()
        Me.rdoStandard_GlobalOutput = New System.Windows.Forms.RadioButton()
        Me.btnOutputFormat = New System.Windows.Forms.Button()
        Me.lblOutputFormat = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnBaseInformation = New System.Windows.Forms.Button()
        Me.btnWirelessGaugeInfo = New System.Windows.Forms.Button()
        Me.PnlWirelessGaugeIcons = New System.Windows.Forms.Panel()
        Me.Pic900Mzh = New System.Windows.Forms.PictureBox()
        Me.PicLock = New System.Windows.Forms.PictureBox()
        Me.lblBaseRFChannel = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblMobileRFChannel = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblPANID = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblMobileModuleID = New System.Windows.Forms.Label()
        Me.lblMobileModelNumber = New System.Windows.Forms.Label()
        Me.lblMobileSerial = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBaseStationID = New System.Windows.Forms.Label()
        Me.lblbaseserial = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblBaseFirmwareVersion = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PnlFrmTop = New System.Windows.Forms.Panel()
        Me.btnSwtichModes = New System.Windows.Forms.Button()
        Me.btnCOMWindow = New System.Windows.Forms.Button()
        Me.btnMasterFile2 = New System.Windows.Forms.Button()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblXGaugeTitle = New System.Windows.Forms.Label()
        Me.PnlMainForm.SuspendLayout()
        Me.PnlBottomForm.SuspendLayout()
        Me.PnlBaseQueryCount.SuspendLayout()
        CType(Me.PicOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGWirelessInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PnlOption2Wireless.SuspendLayout()
        Me.PnlOption1Wireless.SuspendLayout()
        Me.PnlStandardWireless.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnlWirelessGaugeIcons.SuspendLayout()
        CType(Me.Pic900Mzh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFrmTop.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlMainForm
        '
        Me.PnlMainForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMainForm.Controls.Add(Me.PnlBottomForm)
        Me.PnlMainForm.Controls.Add(Me.ToolStrip1)
        Me.PnlMainForm.Controls.Add(Me.Panel3)
        Me.PnlMainForm.Controls.Add(Me.Panel2)
        Me.PnlMainForm.Controls.Add(Me.Panel1)
        Me.PnlMainForm.Controls.Add(Me.PnlFrmTop)
        Me.PnlMainForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMainForm.Location = New System.Drawing.Point(0, 0)
        Me.PnlMainForm.Name = "PnlMainForm"
        Me.PnlMainForm.Size = New System.Drawing.Size(1200, 881)
        Me.PnlMainForm.TabIndex = 0
        '
        'PnlBottomForm
        '
        Me.PnlBottomForm.Controls.Add(Me.PnlBaseQueryCount)
        Me.PnlBottomForm.Controls.Add(Me.lblFormStatus)
        Me.PnlBottomForm.Controls.Add(Me.PicOK)
        Me.PnlBottomForm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottomForm.Location = New System.Drawing.Point(0, 826)
        Me.PnlBottomForm.Name = "PnlBottomForm"
        Me.PnlBottomForm.Size = New System.Drawing.Size(1198, 53)
        Me.PnlBottomForm.TabIndex = 7
        '
        'PnlBaseQueryCount
        '
        Me.PnlBaseQueryCount.Controls.Add(Me.lblBaseQueryCount)
        Me.PnlBaseQueryCount.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlBaseQueryCount.Location = New System.Drawing.Point(986, 0)
        Me.PnlBaseQueryCount.Name = "PnlBaseQueryCount"
        Me.PnlBaseQueryCount.Size = New System.Drawing.Size(212, 53)
        Me.PnlBaseQueryCount.TabIndex = 18
        '
        'lblBaseQueryCount
        '
        Me.lblBaseQueryCount.AutoSize = True
        Me.lblBaseQueryCount.Location = New System.Drawing.Point(15, 20)
        Me.lblBaseQueryCount.Name = "lblBaseQueryCount"
        Me.lblBaseQueryCount.Size = New System.Drawing.Size(14, 20)
        Me.lblBaseQueryCount.TabIndex = 0
        Me.lblBaseQueryCount.Text = "-"
        '
        'lblFormStatus
        '
        Me.lblFormStatus.AutoSize = True
        Me.lblFormStatus.Location = New System.Drawing.Point(53, 20)
        Me.lblFormStatus.Name = "lblFormStatus"
        Me.lblFormStatus.Size = New System.Drawing.Size(29, 20)
        Me.lblFormStatus.TabIndex = 17
        Me.lblFormStatus.Text = "----"
        '
        'PicOK
        '
        Me.PicOK.Image = My.Resources.Resources.icons8_ok_40
        Me.PicOK.Location = New System.Drawing.Point(3, 3)
        Me.PicOK.Name = "PicOK"
        Me.PicOK.Size = New System.Drawing.Size(44, 44)
        Me.PicOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicOK.TabIndex = 16
        Me.PicOK.TabStop = False
        Me.PicOK.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReset, Me.ToolStripSeparator1, Me.btnAddWireless})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 59)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1198, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnReset
        '
        Me.btnReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReset.Image = My.Resources.Resources.XU_XG_Reset
        Me.btnReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(23, 22)
        Me.btnReset.Text = "ToolStripButton1"
        Me.btnReset.ToolTipText = "Reset Program"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAddWireless
        '
        Me.btnAddWireless.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddWireless.Enabled = False
        Me.btnAddWireless.Image = My.Resources.Resources.XU_Add_24
        Me.btnAddWireless.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddWireless.Name = "btnAddWireless"
        Me.btnAddWireless.Size = New System.Drawing.Size(23, 22)
        Me.btnAddWireless.Text = "AddWireless"
        Me.btnAddWireless.ToolTipText = "Add Wireless Gauge"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblGRidNotification)
        Me.Panel3.Controls.Add(Me.UserControl11)
        Me.Panel3.Controls.Add(Me.DGWirelessInfo)
        Me.Panel3.Location = New System.Drawing.Point(12, 442)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1176, 369)
        Me.Panel3.TabIndex = 5
        '
        'lblGRidNotification
        '
        Me.lblGRidNotification.AutoSize = True
        Me.lblGRidNotification.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGRidNotification.Location = New System.Drawing.Point(113, 177)
        Me.lblGRidNotification.Name = "lblGRidNotification"
        Me.lblGRidNotification.Size = New System.Drawing.Size(935, 29)
        Me.lblGRidNotification.TabIndex = 0
        Me.lblGRidNotification.Text = "Please send a signal from a Wireless Gauge to the Wireless Base to populate grid........"
        '
        'UserControl11
        '
        Me.UserControl11.Location = New System.Drawing.Point(534, 152)
        Me.UserControl11.Margin = New System.Windows.Forms.Padding(21, 28, 21, 28)
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.rr = 0
        Me.UserControl11.Size = New System.Drawing.Size(74, 77)
        Me.UserControl11.TabIndex = 43
        Me.UserControl11.Visible = False
        '
        'DGWirelessInfo
        '
        Me.DGWirelessInfo.AllowUserToAddRows = False
        Me.DGWirelessInfo.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGWirelessInfo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGWirelessInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGWirelessInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GaugeModel, Me.GaugeLabel, Me.GaugeID, Me.Association, Me.OffsetXY, Me.SpanXY, Me.CALLOWXY, Me.CALLHIXY, Me.CALMasterXY, Me.MMInches, Me.Invert})
        Me.DGWirelessInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.DGWirelessInfo.Location = New System.Drawing.Point(0, 0)
        Me.DGWirelessInfo.Name = "DGWirelessInfo"
        Me.DGWirelessInfo.ReadOnly = True
        Me.DGWirelessInfo.Size = New System.Drawing.Size(1168, 367)
        Me.DGWirelessInfo.TabIndex = 0
        '
        'GaugeModel
        '
        Me.GaugeModel.Frozen = True
        Me.GaugeModel.HeaderText = "Gauge Model"
        Me.GaugeModel.Name = "GaugeModel"
        Me.GaugeModel.ReadOnly = True
        Me.GaugeModel.Width = 140
        '
        'GaugeLabel
        '
        Me.GaugeLabel.Frozen = True
        Me.GaugeLabel.HeaderText = "Gauge Label"
        Me.GaugeLabel.Name = "GaugeLabel"
        Me.GaugeLabel.ReadOnly = True
        Me.GaugeLabel.Width = 140
        '
        'GaugeID
        '
        Me.GaugeID.Frozen = True
        Me.GaugeID.HeaderText = "Gauge ID"
        Me.GaugeID.Name = "GaugeID"
        Me.GaugeID.ReadOnly = True
        Me.GaugeID.Width = 149
        '
        'Association
        '
        Me.Association.Frozen = True
        Me.Association.HeaderText = "Association"
        Me.Association.Name = "Association"
        Me.Association.ReadOnly = True
        '
        'OffsetXY
        '
        Me.OffsetXY.Frozen = True
        Me.OffsetXY.HeaderText = "Offset (XY)"
        Me.OffsetXY.Name = "OffsetXY"
        Me.OffsetXY.ReadOnly = True
        Me.OffsetXY.Width = 140
        '
        'SpanXY
        '
        Me.SpanXY.Frozen = True
        Me.SpanXY.HeaderText = "Span (X/Y)"
        Me.SpanXY.Name = "SpanXY"
        Me.SpanXY.ReadOnly = True
        Me.SpanXY.Width = 140
        '
        'CALLOWXY
        '
        Me.CALLOWXY.Frozen = True
        Me.CALLOWXY.HeaderText = "CAL LOW (XY)"
        Me.CALLOWXY.Name = "CALLOWXY"
        Me.CALLOWXY.ReadOnly = True
        Me.CALLOWXY.Width = 140
        '
        'CALLHIXY
        '
        Me.CALLHIXY.Frozen = True
        Me.CALLHIXY.HeaderText = "CAL High (X/Y)"
        Me.CALLHIXY.Name = "CALLHIXY"
        Me.CALLHIXY.ReadOnly = True
        Me.CALLHIXY.Width = 140
        '
        'CALMasterXY
        '
        Me.CALMasterXY.Frozen = True
        Me.CALMasterXY.HeaderText = "CAL Master (X/Y)"
        Me.CALMasterXY.Name = "CALMasterXY"
        Me.CALMasterXY.ReadOnly = True
        Me.CALMasterXY.Width = 180
        '
        'MMInches
        '
        Me.MMInches.Frozen = True
        Me.MMInches.HeaderText = "(MM/Inches)"
        Me.MMInches.Name = "MMInches"
        Me.MMInches.ReadOnly = True
        Me.MMInches.Width = 140
        '
        'Invert
        '
        Me.Invert.Frozen = True
        Me.Invert.HeaderText = "Invert (+/-)"
        Me.Invert.Name = "Invert"
        Me.Invert.ReadOnly = True
        Me.Invert.Width = 140
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PnlOption2Wireless)
        Me.Panel2.Controls.Add(Me.PnlOption1Wireless)
        Me.Panel2.Controls.Add(Me.PnlStandardWireless)
        Me.Panel2.Controls.Add(Me.btnOutputFormat)
        Me.Panel2.Controls.Add(Me.lblOutputFormat)
        Me.Panel2.Location = New System.Drawing.Point(12, 262)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1176, 174)
        Me.Panel2.TabIndex = 4
        '
        'PnlOption2Wireless
        '
        Me.PnlOption2Wireless.Controls.Add(Me.rdoOption2_GlobalOutput)
        Me.PnlOption2Wireless.Location = New System.Drawing.Point(44, 131)
        Me.PnlOption2Wireless.Name = "PnlOption2Wireless"
        Me.PnlOption2Wireless.Size = New System.Drawing.Size(540, 31)
        Me.PnlOption2Wireless.TabIndex = 25
        '
        'rdoOption2_GlobalOutput
        '
        Me.rdoOption2_GlobalOutput.AutoSize = True
        Me.rdoOption2_GlobalOutput.Checked = True
        Me.rdoOption2_GlobalOutput.Location = New System.Drawing.Point(10, 4)
        Me.rdoOption2_GlobalOutput.Name = "rdoOption2_GlobalOutput"
        Me.rdoOption2_GlobalOutput.Size = New System.Drawing.Size(530, 24)
        Me.rdoOption2_GlobalOutput.TabIndex = 5
        Me.rdoOption2_GlobalOutput.TabStop = True
        Me.rdoOption2_GlobalOutput.Text = "Option 2: Wireless Base Global Output Format (ex: Reading, Gauge ID)"
        Me.rdoOption2_GlobalOutput.UseVisualStyleBackColor = True
        '
        'PnlOption1Wireless
        '
        Me.PnlOption1Wireless.Controls.Add(Me.rdoOption1_GlobalOutput)
        Me.PnlOption1Wireless.Location = New System.Drawing.Point(44, 89)
        Me.PnlOption1Wireless.Name = "PnlOption1Wireless"
        Me.PnlOption1Wireless.Size = New System.Drawing.Size(897, 36)
        Me.PnlOption1Wireless.TabIndex = 24
        '
        'rdoOption1_GlobalOutput
        '
        Me.rdoOption1_GlobalOutput.AutoSize = True
        Me.rdoOption1_GlobalOutput.Location = New System.Drawing.Point(10, 3)
        Me.rdoOption1_GlobalOutput.Name = "rdoOption1_GlobalOutput"
        Me.rdoOption1_GlobalOutput.Size = New System.Drawing.Size(876, 24)
        Me.rdoOption1_GlobalOutput.TabIndex = 4
        Me.rdoOption1_GlobalOutput.TabStop = True
        Me.rdoOption1_GlobalOutput.Text = "Option 1: Wireless Base Global Output Format (ex: Reading, Gauge ID, Measurement " &
    "Unit, Battery Life, Signal Strength)"
        Me.rdoOption1_GlobalOutput.UseVisualStyleBackColor = True
        '
        'PnlStandardWireless
        '
        Me.PnlStandardWireless.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlStandardWireless.Controls.Add(Me.rdoStandard_GlobalOutput)
        Me.PnlStandardWireless.Location = New System.Drawing.Point(44, 45)
        Me.PnlStandardWireless.Name = "PnlStandardWireless"
        Me.PnlStandardWireless.Size = New System.Drawing.Size(468, 38)
        Me.PnlStandardWireless.TabIndex = 23
        '
        'rdoStandard_GlobalOutput
        '
        Me.rdoStandard_GlobalOutput.AutoSize = True
        Me.rdoStandard_GlobalOutput.Location = New System.Drawing.Point(12, 3)
        Me.rdoStandard_GlobalOutput.Name = "rdoStandard_GlobalOutput"
        Me.rdoStandard_GlobalOutput.Size = New System.Drawing.Size(454, 24)
        Me.rdoStandard_GlobalOutput.TabIndex = 3
        Me.rdoStandard_GlobalOutput.TabStop = True
        Me.rdoStandard_GlobalOutput.Text = "Standard Wireless Base Global Output Format (ex: Reading)"
        Me.rdoStandard_GlobalOutput.UseVisualStyleBackColor = True
        '
        'btnOutputFormat
        '
        Me.btnOutputFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOutputFormat.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnOutputFormat.Location = New System.Drawing.Point(1132, 111)
        Me.btnOutputFormat.Name = "btnOutputFormat"
        Me.btnOutputFormat.Size = New System.Drawing.Size(36, 39)
        Me.btnOutputFormat.TabIndex = 22
        Me.btnOutputFormat.UseVisualStyleBackColor = True
        '
        'lblOutputFormat
        '
        Me.lblOutputFormat.AutoSize = True
        Me.lblOutputFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputFormat.Location = New System.Drawing.Point(12, 13)
        Me.lblOutputFormat.Name = "lblOutputFormat"
        Me.lblOutputFormat.Size = New System.Drawing.Size(166, 29)
        Me.lblOutputFormat.TabIndex = 2
        Me.lblOutputFormat.Text = "Output Format"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnBaseInformation)
        Me.Panel1.Controls.Add(Me.btnWirelessGaugeInfo)
        Me.Panel1.Controls.Add(Me.PnlWirelessGaugeIcons)
        Me.Panel1.Controls.Add(Me.lblBaseRFChannel)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.lblMobileRFChannel)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.lblPANID)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.lblMobileModuleID)
        Me.Panel1.Controls.Add(Me.lblMobileModelNumber)
        Me.Panel1.Controls.Add(Me.lblMobileSerial)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblBaseStationID)
        Me.Panel1.Controls.Add(Me.lblbaseserial)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.lblBaseFirmwareVersion)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(12, 87)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1176, 158)
        Me.Panel1.TabIndex = 3
        '
        'btnBaseInformation
        '
        Me.btnBaseInformation.Image = My.Resources.Resources.WU_Info_min
        Me.btnBaseInformation.Location = New System.Drawing.Point(303, 11)
        Me.btnBaseInformation.Name = "btnBaseInformation"
        Me.btnBaseInformation.Size = New System.Drawing.Size(33, 31)
        Me.btnBaseInformation.TabIndex = 25
        Me.btnBaseInformation.UseVisualStyleBackColor = True
        '
        'btnWirelessGaugeInfo
        '
        Me.btnWirelessGaugeInfo.Image = My.Resources.Resources.WU_Info_min
        Me.btnWirelessGaugeInfo.Location = New System.Drawing.Point(795, 7)
        Me.btnWirelessGaugeInfo.Name = "btnWirelessGaugeInfo"
        Me.btnWirelessGaugeInfo.Size = New System.Drawing.Size(33, 31)
        Me.btnWirelessGaugeInfo.TabIndex = 24
        Me.btnWirelessGaugeInfo.UseVisualStyleBackColor = True
        Me.btnWirelessGaugeInfo.Visible = False
        '
        'PnlWirelessGaugeIcons
        '
        Me.PnlWirelessGaugeIcons.Controls.Add(Me.Pic900Mzh)
        Me.PnlWirelessGaugeIcons.Controls.Add(Me.PicLock)
        Me.PnlWirelessGaugeIcons.Location = New System.Drawing.Point(953, 5)
        Me.PnlWirelessGaugeIcons.Name = "PnlWirelessGaugeIcons"
        Me.PnlWirelessGaugeIcons.Size = New System.Drawing.Size(220, 33)
        Me.PnlWirelessGaugeIcons.TabIndex = 22
        '
        'Pic900Mzh
        '
        Me.Pic900Mzh.Image = My.Resources.Resources.XU_900Mhz_24
        Me.Pic900Mzh.Location = New System.Drawing.Point(189, 0)
        Me.Pic900Mzh.Name = "Pic900Mzh"
        Me.Pic900Mzh.Size = New System.Drawing.Size(28, 26)
        Me.Pic900Mzh.TabIndex = 1
        Me.Pic900Mzh.TabStop = False
        Me.Pic900Mzh.Visible = False
        '
        'PicLock
        '
        Me.PicLock.Image = My.Resources.Resources.XU_Lock_24
        Me.PicLock.Location = New System.Drawing.Point(159, 1)
        Me.PicLock.Name = "PicLock"
        Me.PicLock.Size = New System.Drawing.Size(24, 29)
        Me.PicLock.TabIndex = 0
        Me.PicLock.TabStop = False
        Me.PicLock.Visible = False
        '
        'lblBaseRFChannel
        '
        Me.lblBaseRFChannel.AutoSize = True
        Me.lblBaseRFChannel.Location = New System.Drawing.Point(1068, 108)
        Me.lblBaseRFChannel.Name = "lblBaseRFChannel"
        Me.lblBaseRFChannel.Size = New System.Drawing.Size(14, 20)
        Me.lblBaseRFChannel.TabIndex = 21
        Me.lblBaseRFChannel.Text = "-"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(910, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 20)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Base RF Channel"
        '
        'lblMobileRFChannel
        '
        Me.lblMobileRFChannel.AutoSize = True
        Me.lblMobileRFChannel.Location = New System.Drawing.Point(1068, 74)
        Me.lblMobileRFChannel.Name = "lblMobileRFChannel"
        Me.lblMobileRFChannel.Size = New System.Drawing.Size(14, 20)
        Me.lblMobileRFChannel.TabIndex = 19
        Me.lblMobileRFChannel.Text = "-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(910, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 20)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Mobile RF Channel"
        '
        'lblPANID
        '
        Me.lblPANID.AutoSize = True
        Me.lblPANID.Location = New System.Drawing.Point(1068, 44)
        Me.lblPANID.Name = "lblPANID"
        Me.lblPANID.Size = New System.Drawing.Size(14, 20)
        Me.lblPANID.TabIndex = 17
        Me.lblPANID.Text = "-"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(910, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 20)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "PAN ID"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(487, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(310, 29)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Wireless Gauge Information"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(14, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(293, 29)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Wireless Base Information"
        '
        'lblMobileModuleID
        '
        Me.lblMobileModuleID.AutoSize = True
        Me.lblMobileModuleID.Location = New System.Drawing.Point(657, 44)
        Me.lblMobileModuleID.Name = "lblMobileModuleID"
        Me.lblMobileModuleID.Size = New System.Drawing.Size(14, 20)
        Me.lblMobileModuleID.TabIndex = 14
        Me.lblMobileModuleID.Text = "-"
        '
        'lblMobileModelNumber
        '
        Me.lblMobileModelNumber.AutoSize = True
        Me.lblMobileModelNumber.Location = New System.Drawing.Point(657, 108)
        Me.lblMobileModelNumber.Name = "lblMobileModelNumber"
        Me.lblMobileModelNumber.Size = New System.Drawing.Size(14, 20)
        Me.lblMobileModelNumber.TabIndex = 13
        Me.lblMobileModelNumber.Text = "-"
        '
        'lblMobileSerial
        '
        Me.lblMobileSerial.AutoSize = True
        Me.lblMobileSerial.Location = New System.Drawing.Point(657, 74)
        Me.lblMobileSerial.Name = "lblMobileSerial"
        Me.lblMobileSerial.Size = New System.Drawing.Size(14, 20)
        Me.lblMobileSerial.TabIndex = 12
        Me.lblMobileSerial.Text = "-"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(499, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 20)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Gauge Number"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(499, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Serial Number"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(499, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Gauge ID"
        '
        'lblBaseStationID
        '
        Me.lblBaseStationID.AutoSize = True
        Me.lblBaseStationID.Location = New System.Drawing.Point(162, 108)
        Me.lblBaseStationID.Name = "lblBaseStationID"
        Me.lblBaseStationID.Size = New System.Drawing.Size(14, 20)
        Me.lblBaseStationID.TabIndex = 8
        Me.lblBaseStationID.Text = "-"
        '
        'lblbaseserial
        '
        Me.lblbaseserial.AutoSize = True
        Me.lblbaseserial.Location = New System.Drawing.Point(162, 44)
        Me.lblbaseserial.Name = "lblbaseserial"
        Me.lblbaseserial.Size = New System.Drawing.Size(14, 20)
        Me.lblbaseserial.TabIndex = 7
        Me.lblbaseserial.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Station ID"
        '
        'lblBaseFirmwareVersion
        '
        Me.lblBaseFirmwareVersion.AutoSize = True
        Me.lblBaseFirmwareVersion.Location = New System.Drawing.Point(162, 74)
        Me.lblBaseFirmwareVersion.Name = "lblBaseFirmwareVersion"
        Me.lblBaseFirmwareVersion.Size = New System.Drawing.Size(14, 20)
        Me.lblBaseFirmwareVersion.TabIndex = 5
        Me.lblBaseFirmwareVersion.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Serial Number"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Firmware Version"
        '
        'PnlFrmTop
        '
        Me.PnlFrmTop.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PnlFrmTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFrmTop.Controls.Add(Me.btnSwtichModes)
        Me.PnlFrmTop.Controls.Add(Me.btnCOMWindow)
        Me.PnlFrmTop.Controls.Add(Me.btnMasterFile2)
        Me.PnlFrmTop.Controls.Add(Me.btnInfo)
        Me.PnlFrmTop.Controls.Add(Me.PictureBox2)
        Me.PnlFrmTop.Controls.Add(Me.btnClose)
        Me.PnlFrmTop.Controls.Add(Me.lblXGaugeTitle)
        Me.PnlFrmTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlFrmTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlFrmTop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PnlFrmTop.Name = "PnlFrmTop"
        Me.PnlFrmTop.Size = New System.Drawing.Size(1198, 59)
        Me.PnlFrmTop.TabIndex = 2
        '
        'btnSwtichModes
        '
        Me.btnSwtichModes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSwtichModes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwtichModes.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnSwtichModes.Image = My.Resources.Resources.XU_Main_Switch_24
        Me.btnSwtichModes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSwtichModes.Location = New System.Drawing.Point(1061, 3)
        Me.btnSwtichModes.Name = "btnSwtichModes"
        Me.btnSwtichModes.Size = New System.Drawing.Size(40, 23)
        Me.btnSwtichModes.TabIndex = 26
        Me.btnSwtichModes.UseVisualStyleBackColor = True
        Me.btnSwtichModes.Visible = False
        '
        'btnCOMWindow
        '
        Me.btnCOMWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCOMWindow.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCOMWindow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCOMWindow.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnCOMWindow.Image = My.Resources.Resources.GU_COMWindow
        Me.btnCOMWindow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCOMWindow.Location = New System.Drawing.Point(1035, 3)
        Me.btnCOMWindow.Name = "btnCOMWindow"
        Me.btnCOMWindow.Size = New System.Drawing.Size(24, 23)
        Me.btnCOMWindow.TabIndex = 25
        Me.btnCOMWindow.UseVisualStyleBackColor = False
        Me.btnCOMWindow.Visible = False
        '
        'btnMasterFile2
        '
        Me.btnMasterFile2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMasterFile2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasterFile2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnMasterFile2.Image = My.Resources.Resources.GU_Tune_24
        Me.btnMasterFile2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMasterFile2.Location = New System.Drawing.Point(1107, 3)
        Me.btnMasterFile2.Name = "btnMasterFile2"
        Me.btnMasterFile2.Size = New System.Drawing.Size(24, 23)
        Me.btnMasterFile2.TabIndex = 24
        Me.btnMasterFile2.UseVisualStyleBackColor = True
        Me.btnMasterFile2.Visible = False
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfo.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnInfo.Image = CType(resources.GetObject("btnInfo.Image"), System.Drawing.Image)
        Me.btnInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnInfo.Location = New System.Drawing.Point(1137, 3)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(24, 23)
        Me.btnInfo.TabIndex = 23
        Me.btnInfo.UseVisualStyleBackColor = True
        Me.btnInfo.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.Wireless_Gauge_50
        Me.PictureBox2.Location = New System.Drawing.Point(3, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 35)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 22
        Me.PictureBox2.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.Image = My.Resources.Resources.WU_Close24
        Me.btnClose.Location = New System.Drawing.Point(1172, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(22, 27)
        Me.btnClose.TabIndex = 21
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblXGaugeTitle
        '
        Me.lblXGaugeTitle.AutoSize = True
        Me.lblXGaugeTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXGaugeTitle.Location = New System.Drawing.Point(60, 7)
        Me.lblXGaugeTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXGaugeTitle.Name = "lblXGaugeTitle"
        Me.lblXGaugeTitle.Size = New System.Drawing.Size(437, 31)
        Me.lblXGaugeTitle.TabIndex = 0
        Me.lblXGaugeTitle.Text = "Gauge Settings -  Wireless Gauges"
        '
        'FrmWSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 881)
        Me.Controls.Add(Me.PnlMainForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmWSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmWSetup"
        Me.TopMost = True
        Me.PnlMainForm.ResumeLayout(False)
        Me.PnlMainForm.PerformLayout()
        Me.PnlBottomForm.ResumeLayout(False)
        Me.PnlBottomForm.PerformLayout()
        Me.PnlBaseQueryCount.ResumeLayout(False)
        Me.PnlBaseQueryCount.PerformLayout()
        CType(Me.PicOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGWirelessInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PnlOption2Wireless.ResumeLayout(False)
        Me.PnlOption2Wireless.PerformLayout()
        Me.PnlOption1Wireless.ResumeLayout(False)
        Me.PnlOption1Wireless.PerformLayout()
        Me.PnlStandardWireless.ResumeLayout(False)
        Me.PnlStandardWireless.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlWirelessGaugeIcons.ResumeLayout(False)
        CType(Me.Pic900Mzh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFrmTop.ResumeLayout(False)
        Me.PnlFrmTop.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
