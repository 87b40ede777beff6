<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PnlToolbarForm))
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.PnlTopForm = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblForce_Dis_Notice = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblChartType = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnGridLines = New System.Windows.Forms.Button()
        Me.btnLineThickness = New System.Windows.Forms.Button()
        Me.btnColors = New System.Windows.Forms.Button()
        Me.lblGaugeIDStatus = New System.Windows.Forms.Label()
        Me.lblGaugeIDSeperator = New System.Windows.Forms.Label()
        Me.lblGaugeID = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAdditionalChart = New System.Windows.Forms.ToolStripButton()
        Me.btnAnalyzeChart = New System.Windows.Forms.ToolStripButton()
        Me.btnAnalyzeForceCurve = New System.Windows.Forms.ToolStripButton()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.cboremoveChart = New System.Windows.Forms.ToolStripComboBox()
        Me.PnlBottomForm = New System.Windows.Forms.Panel()
        Me.lblGraphNotification = New System.Windows.Forms.Label()
        Me.Pic2 = New System.Windows.Forms.PictureBox()
        Me.lblVel_Dis_Notice = New System.Windows.Forms.Label()
        Me.ExpandedChartView = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.btnResetLine = New System.Windows.Forms.Button()
        Me.btnDecreaseLine = New System.Windows.Forms.Button()
        Me.btnIncreaseLine = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PnlChartChoices = New System.Windows.Forms.Panel()
        Me.btnResetColors = New System.Windows.Forms.Button()
        Me.cboChartChoices = New System.Windows.Forms.ComboBox()
        Me.lblStatusCommand = New System.Windows.Forms.Label()
        Me.PnlLine = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PnlColorWheel = New System.Windows.Forms.Panel()
        Me.UserControl11 = New Wireless_Utility.UserControl1()
        Me.UserControl12 = New Wireless_Utility.UserControl1()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PnlTopForm.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PnlBottomForm.SuspendLayout()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExpandedChartView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PnlChartChoices.SuspendLayout()
        Me.PnlLine.SuspendLayout()
        Me.PnlColorWheel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlTopForm
        '
        Me.PnlTopForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PnlTopForm.Controls.Add(Me.SplitContainer1)
        Me.PnlTopForm.Controls.Add(Me.PictureBox3)
        Me.PnlTopForm.Controls.Add(Me.Label1)
        Me.PnlTopForm.Controls.Add(Me.btnClose)
        Me.PnlTopForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTopForm.Location = New System.Drawing.Point(0, 0)
        Me.PnlTopForm.Name = "PnlTopForm"
        Me.PnlTopForm.Size = New System.Drawing.Size(1231, 48)
        Me.PnlTopForm.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(486, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblForce_Dis_Notice)
        Me.SplitContainer1.Panel2.Controls.Add(Me.UserControl12)
        Me.SplitContainer1.Size = New System.Drawing.Size(79, 48)
        Me.SplitContainer1.SplitterDistance = 26
        Me.SplitContainer1.TabIndex = 3
        Me.SplitContainer1.Visible = False
        '
        'lblForce_Dis_Notice
        '
        Me.lblForce_Dis_Notice.AutoSize = True
        Me.lblForce_Dis_Notice.Location = New System.Drawing.Point(251, 327)
        Me.lblForce_Dis_Notice.Name = "lblForce_Dis_Notice"
        Me.lblForce_Dis_Notice.Size = New System.Drawing.Size(224, 20)
        Me.lblForce_Dis_Notice.TabIndex = 4
        Me.lblForce_Dis_Notice.Text = "No Data Available to Populate."
        Me.lblForce_Dis_Notice.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(186, 44)
        Me.PictureBox3.TabIndex = 17
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(196, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 29)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Advanced Views"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Image = My.Resources.Resources.WU_Close24
        Me.btnClose.Location = New System.Drawing.Point(1203, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(28, 27)
        Me.btnClose.TabIndex = 7
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblChartType)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.btnGridLines)
        Me.Panel1.Controls.Add(Me.btnLineThickness)
        Me.Panel1.Controls.Add(Me.btnColors)
        Me.Panel1.Controls.Add(Me.lblGaugeIDStatus)
        Me.Panel1.Controls.Add(Me.lblGaugeIDSeperator)
        Me.Panel1.Controls.Add(Me.lblGaugeID)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1231, 32)
        Me.Panel1.TabIndex = 1
        '
        'lblChartType
        '
        Me.lblChartType.AutoSize = True
        Me.lblChartType.Location = New System.Drawing.Point(663, 5)
        Me.lblChartType.Name = "lblChartType"
        Me.lblChartType.Size = New System.Drawing.Size(34, 20)
        Me.lblChartType.TabIndex = 13
        Me.lblChartType.Text = "-----"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(482, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Chart Expanded View - "
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button6.Image = My.Resources.Resources.GU_Connected
        Me.Button6.Location = New System.Drawing.Point(344, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(26, 23)
        Me.Button6.TabIndex = 11
        Me.Button6.UseVisualStyleBackColor = True
        '
        'btnGridLines
        '
        Me.btnGridLines.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGridLines.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGridLines.Image = My.Resources.Resources.GU_Chart_Grid
        Me.btnGridLines.Location = New System.Drawing.Point(1138, 1)
        Me.btnGridLines.Name = "btnGridLines"
        Me.btnGridLines.Size = New System.Drawing.Size(26, 28)
        Me.btnGridLines.TabIndex = 9
        Me.btnGridLines.UseVisualStyleBackColor = True
        Me.btnGridLines.Visible = False
        '
        'btnLineThickness
        '
        Me.btnLineThickness.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLineThickness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLineThickness.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnLineThickness.Image = My.Resources.Resources.GU_Chart_Line
        Me.btnLineThickness.Location = New System.Drawing.Point(1202, 1)
        Me.btnLineThickness.Name = "btnLineThickness"
        Me.btnLineThickness.Size = New System.Drawing.Size(26, 28)
        Me.btnLineThickness.TabIndex = 8
        Me.btnLineThickness.UseVisualStyleBackColor = True
        '
        'btnColors
        '
        Me.btnColors.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnColors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColors.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnColors.Image = My.Resources.Resources.GU_Chart_Color
        Me.btnColors.Location = New System.Drawing.Point(1170, -1)
        Me.btnColors.Name = "btnColors"
        Me.btnColors.Size = New System.Drawing.Size(26, 28)
        Me.btnColors.TabIndex = 7
        Me.btnColors.UseVisualStyleBackColor = True
        '
        'lblGaugeIDStatus
        '
        Me.lblGaugeIDStatus.AutoSize = True
        Me.lblGaugeIDStatus.Location = New System.Drawing.Point(253, 3)
        Me.lblGaugeIDStatus.Name = "lblGaugeIDStatus"
        Me.lblGaugeIDStatus.Size = New System.Drawing.Size(87, 20)
        Me.lblGaugeIDStatus.TabIndex = 4
        Me.lblGaugeIDStatus.Text = "Connected"
        Me.lblGaugeIDStatus.Visible = False
        '
        'lblGaugeIDSeperator
        '
        Me.lblGaugeIDSeperator.AutoSize = True
        Me.lblGaugeIDSeperator.Location = New System.Drawing.Point(223, 3)
        Me.lblGaugeIDSeperator.Name = "lblGaugeIDSeperator"
        Me.lblGaugeIDSeperator.Size = New System.Drawing.Size(14, 20)
        Me.lblGaugeIDSeperator.TabIndex = 3
        Me.lblGaugeIDSeperator.Text = "|"
        Me.lblGaugeIDSeperator.Visible = False
        '
        'lblGaugeID
        '
        Me.lblGaugeID.AutoSize = True
        Me.lblGaugeID.Location = New System.Drawing.Point(133, 3)
        Me.lblGaugeID.Name = "lblGaugeID"
        Me.lblGaugeID.Size = New System.Drawing.Size(34, 20)
        Me.lblGaugeID.TabIndex = 2
        Me.lblGaugeID.Text = "-----"
        Me.lblGaugeID.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "G-Force Device:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdditionalChart, Me.btnAnalyzeChart, Me.btnAnalyzeForceCurve, Me.btnPrint, Me.cboremoveChart})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1231, 62)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'btnAdditionalChart
        '
        Me.btnAdditionalChart.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAdditionalChart.Enabled = False
        Me.btnAdditionalChart.Image = CType(resources.GetObject("btnAdditionalChart.Image"), System.Drawing.Image)
        Me.btnAdditionalChart.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAdditionalChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdditionalChart.Name = "btnAdditionalChart"
        Me.btnAdditionalChart.Size = New System.Drawing.Size(71, 59)
        Me.btnAdditionalChart.Text = "Plot Curves"
        Me.btnAdditionalChart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdditionalChart.Visible = False
        '
        'btnAnalyzeChart
        '
        Me.btnAnalyzeChart.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAnalyzeChart.Image = My.Resources.Resources.WU_Inspect
        Me.btnAnalyzeChart.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAnalyzeChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnalyzeChart.Name = "btnAnalyzeChart"
        Me.btnAnalyzeChart.Size = New System.Drawing.Size(86, 59)
        Me.btnAnalyzeChart.Text = "Velocity Curve"
        Me.btnAnalyzeChart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAnalyzeChart.Visible = False
        '
        'btnAnalyzeForceCurve
        '
        Me.btnAnalyzeForceCurve.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAnalyzeForceCurve.Image = My.Resources.Resources.WU_Inspect
        Me.btnAnalyzeForceCurve.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnalyzeForceCurve.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAnalyzeForceCurve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnalyzeForceCurve.Name = "btnAnalyzeForceCurve"
        Me.btnAnalyzeForceCurve.Size = New System.Drawing.Size(74, 59)
        Me.btnAnalyzeForceCurve.Text = "Force Curve"
        Me.btnAnalyzeForceCurve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnPrint
        '
        Me.btnPrint.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Enabled = False
        Me.btnPrint.Image = My.Resources.Resources.WU_Print
        Me.btnPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(44, 59)
        Me.btnPrint.Text = "Print"
        Me.btnPrint.Visible = False
        '
        'cboremoveChart
        '
        Me.cboremoveChart.DropDownHeight = 200
        Me.cboremoveChart.DropDownWidth = 200
        Me.cboremoveChart.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboremoveChart.IntegralHeight = False
        Me.cboremoveChart.Items.AddRange(New Object() {"Remove Velocity Chart", "Remove Force Chart"})
        Me.cboremoveChart.Name = "cboremoveChart"
        Me.cboremoveChart.Size = New System.Drawing.Size(200, 29)
        Me.cboremoveChart.Text = "Select a Chart to Remove"
        Me.cboremoveChart.Visible = False
        '
        'PnlBottomForm
        '
        Me.PnlBottomForm.BackColor = System.Drawing.Color.LightGreen
        Me.PnlBottomForm.Controls.Add(Me.lblGraphNotification)
        Me.PnlBottomForm.Controls.Add(Me.Pic2)
        Me.PnlBottomForm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottomForm.Location = New System.Drawing.Point(0, 751)
        Me.PnlBottomForm.Name = "PnlBottomForm"
        Me.PnlBottomForm.Size = New System.Drawing.Size(1231, 48)
        Me.PnlBottomForm.TabIndex = 2
        '
        'lblGraphNotification
        '
        Me.lblGraphNotification.AutoSize = True
        Me.lblGraphNotification.Location = New System.Drawing.Point(57, 22)
        Me.lblGraphNotification.Name = "lblGraphNotification"
        Me.lblGraphNotification.Size = New System.Drawing.Size(34, 20)
        Me.lblGraphNotification.TabIndex = 2
        Me.lblGraphNotification.Text = "-----"
        '
        'Pic2
        '
        Me.Pic2.Image = My.Resources.Resources.icons8_ok_40
        Me.Pic2.Location = New System.Drawing.Point(3, 6)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(48, 45)
        Me.Pic2.TabIndex = 1
        Me.Pic2.TabStop = False
        Me.Pic2.Visible = False
        '
        'lblVel_Dis_Notice
        '
        Me.lblVel_Dis_Notice.AutoSize = True
        Me.lblVel_Dis_Notice.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVel_Dis_Notice.Location = New System.Drawing.Point(392, 338)
        Me.lblVel_Dis_Notice.Name = "lblVel_Dis_Notice"
        Me.lblVel_Dis_Notice.Size = New System.Drawing.Size(334, 29)
        Me.lblVel_Dis_Notice.TabIndex = 3
        Me.lblVel_Dis_Notice.Text = "No Data available to populate."
        Me.lblVel_Dis_Notice.Visible = False
        '
        'ExpandedChartView
        '
        Me.ExpandedChartView.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ExpandedChartView.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.DiagonalRight
        Me.ExpandedChartView.BorderlineColor = System.Drawing.Color.Black
        Me.ExpandedChartView.BorderlineWidth = 2
        ChartArea3.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.None
        ChartArea3.AxisX.MaximumAutoSize = 25.0!
        ChartArea3.AxisX2.MaximumAutoSize = 25.0!
        ChartArea3.AxisY.MaximumAutoSize = 25.0!
        ChartArea3.AxisY2.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisY2.MaximumAutoSize = 25.0!
        ChartArea3.Name = "ChartArea1"
        Me.ExpandedChartView.ChartAreas.Add(ChartArea3)
        Me.ExpandedChartView.Location = New System.Drawing.Point(75, 149)
        Me.ExpandedChartView.Name = "ExpandedChartView"
        Me.ExpandedChartView.Padding = New System.Windows.Forms.Padding(100)
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Name = "Series1"
        Me.ExpandedChartView.Series.Add(Series3)
        Me.ExpandedChartView.Size = New System.Drawing.Size(1021, 566)
        Me.ExpandedChartView.TabIndex = 1
        Me.ExpandedChartView.Text = "Chart1"
        Me.ExpandedChartView.Visible = False
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'btnResetLine
        '
        Me.btnResetLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnResetLine.Image = My.Resources.Resources.TestBench_Reload
        Me.btnResetLine.Location = New System.Drawing.Point(207, -1)
        Me.btnResetLine.Name = "btnResetLine"
        Me.btnResetLine.Size = New System.Drawing.Size(26, 28)
        Me.btnResetLine.TabIndex = 10
        Me.btnResetLine.UseVisualStyleBackColor = True
        '
        'btnDecreaseLine
        '
        Me.btnDecreaseLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDecreaseLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDecreaseLine.Image = My.Resources.Resources.TB_minus112
        Me.btnDecreaseLine.Location = New System.Drawing.Point(175, -1)
        Me.btnDecreaseLine.Name = "btnDecreaseLine"
        Me.btnDecreaseLine.Size = New System.Drawing.Size(26, 28)
        Me.btnDecreaseLine.TabIndex = 5
        Me.btnDecreaseLine.UseVisualStyleBackColor = True
        '
        'btnIncreaseLine
        '
        Me.btnIncreaseLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIncreaseLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnIncreaseLine.Image = My.Resources.Resources.GU_Add_Button
        Me.btnIncreaseLine.Location = New System.Drawing.Point(143, -1)
        Me.btnIncreaseLine.Name = "btnIncreaseLine"
        Me.btnIncreaseLine.Size = New System.Drawing.Size(26, 28)
        Me.btnIncreaseLine.TabIndex = 6
        Me.btnIncreaseLine.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PnlChartChoices)
        Me.Panel2.Controls.Add(Me.PnlColorWheel)
        Me.Panel2.Controls.Add(Me.lblStatusCommand)
        Me.Panel2.Controls.Add(Me.PnlLine)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1231, 41)
        Me.Panel2.TabIndex = 11
        '
        'PnlChartChoices
        '
        Me.PnlChartChoices.Controls.Add(Me.btnResetColors)
        Me.PnlChartChoices.Controls.Add(Me.cboChartChoices)
        Me.PnlChartChoices.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlChartChoices.Location = New System.Drawing.Point(744, 0)
        Me.PnlChartChoices.Name = "PnlChartChoices"
        Me.PnlChartChoices.Size = New System.Drawing.Size(245, 41)
        Me.PnlChartChoices.TabIndex = 15
        Me.PnlChartChoices.Visible = False
        '
        'btnResetColors
        '
        Me.btnResetColors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetColors.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnResetColors.Image = My.Resources.Resources.TestBench_Reload
        Me.btnResetColors.Location = New System.Drawing.Point(219, 0)
        Me.btnResetColors.Name = "btnResetColors"
        Me.btnResetColors.Size = New System.Drawing.Size(26, 28)
        Me.btnResetColors.TabIndex = 13
        Me.btnResetColors.UseVisualStyleBackColor = True
        '
        'cboChartChoices
        '
        Me.cboChartChoices.FormattingEnabled = True
        Me.cboChartChoices.Items.AddRange(New Object() {"Orange", "Blue", "Green", "Red"})
        Me.cboChartChoices.Location = New System.Drawing.Point(0, -1)
        Me.cboChartChoices.Name = "cboChartChoices"
        Me.cboChartChoices.Size = New System.Drawing.Size(201, 28)
        Me.cboChartChoices.TabIndex = 12
        Me.cboChartChoices.Text = "Orange"
        '
        'lblStatusCommand
        '
        Me.lblStatusCommand.AutoSize = True
        Me.lblStatusCommand.Location = New System.Drawing.Point(12, 11)
        Me.lblStatusCommand.Name = "lblStatusCommand"
        Me.lblStatusCommand.Size = New System.Drawing.Size(14, 20)
        Me.lblStatusCommand.TabIndex = 11
        Me.lblStatusCommand.Text = "-"
        Me.lblStatusCommand.Visible = False
        '
        'PnlLine
        '
        Me.PnlLine.Controls.Add(Me.btnResetLine)
        Me.PnlLine.Controls.Add(Me.btnIncreaseLine)
        Me.PnlLine.Controls.Add(Me.btnDecreaseLine)
        Me.PnlLine.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlLine.Location = New System.Drawing.Point(989, 0)
        Me.PnlLine.Name = "PnlLine"
        Me.PnlLine.Size = New System.Drawing.Size(242, 41)
        Me.PnlLine.TabIndex = 13
        Me.PnlLine.Visible = False
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Image = My.Resources.Resources.TestBench_Reload
        Me.Button2.Location = New System.Drawing.Point(207, -1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 28)
        Me.Button2.TabIndex = 10
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PnlColorWheel
        '
        Me.PnlColorWheel.Controls.Add(Me.Button2)
        Me.PnlColorWheel.Location = New System.Drawing.Point(379, 6)
        Me.PnlColorWheel.Name = "PnlColorWheel"
        Me.PnlColorWheel.Size = New System.Drawing.Size(236, 28)
        Me.PnlColorWheel.TabIndex = 14
        Me.PnlColorWheel.Visible = False
        '
        'UserControl11
        '
        Me.UserControl11.Location = New System.Drawing.Point(587, 381)
        Me.UserControl11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.rr = 0
        Me.UserControl11.Size = New System.Drawing.Size(74, 68)
        Me.UserControl11.TabIndex = 2
        Me.UserControl11.Visible = False
        '
        'UserControl12
        '
        Me.UserControl12.Location = New System.Drawing.Point(330, 300)
        Me.UserControl12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserControl12.Name = "UserControl12"
        Me.UserControl12.rr = 0
        Me.UserControl12.Size = New System.Drawing.Size(71, 67)
        Me.UserControl12.TabIndex = 2
        Me.UserControl12.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(471, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "|"
        Me.Label4.Visible = False
        '
        'PnlToolbarForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1231, 799)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ExpandedChartView)
        Me.Controls.Add(Me.PnlBottomForm)
        Me.Controls.Add(Me.UserControl11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblVel_Dis_Notice)
        Me.Controls.Add(Me.PnlTopForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "PnlToolbarForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multi-Chart View"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlTopForm.ResumeLayout(False)
        Me.PnlTopForm.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PnlBottomForm.ResumeLayout(False)
        Me.PnlBottomForm.PerformLayout()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpandedChartView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PnlChartChoices.ResumeLayout(False)
        Me.PnlLine.ResumeLayout(False)
        Me.PnlColorWheel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
