' Holds the field state of a gauge-editing Windows Forms dialog: Boolean flags for calibration
' progress, inch or millimetre settings for each gauge type, which sub-form is loaded and switch
' states, plus strings, counters and a timer. Every field starts at its type default (False, 0 or
' Nothing) until other members of the class assign it.
Imports System.Threading
Imports System.Timers
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.Ports

Imports System.Environment
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblLiveReadingsHeader_SG As System.Windows.Forms.Panel
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

    ''' <summary>
    ''' Items are stored as Object, so readers must cast each one, and the list is Nothing until it
    ''' is assigned.
    ''' </summary>
    Public WirelessValues As ArrayList
    Public UpdatedGaugeComplete As Boolean

    Private Cal_Completed As Boolean
    Private Cal_B_Axis As Boolean
    Private Cal_A_Axis As Boolean
    ''' <summary>
    ''' The array stays Nothing until it is assigned, so indexing it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private ArrayGWHIZModel As String()

    Private Standard_Wireless_Gages As Boolean
    Private GWHIZ_Wireless_Gages As Boolean


    Private ALL_Gage_Calibration_Steps_Good As Boolean

    Private WirelessBATT_DualSG As String
    Private SwitchMMtoInches As Boolean


    Private WirelessGageID As String

    Private Inches200Settings As Boolean
    ''' <summary>
    ''' Each unit pair is two independent Booleans, and nothing here keeps exactly one of the pair
    ''' True.
    ''' </summary>
    Private MM200Settings As Boolean

    Private InchesSealGapSettings As Boolean
    Private MMSealGapSettings As Boolean

    Private InchesDualSealGapSettings As Boolean
    Private MMDualSealGapSettings As Boolean


    Private InchesTPSettings As Boolean
    Private MMTPSettings As Boolean


    Private Inches241Settings As Boolean
    Private MM241Settings As Boolean
    Private TPCalcSwitchState As Boolean

    Private TPFormLoaded As Boolean
    Private P200FormLoaded As Boolean
    Private SGFormLoaded As Boolean
    Private P241FormLoaded As Boolean

    Private LoadG200Parameters As Boolean
    Private OverrideBatteryCheck As Boolean

    Private BatteryVoltageSwith As Boolean
    ''' <summary>
    ''' Point is a value type, so this starts at (0, 0) rather than Nothing.
    ''' </summary>
    Private EditScreenPos As System.Drawing.Point
    Private intloop As Integer


    Private intloop2 As Integer


    Private GWHIZ_Load_Retry As Boolean

    Private RowCounter As Integer
    Private ColCounter As Integer

    Private GWHIZError As Integer

    'Variables for Current Loop POC For Menu-5 Launched POP-Up
    Public Buzzer_Off As Boolean
    Public Buzzer_ON As Boolean


    Public Units_Inches As Boolean
    Public Units_MM As Boolean

    Public Signs_Positive As Boolean
    Public Signs_Negative As Boolean

    Public TPcalc_Active As Boolean


    'Tracing for switch states-Variables for Current Loop POC For Menu-5 Launched POP-Up
    Public Buzzer_State_Switch As Boolean
    ''' <summary>
    ''' These are Public, so other classes can read and set the switch flags directly.
    ''' </summary>
    Public Unit_State_Switch As Boolean
    Public Signs_State_Switch As Boolean
    Public button_State_Switch As Boolean

    Public Zero_Gauge As Boolean
    Private ActivateTPCalculation As Boolean
    Public Signs_State_Switch_Flush As Boolean
    Public Signs_State_Switch_Gap As Boolean
    Public Signs_State_Switch_A_Axis As Boolean
    Public Signs_State_Switch_B_Axis As Boolean
    Public Signs_State_SwitchSG_B_Axis As Boolean

    Dim strInfo As String
    ''' <summary>
    ''' The field is Shared, so one timer is used by every instance of this form.
    ''' </summary>
    Private Shared aTimer As System.Timers.Timer
    Private strData As String
    Private strData_Sub() As String
    Private serial_number As String
    Public strInfo_cmd As String

    ''' <summary>
    ''' Dim at class level declares private fields, and all three names are Integer.
    ''' </summary>
    Dim intCount1, intCount2, intCount3 As Integer
    'Serial port object

    Public baud_rate, port_number As String
    Dim skip_interrupt As Boolean

    Private AllText As String
    Private LineOfText As String
    Dim AutoReadToggleON As Boolean
    ''' <summary>
    ''' A Byte holds 0 to 255 and starts at 0, while ack_flag starts False.
    ''' </summary>
    Private ack_byte As Byte
    Private ack_flag As Boolean

End Class
