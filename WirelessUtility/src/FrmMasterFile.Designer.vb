<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMasterFile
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

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblShowTopPanel As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblShowWhitelist As System.Windows.Forms.Label
    Friend WithEvents lblShowCOMWindow As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RSTopPanel As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RSWhiteList As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RSCOMWindow As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblExcelOption As System.Windows.Forms.Label
    Friend WithEvents lblExcelDump As System.Windows.Forms.Label
    Friend WithEvents lblExcelDataCollection As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RSExcelDataDump As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RSExcelDataCollection As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PnlTopForm As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PnlToolbar As System.Windows.Forms.Panel
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMasterFile))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteWhitelist = New System.Windows.Forms.Button()
        Me.lbDeleteWhitelist = New System.Windows.Forms.Label()
        Me.DataGridViewModels = New System.Windows.Forms.DataGridView()
        Me.ModelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblModelDefaultLoad = New System.Windows.Forms.Label()
        Me.lblShowModelStartUp = New System.Windows.Forms.Label()
        Me.lblStartupScreen = New System.Windows.Forms.Label()
        Me.lblShowMessageState = New System.Windows.Forms.Label()
        Me.lblTopPanelState = New System.Windows.Forms.Label()
        Me.lblWhitelistState = New System.Windows.Forms.Label()
        Me.lblCOMToggleState = New System.Windows.Forms.Label()
        Me.lblShowUserMessages = New System.Windows.Forms.Label()
        Me.lblShowTopPanel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblStartUpProgramOptionsDescription = New System.Windows.Forms.Label()
        Me.lblStartUpProgramOptions = New System.Windows.Forms.Label()
        Me.lblShowWhitelist = New System.Windows.Forms.Label()
        Me.lblShowCOMWindow = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OSModelSearch = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RCModelSearch = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OSShowMessage = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RSMessage = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OSTopPanel = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RSTopPanel = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OSWhitelist = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OSCOMWindow = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RSWhiteList = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RSCOMWindow = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblEngMode = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblGaugeDashboards = New System.Windows.Forms.Label()
        Me.lblGaugeCloning = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OvalShape8 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OvalShape5 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OvalShape4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OvalShape2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblExcelOptions = New System.Windows.Forms.Label()
        Me.lblExcelDataDump = New System.Windows.Forms.Label()
        Me.lblDataExcelDumpCollection = New System.Windows.Forms.Label()
        Me.PnlFormating = New System.Windows.Forms.Panel()
        Me.cboEOLItems = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PnlHeaders = New System.Windows.Forms.Panel()
        Me.chkGaugeID = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkReading = New System.Windows.Forms.CheckBox()
        Me.chkDesc = New System.Windows.Forms.CheckBox()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.lblExcelOption = New System.Windows.Forms.Label()
        Me.lblExcelDump = New System.Windows.Forms.Label()
        Me.lblExcelDataCollection = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblExportOptionDescription = New System.Windows.Forms.Label()
        Me.lblExportsOptionHeading = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OSExcelHeaders = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RSExcelHeader = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OSExcelDataDump = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RSExcelDataDump = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OSExcelDataCollection = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RSExcelDataCollection = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OvalShape9 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape9 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OvalShape7 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.OvalShape6 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.PnlTopForm = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.PnlToolbar = New System.Windows.Forms.Panel()
        Me.TmrShowCOM1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowCOM2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowWhitelist1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowWhitelist2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowTopPanel1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowTopPanel2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowMessage1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowMessage2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrExcelDataDumpCollection1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrExcelDataDumpCollection2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrExcelDataDump1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrExcelDataDump2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowExcelOptions1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowExcelOptions2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrModelSearch1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrModelSearch2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.DataGridViewModels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.PnlFormating.SuspendLayout()
        Me.PnlHeaders.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PnlTopForm.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.btnDeleteWhitelist)
        Me.UltraTabPageControl1.Controls.Add(Me.lbDeleteWhitelist)
        Me.UltraTabPageControl1.Controls.Add(Me.DataGridViewModels)
        Me.UltraTabPageControl1.Controls.Add(Me.lblModelDefaultLoad)
        Me.UltraTabPageControl1.Controls.Add(Me.lblShowModelStartUp)
        Me.UltraTabPageControl1.Controls.Add(Me.lblStartupScreen)
        Me.UltraTabPageControl1.Controls.Add(Me.lblShowMessageState)
        Me.UltraTabPageControl1.Controls.Add(Me.lblTopPanelState)
        Me.UltraTabPageControl1.Controls.Add(Me.lblWhitelistState)
        Me.UltraTabPageControl1.Controls.Add(Me.lblCOMToggleState)
        Me.UltraTabPageControl1.Controls.Add(Me.lblShowUserMessages)
        Me.UltraTabPageControl1.Controls.Add(Me.lblShowTopPanel)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl1.Controls.Add(Me.lblShowWhitelist)
        Me.UltraTabPageControl1.Controls.Add(Me.lblShowCOMWindow)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.ShapeContainer1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(146, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(825, 566)
        '
        'btnDeleteWhitelist
        '
        Me.btnDeleteWhitelist.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeleteWhitelist.ForeColor = System.Drawing.SystemColors.Control
        Me.btnDeleteWhitelist.Image = My.Resources.Resources.GU_Delete
        Me.btnDeleteWhitelist.Location = New System.Drawing.Point(201, 227)
        Me.btnDeleteWhitelist.Name = "btnDeleteWhitelist"
        Me.btnDeleteWhitelist.Size = New System.Drawing.Size(40, 50)
        Me.btnDeleteWhitelist.TabIndex = 21
        Me.btnDeleteWhitelist.UseVisualStyleBackColor = True
        '
        'lbDeleteWhitelist
        '
        Me.lbDeleteWhitelist.AutoSize = True
        Me.lbDeleteWhitelist.Location = New System.Drawing.Point(14, 242)
        Me.lbDeleteWhitelist.Name = "lbDeleteWhitelist"
        Me.lbDeleteWhitelist.Size = New System.Drawing.Size(110, 20)
        Me.lbDeleteWhitelist.TabIndex = 20
        Me.lbDeleteWhitelist.Text = "Clear Whitelist"
        '
        'DataGridViewModels
        '
        Me.DataGridViewModels.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewModels.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ModelName, Me.ModelActive})
        Me.DataGridViewModels.Location = New System.Drawing.Point(28, 397)
        Me.DataGridViewModels.Name = "DataGridViewModels"
        Me.DataGridViewModels.Size = New System.Drawing.Size(247, 150)
        Me.DataGridViewModels.TabIndex = 19
        Me.DataGridViewModels.Visible = False
        '
        'ModelName
        '
        Me.ModelName.Frozen = True
        Me.ModelName.HeaderText = "Model"
        Me.ModelName.Name = "ModelName"
        Me.ModelName.ReadOnly = True
        '
        'ModelActive
        '
        Me.ModelActive.Frozen = True
        Me.ModelActive.HeaderText = "Active"
        Me.ModelActive.Name = "ModelActive"
        '
        'lblModelDefaultLoad
        '
        Me.lblModelDefaultLoad.AutoSize = True
        Me.lblModelDefaultLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelDefaultLoad.Location = New System.Drawing.Point(13, 356)
        Me.lblModelDefaultLoad.Name = "lblModelDefaultLoad"
        Me.lblModelDefaultLoad.Size = New System.Drawing.Size(199, 25)
        Me.lblModelDefaultLoad.TabIndex = 18
        Me.lblModelDefaultLoad.Text = "Model Default Load"
        Me.lblModelDefaultLoad.Visible = False
        '
        'lblShowModelStartUp
        '
        Me.lblShowModelStartUp.AutoSize = True
        Me.lblShowModelStartUp.Location = New System.Drawing.Point(260, 195)
        Me.lblShowModelStartUp.Name = "lblShowModelStartUp"
        Me.lblShowModelStartUp.Size = New System.Drawing.Size(41, 20)
        Me.lblShowModelStartUp.TabIndex = 17
        Me.lblShowModelStartUp.Text = "OFF"
        Me.lblShowModelStartUp.Visible = False
        '
        'lblStartupScreen
        '
        Me.lblStartupScreen.AutoSize = True
        Me.lblStartupScreen.Location = New System.Drawing.Point(14, 195)
        Me.lblStartupScreen.Name = "lblStartupScreen"
        Me.lblStartupScreen.Size = New System.Drawing.Size(151, 20)
        Me.lblStartupScreen.TabIndex = 16
        Me.lblStartupScreen.Text = "Show Model Search"
        Me.lblStartupScreen.Visible = False
        '
        'lblShowMessageState
        '
        Me.lblShowMessageState.AutoSize = True
        Me.lblShowMessageState.Location = New System.Drawing.Point(260, 149)
        Me.lblShowMessageState.Name = "lblShowMessageState"
        Me.lblShowMessageState.Size = New System.Drawing.Size(32, 20)
        Me.lblShowMessageState.TabIndex = 15
        Me.lblShowMessageState.Text = "ON"
        '
        'lblTopPanelState
        '
        Me.lblTopPanelState.AutoSize = True
        Me.lblTopPanelState.Location = New System.Drawing.Point(260, 116)
        Me.lblTopPanelState.Name = "lblTopPanelState"
        Me.lblTopPanelState.Size = New System.Drawing.Size(41, 20)
        Me.lblTopPanelState.TabIndex = 14
        Me.lblTopPanelState.Text = "OFF"
        '
        'lblWhitelistState
        '
        Me.lblWhitelistState.AutoSize = True
        Me.lblWhitelistState.Location = New System.Drawing.Point(260, 89)
        Me.lblWhitelistState.Name = "lblWhitelistState"
        Me.lblWhitelistState.Size = New System.Drawing.Size(41, 20)
        Me.lblWhitelistState.TabIndex = 13
        Me.lblWhitelistState.Text = "OFF"
        '
        'lblCOMToggleState
        '
        Me.lblCOMToggleState.AutoSize = True
        Me.lblCOMToggleState.Location = New System.Drawing.Point(260, 59)
        Me.lblCOMToggleState.Name = "lblCOMToggleState"
        Me.lblCOMToggleState.Size = New System.Drawing.Size(41, 20)
        Me.lblCOMToggleState.TabIndex = 12
        Me.lblCOMToggleState.Text = "OFF"
        '
        'lblShowUserMessages
        '
        Me.lblShowUserMessages.AutoSize = True
        Me.lblShowUserMessages.Location = New System.Drawing.Point(14, 153)
        Me.lblShowUserMessages.Name = "lblShowUserMessages"
        Me.lblShowUserMessages.Size = New System.Drawing.Size(126, 20)
        Me.lblShowUserMessages.TabIndex = 10
        Me.lblShowUserMessages.Text = "Show Messages"
        '
        'lblShowTopPanel
        '
        Me.lblShowTopPanel.AutoSize = True
        Me.lblShowTopPanel.Location = New System.Drawing.Point(14, 120)
        Me.lblShowTopPanel.Name = "lblShowTopPanel"
        Me.lblShowTopPanel.Size = New System.Drawing.Size(156, 20)
        Me.lblShowTopPanel.TabIndex = 6
        Me.lblShowTopPanel.Text = "Show Edit Top Panel"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblStartUpProgramOptionsDescription)
        Me.Panel1.Controls.Add(Me.lblStartUpProgramOptions)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(307, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(518, 566)
        Me.Panel1.TabIndex = 5
        '
        'lblStartUpProgramOptionsDescription
        '
        Me.lblStartUpProgramOptionsDescription.AutoSize = True
        Me.lblStartUpProgramOptionsDescription.Location = New System.Drawing.Point(19, 57)
        Me.lblStartUpProgramOptionsDescription.Name = "lblStartUpProgramOptionsDescription"
        Me.lblStartUpProgramOptionsDescription.Size = New System.Drawing.Size(14, 20)
        Me.lblStartUpProgramOptionsDescription.TabIndex = 1
        Me.lblStartUpProgramOptionsDescription.Text = "-"
        Me.lblStartUpProgramOptionsDescription.Visible = False
        '
        'lblStartUpProgramOptions
        '
        Me.lblStartUpProgramOptions.AutoSize = True
        Me.lblStartUpProgramOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartUpProgramOptions.Location = New System.Drawing.Point(18, 15)
        Me.lblStartUpProgramOptions.Name = "lblStartUpProgramOptions"
        Me.lblStartUpProgramOptions.Size = New System.Drawing.Size(21, 29)
        Me.lblStartUpProgramOptions.TabIndex = 0
        Me.lblStartUpProgramOptions.Text = "-"
        Me.lblStartUpProgramOptions.Visible = False
        '
        'lblShowWhitelist
        '
        Me.lblShowWhitelist.AutoSize = True
        Me.lblShowWhitelist.Location = New System.Drawing.Point(14, 89)
        Me.lblShowWhitelist.Name = "lblShowWhitelist"
        Me.lblShowWhitelist.Size = New System.Drawing.Size(113, 20)
        Me.lblShowWhitelist.TabIndex = 4
        Me.lblShowWhitelist.Text = "Show Whitelist"
        '
        'lblShowCOMWindow
        '
        Me.lblShowCOMWindow.AutoSize = True
        Me.lblShowCOMWindow.Location = New System.Drawing.Point(14, 59)
        Me.lblShowCOMWindow.Name = "lblShowCOMWindow"
        Me.lblShowCOMWindow.Size = New System.Drawing.Size(149, 20)
        Me.lblShowCOMWindow.TabIndex = 2
        Me.lblShowCOMWindow.Text = "Show COM Window"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Program Options"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OSModelSearch, Me.RCModelSearch, Me.OSShowMessage, Me.RSMessage, Me.OSTopPanel, Me.RSTopPanel, Me.OSWhitelist, Me.OSCOMWindow, Me.RSWhiteList, Me.RSCOMWindow})
        Me.ShapeContainer1.Size = New System.Drawing.Size(825, 566)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'OSModelSearch
        '
        Me.OSModelSearch.BackColor = System.Drawing.Color.Black
        Me.OSModelSearch.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSModelSearch.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSModelSearch.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSModelSearch.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSModelSearch.Location = New System.Drawing.Point(197, 193)
        Me.OSModelSearch.Name = "OSModelSearch"
        Me.OSModelSearch.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSModelSearch.Size = New System.Drawing.Size(18, 19)
        Me.OSModelSearch.Visible = False
        '
        'RCModelSearch
        '
        Me.RCModelSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RCModelSearch.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RCModelSearch.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RCModelSearch.CornerRadius = 11
        Me.RCModelSearch.Location = New System.Drawing.Point(195, 191)
        Me.RCModelSearch.Name = "RCModelSearch"
        Me.RCModelSearch.Size = New System.Drawing.Size(56, 23)
        Me.RCModelSearch.Visible = False
        '
        'OSShowMessage
        '
        Me.OSShowMessage.BackColor = System.Drawing.Color.Black
        Me.OSShowMessage.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSShowMessage.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSShowMessage.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSShowMessage.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSShowMessage.Location = New System.Drawing.Point(230, 151)
        Me.OSShowMessage.Name = "OSShowMessage"
        Me.OSShowMessage.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSShowMessage.Size = New System.Drawing.Size(19, 19)
        '
        'RSMessage
        '
        Me.RSMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSMessage.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSMessage.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSMessage.CornerRadius = 11
        Me.RSMessage.Location = New System.Drawing.Point(196, 149)
        Me.RSMessage.Name = "RSMessage"
        Me.RSMessage.Size = New System.Drawing.Size(56, 23)
        '
        'OSTopPanel
        '
        Me.OSTopPanel.BackColor = System.Drawing.Color.Black
        Me.OSTopPanel.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSTopPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSTopPanel.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSTopPanel.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSTopPanel.Location = New System.Drawing.Point(201, 117)
        Me.OSTopPanel.Name = "OSTopPanel"
        Me.OSTopPanel.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSTopPanel.Size = New System.Drawing.Size(19, 19)
        '
        'RSTopPanel
        '
        Me.RSTopPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSTopPanel.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSTopPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSTopPanel.CornerRadius = 11
        Me.RSTopPanel.Location = New System.Drawing.Point(196, 116)
        Me.RSTopPanel.Name = "RSTopPanel"
        Me.RSTopPanel.Size = New System.Drawing.Size(56, 23)
        '
        'OSWhitelist
        '
        Me.OSWhitelist.BackColor = System.Drawing.Color.Black
        Me.OSWhitelist.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSWhitelist.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSWhitelist.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSWhitelist.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSWhitelist.Location = New System.Drawing.Point(201, 87)
        Me.OSWhitelist.Name = "OSWhitelist"
        Me.OSWhitelist.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSWhitelist.Size = New System.Drawing.Size(19, 19)
        '
        'OSCOMWindow
        '
        Me.OSCOMWindow.BackColor = System.Drawing.Color.Black
        Me.OSCOMWindow.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSCOMWindow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSCOMWindow.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OSCOMWindow.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSCOMWindow.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSCOMWindow.Location = New System.Drawing.Point(201, 57)
        Me.OSCOMWindow.Name = "OSCOMWindow"
        Me.OSCOMWindow.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSCOMWindow.Size = New System.Drawing.Size(19, 19)
        '
        'RSWhiteList
        '
        Me.RSWhiteList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSWhiteList.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSWhiteList.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSWhiteList.CornerRadius = 11
        Me.RSWhiteList.Location = New System.Drawing.Point(196, 85)
        Me.RSWhiteList.Name = "RSWhiteList"
        Me.RSWhiteList.Size = New System.Drawing.Size(56, 23)
        '
        'RSCOMWindow
        '
        Me.RSCOMWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSCOMWindow.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSCOMWindow.BorderColor = System.Drawing.Color.White
        Me.RSCOMWindow.CornerRadius = 11
        Me.RSCOMWindow.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSCOMWindow.FillGradientColor = System.Drawing.Color.White
        Me.RSCOMWindow.Location = New System.Drawing.Point(196, 55)
        Me.RSCOMWindow.Name = "RSCOMWindow"
        Me.RSCOMWindow.Size = New System.Drawing.Size(56, 23)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Label9)
        Me.UltraTabPageControl3.Controls.Add(Me.Label7)
        Me.UltraTabPageControl3.Controls.Add(Me.Label19)
        Me.UltraTabPageControl3.Controls.Add(Me.Label12)
        Me.UltraTabPageControl3.Controls.Add(Me.lblEngMode)
        Me.UltraTabPageControl3.Controls.Add(Me.Label10)
        Me.UltraTabPageControl3.Controls.Add(Me.lblGaugeDashboards)
        Me.UltraTabPageControl3.Controls.Add(Me.lblGaugeCloning)
        Me.UltraTabPageControl3.Controls.Add(Me.Label5)
        Me.UltraTabPageControl3.Controls.Add(Me.Label4)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel7)
        Me.UltraTabPageControl3.Controls.Add(Me.Label1)
        Me.UltraTabPageControl3.Controls.Add(Me.ShapeContainer4)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(825, 566)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(271, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 20)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "OFF"
        Me.Label9.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 20)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Upload Communication"
        Me.Label7.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(271, 166)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 20)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "OFF"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 166)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 20)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Multiple USB Gauges"
        '
        'lblEngMode
        '
        Me.lblEngMode.AutoSize = True
        Me.lblEngMode.Location = New System.Drawing.Point(271, 130)
        Me.lblEngMode.Name = "lblEngMode"
        Me.lblEngMode.Size = New System.Drawing.Size(41, 20)
        Me.lblEngMode.TabIndex = 16
        Me.lblEngMode.Text = "OFF"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 20)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Engineering Mode"
        '
        'lblGaugeDashboards
        '
        Me.lblGaugeDashboards.AutoSize = True
        Me.lblGaugeDashboards.Location = New System.Drawing.Point(271, 97)
        Me.lblGaugeDashboards.Name = "lblGaugeDashboards"
        Me.lblGaugeDashboards.Size = New System.Drawing.Size(41, 20)
        Me.lblGaugeDashboards.TabIndex = 14
        Me.lblGaugeDashboards.Text = "OFF"
        '
        'lblGaugeCloning
        '
        Me.lblGaugeCloning.AutoSize = True
        Me.lblGaugeCloning.Location = New System.Drawing.Point(271, 61)
        Me.lblGaugeCloning.Name = "lblGaugeCloning"
        Me.lblGaugeCloning.Size = New System.Drawing.Size(41, 20)
        Me.lblGaugeCloning.TabIndex = 13
        Me.lblGaugeCloning.Text = "OFF"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Gauge Dashboards"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Clone Gauge Setups"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(318, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(507, 566)
        Me.Panel7.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 20)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "-"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 29)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Communication Options"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape8, Me.RectangleShape8, Me.OvalShape5, Me.RectangleShape5, Me.OvalShape4, Me.RectangleShape3, Me.OvalShape2, Me.OvalShape1, Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer4.Size = New System.Drawing.Size(825, 566)
        Me.ShapeContainer4.TabIndex = 5
        Me.ShapeContainer4.TabStop = False
        '
        'OvalShape8
        '
        Me.OvalShape8.BackColor = System.Drawing.Color.Black
        Me.OvalShape8.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape8.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape8.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape8.Location = New System.Drawing.Point(198, 206)
        Me.OvalShape8.Name = "OvalShape8"
        Me.OvalShape8.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape8.Size = New System.Drawing.Size(19, 19)
        Me.OvalShape8.Visible = False
        '
        'RectangleShape8
        '
        Me.RectangleShape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape8.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape8.CornerRadius = 11
        Me.RectangleShape8.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape8.Location = New System.Drawing.Point(195, 205)
        Me.RectangleShape8.Name = "RectangleShape8"
        Me.RectangleShape8.Size = New System.Drawing.Size(56, 23)
        Me.RectangleShape8.Visible = False
        '
        'OvalShape5
        '
        Me.OvalShape5.BackColor = System.Drawing.Color.Black
        Me.OvalShape5.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape5.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape5.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape5.Location = New System.Drawing.Point(199, 166)
        Me.OvalShape5.Name = "OvalShape5"
        Me.OvalShape5.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape5.Size = New System.Drawing.Size(19, 19)
        '
        'RectangleShape5
        '
        Me.RectangleShape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape5.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape5.BorderColor = System.Drawing.Color.White
        Me.RectangleShape5.CornerRadius = 11
        Me.RectangleShape5.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape5.FillGradientColor = System.Drawing.Color.White
        Me.RectangleShape5.Location = New System.Drawing.Point(197, 164)
        Me.RectangleShape5.Name = "RectangleShape5"
        Me.RectangleShape5.Size = New System.Drawing.Size(56, 23)
        '
        'OvalShape4
        '
        Me.OvalShape4.BackColor = System.Drawing.Color.Black
        Me.OvalShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape4.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape4.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape4.Location = New System.Drawing.Point(200, 127)
        Me.OvalShape4.Name = "OvalShape4"
        Me.OvalShape4.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape4.Size = New System.Drawing.Size(19, 19)
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderColor = System.Drawing.Color.White
        Me.RectangleShape3.CornerRadius = 11
        Me.RectangleShape3.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape3.FillGradientColor = System.Drawing.Color.White
        Me.RectangleShape3.Location = New System.Drawing.Point(198, 125)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(56, 23)
        '
        'OvalShape2
        '
        Me.OvalShape2.BackColor = System.Drawing.Color.Black
        Me.OvalShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape2.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape2.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape2.Location = New System.Drawing.Point(200, 97)
        Me.OvalShape2.Name = "OvalShape2"
        Me.OvalShape2.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape2.Size = New System.Drawing.Size(19, 19)
        '
        'OvalShape1
        '
        Me.OvalShape1.BackColor = System.Drawing.Color.Black
        Me.OvalShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape1.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape1.Location = New System.Drawing.Point(203, 62)
        Me.OvalShape1.Name = "OvalShape1"
        Me.OvalShape1.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape1.Size = New System.Drawing.Size(19, 19)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.Color.White
        Me.RectangleShape2.CornerRadius = 11
        Me.RectangleShape2.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape2.FillGradientColor = System.Drawing.Color.White
        Me.RectangleShape2.Location = New System.Drawing.Point(198, 95)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(56, 23)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.Color.White
        Me.RectangleShape1.CornerRadius = 11
        Me.RectangleShape1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape1.FillGradientColor = System.Drawing.Color.White
        Me.RectangleShape1.Location = New System.Drawing.Point(201, 60)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(56, 23)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lblExcelOptions)
        Me.UltraTabPageControl2.Controls.Add(Me.lblExcelDataDump)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDataExcelDumpCollection)
        Me.UltraTabPageControl2.Controls.Add(Me.PnlFormating)
        Me.UltraTabPageControl2.Controls.Add(Me.PnlHeaders)
        Me.UltraTabPageControl2.Controls.Add(Me.lblExcelOption)
        Me.UltraTabPageControl2.Controls.Add(Me.lblExcelDump)
        Me.UltraTabPageControl2.Controls.Add(Me.lblExcelDataCollection)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl2.Controls.Add(Me.Label6)
        Me.UltraTabPageControl2.Controls.Add(Me.ShapeContainer2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(825, 566)
        '
        'lblExcelOptions
        '
        Me.lblExcelOptions.AutoSize = True
        Me.lblExcelOptions.Location = New System.Drawing.Point(270, 146)
        Me.lblExcelOptions.Name = "lblExcelOptions"
        Me.lblExcelOptions.Size = New System.Drawing.Size(41, 20)
        Me.lblExcelOptions.TabIndex = 15
        Me.lblExcelOptions.Text = "OFF"
        '
        'lblExcelDataDump
        '
        Me.lblExcelDataDump.AutoSize = True
        Me.lblExcelDataDump.Location = New System.Drawing.Point(270, 102)
        Me.lblExcelDataDump.Name = "lblExcelDataDump"
        Me.lblExcelDataDump.Size = New System.Drawing.Size(41, 20)
        Me.lblExcelDataDump.TabIndex = 14
        Me.lblExcelDataDump.Text = "OFF"
        '
        'lblDataExcelDumpCollection
        '
        Me.lblDataExcelDumpCollection.AutoSize = True
        Me.lblDataExcelDumpCollection.Location = New System.Drawing.Point(270, 60)
        Me.lblDataExcelDumpCollection.Name = "lblDataExcelDumpCollection"
        Me.lblDataExcelDumpCollection.Size = New System.Drawing.Size(41, 20)
        Me.lblDataExcelDumpCollection.TabIndex = 13
        Me.lblDataExcelDumpCollection.Text = "OFF"
        '
        'PnlFormating
        '
        Me.PnlFormating.Controls.Add(Me.cboEOLItems)
        Me.PnlFormating.Controls.Add(Me.Label14)
        Me.PnlFormating.Location = New System.Drawing.Point(38, 386)
        Me.PnlFormating.Name = "PnlFormating"
        Me.PnlFormating.Size = New System.Drawing.Size(227, 86)
        Me.PnlFormating.TabIndex = 8
        Me.PnlFormating.Visible = False
        '
        'cboEOLItems
        '
        Me.cboEOLItems.FormattingEnabled = True
        Me.cboEOLItems.Items.AddRange(New Object() {"CR", "CR+LF", "TAB"})
        Me.cboEOLItems.Location = New System.Drawing.Point(8, 37)
        Me.cboEOLItems.Name = "cboEOLItems"
        Me.cboEOLItems.Size = New System.Drawing.Size(121, 28)
        Me.cboEOLItems.TabIndex = 83
        Me.cboEOLItems.Text = "CR"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(147, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Delimiter Formating"
        '
        'PnlHeaders
        '
        Me.PnlHeaders.Controls.Add(Me.chkGaugeID)
        Me.PnlHeaders.Controls.Add(Me.Label13)
        Me.PnlHeaders.Controls.Add(Me.chkReading)
        Me.PnlHeaders.Controls.Add(Me.chkDesc)
        Me.PnlHeaders.Controls.Add(Me.chkTime)
        Me.PnlHeaders.Controls.Add(Me.chkDate)
        Me.PnlHeaders.Location = New System.Drawing.Point(39, 193)
        Me.PnlHeaders.Name = "PnlHeaders"
        Me.PnlHeaders.Size = New System.Drawing.Size(227, 174)
        Me.PnlHeaders.TabIndex = 7
        Me.PnlHeaders.Visible = False
        '
        'chkGaugeID
        '
        Me.chkGaugeID.AutoSize = True
        Me.chkGaugeID.Location = New System.Drawing.Point(19, 147)
        Me.chkGaugeID.Name = "chkGaugeID"
        Me.chkGaugeID.Size = New System.Drawing.Size(98, 24)
        Me.chkGaugeID.TabIndex = 6
        Me.chkGaugeID.Text = "Gauge ID"
        Me.chkGaugeID.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 20)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Header Settings"
        '
        'chkReading
        '
        Me.chkReading.AutoSize = True
        Me.chkReading.Location = New System.Drawing.Point(19, 120)
        Me.chkReading.Name = "chkReading"
        Me.chkReading.Size = New System.Drawing.Size(88, 24)
        Me.chkReading.TabIndex = 3
        Me.chkReading.Text = "Reading"
        Me.chkReading.UseVisualStyleBackColor = True
        '
        'chkDesc
        '
        Me.chkDesc.AutoSize = True
        Me.chkDesc.Location = New System.Drawing.Point(19, 93)
        Me.chkDesc.Name = "chkDesc"
        Me.chkDesc.Size = New System.Drawing.Size(108, 24)
        Me.chkDesc.TabIndex = 2
        Me.chkDesc.Text = "Description"
        Me.chkDesc.UseVisualStyleBackColor = True
        '
        'chkTime
        '
        Me.chkTime.AutoSize = True
        Me.chkTime.Location = New System.Drawing.Point(19, 63)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(62, 24)
        Me.chkTime.TabIndex = 1
        Me.chkTime.Text = "Time"
        Me.chkTime.UseVisualStyleBackColor = True
        '
        'chkDate
        '
        Me.chkDate.AutoSize = True
        Me.chkDate.Location = New System.Drawing.Point(19, 33)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(63, 24)
        Me.chkDate.TabIndex = 0
        Me.chkDate.Text = "Date"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'lblExcelOption
        '
        Me.lblExcelOption.AutoSize = True
        Me.lblExcelOption.Location = New System.Drawing.Point(35, 151)
        Me.lblExcelOption.Name = "lblExcelOption"
        Me.lblExcelOption.Size = New System.Drawing.Size(150, 20)
        Me.lblExcelOption.TabIndex = 6
        Me.lblExcelOption.Text = "Show Excel Options"
        '
        'lblExcelDump
        '
        Me.lblExcelDump.AutoSize = True
        Me.lblExcelDump.Location = New System.Drawing.Point(35, 102)
        Me.lblExcelDump.Name = "lblExcelDump"
        Me.lblExcelDump.Size = New System.Drawing.Size(133, 20)
        Me.lblExcelDump.TabIndex = 4
        Me.lblExcelDump.Text = "Excel Data Dump"
        '
        'lblExcelDataCollection
        '
        Me.lblExcelDataCollection.AutoSize = True
        Me.lblExcelDataCollection.Location = New System.Drawing.Point(35, 61)
        Me.lblExcelDataCollection.Name = "lblExcelDataCollection"
        Me.lblExcelDataCollection.Size = New System.Drawing.Size(159, 20)
        Me.lblExcelDataCollection.TabIndex = 3
        Me.lblExcelDataCollection.Text = "Excel Data Collection"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblExportOptionDescription)
        Me.Panel3.Controls.Add(Me.lblExportsOptionHeading)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(313, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(512, 566)
        Me.Panel3.TabIndex = 1
        '
        'lblExportOptionDescription
        '
        Me.lblExportOptionDescription.AutoSize = True
        Me.lblExportOptionDescription.Location = New System.Drawing.Point(4, 48)
        Me.lblExportOptionDescription.Name = "lblExportOptionDescription"
        Me.lblExportOptionDescription.Size = New System.Drawing.Size(14, 20)
        Me.lblExportOptionDescription.TabIndex = 3
        Me.lblExportOptionDescription.Text = "-"
        Me.lblExportOptionDescription.Visible = False
        '
        'lblExportsOptionHeading
        '
        Me.lblExportsOptionHeading.AutoSize = True
        Me.lblExportsOptionHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportsOptionHeading.Location = New System.Drawing.Point(3, 6)
        Me.lblExportsOptionHeading.Name = "lblExportsOptionHeading"
        Me.lblExportsOptionHeading.Size = New System.Drawing.Size(21, 29)
        Me.lblExportsOptionHeading.TabIndex = 2
        Me.lblExportsOptionHeading.Text = "-"
        Me.lblExportsOptionHeading.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(154, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Export Options"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OSExcelHeaders, Me.RSExcelHeader, Me.OSExcelDataDump, Me.RSExcelDataDump, Me.OSExcelDataCollection, Me.RSExcelDataCollection})
        Me.ShapeContainer2.Size = New System.Drawing.Size(825, 566)
        Me.ShapeContainer2.TabIndex = 2
        Me.ShapeContainer2.TabStop = False
        '
        'OSExcelHeaders
        '
        Me.OSExcelHeaders.BackColor = System.Drawing.Color.Black
        Me.OSExcelHeaders.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSExcelHeaders.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelHeaders.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OSExcelHeaders.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelHeaders.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelHeaders.Location = New System.Drawing.Point(202, 146)
        Me.OSExcelHeaders.Name = "OSExcelHeaders"
        Me.OSExcelHeaders.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelHeaders.Size = New System.Drawing.Size(19, 19)
        '
        'RSExcelHeader
        '
        Me.RSExcelHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelHeader.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSExcelHeader.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelHeader.CornerRadius = 11
        Me.RSExcelHeader.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelHeader.Location = New System.Drawing.Point(199, 145)
        Me.RSExcelHeader.Name = "RSExcelHeader"
        Me.RSExcelHeader.Size = New System.Drawing.Size(56, 23)
        '
        'OSExcelDataDump
        '
        Me.OSExcelDataDump.BackColor = System.Drawing.Color.Black
        Me.OSExcelDataDump.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSExcelDataDump.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataDump.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OSExcelDataDump.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataDump.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataDump.Location = New System.Drawing.Point(202, 101)
        Me.OSExcelDataDump.Name = "OSExcelDataDump"
        Me.OSExcelDataDump.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataDump.Size = New System.Drawing.Size(19, 19)
        '
        'RSExcelDataDump
        '
        Me.RSExcelDataDump.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelDataDump.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSExcelDataDump.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelDataDump.CornerRadius = 11
        Me.RSExcelDataDump.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelDataDump.Location = New System.Drawing.Point(199, 100)
        Me.RSExcelDataDump.Name = "RSExcelDataDump"
        Me.RSExcelDataDump.Size = New System.Drawing.Size(56, 23)
        '
        'OSExcelDataCollection
        '
        Me.OSExcelDataCollection.BackColor = System.Drawing.Color.Black
        Me.OSExcelDataCollection.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OSExcelDataCollection.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataCollection.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OSExcelDataCollection.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataCollection.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataCollection.Location = New System.Drawing.Point(202, 61)
        Me.OSExcelDataCollection.Name = "OSExcelDataCollection"
        Me.OSExcelDataCollection.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OSExcelDataCollection.Size = New System.Drawing.Size(19, 19)
        '
        'RSExcelDataCollection
        '
        Me.RSExcelDataCollection.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelDataCollection.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RSExcelDataCollection.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelDataCollection.CornerRadius = 11
        Me.RSExcelDataCollection.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RSExcelDataCollection.Location = New System.Drawing.Point(199, 60)
        Me.RSExcelDataCollection.Name = "RSExcelDataCollection"
        Me.RSExcelDataCollection.Size = New System.Drawing.Size(56, 23)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Label32)
        Me.UltraTabPageControl4.Controls.Add(Me.Label31)
        Me.UltraTabPageControl4.Controls.Add(Me.Label30)
        Me.UltraTabPageControl4.Controls.Add(Me.Label18)
        Me.UltraTabPageControl4.Controls.Add(Me.Label17)
        Me.UltraTabPageControl4.Controls.Add(Me.Panel6)
        Me.UltraTabPageControl4.Controls.Add(Me.Label11)
        Me.UltraTabPageControl4.Controls.Add(Me.Label8)
        Me.UltraTabPageControl4.Controls.Add(Me.ShapeContainer3)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(825, 566)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(280, 135)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 20)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "OFF"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(280, 93)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 20)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "OFF"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(280, 49)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 20)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "OFF"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(47, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 20)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Display Chart Options"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(47, 95)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Download all Charts"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(327, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(498, 566)
        Me.Panel6.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(14, 20)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "-"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(13, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 29)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(47, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Display Charts"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(195, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data Chart Options"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape9, Me.RectangleShape9, Me.OvalShape7, Me.RectangleShape7, Me.OvalShape6, Me.RectangleShape6})
        Me.ShapeContainer3.Size = New System.Drawing.Size(825, 566)
        Me.ShapeContainer3.TabIndex = 3
        Me.ShapeContainer3.TabStop = False
        '
        'OvalShape9
        '
        Me.OvalShape9.BackColor = System.Drawing.Color.Black
        Me.OvalShape9.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape9.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape9.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape9.Location = New System.Drawing.Point(218, 136)
        Me.OvalShape9.Name = "OvalShape9"
        Me.OvalShape9.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape9.Size = New System.Drawing.Size(19, 19)
        '
        'RectangleShape9
        '
        Me.RectangleShape9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape9.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape9.CornerRadius = 11
        Me.RectangleShape9.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape9.Location = New System.Drawing.Point(215, 135)
        Me.RectangleShape9.Name = "RectangleShape9"
        Me.RectangleShape9.Size = New System.Drawing.Size(56, 23)
        '
        'OvalShape7
        '
        Me.OvalShape7.BackColor = System.Drawing.Color.Black
        Me.OvalShape7.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape7.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape7.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape7.Location = New System.Drawing.Point(217, 94)
        Me.OvalShape7.Name = "OvalShape7"
        Me.OvalShape7.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape7.Size = New System.Drawing.Size(19, 19)
        '
        'RectangleShape7
        '
        Me.RectangleShape7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape7.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape7.CornerRadius = 11
        Me.RectangleShape7.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape7.Location = New System.Drawing.Point(214, 93)
        Me.RectangleShape7.Name = "RectangleShape7"
        Me.RectangleShape7.Size = New System.Drawing.Size(56, 23)
        '
        'OvalShape6
        '
        Me.OvalShape6.BackColor = System.Drawing.Color.Black
        Me.OvalShape6.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape6.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape6.FillGradientColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape6.Location = New System.Drawing.Point(216, 49)
        Me.OvalShape6.Name = "OvalShape6"
        Me.OvalShape6.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OvalShape6.Size = New System.Drawing.Size(19, 19)
        '
        'RectangleShape6
        '
        Me.RectangleShape6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape6.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape6.CornerRadius = 11
        Me.RectangleShape6.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape6.Location = New System.Drawing.Point(213, 48)
        Me.RectangleShape6.Name = "RectangleShape6"
        Me.RectangleShape6.Size = New System.Drawing.Size(56, 23)
        '
        'PnlTopForm
        '
        Me.PnlTopForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PnlTopForm.Controls.Add(Me.btnReset)
        Me.PnlTopForm.Controls.Add(Me.btnInfo)
        Me.PnlTopForm.Controls.Add(Me.btnClose)
        Me.PnlTopForm.Controls.Add(Me.Panel5)
        Me.PnlTopForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTopForm.Location = New System.Drawing.Point(0, 0)
        Me.PnlTopForm.Name = "PnlTopForm"
        Me.PnlTopForm.Size = New System.Drawing.Size(977, 51)
        Me.PnlTopForm.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.PictureBox3)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(814, 51)
        Me.Panel5.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(195, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 29)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Configuration Screen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 684)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(977, 47)
        Me.Panel2.TabIndex = 2
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(3, 108)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(974, 570)
        Me.UltraTabControl1.TabIndex = 3
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        UltraTab1.Appearance = Appearance1
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Start-Up"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        UltraTab2.Appearance = Appearance2
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Communication"
        UltraTab2.Visible = False
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        UltraTab3.Appearance = Appearance3
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Exports"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        UltraTab4.Appearance = Appearance4
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Charts"
        UltraTab4.Visible = False
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(825, 566)
        '
        'PnlToolbar
        '
        Me.PnlToolbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlToolbar.Location = New System.Drawing.Point(0, 51)
        Me.PnlToolbar.Name = "PnlToolbar"
        Me.PnlToolbar.Size = New System.Drawing.Size(977, 40)
        Me.PnlToolbar.TabIndex = 5
        '
        'TmrShowCOM1
        '
        Me.TmrShowCOM1.Interval = 5
        '
        'TmrShowCOM2
        '
        Me.TmrShowCOM2.Interval = 5
        '
        'TmrShowWhitelist1
        '
        Me.TmrShowWhitelist1.Interval = 5
        '
        'TmrShowWhitelist2
        '
        Me.TmrShowWhitelist2.Interval = 5
        '
        'TmrShowTopPanel1
        '
        Me.TmrShowTopPanel1.Interval = 5
        '
        'TmrShowTopPanel2
        '
        Me.TmrShowTopPanel2.Interval = 5
        '
        'TmrShowMessage1
        '
        Me.TmrShowMessage1.Interval = 5
        '
        'TmrShowMessage2
        '
        Me.TmrShowMessage2.Interval = 5
        '
        'TmrExcelDataDumpCollection1
        '
        Me.TmrExcelDataDumpCollection1.Interval = 5
        '
        'TmrExcelDataDumpCollection2
        '
        Me.TmrExcelDataDumpCollection2.Interval = 5
        '
        'TmrExcelDataDump1
        '
        Me.TmrExcelDataDump1.Interval = 5
        '
        'TmrExcelDataDump2
        '
        Me.TmrExcelDataDump2.Interval = 5
        '
        'TmrShowExcelOptions1
        '
        Me.TmrShowExcelOptions1.Interval = 5
        '
        'TmrShowExcelOptions2
        '
        Me.TmrShowExcelOptions2.Interval = 5
        '
        'TmrModelSearch1
        '
        Me.TmrModelSearch1.Interval = 5
        '
        'TmrModelSearch2
        '
        Me.TmrModelSearch2.Interval = 5
        '
        'btnReset
        '
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnReset.Image = My.Resources.Resources.GU_Retest_24
        Me.btnReset.Location = New System.Drawing.Point(882, 1)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(25, 23)
        Me.btnReset.TabIndex = 8
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnInfo
        '
        Me.btnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInfo.Image = CType(resources.GetObject("btnInfo.Image"), System.Drawing.Image)
        Me.btnInfo.Location = New System.Drawing.Point(913, -2)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(25, 23)
        Me.btnInfo.TabIndex = 7
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(944, -2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(30, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(186, 44)
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'FrmMasterFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(977, 731)
        Me.Controls.Add(Me.PnlToolbar)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PnlTopForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmMasterFile"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.DataGridViewModels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.PnlFormating.ResumeLayout(False)
        Me.PnlFormating.PerformLayout()
        Me.PnlHeaders.ResumeLayout(False)
        Me.PnlHeaders.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.PnlTopForm.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
