Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' The device stand-in with only its USB X gauge (stubs/start.sh --device-only --mode usb) on a
    ''' pty, with serialCOMDiscover open on it, for the X gauge screen's tests.
    ''' </summary>
    Public Class XGaugeDevice
        Implements IDisposable
        Private ReadOnly Starter As Process
        Public ReadOnly Control As String
        Public ReadOnly Log As String

        Public Sub New()
            Dim root = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(root, "stubs", "start.sh"))
                root = Path.GetDirectoryName(root.TrimEnd("/"c))
            Loop
            Dim info As New ProcessStartInfo("bash", """" & Path.Combine(root, "stubs", "start.sh") & """ --device-only --mode usb --port /dev/ttyUSB" & (100 + Process.GetCurrentProcess().Id Mod 50)) With {
                .UseShellExecute = False, .RedirectStandardOutput = True}
            Starter = Process.Start(info)
            Dim port As String = Nothing
            Do
                Dim line = Starter.StandardOutput.ReadLine()
                If line Is Nothing Then Throw New InvalidOperationException("the device stand-in did not start")
                If line.StartsWith("PORT=") Then port = line.Substring(5)
                If line.StartsWith("CONTROL=") Then Control = line.Substring(8)
                If line.StartsWith("LOG=") Then Log = line.Substring(4) : Exit Do
            Loop
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            serialCOMDiscover.PortName = port
            serialCOMDiscover.BaudRate = 9600
            serialCOMDiscover.Open()
        End Sub

        Public Sub Send(line As String)
            ' The control FIFO is written without seeking (Mono's append mode seeks).
            Using Writer As New StreamWriter(New FileStream(Control, FileMode.Open, FileAccess.Write))
                Writer.Write(line & vbLf)
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            Process.Start("kill", "-TERM " & Starter.Id).WaitForExit()
            Starter.WaitForExit(10000)
        End Sub
    End Class

    Public Class XGaugeTests
        Implements IClassFixture(Of XGaugeDevice), IDisposable

        Private ReadOnly Device As XGaugeDevice
        Private ReadOnly Form As FrmXGaugeEdit

        Public Sub New(device As XGaugeDevice)
            Me.Device = device
            USBConnectionActive = True
            Form = New FrmXGaugeEdit
            Form.Show()
            Application.DoEvents()
        End Sub

        ' The screen's own close stops its readings timer (the form has no Dispose of its timers).
        Public Sub Dispose() Implements IDisposable.Dispose
            If Not Form.IsDisposed Then Handler("btnClose_Click")
            Form.Dispose()
        End Sub

        Private Function Ctl(Of T)(name As String) As T
            Return CType(Form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Form), T)
        End Function

        Private Sub Handler(name As String)
            Form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, New Object() {Form, EventArgs.Empty})
        End Sub

        Private Function Message() As String
            Return Ctl(Of Label)("lblUploadMessage").Text
        End Function

        ' Lets the form's timers run until the condition holds (at most 5 seconds).
        Private Sub WaitFor(condition As Func(Of Boolean))
            Dim Until As Date = Now.AddSeconds(5)
            Do Until condition() OrElse Now > Until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
        End Sub

        <Fact>
        Public Sub X1_OpeningReadsTheGaugeInformation()
            Assert.Equal("200X", Ctl(Of Label)("lblGaugeModelData").Text)
            Assert.Equal("XG-1", Ctl(Of Label)("lblGaugeLabelData").Text)
            Assert.Equal("X00017", Ctl(Of Label)("lblGaugeSerialData").Text)
            Assert.Equal("mm - Metric", Ctl(Of Label)("lblGaugeUnitData").Text)
            Assert.Equal("200X", wirelessArray(3))
            Handler("btnDownloadSettings_Click")
            Assert.Equal("Gauge settings downloaded...", Message())
        End Sub

        <Fact>
        Public Sub X2_LiveReadingsReachTheLabelsAndTheGridAndZeroIsSent()
            Device.Send("xread")
            Dim grid = Ctl(Of DataGridView)("GridViewXGaugeData")
            WaitFor(Function() grid.Rows.Count > 1 AndAlso Ctl(Of Label)("lblbatteryPercentage").Text = "87 %")
            Assert.StartsWith("25.", Ctl(Of Label)("lblReadingHeader1").Text)
            Assert.StartsWith("25.", CStr(grid.Rows(0).Cells(1).Value))
            Assert.False(Ctl(Of Label)("lblReadingHeader2").Visible)
            Assert.Equal("87 %", Ctl(Of Label)("lblbatteryPercentage").Text)
            Handler("btnZero_Click")
            Assert.Equal("Gauge reading zeroed...", Message())
        End Sub

        <Fact>
        Public Sub X3_BatteryLabelShowsThePercent()
            Handler("lblBatteryLevelData_Click")
            Assert.Equal("87 %", Ctl(Of Label)("lblbatteryPercentage").Text)
        End Sub

        <Fact>
        Public Sub X4_SyncTimeSetsTheGaugeClock()
            Handler("btnSyncTime_Click")
            Assert.True(Ctl(Of PictureBox)("PictureBox2").Visible)
            Assert.Matches("<- <set_time,\d\d,\d\d,\d\d,\d," & Now.ToString("MM,yyyy") & ">", File.ReadAllText(Device.Log))
        End Sub

        <Fact>
        Public Sub X5_UploadedSettingsComeBackInTheNextInfo()
            Ctl(Of ComboBox)("CboTimeOut").Text = "7"
            Ctl(Of CheckBox)("ChkToleranceON").Checked = True
            Assert.True(Ctl(Of TextBox)("txtLimitNeg").Enabled)
            Ctl(Of TextBox)("txtGaugeLabel").Text = "0.05"
            Ctl(Of TextBox)("txtLimitNeg").Text = "-0.05"
            Ctl(Of ComboBox)("cboEOL").Text = "TAB"
            Handler("btnUploadSettings_Click")
            Assert.Equal("All settings updated successfully...", Message())
            Ctl(Of ComboBox)("CboTimeOut").Text = "1"
            Handler("btnDownloadSettings_Click")
            Assert.Equal("7", Ctl(Of ComboBox)("CboTimeOut").Text)
            Assert.Contains("<- <tolerance,y,-0.05,0.05>", File.ReadAllText(Device.Log))
        End Sub

        <Fact>
        Public Sub X5_ToleranceLimitThatIsNoNumberStopsTheUpload()
            Ctl(Of CheckBox)("ChkToleranceON").Checked = True
            Ctl(Of TextBox)("txtGaugeLabel").Text = "high"
            Handler("btnGaugeSettings_Click")
            Assert.Equal("Invalid limit (HI).", Message())
            Assert.Equal(Color.LightCoral, Ctl(Of TextBox)("txtGaugeLabel").BackColor)
        End Sub

        <Fact>
        Public Sub X6_TimeAtLevelIsSwitchedOnAndItsSettingsUploaded()
            Handler("BtnTimeAtLevelActive_Click")
            Assert.True(Ctl(Of Button)("btnTimeAtLevelUpload").Enabled)
            Ctl(Of TextBox)("txtDwellTime").Text = "2"
            Ctl(Of TextBox)("txtLevelSensitivity").Text = "5"
            Ctl(Of TextBox)("txtStartOffset").Text = "10"
            Handler("btnTimeAtLevelUpload_Click")
            Assert.Equal("Time @ level settings updated successfully...", Message())
            Assert.Contains("<- <time_at_level,", File.ReadAllText(Device.Log))
        End Sub

        <Fact>
        Public Sub X6_DwellValueTheGaugeRejectsIsMarked()
            Ctl(Of TextBox)("txtDwellTime").Text = "2"
            Ctl(Of TextBox)("txtLevelSensitivity").Text = "50"
            Ctl(Of TextBox)("txtStartOffset").Text = "10"
            Handler("btnTimeAtLevelUpload_Click")
            Assert.Equal("Device rejected dwell sensitivity.", Message())
            Assert.Equal(Color.LightCoral, Ctl(Of TextBox)("txtLevelSensitivity").BackColor)
        End Sub

        <Fact>
        Public Sub X7_ExportWritesTheSettingsFile()
            ' The machine's ProgramData folder, as the program's C:\ProgramData paths reach it here.
            Directory.CreateDirectory("C:/ProgramData/EVDARIA Corporation")
            Handler("btnExportSettings_Click")
            Assert.StartsWith("Gauge settings exported to ", Message())
            Dim FilePath = Message().Substring("Gauge settings exported to ".Length)
            Assert.Contains("Gauge Model: 200X", File.ReadAllText(FilePath))
        End Sub

        <Fact>
        Public Sub X8_InformationPanelOpensAndGoesBack()
            Handler("btnInfo_Click")
            Assert.True(Ctl(Of Panel)("PnlAdditionalInfo").Visible)
            Handler("PicXGaugeFrmHeader_Click")
            Assert.False(Ctl(Of Panel)("PnlAdditionalInfo").Visible)
            Assert.True(Ctl(Of PictureBox)("PicGaugeInfo").Visible)
            Handler("PicGaugeInfo_Click")
            Assert.True(Ctl(Of Panel)("PnlAdditionalInfo").Visible)
        End Sub

        <Fact>
        Public Sub X9_CloseStopsTheReadingsAndClosesTheScreen()
            Handler("btnClose_Click")
            Assert.True(Form.IsDisposed)
        End Sub

    End Class

End Namespace
