' Edits a wireless gauge over a shared serial port. On load it scans the gauge type strings in
' wirelessArray, shows the tab page for the first type that matches, opens serialCOMDiscover,
' loads the gauge data and starts the reading timers. On close it sends an exit or break command
' to the gauge, closes the port and hands control back to FrmWSetup, which rereads the wireless
' information and refreshes its grid. Module-level flags such as Standard_Wireless_Gages,
' _Updated_Gauge and _GaugeUpdated carry state between this form and the setup form. The port is
' always opened before the gauge data is loaded.
Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F11 sets OverrideBatteryCheck to True and nothing here clears it; every key, F11 included,
    ''' still goes on to the base handler, so normal shortcut handling is unchanged.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keydata As Keys) As Boolean
        Select Case keydata
            Case Keys.F11
                OverrideBatteryCheck = True
        End Select
        Return MyBase.ProcessCmdKey(msg, keydata)
    End Function


    Public Sub SerialPortCOMControl()
        ' Any failure to open the port is passed back to the calling code, which handles it.
        Try
            ' The SerialPort is created only on the first call, so later calls reconfigure and
            ' reopen the same shared object.
            If IsNothing(serialCOMDiscover) = True Then
                serialCOMDiscover = New System.IO.Ports.SerialPort
            End If
            ' Element 3 of wirelessArray chooses the baud rate: a value containing "200BLE" gives
            ' 115200, anything else gives 9600. Both branches use 8 data bits, no parity and RTS
            ' on.
            If wirelessArray(3).Contains("200BLE") = True Then
                serialCOMDiscover.RtsEnable = True 'this is what its required to do for BLE adapters
                serialCOMDiscover.PortName = Selected_COM_Port
                serialCOMDiscover.BaudRate = 115200 'changed from 9600 to meet specs for BLE transmisions
                serialCOMDiscover.Parity = System.IO.Ports.Parity.None
                serialCOMDiscover.DataBits = 8
                serialCOMDiscover.RtsEnable = True
                serialCOMDiscover.Open()
            Else
                serialCOMDiscover.PortName = Selected_COM_Port
                serialCOMDiscover.BaudRate = 9600
                serialCOMDiscover.Parity = System.IO.Ports.Parity.None
                serialCOMDiscover.DataBits = 8
                serialCOMDiscover.RtsEnable = True
                serialCOMDiscover.Open()
            End If

        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so the
            ' caller's handler sees the real failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for standard gauges: it stops the reading timer, sets _OneRowDown, pauses, and
    ''' clears both update flags before the setup form takes over the port.
    ''' </summary>
    Private Sub EditGages_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If Standard_Wireless_Gages = True Then
            trmReadingW.Enabled = False
            _OneRowDown = True
            System.Threading.Thread.Sleep(500)

            _Updated_Gauge = False
            _GaugeUpdated = False
            serialCOMDiscover.Close()
            FrmWSetup.Show()
            ' The update-detection command below goes out after this setup-form routine runs, on
            ' the same shared serialCOMDiscover object that was closed just above.
            FrmWSetup.SerialPortCOMControl_MC_USB()
            serialCOMDiscover.Write(Send_UpdateDetection_channel)
            FrmWSetup.ReadOutWirelessInformation()
            System.Threading.Thread.Sleep(1000)
        End If

    End Sub

    ''' <summary>
    ''' Blocks the UI thread for 2 s, then walks wirelessArray. Select Case True tests the cases in
    ''' order, so the first element that matches any case decides the layout, and Exit Sub ends the
    ''' scan.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        System.Threading.Thread.Sleep(2000)


        Try

            ' Records the form's client origin in screen coordinates.
            EditScreenPos = PointToScreen(New Point(0, 0))

            Dim _Selection As String

            For Each _Selection In wirelessArray

                Select Case True

                    ' "DualSG" is tested before "SG ", so a value such as "DualSG 1" lands here.
                    ' It shows only tab 3 like the SG case, but it leaves the reading timer off
                    ' and does not set Standard_Wireless_Gages.
                    Case _Selection.Contains("DualSG")

                        Me.UltraTabControl1.Tabs(0).Visible = False
                        Me.UltraTabControl1.Tabs(1).Visible = False
                        Me.UltraTabControl1.Tabs(2).Visible = False
                        Me.UltraTabControl1.Tabs(4).Visible = False
                        SerialPortCOMControl()
                        LoadGaugeInformation()
                        trmReadingW.Enabled = False


                        Exit Sub
                    Case _Selection.Contains("SG ")
                        Standard_Wireless_Gages = True


                        Me.UltraTabControl1.Tabs(0).Visible = False
                        Me.UltraTabControl1.Tabs(1).Visible = False
                        Me.UltraTabControl1.Tabs(2).Visible = False
                        Me.UltraTabControl1.Tabs(4).Visible = False
                        SerialPortCOMControl()
                        LoadGaugeInformation()
                        trmReadingW.Enabled = True


                        Exit Sub
                    ' An exact "G-200" leaves every tab visible and opens no port. The Finally
                    ' block still runs.
                    Case _Selection.Equals("G-200")

                        Exit Sub


                    ' Only tab 0 stays visible. Auto-read starts switched on, so the
                    ' single-reading timer is disabled and the label shows "(On)" in green.
                    Case _Selection.Contains("200 ")


                        Standard_Wireless_Gages = True
                        Me.UltraTabControl1.Tabs(3).Visible = False
                        Me.UltraTabControl1.Tabs(1).Visible = False
                        Me.UltraTabControl1.Tabs(2).Visible = False
                        Me.UltraTabControl1.Tabs(4).Visible = False

                        SerialPortCOMControl()
                        LoadGaugeInformation()
                        PicSliderOff.Image = My.Resources.XGauge_Slider_Closed_40
                        trmReadingW.Enabled = True
                        AutoReadToggleON = True


                        tmrSingleReadingW.Enabled = False
                        lblAutoReadOnOff.Text = "(On)"
                        lblAutoReadOnOff.BackColor = Color.LightGreen

                        Exit Sub

                    ' Same pattern as the "200 " case, but only tab 1 stays visible and the 241
                    ' controls are used.
                    Case _Selection.Contains("241 ")


                        Standard_Wireless_Gages = True
                        Me.UltraTabControl1.Tabs(0).Visible = False
                        Me.UltraTabControl1.Tabs(3).Visible = False
                        Me.UltraTabControl1.Tabs(2).Visible = False
                        Me.UltraTabControl1.Tabs(4).Visible = False

                        SerialPortCOMControl()
                        LoadGaugeInformation()
                        trmReadingW.Enabled = True
                        PicSliderOff241W.Image = My.Resources.XGauge_Slider_Closed_40

                        trmReadingW.Enabled = True
                        AutoReadToggleON = True

                        tmrSingleReadingW.Enabled = False
                        lblAutoReadONOFF241W.Text = "(On)"
                        lblAutoReadONOFF241W.BackColor = Color.LightGreen

                        Exit Sub

                    ' Only tab 2 stays visible. Here the port is opened and the data loaded before
                    ' the tabs are hidden.
                    Case _Selection.Contains("TP ")
                        Standard_Wireless_Gages = True
                        SerialPortCOMControl()
                        LoadGaugeInformation()
                        trmReadingW.Enabled = True


                        Me.UltraTabControl1.Tabs(0).Visible = False
                        Me.UltraTabControl1.Tabs(1).Visible = False
                        Me.UltraTabControl1.Tabs(3).Visible = False
                        Me.UltraTabControl1.Tabs(4).Visible = False

                        trmReadingW.Enabled = True
                        PicSliderOffTPW.Image = My.Resources.XGauge_Slider_Closed_40
                        AutoReadToggleON = True

                        tmrSingleReadingW.Enabled = False
                        lblAutoReadOnOffTPW.Text = "(On)"
                        lblAutoReadOnOffTPW.BackColor = Color.LightGreen
                        Exit Sub

                    ' All five tabs are hidden and the reading timer stays off, and no gauge-type
                    ' flag is set here.
                    Case _Selection.Contains("G-WHIZ")

                        Me.UltraTabControl1.Tabs(0).Visible = False
                        Me.UltraTabControl1.Tabs(1).Visible = False
                        Me.UltraTabControl1.Tabs(2).Visible = False
                        Me.UltraTabControl1.Tabs(3).Visible = False
                        Me.UltraTabControl1.Tabs(4).Visible = False


                        SerialPortCOMControl()

                        LoadGWHIZGaugeInformation()


                        trmReadingW.Enabled = False
                        Exit Sub
                End Select

            Next

            ' Reached only when no element matched any case: the port is closed and the setup form
            ' is shown again.
            serialCOMDiscover.Close()
            FrmWSetup.INFOCommandSent = False
            FrmWSetup.Show()
            _WGaugeEditLoad = False

        Catch ex As Exception

            ' Failures from opening the port or loading the gauge data land here, and control goes
            ' back to the setup form.
            trmReadingW.Enabled = False
            serialCOMDiscover.Close()
            FrmWSetup.INFOCommandSent = False
            FrmWSetup.Show()

        Finally
            ' Finally runs on every path, Exit Sub included, so these three load flags are always
            ' cleared once loading ends.
            _WGaugeEditLoad = False
            SGFormLoaded = False
            TPFormLoaded = False
        End Try
    End Sub

    ''' <summary>
    ''' The two If blocks are independent, so if both gauge flags are True both commands are sent in
    ''' turn. Each write is followed by a 1 s pause before the port closes.
    ''' </summary>
    Private Sub FrmWGaugeEdit_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Try

            WirelessGaugeAlreadyInSetupMode = True

            If GWHIZ_Wireless_Gages = True Then

                trmReadingW.Enabled = False
                System.Threading.Thread.Sleep(500)

                ' For example, if WirelessArrayGWHIZ(4) is "AB", the line sent is
                ' "<@:LAB07<BREAK>" followed by the port's NewLine.
                serialCOMDiscover.WriteLine("<@:L" & WirelessArrayGWHIZ(4) & "07" & "<BREAK>")
                System.Threading.Thread.Sleep(1000)
                _Updated_Gauge = True
                _GaugeUpdated = True
                serialCOMDiscover.Close()

                FrmWSetup.Show()

                FrmWSetup.ReadOutWirelessInformation()

                FrmWSetup.INFOCommandSent = False
                System.Threading.Thread.Sleep(1000)
                FrmWSetup.UpdateGrid()

            End If

            If Standard_Wireless_Gages = True Then
                trmReadingW.Enabled = False
                _OneRowDown = True
                System.Threading.Thread.Sleep(500)

                ' Uses element 4 of wirelessArray with "06" and "<EXIT>". For an element value
                ' "AB" this sends "<@:LAB06<EXIT>".
                serialCOMDiscover.WriteLine("<@:L" & wirelessArray(4) & "06" & "<EXIT>")
                System.Threading.Thread.Sleep(1000)
                _Updated_Gauge = True
                _GaugeUpdated = True
                serialCOMDiscover.Close()

                FrmWSetup.Show()

                FrmWSetup.ReadOutWirelessInformation()
                System.Threading.Thread.Sleep(1000)
                FrmWSetup.UpdateGrid()
            End If


        Catch ex As Exception
            ' The port is closed only if it was ever created, and the setup form is shown even
            ' after a failure.
            If serialCOMDiscover IsNot Nothing Then
                serialCOMDiscover.Close()
            End If
            FrmWSetup.Show()
        End Try
    End Sub
    Private Sub LoadGWHIZGaugeInformation()

        'Not implemented at this time

    End Sub


End Class
