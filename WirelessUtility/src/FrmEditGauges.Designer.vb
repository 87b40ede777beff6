Partial Class FrmEditGauges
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 1")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 2")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 3")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 4")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 5")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 6")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 7")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 8")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 9")
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditGauges))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblWorkLabe = New System.Windows.Forms.Label()
        Me.lblCOMMode = New System.Windows.Forms.Label()
        Me.lblGaugeMode = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.UserControl13 = New Wireless_Utility.UserControl1()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblGaugeTime = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblGaugeModel = New System.Windows.Forms.Label()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblGaugeLabel = New System.Windows.Forms.Label()
        Me.lblTimeOut = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGaugeID = New System.Windows.Forms.Label()
        Me.lblRadioVersion = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PicBoxGauge = New System.Windows.Forms.PictureBox()
        Me.lblFirmwareVersion = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblLastSync = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnLists = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.PnlGaugeDisplays = New System.Windows.Forms.Panel()
        Me.btnDisplayOptionClose = New System.Windows.Forms.PictureBox()
        Me.lblVelocityONLYONOff = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.chkVelocityONLY = New System.Windows.Forms.CheckBox()
        Me.lblGaugeCOMONOFF = New System.Windows.Forms.Label()
        Me.chkVelocityDisplay = New System.Windows.Forms.CheckBox()
        Me.chkForceSend = New System.Windows.Forms.CheckBox()
        Me.chkWorkSend = New System.Windows.Forms.CheckBox()
        Me.ChkGaugeCOM = New System.Windows.Forms.CheckBox()
        Me.chkWorkDisplay = New System.Windows.Forms.CheckBox()
        Me.chkVelocitySend = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkForceDisplay = New System.Windows.Forms.CheckBox()
        Me.chkDescriptionONOFF = New System.Windows.Forms.CheckBox()
        Me.lblGaugeIDONOFF = New System.Windows.Forms.Label()
        Me.lblDescriptionONOFF = New System.Windows.Forms.Label()
        Me.chkGaugeID = New System.Windows.Forms.CheckBox()
        Me.PnlGaugeSettingParameters = New System.Windows.Forms.Panel()
        Me.ChkAngleRestest = New System.Windows.Forms.CheckBox()
        Me.ChkEnableAngle = New System.Windows.Forms.CheckBox()
        Me.PnlStatuswindow = New System.Windows.Forms.Panel()
        Me.LstStatusWindow = New System.Windows.Forms.ListBox()
        Me.PnlStatusWindowTop = New System.Windows.Forms.Panel()
        Me.btnListboxDisplay = New System.Windows.Forms.PictureBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cboGaugeRange = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboWorkLabel = New System.Windows.Forms.ComboBox()
        Me.cboParameters = New System.Windows.Forms.ComboBox()
        Me.lblWorkLabel = New System.Windows.Forms.Label()
        Me.cboTimeout = New System.Windows.Forms.ComboBox()
        Me.cboForceUnits = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Force = New System.Windows.Forms.Label()
        Me.cboVelocityUnits = New System.Windows.Forms.ComboBox()
        Me.btnUploadSettings = New System.Windows.Forms.Button()
        Me.BtnParameterDefaults = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboMode = New System.Windows.Forms.ComboBox()
        Me.UserControl11 = New Wireless_Utility.UserControl1()
        Me.TSGaugeSettingTop = New System.Windows.Forms.ToolStrip()
        Me.TSButtonUplaod = New System.Windows.Forms.ToolStripButton()
        Me.TSButtonDefaults = New System.Windows.Forms.ToolStripButton()
        Me.TSButtonDisplay = New System.Windows.Forms.ToolStripButton()
        Me.TSActionList = New System.Windows.Forms.ToolStripButton()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlLoadModels = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PnlChart = New System.Windows.Forms.Panel()
        Me.PnlSliderModeWarning = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblGridDownloadNotice = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Velocity = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Rank = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.LSL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CofMass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PushTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserControl12 = New Wireless_Utility.UserControl1()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStripGaugeOptions = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btnDefaults = New System.Windows.Forms.ToolStripButton()
        Me.btnDownload = New System.Windows.Forms.ToolStripButton()
        Me.btnUpload = New System.Windows.Forms.ToolStripButton()
        Me.btnExportNotepad = New System.Windows.Forms.ToolStripButton()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlUsersLine = New System.Windows.Forms.Panel()
        Me.UserControl16 = New Wireless_Utility.UserControl1()
        Me.DataGridLines = New System.Windows.Forms.DataGridView()
        Me.LineColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TSLine = New System.Windows.Forms.ToolStrip()
        Me.TSLineReset = New System.Windows.Forms.ToolStripButton()
        Me.TSLineDefaults = New System.Windows.Forms.ToolStripButton()
        Me.TSLineDownloads = New System.Windows.Forms.ToolStripButton()
        Me.TSLineUploads = New System.Windows.Forms.ToolStripButton()
        Me.PnlUsersShift = New System.Windows.Forms.Panel()
        Me.UserControl14 = New Wireless_Utility.UserControl1()
        Me.DataGridShifts = New System.Windows.Forms.DataGridView()
        Me.ShiftColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActiveColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TSShift = New System.Windows.Forms.ToolStrip()
        Me.TSShiftReset = New System.Windows.Forms.ToolStripButton()
        Me.TSShiftDefaults = New System.Windows.Forms.ToolStripButton()
        Me.TSShiftDownload = New System.Windows.Forms.ToolStripButton()
        Me.TSShiftUpload = New System.Windows.Forms.ToolStripButton()
        Me.PnlOptionsUser = New System.Windows.Forms.Panel()
        Me.chkUserDitto = New System.Windows.Forms.CheckBox()
        Me.UserControl15 = New Wireless_Utility.UserControl1()
        Me.DataGridUsers = New System.Windows.Forms.DataGridView()
        Me.UserColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TSUser = New System.Windows.Forms.ToolStrip()
        Me.TSUserRefresh = New System.Windows.Forms.ToolStripButton()
        Me.TSUserDefaults = New System.Windows.Forms.ToolStripButton()
        Me.TSUserDownload = New System.Windows.Forms.ToolStripButton()
        Me.TSUserUpload = New System.Windows.Forms.ToolStripButton()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UserControl17 = New Wireless_Utility.UserControl1()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.cboEOLItems = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.lblBatteryLevel = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblGaugeType = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.pnlEditBottom = New System.Windows.Forms.Panel()
        Me.PnlRecordCount = New System.Windows.Forms.Panel()
        Me.lblDownloadAtt = New System.Windows.Forms.Label()
        Me.lblRecordsRec = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblGaugeEditScreenPageStatusText = New System.Windows.Forms.Label()
        Me.PicOK = New System.Windows.Forms.PictureBox()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TmrCheckBatt = New System.Windows.Forms.Timer(Me.components)
        Me.pnlTopPage = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.PnlToolbar = New System.Windows.Forms.Panel()
        Me.PnlGaugeOptions = New System.Windows.Forms.Panel()
        Me.ToolstripEditscreen = New System.Windows.Forms.ToolStrip()
        Me.ToolstripbtnGaugeInfo = New System.Windows.Forms.ToolStripButton()
        Me.ToolstripbtnGaugeReset = New System.Windows.Forms.ToolStripButton()
        Me.ToolstripbtnGaugeTimeSync = New System.Windows.Forms.ToolStripButton()
        Me.ToolstripbtnGaugeCharts = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolstripbtnGaugeCharts2 = New System.Windows.Forms.ToolStripButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.PnlGaugeInfo = New System.Windows.Forms.Panel()
        Me.lblDataMode = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.PnlBatterLevel = New System.Windows.Forms.Panel()
        Me.lblCharingStatus = New System.Windows.Forms.Label()
        Me.IMGBatteryLevel = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OvalShape4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.PnlGaugeType = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.PnlGaugeID = New System.Windows.Forms.Panel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OvalShape2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OvalShape3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.AppStylistRuntime1 = New Infragistics.Win.AppStyling.Runtime.AppStylistRuntime(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PicBoxGauge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.PnlGaugeDisplays.SuspendLayout()
        CType(Me.btnDisplayOptionClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlGaugeSettingParameters.SuspendLayout()
        Me.PnlStatuswindow.SuspendLayout()
        Me.PnlStatusWindowTop.SuspendLayout()
        CType(Me.btnListboxDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSGaugeSettingTop.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.PnlLoadModels.SuspendLayout()
        Me.PnlChart.SuspendLayout()
        Me.PnlSliderModeWarning.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStripGaugeOptions.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.PnlUsersLine.SuspendLayout()
        CType(Me.DataGridLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSLine.SuspendLayout()
        Me.PnlUsersShift.SuspendLayout()
        CType(Me.DataGridShifts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSShift.SuspendLayout()
        Me.PnlOptionsUser.SuspendLayout()
        CType(Me.DataGridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSUser.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.pnlEditBottom.SuspendLayout()
        Me.PnlRecordCount.SuspendLayout()
        CType(Me.PicOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopPage.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlToolbar.SuspendLayout()
        Me.PnlGaugeOptions.SuspendLayout()
        Me.ToolstripEditscreen.SuspendLayout()
        Me.PnlGaugeInfo.SuspendLayout()
        Me.PnlBatterLevel.SuspendLayout()
        CType(Me.IMGBatteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlGaugeType.SuspendLayout()
        Me.PnlGaugeID.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.SplitContainer2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(815, 520)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel10)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel7)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblWorkLabe)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblCOMMode)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblGaugeMode)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label52)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label51)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label36)
        Me.SplitContainer2.Panel1.Controls.Add(Me.UserControl13)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblGaugeTime)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblGaugeModel)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblUnits)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label18)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblGaugeLabel)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblTimeOut)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel14)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblRadioVersion)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label26)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PicBoxGauge)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblFirmwareVersion)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label29)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label46)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblLastSync)
        Me.SplitContainer2.Size = New System.Drawing.Size(815, 520)
        Me.SplitContainer2.SplitterDistance = 462
        Me.SplitContainer2.TabIndex = 10
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label28)
        Me.Panel10.Location = New System.Drawing.Point(4, 157)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(456, 36)
        Me.Panel10.TabIndex = 45
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(162, 25)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "Device Settings"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(456, 36)
        Me.Panel7.TabIndex = 44
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 25)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Device Info"
        '
        'lblWorkLabe
        '
        Me.lblWorkLabe.AutoSize = True
        Me.lblWorkLabe.Location = New System.Drawing.Point(198, 340)
        Me.lblWorkLabe.Name = "lblWorkLabe"
        Me.lblWorkLabe.Size = New System.Drawing.Size(34, 20)
        Me.lblWorkLabe.TabIndex = 43
        Me.lblWorkLabe.Text = "-----"
        '
        'lblCOMMode
        '
        Me.lblCOMMode.AutoSize = True
        Me.lblCOMMode.Location = New System.Drawing.Point(198, 307)
        Me.lblCOMMode.Name = "lblCOMMode"
        Me.lblCOMMode.Size = New System.Drawing.Size(34, 20)
        Me.lblCOMMode.TabIndex = 42
        Me.lblCOMMode.Text = "-----"
        '
        'lblGaugeMode
        '
        Me.lblGaugeMode.AutoSize = True
        Me.lblGaugeMode.Location = New System.Drawing.Point(198, 269)
        Me.lblGaugeMode.Name = "lblGaugeMode"
        Me.lblGaugeMode.Size = New System.Drawing.Size(34, 20)
        Me.lblGaugeMode.TabIndex = 41
        Me.lblGaugeMode.Text = "-----"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(26, 307)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 20)
        Me.Label52.TabIndex = 40
        Me.Label52.Text = "COM Mode"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(26, 340)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(89, 20)
        Me.Label51.TabIndex = 39
        Me.Label51.Text = "Work Label"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(26, 269)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(102, 20)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "Gauge Mode"
        '
        'UserControl13
        '
        Me.UserControl13.Location = New System.Drawing.Point(234, 201)
        Me.UserControl13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl13.Name = "UserControl13"
        Me.UserControl13.rr = 0
        Me.UserControl13.Size = New System.Drawing.Size(71, 70)
        Me.UserControl13.TabIndex = 36
        Me.UserControl13.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Location = New System.Drawing.Point(21, 461)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(420, 37)
        Me.Panel2.TabIndex = 33
        Me.Panel2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(270, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 20)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Data"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Span"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(346, 50)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(34, 20)
        Me.Label47.TabIndex = 27
        Me.Label47.Text = "-----"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(187, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 20)
        Me.Label40.TabIndex = 15
        Me.Label40.Text = "-----"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(187, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 20)
        Me.Label41.TabIndex = 16
        Me.Label41.Text = "-----"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(346, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 20)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "-----"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 20)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Offset"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(270, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 20)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "Mode"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 20)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Audio"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(187, 126)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(34, 20)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "-----"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 20)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Button Push State"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(187, 164)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 20)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "-----"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(11, 126)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(85, 20)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "Invert Sign"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(187, 90)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 20)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "-----"
        '
        'lblGaugeTime
        '
        Me.lblGaugeTime.AutoSize = True
        Me.lblGaugeTime.Location = New System.Drawing.Point(198, 124)
        Me.lblGaugeTime.Name = "lblGaugeTime"
        Me.lblGaugeTime.Size = New System.Drawing.Size(34, 20)
        Me.lblGaugeTime.TabIndex = 32
        Me.lblGaugeTime.Text = "-----"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Gauge Model"
        '
        'lblGaugeModel
        '
        Me.lblGaugeModel.AutoSize = True
        Me.lblGaugeModel.Location = New System.Drawing.Point(198, 85)
        Me.lblGaugeModel.Name = "lblGaugeModel"
        Me.lblGaugeModel.Size = New System.Drawing.Size(34, 20)
        Me.lblGaugeModel.TabIndex = 11
        Me.lblGaugeModel.Text = "-----"
        '
        'lblUnits
        '
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Location = New System.Drawing.Point(198, 196)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(34, 20)
        Me.lblUnits.TabIndex = 20
        Me.lblUnits.Text = "-----"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(32, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 20)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Gauge Time"
        '
        'lblGaugeLabel
        '
        Me.lblGaugeLabel.AutoSize = True
        Me.lblGaugeLabel.Location = New System.Drawing.Point(198, 49)
        Me.lblGaugeLabel.Name = "lblGaugeLabel"
        Me.lblGaugeLabel.Size = New System.Drawing.Size(34, 20)
        Me.lblGaugeLabel.TabIndex = 19
        Me.lblGaugeLabel.Text = "-----"
        '
        'lblTimeOut
        '
        Me.lblTimeOut.AutoSize = True
        Me.lblTimeOut.Location = New System.Drawing.Point(198, 233)
        Me.lblTimeOut.Name = "lblTimeOut"
        Me.lblTimeOut.Size = New System.Drawing.Size(34, 20)
        Me.lblTimeOut.TabIndex = 18
        Me.lblTimeOut.Text = "-----"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Unit"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Time Out"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Gauge Label"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel14.Controls.Add(Me.Label1)
        Me.Panel14.Controls.Add(Me.lblGaugeID)
        Me.Panel14.Location = New System.Drawing.Point(3, 2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(349, 37)
        Me.Panel14.TabIndex = 38
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(99, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gauge ID:"
        '
        'lblGaugeID
        '
        Me.lblGaugeID.AutoSize = True
        Me.lblGaugeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGaugeID.ForeColor = System.Drawing.Color.Black
        Me.lblGaugeID.Location = New System.Drawing.Point(207, 1)
        Me.lblGaugeID.Name = "lblGaugeID"
        Me.lblGaugeID.Size = New System.Drawing.Size(19, 25)
        Me.lblGaugeID.TabIndex = 1
        Me.lblGaugeID.Text = "-"
        '
        'lblRadioVersion
        '
        Me.lblRadioVersion.AutoSize = True
        Me.lblRadioVersion.Location = New System.Drawing.Point(245, 406)
        Me.lblRadioVersion.Name = "lblRadioVersion"
        Me.lblRadioVersion.Size = New System.Drawing.Size(34, 20)
        Me.lblRadioVersion.TabIndex = 37
        Me.lblRadioVersion.Text = "-----"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(79, 406)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(109, 20)
        Me.Label26.TabIndex = 36
        Me.Label26.Text = "Radio Version"
        '
        'PicBoxGauge
        '
        Me.PicBoxGauge.Image = My.Resources.Resources.GU_G_Force_Device
        Me.PicBoxGauge.Location = New System.Drawing.Point(0, 73)
        Me.PicBoxGauge.Name = "PicBoxGauge"
        Me.PicBoxGauge.Size = New System.Drawing.Size(349, 266)
        Me.PicBoxGauge.TabIndex = 2
        Me.PicBoxGauge.TabStop = False
        '
        'lblFirmwareVersion
        '
        Me.lblFirmwareVersion.AutoSize = True
        Me.lblFirmwareVersion.Location = New System.Drawing.Point(245, 342)
        Me.lblFirmwareVersion.Name = "lblFirmwareVersion"
        Me.lblFirmwareVersion.Size = New System.Drawing.Size(34, 20)
        Me.lblFirmwareVersion.TabIndex = 35
        Me.lblFirmwareVersion.Text = "-----"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(140, 600)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(201, 20)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Troubleshoot Gauge online"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(79, 342)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(132, 20)
        Me.Label29.TabIndex = 34
        Me.Label29.Text = "Firmware Version"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(79, 372)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 20)
        Me.Label46.TabIndex = 29
        Me.Label46.Text = "Firmware Date"
        '
        'lblLastSync
        '
        Me.lblLastSync.AutoSize = True
        Me.lblLastSync.Location = New System.Drawing.Point(245, 372)
        Me.lblLastSync.Name = "lblLastSync"
        Me.lblLastSync.Size = New System.Drawing.Size(34, 20)
        Me.lblLastSync.TabIndex = 30
        Me.lblLastSync.Text = "-----"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Panel6)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel5)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel15)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel11)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(151, 1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(815, 520)
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.CheckBox9)
        Me.Panel6.Controls.Add(Me.Panel9)
        Me.Panel6.Controls.Add(Me.CheckBox1)
        Me.Panel6.Controls.Add(Me.CheckBox8)
        Me.Panel6.Controls.Add(Me.CheckBox2)
        Me.Panel6.Controls.Add(Me.CheckBox7)
        Me.Panel6.Controls.Add(Me.CheckBox5)
        Me.Panel6.Controls.Add(Me.CheckBox6)
        Me.Panel6.Controls.Add(Me.CheckBox3)
        Me.Panel6.Controls.Add(Me.CheckBox4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 771)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(815, 114)
        Me.Panel6.TabIndex = 19
        Me.Panel6.Visible = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(373, 61)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(142, 24)
        Me.CheckBox9.TabIndex = 28
        Me.CheckBox9.Text = "No Latch Result"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Button2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel9.Location = New System.Drawing.Point(760, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(53, 112)
        Me.Panel9.TabIndex = 2
        Me.Panel9.Visible = False
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.WU_Add
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 47)
        Me.Button2.TabIndex = 27
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(13, 6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(101, 24)
        Me.CheckBox1.TabIndex = 20
        Me.CheckBox1.Text = "Date\Time"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(373, 31)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(118, 24)
        Me.CheckBox8.TabIndex = 27
        Me.CheckBox8.Text = "Latch Result"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(13, 36)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(94, 24)
        Me.CheckBox2.TabIndex = 21
        Me.CheckBox2.Text = "GaugeID"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(13, 66)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(71, 24)
        Me.CheckBox7.TabIndex = 26
        Me.CheckBox7.Text = "Model"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(186, 6)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(73, 24)
        Me.CheckBox5.TabIndex = 24
        Me.CheckBox5.Text = "Inputs"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(186, 36)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(73, 24)
        Me.CheckBox6.TabIndex = 25
        Me.CheckBox6.Text = "Inputs"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(186, 66)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(155, 24)
        Me.CheckBox3.TabIndex = 22
        Me.CheckBox3.Text = "Door Descriptions"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(373, 1)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(96, 24)
        Me.CheckBox4.TabIndex = 23
        Me.CheckBox4.Text = "Readings"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 724)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(815, 47)
        Me.Panel5.TabIndex = 18
        Me.Panel5.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(9, 17)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(118, 20)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Export Settings"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.ComboBox4)
        Me.Panel15.Controls.Add(Me.ComboBox1)
        Me.Panel15.Controls.Add(Me.ComboBox2)
        Me.Panel15.Controls.Add(Me.Label12)
        Me.Panel15.Controls.Add(Me.Label8)
        Me.Panel15.Controls.Add(Me.Label50)
        Me.Panel15.Controls.Add(Me.ComboBox3)
        Me.Panel15.Controls.Add(Me.ListBox1)
        Me.Panel15.Controls.Add(Me.Label11)
        Me.Panel15.Controls.Add(Me.Panel8)
        Me.Panel15.Controls.Add(Me.Panel4)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(0, 506)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(815, 218)
        Me.Panel15.TabIndex = 17
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"N/A", "Send\Save Latch Reading", "Send\Save No Latch Reading", "Send\Save All Readings"})
        Me.ComboBox4.Location = New System.Drawing.Point(346, 90)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(146, 28)
        Me.ComboBox4.TabIndex = 30
        Me.ComboBox4.Text = "N/A"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Basic", "In-Line", "Enhanced"})
        Me.ComboBox1.Location = New System.Drawing.Point(347, 55)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(146, 28)
        Me.ComboBox1.TabIndex = 22
        Me.ComboBox1.Text = "InLine"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Metric", "Inches"})
        Me.ComboBox2.Location = New System.Drawing.Point(346, 158)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(146, 28)
        Me.ComboBox2.TabIndex = 23
        Me.ComboBox2.Text = "Metric"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(194, 124)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 20)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Data"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(196, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Mode"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(196, 98)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(107, 20)
        Me.Label50.TabIndex = 28
        Me.Label50.Text = "Latch Results"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Review", "Send", "Save", "Send and Save"})
        Me.ComboBox3.Location = New System.Drawing.Point(346, 124)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(146, 28)
        Me.ComboBox3.TabIndex = 24
        Me.ComboBox3.Text = "Send"
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Items.AddRange(New Object() {"Operator", "   Alex", "   Jordan", "   Sam", "Shift", "   1", "   2", "   3"})
        Me.ListBox1.Location = New System.Drawing.Point(0, 52)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(762, 166)
        Me.ListBox1.TabIndex = 2
        Me.ListBox1.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(195, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 20)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Unit"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.btnLists)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(762, 52)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(53, 166)
        Me.Panel8.TabIndex = 1
        Me.Panel8.Visible = False
        '
        'btnLists
        '
        Me.btnLists.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLists.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLists.ForeColor = System.Drawing.Color.White
        Me.btnLists.Image = My.Resources.Resources.WU_Add
        Me.btnLists.Location = New System.Drawing.Point(0, 0)
        Me.btnLists.Name = "btnLists"
        Me.btnLists.Size = New System.Drawing.Size(51, 47)
        Me.btnLists.TabIndex = 27
        Me.btnLists.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(815, 52)
        Me.Panel4.TabIndex = 0
        Me.Panel4.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 20)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Input Settings"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.PnlGaugeDisplays)
        Me.Panel11.Controls.Add(Me.PnlGaugeSettingParameters)
        Me.Panel11.Controls.Add(Me.TSGaugeSettingTop)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(815, 506)
        Me.Panel11.TabIndex = 16
        '
        'PnlGaugeDisplays
        '
        Me.PnlGaugeDisplays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlGaugeDisplays.Controls.Add(Me.btnDisplayOptionClose)
        Me.PnlGaugeDisplays.Controls.Add(Me.lblVelocityONLYONOff)
        Me.PnlGaugeDisplays.Controls.Add(Me.Label54)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkVelocityONLY)
        Me.PnlGaugeDisplays.Controls.Add(Me.lblGaugeCOMONOFF)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkVelocityDisplay)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkForceSend)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkWorkSend)
        Me.PnlGaugeDisplays.Controls.Add(Me.ChkGaugeCOM)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkWorkDisplay)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkVelocitySend)
        Me.PnlGaugeDisplays.Controls.Add(Me.Label21)
        Me.PnlGaugeDisplays.Controls.Add(Me.Label24)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkForceDisplay)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkDescriptionONOFF)
        Me.PnlGaugeDisplays.Controls.Add(Me.lblGaugeIDONOFF)
        Me.PnlGaugeDisplays.Controls.Add(Me.lblDescriptionONOFF)
        Me.PnlGaugeDisplays.Controls.Add(Me.chkGaugeID)
        Me.PnlGaugeDisplays.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlGaugeDisplays.Location = New System.Drawing.Point(0, 332)
        Me.PnlGaugeDisplays.Name = "PnlGaugeDisplays"
        Me.PnlGaugeDisplays.Padding = New System.Windows.Forms.Padding(10)
        Me.PnlGaugeDisplays.Size = New System.Drawing.Size(813, 335)
        Me.PnlGaugeDisplays.TabIndex = 57
        Me.PnlGaugeDisplays.Visible = False
        '
        'btnDisplayOptionClose
        '
        Me.btnDisplayOptionClose.Image = My.Resources.Resources.WU_Close24
        Me.btnDisplayOptionClose.Location = New System.Drawing.Point(785, 0)
        Me.btnDisplayOptionClose.Name = "btnDisplayOptionClose"
        Me.btnDisplayOptionClose.Size = New System.Drawing.Size(25, 26)
        Me.btnDisplayOptionClose.TabIndex = 64
        Me.btnDisplayOptionClose.TabStop = False
        '
        'lblVelocityONLYONOff
        '
        Me.lblVelocityONLYONOff.AutoSize = True
        Me.lblVelocityONLYONOff.Location = New System.Drawing.Point(144, 131)
        Me.lblVelocityONLYONOff.Name = "lblVelocityONLYONOff"
        Me.lblVelocityONLYONOff.Size = New System.Drawing.Size(50, 20)
        Me.lblVelocityONLYONOff.TabIndex = 63
        Me.lblVelocityONLYONOff.Text = "<ON>"
        Me.lblVelocityONLYONOff.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(18, 13)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(231, 25)
        Me.Label54.TabIndex = 62
        Me.Label54.Text = "Global Display Options"
        '
        'chkVelocityONLY
        '
        Me.chkVelocityONLY.AutoSize = True
        Me.chkVelocityONLY.Location = New System.Drawing.Point(29, 131)
        Me.chkVelocityONLY.Name = "chkVelocityONLY"
        Me.chkVelocityONLY.Size = New System.Drawing.Size(118, 24)
        Me.chkVelocityONLY.TabIndex = 62
        Me.chkVelocityONLY.Text = "Velocity Only"
        Me.chkVelocityONLY.UseVisualStyleBackColor = True
        '
        'lblGaugeCOMONOFF
        '
        Me.lblGaugeCOMONOFF.AutoSize = True
        Me.lblGaugeCOMONOFF.Location = New System.Drawing.Point(144, 101)
        Me.lblGaugeCOMONOFF.Name = "lblGaugeCOMONOFF"
        Me.lblGaugeCOMONOFF.Size = New System.Drawing.Size(50, 20)
        Me.lblGaugeCOMONOFF.TabIndex = 60
        Me.lblGaugeCOMONOFF.Text = "<ON>"
        Me.lblGaugeCOMONOFF.Visible = False
        '
        'chkVelocityDisplay
        '
        Me.chkVelocityDisplay.AutoSize = True
        Me.chkVelocityDisplay.Location = New System.Drawing.Point(190, 196)
        Me.chkVelocityDisplay.Name = "chkVelocityDisplay"
        Me.chkVelocityDisplay.Size = New System.Drawing.Size(83, 24)
        Me.chkVelocityDisplay.TabIndex = 50
        Me.chkVelocityDisplay.Text = "Velocity"
        Me.chkVelocityDisplay.UseVisualStyleBackColor = True
        '
        'chkForceSend
        '
        Me.chkForceSend.AutoSize = True
        Me.chkForceSend.Location = New System.Drawing.Point(25, 253)
        Me.chkForceSend.Name = "chkForceSend"
        Me.chkForceSend.Size = New System.Drawing.Size(69, 24)
        Me.chkForceSend.TabIndex = 47
        Me.chkForceSend.Text = "Force"
        Me.chkForceSend.UseVisualStyleBackColor = True
        '
        'chkWorkSend
        '
        Me.chkWorkSend.AutoSize = True
        Me.chkWorkSend.Location = New System.Drawing.Point(25, 226)
        Me.chkWorkSend.Name = "chkWorkSend"
        Me.chkWorkSend.Size = New System.Drawing.Size(65, 24)
        Me.chkWorkSend.TabIndex = 48
        Me.chkWorkSend.Text = "Work"
        Me.chkWorkSend.UseVisualStyleBackColor = True
        '
        'ChkGaugeCOM
        '
        Me.ChkGaugeCOM.AutoSize = True
        Me.ChkGaugeCOM.Location = New System.Drawing.Point(29, 101)
        Me.ChkGaugeCOM.Name = "ChkGaugeCOM"
        Me.ChkGaugeCOM.Size = New System.Drawing.Size(117, 24)
        Me.ChkGaugeCOM.TabIndex = 59
        Me.ChkGaugeCOM.Text = "Gauge COM"
        Me.ChkGaugeCOM.UseVisualStyleBackColor = True
        '
        'chkWorkDisplay
        '
        Me.chkWorkDisplay.AutoSize = True
        Me.chkWorkDisplay.Location = New System.Drawing.Point(190, 226)
        Me.chkWorkDisplay.Name = "chkWorkDisplay"
        Me.chkWorkDisplay.Size = New System.Drawing.Size(65, 24)
        Me.chkWorkDisplay.TabIndex = 52
        Me.chkWorkDisplay.Text = "Work"
        Me.chkWorkDisplay.UseVisualStyleBackColor = True
        '
        'chkVelocitySend
        '
        Me.chkVelocitySend.AutoSize = True
        Me.chkVelocitySend.Location = New System.Drawing.Point(25, 196)
        Me.chkVelocitySend.Name = "chkVelocitySend"
        Me.chkVelocitySend.Size = New System.Drawing.Size(83, 24)
        Me.chkVelocitySend.TabIndex = 46
        Me.chkVelocitySend.Text = "Velocity"
        Me.chkVelocitySend.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(181, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 25)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Display"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(22, 168)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 25)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Send"
        '
        'chkForceDisplay
        '
        Me.chkForceDisplay.AutoSize = True
        Me.chkForceDisplay.Location = New System.Drawing.Point(190, 256)
        Me.chkForceDisplay.Name = "chkForceDisplay"
        Me.chkForceDisplay.Size = New System.Drawing.Size(69, 24)
        Me.chkForceDisplay.TabIndex = 51
        Me.chkForceDisplay.Text = "Force"
        Me.chkForceDisplay.UseVisualStyleBackColor = True
        '
        'chkDescriptionONOFF
        '
        Me.chkDescriptionONOFF.AutoSize = True
        Me.chkDescriptionONOFF.Location = New System.Drawing.Point(29, 41)
        Me.chkDescriptionONOFF.Name = "chkDescriptionONOFF"
        Me.chkDescriptionONOFF.Size = New System.Drawing.Size(108, 24)
        Me.chkDescriptionONOFF.TabIndex = 34
        Me.chkDescriptionONOFF.Text = "Description"
        Me.chkDescriptionONOFF.UseVisualStyleBackColor = True
        '
        'lblGaugeIDONOFF
        '
        Me.lblGaugeIDONOFF.AutoSize = True
        Me.lblGaugeIDONOFF.Location = New System.Drawing.Point(143, 71)
        Me.lblGaugeIDONOFF.Name = "lblGaugeIDONOFF"
        Me.lblGaugeIDONOFF.Size = New System.Drawing.Size(50, 20)
        Me.lblGaugeIDONOFF.TabIndex = 56
        Me.lblGaugeIDONOFF.Text = "<ON>"
        Me.lblGaugeIDONOFF.Visible = False
        '
        'lblDescriptionONOFF
        '
        Me.lblDescriptionONOFF.AutoSize = True
        Me.lblDescriptionONOFF.Location = New System.Drawing.Point(143, 41)
        Me.lblDescriptionONOFF.Name = "lblDescriptionONOFF"
        Me.lblDescriptionONOFF.Size = New System.Drawing.Size(50, 20)
        Me.lblDescriptionONOFF.TabIndex = 35
        Me.lblDescriptionONOFF.Text = "<ON>"
        Me.lblDescriptionONOFF.Visible = False
        '
        'chkGaugeID
        '
        Me.chkGaugeID.AutoSize = True
        Me.chkGaugeID.Location = New System.Drawing.Point(29, 71)
        Me.chkGaugeID.Name = "chkGaugeID"
        Me.chkGaugeID.Size = New System.Drawing.Size(98, 24)
        Me.chkGaugeID.TabIndex = 55
        Me.chkGaugeID.Text = "Gauge ID"
        Me.chkGaugeID.UseVisualStyleBackColor = True
        '
        'PnlGaugeSettingParameters
        '
        Me.PnlGaugeSettingParameters.Controls.Add(Me.ChkAngleRestest)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.ChkEnableAngle)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.PnlStatuswindow)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Label53)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboGaugeRange)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Label49)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Label25)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Label9)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboWorkLabel)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboParameters)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.lblWorkLabel)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboTimeout)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboForceUnits)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Label44)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Force)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboVelocityUnits)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.btnUploadSettings)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.BtnParameterDefaults)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.Label45)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.cboMode)
        Me.PnlGaugeSettingParameters.Controls.Add(Me.UserControl11)
        Me.PnlGaugeSettingParameters.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlGaugeSettingParameters.Location = New System.Drawing.Point(0, 47)
        Me.PnlGaugeSettingParameters.Name = "PnlGaugeSettingParameters"
        Me.PnlGaugeSettingParameters.Size = New System.Drawing.Size(813, 285)
        Me.PnlGaugeSettingParameters.TabIndex = 56
        '
        'ChkAngleRestest
        '
        Me.ChkAngleRestest.AutoSize = True
        Me.ChkAngleRestest.Enabled = False
        Me.ChkAngleRestest.Location = New System.Drawing.Point(345, 248)
        Me.ChkAngleRestest.Name = "ChkAngleRestest"
        Me.ChkAngleRestest.Size = New System.Drawing.Size(123, 24)
        Me.ChkAngleRestest.TabIndex = 64
        Me.ChkAngleRestest.Text = "Auto Re-Test"
        Me.ChkAngleRestest.UseVisualStyleBackColor = True
        '
        'ChkEnableAngle
        '
        Me.ChkEnableAngle.AutoSize = True
        Me.ChkEnableAngle.Location = New System.Drawing.Point(346, 222)
        Me.ChkEnableAngle.Name = "ChkEnableAngle"
        Me.ChkEnableAngle.Size = New System.Drawing.Size(123, 24)
        Me.ChkEnableAngle.TabIndex = 63
        Me.ChkEnableAngle.Text = "Enable Angle"
        Me.ChkEnableAngle.UseVisualStyleBackColor = True
        '
        'PnlStatuswindow
        '
        Me.PnlStatuswindow.Controls.Add(Me.LstStatusWindow)
        Me.PnlStatuswindow.Controls.Add(Me.PnlStatusWindowTop)
        Me.PnlStatuswindow.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlStatuswindow.Location = New System.Drawing.Point(532, 0)
        Me.PnlStatuswindow.Name = "PnlStatuswindow"
        Me.PnlStatuswindow.Size = New System.Drawing.Size(281, 285)
        Me.PnlStatuswindow.TabIndex = 62
        Me.PnlStatuswindow.Visible = False
        '
        'LstStatusWindow
        '
        Me.LstStatusWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstStatusWindow.FormattingEnabled = True
        Me.LstStatusWindow.ItemHeight = 20
        Me.LstStatusWindow.Location = New System.Drawing.Point(0, 25)
        Me.LstStatusWindow.Name = "LstStatusWindow"
        Me.LstStatusWindow.Size = New System.Drawing.Size(281, 260)
        Me.LstStatusWindow.TabIndex = 1
        Me.LstStatusWindow.Visible = False
        '
        'PnlStatusWindowTop
        '
        Me.PnlStatusWindowTop.Controls.Add(Me.btnListboxDisplay)
        Me.PnlStatusWindowTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlStatusWindowTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlStatusWindowTop.Name = "PnlStatusWindowTop"
        Me.PnlStatusWindowTop.Size = New System.Drawing.Size(281, 25)
        Me.PnlStatusWindowTop.TabIndex = 0
        Me.PnlStatusWindowTop.Visible = False
        '
        'btnListboxDisplay
        '
        Me.btnListboxDisplay.Image = My.Resources.Resources.WU_Close24
        Me.btnListboxDisplay.Location = New System.Drawing.Point(253, -1)
        Me.btnListboxDisplay.Name = "btnListboxDisplay"
        Me.btnListboxDisplay.Size = New System.Drawing.Size(25, 26)
        Me.btnListboxDisplay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnListboxDisplay.TabIndex = 1
        Me.btnListboxDisplay.TabStop = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(3, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(162, 25)
        Me.Label53.TabIndex = 61
        Me.Label53.Text = "Device Settings"
        '
        'cboGaugeRange
        '
        Me.cboGaugeRange.FormattingEnabled = True
        Me.cboGaugeRange.Location = New System.Drawing.Point(152, 244)
        Me.cboGaugeRange.Name = "cboGaugeRange"
        Me.cboGaugeRange.Size = New System.Drawing.Size(146, 28)
        Me.cboGaugeRange.TabIndex = 58
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(25, 247)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 20)
        Me.Label49.TabIndex = 57
        Me.Label49.Text = "Range"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(23, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 20)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "Parameters"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Time Out"
        '
        'cboWorkLabel
        '
        Me.cboWorkLabel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkLabel.FormattingEnabled = True
        Me.cboWorkLabel.Items.AddRange(New Object() {"Nm (Newton Meters)", "J (Joules)"})
        Me.cboWorkLabel.Location = New System.Drawing.Point(152, 206)
        Me.cboWorkLabel.Name = "cboWorkLabel"
        Me.cboWorkLabel.Size = New System.Drawing.Size(146, 28)
        Me.cboWorkLabel.TabIndex = 54
        '
        'cboParameters
        '
        Me.cboParameters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParameters.FormattingEnabled = True
        Me.cboParameters.Items.AddRange(New Object() {"Work", "Force", "Velocity"})
        Me.cboParameters.Location = New System.Drawing.Point(152, 40)
        Me.cboParameters.Name = "cboParameters"
        Me.cboParameters.Size = New System.Drawing.Size(146, 28)
        Me.cboParameters.TabIndex = 31
        '
        'lblWorkLabel
        '
        Me.lblWorkLabel.AutoSize = True
        Me.lblWorkLabel.Location = New System.Drawing.Point(23, 206)
        Me.lblWorkLabel.Name = "lblWorkLabel"
        Me.lblWorkLabel.Size = New System.Drawing.Size(89, 20)
        Me.lblWorkLabel.TabIndex = 53
        Me.lblWorkLabel.Text = "Work Label"
        '
        'cboTimeout
        '
        Me.cboTimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeout.FormattingEnabled = True
        Me.cboTimeout.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboTimeout.Location = New System.Drawing.Point(152, 121)
        Me.cboTimeout.Name = "cboTimeout"
        Me.cboTimeout.Size = New System.Drawing.Size(146, 28)
        Me.cboTimeout.TabIndex = 37
        '
        'cboForceUnits
        '
        Me.cboForceUnits.FormattingEnabled = True
        Me.cboForceUnits.Items.AddRange(New Object() {"N", "Lbf"})
        Me.cboForceUnits.Location = New System.Drawing.Point(748, 174)
        Me.cboForceUnits.Name = "cboForceUnits"
        Me.cboForceUnits.Size = New System.Drawing.Size(41, 28)
        Me.cboForceUnits.TabIndex = 43
        Me.cboForceUnits.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(23, 81)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(105, 20)
        Me.Label44.TabIndex = 40
        Me.Label44.Text = "Velocity Units"
        '
        'Force
        '
        Me.Force.AutoSize = True
        Me.Force.Location = New System.Drawing.Point(651, 177)
        Me.Force.Name = "Force"
        Me.Force.Size = New System.Drawing.Size(91, 20)
        Me.Force.TabIndex = 41
        Me.Force.Text = "Force Units"
        Me.Force.Visible = False
        '
        'cboVelocityUnits
        '
        Me.cboVelocityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVelocityUnits.FormattingEnabled = True
        Me.cboVelocityUnits.Items.AddRange(New Object() {"m/sec", "fps(e)"})
        Me.cboVelocityUnits.Location = New System.Drawing.Point(152, 78)
        Me.cboVelocityUnits.Name = "cboVelocityUnits"
        Me.cboVelocityUnits.Size = New System.Drawing.Size(146, 28)
        Me.cboVelocityUnits.TabIndex = 42
        '
        'btnUploadSettings
        '
        Me.btnUploadSettings.Enabled = False
        Me.btnUploadSettings.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnUploadSettings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnUploadSettings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnUploadSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUploadSettings.Image = My.Resources.Resources.WU_Upload
        Me.btnUploadSettings.Location = New System.Drawing.Point(688, 98)
        Me.btnUploadSettings.Name = "btnUploadSettings"
        Me.btnUploadSettings.Size = New System.Drawing.Size(54, 49)
        Me.btnUploadSettings.TabIndex = 36
        Me.btnUploadSettings.UseVisualStyleBackColor = True
        Me.btnUploadSettings.Visible = False
        '
        'BtnParameterDefaults
        '
        Me.BtnParameterDefaults.Enabled = False
        Me.BtnParameterDefaults.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnParameterDefaults.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BtnParameterDefaults.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.BtnParameterDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnParameterDefaults.Image = My.Resources.Resources.WU_Defaults
        Me.BtnParameterDefaults.Location = New System.Drawing.Point(688, 43)
        Me.BtnParameterDefaults.Name = "BtnParameterDefaults"
        Me.BtnParameterDefaults.Size = New System.Drawing.Size(54, 49)
        Me.BtnParameterDefaults.TabIndex = 39
        Me.BtnParameterDefaults.UseVisualStyleBackColor = True
        Me.BtnParameterDefaults.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(23, 172)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(102, 20)
        Me.Label45.TabIndex = 44
        Me.Label45.Text = "Gauge Mode"
        '
        'cboMode
        '
        Me.cboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Items.AddRange(New Object() {"AUDIT", "INLINE", "BASIC", "DATA COLLECT"})
        Me.cboMode.Location = New System.Drawing.Point(152, 169)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(146, 28)
        Me.cboMode.TabIndex = 45
        '
        'UserControl11
        '
        Me.UserControl11.Location = New System.Drawing.Point(346, 143)
        Me.UserControl11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.rr = 0
        Me.UserControl11.Size = New System.Drawing.Size(74, 71)
        Me.UserControl11.TabIndex = 38
        Me.UserControl11.Visible = False
        '
        'TSGaugeSettingTop
        '
        Me.TSGaugeSettingTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSGaugeSettingTop.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSGaugeSettingTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSButtonUplaod, Me.TSButtonDefaults, Me.TSButtonDisplay, Me.TSActionList})
        Me.TSGaugeSettingTop.Location = New System.Drawing.Point(0, 0)
        Me.TSGaugeSettingTop.Name = "TSGaugeSettingTop"
        Me.TSGaugeSettingTop.Size = New System.Drawing.Size(813, 47)
        Me.TSGaugeSettingTop.TabIndex = 55
        Me.TSGaugeSettingTop.Text = "ToolStrip1"
        '
        'TSButtonUplaod
        '
        Me.TSButtonUplaod.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSButtonUplaod.Image = My.Resources.Resources.WU_Upload
        Me.TSButtonUplaod.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSButtonUplaod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSButtonUplaod.Name = "TSButtonUplaod"
        Me.TSButtonUplaod.Size = New System.Drawing.Size(44, 44)
        Me.TSButtonUplaod.Text = "Upload Settings"
        '
        'TSButtonDefaults
        '
        Me.TSButtonDefaults.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSButtonDefaults.Image = My.Resources.Resources.WU_Defaults
        Me.TSButtonDefaults.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSButtonDefaults.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSButtonDefaults.Name = "TSButtonDefaults"
        Me.TSButtonDefaults.Size = New System.Drawing.Size(44, 44)
        Me.TSButtonDefaults.Text = "Device Defaults"
        '
        'TSButtonDisplay
        '
        Me.TSButtonDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSButtonDisplay.Image = My.Resources.Resources.GU_Display_Icon1
        Me.TSButtonDisplay.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSButtonDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSButtonDisplay.Name = "TSButtonDisplay"
        Me.TSButtonDisplay.Size = New System.Drawing.Size(44, 44)
        Me.TSButtonDisplay.Text = "Display Options"
        '
        'TSActionList
        '
        Me.TSActionList.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSActionList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSActionList.Image = My.Resources.Resources.GU_ListSteps_40
        Me.TSActionList.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSActionList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSActionList.Name = "TSActionList"
        Me.TSActionList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSActionList.Size = New System.Drawing.Size(44, 44)
        Me.TSActionList.Text = "ListView"
        Me.TSActionList.Visible = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Panel13)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel12)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(815, 520)
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.RadioButton10)
        Me.Panel13.Controls.Add(Me.Label22)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 188)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(815, 112)
        Me.Panel13.TabIndex = 12
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(78, 62)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(113, 24)
        Me.RadioButton10.TabIndex = 6
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Zero Gauge"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(24, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(126, 25)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Zero Gauge"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.RadioButton9)
        Me.Panel12.Controls.Add(Me.RadioButton8)
        Me.Panel12.Controls.Add(Me.RadioButton7)
        Me.Panel12.Controls.Add(Me.Label19)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(815, 188)
        Me.Panel12.TabIndex = 11
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(78, 129)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(129, 24)
        Me.RadioButton9.TabIndex = 5
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "CAL MASTER"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(78, 68)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(98, 24)
        Me.RadioButton8.TabIndex = 4
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "CAL LOW"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(79, 100)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(104, 24)
        Me.RadioButton7.TabIndex = 3
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "CAL HIGH"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(182, 25)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Calibration  Steps"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.PnlLoadModels)
        Me.UltraTabPageControl5.Controls.Add(Me.PnlChart)
        Me.UltraTabPageControl5.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(815, 520)
        '
        'PnlLoadModels
        '
        Me.PnlLoadModels.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlLoadModels.Controls.Add(Me.TextBox1)
        Me.PnlLoadModels.Controls.Add(Me.Label43)
        Me.PnlLoadModels.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlLoadModels.Location = New System.Drawing.Point(0, 468)
        Me.PnlLoadModels.Name = "PnlLoadModels"
        Me.PnlLoadModels.Size = New System.Drawing.Size(815, 52)
        Me.PnlLoadModels.TabIndex = 6
        Me.PnlLoadModels.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(124, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(403, 26)
        Me.TextBox1.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(3, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(115, 20)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Search Models"
        '
        'PnlChart
        '
        Me.PnlChart.Controls.Add(Me.PnlSliderModeWarning)
        Me.PnlChart.Controls.Add(Me.lblGridDownloadNotice)
        Me.PnlChart.Controls.Add(Me.DataGridView1)
        Me.PnlChart.Controls.Add(Me.UserControl12)
        Me.PnlChart.Location = New System.Drawing.Point(0, 54)
        Me.PnlChart.Name = "PnlChart"
        Me.PnlChart.Size = New System.Drawing.Size(815, 405)
        Me.PnlChart.TabIndex = 5
        '
        'PnlSliderModeWarning
        '
        Me.PnlSliderModeWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PnlSliderModeWarning.Controls.Add(Me.PictureBox1)
        Me.PnlSliderModeWarning.Controls.Add(Me.Label62)
        Me.PnlSliderModeWarning.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlSliderModeWarning.Location = New System.Drawing.Point(0, 0)
        Me.PnlSliderModeWarning.Name = "PnlSliderModeWarning"
        Me.PnlSliderModeWarning.Size = New System.Drawing.Size(815, 41)
        Me.PnlSliderModeWarning.TabIndex = 5
        Me.PnlSliderModeWarning.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.GU_CheckOK_24
        Me.PictureBox1.Location = New System.Drawing.Point(7, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 27)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(51, 10)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(163, 20)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "Slider Mode Activated"
        '
        'lblGridDownloadNotice
        '
        Me.lblGridDownloadNotice.AutoSize = True
        Me.lblGridDownloadNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridDownloadNotice.Location = New System.Drawing.Point(38, 198)
        Me.lblGridDownloadNotice.Name = "lblGridDownloadNotice"
        Me.lblGridDownloadNotice.Size = New System.Drawing.Size(763, 29)
        Me.lblGridDownloadNotice.TabIndex = 4
        Me.lblGridDownloadNotice.Text = "To download all Model Information please select the download button."
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = Appearance40
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Model, Me.Description, Me.Active, Me.Velocity, Me.Rank, Me.LSL, Me.USL, Me.Mass, Me.CofMass, Me.KP, Me.PushTime})
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(815, 111)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.Visible = False
        '
        'Model
        '
        Me.Model.Frozen = True
        Me.Model.HeaderText = "Model"
        Me.Model.MaxInputLength = 6
        Me.Model.MinimumWidth = 6
        Me.Model.Name = "Model"
        '
        'Description
        '
        Me.Description.Frozen = True
        Me.Description.HeaderText = "Description"
        Me.Description.MaxInputLength = 6
        Me.Description.MinimumWidth = 6
        Me.Description.Name = "Description"
        '
        'Active
        '
        Me.Active.Frozen = True
        Me.Active.HeaderText = "Active"
        Me.Active.Name = "Active"
        '
        'Velocity
        '
        Me.Velocity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Velocity.HeaderText = "Velocity"
        Me.Velocity.Items.AddRange(New Object() {"50 Peak Velocity", "100 Peak Velocity", "200 Peak Velocity", "400 Peak Velocity", "50 Closing Velocity", "100 Closing Velocity", "200 Closing Velocity", "400 Closing Velocity"})
        Me.Velocity.Name = "Velocity"
        Me.Velocity.Width = 200
        '
        'Rank
        '
        Me.Rank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rank.HeaderText = "Rank"
        Me.Rank.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.Rank.Name = "Rank"
        Me.Rank.ReadOnly = True
        Me.Rank.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'LSL
        '
        Me.LSL.HeaderText = "LSL"
        Me.LSL.Name = "LSL"
        '
        'USL
        '
        Me.USL.HeaderText = "USL"
        Me.USL.Name = "USL"
        '
        'Mass
        '
        Me.Mass.HeaderText = "Start Angle"
        Me.Mass.Name = "Mass"
        '
        'CofMass
        '
        Me.CofMass.HeaderText = "CofMass"
        Me.CofMass.Name = "CofMass"
        Me.CofMass.Visible = False
        '
        'KP
        '
        Me.KP.HeaderText = "Velocity @ Distance"
        Me.KP.Name = "KP"
        '
        'PushTime
        '
        Me.PushTime.HeaderText = "Distance to Hinge"
        Me.PushTime.Name = "PushTime"
        '
        'UserControl12
        '
        Me.UserControl12.BackColor = System.Drawing.Color.Transparent
        Me.UserControl12.Location = New System.Drawing.Point(346, 172)
        Me.UserControl12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl12.Name = "UserControl12"
        Me.UserControl12.rr = 0
        Me.UserControl12.Size = New System.Drawing.Size(75, 74)
        Me.UserControl12.TabIndex = 3
        Me.UserControl12.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ToolStripGaugeOptions)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(815, 54)
        Me.Panel3.TabIndex = 2
        '
        'ToolStripGaugeOptions
        '
        Me.ToolStripGaugeOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripGaugeOptions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripGaugeOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.btnDefaults, Me.btnDownload, Me.btnUpload, Me.btnExportNotepad})
        Me.ToolStripGaugeOptions.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripGaugeOptions.Name = "ToolStripGaugeOptions"
        Me.ToolStripGaugeOptions.Size = New System.Drawing.Size(815, 47)
        Me.ToolStripGaugeOptions.TabIndex = 0
        Me.ToolStripGaugeOptions.Text = "ToolStrip2"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Enabled = False
        Me.btnRefresh.Image = My.Resources.Resources.WU_Refresh
        Me.btnRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(44, 44)
        Me.btnRefresh.ToolTipText = "Refresh Grid"
        '
        'btnDefaults
        '
        Me.btnDefaults.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDefaults.Enabled = False
        Me.btnDefaults.Image = My.Resources.Resources.WU_Defaults
        Me.btnDefaults.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDefaults.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.Size = New System.Drawing.Size(44, 44)
        Me.btnDefaults.Text = "Load Defaults"
        '
        'btnDownload
        '
        Me.btnDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDownload.Image = My.Resources.Resources.WU_Download
        Me.btnDownload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(44, 44)
        Me.btnDownload.ToolTipText = "Load Models"
        '
        'btnUpload
        '
        Me.btnUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUpload.Enabled = False
        Me.btnUpload.Image = My.Resources.Resources.WU_Upload
        Me.btnUpload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(44, 44)
        Me.btnUpload.ToolTipText = "Update Models"
        '
        'btnExportNotepad
        '
        Me.btnExportNotepad.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnExportNotepad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportNotepad.Image = My.Resources.Resources.GU_ExportNotepad
        Me.btnExportNotepad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExportNotepad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportNotepad.Name = "btnExportNotepad"
        Me.btnExportNotepad.Size = New System.Drawing.Size(44, 44)
        Me.btnExportNotepad.Text = "Export to Notepad"
        Me.btnExportNotepad.Visible = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.PnlUsersLine)
        Me.UltraTabPageControl4.Controls.Add(Me.PnlUsersShift)
        Me.UltraTabPageControl4.Controls.Add(Me.PnlOptionsUser)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(815, 520)
        '
        'PnlUsersLine
        '
        Me.PnlUsersLine.AutoScroll = True
        Me.PnlUsersLine.Controls.Add(Me.UserControl16)
        Me.PnlUsersLine.Controls.Add(Me.DataGridLines)
        Me.PnlUsersLine.Controls.Add(Me.TSLine)
        Me.PnlUsersLine.Location = New System.Drawing.Point(106, 460)
        Me.PnlUsersLine.Name = "PnlUsersLine"
        Me.PnlUsersLine.Size = New System.Drawing.Size(64, 40)
        Me.PnlUsersLine.TabIndex = 2
        '
        'UserControl16
        '
        Me.UserControl16.Location = New System.Drawing.Point(232, 82)
        Me.UserControl16.Margin = New System.Windows.Forms.Padding(9, 12, 9, 12)
        Me.UserControl16.Name = "UserControl16"
        Me.UserControl16.rr = 0
        Me.UserControl16.Size = New System.Drawing.Size(73, 69)
        Me.UserControl16.TabIndex = 5
        Me.UserControl16.Visible = False
        '
        'DataGridLines
        '
        Me.DataGridLines.AllowUserToAddRows = False
        Me.DataGridLines.BackgroundColor = System.Drawing.Color.White
        Me.DataGridLines.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridLines.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LineColumn1, Me.Column1})
        Me.DataGridLines.Location = New System.Drawing.Point(8, 64)
        Me.DataGridLines.MultiSelect = False
        Me.DataGridLines.Name = "DataGridLines"
        Me.DataGridLines.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridLines.Size = New System.Drawing.Size(792, 110)
        Me.DataGridLines.TabIndex = 2
        Me.DataGridLines.Visible = False
        '
        'LineColumn1
        '
        Me.LineColumn1.Frozen = True
        Me.LineColumn1.HeaderText = "Line"
        Me.LineColumn1.Name = "LineColumn1"
        Me.LineColumn1.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Active"
        Me.Column1.Name = "Column1"
        '
        'TSLine
        '
        Me.TSLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSLine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSLine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSLineReset, Me.TSLineDefaults, Me.TSLineDownloads, Me.TSLineUploads})
        Me.TSLine.Location = New System.Drawing.Point(0, 0)
        Me.TSLine.Name = "TSLine"
        Me.TSLine.Size = New System.Drawing.Size(815, 47)
        Me.TSLine.TabIndex = 0
        Me.TSLine.Text = "ToolStrip3"
        Me.TSLine.Visible = False
        '
        'TSLineReset
        '
        Me.TSLineReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLineReset.Enabled = False
        Me.TSLineReset.Image = My.Resources.Resources.WU_Refresh
        Me.TSLineReset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLineReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLineReset.Name = "TSLineReset"
        Me.TSLineReset.Size = New System.Drawing.Size(44, 44)
        Me.TSLineReset.Text = "ToolStripButton12"
        Me.TSLineReset.ToolTipText = "Line Reset"
        '
        'TSLineDefaults
        '
        Me.TSLineDefaults.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLineDefaults.Enabled = False
        Me.TSLineDefaults.Image = My.Resources.Resources.WU_Defaults
        Me.TSLineDefaults.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLineDefaults.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLineDefaults.Name = "TSLineDefaults"
        Me.TSLineDefaults.Size = New System.Drawing.Size(44, 44)
        Me.TSLineDefaults.Text = "ToolStripButton7"
        Me.TSLineDefaults.ToolTipText = "Line Defaults"
        '
        'TSLineDownloads
        '
        Me.TSLineDownloads.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLineDownloads.Image = My.Resources.Resources.WU_Download
        Me.TSLineDownloads.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLineDownloads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLineDownloads.Name = "TSLineDownloads"
        Me.TSLineDownloads.Size = New System.Drawing.Size(44, 44)
        Me.TSLineDownloads.Text = "ToolStripButton11"
        Me.TSLineDownloads.ToolTipText = "Line Downloads"
        '
        'TSLineUploads
        '
        Me.TSLineUploads.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLineUploads.Enabled = False
        Me.TSLineUploads.Image = My.Resources.Resources.WU_Upload
        Me.TSLineUploads.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLineUploads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLineUploads.Name = "TSLineUploads"
        Me.TSLineUploads.Size = New System.Drawing.Size(44, 44)
        Me.TSLineUploads.Text = "ToolStripButton8"
        Me.TSLineUploads.ToolTipText = "Line Uploads"
        '
        'PnlUsersShift
        '
        Me.PnlUsersShift.Controls.Add(Me.UserControl14)
        Me.PnlUsersShift.Controls.Add(Me.DataGridShifts)
        Me.PnlUsersShift.Controls.Add(Me.TSShift)
        Me.PnlUsersShift.Location = New System.Drawing.Point(187, 460)
        Me.PnlUsersShift.Name = "PnlUsersShift"
        Me.PnlUsersShift.Size = New System.Drawing.Size(25, 20)
        Me.PnlUsersShift.TabIndex = 1
        '
        'UserControl14
        '
        Me.UserControl14.Location = New System.Drawing.Point(247, 92)
        Me.UserControl14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl14.Name = "UserControl14"
        Me.UserControl14.rr = 0
        Me.UserControl14.Size = New System.Drawing.Size(69, 73)
        Me.UserControl14.TabIndex = 3
        Me.UserControl14.Visible = False
        '
        'DataGridShifts
        '
        Me.DataGridShifts.AllowUserToAddRows = False
        Me.DataGridShifts.BackgroundColor = System.Drawing.Color.White
        Me.DataGridShifts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridShifts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ShiftColumn1, Me.ActiveColumn1})
        Me.DataGridShifts.Location = New System.Drawing.Point(8, 63)
        Me.DataGridShifts.MultiSelect = False
        Me.DataGridShifts.Name = "DataGridShifts"
        Me.DataGridShifts.Size = New System.Drawing.Size(792, 111)
        Me.DataGridShifts.TabIndex = 2
        Me.DataGridShifts.Visible = False
        '
        'ShiftColumn1
        '
        Me.ShiftColumn1.Frozen = True
        Me.ShiftColumn1.HeaderText = "Shift"
        Me.ShiftColumn1.Name = "ShiftColumn1"
        Me.ShiftColumn1.ReadOnly = True
        '
        'ActiveColumn1
        '
        Me.ActiveColumn1.HeaderText = "Active"
        Me.ActiveColumn1.Name = "ActiveColumn1"
        '
        'TSShift
        '
        Me.TSShift.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSShift.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSShift.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSShiftReset, Me.TSShiftDefaults, Me.TSShiftDownload, Me.TSShiftUpload})
        Me.TSShift.Location = New System.Drawing.Point(0, 0)
        Me.TSShift.Name = "TSShift"
        Me.TSShift.Size = New System.Drawing.Size(815, 47)
        Me.TSShift.TabIndex = 0
        Me.TSShift.Text = "ToolStrip2"
        Me.TSShift.Visible = False
        '
        'TSShiftReset
        '
        Me.TSShiftReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSShiftReset.Enabled = False
        Me.TSShiftReset.Image = My.Resources.Resources.WU_Refresh
        Me.TSShiftReset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSShiftReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSShiftReset.Name = "TSShiftReset"
        Me.TSShiftReset.Size = New System.Drawing.Size(44, 44)
        Me.TSShiftReset.Text = "ToolStripButton10"
        Me.TSShiftReset.ToolTipText = "Shift Reset"
        '
        'TSShiftDefaults
        '
        Me.TSShiftDefaults.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSShiftDefaults.Enabled = False
        Me.TSShiftDefaults.Image = My.Resources.Resources.WU_Defaults
        Me.TSShiftDefaults.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSShiftDefaults.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSShiftDefaults.Name = "TSShiftDefaults"
        Me.TSShiftDefaults.Size = New System.Drawing.Size(44, 44)
        Me.TSShiftDefaults.Text = "ToolStripButton3"
        Me.TSShiftDefaults.ToolTipText = "Shift Defaults"
        '
        'TSShiftDownload
        '
        Me.TSShiftDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSShiftDownload.Image = My.Resources.Resources.WU_Download
        Me.TSShiftDownload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSShiftDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSShiftDownload.Name = "TSShiftDownload"
        Me.TSShiftDownload.Size = New System.Drawing.Size(44, 44)
        Me.TSShiftDownload.Text = "ToolStripButton9"
        Me.TSShiftDownload.ToolTipText = "Shift Download"
        '
        'TSShiftUpload
        '
        Me.TSShiftUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSShiftUpload.Enabled = False
        Me.TSShiftUpload.Image = My.Resources.Resources.WU_Upload
        Me.TSShiftUpload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSShiftUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSShiftUpload.Name = "TSShiftUpload"
        Me.TSShiftUpload.Size = New System.Drawing.Size(44, 44)
        Me.TSShiftUpload.Text = "ToolStripButton4"
        Me.TSShiftUpload.ToolTipText = "Shift Upload"
        '
        'PnlOptionsUser
        '
        Me.PnlOptionsUser.Controls.Add(Me.chkUserDitto)
        Me.PnlOptionsUser.Controls.Add(Me.UserControl15)
        Me.PnlOptionsUser.Controls.Add(Me.DataGridUsers)
        Me.PnlOptionsUser.Controls.Add(Me.TSUser)
        Me.PnlOptionsUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlOptionsUser.Location = New System.Drawing.Point(0, 0)
        Me.PnlOptionsUser.Name = "PnlOptionsUser"
        Me.PnlOptionsUser.Size = New System.Drawing.Size(815, 297)
        Me.PnlOptionsUser.TabIndex = 0
        '
        'chkUserDitto
        '
        Me.chkUserDitto.AutoSize = True
        Me.chkUserDitto.Location = New System.Drawing.Point(53, 203)
        Me.chkUserDitto.Name = "chkUserDitto"
        Me.chkUserDitto.Size = New System.Drawing.Size(100, 24)
        Me.chkUserDitto.TabIndex = 5
        Me.chkUserDitto.Text = "User Ditto"
        Me.chkUserDitto.UseVisualStyleBackColor = True
        '
        'UserControl15
        '
        Me.UserControl15.Location = New System.Drawing.Point(333, 100)
        Me.UserControl15.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.UserControl15.Name = "UserControl15"
        Me.UserControl15.rr = 0
        Me.UserControl15.Size = New System.Drawing.Size(73, 71)
        Me.UserControl15.TabIndex = 4
        Me.UserControl15.Visible = False
        '
        'DataGridUsers
        '
        Me.DataGridUsers.AllowUserToAddRows = False
        Me.DataGridUsers.BackgroundColor = System.Drawing.Color.White
        Me.DataGridUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridUsers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UserColumn1})
        Me.DataGridUsers.Location = New System.Drawing.Point(11, 50)
        Me.DataGridUsers.Name = "DataGridUsers"
        Me.DataGridUsers.Size = New System.Drawing.Size(789, 147)
        Me.DataGridUsers.TabIndex = 2
        '
        'UserColumn1
        '
        Me.UserColumn1.HeaderText = "User Name"
        Me.UserColumn1.MaxInputLength = 6
        Me.UserColumn1.Name = "UserColumn1"
        Me.UserColumn1.Width = 200
        '
        'TSUser
        '
        Me.TSUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSUser.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSUser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSUserRefresh, Me.TSUserDefaults, Me.TSUserDownload, Me.TSUserUpload})
        Me.TSUser.Location = New System.Drawing.Point(0, 0)
        Me.TSUser.Name = "TSUser"
        Me.TSUser.Size = New System.Drawing.Size(815, 47)
        Me.TSUser.TabIndex = 0
        Me.TSUser.Text = "User List"
        '
        'TSUserRefresh
        '
        Me.TSUserRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSUserRefresh.Enabled = False
        Me.TSUserRefresh.Image = My.Resources.Resources.WU_Refresh
        Me.TSUserRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSUserRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSUserRefresh.Name = "TSUserRefresh"
        Me.TSUserRefresh.Size = New System.Drawing.Size(44, 44)
        Me.TSUserRefresh.Text = "User Refresh"
        Me.TSUserRefresh.ToolTipText = "User Refresh"
        '
        'TSUserDefaults
        '
        Me.TSUserDefaults.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSUserDefaults.Enabled = False
        Me.TSUserDefaults.Image = My.Resources.Resources.WU_Defaults
        Me.TSUserDefaults.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSUserDefaults.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSUserDefaults.Name = "TSUserDefaults"
        Me.TSUserDefaults.Size = New System.Drawing.Size(44, 44)
        Me.TSUserDefaults.Text = "User Defaults"
        Me.TSUserDefaults.ToolTipText = "User Defaults"
        '
        'TSUserDownload
        '
        Me.TSUserDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSUserDownload.Image = My.Resources.Resources.WU_Download
        Me.TSUserDownload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSUserDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSUserDownload.Name = "TSUserDownload"
        Me.TSUserDownload.Size = New System.Drawing.Size(44, 44)
        Me.TSUserDownload.Text = "User Download"
        Me.TSUserDownload.ToolTipText = "User Download"
        '
        'TSUserUpload
        '
        Me.TSUserUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSUserUpload.Enabled = False
        Me.TSUserUpload.Image = My.Resources.Resources.WU_Upload
        Me.TSUserUpload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSUserUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSUserUpload.Name = "TSUserUpload"
        Me.TSUserUpload.Size = New System.Drawing.Size(44, 44)
        Me.TSUserUpload.Text = "User Uploads"
        Me.TSUserUpload.ToolTipText = "User Uploads"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.UserControl17)
        Me.UltraTabPageControl6.Controls.Add(Me.ToolStrip1)
        Me.UltraTabPageControl6.Controls.Add(Me.Label61)
        Me.UltraTabPageControl6.Controls.Add(Me.cboEOLItems)
        Me.UltraTabPageControl6.Controls.Add(Me.Label60)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(815, 520)
        '
        'UserControl17
        '
        Me.UserControl17.Location = New System.Drawing.Point(354, 206)
        Me.UserControl17.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.UserControl17.Name = "UserControl17"
        Me.UserControl17.rr = 0
        Me.UserControl17.Size = New System.Drawing.Size(76, 74)
        Me.UserControl17.TabIndex = 88
        Me.UserControl17.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(815, 47)
        Me.ToolStrip1.TabIndex = 87
        Me.ToolStrip1.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton1.Image = My.Resources.Resources.WU_Refresh
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton1.ToolTipText = "Refresh Grid"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Enabled = False
        Me.ToolStripButton2.Image = My.Resources.Resources.WU_Defaults
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton2.Text = "Load Defaults"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Enabled = False
        Me.ToolStripButton3.Image = My.Resources.Resources.WU_Download
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton3.ToolTipText = "Load Models"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.WU_Upload
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButton4.ToolTipText = "Update Models"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(23, 110)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(41, 20)
        Me.Label61.TabIndex = 86
        Me.Label61.Text = "EOL"
        '
        'cboEOLItems
        '
        Me.cboEOLItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEOLItems.FormattingEnabled = True
        Me.cboEOLItems.Items.AddRange(New Object() {"CR", "CR+LF", "TAB"})
        Me.cboEOLItems.Location = New System.Drawing.Point(32, 142)
        Me.cboEOLItems.Name = "cboEOLItems"
        Me.cboEOLItems.Size = New System.Drawing.Size(121, 28)
        Me.cboEOLItems.TabIndex = 82
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(3, 63)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(154, 25)
        Me.Label60.TabIndex = 78
        Me.Label60.Text = "Export Options"
        '
        'UltraDataSource1
        '
        Me.UltraDataSource1.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10})
        '
        'lblBatteryLevel
        '
        Me.lblBatteryLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBatteryLevel.AutoSize = True
        Me.lblBatteryLevel.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryLevel.ForeColor = System.Drawing.Color.Black
        Me.lblBatteryLevel.Location = New System.Drawing.Point(21, 11)
        Me.lblBatteryLevel.Name = "lblBatteryLevel"
        Me.lblBatteryLevel.Size = New System.Drawing.Size(127, 23)
        Me.lblBatteryLevel.TabIndex = 4
        Me.lblBatteryLevel.Text = "Battery Status:"
        Me.lblBatteryLevel.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 23)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Gauge Type:"
        '
        'lblGaugeType
        '
        Me.lblGaugeType.AutoSize = True
        Me.lblGaugeType.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGaugeType.Location = New System.Drawing.Point(130, 11)
        Me.lblGaugeType.Name = "lblGaugeType"
        Me.lblGaugeType.Size = New System.Drawing.Size(16, 23)
        Me.lblGaugeType.TabIndex = 23
        Me.lblGaugeType.Text = "-"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 165)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(969, 524)
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab7.TabPage = Me.UltraTabPageControl1
        UltraTab7.Text = "Gauge Information"
        UltraTab8.TabPage = Me.UltraTabPageControl2
        UltraTab8.Text = "Gauge Settings"
        UltraTab9.TabPage = Me.UltraTabPageControl3
        UltraTab9.Text = "Gauge Calibration"
        UltraTab9.Visible = False
        UltraTab12.TabPage = Me.UltraTabPageControl5
        UltraTab12.Text = "Models"
        UltraTab10.TabPage = Me.UltraTabPageControl4
        UltraTab10.Text = "Options"
        UltraTab11.TabPage = Me.UltraTabPageControl6
        UltraTab11.Text = "Export Setup"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab7, UltraTab8, UltraTab9, UltraTab12, UltraTab10, UltraTab11})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(815, 520)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.LightGreen
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(420, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(0, 24)
        Me.Label32.TabIndex = 11
        '
        'pnlEditBottom
        '
        Me.pnlEditBottom.BackColor = System.Drawing.Color.LightGreen
        Me.pnlEditBottom.Controls.Add(Me.PnlRecordCount)
        Me.pnlEditBottom.Controls.Add(Me.lblGaugeEditScreenPageStatusText)
        Me.pnlEditBottom.Controls.Add(Me.PicOK)
        Me.pnlEditBottom.Controls.Add(Me.Label32)
        Me.pnlEditBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlEditBottom.Location = New System.Drawing.Point(0, 692)
        Me.pnlEditBottom.Name = "pnlEditBottom"
        Me.pnlEditBottom.Size = New System.Drawing.Size(981, 47)
        Me.pnlEditBottom.TabIndex = 12
        Me.pnlEditBottom.Visible = False
        '
        'PnlRecordCount
        '
        Me.PnlRecordCount.BackColor = System.Drawing.Color.LightGreen
        Me.PnlRecordCount.Controls.Add(Me.lblDownloadAtt)
        Me.PnlRecordCount.Controls.Add(Me.lblRecordsRec)
        Me.PnlRecordCount.Controls.Add(Me.Label31)
        Me.PnlRecordCount.Controls.Add(Me.Label23)
        Me.PnlRecordCount.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlRecordCount.Location = New System.Drawing.Point(684, 0)
        Me.PnlRecordCount.Name = "PnlRecordCount"
        Me.PnlRecordCount.Size = New System.Drawing.Size(297, 47)
        Me.PnlRecordCount.TabIndex = 14
        Me.PnlRecordCount.Visible = False
        '
        'lblDownloadAtt
        '
        Me.lblDownloadAtt.AutoSize = True
        Me.lblDownloadAtt.Location = New System.Drawing.Point(159, 24)
        Me.lblDownloadAtt.Name = "lblDownloadAtt"
        Me.lblDownloadAtt.Size = New System.Drawing.Size(29, 20)
        Me.lblDownloadAtt.TabIndex = 3
        Me.lblDownloadAtt.Text = "----"
        '
        'lblRecordsRec
        '
        Me.lblRecordsRec.AutoSize = True
        Me.lblRecordsRec.Location = New System.Drawing.Point(159, 0)
        Me.lblRecordsRec.Name = "lblRecordsRec"
        Me.lblRecordsRec.Size = New System.Drawing.Size(29, 20)
        Me.lblRecordsRec.TabIndex = 2
        Me.lblRecordsRec.Text = "----"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(153, 20)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Download Attempts:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 20)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Records:"
        '
        'lblGaugeEditScreenPageStatusText
        '
        Me.lblGaugeEditScreenPageStatusText.AutoSize = True
        Me.lblGaugeEditScreenPageStatusText.Location = New System.Drawing.Point(50, 14)
        Me.lblGaugeEditScreenPageStatusText.Name = "lblGaugeEditScreenPageStatusText"
        Me.lblGaugeEditScreenPageStatusText.Size = New System.Drawing.Size(29, 20)
        Me.lblGaugeEditScreenPageStatusText.TabIndex = 13
        Me.lblGaugeEditScreenPageStatusText.Text = "----"
        '
        'PicOK
        '
        Me.PicOK.Image = My.Resources.Resources.icons8_ok_40
        Me.PicOK.Location = New System.Drawing.Point(0, 0)
        Me.PicOK.Name = "PicOK"
        Me.PicOK.Size = New System.Drawing.Size(44, 44)
        Me.PicOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicOK.TabIndex = 12
        Me.PicOK.TabStop = False
        Me.PicOK.Visible = False
        '
        'UltraGrid1
        '
        Me.UltraGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGrid1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(823, 676)
        Me.UltraGrid1.TabIndex = 0
        '
        'TmrCheckBatt
        '
        Me.TmrCheckBatt.Interval = 10000
        '
        'pnlTopPage
        '
        Me.pnlTopPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlTopPage.Controls.Add(Me.Button3)
        Me.pnlTopPage.Controls.Add(Me.Button1)
        Me.pnlTopPage.Controls.Add(Me.Panel1)
        Me.pnlTopPage.Controls.Add(Me.btnClose)
        Me.pnlTopPage.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPage.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPage.Name = "pnlTopPage"
        Me.pnlTopPage.Size = New System.Drawing.Size(981, 52)
        Me.pnlTopPage.TabIndex = 13
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.Image = My.Resources.Resources.GU_Tune_24
        Me.Button3.Location = New System.Drawing.Point(885, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 29)
        Me.Button3.TabIndex = 11
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Image = My.Resources.Resources.WU_Info_min
        Me.Button1.Location = New System.Drawing.Point(911, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 29)
        Me.Button1.TabIndex = 10
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 52)
        Me.Panel1.TabIndex = 8
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(12, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(186, 44)
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(204, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 29)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Settings"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Image = My.Resources.Resources.WU_Close24
        Me.btnClose.Location = New System.Drawing.Point(947, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(30, 29)
        Me.btnClose.TabIndex = 6
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'PnlToolbar
        '
        Me.PnlToolbar.Controls.Add(Me.PnlGaugeOptions)
        Me.PnlToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlToolbar.Location = New System.Drawing.Point(0, 52)
        Me.PnlToolbar.Name = "PnlToolbar"
        Me.PnlToolbar.Size = New System.Drawing.Size(981, 49)
        Me.PnlToolbar.TabIndex = 14
        '
        'PnlGaugeOptions
        '
        Me.PnlGaugeOptions.Controls.Add(Me.ToolstripEditscreen)
        Me.PnlGaugeOptions.Controls.Add(Me.ShapeContainer1)
        Me.PnlGaugeOptions.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlGaugeOptions.Location = New System.Drawing.Point(0, 0)
        Me.PnlGaugeOptions.Name = "PnlGaugeOptions"
        Me.PnlGaugeOptions.Size = New System.Drawing.Size(307, 49)
        Me.PnlGaugeOptions.TabIndex = 0
        '
        'ToolstripEditscreen
        '
        Me.ToolstripEditscreen.BackColor = System.Drawing.Color.White
        Me.ToolstripEditscreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolstripEditscreen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolstripEditscreen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolstripbtnGaugeInfo, Me.ToolstripbtnGaugeReset, Me.ToolstripbtnGaugeTimeSync, Me.ToolstripbtnGaugeCharts, Me.ToolstripbtnGaugeCharts2})
        Me.ToolstripEditscreen.Location = New System.Drawing.Point(0, 0)
        Me.ToolstripEditscreen.Name = "ToolstripEditscreen"
        Me.ToolstripEditscreen.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolstripEditscreen.Size = New System.Drawing.Size(307, 49)
        Me.ToolstripEditscreen.TabIndex = 0
        Me.ToolstripEditscreen.Text = "ToolStrip1"
        '
        'ToolstripbtnGaugeInfo
        '
        Me.ToolstripbtnGaugeInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolstripbtnGaugeInfo.Enabled = False
        Me.ToolstripbtnGaugeInfo.Image = My.Resources.Resources.WU_Choices
        Me.ToolstripbtnGaugeInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolstripbtnGaugeInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolstripbtnGaugeInfo.Name = "ToolstripbtnGaugeInfo"
        Me.ToolstripbtnGaugeInfo.Size = New System.Drawing.Size(44, 46)
        Me.ToolstripbtnGaugeInfo.ToolTipText = "Gauge Information"
        '
        'ToolstripbtnGaugeReset
        '
        Me.ToolstripbtnGaugeReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolstripbtnGaugeReset.Image = My.Resources.Resources.WU_Refresh
        Me.ToolstripbtnGaugeReset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolstripbtnGaugeReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolstripbtnGaugeReset.Name = "ToolstripbtnGaugeReset"
        Me.ToolstripbtnGaugeReset.Size = New System.Drawing.Size(44, 46)
        Me.ToolstripbtnGaugeReset.ToolTipText = "Refresh Gauge Info"
        '
        'ToolstripbtnGaugeTimeSync
        '
        Me.ToolstripbtnGaugeTimeSync.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolstripbtnGaugeTimeSync.Enabled = False
        Me.ToolstripbtnGaugeTimeSync.Image = My.Resources.Resources.WU_Time
        Me.ToolstripbtnGaugeTimeSync.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolstripbtnGaugeTimeSync.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolstripbtnGaugeTimeSync.Name = "ToolstripbtnGaugeTimeSync"
        Me.ToolstripbtnGaugeTimeSync.Size = New System.Drawing.Size(44, 46)
        Me.ToolstripbtnGaugeTimeSync.ToolTipText = "Set Time"
        '
        'ToolstripbtnGaugeCharts
        '
        Me.ToolstripbtnGaugeCharts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolstripbtnGaugeCharts.Enabled = False
        Me.ToolstripbtnGaugeCharts.Image = My.Resources.Resources.WU_Charts
        Me.ToolstripbtnGaugeCharts.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolstripbtnGaugeCharts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolstripbtnGaugeCharts.Name = "ToolstripbtnGaugeCharts"
        Me.ToolstripbtnGaugeCharts.Size = New System.Drawing.Size(53, 46)
        Me.ToolstripbtnGaugeCharts.Text = "Download Charts"
        Me.ToolstripbtnGaugeCharts.Visible = False
        '
        'ToolstripbtnGaugeCharts2
        '
        Me.ToolstripbtnGaugeCharts2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolstripbtnGaugeCharts2.Enabled = False
        Me.ToolstripbtnGaugeCharts2.Image = My.Resources.Resources.WU_Charts
        Me.ToolstripbtnGaugeCharts2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolstripbtnGaugeCharts2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolstripbtnGaugeCharts2.Name = "ToolstripbtnGaugeCharts2"
        Me.ToolstripbtnGaugeCharts2.Size = New System.Drawing.Size(44, 46)
        Me.ToolstripbtnGaugeCharts2.Text = "Download Charts"
        Me.ToolstripbtnGaugeCharts2.ToolTipText = "Download Charts"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(307, 49)
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(61, 25)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(75, 23)
        '
        'PnlGaugeInfo
        '
        Me.PnlGaugeInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlGaugeInfo.Controls.Add(Me.lblDataMode)
        Me.PnlGaugeInfo.Controls.Add(Me.Label55)
        Me.PnlGaugeInfo.Controls.Add(Me.PnlBatterLevel)
        Me.PnlGaugeInfo.Controls.Add(Me.PnlGaugeType)
        Me.PnlGaugeInfo.Controls.Add(Me.PnlGaugeID)
        Me.PnlGaugeInfo.Controls.Add(Me.ShapeContainer4)
        Me.PnlGaugeInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlGaugeInfo.Location = New System.Drawing.Point(0, 101)
        Me.PnlGaugeInfo.Name = "PnlGaugeInfo"
        Me.PnlGaugeInfo.Size = New System.Drawing.Size(981, 47)
        Me.PnlGaugeInfo.TabIndex = 25
        '
        'lblDataMode
        '
        Me.lblDataMode.AutoSize = True
        Me.lblDataMode.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataMode.Location = New System.Drawing.Point(541, 12)
        Me.lblDataMode.Name = "lblDataMode"
        Me.lblDataMode.Size = New System.Drawing.Size(16, 23)
        Me.lblDataMode.TabIndex = 25
        Me.lblDataMode.Text = "-"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(473, 11)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(62, 23)
        Me.Label55.TabIndex = 26
        Me.Label55.Text = "Mode:"
        '
        'PnlBatterLevel
        '
        Me.PnlBatterLevel.Controls.Add(Me.lblBatteryLevel)
        Me.PnlBatterLevel.Controls.Add(Me.lblCharingStatus)
        Me.PnlBatterLevel.Controls.Add(Me.IMGBatteryLevel)
        Me.PnlBatterLevel.Controls.Add(Me.ShapeContainer5)
        Me.PnlBatterLevel.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlBatterLevel.Location = New System.Drawing.Point(699, 0)
        Me.PnlBatterLevel.Name = "PnlBatterLevel"
        Me.PnlBatterLevel.Size = New System.Drawing.Size(282, 47)
        Me.PnlBatterLevel.TabIndex = 2
        '
        'lblCharingStatus
        '
        Me.lblCharingStatus.AutoSize = True
        Me.lblCharingStatus.Location = New System.Drawing.Point(197, 14)
        Me.lblCharingStatus.Name = "lblCharingStatus"
        Me.lblCharingStatus.Size = New System.Drawing.Size(73, 20)
        Me.lblCharingStatus.TabIndex = 22
        Me.lblCharingStatus.Text = "Charging"
        Me.lblCharingStatus.Visible = False
        '
        'IMGBatteryLevel
        '
        Me.IMGBatteryLevel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.IMGBatteryLevel.Image = My.Resources.Resources.GU_Battery_Charging_30
        Me.IMGBatteryLevel.Location = New System.Drawing.Point(154, 11)
        Me.IMGBatteryLevel.Name = "IMGBatteryLevel"
        Me.IMGBatteryLevel.Size = New System.Drawing.Size(37, 28)
        Me.IMGBatteryLevel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.IMGBatteryLevel.TabIndex = 21
        Me.IMGBatteryLevel.TabStop = False
        Me.IMGBatteryLevel.Visible = False
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape4})
        Me.ShapeContainer5.Size = New System.Drawing.Size(282, 47)
        Me.ShapeContainer5.TabIndex = 23
        Me.ShapeContainer5.TabStop = False
        '
        'OvalShape4
        '
        Me.OvalShape4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape4.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape4.Location = New System.Drawing.Point(1, 16)
        Me.OvalShape4.Name = "OvalShape4"
        Me.OvalShape4.Size = New System.Drawing.Size(11, 11)
        '
        'PnlGaugeType
        '
        Me.PnlGaugeType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlGaugeType.Controls.Add(Me.Label10)
        Me.PnlGaugeType.Controls.Add(Me.lblMode)
        Me.PnlGaugeType.Controls.Add(Me.ShapeContainer3)
        Me.PnlGaugeType.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlGaugeType.Location = New System.Drawing.Point(215, 0)
        Me.PnlGaugeType.Name = "PnlGaugeType"
        Me.PnlGaugeType.Size = New System.Drawing.Size(241, 47)
        Me.PnlGaugeType.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 23)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Measure Mode:"
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(155, 11)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(16, 23)
        Me.lblMode.TabIndex = 24
        Me.lblMode.Text = "-"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape1})
        Me.ShapeContainer3.Size = New System.Drawing.Size(241, 47)
        Me.ShapeContainer3.TabIndex = 25
        Me.ShapeContainer3.TabStop = False
        '
        'OvalShape1
        '
        Me.OvalShape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape1.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape1.Location = New System.Drawing.Point(3, 15)
        Me.OvalShape1.Name = "OvalShape1"
        Me.OvalShape1.Size = New System.Drawing.Size(11, 11)
        '
        'PnlGaugeID
        '
        Me.PnlGaugeID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlGaugeID.Controls.Add(Me.Label17)
        Me.PnlGaugeID.Controls.Add(Me.lblGaugeType)
        Me.PnlGaugeID.Controls.Add(Me.ShapeContainer2)
        Me.PnlGaugeID.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlGaugeID.Location = New System.Drawing.Point(0, 0)
        Me.PnlGaugeID.Name = "PnlGaugeID"
        Me.PnlGaugeID.Size = New System.Drawing.Size(215, 47)
        Me.PnlGaugeID.TabIndex = 0
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(215, 47)
        Me.ShapeContainer2.TabIndex = 24
        Me.ShapeContainer2.TabStop = False
        '
        'OvalShape2
        '
        Me.OvalShape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape2.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape2.Location = New System.Drawing.Point(1, 16)
        Me.OvalShape2.Name = "OvalShape2"
        Me.OvalShape2.Size = New System.Drawing.Size(11, 11)
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape3})
        Me.ShapeContainer4.Size = New System.Drawing.Size(981, 47)
        Me.ShapeContainer4.TabIndex = 27
        Me.ShapeContainer4.TabStop = False
        '
        'OvalShape3
        '
        Me.OvalShape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape3.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape3.Location = New System.Drawing.Point(456, 17)
        Me.OvalShape3.Name = "OvalShape3"
        Me.OvalShape3.Size = New System.Drawing.Size(10, 11)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'FrmEditGauges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(981, 739)
        Me.Controls.Add(Me.PnlGaugeInfo)
        Me.Controls.Add(Me.PnlToolbar)
        Me.Controls.Add(Me.pnlTopPage)
        Me.Controls.Add(Me.pnlEditBottom)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmEditGauges"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PicBoxGauge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.PnlGaugeDisplays.ResumeLayout(False)
        Me.PnlGaugeDisplays.PerformLayout()
        CType(Me.btnDisplayOptionClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlGaugeSettingParameters.ResumeLayout(False)
        Me.PnlGaugeSettingParameters.PerformLayout()
        Me.PnlStatuswindow.ResumeLayout(False)
        Me.PnlStatusWindowTop.ResumeLayout(False)
        CType(Me.btnListboxDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSGaugeSettingTop.ResumeLayout(False)
        Me.TSGaugeSettingTop.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.PnlLoadModels.ResumeLayout(False)
        Me.PnlLoadModels.PerformLayout()
        Me.PnlChart.ResumeLayout(False)
        Me.PnlChart.PerformLayout()
        Me.PnlSliderModeWarning.ResumeLayout(False)
        Me.PnlSliderModeWarning.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStripGaugeOptions.ResumeLayout(False)
        Me.ToolStripGaugeOptions.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.PnlUsersLine.ResumeLayout(False)
        Me.PnlUsersLine.PerformLayout()
        CType(Me.DataGridLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSLine.ResumeLayout(False)
        Me.TSLine.PerformLayout()
        Me.PnlUsersShift.ResumeLayout(False)
        Me.PnlUsersShift.PerformLayout()
        CType(Me.DataGridShifts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSShift.ResumeLayout(False)
        Me.TSShift.PerformLayout()
        Me.PnlOptionsUser.ResumeLayout(False)
        Me.PnlOptionsUser.PerformLayout()
        CType(Me.DataGridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSUser.ResumeLayout(False)
        Me.TSUser.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.pnlEditBottom.ResumeLayout(False)
        Me.pnlEditBottom.PerformLayout()
        Me.PnlRecordCount.ResumeLayout(False)
        Me.PnlRecordCount.PerformLayout()
        CType(Me.PicOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopPage.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlToolbar.ResumeLayout(False)
        Me.PnlGaugeOptions.ResumeLayout(False)
        Me.PnlGaugeOptions.PerformLayout()
        Me.ToolstripEditscreen.ResumeLayout(False)
        Me.ToolstripEditscreen.PerformLayout()
        Me.PnlGaugeInfo.ResumeLayout(False)
        Me.PnlGaugeInfo.PerformLayout()
        Me.PnlBatterLevel.ResumeLayout(False)
        Me.PnlBatterLevel.PerformLayout()
        CType(Me.IMGBatteryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlGaugeType.ResumeLayout(False)
        Me.PnlGaugeType.PerformLayout()
        Me.PnlGaugeID.ResumeLayout(False)
        Me.PnlGaugeID.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
