Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' The G-Force gauge screen (FrmEditGauges) and its charts (FrmCharts), with the device stand-in
    ''' answering a bare &lt;info&gt; as the BLE dongle's connected G-Force gauge (mode ble).
    ''' </summary>
    <Collection("Device")>
    Public Class GForceTests
        Implements IDisposable

        ''' <summary>
        ''' Shared fixture for the "Device" collection; commands sent through it set how the device
        ''' answers for the tests here.
        ''' </summary>
        Private ReadOnly Device As DeviceFixture

        ''' <summary>
        ''' xUnit builds a new instance for each test, so this runs before every test: it switches
        ''' the device to ble mode, opens it, marks USB as connected and leaves exactly one
        ''' associated gauge in the shared list.
        ''' </summary>
        Public Sub New(Device As DeviceFixture)
            Me.Device = Device
            Device.Send("mode ble")
            Device.Open()
            USBConnectionActive = True
            BLEAppAssociatedGaugeList.Clear()
            BLEAppAssociatedGaugeList.Add("GFORCE01A1B2C3")
        End Sub

        ''' <summary>
        ''' Puts the device back in "mode all" after each test so other tests in the collection
        ''' start from that mode.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Device.Send("mode all")
        End Sub

        ' The handler of a control with no click of its own to perform (picture box, chart, timer, link)
        ' or one the screen never shows or enables.
        Private Shared Sub Handler(form As Object, name As String, Optional e As EventArgs = Nothing)
            ' Looks up a non-public instance method by name and calls it with the form as sender
            ' and the given or empty event args; a misspelled name makes GetMethod return Nothing
            ' and the call throws.
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, New Object() {form, If(e, EventArgs.Empty)})
        End Sub

        ' FrmEditGauges's tab control is Private.
        Private Shared Function Tabs(f As FrmEditGauges) As Infragistics.Win.UltraWinTabControl.UltraTabControl
            ' VB exposes a WithEvents control as a property, which is why GetProperty with
            ' NonPublic finds the private tab control.
            Return CType(f.GetType().GetProperty("UltraTabControl1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), Infragistics.Win.UltraWinTabControl.UltraTabControl)
        End Function

        Private Shared Function OpenedGauge() As FrmEditGauges
            Dim f As New FrmEditGauges
            f.Show()
            ' DoEvents lets the Load and Shown work and any queued messages run before the test
            ' reads labels and timers.
            Application.DoEvents()
            Return f
        End Function

        ''' <summary>
        ''' Builds 350 sine samples scaled by scale and then the two lines "VD 1.2" and "Rate 200",
        ''' 352 strings in all; with scale 3, sample 50 is sin(1)*3, about 2.52. Invariant culture
        ''' keeps a dot as decimal separator whatever the machine's locale.
        ''' </summary>
        Private Shared Function Curve(n As Integer, scale As Double) As String()
            Return Enumerable.Range(0, 350).Select(Function(i) (Math.Sin(i / 50.0) * scale).ToString(Globalization.CultureInfo.InvariantCulture)).
                Concat({"VD 1.2", "Rate 200"}).ToArray()
        End Function

        <Fact>
        Public Sub G1_OpeningReadsTheGaugeInformation()
            Dim f = OpenedGauge()
            Assert.Equal("All Gauge Settings loaded correctly.", f.lblGaugeEditScreenPageStatusText.Text)
            ' The gauge label must match the seventh field of the parsed info reply.
            Assert.Equal(_BLEAppArrayMessageINFO(6), f.lblGaugeLabel.Text)
            Assert.True(f.TmrCheckBatt.Enabled)
            f.Close()
        End Sub

        <Fact>
        Public Sub G2_UploadedSettingsComeBackInTheNextInfo()
            Dim f = OpenedGauge()
            ' The timeout only counts if it survives an upload and a fresh read; the reset button
            ' re-reads the settings, so the label shows what the gauge sent back.
            f.cboTimeout.Text = "7"
            ' The upload and defaults buttons stay hidden, so their handlers are called.
            Handler(f, "btnUploadSettings_Click")
            f.ToolstripbtnGaugeReset.PerformClick()
            Assert.Equal("7", f.lblTimeOut.Text)
            ' Velocity in m/sec gives the work label n.
            Assert.Equal("n", _BLEAppArrayMessageINFO(26))
            Handler(f, "BtnParameterDefaults_Click")
            f.ToolstripbtnGaugeReset.PerformClick()
            ' After defaults are uploaded and read back, the timeout must no longer be 7.
            Assert.NotEqual("7", f.lblTimeOut.Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub G3_LoadModelsFillsTheGridAndExportWritesThem()
            Dim f = OpenedGauge()
            f.btnDownload.PerformClick()
            Dim grid = f.DataGridView1
            ' The count excludes the blank new-row line the grid shows when users may add rows.
            Assert.Equal(50, grid.Rows.Count - If(grid.AllowUserToAddRows, 1, 0))
            Tabs(f).Tabs(3).Selected = True
            Assert.True(grid.Visible)
            Assert.Equal(10, _GForceArrayList.Count)
            ' Ten models are kept in the shared list, each as an array of 46 fields.
            Assert.Equal(46, CType(_GForceArrayList(0), String()).Length)
            Dim folder = "C:/ProgramData/EVDARIA Corporation/GForce Settings"
            Directory.CreateDirectory(folder)
            Dim before = Directory.GetFiles(folder).Length
            ' A Notepad the user already has open stays open.
            Dim UsersNotepad = Process.Start("notepad.exe")
            f.btnExportNotepad.PerformClick()
            ' The newest file by write time is taken as the one the export just wrote; the count
            ' check confirms exactly one file was added.
            Dim written = Directory.GetFiles(folder).OrderBy(Function(n) File.GetLastWriteTime(n)).Last()
            Assert.Equal(before + 1, Directory.GetFiles(folder).Length)
            Assert.StartsWith("MODEL-0" & vbCr & "DOOR 0-1" & vbCr, File.ReadAllText(written))
            ' The export must leave a Notepad that was already running alone, so this process must
            ' still be alive; the test ends it itself.
            Assert.False(UsersNotepad.HasExited)
            UsersNotepad.Kill()
            f.Close()
        End Sub

        <Fact>
        Public Sub G4_UserListDownloadsAndUploads()
            Dim f = OpenedGauge()
            f.TSUserDownload.PerformClick()
            Dim users = f.DataGridUsers
            Assert.Equal("All G-Force User list loaded correctly.", f.lblGaugeEditScreenPageStatusText.Text)
            ' Downloaded user names are shown without the "_A" text.
            Assert.False(CStr(users.Rows(0).Cells(0).Value).Contains("_A"))
            users.Rows(1).Cells(0).Value = "ZED"
            f.TSUserUpload.PerformClick()
            ' Uploading and then downloading again proves the edited name went to the gauge and
            ' came back.
            f.TSUserDownload.PerformClick()
            Assert.Equal("ZED", CStr(users.Rows(1).Cells(0).Value))
            f.Close()
        End Sub

        <Fact>
        Public Sub G5_BatteryPollShowsTheLevel()
            Dim f = OpenedGauge()
            ' The timer's Tick handler is called directly so the poll runs at once instead of
            ' waiting for the interval.
            Handler(f, "TmrCheckBatt_Tick")
            Assert.Equal("Battery Status: 87 %", f.lblBatteryLevel.Text)
            Assert.True(f.IMGBatteryLevel.Visible)
            f.Close()
        End Sub

        <Fact>
        Public Sub G6_TabsShowTheRecordCountAndTheLists()
            Dim f = OpenedGauge()
            ' The record-count panel shows on the fourth tab and hides on the fifth, where the
            ' shift toolbar and the lines grid show instead.
            Tabs(f).Tabs(3).Selected = True
            Assert.True(f.PnlRecordCount.Visible)
            Tabs(f).Tabs(4).Selected = True
            Assert.False(f.PnlRecordCount.Visible)
            Assert.True(f.TSShift.Visible)
            Assert.True(f.DataGridLines.Height > 100)
            f.Close()
        End Sub

        <Fact>
        Public Sub G7_CurveDownloadOpensTheCharts()
            Dim f = OpenedGauge()
            f.ToolstripbtnGaugeCharts2.PerformClick()
            ' The chart form is opened by the button, so the newest open FrmCharts is taken from
            ' the application's form list.
            Dim charts = Application.OpenForms.OfType(Of FrmCharts)().Last()
            Assert.Equal(350, charts.GUVelocityChart.Series(0).Points.Count)
            charts.Close()
            f.Close()
        End Sub

        <Fact>
        Public Sub G8_EndOfLineIsAcknowledged()
            Dim f = OpenedGauge()
            f.cboEOLItems.Text = "CR+LF"
            f.ToolStripButton4.PerformClick()
            ' The status list must hold the acknowledgement among its lines.
            Assert.Contains("End Of Line Command..- OK", f.LstStatusWindow.Items.Cast(Of String)())
            f.Close()
        End Sub

        <Fact>
        Public Sub L1_ModelListRecordsSerialise()
            Dim list As New WSerialList With {.collectionName = "Models"}
            ' Add must return 1 for the first record.
            Assert.Equal(1, list.Add(New WSerialInfo1("Door", "M1", "y", "A", "1", "0.5", "1.5", "25", "0.4", "3", "5")))
            Dim stream As New MemoryStream
            Dim formatter As New BinaryFormatter
            formatter.Serialize(stream, list)
            ' The stream is rewound so Deserialize reads from the start and not from the end where
            ' Serialize stopped.
            stream.Position = 0
            Dim back = CType(formatter.Deserialize(stream), WSerialList)
            Assert.Equal(1, back.Count)
            Assert.Equal("M1", back(0).ModelItem)
            Assert.Equal("5", back(0).TimeConstItem)
        End Sub

        Private Shared Function OpenedCharts() As FrmCharts
            ' Fills the shared curve arrays with velocity, force and distance data at different
            ' scales and marks only the velocity tab as the entry, then shows the chart form.
            ' These are shared globals, so each test that opens the charts resets them.
            _BLEAppArrayMessageCHARTDataV = Curve(350, 3)
            _BLEAppArrayMessageCHARTDataF = Curve(350, 40)
            _BLEAppArrayMessageCHARTDataD = Curve(350, 0.1)
            TabChartEntryVelocity = True
            TabChartEntryDistance = False
            TabChartEntryForce = False
            TabChartEntryAcceleration = False
            Dim c As New FrmCharts
            c.Show()
            Application.DoEvents()
            Return c
        End Function

        <Fact>
        Public Sub C1_OpeningPlotsTheCurve()
            Dim c = OpenedCharts()
            Assert.Equal(350, c.GUVelocityChart.Series(0).Points.Count)
            Assert.Equal("VD 1.2", c.lblVelVD.Text)
            Assert.Equal("Velocity (m/s)", c.GUVelocityChart.ChartAreas(0).AxisY.Title)
            ' The save icon writes the curve to the file its notice names; the screenshot icon writes its picture.
            Directory.CreateDirectory("C:/ProgramData/EVDARIA Corporation")
            Handler(c, "btnSaveVelChart_Click")
            Assert.True(c.PnlVelocityChartDataDownloadNotification.Visible)
            ' The file name comes from the notice text after its "Data was saved ! - " prefix; the
            ' saved lines must equal the whole array, including the two trailing lines.
            Dim Saved = "C:/ProgramData/EVDARIA Corporation/" & c.Label7.Text.Substring("Data was saved ! - ".Length)
            Assert.Equal(_BLEAppArrayMessageCHARTDataV, File.ReadAllLines(Saved))
            ' The old screenshot is deleted first so that its presence afterwards shows the click
            ' wrote it.
            File.Delete("c:\screenshot.png")
            ' Control.OnClick is protected, so it is called through reflection to raise the icon's
            ' Click event.
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c.btnScreenShot, New Object() {EventArgs.Empty})
            Assert.True(File.Exists("c:\screenshot.png"))
            c.Close()
        End Sub

        <Fact>
        Public Sub C2_DownloadAndResetReplot()
            Dim c = OpenedCharts()
            Handler(c, "btnDownloadForce_Click")
            Assert.Equal(350, c.GUForceChart.Series(0).Points.Count)
            ' The velocity points are cleared so that only the reset handler can bring back all
            ' 350 of them from the shared data.
            c.GUVelocityChart.Series(0).Points.Clear()
            Handler(c, "btnResetVel_Click")
            Assert.Equal(350, c.GUVelocityChart.Series(0).Points.Count)
            c.Close()
        End Sub

        <Fact>
        Public Sub C3_XAxisSwitchesToSecondsAndBackToSlots()
            Dim c = OpenedCharts()
            c.CboFormChoiceSetup.Text = "Time"
            Handler(c, "LnkRequestChangeYES_LinkClicked", New LinkLabelLinkClickedEventArgs(New LinkLabel.Link()))
            Assert.True(XAxisTime)
            ' In time mode each slot is 0.005 s, so point 349 sits at 349 × 0.005 = 1.745 s,
            ' checked to 6 decimal places.
            Assert.Equal(349 * 0.005, c.GUVelocityChart.Series(0).Points(349).XValue, 6)
            c.CboFormChoiceSetup.Text = "Slots"
            Handler(c, "LnkRequestChangeYES_LinkClicked", New LinkLabelLinkClickedEventArgs(New LinkLabel.Link()))
            Assert.True(XAxisSlots)
            ' Back in slot mode the x value is the slot index itself.
            Assert.Equal(349, c.GUVelocityChart.Series(0).Points(349).XValue)
            c.Close()
        End Sub

        <Fact>
        Public Sub C4_DualChartPlotsTheTwoTickedCurves()
            Dim c = OpenedCharts()
            ' Clicking both charts ticks velocity and force, which makes the add-chart button
            ' appear; the dual chart's second series then holds all 350 force points.
            Handler(c, "GUVelocityChart_Click")
            Handler(c, "GUForceChart_Click")
            Assert.True(c.btnAddChart.Visible)
            c.btnAddChart.PerformClick()
            Assert.True(c.GUDualCharts.Visible)
            Assert.Equal(350, c.GUDualCharts.Series(1).Points.Count)
            c.btnCloseDualCharts.PerformClick()
            Assert.False(c.GUDualCharts.Visible)
            c.Close()
        End Sub

        <Fact>
        Public Sub C5_ExpandedChartFromTheMainWindowShowsTheGaugeAndReturns()
            ' The main window starts on a G-Force gauge on USB, and its Charts menu opens the velocity chart.
            Device.Send("mode gusb")
            serialCOMDiscover.Close()
            _BLEAppArrayMessageINFO = {}
            _BLEAppArrayMessageCHARTDataV = Curve(350, 3)
            _BLEAppArrayMessageCHARTDataF = Curve(350, 40)
            ' Default form instances are used so that the chart form the main window opens is the
            ' same instance the test reads.
            Dim Main = Global.Wireless_Utility.My.MyProject.Forms.FrmMain
            Main.Show()
            Main.btnVelocityChart.PerformClick()
            Dim c = Global.Wireless_Utility.My.MyProject.Forms.FrmCharts
            Handler(c, "btnExpandScreenVel_Click")
            ' The expanded view is taken as the newest PnlToolbarForm; the chart form stays hidden
            ' until that view is closed.
            Dim expanded = Application.OpenForms.OfType(Of PnlToolbarForm)().Last()
            Assert.False(c.Visible)
            Assert.Equal("A1B2C3", expanded.lblGaugeID.Text)
            Assert.Equal(350, expanded.ExpandedChartView.Series(0).Points.Count)
            expanded.btnIncreaseLine.PerformClick()
            expanded.btnClose.PerformClick()
            Assert.True(c.Visible)
            ' The close clears every downloaded curve.
            c.btnClose.PerformClick()
            Assert.True(c.IsDisposed)
            ' Every entry of the force curve must be Nothing once the chart form is closed.
            Assert.All(_BLEAppArrayMessageCHARTDataF, Sub(v) Assert.Null(v))
            Main.Dispose()
            ' Clearing the default instance makes a later access build a fresh main window instead
            ' of returning the disposed one.
            Global.Wireless_Utility.My.MyProject.Forms.FrmMain = Nothing
        End Sub

        <Fact>
        Public Sub C7_ResetClearsTheCharts()
            Dim c = OpenedCharts()
            c.btnResetChartForm.PerformClick()
            ' The reset empties the velocity series and hides its own button.
            Assert.Equal(0, c.GUVelocityChart.Series(0).Points.Count)
            Assert.False(c.btnResetChartForm.Visible)
            c.Close()
        End Sub

    End Class

End Namespace
