' Sends <default> to the gauge over serialCOMDiscover, requests <info>, and loads the edit
' screen's controls from that reply. Each reply is read with ReadExisting after a fixed sleep and
' accepted if it contains an ACK byte. The info reply is split on carriage returns into
' _BLEAppArrayMessageINFO, and its fixed indexes feed the controls once InfoReplyIsComplete
' passes. Firmware "4.9" skips indexes 25 to 31 and disables their controls. Angle sending is then
' turned off and the outcome is shown in the bottom panel. The USB branch also redraws
' UserControl11 step by step and finishes by calling TSButtonUplaod_Click.
Imports System.Threading
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class FrmEditGauges

    ''' <summary>
    ''' True when the info reply holds every field the defaults parse reads: 32, or 25 for
    ''' firmware "4.9".
    ''' </summary>
    Private Function InfoReplyIsComplete() As Boolean
        ' AndAlso reads index 1 only after the array has more than 24 entries, so an empty or
        ' short reply returns False without throwing. Example: a 28-entry reply with "4.9" at
        ' index 1 passes through the second test. The same 28 entries with any other firmware
        ' string fail both tests, since 28 is not above 31.
        Return _BLEAppArrayMessageINFO.Length > 31 OrElse (_BLEAppArrayMessageINFO.Length > 24 AndAlso _BLEAppArrayMessageINFO(1) = "4.9")
    End Function

    ''' <summary>
    ''' Runs entirely on the UI thread, so each Thread.Sleep freezes the form. The
    ''' Application.DoEvents calls placed before those sleeps are what let the status text, colour
    ''' and icon repaint first. Every failure path resets the cursor, hides UserControl11 and leaves
    ''' with Exit Sub, so no later step runs. Exceptions from the port, or from indexing a malformed
    ''' reply, land in the Catch at the end.
    ''' </summary>
    Private Sub TSButtonDefaults_Click(sender As Object, e As EventArgs) Handles TSButtonDefaults.Click
        ' Set to True and never changed, so the comparison in both field loops keeps only entries
        ' that contain "G-FORCE".
        Dim TryAgain_FoundFromID As Boolean
        TryAgain_FoundFromID = True
        Const SearchForTextCurrent_ID As String = "G-FORCE"
        ' Starts at 0 and only the USB branch adds to it, 10 per step, passing each total to
        ' UserControl11.rr. A full run on firmware other than "4.9" takes nine steps and reaches
        ' 90. On "4.9" three of those steps are skipped, so it reaches 60. A short info reply
        ' stops it at 20.
        Dim rrr As Integer

        Try

            ' Both buffers are emptied first, so the ACK test below sees only bytes that arrive
            ' after <default> is written, not leftovers from an earlier exchange.
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty

            ' The wait cursor and green status are set, and DoEvents pumps pending messages so
            ' they paint before the blocking serial work starts.
            Me.Cursor = Cursors.WaitCursor
            lblGaugeEditScreenPageStatusText.Text = "Please wait applying defaults to the G-Force..........."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True
            Application.DoEvents()

            ' Without an active USB connection the gauge gets 4 seconds per reply and no progress
            ' redraws. The Else branch uses 1-second waits for <default> and <info>, redraws
            ' UserControl11 at each stage, forces the timeout to "5" and ends with an upload call.
            If Not USBConnectionActive Then
                UserControl11.Visible = True
                ' The command ends with a carriage return, the same character the info reply is
                ' later split on.
                serialCOMDiscover.Write("<default>" & vbCr)

                ' ReadExisting returns only what is already buffered and does not wait. This fixed
                ' pause is therefore the whole window for the reply. Bytes that arrive later are
                ' not part of this read and come back in the next ReadExisting instead.
                Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()

                ' vbAck is the ASCII ACK byte. Its presence anywhere in what was read counts as
                ' acceptance, and the rest of the reply is not checked.
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Default Parameters uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                    ' <info> is requested only after the defaults were acknowledged, so the reply
                    ' parsed below is always taken after a successful <default>.
                    serialCOMDiscover.Write("<info>" & vbCr)
                    Thread.Sleep(4000)

                    strDataCOM1 = serialCOMDiscover.ReadExisting()

                    ' Each carriage-return-terminated line becomes one entry. RemoveEmptyEntries
                    ' drops blank lines, so a position counts only non-empty lines. Example: "A",
                    ' CR, CR, "B", CR gives two entries, with "B" at index 1.
                    _BLEAppArrayMessageINFO = strDataCOM1.Split(New [Char]() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)

                    ' The status changes only after the info reply has been read, so it shows as
                    ' parsing begins rather than during the wait.
                    lblGaugeEditScreenPageStatusText.Text = "Retrieving G-Force Default Parameters............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                    ' Index 24 is read whenever an entry contains "G-FORCE", and indexes 25 to 31
                    ' are read unless firmware is "4.9", so passing needs 32 entries, or 25 for
                    ' "4.9". A shorter reply takes the short-reply path below.
                    If InfoReplyIsComplete() Then
                        ' Every entry containing "G-FORCE" rewrites the same eight labels from
                        ' fixed indexes. Several matches therefore give the same result as one,
                        ' and a reply with no match leaves those labels unchanged. Index 5 feeds
                        ' both lblGaugeID and lblGaugeModel.
                        For Each v As String In _BLEAppArrayMessageINFO

                            If v.Contains(SearchForTextCurrent_ID) = TryAgain_FoundFromID Then
                                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                                lblGaugeType.Text = _BLEAppArrayMessageINFO(4)
                                lblLastSync.Text = _BLEAppArrayMessageINFO(2)
                                lblFirmwareVersion.Text = _BLEAppArrayMessageINFO(1)
                                lblRadioVersion.Text = _BLEAppArrayMessageINFO(24)
                                lblUnits.Text = _BLEAppArrayMessageINFO(8)
                                lblGaugeLabel.Text = _BLEAppArrayMessageINFO(6)
                                lblGaugeModel.Text = _BLEAppArrayMessageINFO(5)
                            End If
                        Next


                        'start check if firmware is on version CURRENT to remove the audit and data collect modes
                        If _BLEAppArrayMessageINFO(1) = "4.9" Then
                            ' On firmware "4.9" the fifth tab (zero-based index 4) is hidden. The
                            ' mode, work label, range, gauge ID, COM and velocity-only controls
                            ' are disabled or shown as "N/A". The later block that reads indexes
                            ' 25 to 31 is skipped by the opposite test, which matches the shorter
                            ' 25-entry minimum InfoReplyIsComplete allows for this firmware.
                            UltraTabControl1.Tabs(4).Visible = False
                            cboMode.Enabled = False
                            cboWorkLabel.Enabled = False
                            cboGaugeRange.Enabled = False
                            cboGaugeRange.Enabled = False
                            lblGaugeMode.Text = "N/A"
                            lblDataMode.Text = "N/A"
                            lblCOMMode.Text = "N/A"
                            lblWorkLabe.Text = "N/A"
                            chkGaugeID.Enabled = False
                            ChkGaugeCOM.Enabled = False

                            lblGaugeIDONOFF.Visible = False
                            lblGaugeCOMONOFF.Visible = False
                            chkVelocityONLY.Enabled = False
                            lblVelocityONLYONOff.Text = "N/A"
                        End If
                        'end check if firmware is on version CURRENT 

                        '7. Angle Enable/Disable. Firmware 3.0 or newer. Default is disabled.  
                        'Write at thresholds to enable/disable the sending of the Angle with Level, Force, etc. Format: "<angle_enable,x> Where x specifies n = disable or y = enable. 
                        'Examples: "<angle_enable,y>, <angle_enable,n> 
                        ChkEnableAngle.Checked = False

                        ' Index 12 holds the send and display flags as one comma-separated string.
                        ' The six tests below need at least six fields; a shorter string throws
                        ' IndexOutOfRangeException, which the Catch reports as a problem sending
                        ' the Default command.
                        SendDisplaySettings = _BLEAppArrayMessageINFO(12)


                        Dim firstArraySendDisplay As String() = SendDisplaySettings.Split(New [Char]() {","c})


                        ' Fields run in send/display pairs: 0 and 1 go to velocity, 2 and 3 to
                        ' force, 4 and 5 to work. Only "1" or "0" changes a box, and any other
                        ' text leaves it as it was. Example: "1,0,1,1,0,0" checks velocity send,
                        ' force send and force display and clears the other three.
                        If firstArraySendDisplay(0) = "1" Then
                            chkVelocitySend.Checked = True
                        ElseIf firstArraySendDisplay(0) = "0" Then
                            chkVelocitySend.Checked = False
                        End If
                        If firstArraySendDisplay(1) = "1" Then
                            chkVelocityDisplay.Checked = True
                        ElseIf firstArraySendDisplay(1) = "0" Then
                            chkVelocityDisplay.Checked = False
                        End If
                        If firstArraySendDisplay(2) = "1" Then
                            chkForceSend.Checked = True
                        ElseIf firstArraySendDisplay(2) = "0" Then
                            chkForceSend.Checked = False
                        End If
                        If firstArraySendDisplay(3) = "1" Then
                            chkForceDisplay.Checked = True
                        ElseIf firstArraySendDisplay(3) = "0" Then
                            chkForceDisplay.Checked = False
                        End If
                        If firstArraySendDisplay(4) = "1" Then
                            chkWorkSend.Checked = True
                        ElseIf firstArraySendDisplay(4) = "0" Then
                            chkWorkSend.Checked = False
                        End If
                        If firstArraySendDisplay(5) = "1" Then
                            chkWorkDisplay.Checked = True
                        ElseIf firstArraySendDisplay(5) = "0" Then
                            chkWorkDisplay.Checked = False
                        End If


                        ' Index 10 selects the parameter as "w", "f" or "v". Any other value
                        ' leaves cboParameters showing whatever it held before.
                        If _BLEAppArrayMessageINFO(10) = "w" Then
                            cboParameters.Text = "Work"
                        ElseIf _BLEAppArrayMessageINFO(10) = "f" Then
                            cboParameters.Text = "Force"
                        ElseIf _BLEAppArrayMessageINFO(10) = "v" Then
                            cboParameters.Text = "Velocity"
                        End If

                        ' Index 8 sets force units, with "m" giving N and "e" giving Lbf. Index 9
                        ' sets velocity units, where "e" and "f" both give fps(e). An unlisted
                        ' code keeps the previous selection in either box.
                        If _BLEAppArrayMessageINFO(8) = "m" Then
                            cboForceUnits.Text = "N" 'Newtons 
                        ElseIf _BLEAppArrayMessageINFO(8) = "e" Then
                            cboForceUnits.Text = "Lbf"
                        End If

                        If _BLEAppArrayMessageINFO(9) = "m" Then
                            cboVelocityUnits.Text = "m/sec"
                        ElseIf _BLEAppArrayMessageINFO(9) = "e" Or _BLEAppArrayMessageINFO(9) = "f" Then
                            cboVelocityUnits.Text = "fps(e)"
                        End If


                        'Array Index
                        'Description	    '11  (0,1,2 index)	this is ON/OFF
                        If _BLEAppArrayMessageINFO(11) = "1" Then
                            chkDescriptionONOFF.Checked = True
                            lblDescriptionONOFF.Visible = True
                            lblDescriptionONOFF.Text = "<ON>"
                        ElseIf _BLEAppArrayMessageINFO(11) = "0" Then
                            lblDescriptionONOFF.Visible = True
                            chkDescriptionONOFF.Checked = False
                            lblDescriptionONOFF.Text = "<OFF>"
                        Else
                            ' Any value other than "1" or "0", including blank text, is shown the
                            ' same way as "0".
                            lblDescriptionONOFF.Visible = True
                            chkDescriptionONOFF.Checked = False
                            lblDescriptionONOFF.Text = "<OFF>"
                        End If

                        'TimeOut** Specifies when the sensor stops logging data 
                        If _BLEAppArrayMessageINFO(17) = "240" Then
                            ' Index 17 is matched as exact text, not parsed as a number. "720"
                            ' sets both controls to "3", but " 720" or "0720" matches nothing and
                            ' leaves them unchanged. Each listed value is the displayed number
                            ' times 240, except that "5" also accepts "1260".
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
                        If _BLEAppArrayMessageINFO(17) = "1260" Or _BLEAppArrayMessageINFO(17) = "1200" Then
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

                        ' Only "e" at index 9 shows Inches, and "m", "f" or anything else shows
                        ' Metric.
                        If _BLEAppArrayMessageINFO(9) = "e" Then
                            lblMode.Text = "Inches"
                        Else
                            lblMode.Text = "Metric"
                        End If

                        'GAUGE MODE – 26th in the Index is reading AUDIT (a) INLINE (l) BASIC (b) or DATA COLLECT (d) mode; ""  Storing into lblGaugeMode
                        If _BLEAppArrayMessageINFO(1) <> "4.9" Then
                            ' This block needs the 32 entries that InfoReplyIsComplete requires
                            ' for firmware other than "4.9". Index 25 picks the mode from "a",
                            ' "l", "b" or "d". Any other value leaves both lblGaugeMode and
                            ' cboMode unchanged.
                            If _BLEAppArrayMessageINFO(25) = "a" Then
                                lblGaugeMode.Text = "Audit"
                                cboMode.Text = "AUDIT"
                            ElseIf _BLEAppArrayMessageINFO(25) = "l" Then
                                lblGaugeMode.Text = "InLine Mode"
                                cboMode.Text = "INLINE"
                            ElseIf _BLEAppArrayMessageINFO(25) = "b" Then
                                lblGaugeMode.Text = "Basic Mode"
                                cboMode.Text = "BASIC"
                            ElseIf _BLEAppArrayMessageINFO(25) = "d" Then
                                lblGaugeMode.Text = "Data Collect Mode"
                                cboMode.Text = "DATA COLLECT"
                            End If

                            '6. COM Mode	<None>, <Ack/Nak ON>
                            If _BLEAppArrayMessageINFO(27) = "n" Then
                                ' Index 27 "n" shows the COM mode as off and "y" as ACK/NAK on.
                                ' Any other value changes neither the box nor its labels.
                                lblCOMMode.Text = "N/A"
                                ChkGaugeCOM.Checked = False
                                lblGaugeCOMONOFF.Text = "<OFF>"
                                lblGaugeCOMONOFF.Visible = True
                            ElseIf _BLEAppArrayMessageINFO(27) = "y" Then
                                lblCOMMode.Text = "ACK/NAK <ON>"
                                ChkGaugeCOM.Checked = True
                                lblGaugeCOMONOFF.Text = "<ON>"
                                lblGaugeCOMONOFF.Visible = True
                            End If

                            If _BLEAppArrayMessageINFO(26) = "n" Then
                                ' Index 26 picks the work label, "n" for Newton metres and "j" for
                                ' joules. The label and combo box get slightly different text for
                                ' joules.
                                lblWorkLabe.Text = "Nm (Newton Meters)"
                                cboWorkLabel.Text = "Nm (Newton Meters)"
                            ElseIf _BLEAppArrayMessageINFO(26) = "j" Then
                                lblWorkLabe.Text = "j (joules)"
                                cboWorkLabel.Text = "J (Joules)"
                            End If


                            'Gauge ID
                            If _BLEAppArrayMessageINFO(29) = "y" Then
                                ' Index 29 sets the gauge ID box from "y" or "n". The two buttons
                                ' after it are enabled only on this non-"4.9" path, whatever
                                ' indexes 25 to 29 held.
                                chkGaugeID.Checked = True
                                lblGaugeIDONOFF.Visible = True
                                lblGaugeIDONOFF.Text = "<ON>"
                            ElseIf _BLEAppArrayMessageINFO(29) = "n" Then
                                chkGaugeID.Checked = False
                                lblGaugeIDONOFF.Text = "<OFF>"
                                lblGaugeIDONOFF.Visible = True
                            End If
                            BtnParameterDefaults.Enabled = True
                            btnUploadSettings.Enabled = True

                            ' Repeats the index 9 test made before the firmware check, so lblMode
                            ' ends with the same text either way.
                            If _BLEAppArrayMessageINFO(9) = "e" Then
                                lblMode.Text = "Inches"
                            Else
                                lblMode.Text = "Metric"
                            End If

                            ' Index 30 is compared as exact text, including the trailing space in
                            ' the ON form. Index 31 then sets the velocity-only box from "y" or
                            ' "n".
                            If _BLEAppArrayMessageINFO(30) = "DATA MODE ON " Then
                                lblDataMode.Text = "Data mode <ON>"
                            ElseIf _BLEAppArrayMessageINFO(30) = "DATA MODE OFF" Then
                                lblDataMode.Text = "Data mode <OFF>"
                            End If
                            'Velocity ONLY 
                            If _BLEAppArrayMessageINFO(31) = "y" Then
                                chkVelocityONLY.Checked = True
                                lblVelocityONLYONOff.Text = "<ON>"
                            ElseIf _BLEAppArrayMessageINFO(31) = "n" Then
                                chkVelocityONLY.Checked = False
                                lblVelocityONLYONOff.Text = "<OFF>"
                            End If

                            'Call the command since we can't seem to move upload outside this sub
                            DataCollect()

                            ' DataCollect runs first and the range is then set to "0.10". Both
                            ' happen only for firmware other than "4.9".
                            cboGaugeRange.Text = "0.10"
                        End If

                        '8. Timesync
                        CheckTimeSync()


                        '7. Angle Enable/Disable. Firmware 3.0 or newer. Default is disabled.  
                        'Write at thresholds to enable/disable the sending of the Angle with Level, Force, etc. Format: "<angle_enable,x> Where x specifies n = disable or y = enable. 
                        'Examples: "<angle_enable,y>, <angle_enable,n> 
                        ChkEnableAngle.Checked = False
                        ' In this branch CheckTimeSync runs before angle sending is turned off,
                        ' while the USB branch runs it after. The one-second pause separates the
                        ' commands. The angle command is written without the carriage return that
                        ' follows <default> and <info>.
                        Thread.Sleep(1000)
                        serialCOMDiscover.Write("<angle_enable,n>")
                        Thread.Sleep(4000)

                        strDataCOM1 = serialCOMDiscover.ReadExisting()
                        ' Whether or not this first angle reply holds an ACK, AngleEnable is
                        ' stored as False and saved. The saved setting is off either way, and only
                        ' the ACK decides whether the method continues.
                        If strDataCOM1.Contains(vbAck) Then

                            lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()

                            My.Settings.AngleEnable = False
                            My.Settings.Save()
                        Else
                            Me.Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                            Application.DoEvents()
                            My.Settings.AngleEnable = False
                            My.Settings.Save()
                            UserControl11.Visible = False
                            Exit Sub
                        End If

                        ' <angle_enable,n> is sent a second time and must be acknowledged again. A
                        ' failure here exits before the final success messages and toolstrip
                        ' buttons, with the saved setting already written above.
                        Thread.Sleep(1000)
                        serialCOMDiscover.Write("<angle_enable,n>")
                        Thread.Sleep(4000)

                        strDataCOM1 = serialCOMDiscover.ReadExisting()
                        If strDataCOM1.Contains(vbAck) Then

                            lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()

                        Else
                            Me.Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub
                        End If


                        ' Reached only when both angle replies held an ACK. The info, time sync,
                        ' edit screen and charts toolstrip buttons are enabled only on success
                        ' paths.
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

                    Else
                        ' A reply too short for InfoReplyIsComplete stops TmrCheckBatt and exits
                        ' before any field is read, so every control keeps what it showed before.
                        TmrCheckBatt.Enabled = False
                        pnlEditBottom.Visible = True
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Default loaded correctly. Please reload Gauge settings."
                        Application.DoEvents()
                        Me.Cursor = Cursors.Default
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                Else
                    ' No ACK after <default> means <info> is never sent and nothing on the screen
                    ' is reloaded.
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' Runs after the success block above and repeats its messages. It adds the cursor
                ' reset and hides UserControl11, which that block leaves out.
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
                Me.Cursor = Cursors.Default
                UserControl11.Visible = False

            Else
                ' USB branch: the same command sequence as above with shorter waits, plus a
                ' progress step after each stage.
                UserControl11.Visible = True
                Application.DoEvents()
                ' Each progress step adds 10 to rrr and passes it to UserControl11.rr. It then
                ' calls Invalidate, Update and Refresh, so the control repaints at once even
                ' though the thread is about to block in a sleep.
                rrr += 10
                UserControl11.rr = rrr
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()


                serialCOMDiscover.Write("<default>" & vbCr)
                ' One second is the whole window for the ACK here. A slower reply is missed and
                ' reported as "The command was not received".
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

                    _BLEAppArrayMessageINFO = strDataCOM1.Split(New [Char]() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)

                    lblGaugeEditScreenPageStatusText.Text = "Retrieving G-Force Default Parameters............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                    Application.DoEvents()
                    rrr += 10
                    UserControl11.rr = rrr
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    ' Same completeness test as the other branch. On a short reply rrr has reached
                    ' 20 when the method exits.
                    If InfoReplyIsComplete() Then
                        For Each v As String In _BLEAppArrayMessageINFO

                            If v.Contains(SearchForTextCurrent_ID) = TryAgain_FoundFromID Then
                                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                                lblGaugeType.Text = _BLEAppArrayMessageINFO(4)
                                lblLastSync.Text = _BLEAppArrayMessageINFO(2)
                                lblFirmwareVersion.Text = _BLEAppArrayMessageINFO(1)
                                lblRadioVersion.Text = _BLEAppArrayMessageINFO(24)
                                lblUnits.Text = _BLEAppArrayMessageINFO(8)
                                lblGaugeLabel.Text = _BLEAppArrayMessageINFO(6)
                                lblGaugeModel.Text = _BLEAppArrayMessageINFO(5)
                            End If
                        Next


                        'start check if firmware is on version CURRENT to remove the audit and data collect modes
                        If _BLEAppArrayMessageINFO(1) = "4.9" Then
                            UltraTabControl1.Tabs(4).Visible = False
                            cboMode.Enabled = False
                            cboWorkLabel.Enabled = False
                            cboGaugeRange.Enabled = False
                            cboGaugeRange.Enabled = False
                            lblGaugeMode.Text = "N/A"
                            lblDataMode.Text = "N/A"
                            lblCOMMode.Text = "N/A"
                            lblWorkLabe.Text = "N/A"
                            chkGaugeID.Enabled = False
                            ChkGaugeCOM.Enabled = False

                            lblGaugeIDONOFF.Visible = False
                            lblGaugeCOMONOFF.Visible = False
                            chkVelocityONLY.Enabled = False
                            lblVelocityONLYONOff.Text = "N/A"
                        End If
                        'end check if firmware is on version CURRENT 

                        Application.DoEvents()
                        rrr += 10
                        UserControl11.rr = rrr
                        UserControl11.Invalidate()
                        UserControl11.Update()
                        UserControl11.Refresh()


                        ' Index 12 is split the same way as in the other branch and needs the same
                        ' six comma-separated fields.
                        SendDisplaySettings = _BLEAppArrayMessageINFO(12)


                        Dim firstArraySendDisplay As String() = SendDisplaySettings.Split(New [Char]() {","c})


                        If firstArraySendDisplay(0) = "1" Then
                            chkVelocitySend.Checked = True
                        ElseIf firstArraySendDisplay(0) = "0" Then
                            chkVelocitySend.Checked = False
                        End If
                        If firstArraySendDisplay(1) = "1" Then
                            chkVelocityDisplay.Checked = True
                        ElseIf firstArraySendDisplay(1) = "0" Then
                            chkVelocityDisplay.Checked = False
                        End If
                        If firstArraySendDisplay(2) = "1" Then
                            chkForceSend.Checked = True
                        ElseIf firstArraySendDisplay(2) = "0" Then
                            chkForceSend.Checked = False
                        End If
                        If firstArraySendDisplay(3) = "1" Then
                            chkForceDisplay.Checked = True
                        ElseIf firstArraySendDisplay(3) = "0" Then
                            chkForceDisplay.Checked = False
                        End If


                        ' This branch redraws between the force and work flags. The six fields are
                        ' read in the same order either way.
                        Application.DoEvents()
                        rrr += 10
                        UserControl11.rr = rrr
                        UserControl11.Invalidate()
                        UserControl11.Update()
                        UserControl11.Refresh()

                        If firstArraySendDisplay(4) = "1" Then
                            chkWorkSend.Checked = True
                        ElseIf firstArraySendDisplay(4) = "0" Then
                            chkWorkSend.Checked = False
                        End If
                        If firstArraySendDisplay(5) = "1" Then
                            chkWorkDisplay.Checked = True
                        ElseIf firstArraySendDisplay(5) = "0" Then
                            chkWorkDisplay.Checked = False
                        End If

                        If _BLEAppArrayMessageINFO(10) = "w" Then
                            cboParameters.Text = "Work"
                        ElseIf _BLEAppArrayMessageINFO(10) = "f" Then
                            cboParameters.Text = "Force"
                        ElseIf _BLEAppArrayMessageINFO(10) = "v" Then
                            cboParameters.Text = "Velocity"
                        End If

                        If _BLEAppArrayMessageINFO(8) = "m" Then
                            cboForceUnits.Text = "N" 'Newtons 
                        ElseIf _BLEAppArrayMessageINFO(8) = "e" Then
                            cboForceUnits.Text = "Lbf"
                        End If

                        If _BLEAppArrayMessageINFO(9) = "m" Then
                            cboVelocityUnits.Text = "m/sec"
                        ElseIf _BLEAppArrayMessageINFO(9) = "e" Or _BLEAppArrayMessageINFO(9) = "f" Then
                            cboVelocityUnits.Text = "fps(e)"
                        End If
                        Application.DoEvents()
                        rrr += 10
                        UserControl11.rr = rrr
                        UserControl11.Invalidate()
                        UserControl11.Update()
                        UserControl11.Refresh()

                        'Description	    '11  (0,1,2 index)	this is ON/OFF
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


                        'TimeOut** Specifies when the sensor stops logging data 
                        If _BLEAppArrayMessageINFO(17) = "240" Then
                            ' Same exact-text mapping from index 17 as in the other branch, but
                            ' the check after it replaces the result.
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
                        If _BLEAppArrayMessageINFO(17) = "1260" Or _BLEAppArrayMessageINFO(17) = "1200" Then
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


                        ' Whatever index 17 produced, the timeout controls end as "5". This
                        ' includes an unlisted index 17 that left the previous text in place.
                        If cboTimeout.Text <> "5" Then
                            cboTimeout.Text = "5"
                            lblTimeOut.Text = "5"
                        End If

                        If _BLEAppArrayMessageINFO(9) = "e" Then
                            lblMode.Text = "Inches"
                        Else
                            lblMode.Text = "Metric"
                        End If

                        'GAUGE MODE – 26th in the Index is reading AUDIT (a) INLINE (l) BASIC (b) or DATA COLLECT (d) mode; ""  Storing into lblGaugeMode
                        If _BLEAppArrayMessageINFO(1) <> "4.9" Then
                            ' Same index 25 to 31 parsing as the other branch, with progress
                            ' redraws after the mode, COM mode and data-mode steps. That is three
                            ' steps more than the "4.9" path.
                            If _BLEAppArrayMessageINFO(25) = "a" Then
                                lblGaugeMode.Text = "Audit"
                                cboMode.Text = "AUDIT"
                            ElseIf _BLEAppArrayMessageINFO(25) = "l" Then
                                lblGaugeMode.Text = "InLine Mode"
                                cboMode.Text = "INLINE"
                            ElseIf _BLEAppArrayMessageINFO(25) = "b" Then
                                lblGaugeMode.Text = "Basic Mode"
                                cboMode.Text = "BASIC"
                            ElseIf _BLEAppArrayMessageINFO(25) = "d" Then
                                lblGaugeMode.Text = "Data Collect Mode"
                                cboMode.Text = "DATA COLLECT"
                            End If
                            Application.DoEvents()
                            rrr += 10
                            UserControl11.rr = rrr
                            UserControl11.Invalidate()
                            UserControl11.Update()
                            UserControl11.Refresh()

                            '6. COM Mode	<None>, <Ack/Nak ON>
                            If _BLEAppArrayMessageINFO(27) = "n" Then
                                lblCOMMode.Text = "N/A"
                                ChkGaugeCOM.Checked = False
                                lblGaugeCOMONOFF.Text = "<OFF>"
                                lblGaugeCOMONOFF.Visible = True
                            ElseIf _BLEAppArrayMessageINFO(27) = "y" Then
                                lblCOMMode.Text = "ACK/NAK <ON>"
                                ChkGaugeCOM.Checked = True
                                lblGaugeCOMONOFF.Text = "<ON>"
                                lblGaugeCOMONOFF.Visible = True
                            End If
                            Application.DoEvents()
                            rrr += 10
                            UserControl11.rr = rrr
                            UserControl11.Invalidate()
                            UserControl11.Update()
                            UserControl11.Refresh()

                            '7. Work Label - 27th in the Index

                            If _BLEAppArrayMessageINFO(26) = "n" Then
                                lblWorkLabe.Text = "Nm (Newton Meters)"
                                cboWorkLabel.Text = "Nm (Newton Meters)"
                            ElseIf _BLEAppArrayMessageINFO(26) = "j" Then
                                lblWorkLabe.Text = "j (joules)"
                                cboWorkLabel.Text = "J (Joules)"
                            End If


                            'Gauge ID
                            If _BLEAppArrayMessageINFO(29) = "y" Then
                                chkGaugeID.Checked = True
                                lblGaugeIDONOFF.Visible = True
                                lblGaugeIDONOFF.Text = "<ON>"
                            ElseIf _BLEAppArrayMessageINFO(29) = "n" Then
                                chkGaugeID.Checked = False
                                lblGaugeIDONOFF.Text = "<OFF>"
                                lblGaugeIDONOFF.Visible = True
                            End If
                            BtnParameterDefaults.Enabled = True
                            btnUploadSettings.Enabled = True

                            If _BLEAppArrayMessageINFO(9) = "e" Then
                                lblMode.Text = "Inches"
                            Else
                                lblMode.Text = "Metric"
                            End If

                            If _BLEAppArrayMessageINFO(30) = "DATA MODE ON " Then
                                lblDataMode.Text = "Data mode <ON>"
                            ElseIf _BLEAppArrayMessageINFO(30) = "DATA MODE OFF" Then
                                lblDataMode.Text = "Data mode <OFF>"
                            End If
                            Application.DoEvents()
                            rrr += 10
                            UserControl11.rr = rrr
                            UserControl11.Invalidate()
                            UserControl11.Update()
                            UserControl11.Refresh()

                            'Velocity ONLY 
                            If _BLEAppArrayMessageINFO(31) = "y" Then
                                chkVelocityONLY.Checked = True
                                lblVelocityONLYONOff.Text = "<ON>"
                            ElseIf _BLEAppArrayMessageINFO(31) = "n" Then
                                chkVelocityONLY.Checked = False
                                lblVelocityONLYONOff.Text = "<OFF>"
                            End If

                            'Call the command since we can't seem to move upload outside this sub
                            DataCollect()

                            cboGaugeRange.Text = "0.10"
                        End If

                        '7. Angle Enable/Disable. Firmware 3.0 or newer. Default is disabled.  
                        'Write at thresholds to enable/disable the sending of the Angle with Level, Force, etc. Format: "<angle_enable,x> Where x specifies n = disable or y = enable. 
                        'Examples: "<angle_enable,y>, <angle_enable,n> 
                        ChkEnableAngle.Checked = False
                        ' Here angle sending is turned off once, and CheckTimeSync runs only after
                        ' that ACK. A failure saves AngleEnable as False and exits before the time
                        ' sync.
                        Thread.Sleep(1000)

                        serialCOMDiscover.Write("<angle_enable,n>")
                        Thread.Sleep(4000)

                        strDataCOM1 = serialCOMDiscover.ReadExisting()
                        If strDataCOM1.Contains(vbAck) Then
                            lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()

                            My.Settings.AngleEnable = False
                            My.Settings.Save()
                        Else
                            Me.Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                            Application.DoEvents()
                            My.Settings.AngleEnable = False
                            My.Settings.Save()
                            UserControl11.Visible = False
                            Exit Sub
                        End If
                        '8. Timesync
                        CheckTimeSync()


                        Application.DoEvents()
                        ' Last progress step. With firmware other than "4.9", rrr is 90 here.
                        rrr += 10
                        UserControl11.rr = rrr
                        UserControl11.Invalidate()
                        UserControl11.Update()
                        UserControl11.Refresh()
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
                        Me.Cursor = Cursors.Default
                    Else
                        ' A reply too short for the indexes read below stops TmrCheckBatt and
                        ' exits, leaving the controls unchanged, as in the other branch.
                        TmrCheckBatt.Enabled = False
                        pnlEditBottom.Visible = True
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Default loaded correctly. Please reload Gauge settings."
                        Application.DoEvents()
                        Me.Cursor = Cursors.Default
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' Repeats the inner block's success messages and hides UserControl11.
                ' TSButtonUplaod_Click then runs with Nothing for both arguments, so any use of
                ' sender or e there sees Nothing.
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
                Me.Cursor = Cursors.Default
                UserControl11.Visible = False

                'Send the interface updates back down
                TSButtonUplaod_Click(Nothing, Nothing)
            End If


        Catch ex As Exception
            ' Any exception lands here, whether from the port or from indexing a short or
            ' malformed reply. The cursor and status panel are reset, but the toolstrip buttons
            ' are not enabled. The status message is fixed and does not include the exception's
            ' text.
            UserControl11.Visible = False
            Me.Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "Issue with sending the Default command."
            Application.DoEvents()
        End Try
    End Sub

End Class
