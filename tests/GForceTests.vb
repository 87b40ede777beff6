Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' The device stand-in (stubs/start.sh --device-only, BLE dongle with two G-Force gauges) on a
    ''' pty, with serialCOMDiscover open on it, shared by the G-Force and chart tests.
    ''' </summary>
    Public Class GForceDevice
        Implements IDisposable
        Private ReadOnly Starter As Process

        Public Sub New()
            Dim root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
            Dim info As New ProcessStartInfo("bash", Path.Combine(root, "stubs", "start.sh") & " --device-only --mode ble --port /dev/ttyUSB" & (40 + Process.GetCurrentProcess().Id Mod 50)) With {
                .UseShellExecute = False, .RedirectStandardOutput = True}
            Starter = Process.Start(info)
            Dim port As String = Nothing
            Do
                Dim line = Starter.StandardOutput.ReadLine()
                If line Is Nothing Then Exit Do
                If line.StartsWith("PORT=") Then port = line.Substring(5)
                If line.StartsWith("LOG=") Then Exit Do
            Loop
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            serialCOMDiscover.PortName = port
            serialCOMDiscover.BaudRate = 9600
            serialCOMDiscover.Open()
            BLEAppAssociatedGaugeList.Clear()
            BLEAppAssociatedGaugeList.Add("GFORCE01A1B2C3")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            serialCOMDiscover.Close()
            Starter.Kill()
        End Sub
    End Class

    Public Class GForceTests
        Implements IClassFixture(Of GForceDevice)

        Public Sub New(device As GForceDevice)
            USBConnectionActive = True
        End Sub

        Private Shared Function Ctl(form As Form, name As String) As Object
            Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form)
        End Function

        Private Shared Function Chart(form As Form, name As String) As System.Windows.Forms.DataVisualization.Charting.Chart
            Return CType(Ctl(form, name), System.Windows.Forms.DataVisualization.Charting.Chart)
        End Function

        Private Shared Sub Handler(form As Object, name As String)
            Dim m = form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            m.Invoke(form, If(m.GetParameters().Length = 0, Nothing, New Object() {form, If(m.GetParameters()(1).ParameterType Is GetType(EventArgs), EventArgs.Empty, Nothing)}))
        End Sub

        Private Shared Function OpenedGauge() As FrmEditGauges
            Dim f As New FrmEditGauges
            f.Show()
            Application.DoEvents()
            Return f
        End Function

        Private Shared Function Curve(n As Integer, scale As Double) As String()
            Return Enumerable.Range(0, 350).Select(Function(i) (Math.Sin(i / 50.0) * scale).ToString(Globalization.CultureInfo.InvariantCulture)).
                Concat({"VD 1.2", "Rate 200"}).ToArray()
        End Function

        <Fact>
        Public Sub G1_OpeningReadsTheGaugeInformation()
            Dim f = OpenedGauge()
            Assert.Equal("All Gauge Settings loaded correctly.", CType(Ctl(f, "lblGaugeEditScreenPageStatusText"), Label).Text)
            Assert.Equal(_BLEAppArrayMessageINFO(6), CType(Ctl(f, "lblGaugeLabel"), Label).Text)
            Assert.True(CType(Ctl(f, "TmrCheckBatt"), Timer).Enabled)
            f.Close()
        End Sub

        <Fact>
        Public Sub G2_UploadedSettingsComeBackInTheNextInfo()
            Dim f = OpenedGauge()
            CType(Ctl(f, "cboTimeout"), ComboBox).Text = "7"
            Handler(f, "btnUploadSettings_Click")
            Handler(f, "ToolstripbtnGaugeReset_Click")
            Assert.Equal("7", CType(Ctl(f, "lblTimeOut"), Label).Text)
            Handler(f, "BtnParameterDefaults_Click")
            Handler(f, "ToolstripbtnGaugeReset_Click")
            Assert.NotEqual("7", CType(Ctl(f, "lblTimeOut"), Label).Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub G3_LoadModelsFillsTheGridAndTheExportList()
            Dim f = OpenedGauge()
            Handler(f, "UpdateGaugeEditGrid")
            Dim grid = CType(Ctl(f, "DataGridView1"), DataGridView)
            Assert.Equal(50, grid.Rows.Count - If(grid.AllowUserToAddRows, 1, 0))
            CType(Ctl(f, "UltraTabControl1"), Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs(3).Selected = True
            Assert.True(grid.Visible)
            Assert.Equal(10, _GForceArrayList.Count)
            Assert.Equal(46, CType(_GForceArrayList(0), String()).Length)
            f.Close()
        End Sub

        <Fact>
        Public Sub G4_UserListDownloadsAndUploads()
            Dim f = OpenedGauge()
            Handler(f, "TSUserDownload_Click")
            Dim users = CType(Ctl(f, "DataGridUsers"), DataGridView)
            Assert.Equal("All G-Force User list loaded correctly.", CType(Ctl(f, "lblGaugeEditScreenPageStatusText"), Label).Text)
            Assert.False(CStr(users.Rows(0).Cells(0).Value).Contains("_A"))
            users.Rows(1).Cells(0).Value = "ZED"
            Handler(f, "TSUserUpload_Click")
            Handler(f, "TSUserDownload_Click")
            Assert.Equal("ZED", CStr(users.Rows(1).Cells(0).Value))
            f.Close()
        End Sub

        <Fact>
        Public Sub G5_BatteryPollShowsTheLevel()
            Dim f = OpenedGauge()
            Handler(f, "TmrCheckBatt_Tick")
            Assert.Equal("Battery Status: 87 %", CType(Ctl(f, "lblBatteryLevel"), Label).Text)
            Assert.True(CType(Ctl(f, "IMGBatteryLevel"), PictureBox).Visible)
            f.Close()
        End Sub

        <Fact>
        Public Sub G6_TabsShowTheRecordCountAndTheLists()
            Dim f = OpenedGauge()
            Dim tabs = CType(Ctl(f, "UltraTabControl1"), Infragistics.Win.UltraWinTabControl.UltraTabControl)
            tabs.Tabs(3).Selected = True
            Assert.True(CType(Ctl(f, "PnlRecordCount"), Panel).Visible)
            tabs.Tabs(4).Selected = True
            Assert.False(CType(Ctl(f, "PnlRecordCount"), Panel).Visible)
            Assert.True(CType(Ctl(f, "TSShift"), ToolStrip).Visible)
            Assert.True(CType(Ctl(f, "DataGridLines"), DataGridView).Height > 100)
            f.Close()
        End Sub

        <Fact>
        Public Sub G7_CurveDownloadOpensTheCharts()
            Dim f = OpenedGauge()
            Handler(f, "ToolstripbtnGaugeCharts2_Click")
            Dim charts = Application.OpenForms.OfType(Of FrmCharts)().Last()
            Assert.Equal(350, Chart(charts, "GUVelocityChart").Series(0).Points.Count)
            charts.Close()
            f.Close()
        End Sub

        <Fact>
        Public Sub G8_EndOfLineIsAcknowledged()
            Dim f = OpenedGauge()
            CType(Ctl(f, "cboEOLItems"), ComboBox).Text = "CR+LF"
            Handler(f, "ToolStripButton4_Click")
            Assert.Contains("End Of Line Command..- OK", CType(Ctl(f, "LstStatusWindow"), ListBox).Items.Cast(Of String)())
            f.Close()
        End Sub

        <Fact>
        Public Sub L1_ModelListRecordsSerialise()
            Dim list As New WSerialList With {.collectionName = "Models"}
            Assert.Equal(1, list.Add(New WSerialInfo1("Door", "M1", "y", "A", "1", "0.5", "1.5", "25", "0.4", "3", "5")))
            Dim stream As New MemoryStream
            Dim formatter As New BinaryFormatter
            formatter.Serialize(stream, list)
            stream.Position = 0
            Dim back = CType(formatter.Deserialize(stream), WSerialList)
            Assert.Equal(1, back.Count)
            Assert.Equal("M1", back(0).ModelItem)
            Assert.Equal("5", back(0).TimeConstItem)
        End Sub

        Private Shared Function OpenedCharts() As FrmCharts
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
            Assert.Equal(350, Chart(c, "GUVelocityChart").Series(0).Points.Count)
            Assert.Equal("VD 1.2", CType(Ctl(c, "lblVelVD"), Label).Text)
            Assert.Equal("Velocity (m/s)", Chart(c, "GUVelocityChart").ChartAreas(0).AxisY.Title)
            c.Close()
        End Sub

        <Fact>
        Public Sub C2_DownloadAndResetReplot()
            Dim c = OpenedCharts()
            Handler(c, "btnDownloadForce_Click")
            Assert.Equal(350, Chart(c, "GUForceChart").Series(0).Points.Count)
            Chart(c, "GUVelocityChart").Series(0).Points.Clear()
            Handler(c, "btnResetVel_Click")
            Assert.Equal(350, Chart(c, "GUVelocityChart").Series(0).Points.Count)
            c.Close()
        End Sub

        <Fact>
        Public Sub C3_XAxisSwitchesToSeconds()
            Dim c = OpenedCharts()
            CType(Ctl(c, "CboFormChoiceSetup"), ComboBox).Text = "Time"
            Handler(c, "LnkRequestChangeYES_LinkClicked")
            Assert.True(XAxisTime)
            Assert.Equal(349 * 0.005, Chart(c, "GUVelocityChart").Series(0).Points(349).XValue, 6)
            XAxisTime = False
            XAxisSlots = True
            c.Close()
        End Sub

        <Fact>
        Public Sub C4_DualChartPlotsTheTwoTickedCurves()
            Dim c = OpenedCharts()
            Handler(c, "GUVelocityChart_Click")
            Handler(c, "GUForceChart_Click")
            Assert.True(CType(Ctl(c, "btnAddChart"), Button).Visible)
            Handler(c, "btnAddChart_Click")
            Assert.True(CType(Ctl(c, "GUDualCharts"), Control).Visible)
            Assert.Equal(350, Chart(c, "GUDualCharts").Series(1).Points.Count)
            Handler(c, "btnCloseDualCharts_Click")
            Assert.False(CType(Ctl(c, "GUDualCharts"), Control).Visible)
            c.Close()
        End Sub

        <Fact>
        Public Sub C5_ExpandedChartReturnsToTheCharts()
            Dim c = OpenedCharts()
            _BLEAppArrayMessageINFO = Enumerable.Repeat("G-FORCE", 32).ToArray()
            Handler(c, "btnExpandScreenVel_Click")
            Dim expanded = Application.OpenForms.OfType(Of PnlToolbarForm)().Last()
            Assert.False(c.Visible)
            Assert.Equal(350, Chart(expanded, "ExpandedChartView").Series(0).Points.Count)
            Handler(expanded, "btnIncreaseLine_Click")
            Handler(expanded, "btnClose_Click")
            Assert.True(c.Visible)
            c.Close()
        End Sub

        <Fact>
        Public Sub C7_ResetClearsTheCharts()
            Dim c = OpenedCharts()
            Handler(c, "btnResetChartForm_Click")
            Assert.Equal(0, Chart(c, "GUVelocityChart").Series(0).Points.Count)
            Assert.False(CType(Ctl(c, "btnResetChartForm"), Button).Visible)
            c.Close()
        End Sub

    End Class

End Namespace
