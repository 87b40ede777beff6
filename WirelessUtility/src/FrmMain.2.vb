' Turns the text a serial-attached BLE dongle sends back into per-row gauge status on the main
' form, and at load finds which COM port answers as a dongle, a wireless base or a USB gauge.
' FrmMain_Load probes each port with serialCOMDiscover, fills BLEAppAssociatedGaugeList from the
' dongle's whitelist, and hands off to BLEDongleDetected or BLEDongleRunning depending on the
' saved Status setting. UpdateGridButtons strips known noise from strDataCOM1, takes the first
' remaining ID and marks the row whose position in BLEAppAssociatedGaugeList matches it. The timer
' redraws the rows when that list changes size. Buttons that open other screens detach
' DataReceivedHandler first and, where a FormClosed listener is added, reattach it through
' ListenToDongle when that screen closes.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the raw response in strDataCOM1, rewriting it in place, picks the first gauge ID in it
    ''' and marks the matching row 1 to 8 as connected. The row is the ID's zero-based position in
    ''' BLEAppAssociatedGaugeList, so a match at position 2 fills row 3. It returns as soon as a row
    ''' is filled; if nothing matches, or the match is past position 7, the status bar turns red
    ''' instead.
    ''' </summary>
    Friend Sub UpdateGridButtons()

        ' Counts loop positions over BLEAppAssociatedGaugeList, starting at 0 and rising by one
        ' per item, so it selects which row's controls get updated.
        Dim BLEGaugeNumber As Integer '------------------------- Create a variable to store the Gauge Number.

        ' Each fragment is removed wherever it appears, not just at the start; the spaces around
        ' this phrase mean only the padded form is dropped.
        Dim DeviceAdded As String = " gauge added " '--------- Strings to be removed from the incoming response that is unwanted
        Dim DeviceconnectedInfo = "CONN"
        Dim DeviceDisconnectedInfo = "DISC"
        Dim BaseBDAddresInfo = "bdaddr"
        Dim DeviceNumberInfo = "-->"
        Dim DeviceErrorInfo = "Error at line 4: 00006026"
        ' Only this exact text, with the count 0, is removed; a header with any other count stays
        ' in the string and becomes an entry of _GaugeIDList.
        Dim MystringToRemove = "whitelist gauge number = 0"
        Dim tichar As String = vbCr
        '----------------------------------------------------------

        strDataCOM1 = strDataCOM1.Replace(DeviceAdded, "").Trim() 'Removing all the extra strings from the incmoing response so it only shows the gauge IDs
        strDataCOM1 = strDataCOM1.Replace(DeviceconnectedInfo, "").Trim() 'Removing all the extra strings from the incmoing response so it only shows the gauge IDs
        strDataCOM1 = strDataCOM1.Replace(DeviceDisconnectedInfo, "").Trim()
        strDataCOM1 = strDataCOM1.Replace(BaseBDAddresInfo, "").Trim()
        strDataCOM1 = strDataCOM1.Replace(DeviceNumberInfo, "").Trim()
        strDataCOM1 = strDataCOM1.Replace(DeviceErrorInfo, "").Trim()
        strDataCOM1 = strDataCOM1.Replace(MystringToRemove, "").Trim()
        ' Carriage returns go last so that, after the split on line feeds below, no ID keeps a
        ' trailing CR that would make the equality test against the whitelist fail.
        strDataCOM1 = strDataCOM1.Replace(tichar, "").Trim()

        ' Empty pieces are dropped, so two line feeds in a row give no blank ID, and a response
        ' made only of noise gives an empty array.
        _GaugeIDList = strDataCOM1.Split(New Char() {ControlChars.Lf},
                                         StringSplitOptions.RemoveEmptyEntries) '-----------------  Create a string array of the ID list. Each ID is identified by the line feed


        ' A new whitelist entry is taken to be the first ID of this response and appended to the
        ' list, so it gets the next position and therefore the next free row; the notification
        ' label stays visible until a call arrives without the flag.
        If NewWhitelistEntry = True Then
            ' With an empty array nothing is added, but the flag is cleared all the same.
            If _GaugeIDList.Length > 0 Then BLEAppAssociatedGaugeList.Add(_GaugeIDList(0))
            NewWhitelistEntry = False
            lblGaugeListNotification.Visible = True
        Else
            lblGaugeListNotification.Visible = False
        End If

        ' Any exception in the matching, including reading element 0 of an empty _GaugeIDList or
        ' cutting eight characters from a shorter label, lands in the Catch below and shows the
        ' resend message.
        Try
            CurrentGaugeSelected = _GaugeIDList(0)

            ' Each branch needs both a matching ID and one particular position. For a list A, B, C
            ' and a response whose first ID is C, the branches are skipped while the counter is 0
            ' and 1, and the position-2 branch fills row 3.
            For Each item In BLEAppAssociatedGaugeList
                If CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 0 Then

                    lblGaugeConnection1.Text = "Connected"
                    btnConnDis1.Visible = True
                    btnConnDis1.Image = My.Resources.GU_Connected
                    lblGauge1.Text = CurrentGaugeSelected
                    ' _CurrentConnectedGauge keeps the full ID text, taken before the first eight
                    ' characters are cut off the label below.
                    _CurrentConnectedGauge = lblGauge1.Text
                    ConnectionPic1.Visible = True
                    lblGauge1.Visible = True
                    lblGaugeConnection1.Visible = True
                    btnConDelete1.Enabled = False
                    lblGauge1.ForeColor = Color.Black
                    lblGauge1.Text = lblGauge1.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    ConnectionPic1.Visible = True
                    btnConnDis1.Enabled = True
                    btnSettings1.Enabled = True
                    btnGaugeInfo1.Enabled = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge1.Text


                    EnableToolbarFunctions()

                    ' Exit Sub skips the remaining items and also the red no-match status that
                    ' follows the loop.
                    AlreadyUpdatedGrid = True
                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 1 Then

                    lblGaugeConnection2.Text = "Connected"
                    lblGauge2.Text = CurrentGaugeSelected
                    btnConnDis2.Visible = True
                    btnConnDis2.Image = My.Resources.GU_Connected
                    lblGaugeConnection2.Visible = True
                    btnConDelete2.Enabled = False
                    _CurrentConnectedGauge = lblGauge2.Text
                    lblGauge2.Text = lblGauge2.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge2.Visible = True
                    ConnectionPic2.Visible = True
                    btnConnDis2.Enabled = True
                    btnSettings2.Enabled = True
                    btnGaugeInfo2.Enabled = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge2.Text

                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True
                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 2 Then
                    ' Rows 3 to 8 also show the gauge list toolbar and disable settings and chart
                    ' download before filling the row; rows 1 and 2 leave those items as they
                    ' were, though EnableToolbarFunctions may still disable them.
                    ToolStripGaugeList.Visible = True
                    btnGaugeSettings.Enabled = False
                    btnChartDownload.Enabled = False



                    lblGaugeConnection3.Text = "Connected"
                    lblGauge3.Text = CurrentGaugeSelected
                    _CurrentConnectedGauge = lblGauge3.Text
                    btnConnDis3.Visible = True
                    btnConDelete3.Enabled = False
                    btnConnDis3.Image = My.Resources.GU_Connected
                    lblGaugeConnection3.Visible = True
                    lblGauge3.Text = lblGauge3.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge3.Visible = True
                    ConnectionPic3.Visible = True
                    btnConnDis3.Enabled = True
                    btnSettings3.Enabled = True
                    btnGaugeInfo3.Enabled = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge3.Text

                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True
                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 3 Then
                    ToolStripGaugeList.Visible = True
                    btnGaugeSettings.Enabled = False
                    btnChartDownload.Enabled = False

                    lblGaugeConnection4.Text = "Connected"
                    lblGauge4.Text = CurrentGaugeSelected
                    _CurrentConnectedGauge = lblGauge4.Text
                    btnConnDis4.Visible = True
                    btnConnDis4.Image = My.Resources.GU_Connected
                    lblGaugeConnection4.Visible = True
                    btnConDelete4.Enabled = False
                    lblGauge4.Text = lblGauge4.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge4.Visible = True
                    ConnectionPic4.Visible = True
                    btnConnDis4.Enabled = True
                    btnSettings4.Enabled = True
                    btnGaugeInfo4.Enabled = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge4.Text

                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True

                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 4 Then
                    ToolStripGaugeList.Visible = True
                    btnGaugeSettings.Enabled = False
                    btnChartDownload.Enabled = False

                    lblGaugeConnection5.Text = "Connected"
                    lblGauge5.Text = CurrentGaugeSelected
                    _CurrentConnectedGauge = lblGauge5.Text
                    lblGaugeConnection5.Visible = True
                    btnConnDis5.Visible = True
                    btnConDelete5.Enabled = False
                    btnConnDis5.Image = My.Resources.GU_Connected
                    lblGauge5.Text = lblGauge5.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge5.Visible = True
                    ConnectionPic5.Visible = True
                    btnConnDis5.Enabled = True
                    btnSettings5.Enabled = True
                    btnGaugeInfo5.Enabled = True

                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge5.Text

                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True
                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 5 Then
                    ToolStripGaugeList.Visible = True
                    btnGaugeSettings.Enabled = False
                    btnChartDownload.Enabled = False

                    lblGaugeConnection6.Text = "Connected"
                    lblGauge6.Text = CurrentGaugeSelected
                    _CurrentConnectedGauge = lblGauge6.Text
                    btnConnDis6.Visible = True
                    btnConnDis6.Image = My.Resources.GU_Connected
                    lblGaugeConnection6.Visible = True
                    btnConDelete6.Enabled = False
                    lblGauge6.Text = lblGauge6.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge6.Visible = True
                    ConnectionPic6.Visible = True
                    btnConnDis6.Enabled = True
                    btnSettings6.Enabled = True
                    btnGaugeInfo6.Enabled = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge6.Text
                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True
                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 6 Then
                    ToolStripGaugeList.Visible = True
                    btnGaugeSettings.Enabled = False
                    btnChartDownload.Enabled = False


                    lblGaugeConnection7.Text = "Connected"
                    lblGauge7.Text = CurrentGaugeSelected
                    _CurrentConnectedGauge = lblGauge7.Text
                    btnConnDis7.Visible = True
                    btnConnDis7.Image = My.Resources.GU_Connected
                    lblGaugeConnection7.Visible = True
                    btnConDelete7.Enabled = False
                    lblGauge7.Text = lblGauge7.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge7.Visible = True
                    btnConnDis7.Enabled = True
                    btnSettings7.Enabled = True
                    btnGaugeInfo7.Enabled = True
                    ConnectionPic7.Visible = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge7.Text
                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True
                    Exit Sub

                ElseIf CurrentGaugeSelected = item AndAlso BLEGaugeNumber = 7 Then

                    ToolStripGaugeList.Visible = True
                    btnGaugeSettings.Enabled = False
                    btnChartDownload.Enabled = False


                    lblGaugeConnection8.Text = "Connected"
                    lblGauge8.Text = CurrentGaugeSelected
                    _CurrentConnectedGauge = lblGauge8.Text
                    lblGaugeConnection8.Visible = True
                    btnConnDis8.Visible = True
                    btnConDelete8.Enabled = False
                    btnConnDis8.Image = My.Resources.GU_Connected
                    lblGauge8.Text = lblGauge8.Text.Remove(0, 8) '------------------- This line removes the extra data before the gaugeID when using BLE
                    lblGauge8.Visible = True
                    ConnectionPic8.Visible = True
                    btnConnDis8.Enabled = True
                    btnSettings8.Enabled = True
                    btnGaugeInfo8.Enabled = True
                    PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = "Connected to Gauge....." & lblGauge8.Text

                    EnableToolbarFunctions()

                    AlreadyUpdatedGrid = True
                    Exit Sub
                End If
                ' Advanced at the end of every iteration that did not exit, keeping the counter
                ' equal to the index of the next item.
                BLEGaugeNumber = BLEGaugeNumber + 1
            Next
            ' Reached when no item equals the selected ID, or when the only match sits at position
            ' 8 or later, since only positions 0 to 7 have a row.
            PnlMainStatus.BackColor = Color.Tomato '---------- BLE Integration Code
            PictureBox2.Image = My.Resources.icons8_cancel_40
            lblMainStatusText.Text = "No match was found in the Gauge List. Are you sure your Gauge ID is in the list?"

        Catch ex As Exception
            ' Rows filled earlier are left as they were; only the status bar changes.
            PnlMainStatus.BackColor = Color.Tomato '---------- BLE Integration Code
            PictureBox2.Image = My.Resources.icons8_cancel_40
            lblMainStatusText.Text = "The connection command was not properly sent. Please resend."
        End Try


    End Sub

    ''' <summary>
    ''' With more than one whitelisted gauge, the gauge list is enabled but Excel export, gauge
    ''' settings and chart download are turned off. With one or none, only the gauge list is enabled
    ''' and the other three keep their current state; for example, a count of 2 disables all three.
    ''' </summary>
    Private Sub EnableToolbarFunctions()

        Dim Gaugecount As Integer = BLEAppAssociatedGaugeList.Count

        If Gaugecount > 1 Then
            ToolStripGaugeList.Enabled = True
            btnExcelData.Enabled = False
            btnGaugeSettings.Enabled = False
            btnChartDownload.Enabled = False
        Else
            ToolStripGaugeList.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Used the first time a dongle is found, when the saved Status is not "Started". It copies the
    ''' discovery port's baud rate and a fixed 8-N-1 framing into USBConnections, runs the base and
    ''' toolbar setup and starts the gauge timer. It then saves firmware, serial number and Status =
    ''' "Started", so the next start takes BLEDongleRunning instead.
    ''' </summary>
    Private Sub BLEDongleDetected()
        '----------- Update the app settings

        USBConnections.BaudRate = serialCOMDiscover.BaudRate
        USBConnections.Parity = Parity.None
        USBConnections.DataBits = 8
        USBConnections.StopBits = StopBits.One
        USBConnections.BaseUpTime = 1
        ' The serial number label and the saved setting below read USBConnections.BaseSerialNumber
        ' only after this call and the main-screen update have run.
        UpdateBLEBaseDevice()
        MainToolbarStartUp()
        BLEGageDiscovered = True
        WUBLESetupForm = True
        TmrConnectedGauges.Enabled = True

        lblMainStatusText.Text = "A COM Port was found and the BLE Base is now active.............."
        PictureBox2.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
        PictureBox2.Image = My.Resources.icons8_ok_40

        UpdateMainScreenInformation() '------------------------------------------------ Update all of the enable/disable
        ' of the buttons and group boxes on the setup form
        lblWirelessBseSerialNumberInfo.Text = USBConnections.BaseSerialNumber


        '-------------------------------------------------------------- We need to update gauge name information on the main form, test connection, was connected status to
        lblAppVersion.Text = BLEAPP_DeviceFrimware
        lblAppStatus.Text = "Started"
        lblStatus.Text = "Connected"
        lblCOMPort.Text = USBConnections.COMPort
        lblBaudrate.Text = USBConnections.BaudRate

        '-------------------------------------------------------------- Update App configuration file to reflect current status
        My.Settings.AppVersion = BLEAPP_DeviceFrimware
        My.Settings.SerialNumber = USBConnections.BaseSerialNumber
        My.Settings.Status = "Started"
        ' Saving persists Status = "Started" so that the check in FrmMain_Load takes the running
        ' path on the next start.
        My.Settings.Save()


    End Sub

    ''' <summary>
    ''' Start path for a dongle already set up: it applies the same port settings as
    ''' BLEDongleDetected, but saves no settings and starts no timer here. The caller runs
    ''' UpdateBLEBaseDevice before it and enables the timer afterward.
    ''' </summary>
    Private Sub BLEDongleRunning()
        '----------- Update the app settings
        USBConnections.BaudRate = serialCOMDiscover.BaudRate
        USBConnections.Parity = Parity.None
        USBConnections.DataBits = 8
        USBConnections.StopBits = StopBits.One
        USBConnections.BaseUpTime = 1

        lblCOMPort.Text = USBConnections.COMPort
        lblBaudrate.Text = USBConnections.BaudRate
        lblStatus.Text = "Connected"

        '-------------------------------------------------------------- We need to load the gauge information up on the bottom of the main form.
        lblAppVersion.Text = My.Settings.AppVersion
        lblWirelessBseSerialNumberInfo.Text = My.Settings.SerialNumber
        lblAppStatus.Text = My.Settings.Status


        ' Replaces the stored serial number with the one now in USBConnections, so a different
        ' dongle shows its own number.
        lblWirelessBseSerialNumberInfo.Text = USBConnections.BaseSerialNumber
        lblMainStatusText.Text = "The App is currently running.............."
        PnlMainStatus.BackColor = Color.LightGreen '---------- BLE Integration Code
        PictureBox2.Visible = True
        PictureBox2.Image = My.Resources.icons8_ok_40

    End Sub


    ''' <summary>
    ''' Blocks its caller until bExitThread becomes True, waking every 10 seconds to check, so the
    ''' exit can take up to 10 seconds to be seen; on the UI thread it would freeze the form.
    ''' </summary>
    Private Sub IsItConnected() 'BLE Scanning Utility
        Do While bExitThread = False
            Thread.Sleep(10000)
        Loop
    End Sub


    ''' <summary>
    ''' Makes sure the setup-files folder under ProgramData exists before the master file screen
    ''' opens. Both Try blocks swallow errors, so a failure to create the folder or to open the
    ''' screen shows no message.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles btnMasterFile2.Click
        Try

            If Not Directory.Exists("C:\ProgramData\EVDARIA Corporation\WU Setup Files\") Then
                Directory.CreateDirectory("C:\ProgramData\EVDARIA Corporation\WU Setup Files\")
            End If

            Try
                Dim WUMasterFile As New FrmMasterFile
                FrmMasterFile.Show()

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refills ActiveCOMPorts from the port names the system reports, replacing any earlier list.
    ''' If listing fails, the COM port button is disabled and the status bar turns red.
    ''' </summary>
    Public Sub DiscoverCOMPort()
        Try
            ActiveCOMPorts.Clear()

            For Each sp As String In My.Computer.Ports.SerialPortNames 'Discover all active com ports
                ActiveCOMPorts.Add(sp)
            Next
        Catch ex As Exception
            PnlMainStatus.BackColor = Color.Tomato '---------- BLE Integration Code
            PictureBox2.Image = My.Resources.icons8_cancel_40
            lblMainStatusText.Text = " There is an issue locating any active COM port on the PC." '---------- BLE Integration Code 
            BtnCOMPort.Enabled = False
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The start: finds the COM port where the BLE dongle (else the wireless base, else a USB gauge) answers,
    ''' opens serialCOMDiscover on it, and shows the dongle's details and its gauge list.
    ''' </summary>
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ports are tried in the order ActiveCOMPorts holds them, and the first one that answers
        ' wins; an empty list goes straight to the red not-found status.
        DiscoverCOMPort()
        For Each Port As String In ActiveCOMPorts
            Try
                ' Each port is probed at 9600 baud, 8 data bits and no parity with RTS raised; the
                ' dongle branch later copies this baud rate into USBConnections.
                serialCOMDiscover.PortName = Port
                serialCOMDiscover.BaudRate = 9600
                serialCOMDiscover.DataBits = 8
                serialCOMDiscover.Parity = Parity.None
                serialCOMDiscover.RtsEnable = True
                serialCOMDiscover.Open()
                ' Clears anything left in the input buffer so the read after the pause holds only
                ' the answer to "ver".
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.Write("ver" & vbCr)
                ' The reply is collected by waiting a fixed 500 ms and taking whatever has
                ' arrived; a device that answers later looks like a non-answer, and the next probe
                ' runs.
                Thread.Sleep(500)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' The port is recorded before it is confirmed; a later port overwrites these
                ' values if this one does not answer.
                Selected_COM_Port = Port
                USBConnections.COMPort = Port
                If strDataCOM1.Contains("bdaddr") Then
                    ' Each line after "whitelist gauge number = N" is a whitelist entry.
                    Dim Lines() As String = strDataCOM1.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    ' FindIndex returns -1 when no whitelist header line exists.
                    Dim First As Integer = Array.FindIndex(Lines, Function(l) l.StartsWith("whitelist gauge number"))
                    ' Clearing first means the list holds only what this reply reports.
                    BLEAppAssociatedGaugeList.Clear()
                    ' With First = -1 the bound is also -1, so i runs from 0 to -1 and nothing is
                    ' added. Example: lines "bdaddr ...", "whitelist gauge number = 2", "A", "B"
                    ' give First = 1, so i runs from 2 to 3 and the list becomes A, B.
                    For i As Integer = First + 1 To If(First < 0, -1, Lines.Length - 1)
                        BLEAppAssociatedGaugeList.Add(Lines(i).Trim())
                    Next
                    ' BLEDongleDetected takes the dongle's identity itself; BLEDongleRunning shows it.
                    If My.Settings.Status = "Started" Then
                        UpdateBLEBaseDevice()
                        BLEDongleRunning()
                    Else
                        BLEDongleDetected()
                    End If
                    ' Rows are built after the list is filled, and the timer starts only
                    ' afterward, so its first tick records the count of the list just shown.
                    PopulateBLEGridList()
                    TmrConnectedGauges.Enabled = True
                    ' Leaves serialCOMDiscover open on this port for the rest of the session.
                    Exit Sub
                End If
                ' Not a dongle: the same open port is probed with the wireless base's command,
                ' given a 1-second wait, and the reply is tested for the base's identification
                ' text.
                serialCOMDiscover.Write("<RS<*")
                Thread.Sleep(1000)
                ' Found serves as both the status label text and the success flag; Nothing means
                ' no device has been recognised yet.
                Dim Found As String = If(serialCOMDiscover.ReadExisting.Contains("MobileCollect USB Base"), "Connected", Nothing)
                If Found Is Nothing Then
                    ' A gauge on a USB cable answers <info> itself.
                    serialCOMDiscover.Write("<info>" & vbCr)
                    Thread.Sleep(500)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    ' GWHIZInfoCommand is called after strDataCOM1 has just been set to the <info>
                    ' reply; its result is kept in USBConnectionActive and also picks the status
                    ' message below.
                    USBConnectionActive = GWHIZInfoCommand()
                    If USBConnectionActive Then Found = "USB Connection Active"
                End If
                ' For a base or a USB gauge, the port stays open and the search stops; the
                ' dongle-only setup of list, rows and timer is not run.
                If Found IsNot Nothing Then
                    lblCOMPort.Text = Port
                    lblStatus.Text = Found
                    PnlMainStatus.BackColor = Color.LightGreen
                    PictureBox2.Visible = True
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    lblMainStatusText.Text = If(USBConnectionActive, "A USB Gauge was found on ", "A Wireless Base was found on ") & Port
                    Exit Sub
                End If
                ' Nothing answered, so the port is closed before the loop reuses serialCOMDiscover
                ' with another PortName, which SerialPort does not allow changing while open.
                serialCOMDiscover.Close()
            Catch ex As Exception
                ' Failures such as a port in use or a write error land here; closing keeps the
                ' object reusable, and the loop moves on to the next port.
                If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            End Try
        Next
        ' Reached only when every port failed or none exists; the startup control replaces the
        ' connected-device view.
        PnlMainStatus.BackColor = Color.Tomato
        PictureBox2.Visible = True
        PictureBox2.Image = My.Resources.icons8_cancel_40
        lblMainStatusText.Text = "No BLE Dongle, Wireless Base or USB Gauge answered on any COM port."
        lblStatus.Text = "Not Connected"
        UC_DeviceConnected1.Visible = False
        UC_Wireless_StartUp1.Visible = True
        BtnCOMPort.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the gauge rows current: when the whitelist grows or shrinks, the rows are laid out again.
    ''' </summary>
    Private Sub TmrConnectedGauges_Tick(sender As Object, e As EventArgs) Handles TmrConnectedGauges.Tick
        ' The Static variable is set once, on the first tick, to the count at that moment, so the
        ' first tick never redraws. After that, a change either way, such as 3 to 4 after a new
        ' whitelist entry, triggers one redraw and stores 4.
        Static ShownCount As Integer = BLEAppAssociatedGaugeList.Count
        If BLEAppAssociatedGaugeList.Count <> ShownCount Then
            ShownCount = BLEAppAssociatedGaugeList.Count
            PopulateBLEGridList()
        End If
    End Sub

    Private Sub BtnWireless_Click(sender As Object, e As EventArgs) Handles BtnWireless.Click
        ' Unsubscribes and closes the port before opening the wireless setup screen; no FormClosed
        ' listener is attached here, so the main window does not resume handling dongle data when
        ' that screen closes.
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        serialCOMDiscover.Close()
        FrmWSetup.Show()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings1.Click, btnSettings2.Click, btnSettings3.Click, btnSettings4.Click, btnSettings5.Click, btnSettings6.Click, btnSettings7.Click, btnSettings8.Click, btnGaugeSettings.Click
        ' The main window stops handling pushes while the gauge editor is open. Each click adds
        ' another FormClosed subscription, and ListenToDongle's remove-then-add keeps repeated
        ' calls from stacking DataReceived subscriptions.
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        FrmEditGauges.Show()
        AddHandler FrmEditGauges.FormClosed, AddressOf ListenToDongle
    End Sub

    Private Sub btnChart_Click(sender As Object, e As EventArgs) Handles btnVelocityChart.Click, btnDitanceChart.Click, btnForceChart.Click
        ' Exactly one of the three flags is True, matching the button that raised the click; the
        ' acceleration flag is always cleared.
        TabChartEntryVelocity = sender Is btnVelocityChart
        TabChartEntryDistance = sender Is btnDitanceChart
        TabChartEntryForce = sender Is btnForceChart
        TabChartEntryAcceleration = False
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        FrmCharts.Show()
        AddHandler FrmCharts.FormClosed, AddressOf ListenToDongle
    End Sub

    Private Sub btnUSBConnection_Click(sender As Object, e As EventArgs) Handles btnUSBConnection.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        FrmXGaugeEdit.Show()
        AddHandler FrmXGaugeEdit.FormClosed, AddressOf ListenToDongle
    End Sub

    ''' <summary>
    ''' In dongle mode (this is the window UpdateBLEBaseDevice joined to the dongle) the main window
    ''' hears the dongle's pushes, once: from that join, and again once a read of its own, or a
    ''' screen opened from it, is done.
    ''' </summary>
    Friend Sub ListenToDongle()
        ' Only the instance recorded in MainWindow reattaches; any other FrmMain instance returns
        ' without touching the port events.
        If MainWindow IsNot Me Then Exit Sub
        ' Removing first makes the call repeatable: removing a handler that is not attached does
        ' nothing, so after any number of calls one subscription remains.
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        AddHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        About.Show()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnMinimize_Click(sender As Object, e As EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnRestart_Click(sender As Object, e As EventArgs) Handles BtnRestart.Click
        ' Closes and relaunches the application, so the COM port scan in FrmMain_Load runs again
        ' from the start.
        Application.Restart()
    End Sub

End Class
