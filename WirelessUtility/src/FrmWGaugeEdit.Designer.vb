Partial Class FrmWGaugeEdit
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
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWGaugeEdit))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlLiveReadingView = New System.Windows.Forms.Panel()
        Me.PnlLiveReadingArea = New System.Windows.Forms.Panel()
        Me.lblLiveReadings_200 = New System.Windows.Forms.Label()
        Me.lblLiveReadingsHeader = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Pnl200ProbeConfiguraiton = New System.Windows.Forms.Panel()
        Me.txtProbeLabel2 = New System.Windows.Forms.TextBox()
        Me.Tbl200ProbeSelections = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.rdoProbeUnitMM = New System.Windows.Forms.RadioButton()
        Me.rdoProbeUnitInches = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.rdoProbeAudioOFF = New System.Windows.Forms.RadioButton()
        Me.rdoProbeAudioON = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PnlInvertSignProbe = New System.Windows.Forms.Panel()
        Me.rdoProbeNegativeSign = New System.Windows.Forms.RadioButton()
        Me.rdoProbePositiveSign = New System.Windows.Forms.RadioButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtProbeTimeout = New System.Windows.Forms.TextBox()
        Me.lblTimeOut = New System.Windows.Forms.Label()
        Me.txtProbeWGID = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtProbeOffset = New System.Windows.Forms.TextBox()
        Me.txtProbeSpan = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtProbeModel = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnProbeUpdate = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblBatteryLevel_200 = New System.Windows.Forms.Label()
        Me.lblBatteryLevel = New System.Windows.Forms.Label()
        Me.Pic200BatteryLevel = New System.Windows.Forms.PictureBox()
        Me.Pnl200CalibrationSteps = New System.Windows.Forms.Panel()
        Me.GrpProbeCAL = New System.Windows.Forms.GroupBox()
        Me.rdoProbeCALLO = New System.Windows.Forms.RadioButton()
        Me.rdoProbeCALHI = New System.Windows.Forms.RadioButton()
        Me.rdoProbeCALMASTER = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GridColDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColGridReading1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlReadingGrid = New System.Windows.Forms.Panel()
        Me.PicSliderOff = New System.Windows.Forms.PictureBox()
        Me.lblAutoReadOnOff = New System.Windows.Forms.Label()
        Me.lblAutoRead = New System.Windows.Forms.Label()
        Me.lblReadingsArea = New System.Windows.Forms.Label()
        Me.rdoProbeCALZERO = New System.Windows.Forms.RadioButton()
        Me.rdoNormal = New System.Windows.Forms.RadioButton()
        Me.btn200Sample = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlLiveReadingView_241 = New System.Windows.Forms.Panel()
        Me.PnlLiveReadingArea_241 = New System.Windows.Forms.Panel()
        Me.lblLiveReadings_241_2 = New System.Windows.Forms.Label()
        Me.lblLiveReadings_241_1 = New System.Windows.Forms.Label()
        Me.lblLiveReadingsHeader_241 = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.txtFlushSpan = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtOffsetGap = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.rdoFGUnitsInches = New System.Windows.Forms.RadioButton()
        Me.rdoFGUnitsMM = New System.Windows.Forms.RadioButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.rdoFGAudioOFF = New System.Windows.Forms.RadioButton()
        Me.rdoFGAudioON = New System.Windows.Forms.RadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.rdoGapNegativeSign = New System.Windows.Forms.RadioButton()
        Me.rdoGapPositiveSign = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.rdoFlushNegativeSign = New System.Windows.Forms.RadioButton()
        Me.rdoFlushPositiveSign = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtFGTimeOut = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtFGWGID = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtOffsetFlush = New System.Windows.Forms.TextBox()
        Me.txtGapSpan = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtFGLabel = New System.Windows.Forms.TextBox()
        Me.txtFGModel = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btnFGUpdate = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblBatterStatus241W = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Pic241BatteryLevel = New System.Windows.Forms.PictureBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.PicSliderOff241W = New System.Windows.Forms.PictureBox()
        Me.lblAutoReadONOFF241W = New System.Windows.Forms.Label()
        Me.lblAutoRead241W = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GrpGapCAL = New System.Windows.Forms.GroupBox()
        Me.rdoGapCALLO = New System.Windows.Forms.RadioButton()
        Me.rdoGapCALHI = New System.Windows.Forms.RadioButton()
        Me.rdoGapCALMASTER = New System.Windows.Forms.RadioButton()
        Me.GrpFlushCAL = New System.Windows.Forms.GroupBox()
        Me.rdoFlushCALLO = New System.Windows.Forms.RadioButton()
        Me.rdoFlushCALHI = New System.Windows.Forms.RadioButton()
        Me.rdoFlushCALMASTER = New System.Windows.Forms.RadioButton()
        Me.rdoFGZeroPosition = New System.Windows.Forms.RadioButton()
        Me.rdoFGNormal = New System.Windows.Forms.RadioButton()
        Me.btnFGSample = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlLiveReadingView_TP = New System.Windows.Forms.Panel()
        Me.PnlLiveReadingArea_TP = New System.Windows.Forms.Panel()
        Me.lblLiveReadings_TP_2 = New System.Windows.Forms.Label()
        Me.lblLiveReadings_TP_1 = New System.Windows.Forms.Label()
        Me.lblLiveReadingsHeader_TP = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.chkTPCalcActive = New System.Windows.Forms.CheckBox()
        Me.txtTPASpan = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTPOffsetB = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TblTPControls = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.rdoTPUnitInches = New System.Windows.Forms.RadioButton()
        Me.rdoTPUnitsMM = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.rdoTPAudioOFF = New System.Windows.Forms.RadioButton()
        Me.rdoTPAudioON = New System.Windows.Forms.RadioButton()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.rdoTPNegativeSign_B = New System.Windows.Forms.RadioButton()
        Me.rdoTPPositiveSign_B = New System.Windows.Forms.RadioButton()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.rdoTPNegativeSign_A = New System.Windows.Forms.RadioButton()
        Me.rdoTPPositiveSign_A = New System.Windows.Forms.RadioButton()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtTPTimeout = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtTPWGID = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtTPOffsetA = New System.Windows.Forms.TextBox()
        Me.txtTPBSpan = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtTPLabel = New System.Windows.Forms.TextBox()
        Me.txtTPModel = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btnTPUpdate = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lblBatterStatusTPW = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PicTPBatteryLevel = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.PicSliderOffTPW = New System.Windows.Forms.PictureBox()
        Me.lblAutoReadOnOffTPW = New System.Windows.Forms.Label()
        Me.lblAutoReadTPW = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GprTP_A_B_Axis_CAL = New System.Windows.Forms.GroupBox()
        Me.rdoTPNormal = New System.Windows.Forms.RadioButton()
        Me.rdoTPZeroPosition = New System.Windows.Forms.RadioButton()
        Me.GrpTPBAxisCAL = New System.Windows.Forms.GroupBox()
        Me.rdoTPBCALLO = New System.Windows.Forms.RadioButton()
        Me.rdoTPBCALHI = New System.Windows.Forms.RadioButton()
        Me.GrpTPAAxisCAL = New System.Windows.Forms.GroupBox()
        Me.rdoTPACALLO = New System.Windows.Forms.RadioButton()
        Me.rdoTPACALHI = New System.Windows.Forms.RadioButton()
        Me.btnTPSample = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PnlLiveReadingView_SG = New System.Windows.Forms.Panel()
        Me.PnlLiveReadingArea_SG = New System.Windows.Forms.Panel()
        Me.lblLiveReadings_SG = New System.Windows.Forms.Label()
        Me.lblLiveReadingsHeader_SG = New System.Windows.Forms.Panel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkPushReverse = New System.Windows.Forms.CheckBox()
        Me.txtSpan = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOffsetSGB = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rdoUnitInches = New System.Windows.Forms.RadioButton()
        Me.rdoUnitMM = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rdoAudioOFF = New System.Windows.Forms.RadioButton()
        Me.rdoAudioON = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rdoNegativeSign = New System.Windows.Forms.RadioButton()
        Me.rdoPositiveSign = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rdoInvert_B_Axis_Neg = New System.Windows.Forms.RadioButton()
        Me.rdoInvert_B_Axis_Plus = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtGageTimeOut = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtWGID = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtOffset = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtGaugeLabel = New System.Windows.Forms.TextBox()
        Me.txtGaugeModel = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.lblBatteryLevel_SealGap = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PicSGBetteryLevel = New System.Windows.Forms.PictureBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.PicSliderOffSGW = New System.Windows.Forms.PictureBox()
        Me.lblAutoReadOnOffSGW = New System.Windows.Forms.Label()
        Me.lblAutoReadSGW = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GrpSGBCalibration = New System.Windows.Forms.GroupBox()
        Me.rdoAxis_B_CALLO = New System.Windows.Forms.RadioButton()
        Me.rdoAxis_B_CALHI = New System.Windows.Forms.RadioButton()
        Me.rdoAxis_B_CALZERO = New System.Windows.Forms.RadioButton()
        Me.GrpSGCalibration = New System.Windows.Forms.GroupBox()
        Me.rdoCALLO = New System.Windows.Forms.RadioButton()
        Me.rdoCALHI = New System.Windows.Forms.RadioButton()
        Me.rdoCALMASTER = New System.Windows.Forms.RadioButton()
        Me.rdoZeroPosition = New System.Windows.Forms.RadioButton()
        Me.RdoSGNormal = New System.Windows.Forms.RadioButton()
        Me.btnSample = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.cmbParameters = New System.Windows.Forms.ComboBox()
        Me.cmbVelUnits = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtGaugeLabelGWHIZ = New System.Windows.Forms.TextBox()
        Me.txtTimeOutGWHIZ = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtIDGWHIZ = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtGaugeModelGWHIZ = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.btnUpdateGWHIZParameter_2 = New System.Windows.Forms.Button()
        Me.PnlGWHIZCharts = New System.Windows.Forms.Panel()
        Me.PnlTopChartControls = New System.Windows.Forms.Panel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PnlGWHIZGrid = New System.Windows.Forms.Panel()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.GridSpread = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Models = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Velocity = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Slider = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LSL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CofMass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KillPoints = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TmCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlFrmTop = New System.Windows.Forms.Panel()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblXGaugeTitle = New System.Windows.Forms.Label()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.lblWGaugeInformation = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PnlBottomData1 = New System.Windows.Forms.Panel()
        Me.lblGaugeEditScreenPageStatusText = New System.Windows.Forms.Label()
        Me.PicOK = New System.Windows.Forms.PictureBox()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.trmReadingW = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSingleReadingW = New System.Windows.Forms.Timer(Me.components)
        Me.lblFormHeaderGauge = New System.Windows.Forms.Label()
        Me.TmrProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        Me.PnlLiveReadingView.SuspendLayout()
        Me.PnlLiveReadingArea.SuspendLayout()
        Me.lblLiveReadingsHeader.SuspendLayout()
        Me.Pnl200ProbeConfiguraiton.SuspendLayout()
        Me.Tbl200ProbeSelections.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.PnlInvertSignProbe.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Pic200BatteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl200CalibrationSteps.SuspendLayout()
        Me.GrpProbeCAL.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlReadingGrid.SuspendLayout()
        CType(Me.PicSliderOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.PnlLiveReadingView_241.SuspendLayout()
        Me.PnlLiveReadingArea_241.SuspendLayout()
        Me.lblLiveReadingsHeader_241.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.Pic241BatteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        CType(Me.PicSliderOff241W, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpGapCAL.SuspendLayout()
        Me.GrpFlushCAL.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.PnlLiveReadingView_TP.SuspendLayout()
        Me.PnlLiveReadingArea_TP.SuspendLayout()
        Me.lblLiveReadingsHeader_TP.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.TblTPControls.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PicTPBatteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel20.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel21.SuspendLayout()
        CType(Me.PicSliderOffTPW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GprTP_A_B_Axis_CAL.SuspendLayout()
        Me.GrpTPBAxisCAL.SuspendLayout()
        Me.GrpTPAAxisCAL.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.PnlLiveReadingView_SG.SuspendLayout()
        Me.PnlLiveReadingArea_SG.SuspendLayout()
        Me.lblLiveReadingsHeader_SG.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.PicSGBetteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        Me.Panel22.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel23.SuspendLayout()
        CType(Me.PicSliderOffSGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSGBCalibration.SuspendLayout()
        Me.GrpSGCalibration.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.PnlGWHIZCharts.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlGWHIZGrid.SuspendLayout()
        Me.Panel39.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFrmTop.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.PnlBottomData1.SuspendLayout()
        CType(Me.PicOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.PnlLiveReadingView)
        Me.UltraTabPageControl1.Controls.Add(Me.Pnl200ProbeConfiguraiton)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl1.Controls.Add(Me.Pnl200CalibrationSteps)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(70, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1414, 637)
        '
        'PnlLiveReadingView
        '
        Me.PnlLiveReadingView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLiveReadingView.Controls.Add(Me.PnlLiveReadingArea)
        Me.PnlLiveReadingView.Controls.Add(Me.lblLiveReadingsHeader)
        Me.PnlLiveReadingView.Location = New System.Drawing.Point(12, 401)
        Me.PnlLiveReadingView.Name = "PnlLiveReadingView"
        Me.PnlLiveReadingView.Size = New System.Drawing.Size(1077, 222)
        Me.PnlLiveReadingView.TabIndex = 7
        '
        'PnlLiveReadingArea
        '
        Me.PnlLiveReadingArea.Controls.Add(Me.lblLiveReadings_200)
        Me.PnlLiveReadingArea.Location = New System.Drawing.Point(328, 55)
        Me.PnlLiveReadingArea.Name = "PnlLiveReadingArea"
        Me.PnlLiveReadingArea.Size = New System.Drawing.Size(426, 140)
        Me.PnlLiveReadingArea.TabIndex = 1
        '
        'lblLiveReadings_200
        '
        Me.lblLiveReadings_200.AutoSize = True
        Me.lblLiveReadings_200.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLiveReadings_200.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveReadings_200.Location = New System.Drawing.Point(0, 0)
        Me.lblLiveReadings_200.Name = "lblLiveReadings_200"
        Me.lblLiveReadings_200.Size = New System.Drawing.Size(40, 55)
        Me.lblLiveReadings_200.TabIndex = 0
        Me.lblLiveReadings_200.Text = "-"
        '
        'lblLiveReadingsHeader
        '
        Me.lblLiveReadingsHeader.Controls.Add(Me.Label62)
        Me.lblLiveReadingsHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLiveReadingsHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblLiveReadingsHeader.Name = "lblLiveReadingsHeader"
        Me.lblLiveReadingsHeader.Size = New System.Drawing.Size(1075, 42)
        Me.lblLiveReadingsHeader.TabIndex = 0
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(440, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(166, 29)
        Me.Label62.TabIndex = 16
        Me.Label62.Text = "Live Readings"
        '
        'Pnl200ProbeConfiguraiton
        '
        Me.Pnl200ProbeConfiguraiton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.txtProbeLabel2)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Tbl200ProbeSelections)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.txtProbeTimeout)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.lblTimeOut)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.txtProbeWGID)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Label16)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.txtProbeOffset)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.txtProbeSpan)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Label14)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Label15)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.txtProbeModel)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Label11)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Label13)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.Label5)
        Me.Pnl200ProbeConfiguraiton.Controls.Add(Me.btnProbeUpdate)
        Me.Pnl200ProbeConfiguraiton.Location = New System.Drawing.Point(12, 15)
        Me.Pnl200ProbeConfiguraiton.Name = "Pnl200ProbeConfiguraiton"
        Me.Pnl200ProbeConfiguraiton.Size = New System.Drawing.Size(1393, 213)
        Me.Pnl200ProbeConfiguraiton.TabIndex = 6
        '
        'txtProbeLabel2
        '
        Me.txtProbeLabel2.Location = New System.Drawing.Point(125, 89)
        Me.txtProbeLabel2.Name = "txtProbeLabel2"
        Me.txtProbeLabel2.Size = New System.Drawing.Size(235, 26)
        Me.txtProbeLabel2.TabIndex = 27
        '
        'Tbl200ProbeSelections
        '
        Me.Tbl200ProbeSelections.ColumnCount = 2
        Me.Tbl200ProbeSelections.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tbl200ProbeSelections.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tbl200ProbeSelections.Controls.Add(Me.Panel24, 0, 0)
        Me.Tbl200ProbeSelections.Controls.Add(Me.Panel25, 0, 1)
        Me.Tbl200ProbeSelections.Controls.Add(Me.PnlInvertSignProbe, 1, 0)
        Me.Tbl200ProbeSelections.Location = New System.Drawing.Point(733, 3)
        Me.Tbl200ProbeSelections.Name = "Tbl200ProbeSelections"
        Me.Tbl200ProbeSelections.RowCount = 2
        Me.Tbl200ProbeSelections.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tbl200ProbeSelections.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tbl200ProbeSelections.Size = New System.Drawing.Size(595, 203)
        Me.Tbl200ProbeSelections.TabIndex = 26
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.rdoProbeUnitMM)
        Me.Panel24.Controls.Add(Me.rdoProbeUnitInches)
        Me.Panel24.Controls.Add(Me.Label18)
        Me.Panel24.Location = New System.Drawing.Point(3, 3)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(291, 87)
        Me.Panel24.TabIndex = 0
        '
        'rdoProbeUnitMM
        '
        Me.rdoProbeUnitMM.AutoSize = True
        Me.rdoProbeUnitMM.Location = New System.Drawing.Point(24, 26)
        Me.rdoProbeUnitMM.Name = "rdoProbeUnitMM"
        Me.rdoProbeUnitMM.Size = New System.Drawing.Size(63, 24)
        Me.rdoProbeUnitMM.TabIndex = 22
        Me.rdoProbeUnitMM.Text = "(MM)"
        Me.rdoProbeUnitMM.UseVisualStyleBackColor = True
        '
        'rdoProbeUnitInches
        '
        Me.rdoProbeUnitInches.AutoSize = True
        Me.rdoProbeUnitInches.Location = New System.Drawing.Point(24, 56)
        Me.rdoProbeUnitInches.Name = "rdoProbeUnitInches"
        Me.rdoProbeUnitInches.Size = New System.Drawing.Size(85, 24)
        Me.rdoProbeUnitInches.TabIndex = 21
        Me.rdoProbeUnitInches.Text = "(Inches)"
        Me.rdoProbeUnitInches.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(136, 20)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "Units (mm/inches)"
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.rdoProbeAudioOFF)
        Me.Panel25.Controls.Add(Me.rdoProbeAudioON)
        Me.Panel25.Controls.Add(Me.Label22)
        Me.Panel25.Location = New System.Drawing.Point(3, 104)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(291, 92)
        Me.Panel25.TabIndex = 1
        '
        'rdoProbeAudioOFF
        '
        Me.rdoProbeAudioOFF.AutoSize = True
        Me.rdoProbeAudioOFF.Location = New System.Drawing.Point(27, 59)
        Me.rdoProbeAudioOFF.Name = "rdoProbeAudioOFF"
        Me.rdoProbeAudioOFF.Size = New System.Drawing.Size(69, 24)
        Me.rdoProbeAudioOFF.TabIndex = 24
        Me.rdoProbeAudioOFF.Text = "(OFF)"
        Me.rdoProbeAudioOFF.UseVisualStyleBackColor = True
        '
        'rdoProbeAudioON
        '
        Me.rdoProbeAudioON.AutoSize = True
        Me.rdoProbeAudioON.Location = New System.Drawing.Point(27, 37)
        Me.rdoProbeAudioON.Name = "rdoProbeAudioON"
        Me.rdoProbeAudioON.Size = New System.Drawing.Size(60, 24)
        Me.rdoProbeAudioON.TabIndex = 23
        Me.rdoProbeAudioON.Text = "(ON)"
        Me.rdoProbeAudioON.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(111, 20)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Audio (On/Off)"
        '
        'PnlInvertSignProbe
        '
        Me.PnlInvertSignProbe.Controls.Add(Me.rdoProbeNegativeSign)
        Me.PnlInvertSignProbe.Controls.Add(Me.rdoProbePositiveSign)
        Me.PnlInvertSignProbe.Controls.Add(Me.Label26)
        Me.PnlInvertSignProbe.Location = New System.Drawing.Point(300, 3)
        Me.PnlInvertSignProbe.Name = "PnlInvertSignProbe"
        Me.PnlInvertSignProbe.Size = New System.Drawing.Size(289, 87)
        Me.PnlInvertSignProbe.TabIndex = 2
        '
        'rdoProbeNegativeSign
        '
        Me.rdoProbeNegativeSign.AutoSize = True
        Me.rdoProbeNegativeSign.Location = New System.Drawing.Point(18, 56)
        Me.rdoProbeNegativeSign.Name = "rdoProbeNegativeSign"
        Me.rdoProbeNegativeSign.Size = New System.Drawing.Size(78, 24)
        Me.rdoProbeNegativeSign.TabIndex = 25
        Me.rdoProbeNegativeSign.Text = "(-) Sign"
        Me.rdoProbeNegativeSign.UseVisualStyleBackColor = True
        '
        'rdoProbePositiveSign
        '
        Me.rdoProbePositiveSign.AutoSize = True
        Me.rdoProbePositiveSign.Location = New System.Drawing.Point(18, 30)
        Me.rdoProbePositiveSign.Name = "rdoProbePositiveSign"
        Me.rdoProbePositiveSign.Size = New System.Drawing.Size(82, 24)
        Me.rdoProbePositiveSign.TabIndex = 24
        Me.rdoProbePositiveSign.Text = "(+) Sign"
        Me.rdoProbePositiveSign.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(117, 20)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Invert Sign (+/-)"
        '
        'txtProbeTimeout
        '
        Me.txtProbeTimeout.Location = New System.Drawing.Point(482, 130)
        Me.txtProbeTimeout.Name = "txtProbeTimeout"
        Me.txtProbeTimeout.Size = New System.Drawing.Size(234, 26)
        Me.txtProbeTimeout.TabIndex = 25
        '
        'lblTimeOut
        '
        Me.lblTimeOut.AutoSize = True
        Me.lblTimeOut.Location = New System.Drawing.Point(398, 133)
        Me.lblTimeOut.Name = "lblTimeOut"
        Me.lblTimeOut.Size = New System.Drawing.Size(73, 20)
        Me.lblTimeOut.TabIndex = 24
        Me.lblTimeOut.Text = "Time Out"
        '
        'txtProbeWGID
        '
        Me.txtProbeWGID.Enabled = False
        Me.txtProbeWGID.Location = New System.Drawing.Point(125, 127)
        Me.txtProbeWGID.Name = "txtProbeWGID"
        Me.txtProbeWGID.Size = New System.Drawing.Size(235, 26)
        Me.txtProbeWGID.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 127)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 20)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Gauge ID"
        '
        'txtProbeOffset
        '
        Me.txtProbeOffset.Location = New System.Drawing.Point(481, 48)
        Me.txtProbeOffset.Name = "txtProbeOffset"
        Me.txtProbeOffset.Size = New System.Drawing.Size(235, 26)
        Me.txtProbeOffset.TabIndex = 21
        '
        'txtProbeSpan
        '
        Me.txtProbeSpan.Location = New System.Drawing.Point(481, 84)
        Me.txtProbeSpan.Name = "txtProbeSpan"
        Me.txtProbeSpan.Size = New System.Drawing.Size(235, 26)
        Me.txtProbeSpan.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(398, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 20)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Span"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(398, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 20)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Offset"
        '
        'txtProbeModel
        '
        Me.txtProbeModel.Enabled = False
        Me.txtProbeModel.Location = New System.Drawing.Point(125, 51)
        Me.txtProbeModel.Name = "txtProbeModel"
        Me.txtProbeModel.Size = New System.Drawing.Size(235, 26)
        Me.txtProbeModel.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 20)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Gauge Label"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 20)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Gauge Model"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 29)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Probe Configuration"
        '
        'btnProbeUpdate
        '
        Me.btnProbeUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnProbeUpdate.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnProbeUpdate.Location = New System.Drawing.Point(1334, 74)
        Me.btnProbeUpdate.Name = "btnProbeUpdate"
        Me.btnProbeUpdate.Size = New System.Drawing.Size(43, 47)
        Me.btnProbeUpdate.TabIndex = 4
        Me.btnProbeUpdate.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblBatteryLevel_200)
        Me.Panel3.Controls.Add(Me.lblBatteryLevel)
        Me.Panel3.Controls.Add(Me.Pic200BatteryLevel)
        Me.Panel3.Location = New System.Drawing.Point(1112, 401)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(293, 222)
        Me.Panel3.TabIndex = 4
        '
        'lblBatteryLevel_200
        '
        Me.lblBatteryLevel_200.AutoSize = True
        Me.lblBatteryLevel_200.Location = New System.Drawing.Point(119, 162)
        Me.lblBatteryLevel_200.Name = "lblBatteryLevel_200"
        Me.lblBatteryLevel_200.Size = New System.Drawing.Size(29, 20)
        Me.lblBatteryLevel_200.TabIndex = 20
        Me.lblBatteryLevel_200.Text = "----"
        Me.lblBatteryLevel_200.Visible = False
        '
        'lblBatteryLevel
        '
        Me.lblBatteryLevel.AutoSize = True
        Me.lblBatteryLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryLevel.Location = New System.Drawing.Point(35, 12)
        Me.lblBatteryLevel.Name = "lblBatteryLevel"
        Me.lblBatteryLevel.Size = New System.Drawing.Size(229, 29)
        Me.lblBatteryLevel.TabIndex = 1
        Me.lblBatteryLevel.Text = "Gauge Battery Level"
        '
        'Pic200BatteryLevel
        '
        Me.Pic200BatteryLevel.Image = My.Resources.Resources.XU_Battery_Charging
        Me.Pic200BatteryLevel.Location = New System.Drawing.Point(72, 54)
        Me.Pic200BatteryLevel.Name = "Pic200BatteryLevel"
        Me.Pic200BatteryLevel.Size = New System.Drawing.Size(150, 77)
        Me.Pic200BatteryLevel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic200BatteryLevel.TabIndex = 0
        Me.Pic200BatteryLevel.TabStop = False
        Me.Pic200BatteryLevel.Visible = False
        '
        'Pnl200CalibrationSteps
        '
        Me.Pnl200CalibrationSteps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl200CalibrationSteps.Controls.Add(Me.GrpProbeCAL)
        Me.Pnl200CalibrationSteps.Controls.Add(Me.Panel2)
        Me.Pnl200CalibrationSteps.Controls.Add(Me.rdoProbeCALZERO)
        Me.Pnl200CalibrationSteps.Controls.Add(Me.rdoNormal)
        Me.Pnl200CalibrationSteps.Controls.Add(Me.btn200Sample)
        Me.Pnl200CalibrationSteps.Controls.Add(Me.Label3)
        Me.Pnl200CalibrationSteps.Location = New System.Drawing.Point(12, 245)
        Me.Pnl200CalibrationSteps.Name = "Pnl200CalibrationSteps"
        Me.Pnl200CalibrationSteps.Size = New System.Drawing.Size(1393, 137)
        Me.Pnl200CalibrationSteps.TabIndex = 2
        '
        'GrpProbeCAL
        '
        Me.GrpProbeCAL.Controls.Add(Me.rdoProbeCALLO)
        Me.GrpProbeCAL.Controls.Add(Me.rdoProbeCALHI)
        Me.GrpProbeCAL.Controls.Add(Me.rdoProbeCALMASTER)
        Me.GrpProbeCAL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpProbeCAL.Location = New System.Drawing.Point(9, 41)
        Me.GrpProbeCAL.Name = "GrpProbeCAL"
        Me.GrpProbeCAL.Size = New System.Drawing.Size(508, 90)
        Me.GrpProbeCAL.TabIndex = 29
        Me.GrpProbeCAL.TabStop = False
        '
        'rdoProbeCALLO
        '
        Me.rdoProbeCALLO.AutoSize = True
        Me.rdoProbeCALLO.Location = New System.Drawing.Point(12, 14)
        Me.rdoProbeCALLO.Name = "rdoProbeCALLO"
        Me.rdoProbeCALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoProbeCALLO.TabIndex = 0
        Me.rdoProbeCALLO.TabStop = True
        Me.rdoProbeCALLO.Text = "CAL LOW"
        Me.rdoProbeCALLO.UseVisualStyleBackColor = True
        '
        'rdoProbeCALHI
        '
        Me.rdoProbeCALHI.AutoSize = True
        Me.rdoProbeCALHI.Location = New System.Drawing.Point(12, 44)
        Me.rdoProbeCALHI.Name = "rdoProbeCALHI"
        Me.rdoProbeCALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoProbeCALHI.TabIndex = 1
        Me.rdoProbeCALHI.TabStop = True
        Me.rdoProbeCALHI.Text = "CAL HIGH"
        Me.rdoProbeCALHI.UseVisualStyleBackColor = True
        '
        'rdoProbeCALMASTER
        '
        Me.rdoProbeCALMASTER.AutoSize = True
        Me.rdoProbeCALMASTER.Location = New System.Drawing.Point(12, 66)
        Me.rdoProbeCALMASTER.Name = "rdoProbeCALMASTER"
        Me.rdoProbeCALMASTER.Size = New System.Drawing.Size(111, 24)
        Me.rdoProbeCALMASTER.TabIndex = 2
        Me.rdoProbeCALMASTER.TabStop = True
        Me.rdoProbeCALMASTER.Text = "CAL Master"
        Me.rdoProbeCALMASTER.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Controls.Add(Me.PnlReadingGrid)
        Me.Panel2.Location = New System.Drawing.Point(977, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(211, 97)
        Me.Panel2.TabIndex = 3
        Me.Panel2.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridColDateTime, Me.ColGridReading1})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 52)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1069, 174)
        Me.DataGridView1.TabIndex = 1
        '
        'GridColDateTime
        '
        Me.GridColDateTime.HeaderText = "DateTime"
        Me.GridColDateTime.Name = "GridColDateTime"
        Me.GridColDateTime.ReadOnly = True
        Me.GridColDateTime.Width = 150
        '
        'ColGridReading1
        '
        Me.ColGridReading1.HeaderText = "Reading 1"
        Me.ColGridReading1.Name = "ColGridReading1"
        Me.ColGridReading1.ReadOnly = True
        Me.ColGridReading1.Width = 150
        '
        'PnlReadingGrid
        '
        Me.PnlReadingGrid.Controls.Add(Me.PicSliderOff)
        Me.PnlReadingGrid.Controls.Add(Me.lblAutoReadOnOff)
        Me.PnlReadingGrid.Controls.Add(Me.lblAutoRead)
        Me.PnlReadingGrid.Controls.Add(Me.lblReadingsArea)
        Me.PnlReadingGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlReadingGrid.Location = New System.Drawing.Point(0, 0)
        Me.PnlReadingGrid.Name = "PnlReadingGrid"
        Me.PnlReadingGrid.Size = New System.Drawing.Size(209, 40)
        Me.PnlReadingGrid.TabIndex = 0
        '
        'PicSliderOff
        '
        Me.PicSliderOff.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PicSliderOff.Location = New System.Drawing.Point(1032, 3)
        Me.PicSliderOff.Name = "PicSliderOff"
        Me.PicSliderOff.Size = New System.Drawing.Size(57, 33)
        Me.PicSliderOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSliderOff.TabIndex = 31
        Me.PicSliderOff.TabStop = False
        '
        'lblAutoReadOnOff
        '
        Me.lblAutoReadOnOff.AutoSize = True
        Me.lblAutoReadOnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAutoReadOnOff.Location = New System.Drawing.Point(985, 10)
        Me.lblAutoReadOnOff.Name = "lblAutoReadOnOff"
        Me.lblAutoReadOnOff.Size = New System.Drawing.Size(41, 20)
        Me.lblAutoReadOnOff.TabIndex = 30
        Me.lblAutoReadOnOff.Text = "(Off)"
        '
        'lblAutoRead
        '
        Me.lblAutoRead.AutoSize = True
        Me.lblAutoRead.Location = New System.Drawing.Point(902, 10)
        Me.lblAutoRead.Name = "lblAutoRead"
        Me.lblAutoRead.Size = New System.Drawing.Size(86, 20)
        Me.lblAutoRead.TabIndex = 29
        Me.lblAutoRead.Text = "Auto Read"
        '
        'lblReadingsArea
        '
        Me.lblReadingsArea.AutoSize = True
        Me.lblReadingsArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadingsArea.Location = New System.Drawing.Point(4, 10)
        Me.lblReadingsArea.Name = "lblReadingsArea"
        Me.lblReadingsArea.Size = New System.Drawing.Size(195, 25)
        Me.lblReadingsArea.TabIndex = 15
        Me.lblReadingsArea.Text = "Live Readings Grid"
        '
        'rdoProbeCALZERO
        '
        Me.rdoProbeCALZERO.AutoSize = True
        Me.rdoProbeCALZERO.Location = New System.Drawing.Point(640, 71)
        Me.rdoProbeCALZERO.Name = "rdoProbeCALZERO"
        Me.rdoProbeCALZERO.Size = New System.Drawing.Size(113, 24)
        Me.rdoProbeCALZERO.TabIndex = 28
        Me.rdoProbeCALZERO.TabStop = True
        Me.rdoProbeCALZERO.Text = "Zero Gauge"
        Me.rdoProbeCALZERO.UseVisualStyleBackColor = True
        '
        'rdoNormal
        '
        Me.rdoNormal.AutoSize = True
        Me.rdoNormal.Location = New System.Drawing.Point(640, 41)
        Me.rdoNormal.Name = "rdoNormal"
        Me.rdoNormal.Size = New System.Drawing.Size(77, 24)
        Me.rdoNormal.TabIndex = 27
        Me.rdoNormal.TabStop = True
        Me.rdoNormal.Text = "Normal"
        Me.rdoNormal.UseVisualStyleBackColor = True
        Me.rdoNormal.Visible = False
        '
        'btn200Sample
        '
        Me.btn200Sample.Location = New System.Drawing.Point(1260, 81)
        Me.btn200Sample.Name = "btn200Sample"
        Me.btn200Sample.Size = New System.Drawing.Size(104, 47)
        Me.btn200Sample.TabIndex = 20
        Me.btn200Sample.Text = "Sample"
        Me.btn200Sample.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(269, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Probe Calibration Steps"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.PnlLiveReadingView_241)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel28)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel12)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel9)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1414, 637)
        '
        'PnlLiveReadingView_241
        '
        Me.PnlLiveReadingView_241.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLiveReadingView_241.Controls.Add(Me.PnlLiveReadingArea_241)
        Me.PnlLiveReadingView_241.Controls.Add(Me.lblLiveReadingsHeader_241)
        Me.PnlLiveReadingView_241.Location = New System.Drawing.Point(12, 394)
        Me.PnlLiveReadingView_241.Name = "PnlLiveReadingView_241"
        Me.PnlLiveReadingView_241.Size = New System.Drawing.Size(1077, 225)
        Me.PnlLiveReadingView_241.TabIndex = 10
        '
        'PnlLiveReadingArea_241
        '
        Me.PnlLiveReadingArea_241.Controls.Add(Me.lblLiveReadings_241_2)
        Me.PnlLiveReadingArea_241.Controls.Add(Me.lblLiveReadings_241_1)
        Me.PnlLiveReadingArea_241.Location = New System.Drawing.Point(330, 58)
        Me.PnlLiveReadingArea_241.Name = "PnlLiveReadingArea_241"
        Me.PnlLiveReadingArea_241.Size = New System.Drawing.Size(425, 140)
        Me.PnlLiveReadingArea_241.TabIndex = 1
        '
        'lblLiveReadings_241_2
        '
        Me.lblLiveReadings_241_2.AutoSize = True
        Me.lblLiveReadings_241_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveReadings_241_2.Location = New System.Drawing.Point(105, 55)
        Me.lblLiveReadings_241_2.Name = "lblLiveReadings_241_2"
        Me.lblLiveReadings_241_2.Size = New System.Drawing.Size(40, 55)
        Me.lblLiveReadings_241_2.TabIndex = 1
        Me.lblLiveReadings_241_2.Text = "-"
        '
        'lblLiveReadings_241_1
        '
        Me.lblLiveReadings_241_1.AutoSize = True
        Me.lblLiveReadings_241_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveReadings_241_1.Location = New System.Drawing.Point(37, 0)
        Me.lblLiveReadings_241_1.Name = "lblLiveReadings_241_1"
        Me.lblLiveReadings_241_1.Size = New System.Drawing.Size(40, 55)
        Me.lblLiveReadings_241_1.TabIndex = 0
        Me.lblLiveReadings_241_1.Text = "-"
        '
        'lblLiveReadingsHeader_241
        '
        Me.lblLiveReadingsHeader_241.Controls.Add(Me.Label72)
        Me.lblLiveReadingsHeader_241.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLiveReadingsHeader_241.Location = New System.Drawing.Point(0, 0)
        Me.lblLiveReadingsHeader_241.Name = "lblLiveReadingsHeader_241"
        Me.lblLiveReadingsHeader_241.Size = New System.Drawing.Size(1075, 42)
        Me.lblLiveReadingsHeader_241.TabIndex = 0
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(440, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(166, 29)
        Me.Label72.TabIndex = 16
        Me.Label72.Text = "Live Readings"
        '
        'Panel28
        '
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.txtFlushSpan)
        Me.Panel28.Controls.Add(Me.Label40)
        Me.Panel28.Controls.Add(Me.txtOffsetGap)
        Me.Panel28.Controls.Add(Me.Label39)
        Me.Panel28.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel28.Controls.Add(Me.txtFGTimeOut)
        Me.Panel28.Controls.Add(Me.Label32)
        Me.Panel28.Controls.Add(Me.txtFGWGID)
        Me.Panel28.Controls.Add(Me.Label33)
        Me.Panel28.Controls.Add(Me.txtOffsetFlush)
        Me.Panel28.Controls.Add(Me.txtGapSpan)
        Me.Panel28.Controls.Add(Me.Label34)
        Me.Panel28.Controls.Add(Me.Label35)
        Me.Panel28.Controls.Add(Me.txtFGLabel)
        Me.Panel28.Controls.Add(Me.txtFGModel)
        Me.Panel28.Controls.Add(Me.Label36)
        Me.Panel28.Controls.Add(Me.Label37)
        Me.Panel28.Controls.Add(Me.Label38)
        Me.Panel28.Controls.Add(Me.btnFGUpdate)
        Me.Panel28.Location = New System.Drawing.Point(12, 3)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(1397, 220)
        Me.Panel28.TabIndex = 9
        '
        'txtFlushSpan
        '
        Me.txtFlushSpan.Location = New System.Drawing.Point(481, 45)
        Me.txtFlushSpan.Name = "txtFlushSpan"
        Me.txtFlushSpan.Size = New System.Drawing.Size(235, 26)
        Me.txtFlushSpan.TabIndex = 30
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(389, 51)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 20)
        Me.Label40.TabIndex = 29
        Me.Label40.Text = "Span Flush"
        '
        'txtOffsetGap
        '
        Me.txtOffsetGap.Location = New System.Drawing.Point(127, 194)
        Me.txtOffsetGap.Name = "txtOffsetGap"
        Me.txtOffsetGap.Size = New System.Drawing.Size(235, 26)
        Me.txtOffsetGap.TabIndex = 28
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(18, 194)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 20)
        Me.Label39.TabIndex = 27
        Me.Label39.Text = "Offset Gap"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel29, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel30, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel31, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel32, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(733, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(595, 203)
        Me.TableLayoutPanel2.TabIndex = 26
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.rdoFGUnitsInches)
        Me.Panel29.Controls.Add(Me.rdoFGUnitsMM)
        Me.Panel29.Controls.Add(Me.Label28)
        Me.Panel29.Location = New System.Drawing.Point(3, 3)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(291, 87)
        Me.Panel29.TabIndex = 0
        '
        'rdoFGUnitsInches
        '
        Me.rdoFGUnitsInches.AutoSize = True
        Me.rdoFGUnitsInches.Location = New System.Drawing.Point(27, 59)
        Me.rdoFGUnitsInches.Name = "rdoFGUnitsInches"
        Me.rdoFGUnitsInches.Size = New System.Drawing.Size(85, 24)
        Me.rdoFGUnitsInches.TabIndex = 22
        Me.rdoFGUnitsInches.Text = "(Inches)"
        Me.rdoFGUnitsInches.UseVisualStyleBackColor = True
        '
        'rdoFGUnitsMM
        '
        Me.rdoFGUnitsMM.AutoSize = True
        Me.rdoFGUnitsMM.Location = New System.Drawing.Point(27, 30)
        Me.rdoFGUnitsMM.Name = "rdoFGUnitsMM"
        Me.rdoFGUnitsMM.Size = New System.Drawing.Size(63, 24)
        Me.rdoFGUnitsMM.TabIndex = 21
        Me.rdoFGUnitsMM.Text = "(MM)"
        Me.rdoFGUnitsMM.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(136, 20)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Units (mm/inches)"
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.rdoFGAudioOFF)
        Me.Panel30.Controls.Add(Me.rdoFGAudioON)
        Me.Panel30.Controls.Add(Me.Label29)
        Me.Panel30.Location = New System.Drawing.Point(3, 104)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(291, 92)
        Me.Panel30.TabIndex = 1
        '
        'rdoFGAudioOFF
        '
        Me.rdoFGAudioOFF.AutoSize = True
        Me.rdoFGAudioOFF.Location = New System.Drawing.Point(27, 59)
        Me.rdoFGAudioOFF.Name = "rdoFGAudioOFF"
        Me.rdoFGAudioOFF.Size = New System.Drawing.Size(69, 24)
        Me.rdoFGAudioOFF.TabIndex = 24
        Me.rdoFGAudioOFF.Text = "(OFF)"
        Me.rdoFGAudioOFF.UseVisualStyleBackColor = True
        '
        'rdoFGAudioON
        '
        Me.rdoFGAudioON.AutoSize = True
        Me.rdoFGAudioON.Location = New System.Drawing.Point(27, 37)
        Me.rdoFGAudioON.Name = "rdoFGAudioON"
        Me.rdoFGAudioON.Size = New System.Drawing.Size(60, 24)
        Me.rdoFGAudioON.TabIndex = 23
        Me.rdoFGAudioON.Text = "(ON)"
        Me.rdoFGAudioON.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 20)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "Audio (On/Off)"
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.rdoGapNegativeSign)
        Me.Panel31.Controls.Add(Me.rdoGapPositiveSign)
        Me.Panel31.Controls.Add(Me.Label30)
        Me.Panel31.Location = New System.Drawing.Point(300, 3)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(289, 87)
        Me.Panel31.TabIndex = 2
        '
        'rdoGapNegativeSign
        '
        Me.rdoGapNegativeSign.AutoSize = True
        Me.rdoGapNegativeSign.Location = New System.Drawing.Point(18, 56)
        Me.rdoGapNegativeSign.Name = "rdoGapNegativeSign"
        Me.rdoGapNegativeSign.Size = New System.Drawing.Size(78, 24)
        Me.rdoGapNegativeSign.TabIndex = 25
        Me.rdoGapNegativeSign.Text = "(-) Sign"
        Me.rdoGapNegativeSign.UseVisualStyleBackColor = True
        '
        'rdoGapPositiveSign
        '
        Me.rdoGapPositiveSign.AutoSize = True
        Me.rdoGapPositiveSign.Location = New System.Drawing.Point(18, 30)
        Me.rdoGapPositiveSign.Name = "rdoGapPositiveSign"
        Me.rdoGapPositiveSign.Size = New System.Drawing.Size(82, 24)
        Me.rdoGapPositiveSign.TabIndex = 24
        Me.rdoGapPositiveSign.Text = "(+) Sign"
        Me.rdoGapPositiveSign.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Invert Sign Gap"
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.rdoFlushNegativeSign)
        Me.Panel32.Controls.Add(Me.rdoFlushPositiveSign)
        Me.Panel32.Controls.Add(Me.Label31)
        Me.Panel32.Location = New System.Drawing.Point(300, 104)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(289, 92)
        Me.Panel32.TabIndex = 3
        '
        'rdoFlushNegativeSign
        '
        Me.rdoFlushNegativeSign.AutoSize = True
        Me.rdoFlushNegativeSign.Location = New System.Drawing.Point(18, 63)
        Me.rdoFlushNegativeSign.Name = "rdoFlushNegativeSign"
        Me.rdoFlushNegativeSign.Size = New System.Drawing.Size(78, 24)
        Me.rdoFlushNegativeSign.TabIndex = 23
        Me.rdoFlushNegativeSign.Text = "(-) Sign"
        Me.rdoFlushNegativeSign.UseVisualStyleBackColor = True
        '
        'rdoFlushPositiveSign
        '
        Me.rdoFlushPositiveSign.AutoSize = True
        Me.rdoFlushPositiveSign.Location = New System.Drawing.Point(18, 33)
        Me.rdoFlushPositiveSign.Name = "rdoFlushPositiveSign"
        Me.rdoFlushPositiveSign.Size = New System.Drawing.Size(82, 24)
        Me.rdoFlushPositiveSign.TabIndex = 22
        Me.rdoFlushPositiveSign.Text = "(+) Sign"
        Me.rdoFlushPositiveSign.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 20)
        Me.Label31.TabIndex = 21
        Me.Label31.Text = "Invert Sign Flush"
        '
        'txtFGTimeOut
        '
        Me.txtFGTimeOut.Location = New System.Drawing.Point(481, 130)
        Me.txtFGTimeOut.Name = "txtFGTimeOut"
        Me.txtFGTimeOut.Size = New System.Drawing.Size(235, 26)
        Me.txtFGTimeOut.TabIndex = 25
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(389, 133)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 20)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "Time Out"
        '
        'txtFGWGID
        '
        Me.txtFGWGID.Enabled = False
        Me.txtFGWGID.Location = New System.Drawing.Point(125, 127)
        Me.txtFGWGID.Name = "txtFGWGID"
        Me.txtFGWGID.Size = New System.Drawing.Size(235, 26)
        Me.txtFGWGID.TabIndex = 23
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(18, 127)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(79, 20)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "Gauge ID"
        '
        'txtOffsetFlush
        '
        Me.txtOffsetFlush.Location = New System.Drawing.Point(125, 159)
        Me.txtOffsetFlush.Name = "txtOffsetFlush"
        Me.txtOffsetFlush.Size = New System.Drawing.Size(235, 26)
        Me.txtOffsetFlush.TabIndex = 21
        '
        'txtGapSpan
        '
        Me.txtGapSpan.Location = New System.Drawing.Point(481, 84)
        Me.txtGapSpan.Name = "txtGapSpan"
        Me.txtGapSpan.Size = New System.Drawing.Size(235, 26)
        Me.txtGapSpan.TabIndex = 20
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(389, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 20)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Span Gap"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(18, 162)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 20)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Offset Flush"
        '
        'txtFGLabel
        '
        Me.txtFGLabel.Location = New System.Drawing.Point(125, 91)
        Me.txtFGLabel.Name = "txtFGLabel"
        Me.txtFGLabel.Size = New System.Drawing.Size(235, 26)
        Me.txtFGLabel.TabIndex = 17
        '
        'txtFGModel
        '
        Me.txtFGModel.Enabled = False
        Me.txtFGModel.Location = New System.Drawing.Point(125, 51)
        Me.txtFGModel.Name = "txtFGModel"
        Me.txtFGModel.Size = New System.Drawing.Size(235, 26)
        Me.txtFGModel.TabIndex = 16
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(14, 95)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 20)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "Gauge Label"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(14, 54)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(105, 20)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Gauge Model"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(13, 10)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(228, 29)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Probe Configuration"
        '
        'btnFGUpdate
        '
        Me.btnFGUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFGUpdate.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnFGUpdate.Location = New System.Drawing.Point(1334, 74)
        Me.btnFGUpdate.Name = "btnFGUpdate"
        Me.btnFGUpdate.Size = New System.Drawing.Size(43, 47)
        Me.btnFGUpdate.TabIndex = 4
        Me.btnFGUpdate.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblBatterStatus241W)
        Me.Panel12.Controls.Add(Me.Label17)
        Me.Panel12.Controls.Add(Me.Pic241BatteryLevel)
        Me.Panel12.Location = New System.Drawing.Point(1112, 394)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(293, 225)
        Me.Panel12.TabIndex = 6
        '
        'lblBatterStatus241W
        '
        Me.lblBatterStatus241W.AutoSize = True
        Me.lblBatterStatus241W.Location = New System.Drawing.Point(119, 163)
        Me.lblBatterStatus241W.Name = "lblBatterStatus241W"
        Me.lblBatterStatus241W.Size = New System.Drawing.Size(29, 20)
        Me.lblBatterStatus241W.TabIndex = 21
        Me.lblBatterStatus241W.Text = "----"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(35, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(229, 29)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Gauge Battery Level"
        '
        'Pic241BatteryLevel
        '
        Me.Pic241BatteryLevel.Image = My.Resources.Resources.XU_Battery_Charging
        Me.Pic241BatteryLevel.Location = New System.Drawing.Point(66, 58)
        Me.Pic241BatteryLevel.Name = "Pic241BatteryLevel"
        Me.Pic241BatteryLevel.Size = New System.Drawing.Size(145, 91)
        Me.Pic241BatteryLevel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic241BatteryLevel.TabIndex = 0
        Me.Pic241BatteryLevel.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label61)
        Me.Panel9.Controls.Add(Me.Panel18)
        Me.Panel9.Controls.Add(Me.Label56)
        Me.Panel9.Controls.Add(Me.GrpGapCAL)
        Me.Panel9.Controls.Add(Me.GrpFlushCAL)
        Me.Panel9.Controls.Add(Me.rdoFGZeroPosition)
        Me.Panel9.Controls.Add(Me.rdoFGNormal)
        Me.Panel9.Controls.Add(Me.btnFGSample)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Location = New System.Drawing.Point(12, 221)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1397, 167)
        Me.Panel9.TabIndex = 3
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(305, 37)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(40, 20)
        Me.Label61.TabIndex = 47
        Me.Label61.Text = "Gap"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.DataGridView2)
        Me.Panel18.Controls.Add(Me.Panel19)
        Me.Panel18.Location = New System.Drawing.Point(962, 26)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(242, 130)
        Me.Panel18.TabIndex = 8
        Me.Panel18.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.DataGridView2.Location = New System.Drawing.Point(9, 46)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1073, 193)
        Me.DataGridView2.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "DateTime"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Reading 1"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Reading 2"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.PicSliderOff241W)
        Me.Panel19.Controls.Add(Me.lblAutoReadONOFF241W)
        Me.Panel19.Controls.Add(Me.lblAutoRead241W)
        Me.Panel19.Controls.Add(Me.Label23)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(240, 40)
        Me.Panel19.TabIndex = 0
        '
        'PicSliderOff241W
        '
        Me.PicSliderOff241W.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PicSliderOff241W.Location = New System.Drawing.Point(1032, 3)
        Me.PicSliderOff241W.Name = "PicSliderOff241W"
        Me.PicSliderOff241W.Size = New System.Drawing.Size(57, 33)
        Me.PicSliderOff241W.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSliderOff241W.TabIndex = 23
        Me.PicSliderOff241W.TabStop = False
        '
        'lblAutoReadONOFF241W
        '
        Me.lblAutoReadONOFF241W.AutoSize = True
        Me.lblAutoReadONOFF241W.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAutoReadONOFF241W.Location = New System.Drawing.Point(985, 10)
        Me.lblAutoReadONOFF241W.Name = "lblAutoReadONOFF241W"
        Me.lblAutoReadONOFF241W.Size = New System.Drawing.Size(41, 20)
        Me.lblAutoReadONOFF241W.TabIndex = 22
        Me.lblAutoReadONOFF241W.Text = "(Off)"
        '
        'lblAutoRead241W
        '
        Me.lblAutoRead241W.AutoSize = True
        Me.lblAutoRead241W.Location = New System.Drawing.Point(902, 10)
        Me.lblAutoRead241W.Name = "lblAutoRead241W"
        Me.lblAutoRead241W.Size = New System.Drawing.Size(86, 20)
        Me.lblAutoRead241W.TabIndex = 21
        Me.lblAutoRead241W.Text = "Auto Read"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(195, 25)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Live Readings Grid"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(11, 41)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 20)
        Me.Label56.TabIndex = 46
        Me.Label56.Text = "Flush"
        '
        'GrpGapCAL
        '
        Me.GrpGapCAL.Controls.Add(Me.rdoGapCALLO)
        Me.GrpGapCAL.Controls.Add(Me.rdoGapCALHI)
        Me.GrpGapCAL.Controls.Add(Me.rdoGapCALMASTER)
        Me.GrpGapCAL.Location = New System.Drawing.Point(309, 55)
        Me.GrpGapCAL.Name = "GrpGapCAL"
        Me.GrpGapCAL.Size = New System.Drawing.Size(217, 101)
        Me.GrpGapCAL.TabIndex = 28
        Me.GrpGapCAL.TabStop = False
        '
        'rdoGapCALLO
        '
        Me.rdoGapCALLO.AutoSize = True
        Me.rdoGapCALLO.Location = New System.Drawing.Point(16, 22)
        Me.rdoGapCALLO.Name = "rdoGapCALLO"
        Me.rdoGapCALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoGapCALLO.TabIndex = 20
        Me.rdoGapCALLO.TabStop = True
        Me.rdoGapCALLO.Text = "CAL LOW"
        Me.rdoGapCALLO.UseVisualStyleBackColor = True
        '
        'rdoGapCALHI
        '
        Me.rdoGapCALHI.AutoSize = True
        Me.rdoGapCALHI.Location = New System.Drawing.Point(16, 49)
        Me.rdoGapCALHI.Name = "rdoGapCALHI"
        Me.rdoGapCALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoGapCALHI.TabIndex = 21
        Me.rdoGapCALHI.TabStop = True
        Me.rdoGapCALHI.Text = "CAL HIGH"
        Me.rdoGapCALHI.UseVisualStyleBackColor = True
        '
        'rdoGapCALMASTER
        '
        Me.rdoGapCALMASTER.AutoSize = True
        Me.rdoGapCALMASTER.Location = New System.Drawing.Point(16, 77)
        Me.rdoGapCALMASTER.Name = "rdoGapCALMASTER"
        Me.rdoGapCALMASTER.Size = New System.Drawing.Size(111, 24)
        Me.rdoGapCALMASTER.TabIndex = 22
        Me.rdoGapCALMASTER.TabStop = True
        Me.rdoGapCALMASTER.Text = "CAL Master"
        Me.rdoGapCALMASTER.UseVisualStyleBackColor = True
        '
        'GrpFlushCAL
        '
        Me.GrpFlushCAL.Controls.Add(Me.rdoFlushCALLO)
        Me.GrpFlushCAL.Controls.Add(Me.rdoFlushCALHI)
        Me.GrpFlushCAL.Controls.Add(Me.rdoFlushCALMASTER)
        Me.GrpFlushCAL.Location = New System.Drawing.Point(9, 52)
        Me.GrpFlushCAL.Name = "GrpFlushCAL"
        Me.GrpFlushCAL.Size = New System.Drawing.Size(201, 104)
        Me.GrpFlushCAL.TabIndex = 27
        Me.GrpFlushCAL.TabStop = False
        '
        'rdoFlushCALLO
        '
        Me.rdoFlushCALLO.AutoSize = True
        Me.rdoFlushCALLO.Location = New System.Drawing.Point(6, 25)
        Me.rdoFlushCALLO.Name = "rdoFlushCALLO"
        Me.rdoFlushCALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoFlushCALLO.TabIndex = 0
        Me.rdoFlushCALLO.TabStop = True
        Me.rdoFlushCALLO.Text = "CAL LOW"
        Me.rdoFlushCALLO.UseVisualStyleBackColor = True
        '
        'rdoFlushCALHI
        '
        Me.rdoFlushCALHI.AutoSize = True
        Me.rdoFlushCALHI.Location = New System.Drawing.Point(6, 55)
        Me.rdoFlushCALHI.Name = "rdoFlushCALHI"
        Me.rdoFlushCALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoFlushCALHI.TabIndex = 1
        Me.rdoFlushCALHI.TabStop = True
        Me.rdoFlushCALHI.Text = "CAL HIGH"
        Me.rdoFlushCALHI.UseVisualStyleBackColor = True
        '
        'rdoFlushCALMASTER
        '
        Me.rdoFlushCALMASTER.AutoSize = True
        Me.rdoFlushCALMASTER.Location = New System.Drawing.Point(6, 85)
        Me.rdoFlushCALMASTER.Name = "rdoFlushCALMASTER"
        Me.rdoFlushCALMASTER.Size = New System.Drawing.Size(111, 24)
        Me.rdoFlushCALMASTER.TabIndex = 2
        Me.rdoFlushCALMASTER.TabStop = True
        Me.rdoFlushCALMASTER.Text = "CAL Master"
        Me.rdoFlushCALMASTER.UseVisualStyleBackColor = True
        '
        'rdoFGZeroPosition
        '
        Me.rdoFGZeroPosition.AutoSize = True
        Me.rdoFGZeroPosition.Location = New System.Drawing.Point(642, 82)
        Me.rdoFGZeroPosition.Name = "rdoFGZeroPosition"
        Me.rdoFGZeroPosition.Size = New System.Drawing.Size(113, 24)
        Me.rdoFGZeroPosition.TabIndex = 26
        Me.rdoFGZeroPosition.TabStop = True
        Me.rdoFGZeroPosition.Text = "Zero Gauge"
        Me.rdoFGZeroPosition.UseVisualStyleBackColor = True
        '
        'rdoFGNormal
        '
        Me.rdoFGNormal.AutoSize = True
        Me.rdoFGNormal.Location = New System.Drawing.Point(642, 52)
        Me.rdoFGNormal.Name = "rdoFGNormal"
        Me.rdoFGNormal.Size = New System.Drawing.Size(77, 24)
        Me.rdoFGNormal.TabIndex = 25
        Me.rdoFGNormal.TabStop = True
        Me.rdoFGNormal.Text = "Normal"
        Me.rdoFGNormal.UseVisualStyleBackColor = True
        Me.rdoFGNormal.Visible = False
        '
        'btnFGSample
        '
        Me.btnFGSample.Location = New System.Drawing.Point(1281, 93)
        Me.btnFGSample.Name = "btnFGSample"
        Me.btnFGSample.Size = New System.Drawing.Size(104, 47)
        Me.btnFGSample.TabIndex = 19
        Me.btnFGSample.Text = "Sample"
        Me.btnFGSample.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(269, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Probe Calibration Steps"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.PnlLiveReadingView_TP)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel33)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel14)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel10)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1414, 637)
        '
        'PnlLiveReadingView_TP
        '
        Me.PnlLiveReadingView_TP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLiveReadingView_TP.Controls.Add(Me.PnlLiveReadingArea_TP)
        Me.PnlLiveReadingView_TP.Controls.Add(Me.lblLiveReadingsHeader_TP)
        Me.PnlLiveReadingView_TP.Location = New System.Drawing.Point(17, 391)
        Me.PnlLiveReadingView_TP.Name = "PnlLiveReadingView_TP"
        Me.PnlLiveReadingView_TP.Size = New System.Drawing.Size(1077, 225)
        Me.PnlLiveReadingView_TP.TabIndex = 11
        '
        'PnlLiveReadingArea_TP
        '
        Me.PnlLiveReadingArea_TP.Controls.Add(Me.lblLiveReadings_TP_2)
        Me.PnlLiveReadingArea_TP.Controls.Add(Me.lblLiveReadings_TP_1)
        Me.PnlLiveReadingArea_TP.Location = New System.Drawing.Point(332, 63)
        Me.PnlLiveReadingArea_TP.Name = "PnlLiveReadingArea_TP"
        Me.PnlLiveReadingArea_TP.Size = New System.Drawing.Size(466, 140)
        Me.PnlLiveReadingArea_TP.TabIndex = 1
        '
        'lblLiveReadings_TP_2
        '
        Me.lblLiveReadings_TP_2.AutoSize = True
        Me.lblLiveReadings_TP_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveReadings_TP_2.Location = New System.Drawing.Point(99, 65)
        Me.lblLiveReadings_TP_2.Name = "lblLiveReadings_TP_2"
        Me.lblLiveReadings_TP_2.Size = New System.Drawing.Size(40, 55)
        Me.lblLiveReadings_TP_2.TabIndex = 1
        Me.lblLiveReadings_TP_2.Text = "-"
        '
        'lblLiveReadings_TP_1
        '
        Me.lblLiveReadings_TP_1.AutoSize = True
        Me.lblLiveReadings_TP_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveReadings_TP_1.Location = New System.Drawing.Point(37, 0)
        Me.lblLiveReadings_TP_1.Name = "lblLiveReadings_TP_1"
        Me.lblLiveReadings_TP_1.Size = New System.Drawing.Size(40, 55)
        Me.lblLiveReadings_TP_1.TabIndex = 0
        Me.lblLiveReadings_TP_1.Text = "-"
        '
        'lblLiveReadingsHeader_TP
        '
        Me.lblLiveReadingsHeader_TP.Controls.Add(Me.Label76)
        Me.lblLiveReadingsHeader_TP.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLiveReadingsHeader_TP.Location = New System.Drawing.Point(0, 0)
        Me.lblLiveReadingsHeader_TP.Name = "lblLiveReadingsHeader_TP"
        Me.lblLiveReadingsHeader_TP.Size = New System.Drawing.Size(1075, 42)
        Me.lblLiveReadingsHeader_TP.TabIndex = 0
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(440, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(166, 29)
        Me.Label76.TabIndex = 16
        Me.Label76.Text = "Live Readings"
        '
        'Panel33
        '
        Me.Panel33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel33.Controls.Add(Me.chkTPCalcActive)
        Me.Panel33.Controls.Add(Me.txtTPASpan)
        Me.Panel33.Controls.Add(Me.Label41)
        Me.Panel33.Controls.Add(Me.txtTPOffsetB)
        Me.Panel33.Controls.Add(Me.Label42)
        Me.Panel33.Controls.Add(Me.TblTPControls)
        Me.Panel33.Controls.Add(Me.txtTPTimeout)
        Me.Panel33.Controls.Add(Me.Label47)
        Me.Panel33.Controls.Add(Me.txtTPWGID)
        Me.Panel33.Controls.Add(Me.Label48)
        Me.Panel33.Controls.Add(Me.txtTPOffsetA)
        Me.Panel33.Controls.Add(Me.txtTPBSpan)
        Me.Panel33.Controls.Add(Me.Label49)
        Me.Panel33.Controls.Add(Me.Label50)
        Me.Panel33.Controls.Add(Me.txtTPLabel)
        Me.Panel33.Controls.Add(Me.txtTPModel)
        Me.Panel33.Controls.Add(Me.Label51)
        Me.Panel33.Controls.Add(Me.Label52)
        Me.Panel33.Controls.Add(Me.Label53)
        Me.Panel33.Controls.Add(Me.btnTPUpdate)
        Me.Panel33.Location = New System.Drawing.Point(17, 12)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(1379, 220)
        Me.Panel33.TabIndex = 10
        '
        'chkTPCalcActive
        '
        Me.chkTPCalcActive.AutoSize = True
        Me.chkTPCalcActive.Location = New System.Drawing.Point(481, 175)
        Me.chkTPCalcActive.Name = "chkTPCalcActive"
        Me.chkTPCalcActive.Size = New System.Drawing.Size(156, 24)
        Me.chkTPCalcActive.TabIndex = 31
        Me.chkTPCalcActive.Text = "Turn TP Callcs ON"
        Me.chkTPCalcActive.UseVisualStyleBackColor = True
        '
        'txtTPASpan
        '
        Me.txtTPASpan.Location = New System.Drawing.Point(481, 45)
        Me.txtTPASpan.Name = "txtTPASpan"
        Me.txtTPASpan.Size = New System.Drawing.Size(235, 26)
        Me.txtTPASpan.TabIndex = 30
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(389, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 20)
        Me.Label41.TabIndex = 29
        Me.Label41.Text = "Span A Axis"
        '
        'txtTPOffsetB
        '
        Me.txtTPOffsetB.Location = New System.Drawing.Point(127, 194)
        Me.txtTPOffsetB.Name = "txtTPOffsetB"
        Me.txtTPOffsetB.Size = New System.Drawing.Size(235, 26)
        Me.txtTPOffsetB.TabIndex = 28
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(18, 194)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(101, 20)
        Me.Label42.TabIndex = 27
        Me.Label42.Text = "Offset B Axis"
        '
        'TblTPControls
        '
        Me.TblTPControls.ColumnCount = 2
        Me.TblTPControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TblTPControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TblTPControls.Controls.Add(Me.Panel34, 0, 0)
        Me.TblTPControls.Controls.Add(Me.Panel35, 0, 1)
        Me.TblTPControls.Controls.Add(Me.Panel36, 1, 0)
        Me.TblTPControls.Controls.Add(Me.Panel37, 1, 1)
        Me.TblTPControls.Location = New System.Drawing.Point(722, 3)
        Me.TblTPControls.Name = "TblTPControls"
        Me.TblTPControls.RowCount = 2
        Me.TblTPControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TblTPControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TblTPControls.Size = New System.Drawing.Size(595, 203)
        Me.TblTPControls.TabIndex = 26
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.rdoTPUnitInches)
        Me.Panel34.Controls.Add(Me.rdoTPUnitsMM)
        Me.Panel34.Controls.Add(Me.Label43)
        Me.Panel34.Location = New System.Drawing.Point(3, 3)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(291, 87)
        Me.Panel34.TabIndex = 0
        '
        'rdoTPUnitInches
        '
        Me.rdoTPUnitInches.AutoSize = True
        Me.rdoTPUnitInches.Location = New System.Drawing.Point(27, 59)
        Me.rdoTPUnitInches.Name = "rdoTPUnitInches"
        Me.rdoTPUnitInches.Size = New System.Drawing.Size(85, 24)
        Me.rdoTPUnitInches.TabIndex = 22
        Me.rdoTPUnitInches.Text = "(Inches)"
        Me.rdoTPUnitInches.UseVisualStyleBackColor = True
        '
        'rdoTPUnitsMM
        '
        Me.rdoTPUnitsMM.AutoSize = True
        Me.rdoTPUnitsMM.Location = New System.Drawing.Point(27, 30)
        Me.rdoTPUnitsMM.Name = "rdoTPUnitsMM"
        Me.rdoTPUnitsMM.Size = New System.Drawing.Size(63, 24)
        Me.rdoTPUnitsMM.TabIndex = 21
        Me.rdoTPUnitsMM.Text = "(MM)"
        Me.rdoTPUnitsMM.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(3, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(136, 20)
        Me.Label43.TabIndex = 20
        Me.Label43.Text = "Units (mm/inches)"
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.rdoTPAudioOFF)
        Me.Panel35.Controls.Add(Me.rdoTPAudioON)
        Me.Panel35.Controls.Add(Me.Label44)
        Me.Panel35.Location = New System.Drawing.Point(3, 104)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(291, 92)
        Me.Panel35.TabIndex = 1
        '
        'rdoTPAudioOFF
        '
        Me.rdoTPAudioOFF.AutoSize = True
        Me.rdoTPAudioOFF.Location = New System.Drawing.Point(27, 59)
        Me.rdoTPAudioOFF.Name = "rdoTPAudioOFF"
        Me.rdoTPAudioOFF.Size = New System.Drawing.Size(69, 24)
        Me.rdoTPAudioOFF.TabIndex = 24
        Me.rdoTPAudioOFF.Text = "(OFF)"
        Me.rdoTPAudioOFF.UseVisualStyleBackColor = True
        '
        'rdoTPAudioON
        '
        Me.rdoTPAudioON.AutoSize = True
        Me.rdoTPAudioON.Location = New System.Drawing.Point(27, 37)
        Me.rdoTPAudioON.Name = "rdoTPAudioON"
        Me.rdoTPAudioON.Size = New System.Drawing.Size(60, 24)
        Me.rdoTPAudioON.TabIndex = 23
        Me.rdoTPAudioON.Text = "(ON)"
        Me.rdoTPAudioON.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(3, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(111, 20)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "Audio (On/Off)"
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.rdoTPNegativeSign_B)
        Me.Panel36.Controls.Add(Me.rdoTPPositiveSign_B)
        Me.Panel36.Controls.Add(Me.Label45)
        Me.Panel36.Location = New System.Drawing.Point(300, 3)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(289, 87)
        Me.Panel36.TabIndex = 2
        '
        'rdoTPNegativeSign_B
        '
        Me.rdoTPNegativeSign_B.AutoSize = True
        Me.rdoTPNegativeSign_B.Location = New System.Drawing.Point(18, 56)
        Me.rdoTPNegativeSign_B.Name = "rdoTPNegativeSign_B"
        Me.rdoTPNegativeSign_B.Size = New System.Drawing.Size(78, 24)
        Me.rdoTPNegativeSign_B.TabIndex = 25
        Me.rdoTPNegativeSign_B.Text = "(-) Sign"
        Me.rdoTPNegativeSign_B.UseVisualStyleBackColor = True
        '
        'rdoTPPositiveSign_B
        '
        Me.rdoTPPositiveSign_B.AutoSize = True
        Me.rdoTPPositiveSign_B.Location = New System.Drawing.Point(18, 30)
        Me.rdoTPPositiveSign_B.Name = "rdoTPPositiveSign_B"
        Me.rdoTPPositiveSign_B.Size = New System.Drawing.Size(82, 24)
        Me.rdoTPPositiveSign_B.TabIndex = 24
        Me.rdoTPPositiveSign_B.Text = "(+) Sign"
        Me.rdoTPPositiveSign_B.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(174, 20)
        Me.Label45.TabIndex = 23
        Me.Label45.Text = "Invert Sign B Span (+/-)"
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.rdoTPNegativeSign_A)
        Me.Panel37.Controls.Add(Me.rdoTPPositiveSign_A)
        Me.Panel37.Controls.Add(Me.Label46)
        Me.Panel37.Location = New System.Drawing.Point(300, 104)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(289, 92)
        Me.Panel37.TabIndex = 3
        '
        'rdoTPNegativeSign_A
        '
        Me.rdoTPNegativeSign_A.AutoSize = True
        Me.rdoTPNegativeSign_A.Location = New System.Drawing.Point(18, 63)
        Me.rdoTPNegativeSign_A.Name = "rdoTPNegativeSign_A"
        Me.rdoTPNegativeSign_A.Size = New System.Drawing.Size(78, 24)
        Me.rdoTPNegativeSign_A.TabIndex = 23
        Me.rdoTPNegativeSign_A.Text = "(-) Sign"
        Me.rdoTPNegativeSign_A.UseVisualStyleBackColor = True
        '
        'rdoTPPositiveSign_A
        '
        Me.rdoTPPositiveSign_A.AutoSize = True
        Me.rdoTPPositiveSign_A.Location = New System.Drawing.Point(18, 33)
        Me.rdoTPPositiveSign_A.Name = "rdoTPPositiveSign_A"
        Me.rdoTPPositiveSign_A.Size = New System.Drawing.Size(82, 24)
        Me.rdoTPPositiveSign_A.TabIndex = 22
        Me.rdoTPPositiveSign_A.Text = "(+) Sign"
        Me.rdoTPPositiveSign_A.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(174, 20)
        Me.Label46.TabIndex = 21
        Me.Label46.Text = "Invert Sign A Span (+/-)"
        '
        'txtTPTimeout
        '
        Me.txtTPTimeout.Location = New System.Drawing.Point(481, 130)
        Me.txtTPTimeout.Name = "txtTPTimeout"
        Me.txtTPTimeout.Size = New System.Drawing.Size(235, 26)
        Me.txtTPTimeout.TabIndex = 25
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(389, 133)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(73, 20)
        Me.Label47.TabIndex = 24
        Me.Label47.Text = "Time Out"
        '
        'txtTPWGID
        '
        Me.txtTPWGID.Enabled = False
        Me.txtTPWGID.Location = New System.Drawing.Point(125, 127)
        Me.txtTPWGID.Name = "txtTPWGID"
        Me.txtTPWGID.Size = New System.Drawing.Size(235, 26)
        Me.txtTPWGID.TabIndex = 23
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(18, 127)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(79, 20)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "Gauge ID"
        '
        'txtTPOffsetA
        '
        Me.txtTPOffsetA.Location = New System.Drawing.Point(125, 159)
        Me.txtTPOffsetA.Name = "txtTPOffsetA"
        Me.txtTPOffsetA.Size = New System.Drawing.Size(235, 26)
        Me.txtTPOffsetA.TabIndex = 21
        '
        'txtTPBSpan
        '
        Me.txtTPBSpan.Location = New System.Drawing.Point(481, 84)
        Me.txtTPBSpan.Name = "txtTPBSpan"
        Me.txtTPBSpan.Size = New System.Drawing.Size(235, 26)
        Me.txtTPBSpan.TabIndex = 20
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(389, 91)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(95, 20)
        Me.Label49.TabIndex = 18
        Me.Label49.Text = "Span B Axis"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(18, 162)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(101, 20)
        Me.Label50.TabIndex = 19
        Me.Label50.Text = "Offset A Axis"
        '
        'txtTPLabel
        '
        Me.txtTPLabel.Location = New System.Drawing.Point(125, 91)
        Me.txtTPLabel.Name = "txtTPLabel"
        Me.txtTPLabel.Size = New System.Drawing.Size(235, 26)
        Me.txtTPLabel.TabIndex = 17
        '
        'txtTPModel
        '
        Me.txtTPModel.Enabled = False
        Me.txtTPModel.Location = New System.Drawing.Point(125, 51)
        Me.txtTPModel.Name = "txtTPModel"
        Me.txtTPModel.Size = New System.Drawing.Size(235, 26)
        Me.txtTPModel.TabIndex = 16
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(14, 95)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(101, 20)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "Gauge Label"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(14, 54)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(105, 20)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "Gauge Model"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(13, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(228, 29)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "Probe Configuration"
        '
        'btnTPUpdate
        '
        Me.btnTPUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnTPUpdate.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnTPUpdate.Location = New System.Drawing.Point(1326, 74)
        Me.btnTPUpdate.Name = "btnTPUpdate"
        Me.btnTPUpdate.Size = New System.Drawing.Size(51, 47)
        Me.btnTPUpdate.TabIndex = 4
        Me.btnTPUpdate.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.lblBatterStatusTPW)
        Me.Panel14.Controls.Add(Me.Label19)
        Me.Panel14.Controls.Add(Me.PicTPBatteryLevel)
        Me.Panel14.Location = New System.Drawing.Point(1104, 391)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(293, 225)
        Me.Panel14.TabIndex = 6
        '
        'lblBatterStatusTPW
        '
        Me.lblBatterStatusTPW.AutoSize = True
        Me.lblBatterStatusTPW.Location = New System.Drawing.Point(121, 163)
        Me.lblBatterStatusTPW.Name = "lblBatterStatusTPW"
        Me.lblBatterStatusTPW.Size = New System.Drawing.Size(29, 20)
        Me.lblBatterStatusTPW.TabIndex = 22
        Me.lblBatterStatusTPW.Text = "----"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(35, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(229, 29)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Gauge Battery Level"
        '
        'PicTPBatteryLevel
        '
        Me.PicTPBatteryLevel.Image = My.Resources.Resources.XU_Battery_Charging
        Me.PicTPBatteryLevel.Location = New System.Drawing.Point(62, 46)
        Me.PicTPBatteryLevel.Name = "PicTPBatteryLevel"
        Me.PicTPBatteryLevel.Size = New System.Drawing.Size(146, 104)
        Me.PicTPBatteryLevel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicTPBatteryLevel.TabIndex = 0
        Me.PicTPBatteryLevel.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label63)
        Me.Panel10.Controls.Add(Me.Panel20)
        Me.Panel10.Controls.Add(Me.Label27)
        Me.Panel10.Controls.Add(Me.GprTP_A_B_Axis_CAL)
        Me.Panel10.Controls.Add(Me.GrpTPBAxisCAL)
        Me.Panel10.Controls.Add(Me.GrpTPAAxisCAL)
        Me.Panel10.Controls.Add(Me.btnTPSample)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Location = New System.Drawing.Point(17, 238)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1379, 147)
        Me.Panel10.TabIndex = 4
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(264, 41)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(54, 20)
        Me.Label63.TabIndex = 48
        Me.Label63.Text = "B-Axis"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.DataGridView3)
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Location = New System.Drawing.Point(946, 26)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(209, 114)
        Me.Panel20.TabIndex = 9
        Me.Panel20.Visible = False
        '
        'DataGridView3
        '
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.DataGridView3.Location = New System.Drawing.Point(3, 46)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(1078, 196)
        Me.DataGridView3.TabIndex = 1
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "DateTime"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Reading 1"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Reading 2"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.PicSliderOffTPW)
        Me.Panel21.Controls.Add(Me.lblAutoReadOnOffTPW)
        Me.Panel21.Controls.Add(Me.lblAutoReadTPW)
        Me.Panel21.Controls.Add(Me.Label24)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(207, 40)
        Me.Panel21.TabIndex = 0
        '
        'PicSliderOffTPW
        '
        Me.PicSliderOffTPW.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PicSliderOffTPW.Location = New System.Drawing.Point(1031, 3)
        Me.PicSliderOffTPW.Name = "PicSliderOffTPW"
        Me.PicSliderOffTPW.Size = New System.Drawing.Size(57, 33)
        Me.PicSliderOffTPW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSliderOffTPW.TabIndex = 26
        Me.PicSliderOffTPW.TabStop = False
        '
        'lblAutoReadOnOffTPW
        '
        Me.lblAutoReadOnOffTPW.AutoSize = True
        Me.lblAutoReadOnOffTPW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAutoReadOnOffTPW.Location = New System.Drawing.Point(984, 10)
        Me.lblAutoReadOnOffTPW.Name = "lblAutoReadOnOffTPW"
        Me.lblAutoReadOnOffTPW.Size = New System.Drawing.Size(41, 20)
        Me.lblAutoReadOnOffTPW.TabIndex = 25
        Me.lblAutoReadOnOffTPW.Text = "(Off)"
        '
        'lblAutoReadTPW
        '
        Me.lblAutoReadTPW.AutoSize = True
        Me.lblAutoReadTPW.Location = New System.Drawing.Point(901, 10)
        Me.lblAutoReadTPW.Name = "lblAutoReadTPW"
        Me.lblAutoReadTPW.Size = New System.Drawing.Size(86, 20)
        Me.lblAutoReadTPW.TabIndex = 24
        Me.lblAutoReadTPW.Text = "Auto Read"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(4, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(195, 25)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "Live Readings Grid"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 41)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 20)
        Me.Label27.TabIndex = 47
        Me.Label27.Text = "A- Axis"
        '
        'GprTP_A_B_Axis_CAL
        '
        Me.GprTP_A_B_Axis_CAL.Controls.Add(Me.rdoTPNormal)
        Me.GprTP_A_B_Axis_CAL.Controls.Add(Me.rdoTPZeroPosition)
        Me.GprTP_A_B_Axis_CAL.Location = New System.Drawing.Point(521, 58)
        Me.GprTP_A_B_Axis_CAL.Name = "GprTP_A_B_Axis_CAL"
        Me.GprTP_A_B_Axis_CAL.Size = New System.Drawing.Size(216, 83)
        Me.GprTP_A_B_Axis_CAL.TabIndex = 29
        Me.GprTP_A_B_Axis_CAL.TabStop = False
        '
        'rdoTPNormal
        '
        Me.rdoTPNormal.AutoSize = True
        Me.rdoTPNormal.Location = New System.Drawing.Point(16, 38)
        Me.rdoTPNormal.Name = "rdoTPNormal"
        Me.rdoTPNormal.Size = New System.Drawing.Size(77, 24)
        Me.rdoTPNormal.TabIndex = 25
        Me.rdoTPNormal.TabStop = True
        Me.rdoTPNormal.Text = "Normal"
        Me.rdoTPNormal.UseVisualStyleBackColor = True
        Me.rdoTPNormal.Visible = False
        '
        'rdoTPZeroPosition
        '
        Me.rdoTPZeroPosition.AutoSize = True
        Me.rdoTPZeroPosition.Location = New System.Drawing.Point(16, 13)
        Me.rdoTPZeroPosition.Name = "rdoTPZeroPosition"
        Me.rdoTPZeroPosition.Size = New System.Drawing.Size(113, 24)
        Me.rdoTPZeroPosition.TabIndex = 26
        Me.rdoTPZeroPosition.TabStop = True
        Me.rdoTPZeroPosition.Text = "Zero Gauge"
        Me.rdoTPZeroPosition.UseVisualStyleBackColor = True
        '
        'GrpTPBAxisCAL
        '
        Me.GrpTPBAxisCAL.Controls.Add(Me.rdoTPBCALLO)
        Me.GrpTPBAxisCAL.Controls.Add(Me.rdoTPBCALHI)
        Me.GrpTPBAxisCAL.Location = New System.Drawing.Point(262, 58)
        Me.GrpTPBAxisCAL.Name = "GrpTPBAxisCAL"
        Me.GrpTPBAxisCAL.Size = New System.Drawing.Size(200, 83)
        Me.GrpTPBAxisCAL.TabIndex = 28
        Me.GrpTPBAxisCAL.TabStop = False
        '
        'rdoTPBCALLO
        '
        Me.rdoTPBCALLO.AutoSize = True
        Me.rdoTPBCALLO.Location = New System.Drawing.Point(6, 13)
        Me.rdoTPBCALLO.Name = "rdoTPBCALLO"
        Me.rdoTPBCALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoTPBCALLO.TabIndex = 20
        Me.rdoTPBCALLO.TabStop = True
        Me.rdoTPBCALLO.Text = "CAL LOW"
        Me.rdoTPBCALLO.UseVisualStyleBackColor = True
        '
        'rdoTPBCALHI
        '
        Me.rdoTPBCALHI.AutoSize = True
        Me.rdoTPBCALHI.Location = New System.Drawing.Point(6, 35)
        Me.rdoTPBCALHI.Name = "rdoTPBCALHI"
        Me.rdoTPBCALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoTPBCALHI.TabIndex = 21
        Me.rdoTPBCALHI.TabStop = True
        Me.rdoTPBCALHI.Text = "CAL HIGH"
        Me.rdoTPBCALHI.UseVisualStyleBackColor = True
        '
        'GrpTPAAxisCAL
        '
        Me.GrpTPAAxisCAL.Controls.Add(Me.rdoTPACALLO)
        Me.GrpTPAAxisCAL.Controls.Add(Me.rdoTPACALHI)
        Me.GrpTPAAxisCAL.Location = New System.Drawing.Point(18, 54)
        Me.GrpTPAAxisCAL.Name = "GrpTPAAxisCAL"
        Me.GrpTPAAxisCAL.Size = New System.Drawing.Size(179, 86)
        Me.GrpTPAAxisCAL.TabIndex = 27
        Me.GrpTPAAxisCAL.TabStop = False
        '
        'rdoTPACALLO
        '
        Me.rdoTPACALLO.AutoSize = True
        Me.rdoTPACALLO.Location = New System.Drawing.Point(6, 14)
        Me.rdoTPACALLO.Name = "rdoTPACALLO"
        Me.rdoTPACALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoTPACALLO.TabIndex = 0
        Me.rdoTPACALLO.TabStop = True
        Me.rdoTPACALLO.Text = "CAL LOW"
        Me.rdoTPACALLO.UseVisualStyleBackColor = True
        '
        'rdoTPACALHI
        '
        Me.rdoTPACALHI.AutoSize = True
        Me.rdoTPACALHI.Location = New System.Drawing.Point(6, 42)
        Me.rdoTPACALHI.Name = "rdoTPACALHI"
        Me.rdoTPACALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoTPACALHI.TabIndex = 1
        Me.rdoTPACALHI.TabStop = True
        Me.rdoTPACALHI.Text = "CAL HIGH"
        Me.rdoTPACALHI.UseVisualStyleBackColor = True
        '
        'btnTPSample
        '
        Me.btnTPSample.Location = New System.Drawing.Point(1281, 93)
        Me.btnTPSample.Name = "btnTPSample"
        Me.btnTPSample.Size = New System.Drawing.Size(104, 47)
        Me.btnTPSample.TabIndex = 19
        Me.btnTPSample.Text = "Sample"
        Me.btnTPSample.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(269, 29)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Probe Calibration Steps"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.PnlLiveReadingView_SG)
        Me.UltraTabPageControl4.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl4.Controls.Add(Me.Panel16)
        Me.UltraTabPageControl4.Controls.Add(Me.Panel15)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1414, 637)
        '
        'PnlLiveReadingView_SG
        '
        Me.PnlLiveReadingView_SG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLiveReadingView_SG.Controls.Add(Me.PnlLiveReadingArea_SG)
        Me.PnlLiveReadingView_SG.Controls.Add(Me.lblLiveReadingsHeader_SG)
        Me.PnlLiveReadingView_SG.Location = New System.Drawing.Point(8, 397)
        Me.PnlLiveReadingView_SG.Name = "PnlLiveReadingView_SG"
        Me.PnlLiveReadingView_SG.Size = New System.Drawing.Size(1077, 225)
        Me.PnlLiveReadingView_SG.TabIndex = 12
        '
        'PnlLiveReadingArea_SG
        '
        Me.PnlLiveReadingArea_SG.Controls.Add(Me.lblLiveReadings_SG)
        Me.PnlLiveReadingArea_SG.Location = New System.Drawing.Point(332, 63)
        Me.PnlLiveReadingArea_SG.Name = "PnlLiveReadingArea_SG"
        Me.PnlLiveReadingArea_SG.Size = New System.Drawing.Size(466, 140)
        Me.PnlLiveReadingArea_SG.TabIndex = 1
        '
        'lblLiveReadings_SG
        '
        Me.lblLiveReadings_SG.AutoSize = True
        Me.lblLiveReadings_SG.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveReadings_SG.Location = New System.Drawing.Point(187, 39)
        Me.lblLiveReadings_SG.Name = "lblLiveReadings_SG"
        Me.lblLiveReadings_SG.Size = New System.Drawing.Size(40, 55)
        Me.lblLiveReadings_SG.TabIndex = 0
        Me.lblLiveReadings_SG.Text = "-"
        '
        'lblLiveReadingsHeader_SG
        '
        Me.lblLiveReadingsHeader_SG.Controls.Add(Me.Label74)
        Me.lblLiveReadingsHeader_SG.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLiveReadingsHeader_SG.Location = New System.Drawing.Point(0, 0)
        Me.lblLiveReadingsHeader_SG.Name = "lblLiveReadingsHeader_SG"
        Me.lblLiveReadingsHeader_SG.Size = New System.Drawing.Size(1075, 42)
        Me.lblLiveReadingsHeader_SG.TabIndex = 0
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(440, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(166, 29)
        Me.Label74.TabIndex = 16
        Me.Label74.Text = "Live Readings"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkPushReverse)
        Me.Panel1.Controls.Add(Me.txtSpan)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtOffsetSGB)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.txtGageTimeOut)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.txtWGID)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.txtOffset)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.txtGaugeLabel)
        Me.Panel1.Controls.Add(Me.txtGaugeModel)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Location = New System.Drawing.Point(12, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1393, 220)
        Me.Panel1.TabIndex = 10
        '
        'chkPushReverse
        '
        Me.chkPushReverse.AutoSize = True
        Me.chkPushReverse.Location = New System.Drawing.Point(446, 166)
        Me.chkPushReverse.Name = "chkPushReverse"
        Me.chkPushReverse.Size = New System.Drawing.Size(233, 24)
        Me.chkPushReverse.TabIndex = 32
        Me.chkPushReverse.Text = "Enable Push Button Reverse"
        Me.chkPushReverse.UseVisualStyleBackColor = True
        '
        'txtSpan
        '
        Me.txtSpan.Location = New System.Drawing.Point(481, 45)
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Size = New System.Drawing.Size(235, 26)
        Me.txtSpan.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(389, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Span "
        '
        'txtOffsetSGB
        '
        Me.txtOffsetSGB.Location = New System.Drawing.Point(127, 194)
        Me.txtOffsetSGB.Name = "txtOffsetSGB"
        Me.txtOffsetSGB.Size = New System.Drawing.Size(235, 26)
        Me.txtOffsetSGB.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 194)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 20)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Offset-B"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel7, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(733, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(595, 203)
        Me.TableLayoutPanel1.TabIndex = 26
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rdoUnitInches)
        Me.Panel5.Controls.Add(Me.rdoUnitMM)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(291, 87)
        Me.Panel5.TabIndex = 0
        '
        'rdoUnitInches
        '
        Me.rdoUnitInches.AutoSize = True
        Me.rdoUnitInches.Location = New System.Drawing.Point(27, 59)
        Me.rdoUnitInches.Name = "rdoUnitInches"
        Me.rdoUnitInches.Size = New System.Drawing.Size(85, 24)
        Me.rdoUnitInches.TabIndex = 22
        Me.rdoUnitInches.TabStop = True
        Me.rdoUnitInches.Text = "(Inches)"
        Me.rdoUnitInches.UseVisualStyleBackColor = True
        '
        'rdoUnitMM
        '
        Me.rdoUnitMM.AutoSize = True
        Me.rdoUnitMM.Checked = True
        Me.rdoUnitMM.Location = New System.Drawing.Point(27, 30)
        Me.rdoUnitMM.Name = "rdoUnitMM"
        Me.rdoUnitMM.Size = New System.Drawing.Size(63, 24)
        Me.rdoUnitMM.TabIndex = 21
        Me.rdoUnitMM.TabStop = True
        Me.rdoUnitMM.Text = "(MM)"
        Me.rdoUnitMM.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 20)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Units (mm/inches)"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rdoAudioOFF)
        Me.Panel6.Controls.Add(Me.rdoAudioON)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Location = New System.Drawing.Point(3, 104)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(291, 92)
        Me.Panel6.TabIndex = 1
        '
        'rdoAudioOFF
        '
        Me.rdoAudioOFF.AutoSize = True
        Me.rdoAudioOFF.Checked = True
        Me.rdoAudioOFF.Location = New System.Drawing.Point(27, 59)
        Me.rdoAudioOFF.Name = "rdoAudioOFF"
        Me.rdoAudioOFF.Size = New System.Drawing.Size(69, 24)
        Me.rdoAudioOFF.TabIndex = 24
        Me.rdoAudioOFF.TabStop = True
        Me.rdoAudioOFF.Text = "(OFF)"
        Me.rdoAudioOFF.UseVisualStyleBackColor = True
        '
        'rdoAudioON
        '
        Me.rdoAudioON.AutoSize = True
        Me.rdoAudioON.Location = New System.Drawing.Point(27, 37)
        Me.rdoAudioON.Name = "rdoAudioON"
        Me.rdoAudioON.Size = New System.Drawing.Size(60, 24)
        Me.rdoAudioON.TabIndex = 23
        Me.rdoAudioON.Text = "(ON)"
        Me.rdoAudioON.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 20)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Audio (On/Off)"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rdoNegativeSign)
        Me.Panel7.Controls.Add(Me.rdoPositiveSign)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Location = New System.Drawing.Point(300, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(289, 87)
        Me.Panel7.TabIndex = 2
        '
        'rdoNegativeSign
        '
        Me.rdoNegativeSign.AutoSize = True
        Me.rdoNegativeSign.Location = New System.Drawing.Point(18, 56)
        Me.rdoNegativeSign.Name = "rdoNegativeSign"
        Me.rdoNegativeSign.Size = New System.Drawing.Size(78, 24)
        Me.rdoNegativeSign.TabIndex = 25
        Me.rdoNegativeSign.Text = "(-) Sign"
        Me.rdoNegativeSign.UseVisualStyleBackColor = True
        '
        'rdoPositiveSign
        '
        Me.rdoPositiveSign.AutoSize = True
        Me.rdoPositiveSign.Checked = True
        Me.rdoPositiveSign.Location = New System.Drawing.Point(18, 30)
        Me.rdoPositiveSign.Name = "rdoPositiveSign"
        Me.rdoPositiveSign.Size = New System.Drawing.Size(82, 24)
        Me.rdoPositiveSign.TabIndex = 24
        Me.rdoPositiveSign.TabStop = True
        Me.rdoPositiveSign.Text = "(+) Sign"
        Me.rdoPositiveSign.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 20)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Invert Sign (+/-)"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.rdoInvert_B_Axis_Neg)
        Me.Panel8.Controls.Add(Me.rdoInvert_B_Axis_Plus)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Location = New System.Drawing.Point(300, 104)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(289, 92)
        Me.Panel8.TabIndex = 3
        Me.Panel8.Visible = False
        '
        'rdoInvert_B_Axis_Neg
        '
        Me.rdoInvert_B_Axis_Neg.AutoSize = True
        Me.rdoInvert_B_Axis_Neg.Location = New System.Drawing.Point(18, 63)
        Me.rdoInvert_B_Axis_Neg.Name = "rdoInvert_B_Axis_Neg"
        Me.rdoInvert_B_Axis_Neg.Size = New System.Drawing.Size(78, 24)
        Me.rdoInvert_B_Axis_Neg.TabIndex = 23
        Me.rdoInvert_B_Axis_Neg.Text = "(-) Sign"
        Me.rdoInvert_B_Axis_Neg.UseVisualStyleBackColor = True
        '
        'rdoInvert_B_Axis_Plus
        '
        Me.rdoInvert_B_Axis_Plus.AutoSize = True
        Me.rdoInvert_B_Axis_Plus.Checked = True
        Me.rdoInvert_B_Axis_Plus.Location = New System.Drawing.Point(18, 33)
        Me.rdoInvert_B_Axis_Plus.Name = "rdoInvert_B_Axis_Plus"
        Me.rdoInvert_B_Axis_Plus.Size = New System.Drawing.Size(82, 24)
        Me.rdoInvert_B_Axis_Plus.TabIndex = 22
        Me.rdoInvert_B_Axis_Plus.TabStop = True
        Me.rdoInvert_B_Axis_Plus.Text = "(+) Sign"
        Me.rdoInvert_B_Axis_Plus.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(169, 20)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Invert Sign B-Side (+/-)"
        '
        'txtGageTimeOut
        '
        Me.txtGageTimeOut.Location = New System.Drawing.Point(481, 84)
        Me.txtGageTimeOut.Name = "txtGageTimeOut"
        Me.txtGageTimeOut.Size = New System.Drawing.Size(235, 26)
        Me.txtGageTimeOut.TabIndex = 25
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(389, 87)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(73, 20)
        Me.Label54.TabIndex = 24
        Me.Label54.Text = "Time Out"
        '
        'txtWGID
        '
        Me.txtWGID.Enabled = False
        Me.txtWGID.Location = New System.Drawing.Point(125, 127)
        Me.txtWGID.Name = "txtWGID"
        Me.txtWGID.Size = New System.Drawing.Size(235, 26)
        Me.txtWGID.TabIndex = 23
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(18, 127)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(79, 20)
        Me.Label55.TabIndex = 22
        Me.Label55.Text = "Gauge ID"
        '
        'txtOffset
        '
        Me.txtOffset.Location = New System.Drawing.Point(125, 159)
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(235, 26)
        Me.txtOffset.TabIndex = 21
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(18, 162)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(57, 20)
        Me.Label57.TabIndex = 19
        Me.Label57.Text = "Offset "
        '
        'txtGaugeLabel
        '
        Me.txtGaugeLabel.Location = New System.Drawing.Point(125, 91)
        Me.txtGaugeLabel.Name = "txtGaugeLabel"
        Me.txtGaugeLabel.Size = New System.Drawing.Size(235, 26)
        Me.txtGaugeLabel.TabIndex = 17
        '
        'txtGaugeModel
        '
        Me.txtGaugeModel.Enabled = False
        Me.txtGaugeModel.Location = New System.Drawing.Point(125, 51)
        Me.txtGaugeModel.Name = "txtGaugeModel"
        Me.txtGaugeModel.Size = New System.Drawing.Size(235, 26)
        Me.txtGaugeModel.TabIndex = 16
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(14, 95)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(101, 20)
        Me.Label58.TabIndex = 15
        Me.Label58.Text = "Gauge Label"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(14, 54)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(105, 20)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "Gauge Model"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(13, 10)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(228, 29)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "Probe Configuration"
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUpdate.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnUpdate.Location = New System.Drawing.Point(1334, 74)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(43, 47)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.lblBatteryLevel_SealGap)
        Me.Panel16.Controls.Add(Me.Label21)
        Me.Panel16.Controls.Add(Me.PicSGBetteryLevel)
        Me.Panel16.Location = New System.Drawing.Point(1116, 397)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(293, 225)
        Me.Panel16.TabIndex = 5
        '
        'lblBatteryLevel_SealGap
        '
        Me.lblBatteryLevel_SealGap.AutoSize = True
        Me.lblBatteryLevel_SealGap.Location = New System.Drawing.Point(131, 161)
        Me.lblBatteryLevel_SealGap.Name = "lblBatteryLevel_SealGap"
        Me.lblBatteryLevel_SealGap.Size = New System.Drawing.Size(29, 20)
        Me.lblBatteryLevel_SealGap.TabIndex = 23
        Me.lblBatteryLevel_SealGap.Text = "----"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(35, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(229, 29)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Gauge Battery Level"
        '
        'PicSGBetteryLevel
        '
        Me.PicSGBetteryLevel.Image = My.Resources.Resources.XU_Battery_Charging
        Me.PicSGBetteryLevel.Location = New System.Drawing.Point(91, 67)
        Me.PicSGBetteryLevel.Name = "PicSGBetteryLevel"
        Me.PicSGBetteryLevel.Size = New System.Drawing.Size(101, 71)
        Me.PicSGBetteryLevel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSGBetteryLevel.TabIndex = 0
        Me.PicSGBetteryLevel.TabStop = False
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Panel22)
        Me.Panel15.Controls.Add(Me.GrpSGBCalibration)
        Me.Panel15.Controls.Add(Me.GrpSGCalibration)
        Me.Panel15.Controls.Add(Me.rdoZeroPosition)
        Me.Panel15.Controls.Add(Me.RdoSGNormal)
        Me.Panel15.Controls.Add(Me.btnSample)
        Me.Panel15.Controls.Add(Me.Label20)
        Me.Panel15.Location = New System.Drawing.Point(8, 246)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1397, 145)
        Me.Panel15.TabIndex = 3
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.DataGridView4)
        Me.Panel22.Controls.Add(Me.Panel23)
        Me.Panel22.Location = New System.Drawing.Point(973, 12)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(116, 69)
        Me.Panel22.TabIndex = 9
        Me.Panel22.Visible = False
        '
        'DataGridView4
        '
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.DataGridView4.Location = New System.Drawing.Point(9, 46)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Size = New System.Drawing.Size(1070, 185)
        Me.DataGridView4.TabIndex = 1
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "DateTime"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 150
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Reading 1"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Reading 2"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 150
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.PicSliderOffSGW)
        Me.Panel23.Controls.Add(Me.lblAutoReadOnOffSGW)
        Me.Panel23.Controls.Add(Me.lblAutoReadSGW)
        Me.Panel23.Controls.Add(Me.Label25)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(114, 40)
        Me.Panel23.TabIndex = 0
        '
        'PicSliderOffSGW
        '
        Me.PicSliderOffSGW.Image = My.Resources.Resources.XGauge_Slider_Open_40
        Me.PicSliderOffSGW.Location = New System.Drawing.Point(1032, 3)
        Me.PicSliderOffSGW.Name = "PicSliderOffSGW"
        Me.PicSliderOffSGW.Size = New System.Drawing.Size(57, 33)
        Me.PicSliderOffSGW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicSliderOffSGW.TabIndex = 29
        Me.PicSliderOffSGW.TabStop = False
        '
        'lblAutoReadOnOffSGW
        '
        Me.lblAutoReadOnOffSGW.AutoSize = True
        Me.lblAutoReadOnOffSGW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAutoReadOnOffSGW.Location = New System.Drawing.Point(985, 10)
        Me.lblAutoReadOnOffSGW.Name = "lblAutoReadOnOffSGW"
        Me.lblAutoReadOnOffSGW.Size = New System.Drawing.Size(41, 20)
        Me.lblAutoReadOnOffSGW.TabIndex = 28
        Me.lblAutoReadOnOffSGW.Text = "(Off)"
        '
        'lblAutoReadSGW
        '
        Me.lblAutoReadSGW.AutoSize = True
        Me.lblAutoReadSGW.Location = New System.Drawing.Point(902, 10)
        Me.lblAutoReadSGW.Name = "lblAutoReadSGW"
        Me.lblAutoReadSGW.Size = New System.Drawing.Size(86, 20)
        Me.lblAutoReadSGW.TabIndex = 27
        Me.lblAutoReadSGW.Text = "Auto Read"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(195, 25)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Live Readings Grid"
        '
        'GrpSGBCalibration
        '
        Me.GrpSGBCalibration.Controls.Add(Me.rdoAxis_B_CALLO)
        Me.GrpSGBCalibration.Controls.Add(Me.rdoAxis_B_CALHI)
        Me.GrpSGBCalibration.Controls.Add(Me.rdoAxis_B_CALZERO)
        Me.GrpSGBCalibration.Location = New System.Drawing.Point(280, 33)
        Me.GrpSGBCalibration.Name = "GrpSGBCalibration"
        Me.GrpSGBCalibration.Size = New System.Drawing.Size(200, 107)
        Me.GrpSGBCalibration.TabIndex = 26
        Me.GrpSGBCalibration.TabStop = False
        Me.GrpSGBCalibration.Visible = False
        '
        'rdoAxis_B_CALLO
        '
        Me.rdoAxis_B_CALLO.AutoSize = True
        Me.rdoAxis_B_CALLO.Location = New System.Drawing.Point(6, 16)
        Me.rdoAxis_B_CALLO.Name = "rdoAxis_B_CALLO"
        Me.rdoAxis_B_CALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoAxis_B_CALLO.TabIndex = 20
        Me.rdoAxis_B_CALLO.TabStop = True
        Me.rdoAxis_B_CALLO.Text = "CAL LOW"
        Me.rdoAxis_B_CALLO.UseVisualStyleBackColor = True
        '
        'rdoAxis_B_CALHI
        '
        Me.rdoAxis_B_CALHI.AutoSize = True
        Me.rdoAxis_B_CALHI.Location = New System.Drawing.Point(6, 46)
        Me.rdoAxis_B_CALHI.Name = "rdoAxis_B_CALHI"
        Me.rdoAxis_B_CALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoAxis_B_CALHI.TabIndex = 21
        Me.rdoAxis_B_CALHI.TabStop = True
        Me.rdoAxis_B_CALHI.Text = "CAL HIGH"
        Me.rdoAxis_B_CALHI.UseVisualStyleBackColor = True
        '
        'rdoAxis_B_CALZERO
        '
        Me.rdoAxis_B_CALZERO.AutoSize = True
        Me.rdoAxis_B_CALZERO.Location = New System.Drawing.Point(6, 76)
        Me.rdoAxis_B_CALZERO.Name = "rdoAxis_B_CALZERO"
        Me.rdoAxis_B_CALZERO.Size = New System.Drawing.Size(111, 24)
        Me.rdoAxis_B_CALZERO.TabIndex = 22
        Me.rdoAxis_B_CALZERO.TabStop = True
        Me.rdoAxis_B_CALZERO.Text = "CAL Master"
        Me.rdoAxis_B_CALZERO.UseVisualStyleBackColor = True
        '
        'GrpSGCalibration
        '
        Me.GrpSGCalibration.Controls.Add(Me.rdoCALLO)
        Me.GrpSGCalibration.Controls.Add(Me.rdoCALHI)
        Me.GrpSGCalibration.Controls.Add(Me.rdoCALMASTER)
        Me.GrpSGCalibration.Location = New System.Drawing.Point(18, 40)
        Me.GrpSGCalibration.Name = "GrpSGCalibration"
        Me.GrpSGCalibration.Size = New System.Drawing.Size(200, 100)
        Me.GrpSGCalibration.TabIndex = 25
        Me.GrpSGCalibration.TabStop = False
        '
        'rdoCALLO
        '
        Me.rdoCALLO.AutoSize = True
        Me.rdoCALLO.Location = New System.Drawing.Point(6, 16)
        Me.rdoCALLO.Name = "rdoCALLO"
        Me.rdoCALLO.Size = New System.Drawing.Size(98, 24)
        Me.rdoCALLO.TabIndex = 0
        Me.rdoCALLO.TabStop = True
        Me.rdoCALLO.Text = "CAL LOW"
        Me.rdoCALLO.UseVisualStyleBackColor = True
        '
        'rdoCALHI
        '
        Me.rdoCALHI.AutoSize = True
        Me.rdoCALHI.Location = New System.Drawing.Point(6, 46)
        Me.rdoCALHI.Name = "rdoCALHI"
        Me.rdoCALHI.Size = New System.Drawing.Size(104, 24)
        Me.rdoCALHI.TabIndex = 1
        Me.rdoCALHI.TabStop = True
        Me.rdoCALHI.Text = "CAL HIGH"
        Me.rdoCALHI.UseVisualStyleBackColor = True
        '
        'rdoCALMASTER
        '
        Me.rdoCALMASTER.AutoSize = True
        Me.rdoCALMASTER.Location = New System.Drawing.Point(6, 76)
        Me.rdoCALMASTER.Name = "rdoCALMASTER"
        Me.rdoCALMASTER.Size = New System.Drawing.Size(111, 24)
        Me.rdoCALMASTER.TabIndex = 2
        Me.rdoCALMASTER.TabStop = True
        Me.rdoCALMASTER.Text = "CAL Master"
        Me.rdoCALMASTER.UseVisualStyleBackColor = True
        '
        'rdoZeroPosition
        '
        Me.rdoZeroPosition.AutoSize = True
        Me.rdoZeroPosition.Location = New System.Drawing.Point(634, 74)
        Me.rdoZeroPosition.Name = "rdoZeroPosition"
        Me.rdoZeroPosition.Size = New System.Drawing.Size(113, 24)
        Me.rdoZeroPosition.TabIndex = 24
        Me.rdoZeroPosition.TabStop = True
        Me.rdoZeroPosition.Text = "Zero Gauge"
        Me.rdoZeroPosition.UseVisualStyleBackColor = True
        '
        'RdoSGNormal
        '
        Me.RdoSGNormal.AutoSize = True
        Me.RdoSGNormal.Location = New System.Drawing.Point(634, 44)
        Me.RdoSGNormal.Name = "RdoSGNormal"
        Me.RdoSGNormal.Size = New System.Drawing.Size(77, 24)
        Me.RdoSGNormal.TabIndex = 23
        Me.RdoSGNormal.TabStop = True
        Me.RdoSGNormal.Text = "Normal"
        Me.RdoSGNormal.UseVisualStyleBackColor = True
        Me.RdoSGNormal.Visible = False
        '
        'btnSample
        '
        Me.btnSample.Location = New System.Drawing.Point(1281, 93)
        Me.btnSample.Name = "btnSample"
        Me.btnSample.Size = New System.Drawing.Size(104, 47)
        Me.btnSample.TabIndex = 19
        Me.btnSample.Text = "Sample"
        Me.btnSample.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(269, 29)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Probe Calibration Steps"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Panel38)
        Me.UltraTabPageControl5.Controls.Add(Me.PnlGWHIZCharts)
        Me.UltraTabPageControl5.Controls.Add(Me.PnlGWHIZGrid)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1414, 637)
        '
        'Panel38
        '
        Me.Panel38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel38.Controls.Add(Me.cmbParameters)
        Me.Panel38.Controls.Add(Me.cmbVelUnits)
        Me.Panel38.Controls.Add(Me.Label66)
        Me.Panel38.Controls.Add(Me.Label67)
        Me.Panel38.Controls.Add(Me.txtGaugeLabelGWHIZ)
        Me.Panel38.Controls.Add(Me.txtTimeOutGWHIZ)
        Me.Panel38.Controls.Add(Me.Label64)
        Me.Panel38.Controls.Add(Me.txtIDGWHIZ)
        Me.Panel38.Controls.Add(Me.Label65)
        Me.Panel38.Controls.Add(Me.txtGaugeModelGWHIZ)
        Me.Panel38.Controls.Add(Me.Label68)
        Me.Panel38.Controls.Add(Me.Label69)
        Me.Panel38.Controls.Add(Me.Label70)
        Me.Panel38.Controls.Add(Me.btnUpdateGWHIZParameter_2)
        Me.Panel38.Location = New System.Drawing.Point(3, 18)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(1393, 209)
        Me.Panel38.TabIndex = 7
        '
        'cmbParameters
        '
        Me.cmbParameters.FormattingEnabled = True
        Me.cmbParameters.Items.AddRange(New Object() {"Velocity", "Force", "Work"})
        Me.cmbParameters.Location = New System.Drawing.Point(527, 92)
        Me.cmbParameters.Name = "cmbParameters"
        Me.cmbParameters.Size = New System.Drawing.Size(210, 28)
        Me.cmbParameters.TabIndex = 31
        '
        'cmbVelUnits
        '
        Me.cmbVelUnits.FormattingEnabled = True
        Me.cmbVelUnits.Items.AddRange(New Object() {"m/sec(m)", "fps(e)"})
        Me.cmbVelUnits.Location = New System.Drawing.Point(527, 48)
        Me.cmbVelUnits.Name = "cmbVelUnits"
        Me.cmbVelUnits.Size = New System.Drawing.Size(210, 28)
        Me.cmbVelUnits.TabIndex = 30
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(431, 92)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(82, 20)
        Me.Label66.TabIndex = 29
        Me.Label66.Text = "Paramters"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(431, 51)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(64, 20)
        Me.Label67.TabIndex = 28
        Me.Label67.Text = "Velocity"
        '
        'txtGaugeLabelGWHIZ
        '
        Me.txtGaugeLabelGWHIZ.Location = New System.Drawing.Point(125, 89)
        Me.txtGaugeLabelGWHIZ.Name = "txtGaugeLabelGWHIZ"
        Me.txtGaugeLabelGWHIZ.Size = New System.Drawing.Size(235, 26)
        Me.txtGaugeLabelGWHIZ.TabIndex = 27
        '
        'txtTimeOutGWHIZ
        '
        Me.txtTimeOutGWHIZ.Location = New System.Drawing.Point(125, 165)
        Me.txtTimeOutGWHIZ.Name = "txtTimeOutGWHIZ"
        Me.txtTimeOutGWHIZ.Size = New System.Drawing.Size(235, 26)
        Me.txtTimeOutGWHIZ.TabIndex = 25
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(18, 166)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(73, 20)
        Me.Label64.TabIndex = 24
        Me.Label64.Text = "Time Out"
        '
        'txtIDGWHIZ
        '
        Me.txtIDGWHIZ.Location = New System.Drawing.Point(125, 127)
        Me.txtIDGWHIZ.Name = "txtIDGWHIZ"
        Me.txtIDGWHIZ.Size = New System.Drawing.Size(235, 26)
        Me.txtIDGWHIZ.TabIndex = 23
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(18, 127)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(79, 20)
        Me.Label65.TabIndex = 22
        Me.Label65.Text = "Gauge ID"
        '
        'txtGaugeModelGWHIZ
        '
        Me.txtGaugeModelGWHIZ.Location = New System.Drawing.Point(125, 51)
        Me.txtGaugeModelGWHIZ.Name = "txtGaugeModelGWHIZ"
        Me.txtGaugeModelGWHIZ.Size = New System.Drawing.Size(235, 26)
        Me.txtGaugeModelGWHIZ.TabIndex = 16
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(14, 95)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(101, 20)
        Me.Label68.TabIndex = 15
        Me.Label68.Text = "Gauge Label"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(14, 54)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(105, 20)
        Me.Label69.TabIndex = 14
        Me.Label69.Text = "Gauge Model"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(13, 10)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(253, 29)
        Me.Label70.TabIndex = 5
        Me.Label70.Text = "G-WHIZ  Configuration"
        '
        'btnUpdateGWHIZParameter_2
        '
        Me.btnUpdateGWHIZParameter_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUpdateGWHIZParameter_2.Image = My.Resources.Resources.XU_Upload_Edit_24
        Me.btnUpdateGWHIZParameter_2.Location = New System.Drawing.Point(1334, 74)
        Me.btnUpdateGWHIZParameter_2.Name = "btnUpdateGWHIZParameter_2"
        Me.btnUpdateGWHIZParameter_2.Size = New System.Drawing.Size(43, 47)
        Me.btnUpdateGWHIZParameter_2.TabIndex = 4
        Me.btnUpdateGWHIZParameter_2.UseVisualStyleBackColor = False
        '
        'PnlGWHIZCharts
        '
        Me.PnlGWHIZCharts.Controls.Add(Me.PnlTopChartControls)
        Me.PnlGWHIZCharts.Controls.Add(Me.Chart1)
        Me.PnlGWHIZCharts.Location = New System.Drawing.Point(657, 257)
        Me.PnlGWHIZCharts.Name = "PnlGWHIZCharts"
        Me.PnlGWHIZCharts.Size = New System.Drawing.Size(727, 443)
        Me.PnlGWHIZCharts.TabIndex = 1
        '
        'PnlTopChartControls
        '
        Me.PnlTopChartControls.Location = New System.Drawing.Point(17, 11)
        Me.PnlTopChartControls.Name = "PnlTopChartControls"
        Me.PnlTopChartControls.Size = New System.Drawing.Size(707, 36)
        Me.PnlTopChartControls.TabIndex = 1
        '
        'Chart1
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea3)
        Me.Chart1.Location = New System.Drawing.Point(17, 73)
        Me.Chart1.Name = "Chart1"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Name = "Series1"
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Size = New System.Drawing.Size(707, 304)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'PnlGWHIZGrid
        '
        Me.PnlGWHIZGrid.Controls.Add(Me.Panel39)
        Me.PnlGWHIZGrid.Controls.Add(Me.GridSpread)
        Me.PnlGWHIZGrid.Location = New System.Drawing.Point(3, 257)
        Me.PnlGWHIZGrid.Name = "PnlGWHIZGrid"
        Me.PnlGWHIZGrid.Size = New System.Drawing.Size(648, 443)
        Me.PnlGWHIZGrid.TabIndex = 0
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.PictureBox5)
        Me.Panel39.Controls.Add(Me.PictureBox4)
        Me.Panel39.Controls.Add(Me.PictureBox1)
        Me.Panel39.Controls.Add(Me.PictureBox3)
        Me.Panel39.Location = New System.Drawing.Point(18, 11)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(614, 44)
        Me.Panel39.TabIndex = 2
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(167, 9)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(31, 32)
        Me.PictureBox5.TabIndex = 51
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(107, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(31, 32)
        Me.PictureBox4.TabIndex = 50
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(4, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(31, 32)
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(48, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(31, 32)
        Me.PictureBox3.TabIndex = 49
        Me.PictureBox3.TabStop = False
        '
        'GridSpread
        '
        Me.GridSpread.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSpread.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.Models, Me.Active, Me.Velocity, Me.Slider, Me.LSL, Me.USL, Me.Mass, Me.CofMass, Me.KillPoints, Me.TmCost})
        Me.GridSpread.Location = New System.Drawing.Point(20, 73)
        Me.GridSpread.Name = "GridSpread"
        Me.GridSpread.Size = New System.Drawing.Size(612, 304)
        Me.GridSpread.TabIndex = 0
        '
        'Description
        '
        Me.Description.Frozen = True
        Me.Description.HeaderText = "Description (4 Max)"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 180
        '
        'Models
        '
        Me.Models.Frozen = True
        Me.Models.HeaderText = "Models (8 Max)"
        Me.Models.Name = "Models"
        Me.Models.ReadOnly = True
        Me.Models.Width = 150
        '
        'Active
        '
        Me.Active.Frozen = True
        Me.Active.HeaderText = "Active"
        Me.Active.Name = "Active"
        Me.Active.ReadOnly = True
        '
        'Velocity
        '
        Me.Velocity.Frozen = True
        Me.Velocity.HeaderText = "Velocity"
        Me.Velocity.Name = "Velocity"
        Me.Velocity.ReadOnly = True
        Me.Velocity.Width = 150
        '
        'Slider
        '
        Me.Slider.Frozen = True
        Me.Slider.HeaderText = "Slider"
        Me.Slider.Name = "Slider"
        Me.Slider.ReadOnly = True
        '
        'LSL
        '
        Me.LSL.Frozen = True
        Me.LSL.HeaderText = "LSL"
        Me.LSL.Name = "LSL"
        Me.LSL.ReadOnly = True
        '
        'USL
        '
        Me.USL.Frozen = True
        Me.USL.HeaderText = "USL"
        Me.USL.Name = "USL"
        Me.USL.ReadOnly = True
        '
        'Mass
        '
        Me.Mass.Frozen = True
        Me.Mass.HeaderText = "Mass(KG)"
        Me.Mass.Name = "Mass"
        Me.Mass.ReadOnly = True
        '
        'CofMass
        '
        Me.CofMass.Frozen = True
        Me.CofMass.HeaderText = "CofMass (%)"
        Me.CofMass.Name = "CofMass"
        Me.CofMass.ReadOnly = True
        Me.CofMass.Width = 150
        '
        'KillPoints
        '
        Me.KillPoints.Frozen = True
        Me.KillPoints.HeaderText = "Kill Points"
        Me.KillPoints.Name = "KillPoints"
        Me.KillPoints.ReadOnly = True
        Me.KillPoints.Width = 140
        '
        'TmCost
        '
        Me.TmCost.Frozen = True
        Me.TmCost.HeaderText = "Tm Const (M/S)"
        Me.TmCost.Name = "TmCost"
        Me.TmCost.ReadOnly = True
        Me.TmCost.Width = 150
        '
        'PnlFrmTop
        '
        Me.PnlFrmTop.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PnlFrmTop.Controls.Add(Me.btnInfo)
        Me.PnlFrmTop.Controls.Add(Me.btnMinimize)
        Me.PnlFrmTop.Controls.Add(Me.PictureBox2)
        Me.PnlFrmTop.Controls.Add(Me.btnClose)
        Me.PnlFrmTop.Controls.Add(Me.Label1)
        Me.PnlFrmTop.Controls.Add(Me.lblXGaugeTitle)
        Me.PnlFrmTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlFrmTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlFrmTop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PnlFrmTop.Name = "PnlFrmTop"
        Me.PnlFrmTop.Size = New System.Drawing.Size(1502, 48)
        Me.PnlFrmTop.TabIndex = 1
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfo.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnInfo.Image = CType(resources.GetObject("btnInfo.Image"), System.Drawing.Image)
        Me.btnInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnInfo.Location = New System.Drawing.Point(1417, 5)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(24, 23)
        Me.btnInfo.TabIndex = 24
        Me.btnInfo.UseVisualStyleBackColor = True
        Me.btnInfo.Visible = False
        '
        'btnMinimize
        '
        Me.btnMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnMinimize.Image = My.Resources.Resources.WU_Minimize
        Me.btnMinimize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMinimize.Location = New System.Drawing.Point(1447, 5)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(24, 23)
        Me.btnMinimize.TabIndex = 5
        Me.btnMinimize.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Wireless_Gauge_50
        Me.PictureBox2.Location = New System.Drawing.Point(5, 7)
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
        Me.btnClose.Location = New System.Drawing.Point(1477, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(22, 27)
        Me.btnClose.TabIndex = 21
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(279, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 29)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Wireless Gauges"
        '
        'lblXGaugeTitle
        '
        Me.lblXGaugeTitle.AutoSize = True
        Me.lblXGaugeTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXGaugeTitle.Location = New System.Drawing.Point(62, 12)
        Me.lblXGaugeTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblXGaugeTitle.Name = "lblXGaugeTitle"
        Me.lblXGaugeTitle.Size = New System.Drawing.Size(224, 31)
        Me.lblXGaugeTitle.TabIndex = 0
        Me.lblXGaugeTitle.Text = "Gauge Settings - "
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.lblWGaugeInformation)
        Me.PnlTop.Controls.Add(Me.ToolStrip1)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Location = New System.Drawing.Point(0, 48)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1502, 39)
        Me.PnlTop.TabIndex = 2
        '
        'lblWGaugeInformation
        '
        Me.lblWGaugeInformation.AutoSize = True
        Me.lblWGaugeInformation.ForeColor = System.Drawing.Color.Black
        Me.lblWGaugeInformation.Location = New System.Drawing.Point(31, 5)
        Me.lblWGaugeInformation.Name = "lblWGaugeInformation"
        Me.lblWGaugeInformation.Size = New System.Drawing.Size(24, 20)
        Me.lblWGaugeInformation.TabIndex = 2
        Me.lblWGaugeInformation.Text = "---"
        Me.lblWGaugeInformation.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1502, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PnlBottomData1
        '
        Me.PnlBottomData1.Controls.Add(Me.lblGaugeEditScreenPageStatusText)
        Me.PnlBottomData1.Controls.Add(Me.PicOK)
        Me.PnlBottomData1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottomData1.Location = New System.Drawing.Point(0, 781)
        Me.PnlBottomData1.Name = "PnlBottomData1"
        Me.PnlBottomData1.Size = New System.Drawing.Size(1502, 46)
        Me.PnlBottomData1.TabIndex = 0
        '
        'lblGaugeEditScreenPageStatusText
        '
        Me.lblGaugeEditScreenPageStatusText.AutoSize = True
        Me.lblGaugeEditScreenPageStatusText.Location = New System.Drawing.Point(53, 17)
        Me.lblGaugeEditScreenPageStatusText.Name = "lblGaugeEditScreenPageStatusText"
        Me.lblGaugeEditScreenPageStatusText.Size = New System.Drawing.Size(29, 20)
        Me.lblGaugeEditScreenPageStatusText.TabIndex = 15
        Me.lblGaugeEditScreenPageStatusText.Text = "----"
        Me.lblGaugeEditScreenPageStatusText.Visible = False
        '
        'PicOK
        '
        Me.PicOK.Image = My.Resources.Resources.icons8_ok_40
        Me.PicOK.Location = New System.Drawing.Point(3, 3)
        Me.PicOK.Name = "PicOK"
        Me.PicOK.Size = New System.Drawing.Size(44, 44)
        Me.PicOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicOK.TabIndex = 14
        Me.PicOK.TabStop = False
        Me.PicOK.Visible = False
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Location = New System.Drawing.Point(3, 121)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(1487, 641)
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "200W"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "241W"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "TPW"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "SGW"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "GWHIZ"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1414, 637)
        '
        'tmrSingleReadingW
        '
        Me.tmrSingleReadingW.Enabled = True
        '
        'lblFormHeaderGauge
        '
        Me.lblFormHeaderGauge.AutoSize = True
        Me.lblFormHeaderGauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormHeaderGauge.Location = New System.Drawing.Point(6, 90)
        Me.lblFormHeaderGauge.Name = "lblFormHeaderGauge"
        Me.lblFormHeaderGauge.Size = New System.Drawing.Size(21, 29)
        Me.lblFormHeaderGauge.TabIndex = 3
        Me.lblFormHeaderGauge.Text = "-"
        Me.lblFormHeaderGauge.Visible = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmWGaugeEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1502, 827)
        Me.Controls.Add(Me.lblFormHeaderGauge)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.PnlBottomData1)
        Me.Controls.Add(Me.PnlTop)
        Me.Controls.Add(Me.PnlFrmTop)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmWGaugeEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmWGaugeSetup"
        Me.TopMost = True
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.PnlLiveReadingView.ResumeLayout(False)
        Me.PnlLiveReadingArea.ResumeLayout(False)
        Me.PnlLiveReadingArea.PerformLayout()
        Me.lblLiveReadingsHeader.ResumeLayout(False)
        Me.lblLiveReadingsHeader.PerformLayout()
        Me.Pnl200ProbeConfiguraiton.ResumeLayout(False)
        Me.Pnl200ProbeConfiguraiton.PerformLayout()
        Me.Tbl200ProbeSelections.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.PnlInvertSignProbe.ResumeLayout(False)
        Me.PnlInvertSignProbe.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Pic200BatteryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl200CalibrationSteps.ResumeLayout(False)
        Me.Pnl200CalibrationSteps.PerformLayout()
        Me.GrpProbeCAL.ResumeLayout(False)
        Me.GrpProbeCAL.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlReadingGrid.ResumeLayout(False)
        Me.PnlReadingGrid.PerformLayout()
        CType(Me.PicSliderOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.PnlLiveReadingView_241.ResumeLayout(False)
        Me.PnlLiveReadingArea_241.ResumeLayout(False)
        Me.PnlLiveReadingArea_241.PerformLayout()
        Me.lblLiveReadingsHeader_241.ResumeLayout(False)
        Me.lblLiveReadingsHeader_241.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.Pic241BatteryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.PicSliderOff241W, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpGapCAL.ResumeLayout(False)
        Me.GrpGapCAL.PerformLayout()
        Me.GrpFlushCAL.ResumeLayout(False)
        Me.GrpFlushCAL.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.PnlLiveReadingView_TP.ResumeLayout(False)
        Me.PnlLiveReadingArea_TP.ResumeLayout(False)
        Me.PnlLiveReadingArea_TP.PerformLayout()
        Me.lblLiveReadingsHeader_TP.ResumeLayout(False)
        Me.lblLiveReadingsHeader_TP.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.TblTPControls.ResumeLayout(False)
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PicTPBatteryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        CType(Me.PicSliderOffTPW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GprTP_A_B_Axis_CAL.ResumeLayout(False)
        Me.GprTP_A_B_Axis_CAL.PerformLayout()
        Me.GrpTPBAxisCAL.ResumeLayout(False)
        Me.GrpTPBAxisCAL.PerformLayout()
        Me.GrpTPAAxisCAL.ResumeLayout(False)
        Me.GrpTPAAxisCAL.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.PnlLiveReadingView_SG.ResumeLayout(False)
        Me.PnlLiveReadingArea_SG.ResumeLayout(False)
        Me.PnlLiveReadingArea_SG.PerformLayout()
        Me.lblLiveReadingsHeader_SG.ResumeLayout(False)
        Me.lblLiveReadingsHeader_SG.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PicSGBetteryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.PicSliderOffSGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSGBCalibration.ResumeLayout(False)
        Me.GrpSGBCalibration.PerformLayout()
        Me.GrpSGCalibration.ResumeLayout(False)
        Me.GrpSGCalibration.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.PnlGWHIZCharts.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlGWHIZGrid.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFrmTop.ResumeLayout(False)
        Me.PnlFrmTop.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.PnlTop.PerformLayout()
        Me.PnlBottomData1.ResumeLayout(False)
        Me.PnlBottomData1.PerformLayout()
        CType(Me.PicOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
