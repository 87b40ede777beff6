' Declares the fields of a Windows Forms form: chart-page buttons, labels, picture boxes, panels,
' check boxes and four print documents, plus state for velocity, distance, force and acceleration
' data. The controls are Friend WithEvents, so any method in the same class can attach to their
' events with a Handles clause. The data fields are untyped ArrayLists and String arrays. Display
' state is kept in Booleans, Integers and Doubles that start at their language defaults.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports WinFormAnimation
Imports Infragistics.Win.Misc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields can be reassigned at run time; Handles clauses then follow the new
    ''' instance. Friend access opens them to the whole assembly.
    ''' </summary>
    Friend WithEvents btnDistanceReset As System.Windows.Forms.Button
    Friend WithEvents btnForceReset As System.Windows.Forms.Button
    Friend WithEvents btnAccReset As System.Windows.Forms.Button
    Friend WithEvents btnVelScalePlus As System.Windows.Forms.Button
    Friend WithEvents btnVelScaleMinus As System.Windows.Forms.Button
    Friend WithEvents btnDisScalePlus As System.Windows.Forms.Button
    Friend WithEvents btnDisScaleMinus As System.Windows.Forms.Button
    Friend WithEvents btnForceScalePlus As System.Windows.Forms.Button
    Friend WithEvents btnForceScaleMinus As System.Windows.Forms.Button
    Friend WithEvents btnAccScalePlus As System.Windows.Forms.Button
    Friend WithEvents btnAccScaleMinus As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' Each PrintDocument raises its own PrintPage event, so each of the four can render a
    ''' different page independently.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblMaxPoint As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDownloadVChart As System.Windows.Forms.Button
    Friend WithEvents btnDownloadDChart As System.Windows.Forms.Button
    Friend WithEvents btnPrintDChart As System.Windows.Forms.Button
    Friend WithEvents btnDownloadFChart As System.Windows.Forms.Button
    Friend WithEvents btnPrintForce As System.Windows.Forms.Button
    Friend WithEvents btnDownloadAccChart As System.Windows.Forms.Button
    Friend WithEvents btnPrintAcc As System.Windows.Forms.Button
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblMaxDistancePoint As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblMaxForcePoint As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PnlForceControls As System.Windows.Forms.Panel
    Friend WithEvents PnlDistanceControls As System.Windows.Forms.Panel
    Friend WithEvents PnlVelocityControls As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents btnResetChartForm As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox raises Click like a Button does, so these image fields can act as clickable
    ''' controls.
    ''' </summary>
    Friend WithEvents btnExpandScreenVel As System.Windows.Forms.PictureBox
    Friend WithEvents btnDownloadVel As System.Windows.Forms.PictureBox
    Friend WithEvents btnResetVel As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkCompare2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnExpandScreenForce As System.Windows.Forms.PictureBox
    Friend WithEvents btnDownloadForce As System.Windows.Forms.PictureBox
    Friend WithEvents btnResetForce As System.Windows.Forms.PictureBox
    Friend WithEvents chkCompare3 As System.Windows.Forms.CheckBox
    Friend WithEvents btnExpandScreenDistance As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' ArrayList stores Object, so every entry read back must be converted to a number. Veldata is
    ''' Public, so code outside this form can replace or change it.
    ''' </summary>
    Public Veldata As New ArrayList
    ''' <summary>
    ''' Only Veldata and VelTime are created with New. The distance and force lists below stay
    ''' Nothing until assigned, so calling Add or Count on them earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Dim VelTime As New ArrayList
    ''' <summary>
    ''' A Double field starts at 0, so a peak read before any data is stored reports 0.
    ''' </summary>
    Dim VelPeakPoint As Double
    Dim Disdata As ArrayList
    Dim DisTime As ArrayList
    Dim DisPeakPoint As Double
    Dim Forcedata As ArrayList
    Dim ForceTime As ArrayList
    Dim ForcePeakPoint As Double


    ''' <summary>
    ''' Arrays declared with () and no size are Nothing, not empty, until assigned, so reading
    ''' Length first throws.
    ''' </summary>
    Public tempArray() As String
    Public TempArrayAccY() As String
    Public TempArrayAccZ() As String
    Public ChartDataIntegretyCheck As Integer
    ''' <summary>
    ''' These are form-level fields, not locals, so every method of the class reads and overwrites
    ''' the same x, y, z and i.
    ''' </summary>
    Dim x As Double
    Dim y As Double
    Dim z As Double
    Dim i As Integer


    ''' <summary>
    ''' Starts at 0 because Integer fields default to zero.
    ''' </summary>
    Dim numberOfZoom As Integer

    ''' <summary>
    ''' All the Boolean flags from here on start False until code sets them.
    ''' </summary>
    Dim ShowVelocityAnnotation As Boolean
    Dim ShowDistanceAnnotation As Boolean
    Dim ShowForceAnnotation As Boolean
    Dim ShowAccelerationAnnotation As Boolean
    Dim VelDATAPopulated As Boolean
    Dim DisDATAPopulated As Boolean
    Dim ForceDATAPopulated As Boolean
    Dim AccDATAPopulated As Boolean
    Public UPT As Integer
    ''' <summary>
    ''' Declared without As, so the type is Object and the value starts Nothing. Arithmetic on it is
    ''' late-bound and resolved at run time.
    ''' </summary>
    Dim MAXScaleFactor
    Dim MINScaleFactor
    ''' <summary>
    ''' Each chart's scale step starts at 0.
    ''' </summary>
    Dim VelScaleNumber As Integer
    Dim DistanceScaleNumber As Integer
    Dim ForceScaleNumber As Integer
    Dim AccScaleNumber As Integer
    Dim SwitchXAxisState As Boolean
    Dim ReDownloadData As Boolean


    ''' <summary>
    ''' These start False, so code that tests them sees no data until they are set.
    ''' </summary>
    Dim DoesDataExistVel As Boolean
    Dim DoesDataExistDis As Boolean
    Dim DoesDataExistForce As Boolean
    Dim ResetForm As Boolean

    Dim OnloadShowVelocityChart As Boolean
    Dim OnloadShowForceChart As Boolean
    Dim OnloadShowDistanceChart As Boolean

    ''' <summary>
    ''' File-name strings are Public and start as Nothing until assigned.
    ''' </summary>
    Public VelFile As String
    Public ForceFile As String
    Public DisFile As String

End Class
