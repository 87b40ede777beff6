Partial Class FrmXGaugeEdit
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea11 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UserControl14 = New Wireless_Utility.UserControl1()
        Me.btnbrowse = New System.Windows.Forms.Button()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlDataReadings = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblZeroReading = New System.Windows.Forms.Label()
        Me.btnZero = New System.Windows.Forms.Button()
        Me.lblReadingHeader1 = New System.Windows.Forms.Label()
        Me.lblReadingHeader2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PnlGaugeDiagnostics = New System.Windows.Forms.Panel()
        Me.lblbatteryPercentage = New System.Windows.Forms.Label()
        Me.lblGaugeCurrentPosition = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblBatteryLevel = New System.Windows.Forms.Label()
        Me.lblDateTimeData = New System.Windows.Forms.Label()
        Me.lblBatteryLevelData = New System.Windows.Forms.Label()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me.PnlGaugeInformation = New System.Windows.Forms.Panel()
        Me.lblFormwareVersionDateData = New System.Windows.Forms.Label()
        Me.lblFirmwareHeader = New System.Windows.Forms.Label()
        Me.lblFirmwareVersionData = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblGaugeLable = New System.Windows.Forms.Label()
        Me.lblFirmwareVersionHeader = New System.Windows.Forms.Label()
        Me.lblGaugeLabelData = New System.Windows.Forms.Label()
        Me.lblGaugeModel = New System.Windows.Forms.Label()
        Me.lblGaugeModelData = New System.Windows.Forms.Label()
        Me.lblGaugeUnits = New System.Windows.Forms.Label()
        Me.lblGaugeUnitData = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlTimeAtLevel = New System.Windows.Forms.Panel()
        Me.BtnTimeAtLevelActive = New System.Windows.Forms.Button()
        Me.PnlTimeAtLevelOptions = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDwellTime = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtStartOffset = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtLevelSensitivity = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnTimeAtLevelUpload = New System.Windows.Forms.Button()
        Me.PnlSettings = New System.Windows.Forms.Panel()
        Me.UserControl11 = New Wireless_Utility.UserControl1()
        Me.lblLimitHI = New System.Windows.Forms.Label()
        Me.txtGaugeLabel = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtOffsetGap = New System.Windows.Forms.TextBox()
        Me.lblOffsetLabelGap = New System.Windows.Forms.Label()
        Me.txtOffsetFlush = New System.Windows.Forms.TextBox()
        Me.lblOffsetLabelFlush = New System.Windows.Forms.Label()
        Me.lblZeroGap = New System.Windows.Forms.Label()
        Me.lblZeroFlush = New System.Windows.Forms.Label()
        Me.ChkZeroGap = New System.Windows.Forms.CheckBox()
        Me.chkZero = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnGaugeSettings = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSleepON_Off = New System.Windows.Forms.Label()
        Me.chkSleepON = New System.Windows.Forms.CheckBox()
        Me.txtLimitNeg = New System.Windows.Forms.TextBox()
        Me.ChkZeroLockON = New System.Windows.Forms.CheckBox()
        Me.CboTimeOut = New System.Windows.Forms.ComboBox()
        Me.txtGaugeLabelValue = New System.Windows.Forms.TextBox()
        Me.CboDirection = New System.Windows.Forms.ComboBox()
        Me.ChkToleranceON = New System.Windows.Forms.CheckBox()
        Me.lblCountDirection = New System.Windows.Forms.Label()
        Me.lblLimitLow = New System.Windows.Forms.Label()
        Me.lblTimeOut = New System.Windows.Forms.Label()
        Me.lblGaugeLabel = New System.Windows.Forms.Label()
        Me.lblTolerance = New System.Windows.Forms.Label()
        Me.lblZeroLock = New System.Windows.Forms.Label()
        Me.PnlGaugeDisplay = New System.Windows.Forms.Panel()
        Me.btnSyncTime = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ChkScreenAutoFlip = New System.Windows.Forms.CheckBox()
        Me.ChkScreenRotation = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnDidplay = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.CboUnits = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkInvert = New System.Windows.Forms.CheckBox()
        Me.PnlGaugeCommunication = New System.Windows.Forms.Panel()
        Me.PnlChartDisplay = New System.Windows.Forms.Panel()
        Me.chtLiveReadings = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCommunicationACK_NAK = New System.Windows.Forms.Label()
        Me.lblSerialNumberIncluded = New System.Windows.Forms.Label()
        Me.lblEOL = New System.Windows.Forms.Label()
        Me.chkCOMON = New System.Windows.Forms.CheckBox()
        Me.chkSerialON = New System.Windows.Forms.CheckBox()
        Me.cboEOL = New System.Windows.Forms.ComboBox()
        Me.btnGaugeCommunication = New System.Windows.Forms.Button()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlGaugeReadings = New System.Windows.Forms.Panel()
        Me.GridViewXGaugeData = New System.Windows.Forms.DataGridView()
        Me.DT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reading1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reading2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatteryLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlTopGaugeExport = New System.Windows.Forms.Panel()
        Me.PicSliderOff = New System.Windows.Forms.PictureBox()
        Me.lblAutoReadOnOff = New System.Windows.Forms.Label()
        Me.lblAutoRead = New System.Windows.Forms.Label()
        Me.lblReadingsArea = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.PnlFormBottom = New System.Windows.Forms.Panel()
        Me.lblFormStatus = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProgressBar = New CircularProgressBar.CircularProgressBar()
        Me.PnlForm = New System.Windows.Forms.Panel()
        Me.PnlMainToolbar = New System.Windows.Forms.Panel()
        Me.ToolSettings = New System.Windows.Forms.ToolStrip()
        Me.GaugeDisplay = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GaugeSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.GaugeDataSent = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.GaugeTimer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PnlBottomForm = New System.Windows.Forms.Panel()
        Me.PicNotificationOK = New System.Windows.Forms.PictureBox()
        Me.lblUploadMessage = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.PnlToolBar = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnReset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInfo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUploadSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDownloadSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUSBConnection = New System.Windows.Forms.ToolStripButton()
        Me.BtnToolCOMSettings = New System.Windows.Forms.ToolStripButton()
        Me.BtnToolstripDisplaySettings = New System.Windows.Forms.ToolStripButton()
        Me.BtnToolGaugeSettings = New System.Windows.Forms.ToolStripButton()
        Me.PnlGaugeSettings = New System.Windows.Forms.Panel()
        Me.PnlAdditionalInfo = New System.Windows.Forms.Panel()
        Me.lblCalibrationDate = New System.Windows.Forms.Label()
        Me.lblRepairDate = New System.Windows.Forms.Label()
        Me.lblManufactureBuild = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PicGaugeInfo = New System.Windows.Forms.PictureBox()
        Me.lblRadioVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicXGaugeFrmHeader = New System.Windows.Forms.PictureBox()
        Me.lblXGaugeFrmHeader = New System.Windows.Forms.Label()
        Me.lblGaugeSerial = New System.Windows.Forms.Label()
        Me.lblFirmwareData = New System.Windows.Forms.Label()
        Me.lblFirmware = New System.Windows.Forms.Label()
        Me.lblFirmwareDateTimeData = New System.Windows.Forms.Label()
        Me.lblGaugeSerialData = New System.Windows.Forms.Label()
        Me.lblFirmwareDateTime = New System.Windows.Forms.Label()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblXGaugeTitle = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TmrReadings = New System.Windows.Forms.Timer(Me.components)
        Me.TmrReadingGridFill = New System.Windows.Forms.Timer(Me.components)
        Me.TmrAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.TmrAutoRead1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrAutoRead2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrSingleReadingX = New System.Windows.Forms.Timer(Me.components)
        Me.TmrBatteryLevel = New System.Windows.Forms.Timer(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TmrUploadNotifications = New System.Windows.Forms.Timer(Me.components)
        Me.TmrImageROT = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.PnlDataReadings.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PnlGaugeDiagnostics.SuspendLayout()
        Me.PnlGaugeInformation.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.PnlTimeAtLevel.SuspendLayout()
        Me.PnlTimeAtLevelOptions.SuspendLayout()
        Me.PnlSettings.SuspendLayout()
        Me.PnlGaugeDisplay.SuspendLayout()
        Me.PnlGaugeCommunication.SuspendLayout()
        Me.PnlChartDisplay.SuspendLayout()
        CType(Me.chtLiveReadings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.PnlGaugeReadings.SuspendLayout()
        CType(Me.GridViewXGaugeData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTopGaugeExport.SuspendLayout()
        CType(Me.PicSliderOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.PnlFormBottom.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlForm.SuspendLayout()
        Me.PnlMainToolbar.SuspendLayout()
        Me.ToolSettings.SuspendLayout()
        Me.PnlBottomForm.SuspendLayout()
        CType(Me.PicNotificationOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.PnlToolBar.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PnlGaugeSettings.SuspendLayout()
        Me.PnlAdditionalInfo.SuspendLayout()
        CType(Me.PicGaugeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicXGaugeFrmHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.UserControl14)
        Me.UltraTabPageControl5.Controls.Add(Me.btnbrowse)
        Me.UltraTabPageControl5.Controls.Add(Me.btnUpload)
        Me.UltraTabPageControl5.Controls.Add(Me.TextBox1)
        Me.UltraTabPageControl5.Controls.Add(Me.Label12)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(1, 28)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(906, 586)
        '
        'UserControl14
        '
        Me.UserControl14.Location = New System.Drawing.Point(399, 228)
        Me.UserControl14.Margin = New System.Windows.Forms.Padding(21, 28, 21, 28)
        Me.UserControl14.Name = "UserControl14"
        Me.UserControl14.rr = 0
        Me.UserControl14.Size = New System.Drawing.Size(71, 73)
        Me.UserControl14.TabIndex = 43
        Me.UserControl14.Visible = False
        '
        'btnbrowse
        '
        Me.btnbrowse.Location = New System.Drawing.Point(574, 41)
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(96, 37)
        Me.btnbrowse.TabIndex = 3
        Me.btnbrowse.Text = "..."
        Me.btnbrowse.UseVisualStyleBackColor = True
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(214, 113)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(235, 37)
        Me.btnUpload.TabIndex = 2
        Me.btnUpload.Text = "Upload Table"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(123, 46)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(433, 26)
        Me.TextBox1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(30, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Table File"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox16)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox15)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox14)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox13)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox12)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox11)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox10)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox9)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox8)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox7)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox6)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox5)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox4)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox3)
        Me.UltraTabPageControl6.Controls.Add(Me.Label29)
        Me.UltraTabPageControl6.Controls.Add(Me.Label28)
        Me.UltraTabPageControl6.Controls.Add(Me.Label27)
        Me.UltraTabPageControl6.Controls.Add(Me.Label26)
        Me.UltraTabPageControl6.Controls.Add(Me.Label25)
        Me.UltraTabPageControl6.Controls.Add(Me.Label24)
        Me.UltraTabPageControl6.Controls.Add(Me.Label23)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(906, 586)
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox16.Location = New System.Drawing.Point(368, 358)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox16.TabIndex = 36
        Me.PictureBox16.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox15.Location = New System.Drawing.Point(368, 100)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox15.TabIndex = 35
        Me.PictureBox15.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox14.Location = New System.Drawing.Point(368, 151)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox14.TabIndex = 34
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox13.Location = New System.Drawing.Point(368, 209)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox13.TabIndex = 33
        Me.PictureBox13.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox12.Location = New System.Drawing.Point(368, 311)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox12.TabIndex = 32
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox11.Location = New System.Drawing.Point(368, 261)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox11.TabIndex = 31
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.XU_Good_30
        Me.PictureBox10.Location = New System.Drawing.Point(368, 52)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 30
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox9.Location = New System.Drawing.Point(284, 358)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 29
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox8.Location = New System.Drawing.Point(284, 311)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 28
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox7.Location = New System.Drawing.Point(284, 261)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 27
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox6.Location = New System.Drawing.Point(284, 209)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 24
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox5.Location = New System.Drawing.Point(284, 100)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 23
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox4.Location = New System.Drawing.Point(284, 151)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 22
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PictureBox3.Location = New System.Drawing.Point(284, 52)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 33)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(28, 164)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 20)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Label29"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(28, 113)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(66, 20)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Label28"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(28, 222)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 20)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Label27"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(28, 274)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 20)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Label26"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(28, 324)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 20)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Label25"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(28, 371)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 20)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Label24"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(28, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 20)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Label23"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(906, 586)
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.TextBox6)
        Me.UltraTabPageControl8.Controls.Add(Me.TextBox5)
        Me.UltraTabPageControl8.Controls.Add(Me.TextBox4)
        Me.UltraTabPageControl8.Controls.Add(Me.TextBox3)
        Me.UltraTabPageControl8.Controls.Add(Me.Button1)
        Me.UltraTabPageControl8.Controls.Add(Me.TextBox2)
        Me.UltraTabPageControl8.Controls.Add(Me.Label30)
        Me.UltraTabPageControl8.Controls.Add(Me.Label22)
        Me.UltraTabPageControl8.Controls.Add(Me.Label21)
        Me.UltraTabPageControl8.Controls.Add(Me.Label20)
        Me.UltraTabPageControl8.Controls.Add(Me.Label18)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(906, 586)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(146, 90)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(262, 26)
        Me.TextBox6.TabIndex = 30
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(146, 158)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(262, 26)
        Me.TextBox5.TabIndex = 29
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(146, 216)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(262, 26)
        Me.TextBox4.TabIndex = 28
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(146, 271)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(262, 26)
        Me.TextBox3.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.Button1.Location = New System.Drawing.Point(854, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 39)
        Me.Button1.TabIndex = 26
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(146, 49)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(262, 26)
        Me.TextBox2.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(30, 274)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 20)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Label30"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(30, 219)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 20)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Label22"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(30, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 20)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Label21"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(30, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 20)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Label20"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Label18"
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(906, 586)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UltraTabPageControl3.Controls.Add(Me.PnlDataReadings)
        Me.UltraTabPageControl3.Controls.Add(Me.PnlGaugeDiagnostics)
        Me.UltraTabPageControl3.Controls.Add(Me.PnlGaugeInformation)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(929, 546)
        '
        'PnlDataReadings
        '
        Me.PnlDataReadings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlDataReadings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDataReadings.Controls.Add(Me.Panel3)
        Me.PnlDataReadings.Controls.Add(Me.Label5)
        Me.PnlDataReadings.Location = New System.Drawing.Point(25, 204)
        Me.PnlDataReadings.Name = "PnlDataReadings"
        Me.PnlDataReadings.Size = New System.Drawing.Size(888, 286)
        Me.PnlDataReadings.TabIndex = 12
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblZeroReading)
        Me.Panel3.Controls.Add(Me.btnZero)
        Me.Panel3.Controls.Add(Me.lblReadingHeader1)
        Me.Panel3.Controls.Add(Me.lblReadingHeader2)
        Me.Panel3.Location = New System.Drawing.Point(21, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(835, 240)
        Me.Panel3.TabIndex = 23
        '
        'lblZeroReading
        '
        Me.lblZeroReading.AutoSize = True
        Me.lblZeroReading.Location = New System.Drawing.Point(367, 208)
        Me.lblZeroReading.Name = "lblZeroReading"
        Me.lblZeroReading.Size = New System.Drawing.Size(42, 20)
        Me.lblZeroReading.TabIndex = 9
        Me.lblZeroReading.Text = "Zero"
        '
        'btnZero
        '
        Me.btnZero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZero.ForeColor = System.Drawing.Color.LightGray
        Me.btnZero.Image = My.Resources.Resources.XU_Main_Zero
        Me.btnZero.Location = New System.Drawing.Point(364, 163)
        Me.btnZero.Name = "btnZero"
        Me.btnZero.Size = New System.Drawing.Size(50, 42)
        Me.btnZero.TabIndex = 23
        Me.btnZero.UseVisualStyleBackColor = True
        '
        'lblReadingHeader1
        '
        Me.lblReadingHeader1.AutoSize = True
        Me.lblReadingHeader1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadingHeader1.Location = New System.Drawing.Point(324, 46)
        Me.lblReadingHeader1.Name = "lblReadingHeader1"
        Me.lblReadingHeader1.Size = New System.Drawing.Size(137, 31)
        Me.lblReadingHeader1.TabIndex = 6
        Me.lblReadingHeader1.Text = "Reading 1"
        '
        'lblReadingHeader2
        '
        Me.lblReadingHeader2.AutoSize = True
        Me.lblReadingHeader2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadingHeader2.Location = New System.Drawing.Point(324, 116)
        Me.lblReadingHeader2.Name = "lblReadingHeader2"
        Me.lblReadingHeader2.Size = New System.Drawing.Size(137, 31)
        Me.lblReadingHeader2.TabIndex = 7
        Me.lblReadingHeader2.Text = "Reading 2"
        Me.lblReadingHeader2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(186, 31)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Live Readings"
        '
        'PnlGaugeDiagnostics
        '
        Me.PnlGaugeDiagnostics.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlGaugeDiagnostics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlGaugeDiagnostics.Controls.Add(Me.lblbatteryPercentage)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.lblGaugeCurrentPosition)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.Label16)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.Label7)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.lblBatteryLevel)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.lblDateTimeData)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.lblBatteryLevelData)
        Me.PnlGaugeDiagnostics.Controls.Add(Me.lblDateTime)
        Me.PnlGaugeDiagnostics.Location = New System.Drawing.Point(25, 109)
        Me.PnlGaugeDiagnostics.Name = "PnlGaugeDiagnostics"
        Me.PnlGaugeDiagnostics.Size = New System.Drawing.Size(888, 89)
        Me.PnlGaugeDiagnostics.TabIndex = 11
        '
        'lblbatteryPercentage
        '
        Me.lblbatteryPercentage.AutoSize = True
        Me.lblbatteryPercentage.Location = New System.Drawing.Point(207, 54)
        Me.lblbatteryPercentage.Name = "lblbatteryPercentage"
        Me.lblbatteryPercentage.Size = New System.Drawing.Size(29, 20)
        Me.lblbatteryPercentage.TabIndex = 12
        Me.lblbatteryPercentage.Text = "----"
        '
        'lblGaugeCurrentPosition
        '
        Me.lblGaugeCurrentPosition.AutoSize = True
        Me.lblGaugeCurrentPosition.Location = New System.Drawing.Point(670, 54)
        Me.lblGaugeCurrentPosition.Name = "lblGaugeCurrentPosition"
        Me.lblGaugeCurrentPosition.Size = New System.Drawing.Size(29, 20)
        Me.lblGaugeCurrentPosition.TabIndex = 11
        Me.lblGaugeCurrentPosition.Text = "----"
        Me.lblGaugeCurrentPosition.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(546, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 20)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Gauge Position"
        Me.Label16.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(216, 29)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Gauge Diagnostics"
        '
        'lblBatteryLevel
        '
        Me.lblBatteryLevel.AutoSize = True
        Me.lblBatteryLevel.Location = New System.Drawing.Point(33, 54)
        Me.lblBatteryLevel.Name = "lblBatteryLevel"
        Me.lblBatteryLevel.Size = New System.Drawing.Size(101, 20)
        Me.lblBatteryLevel.TabIndex = 4
        Me.lblBatteryLevel.Text = "Battery Level"
        '
        'lblDateTimeData
        '
        Me.lblDateTimeData.AutoSize = True
        Me.lblDateTimeData.Location = New System.Drawing.Point(453, 54)
        Me.lblDateTimeData.Name = "lblDateTimeData"
        Me.lblDateTimeData.Size = New System.Drawing.Size(29, 20)
        Me.lblDateTimeData.TabIndex = 7
        Me.lblDateTimeData.Text = "----"
        '
        'lblBatteryLevelData
        '
        Me.lblBatteryLevelData.AutoSize = True
        Me.lblBatteryLevelData.Image = My.Resources.Resources.XU_XG_Battery_Level
        Me.lblBatteryLevelData.Location = New System.Drawing.Point(152, 54)
        Me.lblBatteryLevelData.Name = "lblBatteryLevelData"
        Me.lblBatteryLevelData.Size = New System.Drawing.Size(29, 20)
        Me.lblBatteryLevelData.TabIndex = 5
        Me.lblBatteryLevelData.Text = "----"
        '
        'lblDateTime
        '
        Me.lblDateTime.AutoSize = True
        Me.lblDateTime.Location = New System.Drawing.Point(350, 54)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(82, 20)
        Me.lblDateTime.TabIndex = 6
        Me.lblDateTime.Text = "Date Time"
        '
        'PnlGaugeInformation
        '
        Me.PnlGaugeInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlGaugeInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlGaugeInformation.Controls.Add(Me.lblFormwareVersionDateData)
        Me.PnlGaugeInformation.Controls.Add(Me.lblFirmwareHeader)
        Me.PnlGaugeInformation.Controls.Add(Me.lblFirmwareVersionData)
        Me.PnlGaugeInformation.Controls.Add(Me.Label6)
        Me.PnlGaugeInformation.Controls.Add(Me.lblGaugeLable)
        Me.PnlGaugeInformation.Controls.Add(Me.lblFirmwareVersionHeader)
        Me.PnlGaugeInformation.Controls.Add(Me.lblGaugeLabelData)
        Me.PnlGaugeInformation.Controls.Add(Me.lblGaugeModel)
        Me.PnlGaugeInformation.Controls.Add(Me.lblGaugeModelData)
        Me.PnlGaugeInformation.Controls.Add(Me.lblGaugeUnits)
        Me.PnlGaugeInformation.Controls.Add(Me.lblGaugeUnitData)
        Me.PnlGaugeInformation.Location = New System.Drawing.Point(25, 17)
        Me.PnlGaugeInformation.Name = "PnlGaugeInformation"
        Me.PnlGaugeInformation.Size = New System.Drawing.Size(888, 86)
        Me.PnlGaugeInformation.TabIndex = 10
        '
        'lblFormwareVersionDateData
        '
        Me.lblFormwareVersionDateData.AutoSize = True
        Me.lblFormwareVersionDateData.Location = New System.Drawing.Point(431, 19)
        Me.lblFormwareVersionDateData.Name = "lblFormwareVersionDateData"
        Me.lblFormwareVersionDateData.Size = New System.Drawing.Size(29, 20)
        Me.lblFormwareVersionDateData.TabIndex = 17
        Me.lblFormwareVersionDateData.Text = "----"
        Me.lblFormwareVersionDateData.Visible = False
        '
        'lblFirmwareHeader
        '
        Me.lblFirmwareHeader.AutoSize = True
        Me.lblFirmwareHeader.Location = New System.Drawing.Point(272, 19)
        Me.lblFirmwareHeader.Name = "lblFirmwareHeader"
        Me.lblFirmwareHeader.Size = New System.Drawing.Size(113, 20)
        Me.lblFirmwareHeader.TabIndex = 16
        Me.lblFirmwareHeader.Text = "Firmware Date"
        Me.lblFirmwareHeader.Visible = False
        '
        'lblFirmwareVersionData
        '
        Me.lblFirmwareVersionData.AutoSize = True
        Me.lblFirmwareVersionData.Location = New System.Drawing.Point(705, 19)
        Me.lblFirmwareVersionData.Name = "lblFirmwareVersionData"
        Me.lblFirmwareVersionData.Size = New System.Drawing.Size(24, 20)
        Me.lblFirmwareVersionData.TabIndex = 15
        Me.lblFirmwareVersionData.Text = "---"
        Me.lblFirmwareVersionData.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(210, 29)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Gauge Information"
        '
        'lblGaugeLable
        '
        Me.lblGaugeLable.AutoSize = True
        Me.lblGaugeLable.Location = New System.Drawing.Point(269, 50)
        Me.lblGaugeLable.Name = "lblGaugeLable"
        Me.lblGaugeLable.Size = New System.Drawing.Size(101, 20)
        Me.lblGaugeLable.TabIndex = 0
        Me.lblGaugeLable.Text = "Gauge Label"
        '
        'lblFirmwareVersionHeader
        '
        Me.lblFirmwareVersionHeader.AutoSize = True
        Me.lblFirmwareVersionHeader.Location = New System.Drawing.Point(546, 19)
        Me.lblFirmwareVersionHeader.Name = "lblFirmwareVersionHeader"
        Me.lblFirmwareVersionHeader.Size = New System.Drawing.Size(132, 20)
        Me.lblFirmwareVersionHeader.TabIndex = 14
        Me.lblFirmwareVersionHeader.Text = "Firmware Version"
        Me.lblFirmwareVersionHeader.Visible = False
        '
        'lblGaugeLabelData
        '
        Me.lblGaugeLabelData.AutoSize = True
        Me.lblGaugeLabelData.Location = New System.Drawing.Point(431, 50)
        Me.lblGaugeLabelData.Name = "lblGaugeLabelData"
        Me.lblGaugeLabelData.Size = New System.Drawing.Size(29, 20)
        Me.lblGaugeLabelData.TabIndex = 1
        Me.lblGaugeLabelData.Text = "----"
        '
        'lblGaugeModel
        '
        Me.lblGaugeModel.AutoSize = True
        Me.lblGaugeModel.Location = New System.Drawing.Point(33, 50)
        Me.lblGaugeModel.Name = "lblGaugeModel"
        Me.lblGaugeModel.Size = New System.Drawing.Size(105, 20)
        Me.lblGaugeModel.TabIndex = 2
        Me.lblGaugeModel.Text = "Gauge Model"
        '
        'lblGaugeModelData
        '
        Me.lblGaugeModelData.AutoSize = True
        Me.lblGaugeModelData.Location = New System.Drawing.Point(181, 50)
        Me.lblGaugeModelData.Name = "lblGaugeModelData"
        Me.lblGaugeModelData.Size = New System.Drawing.Size(29, 20)
        Me.lblGaugeModelData.TabIndex = 3
        Me.lblGaugeModelData.Text = "----"
        '
        'lblGaugeUnits
        '
        Me.lblGaugeUnits.AutoSize = True
        Me.lblGaugeUnits.Location = New System.Drawing.Point(546, 50)
        Me.lblGaugeUnits.Name = "lblGaugeUnits"
        Me.lblGaugeUnits.Size = New System.Drawing.Size(99, 20)
        Me.lblGaugeUnits.TabIndex = 4
        Me.lblGaugeUnits.Text = "Gauge Units"
        '
        'lblGaugeUnitData
        '
        Me.lblGaugeUnitData.AutoSize = True
        Me.lblGaugeUnitData.Location = New System.Drawing.Point(705, 50)
        Me.lblGaugeUnitData.Name = "lblGaugeUnitData"
        Me.lblGaugeUnitData.Size = New System.Drawing.Size(29, 20)
        Me.lblGaugeUnitData.TabIndex = 7
        Me.lblGaugeUnitData.Text = "----"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.PnlTimeAtLevel)
        Me.UltraTabPageControl2.Controls.Add(Me.PnlSettings)
        Me.UltraTabPageControl2.Controls.Add(Me.PnlGaugeDisplay)
        Me.UltraTabPageControl2.Controls.Add(Me.PnlGaugeCommunication)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(167, 1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(929, 546)
        '
        'PnlTimeAtLevel
        '
        Me.PnlTimeAtLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlTimeAtLevel.Controls.Add(Me.BtnTimeAtLevelActive)
        Me.PnlTimeAtLevel.Controls.Add(Me.PnlTimeAtLevelOptions)
        Me.PnlTimeAtLevel.Controls.Add(Me.Label37)
        Me.PnlTimeAtLevel.Controls.Add(Me.Label31)
        Me.PnlTimeAtLevel.Controls.Add(Me.btnTimeAtLevelUpload)
        Me.PnlTimeAtLevel.Location = New System.Drawing.Point(20, 167)
        Me.PnlTimeAtLevel.Name = "PnlTimeAtLevel"
        Me.PnlTimeAtLevel.Size = New System.Drawing.Size(886, 256)
        Me.PnlTimeAtLevel.TabIndex = 25
        Me.PnlTimeAtLevel.Visible = False
        '
        'BtnTimeAtLevelActive
        '
        Me.BtnTimeAtLevelActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTimeAtLevelActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTimeAtLevelActive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTimeAtLevelActive.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.BtnTimeAtLevelActive.Image = My.Resources.Resources.XU_Toggle_Off_30
        Me.BtnTimeAtLevelActive.Location = New System.Drawing.Point(137, 46)
        Me.BtnTimeAtLevelActive.Name = "BtnTimeAtLevelActive"
        Me.BtnTimeAtLevelActive.Size = New System.Drawing.Size(46, 39)
        Me.BtnTimeAtLevelActive.TabIndex = 40
        Me.BtnTimeAtLevelActive.UseVisualStyleBackColor = False
        '
        'PnlTimeAtLevelOptions
        '
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.Label32)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.txtDwellTime)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.Label36)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.Label33)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.txtStartOffset)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.Label35)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.Label44)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.txtLevelSensitivity)
        Me.PnlTimeAtLevelOptions.Controls.Add(Me.Label34)
        Me.PnlTimeAtLevelOptions.Enabled = False
        Me.PnlTimeAtLevelOptions.Location = New System.Drawing.Point(24, 91)
        Me.PnlTimeAtLevelOptions.Name = "PnlTimeAtLevelOptions"
        Me.PnlTimeAtLevelOptions.Size = New System.Drawing.Size(816, 134)
        Me.PnlTimeAtLevelOptions.TabIndex = 39
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 28)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(133, 20)
        Me.Label32.TabIndex = 29
        Me.Label32.Text = "Time (Dwell Time)"
        '
        'txtDwellTime
        '
        Me.txtDwellTime.Enabled = False
        Me.txtDwellTime.Location = New System.Drawing.Point(146, 25)
        Me.txtDwellTime.Name = "txtDwellTime"
        Me.txtDwellTime.Size = New System.Drawing.Size(185, 26)
        Me.txtDwellTime.TabIndex = 32
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(341, 96)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(320, 13)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "Start of Offset (For time at level counter to begin. Min =1 Max=999)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 57)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "Level (Sensitivity)"
        '
        'txtStartOffset
        '
        Me.txtStartOffset.Enabled = False
        Me.txtStartOffset.Location = New System.Drawing.Point(143, 90)
        Me.txtStartOffset.Name = "txtStartOffset"
        Me.txtStartOffset.Size = New System.Drawing.Size(185, 26)
        Me.txtStartOffset.TabIndex = 34
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(341, 62)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(308, 13)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "Sensitivity distance ( in increments of 0.01mm. Min=1 Max=9.99)"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 92)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(127, 20)
        Me.Label44.TabIndex = 31
        Me.Label44.Text = "Threshold Offset"
        '
        'txtLevelSensitivity
        '
        Me.txtLevelSensitivity.Enabled = False
        Me.txtLevelSensitivity.Location = New System.Drawing.Point(145, 59)
        Me.txtLevelSensitivity.Name = "txtLevelSensitivity"
        Me.txtLevelSensitivity.Size = New System.Drawing.Size(185, 26)
        Me.txtLevelSensitivity.TabIndex = 33
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(341, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(277, 13)
        Me.Label34.TabIndex = 35
        Me.Label34.Text = "Time to be within range of Reading (in 10ths of a second)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(26, 54)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 20)
        Me.Label37.TabIndex = 38
        Me.Label37.Text = "Time At Level"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(4, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(146, 26)
        Me.Label31.TabIndex = 28
        Me.Label31.Text = "Time @ Level"
        '
        'btnTimeAtLevelUpload
        '
        Me.btnTimeAtLevelUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimeAtLevelUpload.Enabled = False
        Me.btnTimeAtLevelUpload.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnTimeAtLevelUpload.Location = New System.Drawing.Point(848, 2)
        Me.btnTimeAtLevelUpload.Name = "btnTimeAtLevelUpload"
        Me.btnTimeAtLevelUpload.Size = New System.Drawing.Size(36, 39)
        Me.btnTimeAtLevelUpload.TabIndex = 27
        Me.btnTimeAtLevelUpload.UseVisualStyleBackColor = True
        '
        'PnlSettings
        '
        Me.PnlSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlSettings.Controls.Add(Me.UserControl11)
        Me.PnlSettings.Controls.Add(Me.lblLimitHI)
        Me.PnlSettings.Controls.Add(Me.txtGaugeLabel)
        Me.PnlSettings.Controls.Add(Me.Label13)
        Me.PnlSettings.Controls.Add(Me.txtOffsetGap)
        Me.PnlSettings.Controls.Add(Me.lblOffsetLabelGap)
        Me.PnlSettings.Controls.Add(Me.txtOffsetFlush)
        Me.PnlSettings.Controls.Add(Me.lblOffsetLabelFlush)
        Me.PnlSettings.Controls.Add(Me.lblZeroGap)
        Me.PnlSettings.Controls.Add(Me.lblZeroFlush)
        Me.PnlSettings.Controls.Add(Me.ChkZeroGap)
        Me.PnlSettings.Controls.Add(Me.chkZero)
        Me.PnlSettings.Controls.Add(Me.Label19)
        Me.PnlSettings.Controls.Add(Me.btnGaugeSettings)
        Me.PnlSettings.Controls.Add(Me.Label10)
        Me.PnlSettings.Controls.Add(Me.lblSleepON_Off)
        Me.PnlSettings.Controls.Add(Me.chkSleepON)
        Me.PnlSettings.Controls.Add(Me.txtLimitNeg)
        Me.PnlSettings.Controls.Add(Me.ChkZeroLockON)
        Me.PnlSettings.Controls.Add(Me.CboTimeOut)
        Me.PnlSettings.Controls.Add(Me.txtGaugeLabelValue)
        Me.PnlSettings.Controls.Add(Me.CboDirection)
        Me.PnlSettings.Controls.Add(Me.ChkToleranceON)
        Me.PnlSettings.Controls.Add(Me.lblCountDirection)
        Me.PnlSettings.Controls.Add(Me.lblLimitLow)
        Me.PnlSettings.Controls.Add(Me.lblTimeOut)
        Me.PnlSettings.Controls.Add(Me.lblGaugeLabel)
        Me.PnlSettings.Controls.Add(Me.lblTolerance)
        Me.PnlSettings.Controls.Add(Me.lblZeroLock)
        Me.PnlSettings.Location = New System.Drawing.Point(22, 168)
        Me.PnlSettings.Name = "PnlSettings"
        Me.PnlSettings.Size = New System.Drawing.Size(885, 253)
        Me.PnlSettings.TabIndex = 28
        '
        'UserControl11
        '
        Me.UserControl11.BackColor = System.Drawing.Color.Silver
        Me.UserControl11.Location = New System.Drawing.Point(340, 69)
        Me.UserControl11.Margin = New System.Windows.Forms.Padding(32, 43, 32, 43)
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.rr = 0
        Me.UserControl11.Size = New System.Drawing.Size(79, 73)
        Me.UserControl11.TabIndex = 58
        Me.UserControl11.Visible = False
        '
        'lblLimitHI
        '
        Me.lblLimitHI.AutoSize = True
        Me.lblLimitHI.Location = New System.Drawing.Point(459, 39)
        Me.lblLimitHI.Name = "lblLimitHI"
        Me.lblLimitHI.Size = New System.Drawing.Size(73, 20)
        Me.lblLimitHI.TabIndex = 57
        Me.lblLimitHI.Text = "Limit (HI)"
        Me.lblLimitHI.Visible = False
        '
        'txtGaugeLabel
        '
        Me.txtGaugeLabel.Location = New System.Drawing.Point(593, 36)
        Me.txtGaugeLabel.Name = "txtGaugeLabel"
        Me.txtGaugeLabel.Size = New System.Drawing.Size(121, 26)
        Me.txtGaugeLabel.TabIndex = 56
        Me.txtGaugeLabel.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(281, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 20)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "(mins)"
        '
        'txtOffsetGap
        '
        Me.txtOffsetGap.Location = New System.Drawing.Point(593, 179)
        Me.txtOffsetGap.Name = "txtOffsetGap"
        Me.txtOffsetGap.Size = New System.Drawing.Size(121, 26)
        Me.txtOffsetGap.TabIndex = 54
        Me.txtOffsetGap.Visible = False
        '
        'lblOffsetLabelGap
        '
        Me.lblOffsetLabelGap.AutoSize = True
        Me.lblOffsetLabelGap.Location = New System.Drawing.Point(455, 185)
        Me.lblOffsetLabelGap.Name = "lblOffsetLabelGap"
        Me.lblOffsetLabelGap.Size = New System.Drawing.Size(53, 20)
        Me.lblOffsetLabelGap.TabIndex = 53
        Me.lblOffsetLabelGap.Text = "Offset"
        Me.lblOffsetLabelGap.Visible = False
        '
        'txtOffsetFlush
        '
        Me.txtOffsetFlush.Location = New System.Drawing.Point(593, 147)
        Me.txtOffsetFlush.Name = "txtOffsetFlush"
        Me.txtOffsetFlush.Size = New System.Drawing.Size(121, 26)
        Me.txtOffsetFlush.TabIndex = 52
        Me.txtOffsetFlush.Visible = False
        '
        'lblOffsetLabelFlush
        '
        Me.lblOffsetLabelFlush.AutoSize = True
        Me.lblOffsetLabelFlush.Location = New System.Drawing.Point(455, 147)
        Me.lblOffsetLabelFlush.Name = "lblOffsetLabelFlush"
        Me.lblOffsetLabelFlush.Size = New System.Drawing.Size(53, 20)
        Me.lblOffsetLabelFlush.TabIndex = 51
        Me.lblOffsetLabelFlush.Text = "Offset"
        Me.lblOffsetLabelFlush.Visible = False
        '
        'lblZeroGap
        '
        Me.lblZeroGap.AutoSize = True
        Me.lblZeroGap.Location = New System.Drawing.Point(216, 220)
        Me.lblZeroGap.Name = "lblZeroGap"
        Me.lblZeroGap.Size = New System.Drawing.Size(22, 20)
        Me.lblZeroGap.TabIndex = 50
        Me.lblZeroGap.Text = "G"
        Me.lblZeroGap.Visible = False
        '
        'lblZeroFlush
        '
        Me.lblZeroFlush.AutoSize = True
        Me.lblZeroFlush.Location = New System.Drawing.Point(125, 220)
        Me.lblZeroFlush.Name = "lblZeroFlush"
        Me.lblZeroFlush.Size = New System.Drawing.Size(19, 20)
        Me.lblZeroFlush.TabIndex = 49
        Me.lblZeroFlush.Text = "F"
        Me.lblZeroFlush.Visible = False
        '
        'ChkZeroGap
        '
        Me.ChkZeroGap.AutoSize = True
        Me.ChkZeroGap.Location = New System.Drawing.Point(241, 224)
        Me.ChkZeroGap.Name = "ChkZeroGap"
        Me.ChkZeroGap.Size = New System.Drawing.Size(15, 14)
        Me.ChkZeroGap.TabIndex = 48
        Me.ChkZeroGap.UseVisualStyleBackColor = True
        Me.ChkZeroGap.Visible = False
        '
        'chkZero
        '
        Me.chkZero.AutoSize = True
        Me.chkZero.Location = New System.Drawing.Point(155, 224)
        Me.chkZero.Name = "chkZero"
        Me.chkZero.Size = New System.Drawing.Size(15, 14)
        Me.chkZero.TabIndex = 47
        Me.chkZero.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 224)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 20)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "Zero"
        '
        'btnGaugeSettings
        '
        Me.btnGaugeSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGaugeSettings.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnGaugeSettings.Location = New System.Drawing.Point(846, 3)
        Me.btnGaugeSettings.Name = "btnGaugeSettings"
        Me.btnGaugeSettings.Size = New System.Drawing.Size(36, 39)
        Me.btnGaugeSettings.TabIndex = 26
        Me.btnGaugeSettings.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 26)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Gauge Settings"
        '
        'lblSleepON_Off
        '
        Me.lblSleepON_Off.AutoSize = True
        Me.lblSleepON_Off.Location = New System.Drawing.Point(16, 87)
        Me.lblSleepON_Off.Name = "lblSleepON_Off"
        Me.lblSleepON_Off.Size = New System.Drawing.Size(88, 20)
        Me.lblSleepON_Off.TabIndex = 6
        Me.lblSleepON_Off.Text = "Auto Sleep"
        '
        'chkSleepON
        '
        Me.chkSleepON.AutoSize = True
        Me.chkSleepON.Location = New System.Drawing.Point(154, 87)
        Me.chkSleepON.Name = "chkSleepON"
        Me.chkSleepON.Size = New System.Drawing.Size(15, 14)
        Me.chkSleepON.TabIndex = 16
        Me.chkSleepON.UseVisualStyleBackColor = True
        '
        'txtLimitNeg
        '
        Me.txtLimitNeg.Location = New System.Drawing.Point(593, 68)
        Me.txtLimitNeg.MaxLength = 100
        Me.txtLimitNeg.Name = "txtLimitNeg"
        Me.txtLimitNeg.Size = New System.Drawing.Size(121, 26)
        Me.txtLimitNeg.TabIndex = 13
        '
        'ChkZeroLockON
        '
        Me.ChkZeroLockON.AutoSize = True
        Me.ChkZeroLockON.Location = New System.Drawing.Point(154, 190)
        Me.ChkZeroLockON.Name = "ChkZeroLockON"
        Me.ChkZeroLockON.Size = New System.Drawing.Size(15, 14)
        Me.ChkZeroLockON.TabIndex = 18
        Me.ChkZeroLockON.UseVisualStyleBackColor = True
        '
        'CboTimeOut
        '
        Me.CboTimeOut.FormattingEnabled = True
        Me.CboTimeOut.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CboTimeOut.Location = New System.Drawing.Point(154, 114)
        Me.CboTimeOut.Name = "CboTimeOut"
        Me.CboTimeOut.Size = New System.Drawing.Size(121, 28)
        Me.CboTimeOut.TabIndex = 22
        '
        'txtGaugeLabelValue
        '
        Me.txtGaugeLabelValue.Location = New System.Drawing.Point(154, 44)
        Me.txtGaugeLabelValue.MaxLength = 10
        Me.txtGaugeLabelValue.Name = "txtGaugeLabelValue"
        Me.txtGaugeLabelValue.Size = New System.Drawing.Size(121, 26)
        Me.txtGaugeLabelValue.TabIndex = 12
        '
        'CboDirection
        '
        Me.CboDirection.FormattingEnabled = True
        Me.CboDirection.Location = New System.Drawing.Point(593, 220)
        Me.CboDirection.Name = "CboDirection"
        Me.CboDirection.Size = New System.Drawing.Size(121, 28)
        Me.CboDirection.TabIndex = 20
        '
        'ChkToleranceON
        '
        Me.ChkToleranceON.AutoSize = True
        Me.ChkToleranceON.Location = New System.Drawing.Point(154, 158)
        Me.ChkToleranceON.Name = "ChkToleranceON"
        Me.ChkToleranceON.Size = New System.Drawing.Size(15, 14)
        Me.ChkToleranceON.TabIndex = 17
        Me.ChkToleranceON.UseVisualStyleBackColor = True
        '
        'lblCountDirection
        '
        Me.lblCountDirection.AutoSize = True
        Me.lblCountDirection.Location = New System.Drawing.Point(459, 223)
        Me.lblCountDirection.Name = "lblCountDirection"
        Me.lblCountDirection.Size = New System.Drawing.Size(92, 20)
        Me.lblCountDirection.TabIndex = 4
        Me.lblCountDirection.Text = "Polarity (+/-)"
        '
        'lblLimitLow
        '
        Me.lblLimitLow.AutoSize = True
        Me.lblLimitLow.Location = New System.Drawing.Point(455, 78)
        Me.lblLimitLow.Name = "lblLimitLow"
        Me.lblLimitLow.Size = New System.Drawing.Size(77, 20)
        Me.lblLimitLow.TabIndex = 11
        Me.lblLimitLow.Text = "Limit (LO)"
        '
        'lblTimeOut
        '
        Me.lblTimeOut.AutoSize = True
        Me.lblTimeOut.Location = New System.Drawing.Point(16, 122)
        Me.lblTimeOut.Name = "lblTimeOut"
        Me.lblTimeOut.Size = New System.Drawing.Size(50, 20)
        Me.lblTimeOut.TabIndex = 7
        Me.lblTimeOut.Text = "Sleep"
        '
        'lblGaugeLabel
        '
        Me.lblGaugeLabel.AutoSize = True
        Me.lblGaugeLabel.Location = New System.Drawing.Point(16, 48)
        Me.lblGaugeLabel.Name = "lblGaugeLabel"
        Me.lblGaugeLabel.Size = New System.Drawing.Size(101, 20)
        Me.lblGaugeLabel.TabIndex = 10
        Me.lblGaugeLabel.Text = "Gauge Label"
        '
        'lblTolerance
        '
        Me.lblTolerance.AutoSize = True
        Me.lblTolerance.Location = New System.Drawing.Point(16, 153)
        Me.lblTolerance.Name = "lblTolerance"
        Me.lblTolerance.Size = New System.Drawing.Size(83, 20)
        Me.lblTolerance.TabIndex = 8
        Me.lblTolerance.Text = "Tolerance "
        '
        'lblZeroLock
        '
        Me.lblZeroLock.AutoSize = True
        Me.lblZeroLock.Location = New System.Drawing.Point(16, 185)
        Me.lblZeroLock.Name = "lblZeroLock"
        Me.lblZeroLock.Size = New System.Drawing.Size(80, 20)
        Me.lblZeroLock.TabIndex = 9
        Me.lblZeroLock.Text = "Zero Lock"
        '
        'PnlGaugeDisplay
        '
        Me.PnlGaugeDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlGaugeDisplay.Controls.Add(Me.btnSyncTime)
        Me.PnlGaugeDisplay.Controls.Add(Me.Label11)
        Me.PnlGaugeDisplay.Controls.Add(Me.ChkScreenAutoFlip)
        Me.PnlGaugeDisplay.Controls.Add(Me.ChkScreenRotation)
        Me.PnlGaugeDisplay.Controls.Add(Me.Label15)
        Me.PnlGaugeDisplay.Controls.Add(Me.Label14)
        Me.PnlGaugeDisplay.Controls.Add(Me.btnDidplay)
        Me.PnlGaugeDisplay.Controls.Add(Me.Label9)
        Me.PnlGaugeDisplay.Controls.Add(Me.lblUnits)
        Me.PnlGaugeDisplay.Controls.Add(Me.CboUnits)
        Me.PnlGaugeDisplay.Controls.Add(Me.Label17)
        Me.PnlGaugeDisplay.Controls.Add(Me.chkInvert)
        Me.PnlGaugeDisplay.Location = New System.Drawing.Point(21, 9)
        Me.PnlGaugeDisplay.Name = "PnlGaugeDisplay"
        Me.PnlGaugeDisplay.Size = New System.Drawing.Size(885, 151)
        Me.PnlGaugeDisplay.TabIndex = 27
        '
        'btnSyncTime
        '
        Me.btnSyncTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSyncTime.Image = My.Resources.Resources.XU_GlobalSetTime
        Me.btnSyncTime.Location = New System.Drawing.Point(772, 149)
        Me.btnSyncTime.Name = "btnSyncTime"
        Me.btnSyncTime.Size = New System.Drawing.Size(10, 20)
        Me.btnSyncTime.TabIndex = 44
        Me.btnSyncTime.UseVisualStyleBackColor = True
        Me.btnSyncTime.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(589, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 20)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Sync Time (PC)"
        Me.Label11.Visible = False
        '
        'ChkScreenAutoFlip
        '
        Me.ChkScreenAutoFlip.AutoSize = True
        Me.ChkScreenAutoFlip.Location = New System.Drawing.Point(210, 52)
        Me.ChkScreenAutoFlip.Name = "ChkScreenAutoFlip"
        Me.ChkScreenAutoFlip.Size = New System.Drawing.Size(15, 14)
        Me.ChkScreenAutoFlip.TabIndex = 41
        Me.ChkScreenAutoFlip.UseVisualStyleBackColor = True
        '
        'ChkScreenRotation
        '
        Me.ChkScreenRotation.AutoSize = True
        Me.ChkScreenRotation.Location = New System.Drawing.Point(748, 89)
        Me.ChkScreenRotation.Name = "ChkScreenRotation"
        Me.ChkScreenRotation.Size = New System.Drawing.Size(15, 14)
        Me.ChkScreenRotation.TabIndex = 40
        Me.ChkScreenRotation.UseVisualStyleBackColor = True
        Me.ChkScreenRotation.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(127, 20)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Screen Auto Flip"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(589, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(125, 20)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Screen Rotation"
        Me.Label14.Visible = False
        '
        'btnDidplay
        '
        Me.btnDidplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDidplay.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnDidplay.Location = New System.Drawing.Point(846, 3)
        Me.btnDidplay.Name = "btnDidplay"
        Me.btnDidplay.Size = New System.Drawing.Size(36, 39)
        Me.btnDidplay.TabIndex = 25
        Me.btnDidplay.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 26)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Gauge Display"
        '
        'lblUnits
        '
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Location = New System.Drawing.Point(16, 85)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(102, 20)
        Me.lblUnits.TabIndex = 5
        Me.lblUnits.Text = "Units (in\mm)"
        '
        'CboUnits
        '
        Me.CboUnits.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CboUnits.FormattingEnabled = True
        Me.CboUnits.Items.AddRange(New Object() {"Millimeters", "Inches"})
        Me.CboUnits.Location = New System.Drawing.Point(210, 76)
        Me.CboUnits.Name = "CboUnits"
        Me.CboUnits.Size = New System.Drawing.Size(117, 28)
        Me.CboUnits.TabIndex = 21
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 121)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(139, 20)
        Me.Label17.TabIndex = 42
        Me.Label17.Text = "Invert Background"
        '
        'chkInvert
        '
        Me.chkInvert.AutoSize = True
        Me.chkInvert.Location = New System.Drawing.Point(210, 121)
        Me.chkInvert.Name = "chkInvert"
        Me.chkInvert.Size = New System.Drawing.Size(15, 14)
        Me.chkInvert.TabIndex = 43
        Me.chkInvert.UseVisualStyleBackColor = True
        '
        'PnlGaugeCommunication
        '
        Me.PnlGaugeCommunication.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlGaugeCommunication.Controls.Add(Me.PnlChartDisplay)
        Me.PnlGaugeCommunication.Controls.Add(Me.Label8)
        Me.PnlGaugeCommunication.Controls.Add(Me.lblCommunicationACK_NAK)
        Me.PnlGaugeCommunication.Controls.Add(Me.lblSerialNumberIncluded)
        Me.PnlGaugeCommunication.Controls.Add(Me.lblEOL)
        Me.PnlGaugeCommunication.Controls.Add(Me.chkCOMON)
        Me.PnlGaugeCommunication.Controls.Add(Me.chkSerialON)
        Me.PnlGaugeCommunication.Controls.Add(Me.cboEOL)
        Me.PnlGaugeCommunication.Controls.Add(Me.btnGaugeCommunication)
        Me.PnlGaugeCommunication.Location = New System.Drawing.Point(23, 427)
        Me.PnlGaugeCommunication.Name = "PnlGaugeCommunication"
        Me.PnlGaugeCommunication.Size = New System.Drawing.Size(885, 119)
        Me.PnlGaugeCommunication.TabIndex = 26
        '
        'PnlChartDisplay
        '
        Me.PnlChartDisplay.Controls.Add(Me.chtLiveReadings)
        Me.PnlChartDisplay.Location = New System.Drawing.Point(596, 13)
        Me.PnlChartDisplay.Name = "PnlChartDisplay"
        Me.PnlChartDisplay.Size = New System.Drawing.Size(212, 34)
        Me.PnlChartDisplay.TabIndex = 24
        Me.PnlChartDisplay.Visible = False
        '
        'chtLiveReadings
        '
        ChartArea11.Name = "ChartArea1"
        Me.chtLiveReadings.ChartAreas.Add(ChartArea11)
        Me.chtLiveReadings.Location = New System.Drawing.Point(28, -3)
        Me.chtLiveReadings.Name = "chtLiveReadings"
        Series11.ChartArea = "ChartArea1"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series11.Name = "Readings1"
        Series12.ChartArea = "ChartArea1"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series12.Name = "Reading2"
        Me.chtLiveReadings.Series.Add(Series11)
        Me.chtLiveReadings.Series.Add(Series12)
        Me.chtLiveReadings.Size = New System.Drawing.Size(73, 34)
        Me.chtLiveReadings.TabIndex = 0
        Me.chtLiveReadings.Text = "Chart1"
        Me.chtLiveReadings.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(236, 26)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Gauge Communication"
        '
        'lblCommunicationACK_NAK
        '
        Me.lblCommunicationACK_NAK.AutoSize = True
        Me.lblCommunicationACK_NAK.Location = New System.Drawing.Point(677, 88)
        Me.lblCommunicationACK_NAK.Name = "lblCommunicationACK_NAK"
        Me.lblCommunicationACK_NAK.Size = New System.Drawing.Size(119, 20)
        Me.lblCommunicationACK_NAK.TabIndex = 0
        Me.lblCommunicationACK_NAK.Text = "Communication"
        Me.lblCommunicationACK_NAK.Visible = False
        '
        'lblSerialNumberIncluded
        '
        Me.lblSerialNumberIncluded.AutoSize = True
        Me.lblSerialNumberIncluded.Location = New System.Drawing.Point(18, 55)
        Me.lblSerialNumberIncluded.Name = "lblSerialNumberIncluded"
        Me.lblSerialNumberIncluded.Size = New System.Drawing.Size(106, 20)
        Me.lblSerialNumberIncluded.TabIndex = 1
        Me.lblSerialNumberIncluded.Text = "Gauge Serial "
        '
        'lblEOL
        '
        Me.lblEOL.AutoSize = True
        Me.lblEOL.Location = New System.Drawing.Point(18, 92)
        Me.lblEOL.Name = "lblEOL"
        Me.lblEOL.Size = New System.Drawing.Size(94, 20)
        Me.lblEOL.TabIndex = 2
        Me.lblEOL.Text = "EOL Packet"
        '
        'chkCOMON
        '
        Me.chkCOMON.AutoSize = True
        Me.chkCOMON.Location = New System.Drawing.Point(820, 92)
        Me.chkCOMON.Name = "chkCOMON"
        Me.chkCOMON.Size = New System.Drawing.Size(15, 14)
        Me.chkCOMON.TabIndex = 14
        Me.chkCOMON.UseVisualStyleBackColor = True
        Me.chkCOMON.Visible = False
        '
        'chkSerialON
        '
        Me.chkSerialON.AutoSize = True
        Me.chkSerialON.Location = New System.Drawing.Point(161, 60)
        Me.chkSerialON.Name = "chkSerialON"
        Me.chkSerialON.Size = New System.Drawing.Size(15, 14)
        Me.chkSerialON.TabIndex = 15
        Me.chkSerialON.UseVisualStyleBackColor = True
        '
        'cboEOL
        '
        Me.cboEOL.FormattingEnabled = True
        Me.cboEOL.Items.AddRange(New Object() {"TAB", "CR+LF", "CR"})
        Me.cboEOL.Location = New System.Drawing.Point(161, 85)
        Me.cboEOL.Name = "cboEOL"
        Me.cboEOL.Size = New System.Drawing.Size(114, 28)
        Me.cboEOL.TabIndex = 19
        '
        'btnGaugeCommunication
        '
        Me.btnGaugeCommunication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGaugeCommunication.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnGaugeCommunication.Location = New System.Drawing.Point(846, 3)
        Me.btnGaugeCommunication.Name = "btnGaugeCommunication"
        Me.btnGaugeCommunication.Size = New System.Drawing.Size(36, 39)
        Me.btnGaugeCommunication.TabIndex = 3
        Me.btnGaugeCommunication.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.PnlGaugeReadings)
        Me.UltraTabPageControl1.Controls.Add(Me.PnlTopGaugeExport)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(929, 546)
        '
        'PnlGaugeReadings
        '
        Me.PnlGaugeReadings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlGaugeReadings.Controls.Add(Me.GridViewXGaugeData)
        Me.PnlGaugeReadings.Location = New System.Drawing.Point(8, 76)
        Me.PnlGaugeReadings.Name = "PnlGaugeReadings"
        Me.PnlGaugeReadings.Size = New System.Drawing.Size(932, 344)
        Me.PnlGaugeReadings.TabIndex = 3
        '
        'GridViewXGaugeData
        '
        Me.GridViewXGaugeData.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.GridViewXGaugeData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridViewXGaugeData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DT, Me.Reading1, Me.Reading2, Me.BatteryLevel})
        Me.GridViewXGaugeData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridViewXGaugeData.Location = New System.Drawing.Point(0, 0)
        Me.GridViewXGaugeData.Name = "GridViewXGaugeData"
        Me.GridViewXGaugeData.Size = New System.Drawing.Size(932, 344)
        Me.GridViewXGaugeData.TabIndex = 2
        '
        'DT
        '
        Me.DT.Frozen = True
        Me.DT.HeaderText = "Date Time"
        Me.DT.Name = "DT"
        Me.DT.ReadOnly = True
        Me.DT.Width = 200
        '
        'Reading1
        '
        Me.Reading1.Frozen = True
        Me.Reading1.HeaderText = "Reading 1"
        Me.Reading1.Name = "Reading1"
        Me.Reading1.ReadOnly = True
        Me.Reading1.Width = 200
        '
        'Reading2
        '
        Me.Reading2.Frozen = True
        Me.Reading2.HeaderText = "Reading 2"
        Me.Reading2.Name = "Reading2"
        Me.Reading2.ReadOnly = True
        Me.Reading2.Width = 200
        '
        'BatteryLevel
        '
        Me.BatteryLevel.Frozen = True
        Me.BatteryLevel.HeaderText = "Battery Level"
        Me.BatteryLevel.Name = "BatteryLevel"
        Me.BatteryLevel.ReadOnly = True
        Me.BatteryLevel.Width = 200
        '
        'PnlTopGaugeExport
        '
        Me.PnlTopGaugeExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlTopGaugeExport.Controls.Add(Me.PicSliderOff)
        Me.PnlTopGaugeExport.Controls.Add(Me.lblAutoReadOnOff)
        Me.PnlTopGaugeExport.Controls.Add(Me.lblAutoRead)
        Me.PnlTopGaugeExport.Controls.Add(Me.lblReadingsArea)
        Me.PnlTopGaugeExport.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTopGaugeExport.Location = New System.Drawing.Point(0, 0)
        Me.PnlTopGaugeExport.Name = "PnlTopGaugeExport"
        Me.PnlTopGaugeExport.Size = New System.Drawing.Size(929, 45)
        Me.PnlTopGaugeExport.TabIndex = 1
        '
        'PicSliderOff
        '
        Me.PicSliderOff.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PicSliderOff.Location = New System.Drawing.Point(868, 5)
        Me.PicSliderOff.Name = "PicSliderOff"
        Me.PicSliderOff.Size = New System.Drawing.Size(57, 33)
        Me.PicSliderOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSliderOff.TabIndex = 20
        Me.PicSliderOff.TabStop = False
        '
        'lblAutoReadOnOff
        '
        Me.lblAutoReadOnOff.AutoSize = True
        Me.lblAutoReadOnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAutoReadOnOff.Location = New System.Drawing.Point(821, 12)
        Me.lblAutoReadOnOff.Name = "lblAutoReadOnOff"
        Me.lblAutoReadOnOff.Size = New System.Drawing.Size(41, 20)
        Me.lblAutoReadOnOff.TabIndex = 19
        Me.lblAutoReadOnOff.Text = "(Off)"
        '
        'lblAutoRead
        '
        Me.lblAutoRead.AutoSize = True
        Me.lblAutoRead.Location = New System.Drawing.Point(738, 12)
        Me.lblAutoRead.Name = "lblAutoRead"
        Me.lblAutoRead.Size = New System.Drawing.Size(86, 20)
        Me.lblAutoRead.TabIndex = 17
        Me.lblAutoRead.Text = "Auto Read"
        '
        'lblReadingsArea
        '
        Me.lblReadingsArea.AutoSize = True
        Me.lblReadingsArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadingsArea.Location = New System.Drawing.Point(3, 13)
        Me.lblReadingsArea.Name = "lblReadingsArea"
        Me.lblReadingsArea.Size = New System.Drawing.Size(195, 25)
        Me.lblReadingsArea.TabIndex = 16
        Me.lblReadingsArea.Text = "Live Readings Grid"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraTabControl2)
        Me.UltraTabPageControl4.Controls.Add(Me.PnlFormBottom)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(929, 546)
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.CloseButtonLocation = Infragistics.Win.UltraWinTabs.TabCloseButtonLocation.HeaderArea
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl2.Location = New System.Drawing.Point(3, 3)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(910, 617)
        Me.UltraTabControl2.TabIndex = 51
        UltraTab16.TabPage = Me.UltraTabPageControl5
        UltraTab16.Text = "Calibration"
        UltraTab17.TabPage = Me.UltraTabPageControl6
        UltraTab17.Text = "Screen"
        UltraTab18.TabPage = Me.UltraTabPageControl7
        UltraTab18.Text = "EEProm"
        UltraTab19.TabPage = Me.UltraTabPageControl8
        UltraTab19.Text = "Manufacturing \ Repair"
        UltraTab20.TabPage = Me.UltraTabPageControl9
        UltraTab20.Text = "Info"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab16, UltraTab17, UltraTab18, UltraTab19, UltraTab20})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(906, 586)
        '
        'PnlFormBottom
        '
        Me.PnlFormBottom.Controls.Add(Me.lblFormStatus)
        Me.PnlFormBottom.Controls.Add(Me.PictureBox1)
        Me.PnlFormBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlFormBottom.Location = New System.Drawing.Point(0, 441)
        Me.PnlFormBottom.Name = "PnlFormBottom"
        Me.PnlFormBottom.Size = New System.Drawing.Size(929, 105)
        Me.PnlFormBottom.TabIndex = 1
        '
        'lblFormStatus
        '
        Me.lblFormStatus.AutoSize = True
        Me.lblFormStatus.Location = New System.Drawing.Point(56, 13)
        Me.lblFormStatus.Name = "lblFormStatus"
        Me.lblFormStatus.Size = New System.Drawing.Size(29, 20)
        Me.lblFormStatus.TabIndex = 45
        Me.lblFormStatus.Text = "----"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.icons8_ok_40
        Me.PictureBox1.Location = New System.Drawing.Point(4, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'ProgressBar
        '
        Me.ProgressBar.AnimationFunction = WinFormAnimation.KnownAnimationFunctions.Liner
        Me.ProgressBar.AnimationSpeed = 500
        Me.ProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold)
        Me.ProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProgressBar.InnerColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ProgressBar.InnerMargin = 2
        Me.ProgressBar.InnerWidth = -1
        Me.ProgressBar.Location = New System.Drawing.Point(471, 4)
        Me.ProgressBar.MarqueeAnimationSpeed = 2000
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.OuterColor = System.Drawing.Color.Gray
        Me.ProgressBar.OuterMargin = -25
        Me.ProgressBar.OuterWidth = 26
        Me.ProgressBar.ProgressColor = System.Drawing.Color.Black
        Me.ProgressBar.ProgressWidth = 25
        Me.ProgressBar.SecondaryFont = New System.Drawing.Font("Microsoft Sans Serif", 36.0!)
        Me.ProgressBar.Size = New System.Drawing.Size(48, 35)
        Me.ProgressBar.StartAngle = 270
        Me.ProgressBar.SubscriptColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ProgressBar.SubscriptMargin = New System.Windows.Forms.Padding(10, -35, 0, 0)
        Me.ProgressBar.SubscriptText = ""
        Me.ProgressBar.SuperscriptColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ProgressBar.SuperscriptMargin = New System.Windows.Forms.Padding(10, 35, 0, 0)
        Me.ProgressBar.SuperscriptText = ""
        Me.ProgressBar.TabIndex = 58
        Me.ProgressBar.TextMargin = New System.Windows.Forms.Padding(8, 8, 0, 0)
        Me.ProgressBar.Value = 68
        Me.ProgressBar.Visible = False
        '
        'PnlForm
        '
        Me.PnlForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlForm.Controls.Add(Me.PnlMainToolbar)
        Me.PnlForm.Controls.Add(Me.PnlBottomForm)
        Me.PnlForm.Controls.Add(Me.UltraTabControl1)
        Me.PnlForm.Controls.Add(Me.PnlToolBar)
        Me.PnlForm.Controls.Add(Me.PnlGaugeSettings)
        Me.PnlForm.Controls.Add(Me.PnlTop)
        Me.PnlForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlForm.Location = New System.Drawing.Point(0, 0)
        Me.PnlForm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PnlForm.Name = "PnlForm"
        Me.PnlForm.Size = New System.Drawing.Size(1117, 898)
        Me.PnlForm.TabIndex = 0
        '
        'PnlMainToolbar
        '
        Me.PnlMainToolbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlMainToolbar.Controls.Add(Me.ToolSettings)
        Me.PnlMainToolbar.Location = New System.Drawing.Point(12, 269)
        Me.PnlMainToolbar.Name = "PnlMainToolbar"
        Me.PnlMainToolbar.Size = New System.Drawing.Size(1089, 33)
        Me.PnlMainToolbar.TabIndex = 17
        '
        'ToolSettings
        '
        Me.ToolSettings.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GaugeDisplay, Me.ToolStripSeparator5, Me.GaugeSettings, Me.ToolStripSeparator6, Me.GaugeDataSent, Me.ToolStripSeparator7, Me.GaugeTimer, Me.ToolStripSeparator8})
        Me.ToolSettings.Location = New System.Drawing.Point(0, 0)
        Me.ToolSettings.Name = "ToolSettings"
        Me.ToolSettings.Size = New System.Drawing.Size(1089, 37)
        Me.ToolSettings.TabIndex = 0
        Me.ToolSettings.Text = "ToolStrip2"
        Me.ToolSettings.Visible = False
        '
        'GaugeDisplay
        '
        Me.GaugeDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GaugeDisplay.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GaugeDisplay.Image = My.Resources.Resources.XU_Display_Toolbar_24
        Me.GaugeDisplay.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GaugeDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GaugeDisplay.Name = "GaugeDisplay"
        Me.GaugeDisplay.Size = New System.Drawing.Size(28, 34)
        Me.GaugeDisplay.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 37)
        Me.ToolStripSeparator5.Visible = False
        '
        'GaugeSettings
        '
        Me.GaugeSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GaugeSettings.Image = My.Resources.Resources.XU_Settings_Toolbar_24
        Me.GaugeSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GaugeSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GaugeSettings.Name = "GaugeSettings"
        Me.GaugeSettings.Size = New System.Drawing.Size(28, 34)
        Me.GaugeSettings.Text = "ToolStripButton1"
        Me.GaugeSettings.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 37)
        Me.ToolStripSeparator6.Visible = False
        '
        'GaugeDataSent
        '
        Me.GaugeDataSent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GaugeDataSent.Image = My.Resources.Resources.XU_Reading_30
        Me.GaugeDataSent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GaugeDataSent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GaugeDataSent.Name = "GaugeDataSent"
        Me.GaugeDataSent.Size = New System.Drawing.Size(34, 34)
        Me.GaugeDataSent.Text = "ToolStripButton2"
        Me.GaugeDataSent.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 37)
        Me.ToolStripSeparator7.Visible = False
        '
        'GaugeTimer
        '
        Me.GaugeTimer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GaugeTimer.Image = My.Resources.Resources.XU_StopWatch_Toolbar_24
        Me.GaugeTimer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GaugeTimer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GaugeTimer.Name = "GaugeTimer"
        Me.GaugeTimer.Size = New System.Drawing.Size(28, 34)
        Me.GaugeTimer.Text = "Time at Level Options"
        Me.GaugeTimer.ToolTipText = "Time at Level Options"
        Me.GaugeTimer.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 37)
        Me.ToolStripSeparator8.Visible = False
        '
        'PnlBottomForm
        '
        Me.PnlBottomForm.BackColor = System.Drawing.SystemColors.Control
        Me.PnlBottomForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBottomForm.Controls.Add(Me.PicNotificationOK)
        Me.PnlBottomForm.Controls.Add(Me.lblUploadMessage)
        Me.PnlBottomForm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottomForm.Location = New System.Drawing.Point(0, 856)
        Me.PnlBottomForm.Name = "PnlBottomForm"
        Me.PnlBottomForm.Size = New System.Drawing.Size(1115, 40)
        Me.PnlBottomForm.TabIndex = 16
        '
        'PicNotificationOK
        '
        Me.PicNotificationOK.Image = My.Resources.Resources.icons8_ok_40
        Me.PicNotificationOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PicNotificationOK.Location = New System.Drawing.Point(3, -1)
        Me.PicNotificationOK.Name = "PicNotificationOK"
        Me.PicNotificationOK.Size = New System.Drawing.Size(43, 40)
        Me.PicNotificationOK.TabIndex = 2
        Me.PicNotificationOK.TabStop = False
        Me.PicNotificationOK.Visible = False
        '
        'lblUploadMessage
        '
        Me.lblUploadMessage.AutoSize = True
        Me.lblUploadMessage.Location = New System.Drawing.Point(52, 11)
        Me.lblUploadMessage.Name = "lblUploadMessage"
        Me.lblUploadMessage.Size = New System.Drawing.Size(14, 20)
        Me.lblUploadMessage.TabIndex = 0
        Me.lblUploadMessage.Text = "-"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(4, 303)
        Me.UltraTabControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(1099, 550)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab21.TabPage = Me.UltraTabPageControl3
        UltraTab21.Text = "Gauge Information"
        UltraTab22.TabPage = Me.UltraTabPageControl2
        UltraTab22.Text = "Gauge Settings"
        UltraTab23.TabPage = Me.UltraTabPageControl1
        UltraTab23.Text = "Gauge Readings"
        UltraTab23.Visible = False
        UltraTab15.TabPage = Me.UltraTabPageControl4
        UltraTab15.Text = "Gauge Configuration"
        UltraTab15.Visible = False
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab21, UltraTab22, UltraTab23, UltraTab15})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(929, 546)
        '
        'PnlToolBar
        '
        Me.PnlToolBar.Controls.Add(Me.ToolStrip1)
        Me.PnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlToolBar.Location = New System.Drawing.Point(0, 54)
        Me.PnlToolBar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PnlToolBar.Name = "PnlToolBar"
        Me.PnlToolBar.Size = New System.Drawing.Size(1115, 29)
        Me.PnlToolBar.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReset, Me.ToolStripSeparator3, Me.btnExportSettings, Me.ToolStripSeparator1, Me.btnInfo, Me.ToolStripSeparator9, Me.btnUploadSettings, Me.ToolStripSeparator2, Me.btnDownloadSettings, Me.ToolStripSeparator4, Me.btnUSBConnection, Me.BtnToolCOMSettings, Me.BtnToolstripDisplaySettings, Me.BtnToolGaugeSettings})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1115, 29)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnReset
        '
        Me.btnReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReset.Image = My.Resources.Resources.XU_Reset_Main_24
        Me.btnReset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(28, 26)
        Me.btnReset.Text = "ToolStripButton1"
        Me.btnReset.ToolTipText = "Reset Program"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 29)
        '
        'btnExportSettings
        '
        Me.btnExportSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportSettings.Image = My.Resources.Resources.XU_Export_Edit_24
        Me.btnExportSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExportSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportSettings.Name = "btnExportSettings"
        Me.btnExportSettings.Size = New System.Drawing.Size(28, 26)
        Me.btnExportSettings.ToolTipText = "Export Gauge Settings"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
        '
        'btnInfo
        '
        Me.btnInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnInfo.Image = My.Resources.Resources.XU_Info_Toolbar_24
        Me.btnInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(24, 26)
        Me.btnInfo.Text = "Gauge Info"
        Me.btnInfo.ToolTipText = "Device Information"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 29)
        Me.ToolStripSeparator9.Visible = False
        '
        'btnUploadSettings
        '
        Me.btnUploadSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadSettings.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnUploadSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUploadSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadSettings.Name = "btnUploadSettings"
        Me.btnUploadSettings.Size = New System.Drawing.Size(28, 26)
        Me.btnUploadSettings.Text = "ToolStripButton2"
        Me.btnUploadSettings.ToolTipText = "Upload Current Settings"
        Me.btnUploadSettings.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
        Me.ToolStripSeparator2.Visible = False
        '
        'btnDownloadSettings
        '
        Me.btnDownloadSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDownloadSettings.Image = My.Resources.Resources.XU_Download_Edit_24
        Me.btnDownloadSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDownloadSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDownloadSettings.Name = "btnDownloadSettings"
        Me.btnDownloadSettings.Size = New System.Drawing.Size(28, 26)
        Me.btnDownloadSettings.Text = "ToolStripButton3"
        Me.btnDownloadSettings.ToolTipText = "Download Gauge Settings"
        Me.btnDownloadSettings.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 29)
        Me.ToolStripSeparator4.Visible = False
        '
        'btnUSBConnection
        '
        Me.btnUSBConnection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUSBConnection.Image = My.Resources.Resources.XU_USB_Main_24
        Me.btnUSBConnection.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUSBConnection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUSBConnection.Name = "btnUSBConnection"
        Me.btnUSBConnection.Size = New System.Drawing.Size(34, 26)
        Me.btnUSBConnection.ToolTipText = "Gauge Information"
        Me.btnUSBConnection.Visible = False
        '
        'BtnToolCOMSettings
        '
        Me.BtnToolCOMSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtnToolCOMSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnToolCOMSettings.Image = My.Resources.Resources.XU_COM_Settings_24_24
        Me.BtnToolCOMSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnToolCOMSettings.Name = "BtnToolCOMSettings"
        Me.BtnToolCOMSettings.Size = New System.Drawing.Size(24, 26)
        Me.BtnToolCOMSettings.Text = "COM Settings"
        Me.BtnToolCOMSettings.Visible = False
        '
        'BtnToolstripDisplaySettings
        '
        Me.BtnToolstripDisplaySettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtnToolstripDisplaySettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnToolstripDisplaySettings.Image = My.Resources.Resources.GU_Settings
        Me.BtnToolstripDisplaySettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnToolstripDisplaySettings.Name = "BtnToolstripDisplaySettings"
        Me.BtnToolstripDisplaySettings.Size = New System.Drawing.Size(24, 26)
        Me.BtnToolstripDisplaySettings.Text = "Display Settings"
        Me.BtnToolstripDisplaySettings.Visible = False
        '
        'BtnToolGaugeSettings
        '
        Me.BtnToolGaugeSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtnToolGaugeSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnToolGaugeSettings.Image = My.Resources.Resources.XU_GageDisplay_24x24
        Me.BtnToolGaugeSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnToolGaugeSettings.Name = "BtnToolGaugeSettings"
        Me.BtnToolGaugeSettings.Size = New System.Drawing.Size(24, 26)
        Me.BtnToolGaugeSettings.Text = "Gauge Settings"
        Me.BtnToolGaugeSettings.Visible = False
        '
        'PnlGaugeSettings
        '
        Me.PnlGaugeSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlGaugeSettings.Controls.Add(Me.PnlAdditionalInfo)
        Me.PnlGaugeSettings.Controls.Add(Me.PicGaugeInfo)
        Me.PnlGaugeSettings.Controls.Add(Me.lblRadioVersion)
        Me.PnlGaugeSettings.Controls.Add(Me.Label1)
        Me.PnlGaugeSettings.Controls.Add(Me.PicXGaugeFrmHeader)
        Me.PnlGaugeSettings.Controls.Add(Me.lblXGaugeFrmHeader)
        Me.PnlGaugeSettings.Controls.Add(Me.lblGaugeSerial)
        Me.PnlGaugeSettings.Controls.Add(Me.lblFirmwareData)
        Me.PnlGaugeSettings.Controls.Add(Me.lblFirmware)
        Me.PnlGaugeSettings.Controls.Add(Me.lblFirmwareDateTimeData)
        Me.PnlGaugeSettings.Controls.Add(Me.lblGaugeSerialData)
        Me.PnlGaugeSettings.Controls.Add(Me.lblFirmwareDateTime)
        Me.PnlGaugeSettings.Location = New System.Drawing.Point(11, 91)
        Me.PnlGaugeSettings.Name = "PnlGaugeSettings"
        Me.PnlGaugeSettings.Size = New System.Drawing.Size(1091, 174)
        Me.PnlGaugeSettings.TabIndex = 15
        '
        'PnlAdditionalInfo
        '
        Me.PnlAdditionalInfo.Controls.Add(Me.lblCalibrationDate)
        Me.PnlAdditionalInfo.Controls.Add(Me.lblRepairDate)
        Me.PnlAdditionalInfo.Controls.Add(Me.lblManufactureBuild)
        Me.PnlAdditionalInfo.Controls.Add(Me.Label4)
        Me.PnlAdditionalInfo.Controls.Add(Me.Label3)
        Me.PnlAdditionalInfo.Controls.Add(Me.Label2)
        Me.PnlAdditionalInfo.Location = New System.Drawing.Point(434, 9)
        Me.PnlAdditionalInfo.Name = "PnlAdditionalInfo"
        Me.PnlAdditionalInfo.Size = New System.Drawing.Size(341, 173)
        Me.PnlAdditionalInfo.TabIndex = 19
        Me.PnlAdditionalInfo.Visible = False
        '
        'lblCalibrationDate
        '
        Me.lblCalibrationDate.AutoSize = True
        Me.lblCalibrationDate.Location = New System.Drawing.Point(158, 72)
        Me.lblCalibrationDate.Name = "lblCalibrationDate"
        Me.lblCalibrationDate.Size = New System.Drawing.Size(24, 20)
        Me.lblCalibrationDate.TabIndex = 28
        Me.lblCalibrationDate.Text = "---"
        '
        'lblRepairDate
        '
        Me.lblRepairDate.AutoSize = True
        Me.lblRepairDate.Location = New System.Drawing.Point(158, 107)
        Me.lblRepairDate.Name = "lblRepairDate"
        Me.lblRepairDate.Size = New System.Drawing.Size(29, 20)
        Me.lblRepairDate.TabIndex = 27
        Me.lblRepairDate.Text = "----"
        '
        'lblManufactureBuild
        '
        Me.lblManufactureBuild.AutoSize = True
        Me.lblManufactureBuild.Location = New System.Drawing.Point(158, 38)
        Me.lblManufactureBuild.Name = "lblManufactureBuild"
        Me.lblManufactureBuild.Size = New System.Drawing.Size(29, 20)
        Me.lblManufactureBuild.TabIndex = 26
        Me.lblManufactureBuild.Text = "----"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 20)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Repair Date:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 20)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Calibration Date:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Build Date:"
        '
        'PicGaugeInfo
        '
        Me.PicGaugeInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicGaugeInfo.Image = My.Resources.Resources.WU_Info_min
        Me.PicGaugeInfo.Location = New System.Drawing.Point(1064, 142)
        Me.PicGaugeInfo.Name = "PicGaugeInfo"
        Me.PicGaugeInfo.Size = New System.Drawing.Size(27, 34)
        Me.PicGaugeInfo.TabIndex = 18
        Me.PicGaugeInfo.TabStop = False
        Me.PicGaugeInfo.Visible = False
        '
        'lblRadioVersion
        '
        Me.lblRadioVersion.AutoSize = True
        Me.lblRadioVersion.Location = New System.Drawing.Point(184, 149)
        Me.lblRadioVersion.Name = "lblRadioVersion"
        Me.lblRadioVersion.Size = New System.Drawing.Size(24, 20)
        Me.lblRadioVersion.TabIndex = 17
        Me.lblRadioVersion.Text = "---"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 20)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Radio Version"
        '
        'PicXGaugeFrmHeader
        '
        Me.PicXGaugeFrmHeader.Image = My.Resources.Resources.SK6455_300
        Me.PicXGaugeFrmHeader.Location = New System.Drawing.Point(781, 9)
        Me.PicXGaugeFrmHeader.Name = "PicXGaugeFrmHeader"
        Me.PicXGaugeFrmHeader.Size = New System.Drawing.Size(292, 162)
        Me.PicXGaugeFrmHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicXGaugeFrmHeader.TabIndex = 15
        Me.PicXGaugeFrmHeader.TabStop = False
        '
        'lblXGaugeFrmHeader
        '
        Me.lblXGaugeFrmHeader.AutoSize = True
        Me.lblXGaugeFrmHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXGaugeFrmHeader.Location = New System.Drawing.Point(9, 9)
        Me.lblXGaugeFrmHeader.Name = "lblXGaugeFrmHeader"
        Me.lblXGaugeFrmHeader.Size = New System.Drawing.Size(37, 29)
        Me.lblXGaugeFrmHeader.TabIndex = 9
        Me.lblXGaugeFrmHeader.Text = "---"
        '
        'lblGaugeSerial
        '
        Me.lblGaugeSerial.AutoSize = True
        Me.lblGaugeSerial.Location = New System.Drawing.Point(25, 47)
        Me.lblGaugeSerial.Name = "lblGaugeSerial"
        Me.lblGaugeSerial.Size = New System.Drawing.Size(102, 20)
        Me.lblGaugeSerial.TabIndex = 2
        Me.lblGaugeSerial.Text = "Gauge Serial"
        '
        'lblFirmwareData
        '
        Me.lblFirmwareData.AutoSize = True
        Me.lblFirmwareData.Location = New System.Drawing.Point(184, 81)
        Me.lblFirmwareData.Name = "lblFirmwareData"
        Me.lblFirmwareData.Size = New System.Drawing.Size(24, 20)
        Me.lblFirmwareData.TabIndex = 13
        Me.lblFirmwareData.Text = "---"
        '
        'lblFirmware
        '
        Me.lblFirmware.AutoSize = True
        Me.lblFirmware.Location = New System.Drawing.Point(25, 81)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(132, 20)
        Me.lblFirmware.TabIndex = 9
        Me.lblFirmware.Text = "Firmware Version"
        '
        'lblFirmwareDateTimeData
        '
        Me.lblFirmwareDateTimeData.AutoSize = True
        Me.lblFirmwareDateTimeData.Location = New System.Drawing.Point(184, 116)
        Me.lblFirmwareDateTimeData.Name = "lblFirmwareDateTimeData"
        Me.lblFirmwareDateTimeData.Size = New System.Drawing.Size(29, 20)
        Me.lblFirmwareDateTimeData.TabIndex = 12
        Me.lblFirmwareDateTimeData.Text = "----"
        '
        'lblGaugeSerialData
        '
        Me.lblGaugeSerialData.AutoSize = True
        Me.lblGaugeSerialData.BackColor = System.Drawing.Color.DarkGray
        Me.lblGaugeSerialData.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGaugeSerialData.Location = New System.Drawing.Point(182, 37)
        Me.lblGaugeSerialData.Name = "lblGaugeSerialData"
        Me.lblGaugeSerialData.Size = New System.Drawing.Size(45, 29)
        Me.lblGaugeSerialData.TabIndex = 5
        Me.lblGaugeSerialData.Text = "----"
        '
        'lblFirmwareDateTime
        '
        Me.lblFirmwareDateTime.AutoSize = True
        Me.lblFirmwareDateTime.Location = New System.Drawing.Point(25, 116)
        Me.lblFirmwareDateTime.Name = "lblFirmwareDateTime"
        Me.lblFirmwareDateTime.Size = New System.Drawing.Size(113, 20)
        Me.lblFirmwareDateTime.TabIndex = 10
        Me.lblFirmwareDateTime.Text = "Firmware Date"
        '
        'PnlTop
        '
        Me.PnlTop.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlTop.Controls.Add(Me.ProgressBar)
        Me.PnlTop.Controls.Add(Me.btnMinimize)
        Me.PnlTop.Controls.Add(Me.PictureBox2)
        Me.PnlTop.Controls.Add(Me.btnClose)
        Me.PnlTop.Controls.Add(Me.lblXGaugeTitle)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1115, 54)
        Me.PnlTop.TabIndex = 0
        '
        'btnMinimize
        '
        Me.btnMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnMinimize.Image = My.Resources.Resources.WU_Minimize
        Me.btnMinimize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMinimize.Location = New System.Drawing.Point(1058, 5)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(24, 23)
        Me.btnMinimize.TabIndex = 23
        Me.btnMinimize.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.XGaugeLogo_50
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 44)
        Me.PictureBox2.TabIndex = 22
        Me.PictureBox2.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.Image = My.Resources.Resources.WU_Close24
        Me.btnClose.Location = New System.Drawing.Point(1088, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(22, 27)
        Me.btnClose.TabIndex = 21
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblXGaugeTitle
        '
        Me.lblXGaugeTitle.AutoSize = True
        Me.lblXGaugeTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXGaugeTitle.Location = New System.Drawing.Point(50, 12)
        Me.lblXGaugeTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXGaugeTitle.Name = "lblXGaugeTitle"
        Me.lblXGaugeTitle.Size = New System.Drawing.Size(245, 31)
        Me.lblXGaugeTitle.TabIndex = 0
        Me.lblXGaugeTitle.Text = "Gauge Information "
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TmrReadings
        '
        Me.TmrReadings.Interval = 500
        '
        'TmrReadingGridFill
        '
        Me.TmrReadingGridFill.Interval = 500
        '
        'TmrAutoRead1
        '
        Me.TmrAutoRead1.Interval = 3
        '
        'TmrAutoRead2
        '
        Me.TmrAutoRead2.Interval = 3
        '
        'TmrBatteryLevel
        '
        Me.TmrBatteryLevel.Interval = 5000
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TmrUploadNotifications
        '
        Me.TmrUploadNotifications.Interval = 2000
        '
        'TmrImageROT
        '
        Me.TmrImageROT.Interval = 1000
        '
        'FrmXGaugeEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1117, 898)
        Me.Controls.Add(Me.PnlForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmXGaugeEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmXGaugeEdit"
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.PnlDataReadings.ResumeLayout(False)
        Me.PnlDataReadings.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PnlGaugeDiagnostics.ResumeLayout(False)
        Me.PnlGaugeDiagnostics.PerformLayout()
        Me.PnlGaugeInformation.ResumeLayout(False)
        Me.PnlGaugeInformation.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.PnlTimeAtLevel.ResumeLayout(False)
        Me.PnlTimeAtLevel.PerformLayout()
        Me.PnlTimeAtLevelOptions.ResumeLayout(False)
        Me.PnlTimeAtLevelOptions.PerformLayout()
        Me.PnlSettings.ResumeLayout(False)
        Me.PnlSettings.PerformLayout()
        Me.PnlGaugeDisplay.ResumeLayout(False)
        Me.PnlGaugeDisplay.PerformLayout()
        Me.PnlGaugeCommunication.ResumeLayout(False)
        Me.PnlGaugeCommunication.PerformLayout()
        Me.PnlChartDisplay.ResumeLayout(False)
        CType(Me.chtLiveReadings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.PnlGaugeReadings.ResumeLayout(False)
        CType(Me.GridViewXGaugeData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTopGaugeExport.ResumeLayout(False)
        Me.PnlTopGaugeExport.PerformLayout()
        CType(Me.PicSliderOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.PnlFormBottom.ResumeLayout(False)
        Me.PnlFormBottom.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlForm.ResumeLayout(False)
        Me.PnlMainToolbar.ResumeLayout(False)
        Me.PnlMainToolbar.PerformLayout()
        Me.ToolSettings.ResumeLayout(False)
        Me.ToolSettings.PerformLayout()
        Me.PnlBottomForm.ResumeLayout(False)
        Me.PnlBottomForm.PerformLayout()
        CType(Me.PicNotificationOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.PnlToolBar.ResumeLayout(False)
        Me.PnlToolBar.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PnlGaugeSettings.ResumeLayout(False)
        Me.PnlGaugeSettings.PerformLayout()
        Me.PnlAdditionalInfo.ResumeLayout(False)
        Me.PnlAdditionalInfo.PerformLayout()
        CType(Me.PicGaugeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicXGaugeFrmHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.PnlTop.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
