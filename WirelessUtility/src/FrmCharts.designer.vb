Partial Class FrmCharts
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCharts))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea8 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblMaxPoint = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnDownloadVChart = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnVelScalePlus = New System.Windows.Forms.Button()
        Me.btnVelScaleMinus = New System.Windows.Forms.Button()
        Me.btnResetVelChart = New System.Windows.Forms.Button()
        Me.btnVel_Dis = New System.Windows.Forms.Button()
        Me.lblVelRate = New System.Windows.Forms.Label()
        Me.lblVelVD = New System.Windows.Forms.Label()
        Me.btnAnalyseVelocityCurve = New System.Windows.Forms.Button()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMaxDistancePoint = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnDownloadDChart = New System.Windows.Forms.Button()
        Me.btnPrintDChart = New System.Windows.Forms.Button()
        Me.btnDisScalePlus = New System.Windows.Forms.Button()
        Me.btnDisScaleMinus = New System.Windows.Forms.Button()
        Me.btnDistanceReset = New System.Windows.Forms.Button()
        Me.btnDis_Vel = New System.Windows.Forms.Button()
        Me.lblDisRate = New System.Windows.Forms.Label()
        Me.lblDisVD = New System.Windows.Forms.Label()
        Me.btnAnalyzeDistanceCurve = New System.Windows.Forms.Button()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblMaxForcePoint = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDownloadFChart = New System.Windows.Forms.Button()
        Me.btnPrintForce = New System.Windows.Forms.Button()
        Me.btnForceScalePlus = New System.Windows.Forms.Button()
        Me.btnForceScaleMinus = New System.Windows.Forms.Button()
        Me.btnForceReset = New System.Windows.Forms.Button()
        Me.btnForce_Dis = New System.Windows.Forms.Button()
        Me.lblForceRate = New System.Windows.Forms.Label()
        Me.lblForceVD = New System.Windows.Forms.Label()
        Me.btnAnalyseForceCurve = New System.Windows.Forms.Button()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnDownloadAccChart = New System.Windows.Forms.Button()
        Me.btnPrintAcc = New System.Windows.Forms.Button()
        Me.btnAccScalePlus = New System.Windows.Forms.Button()
        Me.btnAccScaleMinus = New System.Windows.Forms.Button()
        Me.btnAccReset = New System.Windows.Forms.Button()
        Me.btnAnalyzeAccelerationCurve = New System.Windows.Forms.Button()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.PnlTopForm = New System.Windows.Forms.Panel()
        Me.btnScreenShot = New System.Windows.Forms.PictureBox()
        Me.btnResetChartForm = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnMasterFile2 = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.lblChartPageLabel = New System.Windows.Forms.Label()
        Me.PnlToolbar = New System.Windows.Forms.Panel()
        Me.ToolStripGraphControls = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonResetGraph = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMultiCharts = New System.Windows.Forms.ToolStripButton()
        Me.btnPlotCharts = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnVelocityDistance = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnForceDistance = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.PnlChartForm = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PnlSplitterTop = New System.Windows.Forms.Panel()
        Me.PnlVelocityChart = New System.Windows.Forms.Panel()
        Me.PnlVelocityChartDataDownloadNotification = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GUVelocityChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PnlVelocityControls = New System.Windows.Forms.Panel()
        Me.btnSaveChart1 = New System.Windows.Forms.PictureBox()
        Me.btnSaveVelChart = New System.Windows.Forms.PictureBox()
        Me.chkCompare1 = New System.Windows.Forms.CheckBox()
        Me.btnExpandScreenVel = New System.Windows.Forms.PictureBox()
        Me.btnDownloadVel = New System.Windows.Forms.PictureBox()
        Me.btnResetVel = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlChartControls = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PnlDistanceChart = New System.Windows.Forms.Panel()
        Me.PnlDistanceChartDataDownloadNotification = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.GUDistanceChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PnlDistanceControls = New System.Windows.Forms.Panel()
        Me.btnSaveChart3 = New System.Windows.Forms.PictureBox()
        Me.btnSaveDisChart = New System.Windows.Forms.PictureBox()
        Me.chkCompare3 = New System.Windows.Forms.CheckBox()
        Me.btnExpandScreenDistance = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnDownloadDistance = New System.Windows.Forms.PictureBox()
        Me.btnResetDistance = New System.Windows.Forms.PictureBox()
        Me.PnlForceChart = New System.Windows.Forms.Panel()
        Me.PnlForceChartDataDownloadNotification = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GUForceChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PnlForceControls = New System.Windows.Forms.Panel()
        Me.btnSaveChart2 = New System.Windows.Forms.PictureBox()
        Me.btnSaveForceChart = New System.Windows.Forms.PictureBox()
        Me.chkCompare2 = New System.Windows.Forms.CheckBox()
        Me.btnExpandScreenForce = New System.Windows.Forms.PictureBox()
        Me.btnDownloadForce = New System.Windows.Forms.PictureBox()
        Me.btnResetForce = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PnlComboCharts = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnAddChart = New System.Windows.Forms.Button()
        Me.LnkRequestChangeNO = New System.Windows.Forms.LinkLabel()
        Me.LnkRequestChangeYES = New System.Windows.Forms.LinkLabel()
        Me.lblChartStatusNotice = New System.Windows.Forms.Label()
        Me.CboFormChoiceSetup = New System.Windows.Forms.ComboBox()
        Me.GUDualCharts = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PnlSharedCharts = New System.Windows.Forms.Panel()
        Me.PnlComboDualAxis = New System.Windows.Forms.Panel()
        Me.cmbComboChart = New System.Windows.Forms.ComboBox()
        Me.CocmbYAxis = New System.Windows.Forms.ComboBox()
        Me.cmbXAxis = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnChartCombo = New System.Windows.Forms.PictureBox()
        Me.btnExpand = New System.Windows.Forms.PictureBox()
        Me.btnDualChartData = New System.Windows.Forms.PictureBox()
        Me.btnCloseDualCharts = New System.Windows.Forms.Button()
        Me.lblDualChart = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.TmrVel_Dis_Force_Charts = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument4 = New System.Drawing.Printing.PrintDocument()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ToolTipChartForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.TmrCheckChartAdd = New System.Windows.Forms.Timer(Me.components)
        Me.TmrVelocityDataDownloadNotice = New System.Windows.Forms.Timer(Me.components)
        Me.TmrForceDataDownloadNotice = New System.Windows.Forms.Timer(Me.components)
        Me.TmrCheckRefereshForm = New System.Windows.Forms.Timer(Me.components)
        Me.UserControl15 = New Wireless_Utility.UserControl1()
        Me.UserControl17 = New Wireless_Utility.UserControl1()
        Me.UC_USB_Connection_Message1 = New Wireless_Utility.UC_USB_Connection_Message()
        Me.UserControl16 = New Wireless_Utility.UserControl1()
        Me.UserControl11 = New Wireless_Utility.UserControl1()
        Me.UserControl12 = New Wireless_Utility.UserControl1()
        Me.UserControl13 = New Wireless_Utility.UserControl1()
        Me.UserControl14 = New Wireless_Utility.UserControl1()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.PnlTopForm.SuspendLayout()
        CType(Me.btnScreenShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlToolbar.SuspendLayout()
        Me.ToolStripGraphControls.SuspendLayout()
        Me.PnlChartForm.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PnlSplitterTop.SuspendLayout()
        Me.PnlVelocityChart.SuspendLayout()
        Me.PnlVelocityChartDataDownloadNotification.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GUVelocityChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlVelocityControls.SuspendLayout()
        CType(Me.btnSaveChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveVelChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExpandScreenVel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDownloadVel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnResetVel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlChartControls.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDistanceChart.SuspendLayout()
        Me.PnlDistanceChartDataDownloadNotification.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GUDistanceChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDistanceControls.SuspendLayout()
        CType(Me.btnSaveChart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveDisChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExpandScreenDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDownloadDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnResetDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlForceChart.SuspendLayout()
        Me.PnlForceChartDataDownloadNotification.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GUForceChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlForceControls.SuspendLayout()
        CType(Me.btnSaveChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveForceChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExpandScreenForce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDownloadForce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnResetForce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlComboCharts.SuspendLayout()
        CType(Me.GUDualCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlSharedCharts.SuspendLayout()
        Me.PnlComboDualAxis.SuspendLayout()
        CType(Me.btnChartCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExpand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDualChartData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UserControl11)
        Me.UltraTabPageControl1.Controls.Add(Me.Chart1)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(41, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(0, 59)
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Location = New System.Drawing.Point(0, 43)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(1059, 602)
        Me.Chart1.TabIndex = 2
        Me.Chart1.Text = "Chart1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblMaxPoint)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnDownloadVChart)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnVelScalePlus)
        Me.Panel1.Controls.Add(Me.btnVelScaleMinus)
        Me.Panel1.Controls.Add(Me.btnResetVelChart)
        Me.Panel1.Controls.Add(Me.btnVel_Dis)
        Me.Panel1.Controls.Add(Me.lblVelRate)
        Me.Panel1.Controls.Add(Me.lblVelVD)
        Me.Panel1.Controls.Add(Me.btnAnalyseVelocityCurve)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 43)
        Me.Panel1.TabIndex = 2
        '
        'lblMaxPoint
        '
        Me.lblMaxPoint.AutoSize = True
        Me.lblMaxPoint.Location = New System.Drawing.Point(481, 11)
        Me.lblMaxPoint.Name = "lblMaxPoint"
        Me.lblMaxPoint.Size = New System.Drawing.Size(34, 20)
        Me.lblMaxPoint.TabIndex = 15
        Me.lblMaxPoint.Text = "-----"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(393, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Max Point:"
        '
        'btnDownloadVChart
        '
        Me.btnDownloadVChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDownloadVChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadVChart.ForeColor = System.Drawing.Color.White
        Me.btnDownloadVChart.Image = CType(resources.GetObject("btnDownloadVChart.Image"), System.Drawing.Image)
        Me.btnDownloadVChart.Location = New System.Drawing.Point(-518, 0)
        Me.btnDownloadVChart.Name = "btnDownloadVChart"
        Me.btnDownloadVChart.Size = New System.Drawing.Size(74, 43)
        Me.btnDownloadVChart.TabIndex = 13
        Me.btnDownloadVChart.UseVisualStyleBackColor = True
        Me.btnDownloadVChart.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrint.Enabled = False
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(-444, 0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(74, 43)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnVelScalePlus
        '
        Me.btnVelScalePlus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnVelScalePlus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVelScalePlus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnVelScalePlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnVelScalePlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVelScalePlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnVelScalePlus.Image = CType(resources.GetObject("btnVelScalePlus.Image"), System.Drawing.Image)
        Me.btnVelScalePlus.Location = New System.Drawing.Point(-370, 0)
        Me.btnVelScalePlus.Name = "btnVelScalePlus"
        Me.btnVelScalePlus.Size = New System.Drawing.Size(74, 43)
        Me.btnVelScalePlus.TabIndex = 10
        Me.btnVelScalePlus.UseVisualStyleBackColor = True
        '
        'btnVelScaleMinus
        '
        Me.btnVelScaleMinus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnVelScaleMinus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVelScaleMinus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnVelScaleMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnVelScaleMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVelScaleMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnVelScaleMinus.Image = CType(resources.GetObject("btnVelScaleMinus.Image"), System.Drawing.Image)
        Me.btnVelScaleMinus.Location = New System.Drawing.Point(-296, 0)
        Me.btnVelScaleMinus.Name = "btnVelScaleMinus"
        Me.btnVelScaleMinus.Size = New System.Drawing.Size(74, 43)
        Me.btnVelScaleMinus.TabIndex = 9
        Me.btnVelScaleMinus.UseVisualStyleBackColor = True
        '
        'btnResetVelChart
        '
        Me.btnResetVelChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnResetVelChart.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnResetVelChart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnResetVelChart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnResetVelChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetVelChart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnResetVelChart.Image = CType(resources.GetObject("btnResetVelChart.Image"), System.Drawing.Image)
        Me.btnResetVelChart.Location = New System.Drawing.Point(-222, 0)
        Me.btnResetVelChart.Name = "btnResetVelChart"
        Me.btnResetVelChart.Size = New System.Drawing.Size(74, 43)
        Me.btnResetVelChart.TabIndex = 8
        Me.btnResetVelChart.UseVisualStyleBackColor = True
        '
        'btnVel_Dis
        '
        Me.btnVel_Dis.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnVel_Dis.Enabled = False
        Me.btnVel_Dis.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVel_Dis.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnVel_Dis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnVel_Dis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVel_Dis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnVel_Dis.Image = CType(resources.GetObject("btnVel_Dis.Image"), System.Drawing.Image)
        Me.btnVel_Dis.Location = New System.Drawing.Point(-148, 0)
        Me.btnVel_Dis.Name = "btnVel_Dis"
        Me.btnVel_Dis.Size = New System.Drawing.Size(74, 43)
        Me.btnVel_Dis.TabIndex = 7
        Me.btnVel_Dis.UseVisualStyleBackColor = True
        '
        'lblVelRate
        '
        Me.lblVelRate.AutoSize = True
        Me.lblVelRate.Location = New System.Drawing.Point(278, 11)
        Me.lblVelRate.Name = "lblVelRate"
        Me.lblVelRate.Size = New System.Drawing.Size(34, 20)
        Me.lblVelRate.TabIndex = 6
        Me.lblVelRate.Text = "-----"
        '
        'lblVelVD
        '
        Me.lblVelVD.AutoSize = True
        Me.lblVelVD.Location = New System.Drawing.Point(84, 11)
        Me.lblVelVD.Name = "lblVelVD"
        Me.lblVelVD.Size = New System.Drawing.Size(34, 20)
        Me.lblVelVD.TabIndex = 4
        Me.lblVelVD.Text = "-----"
        '
        'btnAnalyseVelocityCurve
        '
        Me.btnAnalyseVelocityCurve.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAnalyseVelocityCurve.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAnalyseVelocityCurve.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAnalyseVelocityCurve.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAnalyseVelocityCurve.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnalyseVelocityCurve.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnalyseVelocityCurve.Image = CType(resources.GetObject("btnAnalyseVelocityCurve.Image"), System.Drawing.Image)
        Me.btnAnalyseVelocityCurve.Location = New System.Drawing.Point(-74, 0)
        Me.btnAnalyseVelocityCurve.Name = "btnAnalyseVelocityCurve"
        Me.btnAnalyseVelocityCurve.Size = New System.Drawing.Size(74, 43)
        Me.btnAnalyseVelocityCurve.TabIndex = 2
        Me.btnAnalyseVelocityCurve.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Panel5)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(0, 59)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.UserControl12)
        Me.Panel5.Controls.Add(Me.Chart2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 41)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(0, 18)
        Me.Panel5.TabIndex = 6
        '
        'Chart2
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Me.Chart2.Location = New System.Drawing.Point(0, 0)
        Me.Chart2.Name = "Chart2"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Name = "Series1"
        Me.Chart2.Series.Add(Series2)
        Me.Chart2.Size = New System.Drawing.Size(1059, 602)
        Me.Chart2.TabIndex = 4
        Me.Chart2.Text = "Chart2"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lblMaxDistancePoint)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnDownloadDChart)
        Me.Panel2.Controls.Add(Me.btnPrintDChart)
        Me.Panel2.Controls.Add(Me.btnDisScalePlus)
        Me.Panel2.Controls.Add(Me.btnDisScaleMinus)
        Me.Panel2.Controls.Add(Me.btnDistanceReset)
        Me.Panel2.Controls.Add(Me.btnDis_Vel)
        Me.Panel2.Controls.Add(Me.lblDisRate)
        Me.Panel2.Controls.Add(Me.lblDisVD)
        Me.Panel2.Controls.Add(Me.btnAnalyzeDistanceCurve)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(0, 41)
        Me.Panel2.TabIndex = 2
        '
        'lblMaxDistancePoint
        '
        Me.lblMaxDistancePoint.AutoSize = True
        Me.lblMaxDistancePoint.Location = New System.Drawing.Point(484, 10)
        Me.lblMaxDistancePoint.Name = "lblMaxDistancePoint"
        Me.lblMaxDistancePoint.Size = New System.Drawing.Size(34, 20)
        Me.lblMaxDistancePoint.TabIndex = 21
        Me.lblMaxDistancePoint.Text = "-----"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(396, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 20)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Max Point:"
        '
        'btnDownloadDChart
        '
        Me.btnDownloadDChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDownloadDChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadDChart.ForeColor = System.Drawing.Color.White
        Me.btnDownloadDChart.Image = CType(resources.GetObject("btnDownloadDChart.Image"), System.Drawing.Image)
        Me.btnDownloadDChart.Location = New System.Drawing.Point(-518, 0)
        Me.btnDownloadDChart.Name = "btnDownloadDChart"
        Me.btnDownloadDChart.Size = New System.Drawing.Size(74, 41)
        Me.btnDownloadDChart.TabIndex = 19
        Me.btnDownloadDChart.UseVisualStyleBackColor = True
        Me.btnDownloadDChart.Visible = False
        '
        'btnPrintDChart
        '
        Me.btnPrintDChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrintDChart.Enabled = False
        Me.btnPrintDChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintDChart.ForeColor = System.Drawing.Color.White
        Me.btnPrintDChart.Image = CType(resources.GetObject("btnPrintDChart.Image"), System.Drawing.Image)
        Me.btnPrintDChart.Location = New System.Drawing.Point(-444, 0)
        Me.btnPrintDChart.Name = "btnPrintDChart"
        Me.btnPrintDChart.Size = New System.Drawing.Size(74, 41)
        Me.btnPrintDChart.TabIndex = 18
        Me.btnPrintDChart.UseVisualStyleBackColor = True
        '
        'btnDisScalePlus
        '
        Me.btnDisScalePlus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDisScalePlus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDisScalePlus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnDisScalePlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnDisScalePlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisScalePlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisScalePlus.Image = CType(resources.GetObject("btnDisScalePlus.Image"), System.Drawing.Image)
        Me.btnDisScalePlus.Location = New System.Drawing.Point(-370, 0)
        Me.btnDisScalePlus.Name = "btnDisScalePlus"
        Me.btnDisScalePlus.Size = New System.Drawing.Size(74, 41)
        Me.btnDisScalePlus.TabIndex = 17
        Me.btnDisScalePlus.UseVisualStyleBackColor = True
        '
        'btnDisScaleMinus
        '
        Me.btnDisScaleMinus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDisScaleMinus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDisScaleMinus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnDisScaleMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnDisScaleMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisScaleMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisScaleMinus.Image = CType(resources.GetObject("btnDisScaleMinus.Image"), System.Drawing.Image)
        Me.btnDisScaleMinus.Location = New System.Drawing.Point(-296, 0)
        Me.btnDisScaleMinus.Name = "btnDisScaleMinus"
        Me.btnDisScaleMinus.Size = New System.Drawing.Size(74, 41)
        Me.btnDisScaleMinus.TabIndex = 16
        Me.btnDisScaleMinus.UseVisualStyleBackColor = True
        '
        'btnDistanceReset
        '
        Me.btnDistanceReset.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDistanceReset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDistanceReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnDistanceReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnDistanceReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDistanceReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDistanceReset.Image = CType(resources.GetObject("btnDistanceReset.Image"), System.Drawing.Image)
        Me.btnDistanceReset.Location = New System.Drawing.Point(-222, 0)
        Me.btnDistanceReset.Name = "btnDistanceReset"
        Me.btnDistanceReset.Size = New System.Drawing.Size(74, 41)
        Me.btnDistanceReset.TabIndex = 15
        Me.btnDistanceReset.UseVisualStyleBackColor = True
        '
        'btnDis_Vel
        '
        Me.btnDis_Vel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDis_Vel.Enabled = False
        Me.btnDis_Vel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDis_Vel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnDis_Vel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnDis_Vel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDis_Vel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDis_Vel.Image = CType(resources.GetObject("btnDis_Vel.Image"), System.Drawing.Image)
        Me.btnDis_Vel.Location = New System.Drawing.Point(-148, 0)
        Me.btnDis_Vel.Name = "btnDis_Vel"
        Me.btnDis_Vel.Size = New System.Drawing.Size(74, 41)
        Me.btnDis_Vel.TabIndex = 14
        Me.btnDis_Vel.UseVisualStyleBackColor = True
        '
        'lblDisRate
        '
        Me.lblDisRate.AutoSize = True
        Me.lblDisRate.Location = New System.Drawing.Point(278, 10)
        Me.lblDisRate.Name = "lblDisRate"
        Me.lblDisRate.Size = New System.Drawing.Size(34, 20)
        Me.lblDisRate.TabIndex = 13
        Me.lblDisRate.Text = "-----"
        '
        'lblDisVD
        '
        Me.lblDisVD.AutoSize = True
        Me.lblDisVD.Location = New System.Drawing.Point(84, 10)
        Me.lblDisVD.Name = "lblDisVD"
        Me.lblDisVD.Size = New System.Drawing.Size(34, 20)
        Me.lblDisVD.TabIndex = 11
        Me.lblDisVD.Text = "-----"
        '
        'btnAnalyzeDistanceCurve
        '
        Me.btnAnalyzeDistanceCurve.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAnalyzeDistanceCurve.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAnalyzeDistanceCurve.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAnalyzeDistanceCurve.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAnalyzeDistanceCurve.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnalyzeDistanceCurve.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnalyzeDistanceCurve.Image = CType(resources.GetObject("btnAnalyzeDistanceCurve.Image"), System.Drawing.Image)
        Me.btnAnalyzeDistanceCurve.Location = New System.Drawing.Point(-74, 0)
        Me.btnAnalyzeDistanceCurve.Name = "btnAnalyzeDistanceCurve"
        Me.btnAnalyzeDistanceCurve.Size = New System.Drawing.Size(74, 41)
        Me.btnAnalyzeDistanceCurve.TabIndex = 9
        Me.btnAnalyzeDistanceCurve.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Panel6)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(0, 59)
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.UserControl13)
        Me.Panel6.Controls.Add(Me.Chart3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 41)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(0, 18)
        Me.Panel6.TabIndex = 7
        '
        'Chart3
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea3)
        Me.Chart3.Location = New System.Drawing.Point(0, 0)
        Me.Chart3.Name = "Chart3"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Name = "Series1"
        Me.Chart3.Series.Add(Series3)
        Me.Chart3.Size = New System.Drawing.Size(1059, 602)
        Me.Chart3.TabIndex = 4
        Me.Chart3.Text = "Chart3"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.lblMaxForcePoint)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.btnDownloadFChart)
        Me.Panel3.Controls.Add(Me.btnPrintForce)
        Me.Panel3.Controls.Add(Me.btnForceScalePlus)
        Me.Panel3.Controls.Add(Me.btnForceScaleMinus)
        Me.Panel3.Controls.Add(Me.btnForceReset)
        Me.Panel3.Controls.Add(Me.btnForce_Dis)
        Me.Panel3.Controls.Add(Me.lblForceRate)
        Me.Panel3.Controls.Add(Me.lblForceVD)
        Me.Panel3.Controls.Add(Me.btnAnalyseForceCurve)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(0, 41)
        Me.Panel3.TabIndex = 6
        '
        'lblMaxForcePoint
        '
        Me.lblMaxForcePoint.AutoSize = True
        Me.lblMaxForcePoint.Location = New System.Drawing.Point(513, 10)
        Me.lblMaxForcePoint.Name = "lblMaxForcePoint"
        Me.lblMaxForcePoint.Size = New System.Drawing.Size(34, 20)
        Me.lblMaxForcePoint.TabIndex = 21
        Me.lblMaxForcePoint.Text = "-----"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(425, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 20)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Max Point:"
        '
        'btnDownloadFChart
        '
        Me.btnDownloadFChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDownloadFChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadFChart.ForeColor = System.Drawing.Color.White
        Me.btnDownloadFChart.Image = CType(resources.GetObject("btnDownloadFChart.Image"), System.Drawing.Image)
        Me.btnDownloadFChart.Location = New System.Drawing.Point(-518, 0)
        Me.btnDownloadFChart.Name = "btnDownloadFChart"
        Me.btnDownloadFChart.Size = New System.Drawing.Size(74, 41)
        Me.btnDownloadFChart.TabIndex = 19
        Me.btnDownloadFChart.UseVisualStyleBackColor = True
        Me.btnDownloadFChart.Visible = False
        '
        'btnPrintForce
        '
        Me.btnPrintForce.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrintForce.Enabled = False
        Me.btnPrintForce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintForce.ForeColor = System.Drawing.Color.White
        Me.btnPrintForce.Image = CType(resources.GetObject("btnPrintForce.Image"), System.Drawing.Image)
        Me.btnPrintForce.Location = New System.Drawing.Point(-444, 0)
        Me.btnPrintForce.Name = "btnPrintForce"
        Me.btnPrintForce.Size = New System.Drawing.Size(74, 41)
        Me.btnPrintForce.TabIndex = 18
        Me.btnPrintForce.UseVisualStyleBackColor = True
        '
        'btnForceScalePlus
        '
        Me.btnForceScalePlus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnForceScalePlus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnForceScalePlus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnForceScalePlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnForceScalePlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForceScalePlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnForceScalePlus.Image = CType(resources.GetObject("btnForceScalePlus.Image"), System.Drawing.Image)
        Me.btnForceScalePlus.Location = New System.Drawing.Point(-370, 0)
        Me.btnForceScalePlus.Name = "btnForceScalePlus"
        Me.btnForceScalePlus.Size = New System.Drawing.Size(74, 41)
        Me.btnForceScalePlus.TabIndex = 17
        Me.btnForceScalePlus.UseVisualStyleBackColor = True
        '
        'btnForceScaleMinus
        '
        Me.btnForceScaleMinus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnForceScaleMinus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnForceScaleMinus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnForceScaleMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnForceScaleMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForceScaleMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnForceScaleMinus.Image = CType(resources.GetObject("btnForceScaleMinus.Image"), System.Drawing.Image)
        Me.btnForceScaleMinus.Location = New System.Drawing.Point(-296, 0)
        Me.btnForceScaleMinus.Name = "btnForceScaleMinus"
        Me.btnForceScaleMinus.Size = New System.Drawing.Size(74, 41)
        Me.btnForceScaleMinus.TabIndex = 16
        Me.btnForceScaleMinus.UseVisualStyleBackColor = True
        '
        'btnForceReset
        '
        Me.btnForceReset.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnForceReset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnForceReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnForceReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnForceReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForceReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnForceReset.Image = CType(resources.GetObject("btnForceReset.Image"), System.Drawing.Image)
        Me.btnForceReset.Location = New System.Drawing.Point(-222, 0)
        Me.btnForceReset.Name = "btnForceReset"
        Me.btnForceReset.Size = New System.Drawing.Size(74, 41)
        Me.btnForceReset.TabIndex = 15
        Me.btnForceReset.UseVisualStyleBackColor = True
        '
        'btnForce_Dis
        '
        Me.btnForce_Dis.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnForce_Dis.Enabled = False
        Me.btnForce_Dis.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnForce_Dis.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnForce_Dis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnForce_Dis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForce_Dis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnForce_Dis.Image = CType(resources.GetObject("btnForce_Dis.Image"), System.Drawing.Image)
        Me.btnForce_Dis.Location = New System.Drawing.Point(-148, 0)
        Me.btnForce_Dis.Name = "btnForce_Dis"
        Me.btnForce_Dis.Size = New System.Drawing.Size(74, 41)
        Me.btnForce_Dis.TabIndex = 14
        Me.btnForce_Dis.UseVisualStyleBackColor = True
        '
        'lblForceRate
        '
        Me.lblForceRate.AutoSize = True
        Me.lblForceRate.Location = New System.Drawing.Point(278, 10)
        Me.lblForceRate.Name = "lblForceRate"
        Me.lblForceRate.Size = New System.Drawing.Size(34, 20)
        Me.lblForceRate.TabIndex = 13
        Me.lblForceRate.Text = "-----"
        '
        'lblForceVD
        '
        Me.lblForceVD.AutoSize = True
        Me.lblForceVD.Location = New System.Drawing.Point(84, 10)
        Me.lblForceVD.Name = "lblForceVD"
        Me.lblForceVD.Size = New System.Drawing.Size(34, 20)
        Me.lblForceVD.TabIndex = 11
        Me.lblForceVD.Text = "-----"
        '
        'btnAnalyseForceCurve
        '
        Me.btnAnalyseForceCurve.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAnalyseForceCurve.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAnalyseForceCurve.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAnalyseForceCurve.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAnalyseForceCurve.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnalyseForceCurve.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnalyseForceCurve.Image = CType(resources.GetObject("btnAnalyseForceCurve.Image"), System.Drawing.Image)
        Me.btnAnalyseForceCurve.Location = New System.Drawing.Point(-74, 0)
        Me.btnAnalyseForceCurve.Name = "btnAnalyseForceCurve"
        Me.btnAnalyseForceCurve.Size = New System.Drawing.Size(74, 41)
        Me.btnAnalyseForceCurve.TabIndex = 9
        Me.btnAnalyseForceCurve.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UserControl14)
        Me.UltraTabPageControl4.Controls.Add(Me.Chart4)
        Me.UltraTabPageControl4.Controls.Add(Me.Panel4)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(0, 59)
        '
        'Chart4
        '
        ChartArea4.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea4)
        Me.Chart4.Location = New System.Drawing.Point(0, 42)
        Me.Chart4.Name = "Chart4"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Name = "Series1"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Name = "Series2"
        Me.Chart4.Series.Add(Series4)
        Me.Chart4.Series.Add(Series5)
        Me.Chart4.Size = New System.Drawing.Size(1059, 602)
        Me.Chart4.TabIndex = 3
        Me.Chart4.Text = "Chart4"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.btnDownloadAccChart)
        Me.Panel4.Controls.Add(Me.btnPrintAcc)
        Me.Panel4.Controls.Add(Me.btnAccScalePlus)
        Me.Panel4.Controls.Add(Me.btnAccScaleMinus)
        Me.Panel4.Controls.Add(Me.btnAccReset)
        Me.Panel4.Controls.Add(Me.btnAnalyzeAccelerationCurve)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(0, 42)
        Me.Panel4.TabIndex = 1
        '
        'btnDownloadAccChart
        '
        Me.btnDownloadAccChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDownloadAccChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadAccChart.ForeColor = System.Drawing.Color.White
        Me.btnDownloadAccChart.Image = CType(resources.GetObject("btnDownloadAccChart.Image"), System.Drawing.Image)
        Me.btnDownloadAccChart.Location = New System.Drawing.Point(-444, 0)
        Me.btnDownloadAccChart.Name = "btnDownloadAccChart"
        Me.btnDownloadAccChart.Size = New System.Drawing.Size(74, 42)
        Me.btnDownloadAccChart.TabIndex = 15
        Me.btnDownloadAccChart.UseVisualStyleBackColor = True
        Me.btnDownloadAccChart.Visible = False
        '
        'btnPrintAcc
        '
        Me.btnPrintAcc.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrintAcc.Enabled = False
        Me.btnPrintAcc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintAcc.ForeColor = System.Drawing.Color.White
        Me.btnPrintAcc.Image = CType(resources.GetObject("btnPrintAcc.Image"), System.Drawing.Image)
        Me.btnPrintAcc.Location = New System.Drawing.Point(-370, 0)
        Me.btnPrintAcc.Name = "btnPrintAcc"
        Me.btnPrintAcc.Size = New System.Drawing.Size(74, 42)
        Me.btnPrintAcc.TabIndex = 14
        Me.btnPrintAcc.UseVisualStyleBackColor = True
        '
        'btnAccScalePlus
        '
        Me.btnAccScalePlus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAccScalePlus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAccScalePlus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAccScalePlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAccScalePlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccScalePlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAccScalePlus.Image = CType(resources.GetObject("btnAccScalePlus.Image"), System.Drawing.Image)
        Me.btnAccScalePlus.Location = New System.Drawing.Point(-296, 0)
        Me.btnAccScalePlus.Name = "btnAccScalePlus"
        Me.btnAccScalePlus.Size = New System.Drawing.Size(74, 42)
        Me.btnAccScalePlus.TabIndex = 13
        Me.btnAccScalePlus.UseVisualStyleBackColor = True
        '
        'btnAccScaleMinus
        '
        Me.btnAccScaleMinus.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAccScaleMinus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAccScaleMinus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAccScaleMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAccScaleMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccScaleMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAccScaleMinus.Image = CType(resources.GetObject("btnAccScaleMinus.Image"), System.Drawing.Image)
        Me.btnAccScaleMinus.Location = New System.Drawing.Point(-222, 0)
        Me.btnAccScaleMinus.Name = "btnAccScaleMinus"
        Me.btnAccScaleMinus.Size = New System.Drawing.Size(74, 42)
        Me.btnAccScaleMinus.TabIndex = 12
        Me.btnAccScaleMinus.UseVisualStyleBackColor = True
        '
        'btnAccReset
        '
        Me.btnAccReset.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAccReset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAccReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAccReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAccReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAccReset.Image = CType(resources.GetObject("btnAccReset.Image"), System.Drawing.Image)
        Me.btnAccReset.Location = New System.Drawing.Point(-148, 0)
        Me.btnAccReset.Name = "btnAccReset"
        Me.btnAccReset.Size = New System.Drawing.Size(74, 42)
        Me.btnAccReset.TabIndex = 11
        Me.btnAccReset.UseVisualStyleBackColor = True
        '
        'btnAnalyzeAccelerationCurve
        '
        Me.btnAnalyzeAccelerationCurve.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAnalyzeAccelerationCurve.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAnalyzeAccelerationCurve.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnAnalyzeAccelerationCurve.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnAnalyzeAccelerationCurve.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnalyzeAccelerationCurve.ForeColor = System.Drawing.Color.White
        Me.btnAnalyzeAccelerationCurve.Image = CType(resources.GetObject("btnAnalyzeAccelerationCurve.Image"), System.Drawing.Image)
        Me.btnAnalyzeAccelerationCurve.Location = New System.Drawing.Point(-74, 0)
        Me.btnAnalyzeAccelerationCurve.Name = "btnAnalyzeAccelerationCurve"
        Me.btnAnalyzeAccelerationCurve.Size = New System.Drawing.Size(74, 42)
        Me.btnAnalyzeAccelerationCurve.TabIndex = 5
        Me.btnAnalyzeAccelerationCurve.UseVisualStyleBackColor = True
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(1111, 229)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(42, 63)
        Me.UltraTabControl1.TabIndex = 5
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        UltraTab1.ActiveAppearance = Appearance10
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        UltraTab1.Appearance = Appearance9
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Velocity"
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        UltraTab2.Appearance = Appearance8
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Distance"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Force"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Acceleration"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.UltraTabControl1.Visible = False
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(0, 59)
        '
        'PnlTopForm
        '
        Me.PnlTopForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PnlTopForm.Controls.Add(Me.btnScreenShot)
        Me.PnlTopForm.Controls.Add(Me.btnResetChartForm)
        Me.PnlTopForm.Controls.Add(Me.PictureBox3)
        Me.PnlTopForm.Controls.Add(Me.btnMasterFile2)
        Me.PnlTopForm.Controls.Add(Me.btnClose)
        Me.PnlTopForm.Controls.Add(Me.btnInfo)
        Me.PnlTopForm.Controls.Add(Me.lblChartPageLabel)
        Me.PnlTopForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTopForm.Location = New System.Drawing.Point(0, 0)
        Me.PnlTopForm.Name = "PnlTopForm"
        Me.PnlTopForm.Size = New System.Drawing.Size(1382, 51)
        Me.PnlTopForm.TabIndex = 4
        '
        'btnScreenShot
        '
        Me.btnScreenShot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScreenShot.Image = CType(resources.GetObject("btnScreenShot.Image"), System.Drawing.Image)
        Me.btnScreenShot.Location = New System.Drawing.Point(1233, 3)
        Me.btnScreenShot.Name = "btnScreenShot"
        Me.btnScreenShot.Size = New System.Drawing.Size(30, 28)
        Me.btnScreenShot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnScreenShot.TabIndex = 15
        Me.btnScreenShot.TabStop = False
        Me.btnScreenShot.Visible = False
        '
        'btnResetChartForm
        '
        Me.btnResetChartForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetChartForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetChartForm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnResetChartForm.Image = CType(resources.GetObject("btnResetChartForm.Image"), System.Drawing.Image)
        Me.btnResetChartForm.Location = New System.Drawing.Point(1259, 6)
        Me.btnResetChartForm.Name = "btnResetChartForm"
        Me.btnResetChartForm.Size = New System.Drawing.Size(34, 23)
        Me.btnResetChartForm.TabIndex = 9
        Me.btnResetChartForm.UseVisualStyleBackColor = True
        Me.btnResetChartForm.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(186, 44)
        Me.PictureBox3.TabIndex = 11
        Me.PictureBox3.TabStop = False
        '
        'btnMasterFile2
        '
        Me.btnMasterFile2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMasterFile2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasterFile2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMasterFile2.Image = CType(resources.GetObject("btnMasterFile2.Image"), System.Drawing.Image)
        Me.btnMasterFile2.Location = New System.Drawing.Point(1299, 3)
        Me.btnMasterFile2.Name = "btnMasterFile2"
        Me.btnMasterFile2.Size = New System.Drawing.Size(24, 23)
        Me.btnMasterFile2.TabIndex = 9
        Me.btnMasterFile2.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(1348, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(30, 29)
        Me.btnClose.TabIndex = 6
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInfo.Image = CType(resources.GetObject("btnInfo.Image"), System.Drawing.Image)
        Me.btnInfo.Location = New System.Drawing.Point(1323, 3)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(30, 23)
        Me.btnInfo.TabIndex = 8
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'lblChartPageLabel
        '
        Me.lblChartPageLabel.AutoSize = True
        Me.lblChartPageLabel.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChartPageLabel.Location = New System.Drawing.Point(194, 9)
        Me.lblChartPageLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChartPageLabel.Name = "lblChartPageLabel"
        Me.lblChartPageLabel.Size = New System.Drawing.Size(189, 29)
        Me.lblChartPageLabel.TabIndex = 10
        Me.lblChartPageLabel.Text = "Chart Dashboards"
        '
        'PnlToolbar
        '
        Me.PnlToolbar.Controls.Add(Me.ToolStripGraphControls)
        Me.PnlToolbar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlToolbar.Location = New System.Drawing.Point(0, 51)
        Me.PnlToolbar.Name = "PnlToolbar"
        Me.PnlToolbar.Size = New System.Drawing.Size(1382, 705)
        Me.PnlToolbar.TabIndex = 7
        '
        'ToolStripGraphControls
        '
        Me.ToolStripGraphControls.BackColor = System.Drawing.Color.White
        Me.ToolStripGraphControls.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripGraphControls.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripGraphControls.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonResetGraph, Me.ToolStripSeparator1, Me.btnMultiCharts, Me.btnPlotCharts, Me.btnPrintScreen})
        Me.ToolStripGraphControls.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripGraphControls.Name = "ToolStripGraphControls"
        Me.ToolStripGraphControls.Size = New System.Drawing.Size(194, 47)
        Me.ToolStripGraphControls.TabIndex = 0
        '
        'ToolStripButtonResetGraph
        '
        Me.ToolStripButtonResetGraph.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonResetGraph.Image = CType(resources.GetObject("ToolStripButtonResetGraph.Image"), System.Drawing.Image)
        Me.ToolStripButtonResetGraph.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonResetGraph.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonResetGraph.Name = "ToolStripButtonResetGraph"
        Me.ToolStripButtonResetGraph.Size = New System.Drawing.Size(44, 44)
        Me.ToolStripButtonResetGraph.Text = "Reset Graph"
        Me.ToolStripButtonResetGraph.ToolTipText = "Restet Graph"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 47)
        '
        'btnMultiCharts
        '
        Me.btnMultiCharts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMultiCharts.Enabled = False
        Me.btnMultiCharts.Image = CType(resources.GetObject("btnMultiCharts.Image"), System.Drawing.Image)
        Me.btnMultiCharts.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMultiCharts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMultiCharts.Name = "btnMultiCharts"
        Me.btnMultiCharts.Size = New System.Drawing.Size(44, 44)
        Me.btnMultiCharts.Text = "Show Multiple Charts"
        '
        'btnPlotCharts
        '
        Me.btnPlotCharts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPlotCharts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVelocityDistance, Me.btnForceDistance})
        Me.btnPlotCharts.Enabled = False
        Me.btnPlotCharts.Image = CType(resources.GetObject("btnPlotCharts.Image"), System.Drawing.Image)
        Me.btnPlotCharts.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPlotCharts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPlotCharts.Name = "btnPlotCharts"
        Me.btnPlotCharts.Size = New System.Drawing.Size(53, 44)
        Me.btnPlotCharts.Text = "Plot Charts"
        Me.btnPlotCharts.ToolTipText = "Plot Charts Multiple Curves"
        '
        'btnVelocityDistance
        '
        Me.btnVelocityDistance.Name = "btnVelocityDistance"
        Me.btnVelocityDistance.Size = New System.Drawing.Size(189, 22)
        Me.btnVelocityDistance.Text = "Velocity over Distance"
        '
        'btnForceDistance
        '
        Me.btnForceDistance.Name = "btnForceDistance"
        Me.btnForceDistance.Size = New System.Drawing.Size(189, 22)
        Me.btnForceDistance.Text = "Force over Distance"
        '
        'btnPrintScreen
        '
        Me.btnPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrintScreen.Image = CType(resources.GetObject("btnPrintScreen.Image"), System.Drawing.Image)
        Me.btnPrintScreen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrintScreen.Name = "btnPrintScreen"
        Me.btnPrintScreen.Size = New System.Drawing.Size(44, 44)
        Me.btnPrintScreen.Text = "ToolStripButton1"
        '
        'PnlChartForm
        '
        Me.PnlChartForm.Controls.Add(Me.SplitContainer1)
        Me.PnlChartForm.Controls.Add(Me.Splitter1)
        Me.PnlChartForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlChartForm.Location = New System.Drawing.Point(0, 51)
        Me.PnlChartForm.Name = "PnlChartForm"
        Me.PnlChartForm.Size = New System.Drawing.Size(1382, 705)
        Me.PnlChartForm.TabIndex = 8
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PnlSplitterTop)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PnlComboCharts)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GUDualCharts)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PnlSharedCharts)
        Me.SplitContainer1.Panel2.Controls.Add(Me.UltraTabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1379, 705)
        Me.SplitContainer1.SplitterDistance = 487
        Me.SplitContainer1.TabIndex = 1
        '
        'PnlSplitterTop
        '
        Me.PnlSplitterTop.Controls.Add(Me.PnlVelocityChart)
        Me.PnlSplitterTop.Controls.Add(Me.PnlChartControls)
        Me.PnlSplitterTop.Controls.Add(Me.PnlDistanceChart)
        Me.PnlSplitterTop.Controls.Add(Me.PnlForceChart)
        Me.PnlSplitterTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlSplitterTop.Location = New System.Drawing.Point(0, 47)
        Me.PnlSplitterTop.Name = "PnlSplitterTop"
        Me.PnlSplitterTop.Size = New System.Drawing.Size(1377, 438)
        Me.PnlSplitterTop.TabIndex = 4
        '
        'PnlVelocityChart
        '
        Me.PnlVelocityChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlVelocityChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlVelocityChart.Controls.Add(Me.PnlVelocityChartDataDownloadNotification)
        Me.PnlVelocityChart.Controls.Add(Me.GUVelocityChart)
        Me.PnlVelocityChart.Controls.Add(Me.UserControl15)
        Me.PnlVelocityChart.Controls.Add(Me.PnlVelocityControls)
        Me.PnlVelocityChart.Location = New System.Drawing.Point(8, 7)
        Me.PnlVelocityChart.Name = "PnlVelocityChart"
        Me.PnlVelocityChart.Size = New System.Drawing.Size(463, 433)
        Me.PnlVelocityChart.TabIndex = 1
        '
        'PnlVelocityChartDataDownloadNotification
        '
        Me.PnlVelocityChartDataDownloadNotification.BackColor = System.Drawing.Color.White
        Me.PnlVelocityChartDataDownloadNotification.Controls.Add(Me.Label7)
        Me.PnlVelocityChartDataDownloadNotification.Controls.Add(Me.PictureBox1)
        Me.PnlVelocityChartDataDownloadNotification.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlVelocityChartDataDownloadNotification.Location = New System.Drawing.Point(0, 47)
        Me.PnlVelocityChartDataDownloadNotification.Name = "PnlVelocityChartDataDownloadNotification"
        Me.PnlVelocityChartDataDownloadNotification.Size = New System.Drawing.Size(461, 38)
        Me.PnlVelocityChartDataDownloadNotification.TabIndex = 3
        Me.PnlVelocityChartDataDownloadNotification.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(47, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(375, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Data was saved ! - C:\ProgramData\EVDARIA Corporation"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GUVelocityChart
        '
        ChartArea5.Name = "ChartArea1"
        Me.GUVelocityChart.ChartAreas.Add(ChartArea5)
        Me.GUVelocityChart.Location = New System.Drawing.Point(7, 91)
        Me.GUVelocityChart.Name = "GUVelocityChart"
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series6.Name = "Series1"
        Me.GUVelocityChart.Series.Add(Series6)
        Me.GUVelocityChart.Size = New System.Drawing.Size(451, 325)
        Me.GUVelocityChart.TabIndex = 1
        Me.GUVelocityChart.Visible = False
        '
        'PnlVelocityControls
        '
        Me.PnlVelocityControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlVelocityControls.Controls.Add(Me.btnSaveChart1)
        Me.PnlVelocityControls.Controls.Add(Me.btnSaveVelChart)
        Me.PnlVelocityControls.Controls.Add(Me.chkCompare1)
        Me.PnlVelocityControls.Controls.Add(Me.btnExpandScreenVel)
        Me.PnlVelocityControls.Controls.Add(Me.btnDownloadVel)
        Me.PnlVelocityControls.Controls.Add(Me.btnResetVel)
        Me.PnlVelocityControls.Controls.Add(Me.Label1)
        Me.PnlVelocityControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlVelocityControls.Location = New System.Drawing.Point(0, 0)
        Me.PnlVelocityControls.Name = "PnlVelocityControls"
        Me.PnlVelocityControls.Size = New System.Drawing.Size(461, 47)
        Me.PnlVelocityControls.TabIndex = 0
        '
        'btnSaveChart1
        '
        Me.btnSaveChart1.Image = CType(resources.GetObject("btnSaveChart1.Image"), System.Drawing.Image)
        Me.btnSaveChart1.Location = New System.Drawing.Point(206, 7)
        Me.btnSaveChart1.Name = "btnSaveChart1"
        Me.btnSaveChart1.Size = New System.Drawing.Size(30, 28)
        Me.btnSaveChart1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnSaveChart1.TabIndex = 6
        Me.btnSaveChart1.TabStop = False
        Me.btnSaveChart1.Visible = False
        '
        'btnSaveVelChart
        '
        Me.btnSaveVelChart.Image = CType(resources.GetObject("btnSaveVelChart.Image"), System.Drawing.Image)
        Me.btnSaveVelChart.Location = New System.Drawing.Point(242, 6)
        Me.btnSaveVelChart.Name = "btnSaveVelChart"
        Me.btnSaveVelChart.Size = New System.Drawing.Size(30, 28)
        Me.btnSaveVelChart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnSaveVelChart.TabIndex = 5
        Me.btnSaveVelChart.TabStop = False
        Me.btnSaveVelChart.Visible = False
        '
        'chkCompare1
        '
        Me.chkCompare1.AutoSize = True
        Me.chkCompare1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompare1.Location = New System.Drawing.Point(25, 24)
        Me.chkCompare1.Name = "chkCompare1"
        Me.chkCompare1.Size = New System.Drawing.Size(109, 20)
        Me.chkCompare1.TabIndex = 4
        Me.chkCompare1.Text = "Velocity Chart"
        Me.chkCompare1.UseVisualStyleBackColor = True
        Me.chkCompare1.Visible = False
        '
        'btnExpandScreenVel
        '
        Me.btnExpandScreenVel.Image = CType(resources.GetObject("btnExpandScreenVel.Image"), System.Drawing.Image)
        Me.btnExpandScreenVel.Location = New System.Drawing.Point(314, 6)
        Me.btnExpandScreenVel.Name = "btnExpandScreenVel"
        Me.btnExpandScreenVel.Size = New System.Drawing.Size(30, 28)
        Me.btnExpandScreenVel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnExpandScreenVel.TabIndex = 3
        Me.btnExpandScreenVel.TabStop = False
        Me.btnExpandScreenVel.Visible = False
        '
        'btnDownloadVel
        '
        Me.btnDownloadVel.Image = CType(resources.GetObject("btnDownloadVel.Image"), System.Drawing.Image)
        Me.btnDownloadVel.Location = New System.Drawing.Point(278, 6)
        Me.btnDownloadVel.Name = "btnDownloadVel"
        Me.btnDownloadVel.Size = New System.Drawing.Size(30, 28)
        Me.btnDownloadVel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnDownloadVel.TabIndex = 2
        Me.btnDownloadVel.TabStop = False
        '
        'btnResetVel
        '
        Me.btnResetVel.Image = CType(resources.GetObject("btnResetVel.Image"), System.Drawing.Image)
        Me.btnResetVel.Location = New System.Drawing.Point(350, 6)
        Me.btnResetVel.Name = "btnResetVel"
        Me.btnResetVel.Size = New System.Drawing.Size(30, 28)
        Me.btnResetVel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnResetVel.TabIndex = 1
        Me.btnResetVel.TabStop = False
        Me.btnResetVel.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Velocity Chart"
        '
        'PnlChartControls
        '
        Me.PnlChartControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlChartControls.Controls.Add(Me.PictureBox9)
        Me.PnlChartControls.Controls.Add(Me.TableLayoutPanel1)
        Me.PnlChartControls.Controls.Add(Me.Label13)
        Me.PnlChartControls.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlChartControls.Location = New System.Drawing.Point(1345, 0)
        Me.PnlChartControls.Name = "PnlChartControls"
        Me.PnlChartControls.Size = New System.Drawing.Size(32, 438)
        Me.PnlChartControls.TabIndex = 7
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(301, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox9.TabIndex = 2
        Me.PictureBox9.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.3871!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.6129!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 151.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox8, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox7, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox6, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox5, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(30, 57)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.78651!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 29.21348!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(275, 242)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(3, 78)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(54, 44)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 6
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(126, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(77, 47)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 2
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(63, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(57, 47)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(54, 47)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Color"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(63, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 20)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Lines"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(126, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 20)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Chart Plot"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 24)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Area Plot"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Charting Options"
        '
        'PnlDistanceChart
        '
        Me.PnlDistanceChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlDistanceChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDistanceChart.Controls.Add(Me.PnlDistanceChartDataDownloadNotification)
        Me.PnlDistanceChart.Controls.Add(Me.UserControl17)
        Me.PnlDistanceChart.Controls.Add(Me.GUDistanceChart)
        Me.PnlDistanceChart.Controls.Add(Me.PnlDistanceControls)
        Me.PnlDistanceChart.Location = New System.Drawing.Point(925, 8)
        Me.PnlDistanceChart.Name = "PnlDistanceChart"
        Me.PnlDistanceChart.Size = New System.Drawing.Size(414, 432)
        Me.PnlDistanceChart.TabIndex = 3
        '
        'PnlDistanceChartDataDownloadNotification
        '
        Me.PnlDistanceChartDataDownloadNotification.BackColor = System.Drawing.Color.White
        Me.PnlDistanceChartDataDownloadNotification.Controls.Add(Me.Label9)
        Me.PnlDistanceChartDataDownloadNotification.Controls.Add(Me.PictureBox4)
        Me.PnlDistanceChartDataDownloadNotification.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDistanceChartDataDownloadNotification.Location = New System.Drawing.Point(0, 47)
        Me.PnlDistanceChartDataDownloadNotification.Name = "PnlDistanceChartDataDownloadNotification"
        Me.PnlDistanceChartDataDownloadNotification.Size = New System.Drawing.Size(412, 35)
        Me.PnlDistanceChartDataDownloadNotification.TabIndex = 5
        Me.PnlDistanceChartDataDownloadNotification.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(375, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Data was saved ! - C:\ProgramData\EVDARIA Corporation"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(37, 30)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'GUDistanceChart
        '
        ChartArea6.Name = "ChartArea1"
        Me.GUDistanceChart.ChartAreas.Add(ChartArea6)
        Me.GUDistanceChart.Location = New System.Drawing.Point(7, 85)
        Me.GUDistanceChart.Name = "GUDistanceChart"
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series7.Name = "Series1"
        Me.GUDistanceChart.Series.Add(Series7)
        Me.GUDistanceChart.Size = New System.Drawing.Size(404, 330)
        Me.GUDistanceChart.TabIndex = 1
        Me.GUDistanceChart.Text = "Chart5"
        Me.GUDistanceChart.Visible = False
        '
        'PnlDistanceControls
        '
        Me.PnlDistanceControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlDistanceControls.Controls.Add(Me.btnSaveChart3)
        Me.PnlDistanceControls.Controls.Add(Me.btnSaveDisChart)
        Me.PnlDistanceControls.Controls.Add(Me.chkCompare3)
        Me.PnlDistanceControls.Controls.Add(Me.btnExpandScreenDistance)
        Me.PnlDistanceControls.Controls.Add(Me.Label6)
        Me.PnlDistanceControls.Controls.Add(Me.btnDownloadDistance)
        Me.PnlDistanceControls.Controls.Add(Me.btnResetDistance)
        Me.PnlDistanceControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDistanceControls.Location = New System.Drawing.Point(0, 0)
        Me.PnlDistanceControls.Name = "PnlDistanceControls"
        Me.PnlDistanceControls.Size = New System.Drawing.Size(412, 47)
        Me.PnlDistanceControls.TabIndex = 0
        '
        'btnSaveChart3
        '
        Me.btnSaveChart3.Image = CType(resources.GetObject("btnSaveChart3.Image"), System.Drawing.Image)
        Me.btnSaveChart3.Location = New System.Drawing.Point(209, 6)
        Me.btnSaveChart3.Name = "btnSaveChart3"
        Me.btnSaveChart3.Size = New System.Drawing.Size(30, 28)
        Me.btnSaveChart3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnSaveChart3.TabIndex = 10
        Me.btnSaveChart3.TabStop = False
        Me.btnSaveChart3.Visible = False
        '
        'btnSaveDisChart
        '
        Me.btnSaveDisChart.Image = CType(resources.GetObject("btnSaveDisChart.Image"), System.Drawing.Image)
        Me.btnSaveDisChart.Location = New System.Drawing.Point(242, 6)
        Me.btnSaveDisChart.Name = "btnSaveDisChart"
        Me.btnSaveDisChart.Size = New System.Drawing.Size(30, 28)
        Me.btnSaveDisChart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnSaveDisChart.TabIndex = 7
        Me.btnSaveDisChart.TabStop = False
        Me.btnSaveDisChart.Visible = False
        '
        'chkCompare3
        '
        Me.chkCompare3.AutoSize = True
        Me.chkCompare3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompare3.Location = New System.Drawing.Point(21, 27)
        Me.chkCompare3.Name = "chkCompare3"
        Me.chkCompare3.Size = New System.Drawing.Size(111, 20)
        Me.chkCompare3.TabIndex = 7
        Me.chkCompare3.Text = "DistanceChart"
        Me.chkCompare3.UseVisualStyleBackColor = True
        Me.chkCompare3.Visible = False
        '
        'btnExpandScreenDistance
        '
        Me.btnExpandScreenDistance.Image = CType(resources.GetObject("btnExpandScreenDistance.Image"), System.Drawing.Image)
        Me.btnExpandScreenDistance.Location = New System.Drawing.Point(314, 7)
        Me.btnExpandScreenDistance.Name = "btnExpandScreenDistance"
        Me.btnExpandScreenDistance.Size = New System.Drawing.Size(30, 28)
        Me.btnExpandScreenDistance.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnExpandScreenDistance.TabIndex = 9
        Me.btnExpandScreenDistance.TabStop = False
        Me.btnExpandScreenDistance.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Distance Chart"
        '
        'btnDownloadDistance
        '
        Me.btnDownloadDistance.Image = CType(resources.GetObject("btnDownloadDistance.Image"), System.Drawing.Image)
        Me.btnDownloadDistance.Location = New System.Drawing.Point(278, 6)
        Me.btnDownloadDistance.Name = "btnDownloadDistance"
        Me.btnDownloadDistance.Size = New System.Drawing.Size(30, 28)
        Me.btnDownloadDistance.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnDownloadDistance.TabIndex = 8
        Me.btnDownloadDistance.TabStop = False
        '
        'btnResetDistance
        '
        Me.btnResetDistance.Image = CType(resources.GetObject("btnResetDistance.Image"), System.Drawing.Image)
        Me.btnResetDistance.Location = New System.Drawing.Point(350, 6)
        Me.btnResetDistance.Name = "btnResetDistance"
        Me.btnResetDistance.Size = New System.Drawing.Size(30, 28)
        Me.btnResetDistance.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnResetDistance.TabIndex = 7
        Me.btnResetDistance.TabStop = False
        Me.btnResetDistance.Visible = False
        '
        'PnlForceChart
        '
        Me.PnlForceChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlForceChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlForceChart.Controls.Add(Me.PnlForceChartDataDownloadNotification)
        Me.PnlForceChart.Controls.Add(Me.UC_USB_Connection_Message1)
        Me.PnlForceChart.Controls.Add(Me.UserControl16)
        Me.PnlForceChart.Controls.Add(Me.GUForceChart)
        Me.PnlForceChart.Controls.Add(Me.PnlForceControls)
        Me.PnlForceChart.Location = New System.Drawing.Point(473, 6)
        Me.PnlForceChart.Name = "PnlForceChart"
        Me.PnlForceChart.Size = New System.Drawing.Size(446, 434)
        Me.PnlForceChart.TabIndex = 2
        '
        'PnlForceChartDataDownloadNotification
        '
        Me.PnlForceChartDataDownloadNotification.BackColor = System.Drawing.Color.White
        Me.PnlForceChartDataDownloadNotification.Controls.Add(Me.Label8)
        Me.PnlForceChartDataDownloadNotification.Controls.Add(Me.PictureBox2)
        Me.PnlForceChartDataDownloadNotification.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlForceChartDataDownloadNotification.Location = New System.Drawing.Point(0, 47)
        Me.PnlForceChartDataDownloadNotification.Name = "PnlForceChartDataDownloadNotification"
        Me.PnlForceChartDataDownloadNotification.Size = New System.Drawing.Size(444, 35)
        Me.PnlForceChartDataDownloadNotification.TabIndex = 5
        Me.PnlForceChartDataDownloadNotification.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(47, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(375, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Data was saved ! - C:\ProgramData\EVDARIA Corporation"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(37, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'GUForceChart
        '
        ChartArea7.Name = "ChartArea1"
        Me.GUForceChart.ChartAreas.Add(ChartArea7)
        Me.GUForceChart.Location = New System.Drawing.Point(3, 85)
        Me.GUForceChart.Name = "GUForceChart"
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series8.Name = "Series1"
        Me.GUForceChart.Series.Add(Series8)
        Me.GUForceChart.Size = New System.Drawing.Size(429, 332)
        Me.GUForceChart.TabIndex = 1
        Me.GUForceChart.Text = "Chart5"
        Me.GUForceChart.Visible = False
        '
        'PnlForceControls
        '
        Me.PnlForceControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlForceControls.Controls.Add(Me.btnSaveChart2)
        Me.PnlForceControls.Controls.Add(Me.btnSaveForceChart)
        Me.PnlForceControls.Controls.Add(Me.chkCompare2)
        Me.PnlForceControls.Controls.Add(Me.btnExpandScreenForce)
        Me.PnlForceControls.Controls.Add(Me.btnDownloadForce)
        Me.PnlForceControls.Controls.Add(Me.btnResetForce)
        Me.PnlForceControls.Controls.Add(Me.Label4)
        Me.PnlForceControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlForceControls.Location = New System.Drawing.Point(0, 0)
        Me.PnlForceControls.Name = "PnlForceControls"
        Me.PnlForceControls.Size = New System.Drawing.Size(444, 47)
        Me.PnlForceControls.TabIndex = 0
        '
        'btnSaveChart2
        '
        Me.btnSaveChart2.Image = CType(resources.GetObject("btnSaveChart2.Image"), System.Drawing.Image)
        Me.btnSaveChart2.Location = New System.Drawing.Point(247, 8)
        Me.btnSaveChart2.Name = "btnSaveChart2"
        Me.btnSaveChart2.Size = New System.Drawing.Size(30, 28)
        Me.btnSaveChart2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnSaveChart2.TabIndex = 7
        Me.btnSaveChart2.TabStop = False
        Me.btnSaveChart2.Visible = False
        '
        'btnSaveForceChart
        '
        Me.btnSaveForceChart.Image = CType(resources.GetObject("btnSaveForceChart.Image"), System.Drawing.Image)
        Me.btnSaveForceChart.Location = New System.Drawing.Point(283, 8)
        Me.btnSaveForceChart.Name = "btnSaveForceChart"
        Me.btnSaveForceChart.Size = New System.Drawing.Size(30, 28)
        Me.btnSaveForceChart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnSaveForceChart.TabIndex = 6
        Me.btnSaveForceChart.TabStop = False
        Me.btnSaveForceChart.Visible = False
        '
        'chkCompare2
        '
        Me.chkCompare2.AutoSize = True
        Me.chkCompare2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompare2.Location = New System.Drawing.Point(26, 24)
        Me.chkCompare2.Name = "chkCompare2"
        Me.chkCompare2.Size = New System.Drawing.Size(96, 20)
        Me.chkCompare2.TabIndex = 5
        Me.chkCompare2.Text = "Force Chart"
        Me.chkCompare2.UseVisualStyleBackColor = True
        Me.chkCompare2.Visible = False
        '
        'btnExpandScreenForce
        '
        Me.btnExpandScreenForce.Image = CType(resources.GetObject("btnExpandScreenForce.Image"), System.Drawing.Image)
        Me.btnExpandScreenForce.Location = New System.Drawing.Point(355, 8)
        Me.btnExpandScreenForce.Name = "btnExpandScreenForce"
        Me.btnExpandScreenForce.Size = New System.Drawing.Size(30, 28)
        Me.btnExpandScreenForce.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnExpandScreenForce.TabIndex = 6
        Me.btnExpandScreenForce.TabStop = False
        Me.btnExpandScreenForce.Visible = False
        '
        'btnDownloadForce
        '
        Me.btnDownloadForce.Image = CType(resources.GetObject("btnDownloadForce.Image"), System.Drawing.Image)
        Me.btnDownloadForce.Location = New System.Drawing.Point(319, 8)
        Me.btnDownloadForce.Name = "btnDownloadForce"
        Me.btnDownloadForce.Size = New System.Drawing.Size(30, 28)
        Me.btnDownloadForce.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnDownloadForce.TabIndex = 5
        Me.btnDownloadForce.TabStop = False
        '
        'btnResetForce
        '
        Me.btnResetForce.Image = CType(resources.GetObject("btnResetForce.Image"), System.Drawing.Image)
        Me.btnResetForce.Location = New System.Drawing.Point(391, 8)
        Me.btnResetForce.Name = "btnResetForce"
        Me.btnResetForce.Size = New System.Drawing.Size(30, 28)
        Me.btnResetForce.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnResetForce.TabIndex = 4
        Me.btnResetForce.TabStop = False
        Me.btnResetForce.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Force Chart"
        '
        'PnlComboCharts
        '
        Me.PnlComboCharts.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlComboCharts.Controls.Add(Me.Label12)
        Me.PnlComboCharts.Controls.Add(Me.btnAddChart)
        Me.PnlComboCharts.Controls.Add(Me.LnkRequestChangeNO)
        Me.PnlComboCharts.Controls.Add(Me.LnkRequestChangeYES)
        Me.PnlComboCharts.Controls.Add(Me.lblChartStatusNotice)
        Me.PnlComboCharts.Controls.Add(Me.CboFormChoiceSetup)
        Me.PnlComboCharts.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlComboCharts.Location = New System.Drawing.Point(0, 0)
        Me.PnlComboCharts.Name = "PnlComboCharts"
        Me.PnlComboCharts.Size = New System.Drawing.Size(1377, 47)
        Me.PnlComboCharts.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 20)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Change the X-Axis"
        '
        'btnAddChart
        '
        Me.btnAddChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAddChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddChart.Location = New System.Drawing.Point(1294, 6)
        Me.btnAddChart.Name = "btnAddChart"
        Me.btnAddChart.Size = New System.Drawing.Size(75, 33)
        Me.btnAddChart.TabIndex = 4
        Me.btnAddChart.Text = "Add"
        Me.btnAddChart.UseVisualStyleBackColor = False
        Me.btnAddChart.Visible = False
        '
        'LnkRequestChangeNO
        '
        Me.LnkRequestChangeNO.AutoSize = True
        Me.LnkRequestChangeNO.Location = New System.Drawing.Point(1006, 17)
        Me.LnkRequestChangeNO.Name = "LnkRequestChangeNO"
        Me.LnkRequestChangeNO.Size = New System.Drawing.Size(29, 20)
        Me.LnkRequestChangeNO.TabIndex = 3
        Me.LnkRequestChangeNO.TabStop = True
        Me.LnkRequestChangeNO.Text = "No"
        Me.LnkRequestChangeNO.Visible = False
        '
        'LnkRequestChangeYES
        '
        Me.LnkRequestChangeYES.AutoSize = True
        Me.LnkRequestChangeYES.Location = New System.Drawing.Point(963, 17)
        Me.LnkRequestChangeYES.Name = "LnkRequestChangeYES"
        Me.LnkRequestChangeYES.Size = New System.Drawing.Size(37, 20)
        Me.LnkRequestChangeYES.TabIndex = 2
        Me.LnkRequestChangeYES.TabStop = True
        Me.LnkRequestChangeYES.Text = "Yes"
        Me.LnkRequestChangeYES.Visible = False
        '
        'lblChartStatusNotice
        '
        Me.lblChartStatusNotice.AutoSize = True
        Me.lblChartStatusNotice.Location = New System.Drawing.Point(508, 17)
        Me.lblChartStatusNotice.Name = "lblChartStatusNotice"
        Me.lblChartStatusNotice.Size = New System.Drawing.Size(447, 20)
        Me.lblChartStatusNotice.TabIndex = 1
        Me.lblChartStatusNotice.Text = "A change was requested would you like to apply that change? "
        Me.lblChartStatusNotice.Visible = False
        '
        'CboFormChoiceSetup
        '
        Me.CboFormChoiceSetup.FormattingEnabled = True
        Me.CboFormChoiceSetup.Items.AddRange(New Object() {"Slots", "Time"})
        Me.CboFormChoiceSetup.Location = New System.Drawing.Point(165, 14)
        Me.CboFormChoiceSetup.Name = "CboFormChoiceSetup"
        Me.CboFormChoiceSetup.Size = New System.Drawing.Size(306, 28)
        Me.CboFormChoiceSetup.TabIndex = 0
        Me.CboFormChoiceSetup.Text = "X Axis Slots Displayed"
        '
        'GUDualCharts
        '
        ChartArea8.Name = "ChartArea1"
        Me.GUDualCharts.ChartAreas.Add(ChartArea8)
        Me.GUDualCharts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GUDualCharts.Location = New System.Drawing.Point(0, 34)
        Me.GUDualCharts.Name = "GUDualCharts"
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.SplineArea
        Series9.Name = "Series1"
        Series10.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.BackwardDiagonal
        Series10.ChartArea = "ChartArea1"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.SplineArea
        Series10.Name = "Series2"
        Me.GUDualCharts.Series.Add(Series9)
        Me.GUDualCharts.Series.Add(Series10)
        Me.GUDualCharts.Size = New System.Drawing.Size(1377, 178)
        Me.GUDualCharts.TabIndex = 8
        '
        'PnlSharedCharts
        '
        Me.PnlSharedCharts.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlSharedCharts.Controls.Add(Me.PnlComboDualAxis)
        Me.PnlSharedCharts.Controls.Add(Me.btnChartCombo)
        Me.PnlSharedCharts.Controls.Add(Me.btnExpand)
        Me.PnlSharedCharts.Controls.Add(Me.btnDualChartData)
        Me.PnlSharedCharts.Controls.Add(Me.btnCloseDualCharts)
        Me.PnlSharedCharts.Controls.Add(Me.lblDualChart)
        Me.PnlSharedCharts.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlSharedCharts.Location = New System.Drawing.Point(0, 0)
        Me.PnlSharedCharts.Name = "PnlSharedCharts"
        Me.PnlSharedCharts.Size = New System.Drawing.Size(1377, 34)
        Me.PnlSharedCharts.TabIndex = 6
        Me.PnlSharedCharts.Visible = False
        '
        'PnlComboDualAxis
        '
        Me.PnlComboDualAxis.Controls.Add(Me.cmbComboChart)
        Me.PnlComboDualAxis.Controls.Add(Me.CocmbYAxis)
        Me.PnlComboDualAxis.Controls.Add(Me.cmbXAxis)
        Me.PnlComboDualAxis.Controls.Add(Me.Label11)
        Me.PnlComboDualAxis.Controls.Add(Me.Label10)
        Me.PnlComboDualAxis.Location = New System.Drawing.Point(387, 0)
        Me.PnlComboDualAxis.Name = "PnlComboDualAxis"
        Me.PnlComboDualAxis.Size = New System.Drawing.Size(772, 31)
        Me.PnlComboDualAxis.TabIndex = 19
        Me.PnlComboDualAxis.Visible = False
        '
        'cmbComboChart
        '
        Me.cmbComboChart.FormattingEnabled = True
        Me.cmbComboChart.Items.AddRange(New Object() {"Force & Distance", "Force & Velocity", "Distance & Velocity"})
        Me.cmbComboChart.Location = New System.Drawing.Point(592, 0)
        Me.cmbComboChart.Name = "cmbComboChart"
        Me.cmbComboChart.Size = New System.Drawing.Size(180, 28)
        Me.cmbComboChart.TabIndex = 4
        Me.cmbComboChart.Text = "Velocity & Force"
        Me.cmbComboChart.Visible = False
        '
        'CocmbYAxis
        '
        Me.CocmbYAxis.FormattingEnabled = True
        Me.CocmbYAxis.Items.AddRange(New Object() {"Velocity", "Force", "Distance"})
        Me.CocmbYAxis.Location = New System.Drawing.Point(387, 0)
        Me.CocmbYAxis.Name = "CocmbYAxis"
        Me.CocmbYAxis.Size = New System.Drawing.Size(121, 28)
        Me.CocmbYAxis.TabIndex = 3
        Me.CocmbYAxis.Text = "Velocity"
        '
        'cmbXAxis
        '
        Me.cmbXAxis.FormattingEnabled = True
        Me.cmbXAxis.Items.AddRange(New Object() {"Slots", "Time", "Distance"})
        Me.cmbXAxis.Location = New System.Drawing.Point(76, 0)
        Me.cmbXAxis.Name = "cmbXAxis"
        Me.cmbXAxis.Size = New System.Drawing.Size(161, 28)
        Me.cmbXAxis.TabIndex = 2
        Me.cmbXAxis.Text = "Slots"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(315, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Y Axis"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "X Axis"
        '
        'btnChartCombo
        '
        Me.btnChartCombo.Image = CType(resources.GetObject("btnChartCombo.Image"), System.Drawing.Image)
        Me.btnChartCombo.Location = New System.Drawing.Point(1240, 0)
        Me.btnChartCombo.Name = "btnChartCombo"
        Me.btnChartCombo.Size = New System.Drawing.Size(30, 28)
        Me.btnChartCombo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnChartCombo.TabIndex = 18
        Me.btnChartCombo.TabStop = False
        Me.btnChartCombo.Visible = False
        '
        'btnExpand
        '
        Me.btnExpand.Image = CType(resources.GetObject("btnExpand.Image"), System.Drawing.Image)
        Me.btnExpand.Location = New System.Drawing.Point(1273, 1)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(30, 28)
        Me.btnExpand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnExpand.TabIndex = 15
        Me.btnExpand.TabStop = False
        Me.btnExpand.Visible = False
        '
        'btnDualChartData
        '
        Me.btnDualChartData.Image = CType(resources.GetObject("btnDualChartData.Image"), System.Drawing.Image)
        Me.btnDualChartData.Location = New System.Drawing.Point(1309, 0)
        Me.btnDualChartData.Name = "btnDualChartData"
        Me.btnDualChartData.Size = New System.Drawing.Size(30, 28)
        Me.btnDualChartData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.btnDualChartData.TabIndex = 14
        Me.btnDualChartData.TabStop = False
        Me.btnDualChartData.Visible = False
        '
        'btnCloseDualCharts
        '
        Me.btnCloseDualCharts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDualCharts.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCloseDualCharts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDualCharts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCloseDualCharts.Image = CType(resources.GetObject("btnCloseDualCharts.Image"), System.Drawing.Image)
        Me.btnCloseDualCharts.Location = New System.Drawing.Point(1345, 0)
        Me.btnCloseDualCharts.Name = "btnCloseDualCharts"
        Me.btnCloseDualCharts.Size = New System.Drawing.Size(30, 29)
        Me.btnCloseDualCharts.TabIndex = 13
        Me.btnCloseDualCharts.UseVisualStyleBackColor = False
        '
        'lblDualChart
        '
        Me.lblDualChart.AutoSize = True
        Me.lblDualChart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDualChart.Location = New System.Drawing.Point(9, 9)
        Me.lblDualChart.Name = "lblDualChart"
        Me.lblDualChart.Size = New System.Drawing.Size(0, 20)
        Me.lblDualChart.TabIndex = 1
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 705)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'TmrVel_Dis_Force_Charts
        '
        Me.TmrVel_Dis_Force_Charts.Interval = 1000
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ToolTipChartForm
        '
        Me.ToolTipChartForm.AutoPopDelay = 5000
        Me.ToolTipChartForm.InitialDelay = 200
        Me.ToolTipChartForm.ReshowDelay = 100
        '
        'TmrCheckRefereshForm
        '
        Me.TmrCheckRefereshForm.Interval = 1000
        '
        'UserControl15
        '
        Me.UserControl15.Location = New System.Drawing.Point(194, 219)
        Me.UserControl15.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl15.Name = "UserControl15"
        Me.UserControl15.rr = 0
        Me.UserControl15.Size = New System.Drawing.Size(76, 72)
        Me.UserControl15.TabIndex = 2
        Me.UserControl15.Visible = False
        '
        'UserControl17
        '
        Me.UserControl17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UserControl17.Location = New System.Drawing.Point(181, 201)
        Me.UserControl17.Margin = New System.Windows.Forms.Padding(9, 12, 9, 12)
        Me.UserControl17.Name = "UserControl17"
        Me.UserControl17.rr = 0
        Me.UserControl17.Size = New System.Drawing.Size(74, 69)
        Me.UserControl17.TabIndex = 4
        Me.UserControl17.Visible = False
        '
        'UC_USB_Connection_Message1
        '
        Me.UC_USB_Connection_Message1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UC_USB_Connection_Message1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UC_USB_Connection_Message1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UC_USB_Connection_Message1.Location = New System.Drawing.Point(35, 200)
        Me.UC_USB_Connection_Message1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UC_USB_Connection_Message1.Name = "UC_USB_Connection_Message1"
        Me.UC_USB_Connection_Message1.Size = New System.Drawing.Size(463, 165)
        Me.UC_USB_Connection_Message1.TabIndex = 4
        Me.UC_USB_Connection_Message1.Visible = False
        '
        'UserControl16
        '
        Me.UserControl16.Location = New System.Drawing.Point(190, 186)
        Me.UserControl16.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.UserControl16.Name = "UserControl16"
        Me.UserControl16.rr = 0
        Me.UserControl16.Size = New System.Drawing.Size(76, 69)
        Me.UserControl16.TabIndex = 3
        Me.UserControl16.Visible = False
        '
        'UserControl11
        '
        Me.UserControl11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControl11.Location = New System.Drawing.Point(531, 300)
        Me.UserControl11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.rr = 0
        Me.UserControl11.Size = New System.Drawing.Size(0, 23)
        Me.UserControl11.TabIndex = 1
        Me.UserControl11.Visible = False
        '
        'UserControl12
        '
        Me.UserControl12.Location = New System.Drawing.Point(0, 0)
        Me.UserControl12.Name = "UserControl12"
        Me.UserControl12.rr = 0
        Me.UserControl12.Size = New System.Drawing.Size(745, 545)
        Me.UserControl12.TabIndex = 0
        '
        'UserControl13
        '
        Me.UserControl13.Location = New System.Drawing.Point(536, 254)
        Me.UserControl13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl13.Name = "UserControl13"
        Me.UserControl13.rr = 0
        Me.UserControl13.Size = New System.Drawing.Size(74, 72)
        Me.UserControl13.TabIndex = 5
        Me.UserControl13.Visible = False
        '
        'UserControl14
        '
        Me.UserControl14.Location = New System.Drawing.Point(531, 300)
        Me.UserControl14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl14.Name = "UserControl14"
        Me.UserControl14.rr = 0
        Me.UserControl14.Size = New System.Drawing.Size(73, 73)
        Me.UserControl14.TabIndex = 4
        Me.UserControl14.Visible = False
        '
        'FrmCharts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1382, 756)
        Me.Controls.Add(Me.PnlChartForm)
        Me.Controls.Add(Me.PnlToolbar)
        Me.Controls.Add(Me.PnlTopForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmCharts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.PnlTopForm.ResumeLayout(False)
        Me.PnlTopForm.PerformLayout()
        CType(Me.btnScreenShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlToolbar.ResumeLayout(False)
        Me.PnlToolbar.PerformLayout()
        Me.ToolStripGraphControls.ResumeLayout(False)
        Me.ToolStripGraphControls.PerformLayout()
        Me.PnlChartForm.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PnlSplitterTop.ResumeLayout(False)
        Me.PnlVelocityChart.ResumeLayout(False)
        Me.PnlVelocityChartDataDownloadNotification.ResumeLayout(False)
        Me.PnlVelocityChartDataDownloadNotification.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GUVelocityChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlVelocityControls.ResumeLayout(False)
        Me.PnlVelocityControls.PerformLayout()
        CType(Me.btnSaveChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveVelChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExpandScreenVel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDownloadVel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnResetVel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlChartControls.ResumeLayout(False)
        Me.PnlChartControls.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDistanceChart.ResumeLayout(False)
        Me.PnlDistanceChartDataDownloadNotification.ResumeLayout(False)
        Me.PnlDistanceChartDataDownloadNotification.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GUDistanceChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDistanceControls.ResumeLayout(False)
        Me.PnlDistanceControls.PerformLayout()
        CType(Me.btnSaveChart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveDisChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExpandScreenDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDownloadDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnResetDistance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlForceChart.ResumeLayout(False)
        Me.PnlForceChartDataDownloadNotification.ResumeLayout(False)
        Me.PnlForceChartDataDownloadNotification.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GUForceChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlForceControls.ResumeLayout(False)
        Me.PnlForceControls.PerformLayout()
        CType(Me.btnSaveChart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveForceChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExpandScreenForce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDownloadForce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnResetForce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlComboCharts.ResumeLayout(False)
        Me.PnlComboCharts.PerformLayout()
        CType(Me.GUDualCharts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlSharedCharts.ResumeLayout(False)
        Me.PnlSharedCharts.PerformLayout()
        Me.PnlComboDualAxis.ResumeLayout(False)
        Me.PnlComboDualAxis.PerformLayout()
        CType(Me.btnChartCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExpand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDualChartData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
