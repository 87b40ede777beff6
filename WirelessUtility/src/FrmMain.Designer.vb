Partial Class FrmMain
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
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblRFChannel = New System.Windows.Forms.Label()
        Me.lblStationID = New System.Windows.Forms.Label()
        Me.lblNetworkSN = New System.Windows.Forms.Label()
        Me.lblPANID = New System.Windows.Forms.Label()
        Me.lblFrimwareVersion = New System.Windows.Forms.Label()
        Me.lblFirmwareDate = New System.Windows.Forms.Label()
        Me.lblOperationMode = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblModelNumber = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblWirelessBaseSerialNumber = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblWirelessBseSerialNumberInfo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblCOMPort = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.PnlMainStatus = New System.Windows.Forms.Panel()
        Me.LnkExcelNO = New System.Windows.Forms.LinkLabel()
        Me.lblExcelMessage = New System.Windows.Forms.Label()
        Me.LnkExcelYES = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblMainStatusText = New System.Windows.Forms.Label()
        Me.TmrConnectedGauges = New System.Windows.Forms.Timer(Me.components)
        Me.UpTime = New System.Windows.Forms.Timer(Me.components)
        Me.COMMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.PnlFormTop = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.btnCOMWindow = New System.Windows.Forms.Button()
        Me.btnWhiteList = New System.Windows.Forms.Button()
        Me.btnMasterFile2 = New System.Windows.Forms.Button()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.BtnRestart = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnCOMPort = New System.Windows.Forms.ToolStripButton()
        Me.BtnWireless = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUSBConnection = New System.Windows.Forms.ToolStripButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.UC_USBConnection1 = New Wireless_Utility.UC_USBConnection()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GaugeListGrid = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ConnectionPic1 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic2 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic3 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic4 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic5 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic6 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic7 = New System.Windows.Forms.PictureBox()
        Me.ConnectionPic8 = New System.Windows.Forms.PictureBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.UserControl12 = New Wireless_Utility.UserControl1()
        Me.UC_DeviceConnected1 = New Wireless_Utility.UC_DeviceConnected()
        Me.UC_Wireless_StartUp2 = New Wireless_Utility.UC_Wireless_StartUp()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMessages8 = New System.Windows.Forms.Label()
        Me.btnMessages7 = New System.Windows.Forms.Label()
        Me.btnMessages6 = New System.Windows.Forms.Label()
        Me.btnMessages5 = New System.Windows.Forms.Label()
        Me.btnMessages4 = New System.Windows.Forms.Label()
        Me.btnMessages3 = New System.Windows.Forms.Label()
        Me.btnMessages2 = New System.Windows.Forms.Label()
        Me.btnMessages1 = New System.Windows.Forms.Label()
        Me.btnConnDis1 = New System.Windows.Forms.Button()
        Me.btnSettings1 = New System.Windows.Forms.Button()
        Me.btnConDelete1 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo1 = New System.Windows.Forms.Button()
        Me.lblGauge1 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection1 = New System.Windows.Forms.Label()
        Me.lblGauge3 = New System.Windows.Forms.Label()
        Me.lblGauge2 = New System.Windows.Forms.Label()
        Me.lblGauge5 = New System.Windows.Forms.Label()
        Me.lblGauge4 = New System.Windows.Forms.Label()
        Me.lblGauge6 = New System.Windows.Forms.Label()
        Me.lblGauge7 = New System.Windows.Forms.Label()
        Me.lblGauge8 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection3 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection4 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection5 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection2 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection6 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection7 = New System.Windows.Forms.Label()
        Me.lblGaugeConnection8 = New System.Windows.Forms.Label()
        Me.btnConnDis2 = New System.Windows.Forms.Button()
        Me.btnConnDis3 = New System.Windows.Forms.Button()
        Me.btnConnDis4 = New System.Windows.Forms.Button()
        Me.btnConnDis5 = New System.Windows.Forms.Button()
        Me.btnConnDis6 = New System.Windows.Forms.Button()
        Me.btnConnDis7 = New System.Windows.Forms.Button()
        Me.btnConnDis8 = New System.Windows.Forms.Button()
        Me.btnSettings3 = New System.Windows.Forms.Button()
        Me.btnSettings4 = New System.Windows.Forms.Button()
        Me.btnSettings5 = New System.Windows.Forms.Button()
        Me.btnSettings2 = New System.Windows.Forms.Button()
        Me.btnSettings8 = New System.Windows.Forms.Button()
        Me.btnSettings7 = New System.Windows.Forms.Button()
        Me.btnSettings6 = New System.Windows.Forms.Button()
        Me.btnConDelete3 = New System.Windows.Forms.Button()
        Me.btnConDelete2 = New System.Windows.Forms.Button()
        Me.btnConDelete4 = New System.Windows.Forms.Button()
        Me.btnConDelete5 = New System.Windows.Forms.Button()
        Me.btnConDelete6 = New System.Windows.Forms.Button()
        Me.btnConDelete7 = New System.Windows.Forms.Button()
        Me.btnConDelete8 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo3 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo2 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo4 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo5 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo6 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo7 = New System.Windows.Forms.Button()
        Me.btnGaugeInfo8 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery3 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.btnGaugeBattery8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.PnlGridHeader = New System.Windows.Forms.Panel()
        Me.UC_Wireless_StartUp1 = New Wireless_Utility.UC_Wireless_StartUp()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.UserControl11 = New Wireless_Utility.UserControl1()
        Me.lblGaugeListNotification = New System.Windows.Forms.Label()
        Me.ToolStripGaugeList = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btnAddGauge = New System.Windows.Forms.ToolStripButton()
        Me.btnDeleteGaugeList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnChartDownload = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnVelocityChart = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDitanceChart = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnForceChart = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExcelData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGaugeSettings = New System.Windows.Forms.ToolStripButton()
        Me.btnDataDownload = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UC_USBConnection2 = New Wireless_Utility.UC_USBConnection()
        Me.lblAppVersion = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblAppStatus = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TmrExcelCheck = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipMainForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.TmrCheckBattery = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.PnlMainStatus.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFormTop.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolStrip.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GaugeListGrid.SuspendLayout()
        CType(Me.ConnectionPic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionPic8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PnlGridHeader.SuspendLayout()
        Me.ToolStripGaugeList.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Label45)
        Me.UltraTabPageControl1.Controls.Add(Me.Label20)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel7)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel14)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel6)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.UltraTabPageControl1, "UltraTabPageControl1")
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label19)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.ShapeContainer1)
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Name = "Panel14"
        '
        'ShapeContainer1
        '
        resources.ApplyResources(Me.ShapeContainer1, "ShapeContainer1")
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        resources.ApplyResources(Me.RectangleShape1, "RectangleShape1")
        Me.RectangleShape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RectangleShape1.Name = "RectangleShape1"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblRFChannel)
        Me.Panel6.Controls.Add(Me.lblStationID)
        Me.Panel6.Controls.Add(Me.lblNetworkSN)
        Me.Panel6.Controls.Add(Me.lblPANID)
        Me.Panel6.Controls.Add(Me.lblFrimwareVersion)
        Me.Panel6.Controls.Add(Me.lblFirmwareDate)
        Me.Panel6.Controls.Add(Me.lblOperationMode)
        Me.Panel6.Controls.Add(Me.lblDescription)
        Me.Panel6.Controls.Add(Me.lblModelNumber)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'lblRFChannel
        '
        resources.ApplyResources(Me.lblRFChannel, "lblRFChannel")
        Me.lblRFChannel.Name = "lblRFChannel"
        '
        'lblStationID
        '
        resources.ApplyResources(Me.lblStationID, "lblStationID")
        Me.lblStationID.Name = "lblStationID"
        '
        'lblNetworkSN
        '
        resources.ApplyResources(Me.lblNetworkSN, "lblNetworkSN")
        Me.lblNetworkSN.Name = "lblNetworkSN"
        '
        'lblPANID
        '
        resources.ApplyResources(Me.lblPANID, "lblPANID")
        Me.lblPANID.Name = "lblPANID"
        '
        'lblFrimwareVersion
        '
        resources.ApplyResources(Me.lblFrimwareVersion, "lblFrimwareVersion")
        Me.lblFrimwareVersion.Name = "lblFrimwareVersion"
        '
        'lblFirmwareDate
        '
        resources.ApplyResources(Me.lblFirmwareDate, "lblFirmwareDate")
        Me.lblFirmwareDate.Name = "lblFirmwareDate"
        '
        'lblOperationMode
        '
        resources.ApplyResources(Me.lblOperationMode, "lblOperationMode")
        Me.lblOperationMode.Name = "lblOperationMode"
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        '
        'lblModelNumber
        '
        resources.ApplyResources(Me.lblModelNumber, "lblModelNumber")
        Me.lblModelNumber.Name = "lblModelNumber"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblWirelessBaseSerialNumber)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Panel4)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'lblWirelessBaseSerialNumber
        '
        resources.ApplyResources(Me.lblWirelessBaseSerialNumber, "lblWirelessBaseSerialNumber")
        Me.lblWirelessBaseSerialNumber.Name = "lblWirelessBaseSerialNumber"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.SplitContainer1)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel5)
        resources.ApplyResources(Me.UltraTabPageControl2, "UltraTabPageControl2")
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel12)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.UltraGrid1)
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label58)
        Me.Panel12.Controls.Add(Me.Label57)
        Me.Panel12.Controls.Add(Me.Label56)
        Me.Panel12.Controls.Add(Me.Label55)
        Me.Panel12.Controls.Add(Me.Label54)
        Me.Panel12.Controls.Add(Me.Label53)
        Me.Panel12.Controls.Add(Me.Label52)
        Me.Panel12.Controls.Add(Me.Label51)
        Me.Panel12.Controls.Add(Me.Label50)
        Me.Panel12.Controls.Add(Me.Label49)
        Me.Panel12.Controls.Add(Me.Label48)
        Me.Panel12.Controls.Add(Me.Label47)
        Me.Panel12.Controls.Add(Me.Label46)
        Me.Panel12.Controls.Add(Me.Label32)
        Me.Panel12.Controls.Add(Me.Label31)
        Me.Panel12.Controls.Add(Me.Label30)
        Me.Panel12.Controls.Add(Me.Label29)
        Me.Panel12.Controls.Add(Me.Label28)
        Me.Panel12.Controls.Add(Me.Label27)
        Me.Panel12.Controls.Add(Me.Label26)
        Me.Panel12.Controls.Add(Me.Label25)
        Me.Panel12.Controls.Add(Me.Label24)
        Me.Panel12.Controls.Add(Me.Label13)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Controls.Add(Me.Label11)
        Me.Panel12.Controls.Add(Me.Label10)
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'UltraGrid1
        '
        resources.ApplyResources(Me.UltraGrid1, "UltraGrid1")
        Me.UltraGrid1.Name = "UltraGrid1"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button4)
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = My.Resources.Resources.WU_Lock
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.ListBox1)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel9)
        resources.ApplyResources(Me.UltraTabPageControl3, "UltraTabPageControl3")
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Panel11)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label44)
        Me.Panel11.Controls.Add(Me.PictureBox1)
        Me.Panel11.Controls.Add(Me.Label21)
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.WU_Battery100
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'lblWirelessBseSerialNumberInfo
        '
        resources.ApplyResources(Me.lblWirelessBseSerialNumberInfo, "lblWirelessBseSerialNumberInfo")
        Me.lblWirelessBseSerialNumberInfo.Name = "lblWirelessBseSerialNumberInfo"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Name = "lblVersion"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.PeachPuff
        Me.Label33.Name = "Label33"
        '
        'lblCOMPort
        '
        resources.ApplyResources(Me.lblCOMPort, "lblCOMPort")
        Me.lblCOMPort.Name = "lblCOMPort"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.PeachPuff
        Me.Label35.Name = "Label35"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.PeachPuff
        Me.Label37.Name = "Label37"
        '
        'lblStatus
        '
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.Name = "lblStatus"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        resources.ApplyResources(Me.UltraTabControl1, "UltraTabControl1")
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        UltraTab1.TabPage = Me.UltraTabPageControl1
        resources.ApplyResources(UltraTab1, "UltraTab1")
        UltraTab1.ForceApplyResources = ""
        UltraTab2.TabPage = Me.UltraTabPageControl2
        resources.ApplyResources(UltraTab2, "UltraTab2")
        UltraTab2.ForceApplyResources = ""
        UltraTab3.TabPage = Me.UltraTabPageControl3
        resources.ApplyResources(UltraTab3, "UltraTab3")
        UltraTab3.ForceApplyResources = ""
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        resources.ApplyResources(Me.UltraTabSharedControlsPage1, "UltraTabSharedControlsPage1")
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        '
        'PnlMainStatus
        '
        Me.PnlMainStatus.BackColor = System.Drawing.Color.LightGreen
        Me.PnlMainStatus.Controls.Add(Me.LnkExcelNO)
        Me.PnlMainStatus.Controls.Add(Me.lblExcelMessage)
        Me.PnlMainStatus.Controls.Add(Me.LnkExcelYES)
        Me.PnlMainStatus.Controls.Add(Me.PictureBox2)
        Me.PnlMainStatus.Controls.Add(Me.lblMainStatusText)
        resources.ApplyResources(Me.PnlMainStatus, "PnlMainStatus")
        Me.PnlMainStatus.Name = "PnlMainStatus"
        '
        'LnkExcelNO
        '
        resources.ApplyResources(Me.LnkExcelNO, "LnkExcelNO")
        Me.LnkExcelNO.Name = "LnkExcelNO"
        Me.LnkExcelNO.TabStop = True
        '
        'lblExcelMessage
        '
        resources.ApplyResources(Me.lblExcelMessage, "lblExcelMessage")
        Me.lblExcelMessage.Name = "lblExcelMessage"
        '
        'LnkExcelYES
        '
        resources.ApplyResources(Me.LnkExcelYES, "LnkExcelYES")
        Me.LnkExcelYES.Name = "LnkExcelYES"
        Me.LnkExcelYES.TabStop = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.icons8_ok_40
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'lblMainStatusText
        '
        resources.ApplyResources(Me.lblMainStatusText, "lblMainStatusText")
        Me.lblMainStatusText.Name = "lblMainStatusText"
        '
        'TmrConnectedGauges
        '
        Me.TmrConnectedGauges.Interval = 1000
        '
        'UpTime
        '
        Me.UpTime.Interval = 1000
        '
        'COMMonitor
        '
        Me.COMMonitor.Interval = 1000
        '
        'PnlFormTop
        '
        Me.PnlFormTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PnlFormTop.Controls.Add(Me.PictureBox4)
        Me.PnlFormTop.Controls.Add(Me.btnCOMWindow)
        Me.PnlFormTop.Controls.Add(Me.btnWhiteList)
        Me.PnlFormTop.Controls.Add(Me.btnMasterFile2)
        Me.PnlFormTop.Controls.Add(Me.btnInfo)
        Me.PnlFormTop.Controls.Add(Me.Label34)
        Me.PnlFormTop.Controls.Add(Me.btnClose)
        Me.PnlFormTop.Controls.Add(Me.PictureBox3)
        Me.PnlFormTop.Controls.Add(Me.btnMinimize)
        Me.PnlFormTop.Controls.Add(Me.lblVersion)
        resources.ApplyResources(Me.PnlFormTop, "PnlFormTop")
        Me.PnlFormTop.Name = "PnlFormTop"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'btnCOMWindow
        '
        resources.ApplyResources(Me.btnCOMWindow, "btnCOMWindow")
        Me.btnCOMWindow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCOMWindow.Image = My.Resources.Resources.GU_COMWindow
        Me.btnCOMWindow.Name = "btnCOMWindow"
        Me.btnCOMWindow.UseVisualStyleBackColor = True
        '
        'btnWhiteList
        '
        resources.ApplyResources(Me.btnWhiteList, "btnWhiteList")
        Me.btnWhiteList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnWhiteList.Image = My.Resources.Resources.GU_Network
        Me.btnWhiteList.Name = "btnWhiteList"
        Me.btnWhiteList.UseVisualStyleBackColor = True
        '
        'btnMasterFile2
        '
        resources.ApplyResources(Me.btnMasterFile2, "btnMasterFile2")
        Me.btnMasterFile2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMasterFile2.Image = My.Resources.Resources.GU_Tune_24
        Me.btnMasterFile2.Name = "btnMasterFile2"
        Me.btnMasterFile2.UseVisualStyleBackColor = True
        '
        'btnInfo
        '
        resources.ApplyResources(Me.btnInfo, "btnInfo")
        Me.btnInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'btnMinimize
        '
        resources.ApplyResources(Me.btnMinimize, "btnMinimize")
        Me.btnMinimize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMinimize.Image = My.Resources.Resources.WU_Minimize
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.UseVisualStyleBackColor = True
        '
        'MainToolStrip
        '
        Me.MainToolStrip.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.MainToolStrip, "MainToolStrip")
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnRestart, Me.ToolStripSeparator1, Me.BtnCOMPort, Me.BtnWireless, Me.ToolStripSeparator2, Me.btnUSBConnection})
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'BtnRestart
        '
        Me.BtnRestart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnRestart.Image = My.Resources.Resources.WU_Restart
        resources.ApplyResources(Me.BtnRestart, "BtnRestart")
        Me.BtnRestart.Name = "BtnRestart"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'BtnCOMPort
        '
        Me.BtnCOMPort.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnCOMPort.Image = My.Resources.Resources.WU_USB
        resources.ApplyResources(Me.BtnCOMPort, "BtnCOMPort")
        Me.BtnCOMPort.Name = "BtnCOMPort"
        '
        'BtnWireless
        '
        Me.BtnWireless.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnWireless.Image = My.Resources.Resources.WU_Wireless
        resources.ApplyResources(Me.BtnWireless, "BtnWireless")
        Me.BtnWireless.Name = "BtnWireless"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btnUSBConnection
        '
        Me.btnUSBConnection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUSBConnection.Image = My.Resources.Resources.GU_USBDownload
        resources.ApplyResources(Me.btnUSBConnection, "btnUSBConnection")
        Me.btnUSBConnection.Name = "btnUSBConnection"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel13.Controls.Add(Me.UC_USBConnection1)
        Me.Panel13.Controls.Add(Me.Label39)
        Me.Panel13.Controls.Add(Me.GaugeListGrid)
        Me.Panel13.Controls.Add(Me.UltraTabControl1)
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'UC_USBConnection1
        '
        Me.UC_USBConnection1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.UC_USBConnection1, "UC_USBConnection1")
        Me.UC_USBConnection1.Name = "UC_USBConnection1"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'GaugeListGrid
        '
        resources.ApplyResources(Me.GaugeListGrid, "GaugeListGrid")
        Me.GaugeListGrid.Controls.Add(Me.Label1, 0, 0)
        Me.GaugeListGrid.Controls.Add(Me.Label36, 1, 0)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic1, 2, 1)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic2, 2, 2)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic3, 2, 3)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic4, 2, 4)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic5, 2, 5)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic6, 2, 6)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic7, 2, 7)
        Me.GaugeListGrid.Controls.Add(Me.ConnectionPic8, 2, 8)
        Me.GaugeListGrid.Name = "GaugeListGrid"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'ConnectionPic1
        '
        resources.ApplyResources(Me.ConnectionPic1, "ConnectionPic1")
        Me.ConnectionPic1.Image = My.Resources.Resources.GU_ConnectionCheck
        Me.ConnectionPic1.Name = "ConnectionPic1"
        Me.ConnectionPic1.TabStop = False
        '
        'ConnectionPic2
        '
        resources.ApplyResources(Me.ConnectionPic2, "ConnectionPic2")
        Me.ConnectionPic2.Image = My.Resources.Resources.GU_ConnectionCheck
        Me.ConnectionPic2.Name = "ConnectionPic2"
        Me.ConnectionPic2.TabStop = False
        '
        'ConnectionPic3
        '
        resources.ApplyResources(Me.ConnectionPic3, "ConnectionPic3")
        Me.ConnectionPic3.Image = My.Resources.Resources.GU_ConnectionCheck
        Me.ConnectionPic3.Name = "ConnectionPic3"
        Me.ConnectionPic3.TabStop = False
        '
        'ConnectionPic4
        '
        Me.ConnectionPic4.Image = My.Resources.Resources.GU_ConnectionCheck
        resources.ApplyResources(Me.ConnectionPic4, "ConnectionPic4")
        Me.ConnectionPic4.Name = "ConnectionPic4"
        Me.ConnectionPic4.TabStop = False
        '
        'ConnectionPic5
        '
        Me.ConnectionPic5.Image = My.Resources.Resources.GU_ConnectionCheck
        resources.ApplyResources(Me.ConnectionPic5, "ConnectionPic5")
        Me.ConnectionPic5.Name = "ConnectionPic5"
        Me.ConnectionPic5.TabStop = False
        '
        'ConnectionPic6
        '
        Me.ConnectionPic6.Image = My.Resources.Resources.GU_ConnectionCheck
        resources.ApplyResources(Me.ConnectionPic6, "ConnectionPic6")
        Me.ConnectionPic6.Name = "ConnectionPic6"
        Me.ConnectionPic6.TabStop = False
        '
        'ConnectionPic7
        '
        Me.ConnectionPic7.Image = My.Resources.Resources.GU_ConnectionCheck
        resources.ApplyResources(Me.ConnectionPic7, "ConnectionPic7")
        Me.ConnectionPic7.Name = "ConnectionPic7"
        Me.ConnectionPic7.TabStop = False
        '
        'ConnectionPic8
        '
        Me.ConnectionPic8.Image = My.Resources.Resources.GU_ConnectionCheck
        resources.ApplyResources(Me.ConnectionPic8, "ConnectionPic8")
        Me.ConnectionPic8.Name = "ConnectionPic8"
        Me.ConnectionPic8.TabStop = False
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.UserControl12)
        Me.Panel15.Controls.Add(Me.UC_DeviceConnected1)
        Me.Panel15.Controls.Add(Me.UC_Wireless_StartUp2)
        Me.Panel15.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel15.Controls.Add(Me.PnlGridHeader)
        Me.Panel15.Controls.Add(Me.UserControl11)
        Me.Panel15.Controls.Add(Me.lblGaugeListNotification)
        Me.Panel15.Controls.Add(Me.ToolStripGaugeList)
        Me.Panel15.Controls.Add(Me.Panel2)
        Me.Panel15.Controls.Add(Me.Panel1)
        Me.Panel15.Controls.Add(Me.MainToolStrip)
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.Name = "Panel15"
        '
        'UserControl12
        '
        resources.ApplyResources(Me.UserControl12, "UserControl12")
        Me.UserControl12.Name = "UserControl12"
        Me.UserControl12.rr = 0
        '
        'UC_DeviceConnected1
        '
        Me.UC_DeviceConnected1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UC_DeviceConnected1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.UC_DeviceConnected1, "UC_DeviceConnected1")
        Me.UC_DeviceConnected1.Name = "UC_DeviceConnected1"
        '
        'UC_Wireless_StartUp2
        '
        Me.UC_Wireless_StartUp2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UC_Wireless_StartUp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.UC_Wireless_StartUp2, "UC_Wireless_StartUp2")
        Me.UC_Wireless_StartUp2.Name = "UC_Wireless_StartUp2"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages8, 7, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages7, 7, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages6, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages5, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages4, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages3, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages2, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMessages1, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete1, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo1, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGauge8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection7, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGaugeConnection8, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis6, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis7, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConnDis8, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings3, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings4, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings5, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings8, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings7, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSettings6, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete3, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete2, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete4, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete5, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete6, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete7, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConDelete8, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo3, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo2, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo4, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo5, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo6, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo7, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeInfo8, 5, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery1, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery2, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery3, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button3, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery4, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button5, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery5, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button6, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery6, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button7, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery7, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button8, 6, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGaugeBattery8, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Button9, 6, 7)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'btnMessages8
        '
        resources.ApplyResources(Me.btnMessages8, "btnMessages8")
        Me.btnMessages8.Name = "btnMessages8"
        '
        'btnMessages7
        '
        resources.ApplyResources(Me.btnMessages7, "btnMessages7")
        Me.btnMessages7.Name = "btnMessages7"
        '
        'btnMessages6
        '
        resources.ApplyResources(Me.btnMessages6, "btnMessages6")
        Me.btnMessages6.Name = "btnMessages6"
        '
        'btnMessages5
        '
        resources.ApplyResources(Me.btnMessages5, "btnMessages5")
        Me.btnMessages5.Name = "btnMessages5"
        '
        'btnMessages4
        '
        resources.ApplyResources(Me.btnMessages4, "btnMessages4")
        Me.btnMessages4.Name = "btnMessages4"
        '
        'btnMessages3
        '
        resources.ApplyResources(Me.btnMessages3, "btnMessages3")
        Me.btnMessages3.Name = "btnMessages3"
        '
        'btnMessages2
        '
        resources.ApplyResources(Me.btnMessages2, "btnMessages2")
        Me.btnMessages2.Name = "btnMessages2"
        '
        'btnMessages1
        '
        resources.ApplyResources(Me.btnMessages1, "btnMessages1")
        Me.btnMessages1.Name = "btnMessages1"
        '
        'btnConnDis1
        '
        resources.ApplyResources(Me.btnConnDis1, "btnConnDis1")
        Me.btnConnDis1.ForeColor = System.Drawing.Color.White
        Me.btnConnDis1.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis1.Name = "btnConnDis1"
        Me.btnConnDis1.UseVisualStyleBackColor = True
        '
        'btnSettings1
        '
        resources.ApplyResources(Me.btnSettings1, "btnSettings1")
        Me.btnSettings1.ForeColor = System.Drawing.Color.White
        Me.btnSettings1.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings1.Name = "btnSettings1"
        Me.btnSettings1.UseVisualStyleBackColor = True
        '
        'btnConDelete1
        '
        resources.ApplyResources(Me.btnConDelete1, "btnConDelete1")
        Me.btnConDelete1.ForeColor = System.Drawing.Color.White
        Me.btnConDelete1.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete1.Name = "btnConDelete1"
        Me.btnConDelete1.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo1
        '
        resources.ApplyResources(Me.btnGaugeInfo1, "btnGaugeInfo1")
        Me.btnGaugeInfo1.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo1.Name = "btnGaugeInfo1"
        Me.btnGaugeInfo1.UseVisualStyleBackColor = True
        '
        'lblGauge1
        '
        resources.ApplyResources(Me.lblGauge1, "lblGauge1")
        Me.lblGauge1.Name = "lblGauge1"
        '
        'lblGaugeConnection1
        '
        resources.ApplyResources(Me.lblGaugeConnection1, "lblGaugeConnection1")
        Me.lblGaugeConnection1.Name = "lblGaugeConnection1"
        '
        'lblGauge3
        '
        resources.ApplyResources(Me.lblGauge3, "lblGauge3")
        Me.lblGauge3.Name = "lblGauge3"
        '
        'lblGauge2
        '
        resources.ApplyResources(Me.lblGauge2, "lblGauge2")
        Me.lblGauge2.Name = "lblGauge2"
        '
        'lblGauge5
        '
        resources.ApplyResources(Me.lblGauge5, "lblGauge5")
        Me.lblGauge5.Name = "lblGauge5"
        '
        'lblGauge4
        '
        resources.ApplyResources(Me.lblGauge4, "lblGauge4")
        Me.lblGauge4.Name = "lblGauge4"
        '
        'lblGauge6
        '
        resources.ApplyResources(Me.lblGauge6, "lblGauge6")
        Me.lblGauge6.Name = "lblGauge6"
        '
        'lblGauge7
        '
        resources.ApplyResources(Me.lblGauge7, "lblGauge7")
        Me.lblGauge7.Name = "lblGauge7"
        '
        'lblGauge8
        '
        resources.ApplyResources(Me.lblGauge8, "lblGauge8")
        Me.lblGauge8.Name = "lblGauge8"
        '
        'lblGaugeConnection3
        '
        resources.ApplyResources(Me.lblGaugeConnection3, "lblGaugeConnection3")
        Me.lblGaugeConnection3.Name = "lblGaugeConnection3"
        '
        'lblGaugeConnection4
        '
        resources.ApplyResources(Me.lblGaugeConnection4, "lblGaugeConnection4")
        Me.lblGaugeConnection4.Name = "lblGaugeConnection4"
        '
        'lblGaugeConnection5
        '
        resources.ApplyResources(Me.lblGaugeConnection5, "lblGaugeConnection5")
        Me.lblGaugeConnection5.Name = "lblGaugeConnection5"
        '
        'lblGaugeConnection2
        '
        resources.ApplyResources(Me.lblGaugeConnection2, "lblGaugeConnection2")
        Me.lblGaugeConnection2.Name = "lblGaugeConnection2"
        '
        'lblGaugeConnection6
        '
        resources.ApplyResources(Me.lblGaugeConnection6, "lblGaugeConnection6")
        Me.lblGaugeConnection6.Name = "lblGaugeConnection6"
        '
        'lblGaugeConnection7
        '
        resources.ApplyResources(Me.lblGaugeConnection7, "lblGaugeConnection7")
        Me.lblGaugeConnection7.Name = "lblGaugeConnection7"
        '
        'lblGaugeConnection8
        '
        resources.ApplyResources(Me.lblGaugeConnection8, "lblGaugeConnection8")
        Me.lblGaugeConnection8.Name = "lblGaugeConnection8"
        '
        'btnConnDis2
        '
        resources.ApplyResources(Me.btnConnDis2, "btnConnDis2")
        Me.btnConnDis2.ForeColor = System.Drawing.Color.White
        Me.btnConnDis2.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis2.Name = "btnConnDis2"
        Me.btnConnDis2.UseVisualStyleBackColor = True
        '
        'btnConnDis3
        '
        resources.ApplyResources(Me.btnConnDis3, "btnConnDis3")
        Me.btnConnDis3.ForeColor = System.Drawing.Color.White
        Me.btnConnDis3.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis3.Name = "btnConnDis3"
        Me.btnConnDis3.UseVisualStyleBackColor = True
        '
        'btnConnDis4
        '
        resources.ApplyResources(Me.btnConnDis4, "btnConnDis4")
        Me.btnConnDis4.ForeColor = System.Drawing.Color.White
        Me.btnConnDis4.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis4.Name = "btnConnDis4"
        Me.btnConnDis4.UseVisualStyleBackColor = True
        '
        'btnConnDis5
        '
        resources.ApplyResources(Me.btnConnDis5, "btnConnDis5")
        Me.btnConnDis5.ForeColor = System.Drawing.Color.White
        Me.btnConnDis5.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis5.Name = "btnConnDis5"
        Me.btnConnDis5.UseVisualStyleBackColor = True
        '
        'btnConnDis6
        '
        resources.ApplyResources(Me.btnConnDis6, "btnConnDis6")
        Me.btnConnDis6.ForeColor = System.Drawing.Color.White
        Me.btnConnDis6.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis6.Name = "btnConnDis6"
        Me.btnConnDis6.UseVisualStyleBackColor = True
        '
        'btnConnDis7
        '
        resources.ApplyResources(Me.btnConnDis7, "btnConnDis7")
        Me.btnConnDis7.ForeColor = System.Drawing.Color.White
        Me.btnConnDis7.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis7.Name = "btnConnDis7"
        Me.btnConnDis7.UseVisualStyleBackColor = True
        '
        'btnConnDis8
        '
        resources.ApplyResources(Me.btnConnDis8, "btnConnDis8")
        Me.btnConnDis8.ForeColor = System.Drawing.Color.White
        Me.btnConnDis8.Image = My.Resources.Resources.GU_Disconnected
        Me.btnConnDis8.Name = "btnConnDis8"
        Me.btnConnDis8.UseVisualStyleBackColor = True
        '
        'btnSettings3
        '
        resources.ApplyResources(Me.btnSettings3, "btnSettings3")
        Me.btnSettings3.ForeColor = System.Drawing.Color.White
        Me.btnSettings3.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings3.Name = "btnSettings3"
        Me.btnSettings3.UseVisualStyleBackColor = True
        '
        'btnSettings4
        '
        resources.ApplyResources(Me.btnSettings4, "btnSettings4")
        Me.btnSettings4.ForeColor = System.Drawing.Color.White
        Me.btnSettings4.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings4.Name = "btnSettings4"
        Me.btnSettings4.UseVisualStyleBackColor = True
        '
        'btnSettings5
        '
        resources.ApplyResources(Me.btnSettings5, "btnSettings5")
        Me.btnSettings5.ForeColor = System.Drawing.Color.White
        Me.btnSettings5.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings5.Name = "btnSettings5"
        Me.btnSettings5.UseVisualStyleBackColor = True
        '
        'btnSettings2
        '
        resources.ApplyResources(Me.btnSettings2, "btnSettings2")
        Me.btnSettings2.ForeColor = System.Drawing.Color.White
        Me.btnSettings2.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings2.Name = "btnSettings2"
        Me.btnSettings2.UseVisualStyleBackColor = True
        '
        'btnSettings8
        '
        resources.ApplyResources(Me.btnSettings8, "btnSettings8")
        Me.btnSettings8.ForeColor = System.Drawing.Color.White
        Me.btnSettings8.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings8.Name = "btnSettings8"
        Me.btnSettings8.UseVisualStyleBackColor = True
        '
        'btnSettings7
        '
        resources.ApplyResources(Me.btnSettings7, "btnSettings7")
        Me.btnSettings7.ForeColor = System.Drawing.Color.White
        Me.btnSettings7.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings7.Name = "btnSettings7"
        Me.btnSettings7.UseVisualStyleBackColor = True
        '
        'btnSettings6
        '
        resources.ApplyResources(Me.btnSettings6, "btnSettings6")
        Me.btnSettings6.ForeColor = System.Drawing.Color.White
        Me.btnSettings6.Image = My.Resources.Resources.WU_Settings_Min
        Me.btnSettings6.Name = "btnSettings6"
        Me.btnSettings6.UseVisualStyleBackColor = True
        '
        'btnConDelete3
        '
        resources.ApplyResources(Me.btnConDelete3, "btnConDelete3")
        Me.btnConDelete3.ForeColor = System.Drawing.Color.White
        Me.btnConDelete3.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete3.Name = "btnConDelete3"
        Me.btnConDelete3.UseVisualStyleBackColor = True
        '
        'btnConDelete2
        '
        resources.ApplyResources(Me.btnConDelete2, "btnConDelete2")
        Me.btnConDelete2.ForeColor = System.Drawing.Color.White
        Me.btnConDelete2.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete2.Name = "btnConDelete2"
        Me.btnConDelete2.UseVisualStyleBackColor = True
        '
        'btnConDelete4
        '
        resources.ApplyResources(Me.btnConDelete4, "btnConDelete4")
        Me.btnConDelete4.ForeColor = System.Drawing.Color.White
        Me.btnConDelete4.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete4.Name = "btnConDelete4"
        Me.btnConDelete4.UseVisualStyleBackColor = True
        '
        'btnConDelete5
        '
        resources.ApplyResources(Me.btnConDelete5, "btnConDelete5")
        Me.btnConDelete5.ForeColor = System.Drawing.Color.White
        Me.btnConDelete5.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete5.Name = "btnConDelete5"
        Me.btnConDelete5.UseVisualStyleBackColor = True
        '
        'btnConDelete6
        '
        resources.ApplyResources(Me.btnConDelete6, "btnConDelete6")
        Me.btnConDelete6.ForeColor = System.Drawing.Color.White
        Me.btnConDelete6.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete6.Name = "btnConDelete6"
        Me.btnConDelete6.UseVisualStyleBackColor = True
        '
        'btnConDelete7
        '
        resources.ApplyResources(Me.btnConDelete7, "btnConDelete7")
        Me.btnConDelete7.ForeColor = System.Drawing.Color.White
        Me.btnConDelete7.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete7.Name = "btnConDelete7"
        Me.btnConDelete7.UseVisualStyleBackColor = True
        '
        'btnConDelete8
        '
        resources.ApplyResources(Me.btnConDelete8, "btnConDelete8")
        Me.btnConDelete8.ForeColor = System.Drawing.Color.White
        Me.btnConDelete8.Image = My.Resources.Resources.GU_Trash
        Me.btnConDelete8.Name = "btnConDelete8"
        Me.btnConDelete8.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo3
        '
        resources.ApplyResources(Me.btnGaugeInfo3, "btnGaugeInfo3")
        Me.btnGaugeInfo3.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo3.Name = "btnGaugeInfo3"
        Me.btnGaugeInfo3.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo2
        '
        resources.ApplyResources(Me.btnGaugeInfo2, "btnGaugeInfo2")
        Me.btnGaugeInfo2.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo2.Name = "btnGaugeInfo2"
        Me.btnGaugeInfo2.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo4
        '
        resources.ApplyResources(Me.btnGaugeInfo4, "btnGaugeInfo4")
        Me.btnGaugeInfo4.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo4.Name = "btnGaugeInfo4"
        Me.btnGaugeInfo4.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo5
        '
        resources.ApplyResources(Me.btnGaugeInfo5, "btnGaugeInfo5")
        Me.btnGaugeInfo5.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo5.Name = "btnGaugeInfo5"
        Me.btnGaugeInfo5.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo6
        '
        resources.ApplyResources(Me.btnGaugeInfo6, "btnGaugeInfo6")
        Me.btnGaugeInfo6.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo6.Name = "btnGaugeInfo6"
        Me.btnGaugeInfo6.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo7
        '
        resources.ApplyResources(Me.btnGaugeInfo7, "btnGaugeInfo7")
        Me.btnGaugeInfo7.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo7.Name = "btnGaugeInfo7"
        Me.btnGaugeInfo7.UseVisualStyleBackColor = True
        '
        'btnGaugeInfo8
        '
        resources.ApplyResources(Me.btnGaugeInfo8, "btnGaugeInfo8")
        Me.btnGaugeInfo8.ForeColor = System.Drawing.Color.White
        Me.btnGaugeInfo8.Name = "btnGaugeInfo8"
        Me.btnGaugeInfo8.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery1
        '
        resources.ApplyResources(Me.btnGaugeBattery1, "btnGaugeBattery1")
        Me.btnGaugeBattery1.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery1.Name = "btnGaugeBattery1"
        Me.btnGaugeBattery1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.GU_Battery_100
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery2
        '
        resources.ApplyResources(Me.btnGaugeBattery2, "btnGaugeBattery2")
        Me.btnGaugeBattery2.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery2.Name = "btnGaugeBattery2"
        Me.btnGaugeBattery2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.GU_Battery_100
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery3
        '
        resources.ApplyResources(Me.btnGaugeBattery3, "btnGaugeBattery3")
        Me.btnGaugeBattery3.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery3.Name = "btnGaugeBattery3"
        Me.btnGaugeBattery3.UseVisualStyleBackColor = True
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.GU_Battery_100
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery4
        '
        resources.ApplyResources(Me.btnGaugeBattery4, "btnGaugeBattery4")
        Me.btnGaugeBattery4.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery4.Name = "btnGaugeBattery4"
        Me.btnGaugeBattery4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = My.Resources.Resources.GU_Battery_100
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery5
        '
        resources.ApplyResources(Me.btnGaugeBattery5, "btnGaugeBattery5")
        Me.btnGaugeBattery5.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery5.Name = "btnGaugeBattery5"
        Me.btnGaugeBattery5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = My.Resources.Resources.GU_Battery_100
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery6
        '
        resources.ApplyResources(Me.btnGaugeBattery6, "btnGaugeBattery6")
        Me.btnGaugeBattery6.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery6.Name = "btnGaugeBattery6"
        Me.btnGaugeBattery6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Image = My.Resources.Resources.GU_Battery_100
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery7
        '
        resources.ApplyResources(Me.btnGaugeBattery7, "btnGaugeBattery7")
        Me.btnGaugeBattery7.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery7.Name = "btnGaugeBattery7"
        Me.btnGaugeBattery7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Image = My.Resources.Resources.GU_Battery_100
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'btnGaugeBattery8
        '
        resources.ApplyResources(Me.btnGaugeBattery8, "btnGaugeBattery8")
        Me.btnGaugeBattery8.ForeColor = System.Drawing.Color.White
        Me.btnGaugeBattery8.Name = "btnGaugeBattery8"
        Me.btnGaugeBattery8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = My.Resources.Resources.GU_Battery_100
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'PnlGridHeader
        '
        Me.PnlGridHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PnlGridHeader.Controls.Add(Me.UC_Wireless_StartUp1)
        Me.PnlGridHeader.Controls.Add(Me.Label61)
        Me.PnlGridHeader.Controls.Add(Me.Label42)
        Me.PnlGridHeader.Controls.Add(Me.Label41)
        resources.ApplyResources(Me.PnlGridHeader, "PnlGridHeader")
        Me.PnlGridHeader.Name = "PnlGridHeader"
        '
        'UC_Wireless_StartUp1
        '
        Me.UC_Wireless_StartUp1.BackColor = System.Drawing.Color.White
        Me.UC_Wireless_StartUp1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.UC_Wireless_StartUp1, "UC_Wireless_StartUp1")
        Me.UC_Wireless_StartUp1.Name = "UC_Wireless_StartUp1"
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'UserControl11
        '
        resources.ApplyResources(Me.UserControl11, "UserControl11")
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.rr = 0
        '
        'lblGaugeListNotification
        '
        resources.ApplyResources(Me.lblGaugeListNotification, "lblGaugeListNotification")
        Me.lblGaugeListNotification.Name = "lblGaugeListNotification"
        '
        'ToolStripGaugeList
        '
        Me.ToolStripGaugeList.BackColor = System.Drawing.Color.White
        Me.ToolStripGaugeList.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripGaugeList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.btnAddGauge, Me.btnDeleteGaugeList, Me.ToolStripSeparator3, Me.btnChartDownload, Me.btnExcelData, Me.ToolStripSeparator4, Me.btnGaugeSettings, Me.btnDataDownload})
        resources.ApplyResources(Me.ToolStripGaugeList, "ToolStripGaugeList")
        Me.ToolStripGaugeList.Name = "ToolStripGaugeList"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.WU_Refresh
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Name = "btnRefresh"
        '
        'btnAddGauge
        '
        Me.btnAddGauge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddGauge.Image = My.Resources.Resources.WU_Add
        resources.ApplyResources(Me.btnAddGauge, "btnAddGauge")
        Me.btnAddGauge.Name = "btnAddGauge"
        '
        'btnDeleteGaugeList
        '
        Me.btnDeleteGaugeList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnDeleteGaugeList, "btnDeleteGaugeList")
        Me.btnDeleteGaugeList.Image = My.Resources.Resources.WU_Delete
        Me.btnDeleteGaugeList.Name = "btnDeleteGaugeList"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'btnChartDownload
        '
        Me.btnChartDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnChartDownload.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVelocityChart, Me.btnDitanceChart, Me.btnForceChart})
        resources.ApplyResources(Me.btnChartDownload, "btnChartDownload")
        Me.btnChartDownload.Image = My.Resources.Resources.WU_Charts
        Me.btnChartDownload.Name = "btnChartDownload"
        '
        'btnVelocityChart
        '
        Me.btnVelocityChart.Name = "btnVelocityChart"
        resources.ApplyResources(Me.btnVelocityChart, "btnVelocityChart")
        '
        'btnDitanceChart
        '
        Me.btnDitanceChart.Name = "btnDitanceChart"
        resources.ApplyResources(Me.btnDitanceChart, "btnDitanceChart")
        '
        'btnForceChart
        '
        Me.btnForceChart.Name = "btnForceChart"
        resources.ApplyResources(Me.btnForceChart, "btnForceChart")
        '
        'btnExcelData
        '
        Me.btnExcelData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcelData.Image = My.Resources.Resources.WU_Excel
        resources.ApplyResources(Me.btnExcelData, "btnExcelData")
        Me.btnExcelData.Name = "btnExcelData"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btnGaugeSettings
        '
        Me.btnGaugeSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnGaugeSettings, "btnGaugeSettings")
        Me.btnGaugeSettings.Image = My.Resources.Resources.WU_Setup
        Me.btnGaugeSettings.Name = "btnGaugeSettings"
        '
        'btnDataDownload
        '
        Me.btnDataDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnDataDownload, "btnDataDownload")
        Me.btnDataDownload.Image = My.Resources.Resources.GU_Download_Choice_40
        Me.btnDataDownload.Name = "btnDataDownload"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label43)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UC_USBConnection2)
        Me.Panel1.Controls.Add(Me.lblAppVersion)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.lblWirelessBseSerialNumberInfo)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblBaudrate)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.lblAppStatus)
        Me.Panel1.Controls.Add(Me.lblCOMPort)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label40)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'UC_USBConnection2
        '
        Me.UC_USBConnection2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.UC_USBConnection2, "UC_USBConnection2")
        Me.UC_USBConnection2.Name = "UC_USBConnection2"
        '
        'lblAppVersion
        '
        resources.ApplyResources(Me.lblAppVersion, "lblAppVersion")
        Me.lblAppVersion.Name = "lblAppVersion"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label38.Name = "Label38"
        '
        'lblAppStatus
        '
        resources.ApplyResources(Me.lblAppStatus, "lblAppStatus")
        Me.lblAppStatus.Name = "lblAppStatus"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label40.Name = "Label40"
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'TmrExcelCheck
        '
        Me.TmrExcelCheck.Interval = 1000
        '
        'ToolTipMainForm
        '
        Me.ToolTipMainForm.AutoPopDelay = 5000
        Me.ToolTipMainForm.InitialDelay = 200
        Me.ToolTipMainForm.ReshowDelay = 100
        '
        'TmrCheckBattery
        '
        Me.TmrCheckBattery.Interval = 10000
        '
        'FrmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.PnlFormTop)
        Me.Controls.Add(Me.PnlMainStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmMain"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.PnlMainStatus.ResumeLayout(False)
        Me.PnlMainStatus.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFormTop.ResumeLayout(False)
        Me.PnlFormTop.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GaugeListGrid.ResumeLayout(False)
        Me.GaugeListGrid.PerformLayout()
        CType(Me.ConnectionPic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionPic8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.PnlGridHeader.ResumeLayout(False)
        Me.PnlGridHeader.PerformLayout()
        Me.ToolStripGaugeList.ResumeLayout(False)
        Me.ToolStripGaugeList.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
