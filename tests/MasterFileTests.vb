Imports System.Reflection

Namespace Wireless_Utility.Tests

    <Collection("Device")>
    Public Class MasterFileTests
        Implements IDisposable

        Private ReadOnly Device As DeviceFixture
        ''' <summary>
        ''' The settings object is shared by every test, so Dispose resets it.
        ''' </summary>
        Private ReadOnly Settings As Global.Wireless_Utility.My.MySettings = Global.Wireless_Utility.My.MySettings.Default
        Private Master As FrmMasterFile

        ''' <summary>
        ''' Each test starts with the port closed, USB inactive and no associated gauges; only the
        ''' whitelist test reopens the port.
        ''' </summary>
        Public Sub New(Device As DeviceFixture)
            Me.Device = Device
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            USBConnectionActive = False
            BLEAppAssociatedGaugeList.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                Form.Dispose()
            Next
            ' Reset restores and saves the defaults, so settings saved by one test do not reach
            ' the next.
            Settings.Reset()
        End Sub

        Private Sub Open()
            Master = New FrmMasterFile
            Master.Show()
            Application.DoEvents()
        End Sub

        ''' <summary>A click on a switch's knob, as its ShapeContainer hands it on.</summary>
        Private Shared Sub ClickShape(Shape As PowerPacks.Shape)
            ' Shape's OnClick is protected, so it is invoked through reflection to raise Click as
            ' the container would.
            GetType(PowerPacks.Shape).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Shape, {EventArgs.Empty})
        End Sub

        ''' <summary>
        ''' Polls every 20 ms for up to five seconds by default, pumping messages so the switch
        ''' timers can tick.
        ''' </summary>
        Private Shared Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 5)
            Dim Until As Date = Now.AddSeconds(Seconds)
            Do Until Condition() OrElse Now > Until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End Sub

        <Fact>
        Public Sub OpenShowsTheSavedSettings()
            Settings.ShowCOMWindow = True
            Settings.ShowTopPanel = False
            Settings.ShowExcelHeaders = False
            Settings.ExportDelimeter = "TAB"
            Open()
            ' A switch's knob is expected at Left 231 when ON and at 201 when OFF.
            Assert.Equal("ON", Master.lblCOMToggleState.Text)
            Assert.Equal(231, Master.OSCOMWindow.Left)
            Assert.Equal("OFF", Master.lblTopPanelState.Text)
            Assert.Equal(201, Master.OSTopPanel.Left)
            Assert.Equal("OFF", Master.lblExcelOptions.Text)
            Assert.False(Master.chkDate.Checked)
            ' The saved delimiter must be shown in cboEOLItems.
            Assert.Equal("TAB", Master.cboEOLItems.Text)
        End Sub

        <Fact>
        Public Sub ASwitchSlidesToTheOtherSideAndBack()
            Settings.ShowWhiteList = False
            Open()
            ClickShape(Master.OSWhitelist)
            ' The knob slides on a timer, so the wait covers both the label and TmrShowWhitelist2
            ' stopping. Reading Left earlier could catch it mid-slide.
            WaitFor(Function() Master.lblWhitelistState.Text = "ON" AndAlso Not Master.TmrShowWhitelist2.Enabled)
            Assert.Equal("ON", Master.lblWhitelistState.Text)
            Assert.Equal(231, Master.OSWhitelist.Left)

            ' A click on the other shape slides the knob back, under TmrShowWhitelist1.
            ClickShape(Master.RSWhiteList)
            WaitFor(Function() Master.lblWhitelistState.Text = "OFF" AndAlso Not Master.TmrShowWhitelist1.Enabled)
            Assert.Equal("OFF", Master.lblWhitelistState.Text)
            Assert.Equal(201, Master.OSWhitelist.Left)
        End Sub

        <Fact>
        Public Sub CloseSavesEverySwitch()
            Settings.ShowCOMWindow = False
            Settings.ExportDelimeter = "CR+LF"
            Open()
            ClickShape(Master.OSCOMWindow)
            WaitFor(Function() Master.lblCOMToggleState.Text = "ON" AndAlso Not Master.TmrShowCOM2.Enabled)
            Master.cboEOLItems.Text = "CR"
            ' The port is closed, so "quit" cannot be written: the form closes without restarting
            ' the test host, after the settings are saved.
            Master.btnClose.PerformClick()
            ' Reload rereads the stored values, so the assertions prove that the close saved them,
            ' not just changed them in memory.
            Settings.Reload()
            Assert.True(Settings.ShowCOMWindow)
            Assert.Equal("CR", Settings.ExportDelimeter)
            Assert.True(Master.IsDisposed)

            ' Reset writes the defaults, and the close that follows keeps them.
            Open()
            GetType(FrmMasterFile).GetMethod("btnReset_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Master, {Master, EventArgs.Empty})
            Master.btnClose.PerformClick()
            Settings.Reload()
            ' The defaults expected here are a closed COM window and a "CR+LF" delimiter.
            Assert.False(Settings.ShowCOMWindow)
            Assert.Equal("CR+LF", Settings.ExportDelimeter)
        End Sub

        <Fact>
        Public Sub ClearWhitelistErasesTheDonglesWhitelist()
            Device.Open()
            Open()
            ' The warning box is modal; the timer dismisses it so that "erase" goes out.
            Dim Dismiss As New Timer With {.Interval = 200}
            AddHandler Dismiss.Tick, Sub()
                                         For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             If Form.Modal Then Form.Close()
                                         Next
                                     End Sub
            Dismiss.Start()
            Master.btnDeleteWhitelist.PerformClick()
            Dismiss.Stop()
            ' The device's reply text must contain the control character 6.
            Assert.Contains(CStr(ChrW(6)), strDataCOM1)
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is DlgMessageBoxConfirmation)
            serialCOMDiscover.Write("whitelist" & vbCr)
            Threading.Thread.Sleep(500)
            Assert.Contains("whitelist gauge number = 0", serialCOMDiscover.ReadExisting())
            ' Restores the two gauges that the main-window tests expect in the whitelist.
            Device.Send("add A1B2C3")
            Device.Send("add D4E5F6")
        End Sub

    End Class

End Namespace
