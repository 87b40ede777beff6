Imports System.IO.Ports
Imports System.Threading
Imports System.Globalization

Namespace Classes

    ''' <summary>
    ''' The values every form shares: the one serial port, the reply buffers and their split arrays,
    ''' the wireless base's and gauges' identity, the state flags, the protocol's command constants
    ''' and the procedures that talk to the BLE dongle for the main window.
    ''' </summary>
    Public Module GlobalVariables

        ''' <summary>
        ''' Split on a whole separator (the forms split replies on vbCrLf), as String.Split(String,
        ''' StringSplitOptions) does on newer frameworks.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension()>
        Public Function Split(Text As String, Separator As String, Options As StringSplitOptions) As String()
            Return Text.Split(New String() {Separator}, Options)
        End Function

#Region "Serial port and reply buffers"
        ' PollingSerialPort is a SerialPort that raises DataReceived by polling (stubs/).
        Public serialCOMDiscover As New SerialStandIn.PollingSerialPort
        Public Selected_COM_Port As String
        Public ActiveCOMPorts As New List(Of String)
        Public USBConnections As New USBConnection
        Public USBConnectionActive As Boolean

        Public strDataCOM1 As String = String.Empty
        Public strDataBatteryLevel As String
        Public strMessage As String
        Public result As DialogResult
        Public m As Integer
        Public filePath As String = "C:\ProgramData\EVDARIA Corporation\WU Setup Files\WirelessGaugeData.txt"

        Public tempArray() As String = {}
        Public tempArray_BATT() As String = {}
        Public wirelessArray() As String = {}
        Public WirelessArrayGWHIZ() As String = {}
        Public ConfigurationByteArray As New List(Of Integer)
        Public FindBaseStationArrayInformation() As String = {}
        Public MC_Remove_AssociationInformation() As String = {}
        Public _WGaugeArrayMessageData() As String = {}
#End Region

#Region "BLE dongle and G-Force gauges"
        Public BLEAPP_DeviceFrimware As String = String.Empty
        Public BLEAppAssociatedGaugeList As New List(Of String)
        Public BLEGageDiscovered As Boolean
        Public _CurrentConnectedGauge As String
        Public _GaugeIDList() As String = {}
        Public _BLEAppArrayMessageINFO() As String = {}
        Public _BLEGaugeDataCollect() As String = {}
        Public _BLEAppArrayMessageCHARTDataV() As String = {}
        Public _BLEAppArrayMessageCHARTDataD() As String = {}
        Public _BLEAppArrayMessageCHARTDataF() As String = {}
        Public _BLEAppArrayMessageCHARTDataA() As String = {}
        Public _GForceArrayList As New ArrayList
        Public _GForceCollectionSpeed As String
        Public RuntimeLoadedCharts As Boolean
        Public TabChartEntryVelocity As Boolean
        Public TabChartEntryDistance As Boolean
        Public TabChartEntryForce As Boolean
        Public TabChartEntryAcceleration As Boolean
        Public MultiChartVel_Dis As Boolean
        Public MultiChartForce_Dis As Boolean
        Public XAxisSlots As Boolean
        Public XAxisTime As Boolean
        Public _VelocityChartExpandedView As Boolean
        Public _DistanceChartExpandedView As Boolean
        Public _ForceChartExpandedView As Boolean

        ' The gauge information GWHIZInfoCommand reads out of an <info> reply (DlgGaugeInfo shows them).
        Public GaugeInfoFirmware As String = String.Empty
        Public GaugeInfoFirmwareDate As String = String.Empty
        Public GaugeInfoType As String = String.Empty
        Public GaugeInfoModel As String = String.Empty
        Public GaugeInfoLabel As String = String.Empty
        Public GaugeInfoForceUnits As String = String.Empty
        Public GaugeInfoVelocityUnits As String = String.Empty
        Public GaugeInfoTimeout As String = String.Empty
        Public GaugeInfoRadioVersion As String = String.Empty
        Public GaugeInfoMode As String = String.Empty

        ' The main window that UpdateBLEBaseDevice joined to the dongle (DataReceivedHandler runs on
        ' the port's polling thread, where the default instance is another form).
        Friend MainWindow As FrmMain
#End Region

