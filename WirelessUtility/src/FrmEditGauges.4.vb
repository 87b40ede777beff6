Imports System.IO.Ports
Imports System.IO
Imports System.Threading
Imports System.Timers
Imports System.Math


Partial Public Class FrmEditGauges
    Inherits Form

    ''' <summary>
    ''' Hover hints for the toolstrip and buttons: each Enter or Hover handler writes a status line
    ''' and shows the OK icon, and its Leave handler clears the text and hides the icon. The panel
    ''' stays light green on both, so a red error state is replaced by green as soon as the pointer
    ''' crosses one of these controls.
    ''' </summary>
    Private Sub ToolstripbtnGaugeInfo_MouseHover(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeInfo.MouseHover

        lblGaugeEditScreenPageStatusText.Text = "Click to check additonal G-Force Gauge Information."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub ToolstripbtnGaugeInfo_MouseLeave(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeInfo.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = ""
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    Private Sub ToolstripbtnGaugeReset_MouseHover(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeReset.MouseHover

        lblGaugeEditScreenPageStatusText.Text = "Click to re-load the Gauge INFO command."

        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub ToolstripbtnGaugeReset_MouseLeave(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeReset.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = ""
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    ''' <summary>
    ''' This button and the ones below use MouseEnter rather than MouseHover, so their hint appears
    ''' at once instead of after the hover delay.
    ''' </summary>
    Private Sub ToolstripbtnGaugeTimeSync_MouseEnter(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeTimeSync.MouseEnter

        lblGaugeEditScreenPageStatusText.Text = "Sync PC time to G-Force Time."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub ToolstripbtnGaugeTimeSync_MouseLeave(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeTimeSync.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = ""
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    Private Sub ToolstripbtnGaugeCharts_MouseEnter(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeCharts.MouseEnter, ToolstripbtnGaugeCharts2.MouseEnter

        lblGaugeEditScreenPageStatusText.Text = "Select the G-Force Charts."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub ToolstripbtnGaugeCharts_MouseLeave(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeCharts.MouseLeave, ToolstripbtnGaugeCharts2.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = ""
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    Private Sub btnRefresh_MouseEnter(sender As Object, e As EventArgs) Handles btnRefresh.MouseEnter

        lblGaugeEditScreenPageStatusText.Text = "This can refresh the Grid."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub btnRefresh_MouseLeave(sender As Object, e As EventArgs) Handles btnRefresh.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = ""
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    Private Sub btnDownload_MouseEnter(sender As Object, e As EventArgs) Handles btnDownload.MouseEnter

        lblGaugeEditScreenPageStatusText.Text = "Select to download all model information."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub btnDownload_MouseLeave(sender As Object, e As EventArgs) Handles btnDownload.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = ""
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    Private Sub btnUpload_MouseEnter(sender As Object, e As EventArgs) Handles btnUpload.MouseEnter

        lblGaugeEditScreenPageStatusText.Text = "Select to upload all model information to G-Force."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

    Private Sub btnUpload_MouseLeave(sender As Object, e As EventArgs) Handles btnUpload.MouseLeave

        ' This handler leaves "." in the status line instead of an empty string.
        lblGaugeEditScreenPageStatusText.Text = "."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Visible = False

    End Sub

    Private Sub btnDefaults_MouseEnter(sender As Object, e As EventArgs) Handles btnDefaults.MouseEnter

        lblGaugeEditScreenPageStatusText.Text = "Load back all defaults to G-Force."
        pnlEditBottom.BackColor = Color.LightGreen
        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub
    ''' <summary>
    ''' Writes the model settings held in _GForceArrayList to a text file. Nothing happens unless
    ''' USBConnectionActive is True.
    ''' </summary>
    Private Sub ToolStripButtonExportNotepad_Click(sender As Object, e As EventArgs) Handles btnExportNotepad.Click

        ' CreateDirectory also builds any missing parent folders, so the later StreamWriter calls
        ' can assume the folder exists.
        If Not Directory.Exists("C:\ProgramData\EVDARIA Corporation\GForce Settings\") Then
            Directory.CreateDirectory("C:\ProgramData\EVDARIA Corporation\GForce Settings\")
        End If

        'Open up a text file and save the G-Force model numbers and settings.
        Dim i As Integer
        Dim j As Integer
        Dim FilePath As String
        Dim LogFile As StreamWriter
        Dim LogFileAppend As StreamWriter

        If USBConnectionActive = True Then
            ' Notepad is started here and killed again below once the file is closed. It is not
            ' passed the file path.
            Dim Notepad As Process = Process.Start("notepad.exe")

            ' The name carries month, day, four-digit year, then 24-hour hours, minutes and
            ' seconds. Two exports within the same second therefore get the same name.
            FilePath = "C:\ProgramData\EVDARIA Corporation\GForce Settings\" & "GForceModelSettings_" & DateTime.Now.ToString("MMddyyyy_HHmmss") & ".txt"

            ' Because the name includes the current second, this branch runs only when an export
            ' in the same second already wrote this file. StreamWriter(path) overwrites it rather
            ' than appending.
            If File.Exists(FilePath) Then
                LogFile = New StreamWriter(FilePath)
                ' Every field of every entry goes on its own CR LF line.
                For i = 0 To _GForceArrayList.Count - 1
                    LogFile.Write(String.Join(vbCrLf, CType(_GForceArrayList(i), String())) & vbCrLf)
                Next i
                LogFile.Close()

                ' Kills the Notepad started above, not one the user has open.
                Notepad.Kill()
            Else
                LogFileAppend = New StreamWriter(FilePath)

                ' Each entry is late-bound as Object and indexed 0 to 45, so it must hold at least
                ' 46 items or Version(i) throws.
                For Each Version As Object In _GForceArrayList
                    For i = 0 To 45 'row 
                        ' Fields are separated by a bare carriage return (vbCr), not CR LF as in
                        ' the branch above.
                        LogFileAppend.Write(Version(i).ToString & vbCr)
                        j = j + 1

                    Next
                Next
                i = 0

                LogFileAppend.Close()
                Notepad.Kill()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends the default command to the gauge, waits for an ACK, then requests info and loads the
    ''' reply into the edit screen. Bluetooth waits 4000 ms per command and USB waits 1000 ms. The
    ''' UI thread is blocked during each wait.
    ''' </summary>
    Private Sub BtnParameterDefaults_Click(sender As Object, e As EventArgs) Handles BtnParameterDefaults.Click

        ' This value is only compared with s.Contains("G-FORCE") below. The test is therefore true
        ' only for lines that contain that text.
        Dim serialCOM1isAlive As Boolean = True

        Try

            'Clear the internal buffer.
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()

            strDataCOM1 = String.Empty
            Me.Cursor = Cursors.WaitCursor
            lblGaugeEditScreenPageStatusText.Text = "Please wait applying defaults to the G-Force..........."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True
            ' DoEvents lets the wait cursor and status text paint before Thread.Sleep blocks the
            ' UI thread.
            Application.DoEvents()

            'BlueTooth
            If USBConnectionActive = False Then

                serialCOMDiscover.Write("<default>" & vbCr)
                ' ReadExisting returns only what has arrived by the end of this sleep. A reply
                ' that arrives later is left in the buffer and not read.
                Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()

                ' vbAck is the ASCII ACK control character (code 6). Any reply that contains it
                ' anywhere counts as accepted.
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Default Parameters where uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                    serialCOMDiscover.Write("<info>" & vbCr)
                    Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting()

                    ' RemoveEmptyEntries drops empty lines. If the gauge sends an empty field,
                    ' every later field moves down one index and lands in the wrong control.
                    _BLEAppArrayMessageINFO = strDataCOM1.Split(New Char() {CChar(vbCr)}, StringSplitOptions.RemoveEmptyEntries)

                    lblGaugeEditScreenPageStatusText.Text = "Retrieving G-Force Default Parameters............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                    'Make sure we get all the data back correctly.
                    If InfoReplyIsComplete() Then

                        For Each s In _BLEAppArrayMessageINFO
                            ' The labels use fixed indexes, not s. Every matching line writes the
                            ' same values again.
                            If serialCOM1isAlive = s.Contains("G-FORCE") Then

                                ' Field layout used here: 1 firmware, 2 last sync, 4 type, 5 ID
                                ' and model, 6 label, 8 force units, 9 velocity units, 10
                                ' parameter, 11 description flag, 12 send and display flags, 17
                                ' timeout, 25 mode.
                                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                                lblGaugeType.Text = _BLEAppArrayMessageINFO(4)
                                lblGaugeTime.Text = DateTime.Now.ToString("MMMM dd, yyyy h:mm:ss tt")
                                lblLastSync.Text = _BLEAppArrayMessageINFO(2)
                                lblFirmwareVersion.Text = _BLEAppArrayMessageINFO(1)
                                lblUnits.Text = _BLEAppArrayMessageINFO(8)

                                lblGaugeLabel.Text = _BLEAppArrayMessageINFO(6)
                                lblGaugeModel.Text = _BLEAppArrayMessageINFO(5)

                            End If
                        Next

                        ' The code letters map as w to Work, f to Force and v to Velocity. Any
                        ' other value leaves the combo box unchanged. The same rule applies to the
                        ' units and mode fields below.
                        If _BLEAppArrayMessageINFO(10) = "w" Then
                            cboParameters.Text = "Work"
                        ElseIf _BLEAppArrayMessageINFO(10) = "f" Then
                            cboParameters.Text = "Force"
                        ElseIf _BLEAppArrayMessageINFO(10) = "v" Then
                            cboParameters.Text = "Velocity"
                        End If

                        If _BLEAppArrayMessageINFO(8) = "m" Then
                            cboForceUnits.Text = "N"
                        ElseIf _BLEAppArrayMessageINFO(8) = "e" Then
                            cboForceUnits.Text = "Lbf"
                        End If

                        If _BLEAppArrayMessageINFO(9) = "m" Then
                            cboVelocityUnits.Text = "m/sec"
                        ElseIf _BLEAppArrayMessageINFO(9) = "e" Then
                            cboVelocityUnits.Text = "fps(e)"
                        End If


                        ' Any value other than "1" is shown as OFF.
                        If _BLEAppArrayMessageINFO(11) = "1" Then
                            chkDescriptionONOFF.Checked = True
                            lblDescriptionONOFF.Visible = True
                            lblDescriptionONOFF.Text = "<ON>"
                        ElseIf _BLEAppArrayMessageINFO(11) = "0" Then
                            lblDescriptionONOFF.Visible = True
                            chkDescriptionONOFF.Checked = False
                            lblDescriptionONOFF.Text = "<OFF>"
                        Else
                            lblDescriptionONOFF.Visible = True
                            chkDescriptionONOFF.Checked = False
                            lblDescriptionONOFF.Text = "<OFF>"
                        End If

                        SendDisplaySettings = _BLEAppArrayMessageINFO(12)

                        ' Field 12 must split into at least six comma-separated items, or the
                        ' indexing below throws into the Catch block.
                        Dim SendDisplaySettingsArr() As String = SendDisplaySettings.Split(New Char() {CChar(",")})

                        ' In this branch, positions 0 to 5 map to velocity send, velocity display,
                        ' force send, force display, work send and work display.
                        If SendDisplaySettingsArr(0) = "1" Then

                            chkVelocitySend.Checked = True

                        ElseIf SendDisplaySettingsArr(0) = "0" Then

                            chkVelocitySend.Checked = False

                        End If


                        If SendDisplaySettingsArr(1) = "1" Then
                            chkVelocityDisplay.Checked = True
                        ElseIf SendDisplaySettingsArr(1) = "0" Then
                            chkVelocityDisplay.Checked = False

                        End If

                        If SendDisplaySettingsArr(2) = "1" Then
                            chkForceSend.Checked = True
                        ElseIf SendDisplaySettingsArr(2) = "0" Then
                            chkForceSend.Checked = False

                        End If

                        If SendDisplaySettingsArr(3) = "1" Then
                            chkForceDisplay.Checked = True
                        ElseIf SendDisplaySettingsArr(3) = "0" Then
                            chkForceDisplay.Checked = False


                        End If


                        If SendDisplaySettingsArr(4) = "1" Then
                            chkWorkSend.Checked = True
                        ElseIf SendDisplaySettingsArr(4) = "0" Then
                            chkWorkSend.Checked = False
                        End If

                        If SendDisplaySettingsArr(5) = "1" Then
                            chkWorkDisplay.Checked = True
                        ElseIf SendDisplaySettingsArr(5) = "0" Then
                            chkWorkDisplay.Checked = False
                        End If

                        If _BLEAppArrayMessageINFO(25) = "AUDIT" Then
                            cboMode.Text = "AUDIT"
                        ElseIf _BLEAppArrayMessageINFO(25) = "INLINE" Then
                            cboMode.Text = "INLINE"
                        End If

                        ' The timeout shown is field 17 divided by 240. For example, 720 gives 3.
                        ' The value 1260 also maps to 5. Any value not listed leaves both controls
                        ' unchanged.
                        If _BLEAppArrayMessageINFO(17) = "240" Then
                            cboTimeout.Text = "1"
                            lblTimeOut.Text = "1"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "480" Then
                            cboTimeout.Text = "2"
                            lblTimeOut.Text = "2"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "720" Then
                            cboTimeout.Text = "3"
                            lblTimeOut.Text = "3"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "960" Then
                            cboTimeout.Text = "4"
                            lblTimeOut.Text = "4"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1200" Or _BLEAppArrayMessageINFO(17) = "1260" Then
                            cboTimeout.Text = "5"
                            lblTimeOut.Text = "5"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1440" Then
                            cboTimeout.Text = "6"
                            lblTimeOut.Text = "6"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1680" Then
                            cboTimeout.Text = "7"
                            lblTimeOut.Text = "7"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1920" Then
                            cboTimeout.Text = "8"
                            lblTimeOut.Text = "8"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "2160" Then
                            cboTimeout.Text = "9"
                            lblTimeOut.Text = "9"
                        End If
                        pnlEditBottom.Visible = True
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "All G-Force Gauge Defaults loaded correctly."
                        Application.DoEvents()

                        ' These toolstrip buttons are enabled only after a complete, successful
                        ' load.
                        ToolstripbtnGaugeInfo.Enabled = True
                        ToolstripbtnGaugeTimeSync.Enabled = True
                        ToolstripEditscreen.Enabled = True
                        ToolstripbtnGaugeCharts2.Enabled = True

                        ' Return skips the Catch block and the rest of the method. The cursor is
                        ' not reset on this path.
                        Return

                    Else
                        ' On a short reply the battery check timer is stopped, and it is not
                        ' restarted here.
                        TmrCheckBatt.Enabled = False
                        pnlEditBottom.Visible = True
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Default loaded correctly. Please reload Gauge settings."
                        Application.DoEvents()
                        Me.Cursor = Cursors.Default
                        Return

                    End If

                Else
                    ' Without an ACK, no info request is sent and the screen keeps its previous
                    ' values.
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The command was not received. Please try again."
                    Application.DoEvents()

                End If

            Else
                serialCOMDiscover.Write("<default>" & vbCr)
                ' The USB path waits 1000 ms, a quarter of the Bluetooth wait.
                Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()

                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Default Parameters where uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                    serialCOMDiscover.Write("<info>" & vbCr)
                    Thread.Sleep(1000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting()

                    _BLEAppArrayMessageINFO = strDataCOM1.Split(New Char() {CChar(vbCr)}, StringSplitOptions.RemoveEmptyEntries)

                    lblGaugeEditScreenPageStatusText.Text = "Retrieving G-Force Default Parameters............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                    'Make sure we get all the data back correctly.
                    If InfoReplyIsComplete() Then

                        For Each s In _BLEAppArrayMessageINFO
                            If serialCOM1isAlive = s.Contains("G-FORCE") Then

                                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                                lblGaugeType.Text = _BLEAppArrayMessageINFO(4)
                                lblGaugeTime.Text = DateTime.Now.ToString("MMMM dd, yyyy h:mm:ss tt")
                                lblLastSync.Text = _BLEAppArrayMessageINFO(2)
                                lblFirmwareVersion.Text = _BLEAppArrayMessageINFO(1)
                                lblUnits.Text = _BLEAppArrayMessageINFO(8)

                                lblGaugeLabel.Text = _BLEAppArrayMessageINFO(6)
                                lblGaugeModel.Text = _BLEAppArrayMessageINFO(5)

                            End If
                        Next

                        If _BLEAppArrayMessageINFO(10) = "w" Then
                            cboParameters.Text = "Work"
                        ElseIf _BLEAppArrayMessageINFO(10) = "f" Then
                            cboParameters.Text = "Force"
                        ElseIf _BLEAppArrayMessageINFO(10) = "v" Then
                            cboParameters.Text = "Velocity"
                        End If

                        If _BLEAppArrayMessageINFO(8) = "m" Then
                            cboForceUnits.Text = "N"
                        ElseIf _BLEAppArrayMessageINFO(8) = "e" Then
                            cboForceUnits.Text = "Lbf"
                        End If

                        If _BLEAppArrayMessageINFO(9) = "m" Then
                            cboVelocityUnits.Text = "m/sec"
                        ElseIf _BLEAppArrayMessageINFO(9) = "e" Then
                            cboVelocityUnits.Text = "fps(e)"
                        End If


                        If _BLEAppArrayMessageINFO(11) = "1" Then
                            chkDescriptionONOFF.Checked = True
                            lblDescriptionONOFF.Visible = True
                            lblDescriptionONOFF.Text = "<ON>"
                        ElseIf _BLEAppArrayMessageINFO(11) = "0" Then
                            lblDescriptionONOFF.Visible = True
                            chkDescriptionONOFF.Checked = False
                            lblDescriptionONOFF.Text = "<OFF>"
                        Else
                            lblDescriptionONOFF.Visible = True
                            chkDescriptionONOFF.Checked = False
                            lblDescriptionONOFF.Text = "<OFF>"
                        End If

                        SendDisplaySettings = _BLEAppArrayMessageINFO(12)

                        Dim SendDisplaySettingsArr() As String = SendDisplaySettings.Split(New Char() {CChar(",")})

                        ' As in the Bluetooth branch, even positions set the Send boxes and odd
                        ' positions set the Display boxes.
                        If SendDisplaySettingsArr(0) = "1" Then

                            chkVelocitySend.Checked = True

                        ElseIf SendDisplaySettingsArr(0) = "0" Then

                            chkVelocitySend.Checked = False

                        End If


                        If SendDisplaySettingsArr(1) = "1" Then
                            chkVelocityDisplay.Checked = True
                        ElseIf SendDisplaySettingsArr(1) = "0" Then
                            chkVelocityDisplay.Checked = False

                        End If

                        If SendDisplaySettingsArr(2) = "1" Then
                            chkForceSend.Checked = True
                        ElseIf SendDisplaySettingsArr(2) = "0" Then
                            chkForceSend.Checked = False

                        End If

                        If SendDisplaySettingsArr(3) = "1" Then
                            chkForceDisplay.Checked = True
                        ElseIf SendDisplaySettingsArr(3) = "0" Then
                            chkForceDisplay.Checked = False


                        End If


                        If SendDisplaySettingsArr(4) = "1" Then
                            chkWorkSend.Checked = True
                        ElseIf SendDisplaySettingsArr(4) = "0" Then
                            chkWorkSend.Checked = False
                        End If

                        If SendDisplaySettingsArr(5) = "1" Then
                            chkWorkDisplay.Checked = True
                        ElseIf SendDisplaySettingsArr(5) = "0" Then
                            chkWorkDisplay.Checked = False
                        End If

                        If _BLEAppArrayMessageINFO(25) = "AUDIT" Then
                            cboMode.Text = "AUDIT"
                        ElseIf _BLEAppArrayMessageINFO(25) = "INLINE" Then
                            cboMode.Text = "INLINE"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "240" Then
                            cboTimeout.Text = "1"
                            lblTimeOut.Text = "1"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "480" Then
                            cboTimeout.Text = "2"
                            lblTimeOut.Text = "2"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "720" Then
                            cboTimeout.Text = "3"
                            lblTimeOut.Text = "3"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "960" Then
                            cboTimeout.Text = "4"
                            lblTimeOut.Text = "4"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1200" Or _BLEAppArrayMessageINFO(17) = "1260" Then
                            cboTimeout.Text = "5"
                            lblTimeOut.Text = "5"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1440" Then
                            cboTimeout.Text = "6"
                            lblTimeOut.Text = "6"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1680" Then
                            cboTimeout.Text = "7"
                            lblTimeOut.Text = "7"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "1920" Then
                            cboTimeout.Text = "8"
                            lblTimeOut.Text = "8"
                        End If

                        If _BLEAppArrayMessageINFO(17) = "2160" Then
                            cboTimeout.Text = "9"
                            lblTimeOut.Text = "9"
                        End If
                        pnlEditBottom.Visible = True
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "All G-Force Gauge Defaults loaded correctly."
                        Application.DoEvents()

                        ToolstripbtnGaugeInfo.Enabled = True
                        ToolstripbtnGaugeTimeSync.Enabled = True
                        ToolstripEditscreen.Enabled = True
                        ToolstripbtnGaugeCharts2.Enabled = True

                        Return

                    Else
                        TmrCheckBatt.Enabled = False
                        pnlEditBottom.Visible = True
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Default loaded correctly. Please reload Gauge settings."
                        Application.DoEvents()
                        Me.Cursor = Cursors.Default
                        Return

                    End If

                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The command was not received. Please try again."
                    Application.DoEvents()

                End If

            End If

        Catch ex As Exception
            ' Any failure from the port or from the field indexing above lands here, including a
            ' short field 12. Controls set before the failure keep
            ' their new values.
            Me.Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "Issue with sending the Default command."
            Application.DoEvents()

        End Try

    End Sub

End Class
