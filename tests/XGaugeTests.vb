Imports System.IO
Imports System.Reflection
Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' The X gauge screen (FrmXGaugeEdit), with the device stand-in answering a bare &lt;info&gt; as
    ''' its USB X gauge (mode usb).
    ''' </summary>
    <Collection("Device")>
    Public Class XGaugeTests
        Implements IDisposable

        ''' <summary>
        ''' Shared device fixture of the "Device" collection, whose tests xUnit runs one at a time;
        ''' each constructor puts it in usb mode and each Dispose switches it back.
        ''' </summary>
        Private ReadOnly Device As DeviceFixture
        ''' <summary>
        ''' A new screen for each test, because xUnit builds a new instance of the class for every
        ''' Fact.
        ''' </summary>
        Private ReadOnly Form As FrmXGaugeEdit
        ''' <summary>
        ''' The device's log file, which tests read to check what the screen sent; each sent line
        ''' appears there after "&lt;- ".
        ''' </summary>
        Private ReadOnly Log As String

        Public Sub New(Device As DeviceFixture)
            Me.Device = Device
            ' The mode is sent before Open, so the device already answers a bare info as the USB X
            ' gauge when the form asks for it.
            Device.Send("mode usb")
            Device.Open()
            ' start.sh keeps the stand-in's log beside its control FIFO.
            Log = Path.Combine(Path.GetDirectoryName(Device.Control), "device.log")
            ' The connection flag is set before the form is built, since X1 checks the gauge
            ' labels right after construction without waiting.
            USBConnectionActive = True
            Form = New FrmXGaugeEdit
            Form.Show()
            Application.DoEvents()
        End Sub

        ' The screen's own close stops its readings timer (the form has no Dispose of its timers).
        Public Sub Dispose() Implements IDisposable.Dispose
            ' X9 has already closed and disposed the form, so the close button is clicked only
            ' while the form still exists.
            If Not Form.IsDisposed Then Form.btnClose.PerformClick()
            Form.Dispose()
            ' Returns the device from usb mode so the next test class finds it as it was before.
            Device.Send("mode all")
        End Sub

        ' The handler of a control with no click of its own to perform (label, picture box) or of one
        ' the screen keeps hidden.
        Private Sub Handler(name As String)
            ' Finds the private instance handler by its exact name and calls it with the form as
            ' sender, as its event would; a misspelt name makes GetMethod return Nothing and the
            ' call throw.
            Form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, New Object() {Form, EventArgs.Empty})
        End Sub

        ' The "Gauge Settings" tab, where the settings panel is.
        Private Sub SettingsTab()
            ' Index 1 is the second tab; Button.PerformClick raises Click only when the button can
            ' be selected, so buttons on this tab need it shown first.
            Form.UltraTabControl1.Tabs(1).Selected = True
            Application.DoEvents()
        End Sub

        Private Function Message() As String
            ' Every action writes its outcome to this label, and the tests compare against its
            ' text.
            Return Form.lblUploadMessage.Text
        End Function

        ' Lets the form's timers run until the condition holds (at most 5 seconds).
        Private Sub WaitFor(condition As Func(Of Boolean))
            ' On timeout the loop ends silently and the assertions that follow report the failure;
            ' the 50 ms sleeps with DoEvents let the form's timers tick on this thread.
            Dim Until As Date = Now.AddSeconds(5)
            Do Until condition() OrElse Now > Until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
        End Sub

        <Fact>
        Public Sub X1_OpeningReadsTheGaugeInformation()
            Assert.Equal("200X", Form.lblGaugeModelData.Text)
            Assert.Equal("XG-1", Form.lblGaugeLabelData.Text)
            Assert.Equal("X00017", Form.lblGaugeSerialData.Text)
            Assert.Equal("mm - Metric", Form.lblGaugeUnitData.Text)
            ' The model read on opening is also kept in the global wirelessArray, at index 3.
            Assert.Equal("200X", wirelessArray(3))
            Form.btnDownloadSettings.PerformClick()
            Assert.Equal("Gauge settings downloaded...", Message())
        End Sub

        <Fact>
        Public Sub X2_LiveReadingsReachTheLabelsAndTheGridAndZeroIsSent()
            Device.Send("xread")
            Dim grid = Form.GridViewXGaugeData
            ' The grid must hold more than one row and the battery label must be filled before the
            ' readings are checked.
            WaitFor(Function() grid.Rows.Count > 1 AndAlso Form.lblbatteryPercentage.Text = "87 %")
            ' Only the leading "25." is fixed, so the test does not depend on how many decimals
            ' the screen shows.
            Assert.StartsWith("25.", Form.lblReadingHeader1.Text)
            Assert.StartsWith("25.", CStr(grid.Rows(0).Cells(1).Value))
            Assert.False(Form.lblReadingHeader2.Visible)
            Assert.Equal("87 %", Form.lblbatteryPercentage.Text)
            Form.btnZero.PerformClick()
            Assert.Equal("Gauge reading zeroed...", Message())
        End Sub

        <Fact>
        Public Sub X3_BatteryLabelShowsThePercent()
            ' The label has no click to perform, so its handler is called directly.
            Handler("lblBatteryLevelData_Click")
            Assert.Equal("87 %", Form.lblbatteryPercentage.Text)
        End Sub

        <Fact>
        Public Sub X4_SyncTimeSetsTheGaugeClock()
            ' The screen keeps its clock button hidden.
            Handler("btnSyncTime_Click")
            Assert.True(Form.PictureBox2.Visible)
            ' The pattern needs set_time with three two-digit fields, one single digit, then the
            ' current month and year.
            Assert.Matches("<- <set_time,\d\d,\d\d,\d\d,\d," & Now.ToString("MM,yyyy") & ">", File.ReadAllText(Log))
        End Sub

        <Fact>
        Public Sub X5_UploadedSettingsComeBackInTheNextInfo()
            Form.CboTimeOut.Text = "7"
            Form.ChkToleranceON.Checked = True
            ' Ticking tolerance on is what enables the limit fields.
            Assert.True(Form.txtLimitNeg.Enabled)
            ' txtGaugeLabel holds the high limit here: the logged line lists -0.05 and then 0.05.
            Form.txtGaugeLabel.Text = "0.05"
            Form.txtLimitNeg.Text = "-0.05"
            Form.cboEOL.Text = "TAB"
            Form.btnUploadSettings.PerformClick()
            Assert.Equal("All settings updated successfully...", Message())
            ' The timeout is changed locally, so reading 7 back proves the value came from the
            ' gauge.
            Form.CboTimeOut.Text = "1"
            Form.btnDownloadSettings.PerformClick()
            Assert.Equal("7", Form.CboTimeOut.Text)
            Assert.Contains("<- <tolerance,y,-0.05,0.05>", File.ReadAllText(Log))
        End Sub

        <Fact>
        Public Sub X5_ToleranceLimitThatIsNoNumberStopsTheUpload()
            SettingsTab()
            Form.ChkToleranceON.Checked = True
            Form.txtGaugeLabel.Text = "high"
            Form.btnGaugeSettings.PerformClick()
            ' The check stops the upload before anything is sent and marks the field light coral.
            Assert.Equal("Invalid limit (HI).", Message())
            Assert.Equal(Color.LightCoral, Form.txtGaugeLabel.BackColor)
        End Sub

        <Fact>
        Public Sub X6_TimeAtLevelIsSwitchedOnAndItsSettingsUploaded()
            ' The time @ level panel's tool button is hidden, so its handlers are called.
            Handler("BtnTimeAtLevelActive_Click")
            Assert.True(Form.btnTimeAtLevelUpload.Enabled)
            Form.txtDwellTime.Text = "2"
            Form.txtLevelSensitivity.Text = "5"
            Form.txtStartOffset.Text = "10"
            Handler("btnTimeAtLevelUpload_Click")
            Assert.Equal("Time @ level settings updated successfully...", Message())
            Assert.Contains("<- <time_at_level,", File.ReadAllText(Log))
        End Sub

        <Fact>
        Public Sub X6_DwellValueTheGaugeRejectsIsMarked()
            ' Sensitivity 50 is one the device rejects, while 5 in the previous test was accepted;
            ' the form then marks the field the device named.
            Form.txtDwellTime.Text = "2"
            Form.txtLevelSensitivity.Text = "50"
            Form.txtStartOffset.Text = "10"
            Handler("btnTimeAtLevelUpload_Click")
            Assert.Equal("Device rejected dwell sensitivity.", Message())
            Assert.Equal(Color.LightCoral, Form.txtLevelSensitivity.BackColor)
        End Sub

        <Fact>
        Public Sub X7_ExportAfterAnUploadWritesTheGaugesNewSettings()
            ' The machine's ProgramData folder, as the program's C:\ProgramData paths reach it here.
            Directory.CreateDirectory("C:/ProgramData/EVDARIA Corporation")
            SettingsTab()
            ' Choosing Inches and applying it makes the gauge report "e - English", which the
            ' export then writes.
            Form.CboUnits.Text = "Inches"
            Form.btnDidplay.PerformClick()
            Form.btnExportSettings.PerformClick()
            Assert.StartsWith("Gauge settings exported to ", Message())
            ' The message ends with the export file's path, so cutting off the fixed prefix leaves
            ' the path.
            Dim Export = File.ReadAllText(Message().Substring("Gauge settings exported to ".Length))
            ' The stand-in's gauge goes back to millimetres for the other tests.
            Form.CboUnits.Text = "Millimeters"
            ' Millimetres are restored before the assertions, so a failed check cannot leave the
            ' gauge in inches.
            Form.btnDidplay.PerformClick()
            Assert.Contains("Gauge Model: 200X", Export)
            Assert.Contains("Gauge Units: e - English", Export)
        End Sub

        <Fact>
        Public Sub X8_InformationPanelOpensAndGoesBack()
            Form.btnInfo.PerformClick()
            Assert.True(Form.PnlAdditionalInfo.Visible)
            Handler("PicXGaugeFrmHeader_Click")
            Assert.False(Form.PnlAdditionalInfo.Visible)
            Assert.True(Form.PicGaugeInfo.Visible)
            ' PictureBox has no PerformClick, so the protected OnClick is invoked to raise its
            ' Click.
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form.PicGaugeInfo, New Object() {EventArgs.Empty})
            Assert.True(Form.PnlAdditionalInfo.Visible)
        End Sub

        <Fact>
        Public Sub X9_CloseStopsTheReadingsAndClosesTheScreen()
            Form.btnClose.PerformClick()
            ' Closing a form opened with Show disposes it, so the check confirms the screen is
            ' gone.
            Assert.True(Form.IsDisposed)
        End Sub

    End Class

End Namespace
