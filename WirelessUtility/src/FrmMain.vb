' Holds the state of the application's main window: Boolean flags, strings, counters and byte
' buffers, Excel interop references, two worker-thread handles, Windows device-change message
' constants, and the controls the designer places on the form. Because the class is Partial, it
' merges with every other FrmMain declaration into one class, and those parts read and write these
' fields directly. Public members can also be changed by any code that holds a reference to the
' form, so each flag's meaning depends on all of its writers. The controls include nine numbered
' sets of eight (indices 1 to 8), and five WinForms timers whose Tick events run on the UI thread.
Imports System.IO.Ports
Imports MediaDevices
Imports System.Management
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.ComponentModel
Imports System.Math
Imports System.DirectoryServices
Imports System.Object
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.Office
Imports System.Drawing.Text
Imports CircularProgressBar
Imports WinFormAnimation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ArrayList stores items as Object, so values read back need a conversion before typed use.
    ''' The field stays Nothing until code assigns a list, so calling Add or Count before then
    ''' throws.
    ''' </summary>
    Public WirelessCOM1Values As ArrayList
    ''' <summary>
    ''' Every Boolean here starts as False and every Integer (UPT, intarrayindex, WirelessOKMessage,
    ''' PingBaseConnection and the others) starts as 0 until code sets it. A check like If
    ''' Discover_Press is therefore False on a fresh form.
    ''' </summary>
    Public Discover_Press As Boolean
    Public GageID_Discovery As Boolean
    Public UpdateConnectionGrid As Boolean
    Public UPT As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as text, so calling instance members such as Length or
    ''' Trim on them before assignment throws NullReferenceException.
    ''' </summary>
    Public strData As String
    Public INFOCommandSent As Boolean
    Public intarrayindex As Integer
    Public intcurrentrow As Integer
    Private FindBasePressed As Boolean
    Private MobilePanID As String
    Private Old_MobilePANID As String
    Private GridGageAssociation As String
    Private PageLoad As Boolean
    ''' <summary>
    ''' Both byte arrays are Nothing until assigned, so reading Length or indexing them first
    ''' throws. Because they are Public, another class can swap the array that this form later
    ''' reads.
    ''' </summary>
    Public Response As Byte()
    Public output As Byte()
    Public Assocaited_Already As Boolean
    Public Gauge_Associated As Boolean
    Public Gage_Already_Add_Grid As Boolean
    Public Select_GageInGrid As Boolean
    Public Edit_Mode_Active As Boolean
    Public Grid_Selected As Boolean
    Public Removed_Gauge_Updated As Boolean
    Public Rec_Correct_Lenght_Data As Boolean
    Public IncorrectBaseStation As Boolean
    Public CheckBaseStationCH As Boolean
    Public Default_Channel_Mode As Boolean
    Public Current_Wireless_Channel As String
    Public Changed_Channel As Boolean
    Public ReAlignWirelessRF As Boolean
    Public Channel_Switching As Boolean

    Private strMessage As String
    ''' <summary>
    ''' MsgBoxResult has no member with value 0 (Ok is 1), so the default value cannot be mistaken
    ''' for a real user answer until a MsgBox call assigns one.
    ''' </summary>
    Private result As MsgBoxResult
    Private Current_Wireless_Module_ID As String
    Private Find_COM_Port_On_Button_Push As Boolean
    Private Wireless_Base_Updated As Boolean
    Private Wireless_Gage_Associated As Boolean
    Public Diag_Channel_Change As Boolean

    Private EVDARIA_Wireless_Indicator_Model As String
    Private EVDARIA_Wireless_Indicator_Serial_Number As String
    Private EVDARIA_Wireless_Indicator_Association As String
    Private Button_Push_Remove_W_from_List As Boolean
    Private Button_Push_Associte_W_Gage As Boolean
    Public USB_Mobile_Connect As Boolean
    Private WirelessOKMessage As Integer
    Public GWHIZDevice As String
    Private QuickDownloadCharts As Boolean
    Private QuickZeroStringSearch As Boolean
    Private BLECommunication_EditScreen As Boolean
    Private WirelessGAGEID_ChartDownload_OK As Boolean
    Private WirelessGaugeGridSCreenShowTab As Boolean
    Private MasterFileLoad_OK As Boolean
    Private PingBaseConnection As Integer
    Private WSGGauge As Boolean
    Private WDualSGGauge As Boolean
    Private W200Gauge As Boolean
    Private W241Probe As Boolean
    Private WTPProbe As Boolean
    Private Excel_Active_Cell_Discovery As Boolean
    Private RowNum As Integer
    Private ColumNum As Integer
    Private OriginalColumNumSelected As Integer
    ''' <summary>
    ''' rs stays Nothing until code assigns it.
    ''' </summary>
    Private rs As ScreenResizer
    ''' <summary>
    ''' Starts as IntPtr.Zero until a handle is stored.
    ''' </summary>
    Private hNotifyDevNode As IntPtr
    Private WUBLESetupForm As Boolean


    ''' <summary>
    ''' Stays Nothing until a Thread is created and assigned. Code running on that thread cannot
    ''' touch this form's controls directly and has to marshal to the UI thread, for example through
    ''' Invoke.
    ''' </summary>
    Private t As Thread

    Private bExitThread As Boolean

    ' Flags set 
    Public Chartpressed As Boolean
    Public Excelpressed As Boolean
    Public AlreadyUpdatedGrid As Boolean
    ''' <summary>
    ''' This field has no As clause, so its type is Object, which Option Strict Off allows. It can
    ''' hold any value, and member calls on it are resolved at run time rather than compile time.
    ''' </summary>
    Public CurrentGaugeSelected

    Public NewWhitelistEntry As Boolean
    ''' <summary>
    ''' DateTime fields start as DateTime.MinValue and the TimeSpan as TimeSpan.Zero, so subtracting
    ''' an unset start_time from a real time gives a very large span rather than an error.
    ''' </summary>
    Private stop_time As DateTime
    Private elapsed_time As TimeSpan
    Private start_time As DateTime

    ''' <summary>
    ''' 537 is &amp;H219, the Win32 WM_DEVICECHANGE message id. The next three values are the
    ''' standard wParam codes for device arrival (&amp;H8000) and device removal complete
    ''' (&amp;H8004), and the device type value for a volume (&amp;H2). Changing any of them would
    ''' stop a comparison against incoming messages from matching.
    ''' </summary>
    Const WM_DEVICECHANGE = 537
    Const DBT_DEVICEARRIVAL As Int32 = &H8000
    Const DBT_DEVICEREMOVECOMPLETE As Int32 = &H8004
    Const DBT_DEVTYP_VOLUME As Int32 = &H2
    Private OriginalMessageState As String
    ''' <summary>
    ''' Public and Nothing until assigned, so other classes can reach the COM window through this
    ''' form once it is set.
    ''' </summary>
    Public dlgCOM As DlgCOMWindow

    Public ExcelAlreadyOpen As Boolean
    Public TraceFile As String
    ''' <summary>
    ''' These follow the Excel object model from the top down: Application, then Workbook, then
    ''' Worksheet, then Range. Keeping them as fields lets one method open Excel and later methods
    ''' write to the same workbook. Each one is a COM object reference that stays alive as long as
    ''' the field holds it.
    ''' </summary>
    Private Xlapp As Microsoft.Office.Interop.Excel.Application
    Private xlworkBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlWorksheet As Microsoft.Office.Interop.Excel.Worksheet
    Private obj As Object
    Private rng As Microsoft.Office.Interop.Excel.Range
    Private VarExcel1 As Boolean
    Private ExcelHeaderTop As Boolean
    Private column As Integer
    Private Row As Integer
    Private ReadingRow As Integer
    Private ReadingColumn As Integer

    Public Drag As Boolean
    Public MouseX As Integer
    Public MouseY As Integer
    ''' <summary>
    ''' A second Thread handle, separate from t, so two background threads can be tracked
    ''' independently. It is Nothing until created.
    ''' </summary>
    Private GforcePingThread As Threading.Thread
    Private PingWakeUpCount As Integer
    Private HeaderAlreadySet As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods in any part of FrmMain attach to these controls' events with
    ''' a Handles clause. Assigning a new instance to one of these fields detaches the old
    ''' instance's handlers and attaches the new one's.
    ''' </summary>
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread while it is enabled. Tick handlers
    ''' can therefore update controls directly, but any long work inside them freezes the window
    ''' until it returns. The same applies to COMMonitor, TmrExcelCheck and TmrCheckBattery below.
    ''' </summary>
    Friend WithEvents TmrConnectedGauges As System.Windows.Forms.Timer
    Friend WithEvents UpTime As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents COMMonitor As System.Windows.Forms.Timer
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblCOMPort As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents PnlFormTop As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents BtnRestart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnWireless As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMasterFile2 As System.Windows.Forms.Button
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents lblAppStatus As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripGaugeList As System.Windows.Forms.ToolStrip
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAddGauge As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDeleteGaugeList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGaugeSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeListNotification As System.Windows.Forms.Label
    Friend WithEvents BtnCOMPort As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripDropDownButton whose three ToolStripMenuItem entries follow, so each chart choice
    ''' is a separate menu item with its own Click event.
    ''' </summary>
    Friend WithEvents btnChartDownload As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnVelocityChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDitanceChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnForceChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUSBConnection As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Despite the Infragistics grid import, this field is a TableLayoutPanel, so cells are
    ''' addressed through its column and row layout, not through grid rows.
    ''' </summary>
    Friend WithEvents GaugeListGrid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' ConnectionPic1 to ConnectionPic8 form one of the numbered sets of eight. Code that works on
    ''' a given index has to pick the matching control from each set, since they are separate fields
    ''' rather than an array.
    ''' </summary>
    Friend WithEvents ConnectionPic1 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic2 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic3 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic4 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic5 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic6 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic7 As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionPic8 As System.Windows.Forms.PictureBox
    Friend WithEvents UserControl11 As UserControl1
    Friend WithEvents TmrExcelCheck As System.Windows.Forms.Timer
    Friend WithEvents btnDataDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PnlGridHeader As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnWhiteList As System.Windows.Forms.Button
    ''' <summary>
    ''' btnConnDis, btnSettings, btnConDelete and btnGaugeInfo each run from 1 to 8, in the same way
    ''' as lblGauge and lblGaugeConnection.
    ''' </summary>
    Friend WithEvents btnConnDis1 As System.Windows.Forms.Button
    Friend WithEvents btnSettings1 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete1 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo1 As System.Windows.Forms.Button
    Friend WithEvents lblGauge1 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection1 As System.Windows.Forms.Label
    Friend WithEvents lblGauge3 As System.Windows.Forms.Label
    Friend WithEvents lblGauge2 As System.Windows.Forms.Label
    Friend WithEvents lblGauge5 As System.Windows.Forms.Label
    Friend WithEvents lblGauge4 As System.Windows.Forms.Label
    Friend WithEvents lblGauge6 As System.Windows.Forms.Label
    Friend WithEvents lblGauge7 As System.Windows.Forms.Label
    Friend WithEvents lblGauge8 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection3 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection4 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection5 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection2 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection6 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection7 As System.Windows.Forms.Label
    Friend WithEvents lblGaugeConnection8 As System.Windows.Forms.Label
    Friend WithEvents btnConnDis2 As System.Windows.Forms.Button
    Friend WithEvents btnConnDis3 As System.Windows.Forms.Button
    Friend WithEvents btnConnDis4 As System.Windows.Forms.Button
    Friend WithEvents btnConnDis5 As System.Windows.Forms.Button
    Friend WithEvents btnConnDis6 As System.Windows.Forms.Button
    Friend WithEvents btnConnDis7 As System.Windows.Forms.Button
    Friend WithEvents btnConnDis8 As System.Windows.Forms.Button
    Friend WithEvents btnSettings3 As System.Windows.Forms.Button
    Friend WithEvents btnSettings4 As System.Windows.Forms.Button
    Friend WithEvents btnSettings5 As System.Windows.Forms.Button
    Friend WithEvents btnSettings2 As System.Windows.Forms.Button
    Friend WithEvents btnSettings8 As System.Windows.Forms.Button
    Friend WithEvents btnSettings7 As System.Windows.Forms.Button
    Friend WithEvents btnSettings6 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete3 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete2 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete4 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete5 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete6 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete7 As System.Windows.Forms.Button
    Friend WithEvents btnConDelete8 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo3 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo2 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo4 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo5 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo6 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo7 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeInfo8 As System.Windows.Forms.Button
    Friend WithEvents btnCOMWindow As System.Windows.Forms.Button
    Friend WithEvents LnkExcelNO As System.Windows.Forms.LinkLabel
    Friend WithEvents lblExcelMessage As System.Windows.Forms.Label
    Friend WithEvents LnkExcelYES As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' btnGaugeBattery also runs from 1 to 8, with its declarations out of numeric order.
    ''' </summary>
    Friend WithEvents btnGaugeBattery1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the btn prefix, btnMessages1 to btnMessages8 are declared as Label, not Button, so
    ''' they offer Label members and events only.
    ''' </summary>
    Friend WithEvents btnMessages8 As System.Windows.Forms.Label
    Friend WithEvents btnMessages7 As System.Windows.Forms.Label
    Friend WithEvents btnMessages6 As System.Windows.Forms.Label
    Friend WithEvents btnMessages5 As System.Windows.Forms.Label
    Friend WithEvents btnMessages4 As System.Windows.Forms.Label
    Friend WithEvents btnMessages3 As System.Windows.Forms.Label
    Friend WithEvents btnMessages2 As System.Windows.Forms.Label
    Friend WithEvents btnMessages1 As System.Windows.Forms.Label
    Friend WithEvents btnGaugeBattery8 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeBattery7 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeBattery6 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeBattery5 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeBattery4 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeBattery3 As System.Windows.Forms.Button
    Friend WithEvents btnGaugeBattery2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Two instances each of UC_USBConnection, UC_Wireless_StartUp and UserControl1 are declared,
    ''' so code has to address the specific instance it means.
    ''' </summary>
    Friend WithEvents UC_USBConnection1 As UC_USBConnection
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents UC_Wireless_StartUp1 As UC_Wireless_StartUp
    Friend WithEvents UC_Wireless_StartUp2 As UC_Wireless_StartUp
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A single ToolTip component serves the whole form. Each control gets its own text through
    ''' SetToolTip on this one object rather than through a separate ToolTip.
    ''' </summary>
    Friend WithEvents ToolTipMainForm As System.Windows.Forms.ToolTip
    Friend WithEvents UC_USBConnection2 As UC_USBConnection
    Friend WithEvents TmrCheckBattery As System.Windows.Forms.Timer
    Friend WithEvents UserControl12 As UserControl1
    ''' <summary>
    ''' Like the other custom control fields, this stays Nothing until the designer initialization
    ''' creates and assigns it, so code that runs before that point cannot use it.
    ''' </summary>
    Friend WithEvents UC_DeviceConnected1 As UC_DeviceConnected

End Class
