' Declares the controls of a Windows Forms window for editing gauges, as a partial class whose
' other part holds the rest of the form's code. The DesignerGenerated attribute marks the class as
' owned by the Windows Form Designer, so hand edits to the control fields here can be lost when
' the designer regenerates it. Each control is declared Friend WithEvents, which lets event
' handlers elsewhere in the class bind to it through Handles clauses. Reassigning one of these
' fields moves those handlers to the new control. The fields after the controls hold plain values
' that the form's handlers share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls directly, not only the
    ''' form itself.
    ''' </summary>
    Friend WithEvents lblGaugeTime As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pnlTopPage As System.Windows.Forms.Panel
    Friend WithEvents PnlToolbar As System.Windows.Forms.Panel
    Friend WithEvents PnlGaugeOptions As System.Windows.Forms.Panel
    Friend WithEvents PnlGaugeInfo As System.Windows.Forms.Panel
    Friend WithEvents PnlBatterLevel As System.Windows.Forms.Panel
    Friend WithEvents PnlGaugeType As System.Windows.Forms.Panel
    Friend WithEvents PnlGaugeID As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cboParameters As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblFirmwareVersion As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents UserControl12 As Wireless_Utility.UserControl1
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripGaugeOptions As System.Windows.Forms.ToolStrip
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUpload As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblGaugeEditScreenPageStatusText As System.Windows.Forms.Label
    Friend WithEvents UserControl13 As Wireless_Utility.UserControl1
    Friend WithEvents ToolstripEditscreen As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolstripbtnGaugeInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolstripbtnGaugeReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolstripbtnGaugeTimeSync As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Unlike the neighbouring toolstrip buttons, this one is a drop-down button, so it carries a
    ''' list of child items.
    ''' </summary>
    Friend WithEvents ToolstripbtnGaugeCharts As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PnlChart As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnDefaults As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDescriptionONOFF As System.Windows.Forms.Label
    Friend WithEvents chkDescriptionONOFF As System.Windows.Forms.CheckBox
    Friend WithEvents btnUploadSettings As System.Windows.Forms.Button
    Friend WithEvents lblGridDownloadNotice As System.Windows.Forms.Label
    Friend WithEvents PicBoxGauge As System.Windows.Forms.PictureBox
    Friend WithEvents PnlRecordCount As System.Windows.Forms.Panel
    Friend WithEvents lblDownloadAtt As System.Windows.Forms.Label
    Friend WithEvents lblRecordsRec As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboTimeout As System.Windows.Forms.ComboBox
    Friend WithEvents btnExportNotepad As System.Windows.Forms.ToolStripButton
    Friend WithEvents UserControl11 As Wireless_Utility.UserControl1
    Friend WithEvents BtnParameterDefaults As System.Windows.Forms.Button
    Friend WithEvents cboForceUnits As System.Windows.Forms.ComboBox
    Friend WithEvents cboVelocityUnits As System.Windows.Forms.ComboBox
    Friend WithEvents Force As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents PnlLoadModels As System.Windows.Forms.Panel
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Short type names such as ToolStripButton and CheckBox compile here only because
    ''' System.Windows.Forms is imported at file or project level.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ChkEnableAngle As CheckBox
    Friend WithEvents ChkAngleRestest As CheckBox
    Friend WithEvents UserControl17 As UserControl1

    ''' <summary>
    ''' From here on the fields are not controls, so they have no WithEvents. They start at 0,
    ''' Nothing or False until the form's code assigns them.
    ''' </summary>
    Private BatteryLevelReading As Double
    ''' <summary>
    ''' The array is Nothing until code assigns one, so indexing it earlier throws a
    ''' NullReferenceException.
    ''' </summary>
    Private ArrayGWHIZModel As String()
    ''' <summary>
    ''' UPT is Public, so code outside this form can read and change it.
    ''' </summary>
    Public UPT As Integer
    Private GWHIZ_Load_Retry As Boolean
    Private RowCounter As Integer
    Private ColCounter As Integer
    Private GWHIZError As Integer
    Private RecordsRec As Integer
    Private DownloadAtt As Integer
    Private SendDisplaySettings As String
    ''' <summary>
    ''' At class level, Dim declares a Private field, the same as the fields above it.
    ''' </summary>
    Dim s As String

    'move form code
    Public Drag As Boolean
    ''' <summary>
    ''' These coordinates are Public, so they are visible outside the form, and they read 0 until
    ''' first assigned.
    ''' </summary>
    Public MouseX As Integer
    Public MouseY As Integer

End Class