#Region "Wireless base and gauges"
        Public GageID As String
        Public GageID_Discovery As Boolean
        Public GridGageAssociation As String
        Public intcurrentrow As Integer
        Public ProbeTypeGage As String
        Public SerialNumber As String = String.Empty
        Public SerialNumber_Parse As String
        Public Wireless_BaseModel As String = String.Empty
        Public Wireless_MC_USB_Base_Serial As String = String.Empty
        Public WBASE_ResponseHeader As String
        Public BaseStation_Version As String
        Public BaseStation_Version_Date As String
        Public BaseStationID As String
        Public BaseNetworkID As String
        Public Old_Base_NetworkID As String
        Public BasePanID As String
        Public BaseRFChannel As String
        Public OriginaBaseRFChannel As String
        Public RF_Selected As String = "21"
        Public MobileRFChannel As String = String.Empty
        Public Send_Old_channel As String
        Public DefaultBasePANID As String = "0000"
        Public DefaultBaseStationID As String = "BASE"
        Public Base_PAN_ID_HEX_Value1 As String
        Public Base_PAN_ID_HEX_Value2 As String
        Public Send_PAN_ID_Original_HEX() As Byte
        Public Send_MM_PAN_ID_Original_HEX() As Byte
        Public _WirelessBaseDescription As String = String.Empty
        Public _WirelessBasePANID As String
        Public _WirelessBaseRFChannel As String
        Public _MobilePanID As String
        Public _ModuleID As String = String.Empty
        Public _CurrentWID As String
        Public _BatteryLife As String
        Public _Status As String
        Public EVDARIA_Wireless_Label As String
        Public EVDARIA_Wireless_Indicator_Model As String
        Public EVDARIA_Wireless_Indicator_Serial_Number As String
        Public WGageDesciption_Text As String = String.Empty
        Public MM_ModelNumber As String
        Public MM_NetworkSN As String
        Public MM_Base_BaseID As String
        Public MM_PanID As String
        Public MM_PAN_ID_HEX_Value1 As String
        Public MM_PAN_ID_HEX_Value2 As String
        Public MC_EVDARIA_Wireless_Indicator_Module_ID As String

        ' The module ID FrmWSetup sends after StartID is the one the association frame was built for.
        Public ReadOnly Property MC_LMI_Wireless_Indicator_Module_ID As String
            Get
                Return MC_EVDARIA_Wireless_Indicator_Module_ID
            End Get
        End Property

        Public _WirelessBase As Boolean
        Public _WirelessGauge As Boolean
        Public _900MhZGage As Boolean
        Public _GaugeAssociated As Boolean
        Public _GaugeRemoved As Boolean
        Public _GaugeUpdated As Boolean
        Public _Updated_Gauge As Boolean
        Public _GWHIZMessageSent As Boolean
        Public _NewGage As Boolean
        Public _NotCleanWirelessBaseResponse As Boolean
        Public _OneRowDown As Boolean
        Public _RemoveAssociation_Base As Boolean
        Public _StuckinCH14 As Boolean
        Public _WGaugeEditLoad As Boolean
        Public _ConfirmCalibrated200 As Boolean
        Public _ConfirmCalibratedG200 As Boolean
        Public _ConfirmUpdateG200 As Boolean
        Public _ConfirmZero200 As Boolean
        Public _ConfirmZeroG200 As Boolean
        Public Hot_Key_Pushed As Boolean
        Public ReAlignWirelessRF As Boolean
        Public Rec_Correct_Lenght_Data As Boolean
        Public MessagePacketDetailsError As Boolean
        Public WirelessBase_RF_CH_Changed As Boolean
        Public WirelessGaugeAlreadyInSetupMode As Boolean
        Public WirelessGaugeGridSCreenShowTab As Boolean
        Public WirelessOKMessage As Integer
        Public WSGGauge As Boolean
        Public WDualSGGauge As Boolean
        Public W200Gauge As Boolean
        Public W241Probe As Boolean
        Public WTPProbe As Boolean
#End Region

