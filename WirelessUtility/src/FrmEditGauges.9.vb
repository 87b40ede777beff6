Imports System.Threading

Imports System.Windows.Forms.DataVisualization.Charting
Imports Infragistics.Win.UltraWinEditors
Imports System.Net.Sockets

Partial Public Class FrmEditGauges
    Inherits Form

    ''' <summary>
    ''' Guards TSButtonUplaod_Click against running inside itself. The handler calls
    ''' Application.DoEvents many times, and a click on the upload button that is queued at one of
    ''' those calls would start a second upload on the same port while the first is still waiting
    ''' for replies, mixing the two command streams and their ACKs. The flag is set and cleared only
    ''' in that handler, on the UI thread, so a plain Boolean is enough.
    ''' </summary>
    Private _uploadInProgress As Boolean

#Region "Upload EDIT SCREEN Items to G_Force"

    ''' <summary>
    ''' Pushes every setting on the edit screen to the gauge over serialCOMDiscover, one command at
    ''' a time, and stops at the first command the gauge does not acknowledge. Everything runs on
    ''' the UI thread, and the sleeps below block it, so the handler pumps messages and forces
    ''' repaints by hand. Settings accepted before a failure are not rolled back.
    ''' </summary>
    Private Sub TSButtonUplaod_Click(sender As Object, e As EventArgs) Handles TSButtonUplaod.Click
        ' These five hold the one-letter codes built from combo text. As locals declared without a
        ' value, they start as Nothing on every click, so a code chosen in an earlier upload never
        ' carries into this one. When the text matches none of the listed strings, the command
        ' goes out with an empty value.
        Dim ForceUnit As String
        Dim VelocityUNit As String
        Dim Parameters As String
        Dim Mode As String
        Dim WorkLabel As String
        ' Commarray0 to Commarray5 hold the letter and y/n pairs for display and send. Their "0"
        ' starting values are always replaced before anything is written.
        Dim Commarray0 As String = "0"
        Dim Commarray1 As String = "0"
        Dim Commarray2 As String = "0"
        Dim Commarray3 As String = "0"

        Dim Commarray4 As String = "0"
        Dim Commarray5 As String = "0"

        ' Each of these on/off values is set by an If and Else on one checkbox, so every case
        ' gives it a value before it is written. No control state can leave them empty, unlike the
        ' combo-based codes above.
        Dim DescriptionONOFF As String
        Dim GaugeCOMsONOFF As String
        Dim GaugeIDONOFF As String
        Dim GaugeTOUT As String
        Dim Velocity_Only As String
        ' GaugeRange is only set from cboGaugeRange in AUDIT mode. Otherwise it stays 0 and is
        ' never sent.
        Dim GaugeRange As Double
        Dim ProgressUpload As Integer


        ' The test sits before the Try on purpose. A nested call rejected here returns without
        ' running the Finally block, so it neither clears the flag nor turns TmrCheckBatt back on
        ' while the outer upload is still sending.
        If _uploadInProgress Then Exit Sub
        ' From here on the flag is cleared only in Finally. Because it is set just before the Try,
        ' an exception thrown by any later statement still reaches the Finally block and releases
        ' the guard, so a crash cannot leave the button dead.
        _uploadInProgress = True

        ' Exit Sub inside a Try or Catch still runs Finally, so each of the many early returns
        ' below re-enables TmrCheckBatt and clears _uploadInProgress without repeating that code.
        ' The panel colour, the icon and UserControl11 are not handled there, which is why every
        ' exit sets them itself.
        Try

            ' Every way out of this handler sets the cursor back to Default: success, a refused
            ' command, the AUDIT finish and the Catch block. Any new exit path needs the same
            ' line.
            Me.Cursor = Cursors.WaitCursor

            ' Status colours used throughout: a LightGreen panel with the ok icon for progress and
            ' success, and Tomato with the cancel icon for a failed step. The label text is the
            ' only thing that names the step.
            lblGaugeEditScreenPageStatusText.Text = "Please wait updating G-Force Parameters..........."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True

            ' DoEvents lets the label and panel paint before the first blocking sleep. It also
            ' handles queued user input, so clicks made during the upload are processed at each of
            ' these calls.
            Application.DoEvents()

            ' TmrCheckBatt stays off while commands are in flight. It is switched back on in the
            ' Finally block, whichever way the handler is left.
            TmrCheckBatt.Enabled = False

            ' False selects the path where each command gets a 4 s reply window and, for most
            ' commands, one retry. True selects the path with 1 to 2 s windows and a single
            ' attempt each. Both paths send the same command names but in a different order: desc
            ' goes early here and last there, and AUDIT is handled differently.
            If USBConnectionActive = False Then

                ' UserControl11 is visible only while an upload runs. Every exit below hides it
                ' again: success, a refused command, the AUDIT finish and the Catch block. A new
                ' exit path must do the same, or the control stays on screen after the handler
                ' returns.
                UserControl11.Visible = True

                Application.DoEvents()

                ' Clears anything left from earlier traffic, so an ACK byte already waiting in the
                ' buffer cannot be taken as the reply to the first command.
                serialCOMDiscover.DiscardInBuffer()
                ' Discarding the output side as well means nothing still queued from earlier
                ' traffic is sent ahead of the timeout command.
                serialCOMDiscover.DiscardOutBuffer()

                ' ProgressUpload starts at 0 on each click and grows by 10 per step. On this path
                ' it reaches 100 (ten steps) only when the version check passes and the mode is
                ' not AUDIT. With "4.9" it ends at 70. AUDIT stops at 80, or at 50 with "4.9".
                ProgressUpload = ProgressUpload + 10
                ' The UI thread is about to sleep again, so the control is made to repaint now
                ' instead of waiting for the message loop. The same three calls follow every
                ' change to ProgressUpload.
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                ' On this path the list gets only three entries at most: this line, the timeout OK
                ' line and the final "All Commands Loaded" line. Every other step reports through
                ' the status label alone, and a failed step adds nothing to the list, so the list
                ' cannot show where an upload stopped.
                LstStatusWindow.Items.Add("Wireless Connection Open.")

                ' strDataCOM1 is declared outside this method, so the last reply read stays in it
                ' after the handler returns. Each String.Empty assignment is replaced by the next
                ' ReadExisting before any ACK test looks at it.
                strDataCOM1 = String.Empty
                ' Commands are written as "<name,value>" with no line ending. cboTimeout.Text goes
                ' out as typed, so "30" is sent as "<timeout,30>". The text is not checked for
                ' being numeric.
                serialCOMDiscover.Write("<timeout," + cboTimeout.Text + ">")
                ' ReadExisting returns at once with whatever is buffered, so this fixed sleep is
                ' the whole reply window, and an ACK arriving after 4 s is not seen by this read.
                ' If every first attempt is acknowledged, the sleeps on the full non-AUDIT path
                ' here still take 77 s: 18 commands at 4 s plus five 1 s pauses.
                System.Threading.Thread.Sleep(4000)
                ' ReadExisting never waits, so an empty string here just means no byte arrived
                ' during the sleep. An empty reply and a reply without an ACK are handled the same
                ' way: both go to the retry.
                strDataCOM1 = serialCOMDiscover.ReadExisting

                ' vbAck is the ASCII ACK control character. The test passes if an ACK appears
                ' anywhere in what was read. No other byte of the reply is checked, so any reply
                ' that contains an ACK counts as success for this command.
                If strDataCOM1.Contains(vbAck) Then
                    ' Added only when the first attempt is acknowledged. A success on the retry
                    ' below sets the same label text but adds no list entry. The label text is
                    ' identical in both cases, so the screen does not show that a retry was
                    ' needed.
                    LstStatusWindow.Items.Add("TimeOut Command.. - OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Time Out Parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    ' Without this call the new label text and colours would not appear until the
                    ' next sleep had ended, because the 1 s and 4 s sleeps keep the UI thread from
                    ' painting.
                    Application.DoEvents()
                Else
                    ' One retry: a 1 s pause, the same command again, and another 4 s window. A
                    ' command that never gets an ACK therefore costs 9 s before the upload stops.
                    ' The buffer is not cleared before the resend, so a late ACK to the first send
                    ' is accepted here.
                    System.Threading.Thread.Sleep(1000)
                    ' The resend is the same string as the first attempt. cboTimeout.Text is read
                    ' again, but nothing between the two writes processes input, so the text
                    ' cannot have changed. If the first copy did reach the gauge and only its ACK
                    ' was late, the gauge receives the command twice.
                    serialCOMDiscover.Write("<timeout," + cboTimeout.Text + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Time Out Parameter were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        ' Each failure block follows the same order: default cursor, Tomato panel,
                        ' cancel icon, a message naming the command, UserControl11 hidden, then
                        ' leave.
                        Cursor = Cursors.Default

                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        ' The status label is the only place a failure is reported, and the
                        ' message names the step by its display text. UserControl11 is hidden
                        ' right after, so the progress reached by the failed upload is not left on
                        ' screen.
                        lblGaugeEditScreenPageStatusText.Text = "The Time Out command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        ' Leaving here skips every later command. Values the gauge acknowledged
                        ' before this point stay sent; nothing is undone.
                        Exit Sub
                    End If
                End If

                ' The pause before the discard lets trailing bytes of the previous reply arrive.
                ' The discard then removes them, and the next ACK test sees only the reply to the
                ' next command.
                System.Threading.Thread.Sleep(1000)
                ' DiscardInBuffer drops only bytes already received. Anything the gauge sends
                ' after this call is still picked up by the next ReadExisting and tested as the
                ' reply to the next command.
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty
                ' Only the exact texts "N" and "Lbf" set a code, "m" and "e". For any other text
                ' ForceUnit is never assigned, and concatenating a Nothing string gives
                ' "<f_units,>".
                If cboForceUnits.Text = "N" Then
                    ForceUnit = "m"
                End If
                If cboForceUnits.Text = "Lbf" Then
                    ForceUnit = "e"
                End If
                ' With the mapping above, "Lbf" produces "<f_units,e>" and "N" produces
                ' "<f_units,m>". The retry below reuses ForceUnit without reading the combo again,
                ' so both attempts send the same letter.
                serialCOMDiscover.Write("<f_units," + ForceUnit + ">")
                System.Threading.Thread.Sleep(4000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                ' Every command on this path uses this same shape: one ACK test, a 1 s pause and
                ' resend, a second ACK test, then the failure block. Only the command string and
                ' the label texts change from step to step.
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    'TRY THIS AGAIN
                    System.Threading.Thread.Sleep(1000)
                    ' Worked timing: if the timeout command is acknowledged at once but f_units
                    ' never is, the user waits 4 s, then 1 s, then 4 s, 1 s and 4 s for the two
                    ' f_units attempts, 14 s in all, before the Tomato status appears.
                    serialCOMDiscover.Write("<f_units," + ForceUnit + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Parameters were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        ' Cursor here is the same form property that was set through Me.Cursor at
                        ' the start, so this undoes the wait cursor.
                        Cursor = Cursors.Default

                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        ' The same text, "The Force command was not received", is also used when
                        ' the force display or force send command fails later on. The message
                        ' alone does not tell these three steps apart.
                        lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                System.Threading.Thread.Sleep(1000)
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                ' "m/sec" maps to "m" and "fps(e)" to "e". The match is exact, so renaming a combo
                ' item changes what is sent. Other text sends an empty value.
                If cboVelocityUnits.Text = "m/sec" Then
                    VelocityUNit = "m"
                End If
                If cboVelocityUnits.Text = "fps(e)" Then
                    VelocityUNit = "e"
                End If
                serialCOMDiscover.Write("<v_units," + VelocityUNit + ">")
                System.Threading.Thread.Sleep(4000)
                ' The velocity reply is read the same way as the others: one ReadExisting after
                ' the fixed sleep, with no loop that waits for more bytes.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    'TRY THIS AGAIN
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<v_units," + VelocityUNit + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Parameters were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default

                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        ' This text is reused when the velocity send command fails later on, so
                        ' the two failures look the same on screen.
                        lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' Steps are not one per command. This one follows the force and velocity unit
                ' commands together, and the first step was counted before the timeout command was
                ' even sent, so a refused timeout command still leaves one step drawn until
                ' UserControl11 is hidden.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                System.Threading.Thread.Sleep(1000)
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty
                If cboParameters.Text = "Work" Then
                    Parameters = "w"
                End If
                If cboParameters.Text = "Force" Then
                    Parameters = "f"
                End If
                If cboParameters.Text = "Velocity" Then
                    Parameters = "v"
                End If
                serialCOMDiscover.Write("<parameter," + Parameters + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then

                    lblGaugeEditScreenPageStatusText.Text = "G-Force parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    'TRY THIS AGAIN
                    System.Threading.Thread.Sleep(1000)
                    ' Parameters is not rebuilt before the resend, so both attempts send the
                    ' letter chosen above.
                    serialCOMDiscover.Write("<parameter," + Parameters + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then

                        lblGaugeEditScreenPageStatusText.Text = "G-Force parameters were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Parameters command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                System.Threading.Thread.Sleep(1000)
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty
                ' Description is sent as "1" or "0", while the other on/off settings use "y" and
                ' "n".
                If (chkDescriptionONOFF.Checked = True) Then
                    DescriptionONOFF = "1"
                ElseIf (chkDescriptionONOFF.Checked = False) Then
                    DescriptionONOFF = "0"
                End If
                serialCOMDiscover.Write("<desc," + DescriptionONOFF + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Description parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    'TRY THIS AGAIN
                    System.Threading.Thread.Sleep(1000)
                    ' The desc retry follows the same rule as the others: same string, no discard
                    ' first, and a late ACK from the first copy is accepted.
                    serialCOMDiscover.Write("<desc," + DescriptionONOFF + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Description parameter were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Description command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' This step follows the first desc pass only. The second pass below has its own
                ' step, so desc accounts for two of the ten steps on this path.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()


                ' desc is sent a second time with the same value. This pass updates
                ' lblDescriptionONOFF; the first pass above only uploads. Both passes must be
                ' acknowledged for the upload to go on.
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                ' The checkbox is read again here rather than reusing DescriptionONOFF from the
                ' first pass. A change made during the DoEvents call after the first pass is
                ' therefore sent on this pass. lblDescriptionONOFF and, when the box is checked,
                ' the status text change before anything is written, so they show the checkbox
                ' state even if the gauge then refuses the command.
                If (chkDescriptionONOFF.Checked = True) Then
                    DescriptionONOFF = "1"
                    lblDescriptionONOFF.Text = "<ON>"
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge description is active.............."
                Else
                    DescriptionONOFF = "0"
                    lblDescriptionONOFF.Text = "<OFF>"
                End If
                serialCOMDiscover.Write("<desc," + DescriptionONOFF + ">")
                ' When the box is clear, the "not active" status text is set just after the write
                ' instead of before it. The same line runs again before the resend below.
                If chkDescriptionONOFF.Checked = False Then lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge description is not active.............."
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' An ACK here leaves the status label on the active or not-active text set above,
                ' not on an "uploaded correctly" message as for the other commands.
                If strDataCOM1.Contains(vbAck) Then
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    'TRY THIS AGAIN
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<desc," + DescriptionONOFF + ">")
                    If chkDescriptionONOFF.Checked = False Then lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge description is not active.............."
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Gauge description command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If
                ' Progress here counts the second desc pass.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                ' This is an exact string comparison on element 1 of _BLEAppArrayMessageINFO.
                ' mode, work_label, ack_req and gid are sent only when that element is not the
                ' text "4.9", so "4.90" counts as different. A missing array or element throws and
                ' ends in the Catch block.
                If _BLEAppArrayMessageINFO(1) <> "4.9" Then
                    ' If element 1 holds Nothing, Visual Basic compares it as an empty string, so
                    ' the test above is True and these four commands are sent.
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty
                    ' The four mode texts map to "b", "l", "a" and "d". Other text leaves Mode
                    ' unassigned, and the command goes out as "<mode,>".
                    If cboMode.Text = "BASIC" Then
                        Mode = "b"
                    End If
                    If cboMode.Text = "INLINE" Then
                        Mode = "l"
                    End If
                    If cboMode.Text = "AUDIT" Then
                        Mode = "a"
                    End If
                    If cboMode.Text = "DATA COLLECT" Then
                        Mode = "d"
                    End If
                    serialCOMDiscover.Write("<mode," + Mode + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting

                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge Mode were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        ' Worked timing: with every earlier command acknowledged on its first try,
                        ' the mode step starts 28 s after the click, covering five 4 s windows for
                        ' timeout, f_units, v_units, parameter and the first desc, four 1 s
                        ' pauses, and the second desc window. A mode command that is never
                        ' acknowledged then adds 9 s, so the failure shows after 37 s.
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<mode," + Mode + ">")
                        System.Threading.Thread.Sleep(4000)
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        If strDataCOM1.Contains(vbAck) Then
                            lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge Mode were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()
                        Else
                            Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The Gauge Mode command was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub
                        End If
                    End If
                    ' This step and the next two are inside the version check, which is why a
                    ' "4.9" gauge ends three steps short on this path.
                    ProgressUpload = ProgressUpload + 10
                    UserControl11.rr = ProgressUpload
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty
                    ' The texts must match the combo items exactly, parentheses and spacing
                    ' included: "Nm (Newton Meters)" gives "n" and "J (Joules)" gives "j".
                    If cboWorkLabel.Text = "Nm (Newton Meters)" Then
                        ' Text that is neither item, including an empty combo, leaves WorkLabel as
                        ' Nothing, and the command goes out as "<work_label,>".
                        WorkLabel = "n"
                    End If

                    If cboWorkLabel.Text = "J (Joules)" Then
                        WorkLabel = "j"
                    End If

                    serialCOMDiscover.Write("<work_label," + WorkLabel + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Work Label were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        'TRY THIS AGAIN
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<work_label," + WorkLabel + ">")
                        System.Threading.Thread.Sleep(4000)
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        If strDataCOM1.Contains(vbAck) Then
                            lblGaugeEditScreenPageStatusText.Text = "G-Force Work Label were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()
                        Else
                            Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The Work Label command was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub
                        End If
                    End If

                    ProgressUpload = ProgressUpload + 10
                    UserControl11.rr = ProgressUpload
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty
                    ' lblGaugeCOMONOFF is set from the checkbox before the gauge answers. It shows
                    ' the requested value even when this command is then refused.
                    If (ChkGaugeCOM.Checked = True) Then
                        GaugeCOMsONOFF = "y"
                        lblGaugeCOMONOFF.Text = "<ON>"
                    Else
                        GaugeCOMsONOFF = "n"
                        lblGaugeCOMONOFF.Text = "<OFF>"
                    End If
                    ' The ack_req value comes from ChkGaugeCOM, read just above. The resend below
                    ' reuses GaugeCOMsONOFF as it stands.
                    serialCOMDiscover.Write("<ack_req," + GaugeCOMsONOFF + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge COMs were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<ack_req," + GaugeCOMsONOFF + ">")
                        System.Threading.Thread.Sleep(4000)
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        If strDataCOM1.Contains(vbAck) Then
                            lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge COMs were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()
                        Else
                            Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The Gauge COMs command was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub
                        End If
                    End If

                    ' Progress here counts ack_req alone.
                    ProgressUpload = ProgressUpload + 10
                    UserControl11.rr = ProgressUpload
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty
                    ' lblGaugeID and the status text change before the reply, so they show the
                    ' checkbox state, not a setting the gauge has confirmed.
                    If (chkGaugeID.Checked = True) Then
                        GaugeIDONOFF = "y"
                        lblGaugeID.Text = "<ON>"
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge ID is now active.............."
                    Else
                        GaugeIDONOFF = "n"
                        lblGaugeID.Text = "<OFF>"
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge ID is not active.............."
                    End If
                    ' On an ACK this step leaves the status label on the active or not-active text
                    ' set above. The other path sets that text only after the ACK, choosing it
                    ' from the checkbox at that moment.
                    serialCOMDiscover.Write("<gid," + GaugeIDONOFF + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        ' A gid command that is never acknowledged costs the same 9 s as every
                        ' other retried command on this path.
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<gid," + GaugeIDONOFF + ">")
                        System.Threading.Thread.Sleep(4000)
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        If strDataCOM1.Contains(vbAck) Then
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()
                        Else
                            Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The Gauge ID command was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub
                        End If
                    End If
                End If

                ' This step is outside the version check, so it counts on every path through this
                ' branch.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                ' vel_only is sent whatever the version. Unlike the commands before it on this
                ' path, it gets a single attempt with no retry.
                If (chkVelocityONLY.Checked = True) Then
                    ' With chkVelocityONLY clear, the command is "<vel_only,n>".
                    Velocity_Only = "y"
                Else
                    Velocity_Only = "n"
                End If
                serialCOMDiscover.Write("<vel_only," + Velocity_Only + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' With no retry, a missing ACK here ends the upload after a single 4 s window
                ' instead of the 9 s that the earlier commands allow.
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Only was uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Velocity Only command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' The test uses cboMode.Text, not what was sent, so it runs even when the version
                ' check skipped the mode command. In AUDIT the upload ends inside this block.
                ' Display, send and angle commands are not sent, and the saved angle settings stay
                ' as they were.
                If cboMode.Text = "AUDIT" Then
                    ' This discard clears what is left of the vel_only reply before the range
                    ' command is written.
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty

                    ' Empty text leaves GaugeRange at 0, so "<range,0>" is sent. Non-numeric text
                    ' makes CDbl throw, which goes to the Catch block before anything is written.
                    If Not cboGaugeRange.Text = String.Empty Then
                        ' CDbl reads the text with the current culture, while the value is written
                        ' with the invariant culture. A decimal comma typed on a machine whose
                        ' culture uses one therefore goes out with a point.
                        GaugeRange = CDbl(cboGaugeRange.Text)
                    End If
                    ' The value is formatted with the invariant culture, so 12.5 goes out as
                    ' "<range,12.5>" whatever the local decimal separator is.
                    serialCOMDiscover.Write("<range," + GaugeRange.ToString(System.Globalization.CultureInfo.InvariantCulture) + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Range was uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        'try Again
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<range," + GaugeRange.ToString(System.Globalization.CultureInfo.InvariantCulture) + ">")
                        System.Threading.Thread.Sleep(4000)
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        If strDataCOM1.Contains(vbAck) Then
                            lblGaugeEditScreenPageStatusText.Text = "G-Force Range was uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()
                        Else
                            Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The Range command was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub
                        End If
                    End If

                    ' AUDIT success ends here with the same final status text as the full path,
                    ' but without the "All Commands Loaded" list entry.
                    UserControl11.Visible = False
                    Cursor = Cursors.Default
                    lblGaugeEditScreenPageStatusText.Text = "All G-Force Gauge Parameters loaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True

                    ' TmrCheckBatt is enabled here and again by the Finally block. The second
                    ' assignment changes nothing, and removing this line would not leave the timer
                    ' off.
                    TmrCheckBatt.Enabled = True
                    Exit Sub
                End If

                ' Reached only when the mode is not AUDIT.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                ' display and send take a two-part value, a letter then y or n: "v,y" gives
                ' "<display,v,y>". Velocity, force and work are each set by their own command.
                If (chkVelocityDisplay.Checked = True) Then
                    ' Commarray3 holds the velocity display pair. With chkVelocityDisplay clear
                    ' the command is "<display,v,n>".
                    Commarray3 = "v,y"
                Else
                    Commarray3 = "v,n"
                End If
                ' The four display and send commands here have no 1 s pause in front of them, so
                ' each adds only its 4 s window to the total when acknowledged first time.
                serialCOMDiscover.Write("<display," + Commarray3 + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then

                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<display," + Commarray3 + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Display parameters were uploaded correctly."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Display command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' send uses the same letter-comma-y/n form as display: with chkVelocitySend clear
                ' this writes "<send,v,n>".
                If (chkVelocitySend.Checked = True) Then
                    Commarray4 = "v,y"
                Else
                    Commarray4 = "v,n"
                End If
                'WIRELESS
                serialCOMDiscover.Write("<send," + Commarray4 + ">")

                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<send," + Commarray4 + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Send parameters were uploaded correctly."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' The force display pair "f,y" or "f,n" follows the velocity pair; each letter
                ' needs its own acknowledged command.
                If (chkForceDisplay.Checked = True) Then
                    ' Commarray1 holds the force display pair, read from chkForceDisplay when this
                    ' line runs.
                    Commarray1 = "f,y"
                Else
                    Commarray1 = "f,n"
                End If
                serialCOMDiscover.Write("<display," + Commarray1 + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<display," + Commarray1 + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Display parameters were uploaded correctly."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' Commarray5 holds the force send pair. With chkForceSend checked the command is
                ' "<send,f,y>".
                If (chkForceSend.Checked = True) Then
                    Commarray5 = "f,y"
                Else
                    Commarray5 = "f,n"
                End If
                serialCOMDiscover.Write("<send," + Commarray5 + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<send," + Commarray5 + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Send parameters were uploaded correctly."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' This step counts the four display and send commands for velocity and force
                ' together.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                ' Commarray0 is built here but written only after the angle command below. The
                ' angle step sits between the force send and the work display.
                If (chkWorkDisplay.Checked = True) Then
                    Commarray0 = "w,y"
                Else
                    Commarray0 = "w,n"
                End If

                ' Three cases: angle on without retest sends "x", angle on with retest sends "y",
                ' and anything else sends "n". Each case gets one attempt after a 1 s pause, with
                ' no retry.
                If ChkEnableAngle.Checked = True And ChkAngleRestest.Checked = False Then
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<angle_enable,x>")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                        'Save parameter
                        My.Settings.AngleEnable = True
                        My.Settings.AngleAutoRetest = False
                        My.Settings.Save()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                ElseIf ChkEnableAngle.Checked = True And ChkAngleRestest.Checked = True Then
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<angle_enable,y>")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter and Auto Retest were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                        'Save parameter
                        My.Settings.AngleEnable = True
                        My.Settings.AngleAutoRetest = True
                        My.Settings.Save()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                Else
                    ' Reached whenever ChkEnableAngle is clear, whatever ChkAngleRestest shows.
                    ' The auto-retest box has no effect without the enable box, and
                    ' AngleAutoRetest is saved as False in this case.
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<angle_enable,n>")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                        'Save parameter
                        My.Settings.AngleEnable = False
                        My.Settings.AngleAutoRetest = False
                        My.Settings.Save()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' The value comes from Commarray0, built before the angle step. chkWorkDisplay is
                ' read there, not here.
                serialCOMDiscover.Write("<display," + Commarray0 + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<display," + Commarray0 + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Work Display parameters were uploaded correctly."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        ' "The Work command" text is shared with the work send failure below, so
                        ' the two look the same on screen.
                        lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' Last command on this path. On an ACK, control falls through to the shared
                ' success block after the branch.
                If (chkWorkSend.Checked = True) Then
                    Commarray2 = "w,y"
                Else
                    Commarray2 = "w,n"
                End If
                serialCOMDiscover.Write("<send," + Commarray2 + ">")
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' On this path an ACK on the work send is the only way control reaches the final
                ' success block in non-AUDIT mode.
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<send," + Commarray2 + ">")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Work Send parameters were uploaded correctly."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

            Else
                ' On this path there are no retries, and the reply windows are 1 to 2 s, except 4
                ' s for the angle command. An ACK arriving after its window fails the step at
                ' once. If every step is acknowledged, the sleeps here take about 34 s on the
                ' non-AUDIT path when the version check passes.
                UserControl11.Visible = True
                Application.DoEvents()

                ' The first step is counted before the timeout command is written, as on the other
                ' path. A refused timeout command still leaves it drawn until UserControl11 is
                ' hidden.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                'Clear serial Buffers
                LstStatusWindow.Items.Add("Wireless Connection Open.")
                ' The discard comes right after the list entry with no pause, so it clears only
                ' what is already buffered when the upload starts.
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty
                ' The string is built exactly as on the other path. Only the reply handling around
                ' it differs.
                serialCOMDiscover.Write("<timeout," + cboTimeout.Text + ">")
                ' The reply window here is 2 s instead of 4 s, with a single attempt.
                System.Threading.Thread.Sleep(2000)
                strDataCOM1 = serialCOMDiscover.ReadExisting

                If strDataCOM1.Contains(vbAck) Then
                    ' On this path each acknowledged command adds its own "..- OK" line to the
                    ' list, except the angle command. The last entry therefore shows the last step
                    ' that succeeded, angle aside.
                    LstStatusWindow.Items.Add("TimeOut Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Time Out Parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    ' No retry here. A timeout command that is not acknowledged ends the upload
                    ' after about 2 s, against 9 s on the other path.
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Time Out command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' A 1 s pause between commands before the progress step and the next discard.
                System.Threading.Thread.Sleep(1000)
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty
                If cboForceUnits.Text = "N" Then
                    ForceUnit = "m"
                End If
                If cboForceUnits.Text = "Lbf" Then
                    ForceUnit = "e"
                End If
                ' ForceUnit is mapped exactly as on the other path, so "Lbf" sends "<f_units,e>"
                ' here too, and unmatched text sends an empty value.
                serialCOMDiscover.Write("<f_units," + ForceUnit + ">")
                System.Threading.Thread.Sleep(2000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                If strDataCOM1.Contains(vbAck) Then
                    LstStatusWindow.Items.Add("Force Units Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    ' Every failure block on this path is the same as the final failure branch on
                    ' the other path, only without a retry before it.
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If


                System.Threading.Thread.Sleep(1000)
                ' This step follows only the force units command. The velocity units and parameter
                ' commands after it get no step of their own on this path.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                If cboVelocityUnits.Text = "m/sec" Then
                    VelocityUNit = "m"
                End If
                If cboVelocityUnits.Text = "fps(e)" Then
                    VelocityUNit = "e"
                End If

                ' Same exact-text mapping as on the other path: "m/sec" gives "<v_units,m>".
                serialCOMDiscover.Write("<v_units," + VelocityUNit + ">")
                System.Threading.Thread.Sleep(2000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                If strDataCOM1.Contains(vbAck) Then
                    LstStatusWindow.Items.Add("Velocity Units Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub

                End If

                System.Threading.Thread.Sleep(1000)
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty
                If cboParameters.Text = "Work" Then
                    Parameters = "w"
                End If
                If cboParameters.Text = "Force" Then
                    Parameters = "f"
                End If
                If cboParameters.Text = "Velocity" Then
                    Parameters = "v"
                End If
                serialCOMDiscover.Write("<parameter," + Parameters + ">")
                System.Threading.Thread.Sleep(2000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                If strDataCOM1.Contains(vbAck) Then
                    LstStatusWindow.Items.Add("Parameters Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Parameters command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub

                End If
                System.Threading.Thread.Sleep(1000)


                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                ' Same exact "4.9" test as on the other path. Here vel_only and the AUDIT range
                ' command also sit inside it, so with "4.9" neither is sent.
                If _BLEAppArrayMessageINFO(1) <> "4.9" Then
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty

                    If cboMode.Text = "BASIC" Then
                        Mode = "b"
                    End If
                    If cboMode.Text = "INLINE" Then
                        Mode = "l"
                    End If
                    If cboMode.Text = "AUDIT" Then
                        Mode = "a"
                    End If
                    If cboMode.Text = "DATA COLLECT" Then
                        Mode = "d"
                    End If

                    serialCOMDiscover.Write("<mode," + Mode + ">")
                    ' The commands inside the version block get only a 1 s window.
                    System.Threading.Thread.Sleep(1000)

                    strDataCOM1 = serialCOMDiscover.ReadExisting

                    ' Worked timing: with every earlier command acknowledged, the mode reply is
                    ' tested 13 s after the click. That is 12 s for the four earlier commands and
                    ' their pauses (2 s windows and 1 s gaps), then this 1 s window.
                    If strDataCOM1.Contains(vbAck) Then
                        LstStatusWindow.Items.Add("Mode Command..- OK")
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge Mode were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()

                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Gauge Mode command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                    ' This step follows only the mode command. work_label has none, and the next
                    ' step waits until ack_req is acknowledged.
                    ProgressUpload = ProgressUpload + 10
                    UserControl11.rr = ProgressUpload
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty

                    If cboWorkLabel.Text = "Nm (Newton Meters)" Then
                        WorkLabel = "n"
                    End If
                    If cboWorkLabel.Text = "J (Joules)" Then
                        WorkLabel = "j"
                    End If
                    ' The work label texts must match the combo items exactly, as on the other
                    ' path. Any other text sends "<work_label,>".
                    serialCOMDiscover.Write("<work_label," + WorkLabel + ">")
                    System.Threading.Thread.Sleep(1000)

                    strDataCOM1 = serialCOMDiscover.ReadExisting

                    If strDataCOM1.Contains(vbAck) Then
                        LstStatusWindow.Items.Add("Work Label Command..- OK")
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Work Label were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()

                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Work Label command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub

                    End If

                    ' No progress step and no pause come between the work_label reply and this
                    ' discard, so the discard runs as soon as the ACK test passes.
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty

                    If (ChkGaugeCOM.Checked = True) Then
                        GaugeCOMsONOFF = "y"
                        lblGaugeCOMONOFF.Text = "<ON>"
                    Else
                        GaugeCOMsONOFF = "n"
                        lblGaugeCOMONOFF.Text = "<OFF>"
                    End If
                    ' lblGaugeCOMONOFF is set just above from the checkbox, before this write, so
                    ' it shows the requested value even if the command is then refused.
                    serialCOMDiscover.Write("<ack_req," + GaugeCOMsONOFF + ">")
                    System.Threading.Thread.Sleep(1000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting

                    If strDataCOM1.Contains(vbAck) Then
                        LstStatusWindow.Items.Add("Gauge Response Command..- OK")
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Gauge COMs were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()

                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Gauge COMs command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub

                    End If

                    ProgressUpload = ProgressUpload + 10
                    UserControl11.rr = ProgressUpload
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()

                    strDataCOM1 = String.Empty

                    If (chkGaugeID.Checked = True) Then
                        GaugeIDONOFF = "y"
                        lblGaugeID.Text = "<ON>"
                    Else
                        GaugeIDONOFF = "n"
                        lblGaugeID.Text = "<OFF>"
                    End If
                    serialCOMDiscover.Write("<gid," + GaugeIDONOFF + ">")
                    System.Threading.Thread.Sleep(1000)

                    strDataCOM1 = serialCOMDiscover.ReadExisting

                    If strDataCOM1.Contains(vbAck) Then
                        LstStatusWindow.Items.Add("Gauge ID Command..- OK")
                        ' Here the status text is chosen only after the ACK, from chkGaugeID as it
                        ' is at that moment, whereas the other path sets it before sending. If gid
                        ' fails, the label goes straight to the failure message.
                        lblGaugeEditScreenPageStatusText.Text = If(chkGaugeID.Checked, "G-Force Gauge ID is now active..............", "G-Force Gauge ID is not active..............")
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()

                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Gauge ID command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub

                    End If

                    ' On this path vel_only is inside the version check, so a "4.9" gauge is never
                    ' sent it. On the other path it is sent either way.
                    If (chkVelocityONLY.Checked = True) Then
                        Velocity_Only = "y"
                    Else
                        Velocity_Only = "n"
                    End If
                    serialCOMDiscover.Write("<vel_only," + Velocity_Only + ">")
                    System.Threading.Thread.Sleep(1000)

                    strDataCOM1 = serialCOMDiscover.ReadExisting

                    If strDataCOM1.Contains(vbAck) Then
                        LstStatusWindow.Items.Add("Gauge Velocity Command..- OK")
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Only was uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()

                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The Velocity Only command was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub

                    End If
                    ' This step counts gid and vel_only together.
                    ProgressUpload = ProgressUpload + 10
                    UserControl11.rr = ProgressUpload
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    ' Unlike the other path, AUDIT does not end the upload here. After range, the
                    ' display, send, angle and desc commands still follow. range is sent only when
                    ' the version check above passed.
                    If cboMode.Text = "AUDIT" Then
                        serialCOMDiscover.DiscardInBuffer()
                        serialCOMDiscover.DiscardOutBuffer()

                        strDataCOM1 = String.Empty

                        ' Same rules as on the other path: empty text sends 0, non-numeric text
                        ' throws into the Catch block, and the value is formatted with the
                        ' invariant culture.
                        If Not cboGaugeRange.Text = "" Then
                            GaugeRange = CDbl(cboGaugeRange.Text)
                        End If
                        serialCOMDiscover.Write("<range," + GaugeRange.ToString(System.Globalization.CultureInfo.InvariantCulture) + ">")
                        ' The range command gets 2 s here. With every step acknowledged on the
                        ' first try, AUDIT on this path adds these 2 s to the total: 36 s instead
                        ' of 34 s.
                        System.Threading.Thread.Sleep(2000)

                        strDataCOM1 = serialCOMDiscover.ReadExisting

                        If strDataCOM1.Contains(vbAck) Then
                            LstStatusWindow.Items.Add("Gauge Range Command..- OK")
                            lblGaugeEditScreenPageStatusText.Text = "G-Force Range Parameters were uploaded correctly.............."
                            pnlEditBottom.BackColor = Color.LightGreen
                            PicOK.Image = My.Resources.icons8_ok_40
                            PicOK.Visible = True
                            Application.DoEvents()

                        Else
                            Cursor = Cursors.Default
                            pnlEditBottom.BackColor = Color.Tomato
                            PicOK.Image = My.Resources.icons8_cancel_40
                            PicOK.Visible = True
                            lblGaugeEditScreenPageStatusText.Text = "The Range command was not received. Please try again."
                            Application.DoEvents()
                            UserControl11.Visible = False
                            Exit Sub

                        End If
                    End If
                End If
                ' Progress on this path takes nine steps: 90 when the version check passes and 60
                ' with "4.9". AUDIT adds no step.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                If (chkVelocityDisplay.Checked = True) Then
                    Commarray3 = "v,y"
                Else
                    Commarray3 = "v,n"
                End If
                serialCOMDiscover.Write("<display," + Commarray3 + ">")
                System.Threading.Thread.Sleep(1000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    LstStatusWindow.Items.Add("Velocity Display Parameters Command..- OK")
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Display command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub

                End If

                'This  Is (A SEND) Telling Gauge Return The Velocity Reading
                If (chkVelocitySend.Checked = True) Then
                    Commarray4 = "v,y"
                Else
                    Commarray4 = "v,n"
                End If

                serialCOMDiscover.Write("<send," + Commarray4 + ">")
                System.Threading.Thread.Sleep(1000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    LstStatusWindow.Items.Add("Velocity Send Parameters Command..- OK")
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub

                End If
                ' This step sits between the velocity and force pairs, so it counts the two
                ' velocity commands.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                If (chkForceDisplay.Checked = True) Then
                    Commarray1 = "f,y"
                Else
                    Commarray1 = "f,n"
                End If
                serialCOMDiscover.Write("<display," + Commarray1 + ">")
                System.Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Display parameters were uploaded correctly."
                    LstStatusWindow.Items.Add("Force Display Parameters Command..- OK")
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' This discard runs straight after the force display ACK with no pause before it.
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                If (chkForceSend.Checked = True) Then
                    Commarray5 = "f,y"
                Else
                    Commarray5 = "f,n"
                End If
                serialCOMDiscover.Write("<send," + Commarray5 + ">")
                System.Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    LstStatusWindow.Items.Add("Force Send Parameters Command..- OK")
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' The angle command gets 4 s here, the longest window on this path, after a 1 s
                ' pause.
                If ChkEnableAngle.Checked = True And ChkAngleRestest.Checked = False Then
                    ' As on the other path, the gauge gets a single attempt after a 1 s pause. The
                    ' 1 s pause and the 4 s window make the angle step 5 of the 34 s that a fully
                    ' acknowledged non-AUDIT upload on this path takes.
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<angle_enable,x>")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                        'Save Parameter
                        My.Settings.AngleEnable = True
                        My.Settings.AngleAutoRetest = False
                        My.Settings.Save()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                ElseIf ChkEnableAngle.Checked = True And ChkAngleRestest.Checked = True Then
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<angle_enable,y>")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter and Auto Retest were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                        'Save Parameter
                        My.Settings.AngleEnable = True
                        My.Settings.AngleAutoRetest = True
                        My.Settings.Save()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                Else
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<angle_enable,n>")
                    System.Threading.Thread.Sleep(4000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Force Angle Parameter were uploaded correctly.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                        'Save Parameter
                        My.Settings.AngleEnable = False
                        My.Settings.AngleAutoRetest = False
                        My.Settings.Save()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "The G-Force Angle Parameter was not received. Please try again."
                        Application.DoEvents()
                        UserControl11.Visible = False
                        Exit Sub
                    End If
                End If

                ' This  Is (A DISPLAY) Telling Gauge To Return The Work Reading
                System.Threading.Thread.Sleep(2000)
                ' This discard follows a 2 s pause, so stray bytes from the angle reply are
                ' dropped before the work display command.
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                ' On this path Commarray0 is built from chkWorkDisplay just before it is sent,
                ' after the angle step. The other path reads the checkbox before the angle
                ' command.
                If (chkWorkDisplay.Checked = True) Then
                    Commarray0 = "w,y"
                Else
                    Commarray0 = "w,n"
                End If
                serialCOMDiscover.Write("<display," + Commarray0 + ">")
                System.Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Display parameters were uploaded correctly."
                    LstStatusWindow.Items.Add("Work Display Parameters Command..- OK")
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If
                System.Threading.Thread.Sleep(2000)

                ' This  Is (A SEND) Telling G-Force Return The Work Reading
                serialCOMDiscover.DiscardInBuffer()
                ' The 2 s pause before this discard plays the same part for the work display
                ' reply.
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                If (chkWorkSend.Checked = True) Then
                    Commarray2 = "w,y"
                Else
                    Commarray2 = "w,n"
                End If
                serialCOMDiscover.Write("<send," + Commarray2 + ">")
                System.Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If strDataCOM1.Contains(vbAck) Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Send parameters were uploaded correctly."
                    LstStatusWindow.Items.Add("Work Send Parameters Command..- OK")
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If

                ' This step counts the work display and work send commands. desc below has no step
                ' of its own.
                ProgressUpload = ProgressUpload + 10
                UserControl11.rr = ProgressUpload
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()

                System.Threading.Thread.Sleep(1000)
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                strDataCOM1 = String.Empty

                ' desc is the last command on this path. It is sent once with a 1 s window, and
                ' lblDescriptionONOFF is not updated here.
                If (chkDescriptionONOFF.Checked = True) Then
                    ' Description is sent once here, with the same "1" and "0" values as on the
                    ' other path, where it is sent twice and early in the sequence.
                    DescriptionONOFF = "1"
                ElseIf (chkDescriptionONOFF.Checked = False) Then
                    DescriptionONOFF = "0"
                End If
                serialCOMDiscover.Write("<desc," + DescriptionONOFF + ">")
                System.Threading.Thread.Sleep(1000)

                strDataCOM1 = serialCOMDiscover.ReadExisting

                ' Its ACK, like every step before it, lets control fall through to the shared
                ' success block after the branch.
                If strDataCOM1.Contains(vbAck) Then
                    LstStatusWindow.Items.Add("Gauge Description Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Description parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()

                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Description command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub

                End If


            End If


            ' Reached only after every command on the chosen path was acknowledged, apart from the
            ' AUDIT exit on the first path.
            UserControl11.Visible = False
            Cursor = Cursors.Default
            LstStatusWindow.Items.Add("All Commands Loaded Correctly..- OK")
            lblGaugeEditScreenPageStatusText.Text = "All G-Force Gauge Parameters loaded correctly."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True
            ' Set here and again in Finally, so TmrCheckBatt restarts even without this line.
            TmrCheckBatt.Enabled = True

        Catch ex As Exception
            ' Any exception ends here, for example SerialPort.Write on a port that is not open,
            ' CDbl on non-numeric range text, or a missing element in _BLEAppArrayMessageINFO. The
            ' message does not say which step failed.
            UserControl11.Visible = False
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "Issue with uploading commands to the G-Force."
            ' Exit Sub here still passes through Finally, which sets TmrCheckBatt again and clears
            ' the guard.
            TmrCheckBatt.Enabled = True
            Exit Sub
        Finally
            ' Runs on every way out of the Try: each Exit Sub in a failure branch, the AUDIT exit,
            ' normal completion and the Catch block. It is the only place the timer is restarted
            ' after a refused command, because the failure blocks do not touch it.
            TmrCheckBatt.Enabled = True
            ' Clearing the guard here lets the next click start a new upload. A click made during
            ' the upload was either rejected by the check at the top, during one of the DoEvents
            ' calls, or is still queued and starts a fresh upload after this handler returns.
            _uploadInProgress = False
        End Try

    End Sub

#End Region


End Class
