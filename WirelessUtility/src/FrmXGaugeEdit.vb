' Declares part of a Windows form: the designer-created toolbar, panels, text boxes, labels and
' timers, plus private state fields and a constructor. The constructor builds the controls first.
' It then pairs two toolbar buttons so that each excludes the other. Finally, it marks three
' buttons as active by listing them and giving them a highlight color.
Imports System.Management
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading
Imports WinFormAnimation
Imports System.Math
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmXGaugeEdit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TmrUploadNotifications As System.Windows.Forms.Timer
    Friend WithEvents PicNotificationOK As PictureBox
    Friend WithEvents PnlMainToolbar As Panel
    Friend WithEvents UserControl11 As UserControl1
    Friend WithEvents TmrImageROT As System.Windows.Forms.Timer
    Friend WithEvents PnlTimeAtLevel As Panel
    Friend WithEvents ToolSettings As ToolStrip
    Friend WithEvents GaugeDisplay As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents GaugeSettings As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents GaugeDataSent As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents GaugeTimer As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btnInfo As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents Label31 As Label
    Friend WithEvents btnTimeAtLevelUpload As Button
    Friend WithEvents txtStartOffset As TextBox
    Friend WithEvents txtLevelSensitivity As TextBox
    Friend WithEvents txtDwellTime As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents PnlTimeAtLevelOptions As Panel
    Friend WithEvents BtnTimeAtLevelActive As Button

#Region "Properties"

    Dim Gauges As String
    Private X200XUpperLimit As String
    Private X200XNegativeLimit As String
    Private X200OffsetFlush As String
    Private X200Offsetgap As String
    Private MinimizeIcon As Boolean
    Private ChartDimensionX As Integer
    Private TabChangesAutoRead As Boolean
    Private Drag As Boolean
    Private MouseX As Integer
    Private MouseY As Integer
    Private AutoReadToggleON As Boolean
    Private BatteryLevelSwitch As Boolean
    Private BatterLevelData As String
    Private TmrReadingsBusy As Boolean
    Private ReadingStage As Integer
    Dim BatteryRequestTime As DateTime
    Dim GaugeRequestTime As DateTime
    Private rotationAngle As Single
    Private rotationSpeed As Single
    Private headerImage As Image
    Private pivotX As Integer
    Private pivotY As Integer
    Private EnableTimeAtLevel As Boolean
    Private TimeAtLevelClick As Boolean
    Private TmrBatteryLevelBusy As Boolean
    Private TmrAutoRead1Busy As Boolean
    Private TmrAutoRead2Busy As Boolean


    ''' <summary>
    ''' Holds the toolbar buttons currently treated as active; the constructor seeds it with three
    ''' entries.
    ''' </summary>
    Private ActiveButtons As List(Of ToolStripButton)
    ''' <summary>
    ''' Equals the number of buttons the constructor places in ActiveButtons.
    ''' </summary>
    Private Const MaxActiveButtons As Integer = 3

    ''' <summary>
    ''' Stores each exclusive pair in both directions, so looking up either button's name returns
    ''' the other. Because it is ReadOnly, it can only be assigned in the constructor.
    ''' </summary>
    Private ReadOnly MutuallyExclusive As Dictionary(Of String, String)

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The settings and time-at-level panels share one place on the page, so their buttons
        ' exclude each other. The three panels the designer shows start out active.
        MutuallyExclusive = New Dictionary(Of String, String) From {{"GaugeSettings", "GaugeTimer"}, {"GaugeTimer", "GaugeSettings"}}
        ' This must come after InitializeComponent, because the buttons are created there. If it
        ' ran earlier, the list would hold Nothing and the color loop below would throw a
        ' NullReferenceException.
        ActiveButtons = New List(Of ToolStripButton) From {GaugeDisplay, GaugeSettings, GaugeDataSent}
        For Each btn As ToolStripButton In ActiveButtons
            ' The LightSteelBlue background is the visible sign that a button is in the active
            ' set.
            btn.BackColor = System.Drawing.Color.LightSteelBlue
        Next
    End Sub

#End Region

End Class