#Region "Protocol constants (../notes/CONSTANTS.md; the device stand-in reads the same bytes)"
        Public ReadOnly vbAck As String = Chr(6)
        Public ReadOnly vbCtrlZ As String = Chr(26)
        Public Const Send_Enter_Setup_Mode As String = "<@S"
        Public Const Send_Return_Normal_Mode As String = "<@N"
        Public Const Send_Verbose_Message As String = "<@V"
        Public Const Send_Pass_Thru As String = "<@P"
        Public Const Send_PAN_ID_Change As String = "<#P"
        Public Const Send_UpdateDetection_channel As String = "<#C14"
        Public Const MC_USB_33333 As String = "<33333"
        Public Const MC_LMI_Wireless_Indicator_StartID As String = "<@I"
        Public ReadOnly MC_LMI_Wireless_Indicator_FinishID1() As Byte = {&H2C, &H31, &H3E}
        Public ReadOnly MC_LMI_Wireless_Indicator_FinishID2() As Byte = {&H2C, &H32, &H3E}
        Public ReadOnly Remove_Pass_Thru() As Byte = {&H2B, &H2B, &H2B, &HD, &HA}
#End Region

#Region "Gauge configuration frame (MM) and base association frame (MC_USB)"
        Public MM_Configuration_Data_Array As New ArrayList
        Public MM_900MHz_configuration_Data_Array As New ArrayList
        Public MC_USB_Configuration_Data_Array As New ArrayList
        Public HexValues As New List(Of Byte)
        Public HexValues_900mHz As New List(Of Byte)

        ' A frame byte 17 or 19 goes out as these two bytes.
        Public MM_UC_Escape_Byte As Byte = &H7D
        Public MM_UC_Extra_Byte As Byte = &H31

        Public MM_UC_Options As String = Chr(0)
        Public MM_UC_Radius As String = Chr(0)
        Public MM_UC_Des_addr_Wireless(7) As Byte
        Public MM_UC_Des_addr_900Mhz(1) As Byte
        Public MM_UC_Des_Addr_Base(7) As Byte
        Public MM_UC_SZMobile_ID(5) As Byte
        Public MM_UC_Label_Bytes As Byte = 6
        Public MM_UC_Label(7) As Byte
        Public _szBase_ID(5) As Byte
        Public _UC_Base_NW_Addr(7) As Byte
        Public _UC_Pan_ID(1) As Byte
        Public _UC_Chan_ID(0) As Byte
        Public _UC_Data_checkSum As Byte
        ' Reading set-up of a gauge that has not been configured: all zero.
        Public MM_UC_Read As Byte
        Public MM_wCont_Rd_Gap_msec As Byte
        Public MM_UC_First_Delay_Read As Byte
        Public MM_UC_wTotal_Number_of_Reads As Byte
        Public MM_UC_wTotal_read_time As Byte
        Public MM_UCGage_Cable_ID_setup As Byte
        Public MM_UC_BaudRate_Code As Byte
        Public MM_UC_Comm_Param_code As Byte
        Public MM_UC_UseUMM_Read_button As Byte
        Public MM_UC_AutoTimeOff As Byte
        Public MM_UC_UseMatch_string As Byte
        Public MM_UC_Char_pos_Start As Byte
        Public MM_UC_Char_pos_End As Byte
        Public MM_UC_EOP_Character As Byte
        Public MM_UC_Ctrl_Bits_1 As Byte
        Public MM_UC_Read_cmd As Byte
        Public MM_UC_Match_string As Byte
        Public UC_Futures_Data As Integer
        Public MM_UC_Futures_Data(4) As Byte

        Public MC_EVDARIA_Wireless_Header As Integer = 0
        Public MC_EVDARIA_Zigbee3_header As Integer = 109
        Public MC_EVDARIA_WirelessGWHIZ_Header As Integer = 103
        Public MC_USB_EVDARIA_Wireless_ID(5) As Byte
        Public MC_USB_EVDARIA_Wireless_Label(7) As Byte
        Public MC_USB__Wireless_Label_Bytes As Byte = 6
        Public MC_USB_EVDARIA_Wireless_Network_ID(7) As Byte
        Public MC_USB_EVDARIA_Wireless_Pan_ID(1) As Byte
        Public MC_USB_Wireless_Base_ID(5) As Byte
        Public MC_USB_Wireless_Base_Network_ID(7) As Byte
        Public MC_USB_Wireless_BasePan_ID(1) As Byte
        Public MC_USB_Wireless_BaseChannel_ID(0) As Byte
        Public MC_USB_Futures_Data(3) As Byte
        Public MC__USB_Futures_Data_2 As Integer
        Public MC_Remove_Association_WirelessID As String
        Public MC_Remove_Association_WirelessLabel As String
        Public MC_Remove_Association_NetworkID As String
        Public MC_Remove_Association_PANID As String
