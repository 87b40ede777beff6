Imports System.Reflection
Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' The wireless setup screen (FrmWSetup) and a wireless gauge's edit screen (FrmWGaugeEdit), one
    ''' test a job, with the device stand-in's wireless base and gauges.
    ''' </summary>
    <Collection("Device")>
    Public Class WirelessTests
        Implements IDisposable

        ''' <summary>
        ''' The fixture is shared by the "Device" collection. Open connects it, and Send("push
        ''' &lt;kind&gt;") acts out that gauge's button push.
        ''' </summary>
        Private ReadOnly Device As DeviceFixture
        Private ReadOnly Setup As FrmWSetup

        ''' <summary>
        ''' xUnit builds a new instance for every test, so each test starts with its flags reset,
        ''' the device connected, and a freshly shown setup screen.
        ''' </summary>
        Public Sub New(Device As DeviceFixture)
            Me.Device = Device
            ' The flags a closed gauge screen leaves set, as at the program's start.
            _OneRowDown = False
            _GaugeUpdated = False
            _Updated_Gauge = False
            Device.Open()
            ' The main window's Wireless button hands the port over closed: the screen's Load opens
            ' it and reads the base.
            serialCOMDiscover.Close()
            ' This is the form's default instance. Dispose sets it back to Nothing, so the next
            ' test gets a new form instead of this one.
            Setup = Global.Wireless_Utility.My.MyProject.Forms.FrmWSetup
            Setup.Show()
            ' Pumps the window messages queued by Show before the test body runs.
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The handler is removed first so that data still arriving while the forms are
            ' disposed does not reach the old screen's DataReceivedHandler.
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf Setup.DataReceivedHandler
            ' OpenForms is copied to a list because disposing a form removes it from the
            ' collection being looped over.
            For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                Form.Dispose()
            Next
            Global.Wireless_Utility.My.MyProject.Forms.FrmWSetup = Nothing
            Global.Wireless_Utility.My.MyProject.Forms.FrmMain = Nothing
        End Sub

        ''' <summary>
        ''' WaitFor polls every 50 ms and pumps messages so the UI keeps working. It ends silently
        ''' when the time runs out (15 seconds by default), and the assertions that follow report
        ''' any failure.
        ''' </summary>
        Private Shared Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 15)
            Dim Until As Date = Now.AddSeconds(Seconds)
            Do Until Condition() OrElse Now > Until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
        End Sub

        ''' <summary>Runs one of a form's own event handlers.</summary>
        Private Shared Sub Run(Form As Object, Name As String, Optional Args As EventArgs = Nothing)
            ' The lookup includes non-public members, and the form itself is passed as the sender.
            ' A name that does not exist makes GetMethod return Nothing, and the Invoke call then
            ' throws.
            Form.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Form, New Object() {Form, If(Args, EventArgs.Empty)})
        End Sub

        ''' <summary>Runs Action while a timer closes the message boxes it opens.</summary>
        Private Shared Sub Dismissing(Action As Action)
            ' This is a Windows Forms timer, so its Tick runs on the UI thread, and only while
            ' messages are pumped, either by a message box's own loop or by DoEvents. Every 200 ms
            ' it closes each modal form that is open.
            Dim Dismiss As New Timer With {.Interval = 200}
            AddHandler Dismiss.Tick, Sub()
                                         For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             If Form.Modal Then Form.Close()
                                         Next
                                     End Sub
            Dismiss.Start()
            Try
                Action()
            Finally
                ' The timer is stopped in Finally so it never goes on to close dialogs after the
                ' action has finished, even when the action throws.
                Dismiss.Stop()
            End Try
        End Sub

        ''' <summary>A gauge's button push; returns once the grid holds Rows rows.</summary>
        Private Sub Push(Kind As String, Optional Rows As Integer = 1)
            Dismissing(Sub()
                           Device.Send("push " & Kind)
                           ' Rows lets a second push wait for a second row instead of returning as
                           ' soon as the first row is there.
                           WaitFor(Function() Setup.DGWirelessInfo.RowCount >= Rows)
                       End Sub)
        End Sub

        ''' <summary>Discovers the gauge and opens its edit screen from the grid.</summary>
        Private Function Edit(Kind As String) As FrmWGaugeEdit
            Push(Kind)
            ' Clicking cell (0, 0) opens the first row, so Edit assumes the pushed gauge is in row
            ' 0.
            Run(Setup, "DGWirelessInfo_CellContentClick", New DataGridViewCellEventArgs(0, 0))
            WaitFor(Function() Application.OpenForms.OfType(Of FrmWGaugeEdit).Any())
            ' Single fails the test if more than one edit screen is open.
            Return Application.OpenForms.OfType(Of FrmWGaugeEdit).Single()
        End Function

        ''' <summary>The device's answer to Command, once a DataReceivedHandler still running is done.</summary>
        Private Shared Function Reply(Command As String) As String
            Threading.Thread.Sleep(1200)
            ' Callers remove the setup screen's DataReceivedHandler first, so the reply stays in
            ' the port buffer for ReadExisting. ReadExisting returns whatever has arrived within
            ' the 800 ms.
            serialCOMDiscover.Write(Command)
            Threading.Thread.Sleep(800)
            Return serialCOMDiscover.ReadExisting()
        End Function

        <Fact>
        Public Sub W1_LoadReadsTheBase()
            ' Each of these values comes from the base's replies that the screen read during Load.
            Assert.Equal("MC-USB-000123", Setup.lblbaseserial.Text)
            Assert.Equal("2.14", Setup.lblBaseFirmwareVersion.Text)
            Assert.Equal("B00001", Setup.lblBaseStationID.Text)
            Assert.Equal("3A7F", Setup.lblPANID.Text)
            Assert.Equal("15", Setup.lblBaseRFChannel.Text)
            Assert.Equal("All Wireless Base Information has been downloaded...", Setup.lblFormStatus.Text)
        End Sub

        <Fact>
        Public Sub W2_OutputFormatIsSentToTheBase()
            Setup.rdoOption1_GlobalOutput.Checked = True
            Dismissing(Sub() Run(Setup, "btnOutputFormat_Click"))
            ' The handler is unhooked so that Reply, not the screen, reads the base's "<*" status.
            ' With option 1 selected, the expected output format is F05.
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf Setup.DataReceivedHandler
            Assert.Contains("Output format..............F05", Reply("<*"))
        End Sub

        <Fact>
        Public Sub W3_ButtonPushAddsTheGaugeToTheGrid()
            ' The row holds the model in cell 0, the label in cell 1, the L0 ID in cell 2, YES in
            ' cell 3, 1.25 in cell 5 and MM in cell 9. The module-ID label shows the same ID as
            ' cell 2.
            Push("SG")
            Dim Row = Setup.DGWirelessInfo.Rows(0)
            Assert.Equal("SG 100", Row.Cells(0).Value)
            Assert.StartsWith("SG", CStr(Row.Cells(1).Value))
            Assert.Equal("L00011", Row.Cells(2).Value)
            Assert.Equal("YES", Row.Cells(3).Value)
            Assert.Equal("1.25", Row.Cells(5).Value)
            Assert.Equal("MM", Row.Cells(9).Value)
            Assert.Equal("L00011", Setup.lblMobileModuleID.Text)
            ' A gauge whose six-character ID has no L0 goes into the next row.
            Push("G-WHIZ", 2)
            ' Row 0 still holds the SG label, so the second gauge did not overwrite the first row.
            Assert.StartsWith("SG", CStr(Row.Cells(1).Value))
            Assert.Equal("GW0042", Setup.DGWirelessInfo.Rows(1).Cells(1).Value)
        End Sub

        <Fact>
        Public Sub W4_AssociationTakesTheGaugeOntoTheBase()
            ' The 241 probe is on another network: its push only reports that.
            Dismissing(Sub()
                           Device.Send("push 241")
                           ' The push of a gauge from another network only changes the status
                           ' text. The grid stays empty and the window stays in its normal state.
                           WaitFor(Function() Setup.lblFormStatus.Text.Contains("not Associated"))
                       End Sub)
            Assert.Equal(0, Setup.DGWirelessInfo.RowCount)
            Assert.Equal(FormWindowState.Normal, Setup.WindowState)
            ' Adding the wireless gauge associates it. Its next push then adds a row whose cell 3
            ' reads YES.
            Dismissing(Sub() Run(Setup, "btnAddWireless_Click"))
            Push("241")
            Assert.Equal("241 PROBE", Setup.DGWirelessInfo.Rows(0).Cells(0).Value)
            Assert.Equal("YES", Setup.DGWirelessInfo.Rows(0).Cells(3).Value)
            ' Its edit screen shows the probe's flush sign bit as the positive flush sign.
            Run(Setup, "DGWirelessInfo_CellContentClick", New DataGridViewCellEventArgs(0, 0))
            WaitFor(Function() Application.OpenForms.OfType(Of FrmWGaugeEdit).Any())
            Assert.True(Application.OpenForms.OfType(Of FrmWGaugeEdit).Single().rdoFlushPositiveSign.Checked)
        End Sub

        <Fact>
        Public Sub W5_DetailButtonsOpenTheirScreens()
            ' Each detail button is run straight through its handler. Run returns here without
            ' dismissing anything, so these screens open modeless.
            Run(Setup, "btnBaseInformation_Click")
            Assert.True(_WirelessBase)
            Run(Setup, "btnWirelessGaugeInfo_Click")
            Assert.True(_WirelessGauge)
            Run(Setup, "btnSwtichModes_Click")
            Run(Setup, "btnInfo_Click")
            ' The open forms are checked by type, because the handlers create their own instances.
            Dim Open = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType()).ToList()
            Assert.Contains(GetType(DlgWInformation), Open)
            Assert.Contains(GetType(FrmSetup), Open)
            Assert.Contains(GetType(About), Open)
        End Sub

        <Fact>
        Public Sub W6_GridClickOpensTheGaugesEditScreen()
            Dim Gauge = Edit("SG")
            ' Opening a gauge's edit screen hides the setup screen.
            Assert.False(Setup.Visible)
            Assert.Equal("SG 100", Gauge.txtGaugeModel.Text)
            Assert.StartsWith("SG", Gauge.txtGaugeLabel.Text)
        End Sub

        <Fact>
        Public Sub W7_CloseRestoresTheChannelAndReturnsTheBaseToNormal()
            Setup.btnClose.PerformClick()
            Application.DoEvents()
            Assert.False(Setup.Visible)
            ' The device is connected again so its status can be read. The RF channel is back at
            ' 15, the value that Load read from the base.
            Device.Open()
            Assert.Contains("RF Channel.................15", Reply("<*"))
        End Sub

        <Fact>
        Public Sub E1_LoadFillsTheTabOfTheGaugesFamily()
            Dim Gauge = Edit("TP")
            ' A TP gauge shows tab index 2 and hides tab index 3, and its TP fields are filled
            ' from the gauge's information.
            Assert.True(Gauge.UltraTabControl1.Tabs(2).Visible)
            Assert.False(Gauge.UltraTabControl1.Tabs(3).Visible)
            Assert.Equal("TP 300", Gauge.txtTPModel.Text)
            Assert.Equal("TP30015", Gauge.txtTPLabel.Text)
        End Sub

        <Fact>
        Public Sub E2_LiveReadingShowsTheReadingAndTheBatteryAndTheSliderSwitchesIt()
            Dim Gauge = Edit("SG")
            ' The live reading may take a while to arrive, so the test polls until it appears.
            WaitFor(Function() Gauge.lblLiveReadings_SG.Text.StartsWith("12."))
            Assert.StartsWith("12.", Gauge.lblLiveReadings_SG.Text)
            Assert.EndsWith("%", Gauge.lblBatteryLevel_SealGap.Text)
            ' The slider's state is AutoReadToggleON, which a gauge of another family may have left on.
            Run(Gauge, "PicSliderOffSGW_Click")
            ' The first click may have turned the slider on if it started off, so a second click
            ' is made only when it is not already off.
            If Gauge.lblAutoReadOnOffSGW.Text <> "(Off)" Then Run(Gauge, "PicSliderOffSGW_Click")
            Assert.Equal("(Off)", Gauge.lblAutoReadOnOffSGW.Text)
            ' Turning the slider off stops the reading timer, and turning it on starts it again.
            Assert.False(Gauge.trmReadingW.Enabled)
            Run(Gauge, "PicSliderOffSGW_Click")
            Assert.Equal("(On)", Gauge.lblAutoReadOnOffSGW.Text)
            Assert.True(Gauge.trmReadingW.Enabled)
        End Sub

        <Fact>
        Public Sub E3_UploadSendsTheSettingsAndTheNextInfoShowsThem()
            Dim Gauge = Edit("SG")
            Gauge.txtGaugeLabel.Text = "SGNEW01"
            Gauge.txtGageTimeOut.Text = "9"
            ' An offset of ten millimetres or more still goes out in the command's four digits.
            Gauge.txtOffset.Text = "12.5"
            Dismissing(Sub() Run(Gauge, "btnUpdate_Click_1"))
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf Setup.DataReceivedHandler
            ' The INFO reply is read straight from the gauge. Field 5 is the label, field 13 the
            ' timeout and field 9 the offset in hundredths: 12.5 × 100 = 1250.
            Dim Info = Reply("<@:L" & GageID & "06<INFO>").Split(ChrW(13))
            Assert.Equal("SGNEW01", Info(5))
            Assert.Equal("9", Info(13))
            Assert.Equal("1250", Info(9))
            ' The offset is set back to zero so later tests start from the gauge's usual state.
            Reply("<@:L" & GageID & "15<OFFSET,F,0000>")
        End Sub

        <Fact>
        Public Sub E3_DualSpanOfTwoDecimalsGoesOutInFourDigits()
            Dim Gauge = Edit("DualSG")
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf Setup.DataReceivedHandler
            ' Field 8 of INFO is the span. It is saved here so it can be restored at the end of
            ' the test.
            Dim Span = Reply("<@:L" & GageID & "06<INFO>").Split(ChrW(13))(8)
            Gauge.txtSpan.Text = "12.34"
            Dismissing(Sub() Run(Gauge, "btnUpdate_Click_1"))
            ' A span of 12.34 goes out as 1234, that is, in hundredths.
            Assert.Equal("1234", Reply("<@:L" & GageID & "06<INFO>").Split(ChrW(13))(8))
            Reply("<@:L" & GageID & "13<SPAN,F," & Span & ">")
        End Sub

        <Fact>
        Public Sub W8_RemovalSendsTheRadioFrame()
            Push("SG")
            Dismissing(Sub()
                           Setup.GetType().GetMethod("Remove_900Mhz_Radio_Association", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Setup, Nothing)
                           Setup.GetType().GetMethod("Remove_900Mhz_Radio_Association", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Setup, Nothing)
                       End Sub)
            ' Removing the association sets the shared _RemoveAssociation_Base flag.
            Assert.True(_RemoveAssociation_Base)
            ' Both flags are shared between tests, so they are cleared again before the next test
            ' starts.
            _GaugeRemoved = False
            _RemoveAssociation_Base = False
        End Sub

        <Fact>
        Public Sub E4_CalibrationRunsLowHighAndZero()
            Dim Gauge = Edit("SG")
            ' Entering the master group starts calibration at the low point and stops the reading
            ' timer.
            Run(Gauge, "grpMaster_Enter")
            Assert.True(Gauge.rdoCALLO.Checked)
            Assert.False(Gauge.trmReadingW.Enabled)
            ' Each sample moves the calibration one step: from low to high, then from high to the
            ' zero position. After the third sample, the close box is back and the reading timer
            ' runs again.
            Run(Gauge, "btnSample_Click")
            Assert.True(Gauge.rdoCALHI.Checked)
            Run(Gauge, "btnSample_Click")
            Assert.True(Gauge.rdoZeroPosition.Checked)
            Run(Gauge, "btnSample_Click")
            Assert.True(Gauge.ControlBox)
            Assert.True(Gauge.trmReadingW.Enabled)
        End Sub

        <Fact>
        Public Sub E5_InchesConvertTheFields()
            Dim Gauge = Edit("SG")
            Gauge.txtOffset.Text = "25"
            Gauge.txtSpan.Text = "127"
            Gauge.rdoUnitInches.Checked = True
            ' 25 / 25.4 is 0.98425…, which shows as 0.9842, so the value is cut after the fourth
            ' decimal rather than rounded up. 127 / 25.4 is exactly 5.
            Assert.Equal("0.9842", Gauge.txtOffset.Text)
            Assert.Equal("5", Gauge.txtSpan.Text)
        End Sub

        <Fact>
        Public Sub E5_ProbeInchesConvertTheFields()
            Dim Gauge = Edit("200")
            Gauge.txtProbeOffset.Text = "25.4"
            Gauge.rdoProbeUnitInches.Checked = True
            ' 25.4 mm becomes exactly 1 inch, and switching back to millimetres gives 25.4 again.
            Assert.Equal("1", Gauge.txtProbeOffset.Text)
            Gauge.rdoProbeUnitMM.Checked = True
            Assert.Equal("25.4", Gauge.txtProbeOffset.Text)
        End Sub

        <Fact>
        Public Sub E6_CloseExitsTheGaugeAndReturnsToTheSetupScreen()
            Dim Gauge = Edit("SG")
            Gauge.Close()
            Application.DoEvents()
            ' Closing the edit screen brings the setup screen back and leaves the shared port
            ' open.
            Assert.True(Setup.Visible)
            Assert.True(serialCOMDiscover.IsOpen)
        End Sub

    End Class

End Namespace
