Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' The collection shares the fixture and, with parallel runs disabled for the assembly, tests
    ''' run one at a time. They rely on this because the port and the forms are global.
    ''' </summary>
    <Collection("Device")>
    Public Class MainWindowTests
        Implements IDisposable

        Private ReadOnly Device As DeviceFixture
        Private Main As FrmMain

        ''' <summary>
        ''' Only the fixture is kept here; each test calls Start itself.
        ''' </summary>
        Public Sub New(Device As DeviceFixture)
            Me.Device = Device
        End Sub

        ' The program's start, first run: the main window opens and looks for the device.
        Private Sub Start()
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            ' An empty Status makes the start behave as a first run, which
            ' StartFindsTheDongleAndShowsIt expects to change to "Started".
            Global.Wireless_Utility.My.MySettings.Default.Status = ""
            Main = Global.Wireless_Utility.My.MyProject.Forms.FrmMain
            Main.Show()
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Removes the shared port handler attached during the main window's start. Otherwise
            ' it would still receive data in the next test.
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf GlobalVariables.DataReceivedHandler
            Global.Wireless_Utility.My.MyProject.Forms.FrmMain = Nothing
            ' The list is copied first because disposing a form removes it from OpenForms during
            ' the loop.
            For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                Form.Dispose()
            Next
        End Sub

        ''' <summary>
        ''' Polls every 50 ms for up to 10 seconds, pumping messages so that port events handed to
        ''' the UI thread run. On timeout it returns silently, and the next assertion reports the
        ''' failure.
        ''' </summary>
        Private Sub WaitFor(Condition As Func(Of Boolean))
            Dim Until As Date = Now.AddSeconds(10)
            Do Until Condition() OrElse Now > Until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
        End Sub

        <Fact>
        Public Sub StartFindsTheDongleAndShowsIt()
            Start()
            Assert.Equal(Device.Port, Main.lblCOMPort.Text)
            Assert.Equal("2.4.1", Main.lblAppVersion.Text)
            Assert.Equal("00:0B:57:AA:10:21", Main.lblWirelessBseSerialNumberInfo.Text)
            Assert.Equal("Started", Global.Wireless_Utility.My.MySettings.Default.Status)
            Assert.True(Main.BtnCOMPort.Enabled)
        End Sub

        <Fact>
        Public Sub WhitelistFillsTheRowsAndAConnectionMarksItsRow()
            Start()
            WaitFor(Function() Main.lblGauge2.Visible)
            Assert.Equal("A1B2C3", Main.lblGauge1.Text)
            Assert.Equal("D4E5F6", Main.lblGauge2.Text)
            Assert.False(Main.lblGauge3.Visible)

            ' With the second gauge connected, the first row must still read "Paired".
            Device.Send("conn 2")
            WaitFor(Function() Main.lblGaugeConnection2.Text = "Connected")
            Assert.Equal("Connected", Main.lblGaugeConnection2.Text)
            Assert.Equal("Paired", Main.lblGaugeConnection1.Text)
            Assert.True(Main.btnSettings2.Enabled)

            ' A gauge the dongle adds gets its row; it leaves the stand-in's whitelist again.
            Device.Send("add G7H8I9")
            WaitFor(Function() Main.lblGauge3.Visible)
            serialCOMDiscover.Write("eraseg,G7H8I9" & vbCr)
            Assert.Equal("G7H8I9", Main.lblGauge3.Text)
        End Sub

        <Fact>
        Public Sub InfoShowsTheConnectedGaugesInformation()
            Start()
            WaitFor(Function() Main.lblGauge1.Visible)
            Device.Send("conn 1")
            WaitFor(Function() Main.lblGaugeConnection1.Text = "Connected")
            Main.btnGaugeInfo1.PerformClick()
            ' The Info click must read the connected gauge's label and open the information
            ' dialog.
            Assert.Equal("DOOR-1", GaugeInfoLabel)
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is DlgGaugeInfo)
            ' The rows follow the dongle again after the Info's own read.
            Device.Send("conn 2")
            WaitFor(Function() Main.lblGaugeConnection2.Text = "Connected")
            Assert.Equal("Connected", Main.lblGaugeConnection2.Text)
        End Sub

        <Fact>
        Public Sub DeleteErasesTheGaugeAndHidesItsRow()
            Start()
            WaitFor(Function() Main.lblGauge2.Visible)
            ' The rows leave their delete buttons disabled (PopulateBLEGridList); the handler is what is tested.
            Main.btnConDelete2.Enabled = True
            Main.btnConDelete2.PerformClick()
            Assert.False(Main.lblGauge2.Visible)
            Assert.False(Main.btnSettings2.Visible)
            Assert.Contains("<- eraseg,D4E5F6", IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(Device.Control), "device.log")))
            ' Adds the erased gauge back for the tests that follow.
            Device.Send("add D4E5F6")
        End Sub

        <Fact>
        Public Sub EachScreenOpensFromItsPlace()
            Start()
            Main.btnMasterFile2.PerformClick()
            Main.btnInfo.PerformClick()
            Main.btnUSBConnection.PerformClick()
            ' One message pump lets the three screens opened by the clicks appear in OpenForms.
            Application.DoEvents()
            Dim Open = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType()).ToList()
            Assert.Contains(GetType(FrmMasterFile), Open)
            Assert.Contains(GetType(About), Open)
            Assert.Contains(GetType(FrmXGaugeEdit), Open)
        End Sub

    End Class

End Namespace