#End Region

#Region "BLE dongle procedures"

        ''' <summary>
        ''' Reads the &lt;info&gt; reply in strDataCOM1. The reply's CR-separated entries go to
        ''' _BLEAppArrayMessageINFO, and for DlgGaugeInfo and the main window:
        '''   GaugeInfoFirmware (1), GaugeInfoFirmwareDate (2), GaugeInfoType (4), GaugeInfoModel (5,
        '''   ID and model), GaugeInfoLabel (6), GaugeInfoForceUnits (8), GaugeInfoVelocityUnits (9),
        '''   GaugeInfoTimeout (17), GaugeInfoRadioVersion (24), GaugeInfoMode (25: AUDIT, INLINE,
        '''   BASIC or DATA COLLECT).
        ''' A reply of 20 entries or fewer is no info reply: the values are emptied and False returned.
        ''' </summary>
        Public Function GWHIZInfoCommand() As Boolean
            _BLEAppArrayMessageINFO = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
            For i = 0 To _BLEAppArrayMessageINFO.Length - 1
                _BLEAppArrayMessageINFO(i) = _BLEAppArrayMessageINFO(i).Trim(ControlChars.Lf)
            Next

            Dim Info = Function(index As Integer) If(index < _BLEAppArrayMessageINFO.Length, _BLEAppArrayMessageINFO(index).Trim(), String.Empty)
            Dim Found As Boolean = _BLEAppArrayMessageINFO.Length > 20

            GaugeInfoFirmware = If(Found, Info(1), String.Empty)
            GaugeInfoFirmwareDate = If(Found, Info(2), String.Empty)
            GaugeInfoType = If(Found, Info(4), String.Empty)
            GaugeInfoModel = If(Found, Info(5), String.Empty)
            GaugeInfoLabel = If(Found, Info(6), String.Empty)
            GaugeInfoForceUnits = If(Found, Info(8), String.Empty)
            GaugeInfoVelocityUnits = If(Found, Info(9), String.Empty)
            GaugeInfoTimeout = If(Found, Info(17), String.Empty)
            GaugeInfoRadioVersion = If(Found, Info(24), String.Empty)
            Select Case If(Found, Info(25), String.Empty)
                Case "a" : GaugeInfoMode = "AUDIT"
                Case "l" : GaugeInfoMode = "INLINE"
                Case "b" : GaugeInfoMode = "BASIC"
                Case "d" : GaugeInfoMode = "DATA COLLECT"
                Case Else : GaugeInfoMode = String.Empty
            End Select

            Return Found
        End Function

        ''' <summary>
        ''' Asks the gauge for its lists with &lt;data_collect&gt; and keeps the reply's CR-separated
        ''' entries in _BLEGaugeDataCollect (0-3 users, 5 shift, 6 line, 7 ditto, 11 gauge range).
        ''' With the port closed there is nothing to ask, and the reply already in strDataCOM1 is read.
        ''' </summary>
        Public Sub DataCollect()
            If serialCOMDiscover.IsOpen Then
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.Write("<data_collect>")
                Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
            End If
            _BLEGaugeDataCollect = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
            For i = 0 To _BLEGaugeDataCollect.Length - 1
                _BLEGaugeDataCollect(i) = _BLEGaugeDataCollect(i).Trim(ControlChars.Lf, " "c)
            Next
        End Sub

        ''' <summary>
        ''' Compares the gauge's clock (entry 2 of the last info reply) with this PC's. The gauge
        ''' is set with a 12-hour hour, so a clock within a minute of the PC's, or of it 12 hours
        ''' on, is in time. Otherwise it is set with &lt;set_time,mm,hh,dd,w,MM,yyyy&gt; and the
        ''' gauge's ACK awaited. Returns True when the gauge's clock is (now) right.
        ''' </summary>
        Public Function CheckTimeSync() As Boolean
            Dim GaugeTime As Date
            Dim PCTime As Date = Date.Now
            If _BLEAppArrayMessageINFO.Length > 2 AndAlso
               Date.TryParse(_BLEAppArrayMessageINFO(2).Trim(), CultureInfo.InvariantCulture, DateTimeStyles.None, GaugeTime) Then
                Dim Offset As Double = Math.Abs((PCTime - GaugeTime).TotalMinutes) Mod 720
                If Offset <= 1 OrElse Offset >= 719 Then Return True
            End If

            Try
                serialCOMDiscover.DiscardInBuffer()
                Dim DTString As String = "<set_time," & $"{PCTime.ToString("mm,hh,dd,@w@,MM,yyyy")}".Replace("@w@", Convert.ToInt32(PCTime.DayOfWeek)) & ">"
                serialCOMDiscover.Write(DTString)
                Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                Return strDataCOM1.Contains(vbAck)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Takes the dongle's identity from its start-up text in strDataCOM1: the line holding
        ''' "bdaddr" gives the base serial number (its Bluetooth address), the line holding
        ''' "version" the firmware. The port's name is the connection's COM port. From here on the
        ''' main window hears what the dongle pushes (DataReceivedHandler).
        ''' </summary>
        Public Sub UpdateBLEBaseDevice()
            USBConnections.COMPort = serialCOMDiscover.PortName
            For Each Line As String In strDataCOM1.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Dim At As Integer = Line.IndexOf("bdaddr", StringComparison.OrdinalIgnoreCase)
                If At >= 0 Then USBConnections.BaseSerialNumber = Line.Substring(At + 6).Trim(" "c, ":"c, "="c)
                At = Line.IndexOf("version", StringComparison.OrdinalIgnoreCase)
                If At >= 0 Then BLEAPP_DeviceFrimware = Line.Substring(At + 7).Trim(" "c, ":"c, "="c, "."c)
            Next

            MainWindow = FrmMain
            MainWindow.ListenToDongle()
        End Sub

        ''' <summary>
        ''' With the dongle found, the main tool bar's functions come on.
        ''' </summary>
        Public Sub MainToolbarStartUp()
            With FrmMain
                .MainToolStrip.Enabled = True
                .BtnRestart.Enabled = True
                .BtnWireless.Enabled = True
                .BtnCOMPort.Enabled = True
                .btnUSBConnection.Enabled = True
                .btnDataDownload.Enabled = True
                .btnMasterFile2.Enabled = True
            End With
        End Sub

        ''' <summary>
        ''' Shows the dongle's details and opens the gauge list for work: adding, refreshing and
        ''' deleting are on; settings, charts and Excel wait for a connected gauge (UpdateGridButtons).
        ''' </summary>
        Public Sub UpdateMainScreenInformation()
            With FrmMain
                .lblWirelessBseSerialNumberInfo.Text = USBConnections.BaseSerialNumber
                .lblCOMPort.Text = USBConnections.COMPort
                .lblBaudrate.Text = USBConnections.BaudRate
                .GaugeListGrid.Visible = True
                .ToolStripGaugeList.Visible = True
                .ToolStripGaugeList.Enabled = True
                .btnRefresh.Enabled = True
                .btnAddGauge.Enabled = True
                .btnDeleteGaugeList.Enabled = True
                .btnWhiteList.Enabled = True
                .btnGaugeSettings.Enabled = False
                .btnChartDownload.Enabled = False
                .btnExcelData.Enabled = False
                .lblGaugeListNotification.Visible = BLEAppAssociatedGaugeList.Count = 0
            End With
        End Sub

        ''' <summary>
        ''' What the dongle pushes by itself (a gauge connecting or leaving, a whitelist entry)
        ''' goes to strDataCOM1 and on to the main window's gauge rows.
        ''' </summary>
        Public Sub DataReceivedHandler(sender As Object, e As SerialDataReceivedEventArgs)
            Try
                Thread.Sleep(200)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Trim() = String.Empty OrElse MainWindow Is Nothing Then Exit Sub
                If strDataCOM1.Contains(" gauge added ") Then MainWindow.NewWhitelistEntry = True
                MainWindow.Invoke(New MethodInvoker(AddressOf MainWindow.UpdateGridButtons))
            Catch ex As Exception
            End Try
        End Sub

#End Region

    End Module

End Namespace

' FrmWSetup counts its messages in Message, which under Namespace Classes would lose to the
' imported System.Windows.Forms.Message structure; here, in the forms' own namespace, it does not.
Public Module FormMessageCount
    Public Message As Integer
End Module
