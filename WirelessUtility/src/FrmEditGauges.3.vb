Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the settings chosen on this form to the gauge over a serial port and shows the result
    ''' of each step in the bottom status panel. The click handler reads the combo boxes and check
    ''' boxes and turns each choice into a short frame such as "&lt;f_units,m&gt;". It writes the
    ''' frame, sleeps, reads whatever has arrived into strDataCOM1 and looks for an ACK byte before
    ''' it moves on. USBConnectionActive selects one of two copies of the same twelve-frame
    ''' sequence, and the copies differ only in their wait times. UploadSettingsRunning is set on
    ''' entry and cleared in Finally, so a second click while the upload runs returns at once.
    ''' </summary>
    Private UploadSettingsRunning As Boolean = False

    ''' <summary>
    ''' Pushes the editor's settings to the gauge as twelve "&lt;name,value&gt;" frames, sent one
    ''' after another. Each frame must be acknowledged before the next one is sent. The first frame
    ''' that is not acknowledged stops the upload and shows an error. Frames already accepted are
    ''' not undone here.
    ''' </summary>
    Private Sub btnUploadSettings_Click(sender As Object, e As EventArgs) Handles btnUploadSettings.Click
        ' Each of these six flags starts as "0", but each is overwritten with a letter and y/n
        ' pair before its frame is written. So the "0" value is never sent on either path.
        Dim WorkFlag As String = "0"
        Dim ForceFlag As String = "0"
        Dim VelocityFlag As String = "0"
        Dim WorkSendFlag As String = "0"
        Dim otherflag As String = "0"
        Dim otherflag2 As String = "0"
        ' The DoEvents calls below pump window messages partway through the upload, so a second
        ' click on the button could reach this handler again. The flag makes that nested call
        ' return at once, so two frame sequences never interleave on the same port.
        If UploadSettingsRunning Then Exit Sub
        ' The flag is set before Try, and Finally clears it. Finally also runs when an Exit Sub
        ' inside Try is taken, so after a refused frame or an exception the button starts a fresh
        ' upload from the first frame.
        UploadSettingsRunning = True
        Try
            ' The Sleep calls below block the UI thread for the whole upload. The wait cursor and
            ' the DoEvents calls are the only signs of progress the user gets.
            Me.Cursor = Cursors.WaitCursor
            lblGaugeEditScreenPageStatusText.Text = "Please wait updating G-Force Parameters..........."
            ' LightGreen with the OK icon is used while the upload runs and after each accepted
            ' frame. Tomato with the cancel icon is used by every refused frame and by the Catch
            ' block, so the colour alone shows the outcome.
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True
            ' DoEvents lets the green status text paint before the first Sleep freezes the form.
            Application.DoEvents()
            ' These locals have no initial value, so each one stays Nothing unless a comparison
            ' below sets it. Whichever of the two paths runs, it fills them in again before use.
            Dim text As String
            Dim text2 As String
            Dim ParameterText As String
            Dim DescriptionONOFF As String
            Dim WorkLabel As String
            ' When USBConnectionActive is False, every frame waits 4000 ms for the gauge to reply.
            ' Twelve frames at 4 s, plus five 1 s gaps, come to about 53 s in total.
            If USBConnectionActive = False Then

                'Timeout
                serialCOMDiscover.DiscardInBuffer()
                ' Both buffers are cleared before a frame is written. Otherwise a late ACK from an
                ' earlier frame could be taken as the reply to this one.
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                ' The timeout text is sent exactly as it appears in the combo box, for example
                ' "<timeout,30>". No range check is made here.
                serialCOMDiscover.Write("<timeout," & cboTimeout.Text & ">")
                ' This is a fixed wait, not a read timeout. A reply that arrives after 4000 ms is
                ' missed, and the step counts as failed.
                Threading.Thread.Sleep(4000)
                ' ReadExisting returns only the bytes that have already arrived. It does not wait
                ' for more, so the Sleep above sets the whole reply window.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                ' vbAck is the ASCII ACK byte. Any reply that contains it counts as success,
                ' wherever it appears and whatever other bytes come with it.
                If strDataCOM1.Contains(vbAck) = True Then
                    ' Each success branch sets the same green look but a message for that step, so
                    ' during the upload the label always names the last frame the gauge
                    ' acknowledged.
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Time Out Parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    ' The cursor is reset here because the Exit Sub below skips the reset at the
                    ' end of the sequence. The Finally block only clears the running flag and does
                    ' not touch the cursor.
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Time Out command was not received. Please try again."

                    ' DoEvents paints the red panel and the failure text before Exit Sub returns
                    ' control to the message loop.
                    Application.DoEvents()
                    ' Exit Sub leaves the gauge with the frames accepted so far. The frames after
                    ' this one are never sent.
                    Exit Sub
                End If

                ' This pause gives the gauge time between frames before the buffers are cleared
                ' for the next one.
                Threading.Thread.Sleep(1000)
                'Force Units
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                ' The combo text is mapped to a one-letter code: "N" to "m" and "Lbf" to "e". Any
                ' other text leaves text2 as Nothing, and the frame then goes out as "<f_units,>".
                If cboForceUnits.Text = "N" Then
                    ' For example, choosing "N" writes "<f_units,m>" and choosing "Lbf" writes
                    ' "<f_units,e>". The two If statements are independent, so the second one
                    ' overrides the first only if both could match, which they cannot.
                    text2 = "m"
                End If
                If cboForceUnits.Text = "Lbf" Then
                    text2 = "e"
                End If
                ' VB string concatenation treats Nothing as an empty string, so this line does not
                ' throw when text2 was never set.
                serialCOMDiscover.Write("<f_units," & text2 & ">")
                ' Every frame on this path gets the same 4000 ms window, so the timing of each
                ' step is the same whichever setting it carries.
                Threading.Thread.Sleep(4000)
                ' After the Contains test, the text read here is not used again. Any other bytes
                ' the gauge sent in this window, besides the ACK, play no part in the outcome.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    ' The force display and force send steps show this same text when they fail,
                    ' so the label alone does not say which of the three force frames was not
                    ' acknowledged.
                    lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                Threading.Thread.Sleep(1000)
                'Velocity Units
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                ' "m/sec" maps to "m" and "fps(e)" maps to "e". Any other text sends "<v_units,>".
                If cboVelocityUnits.Text = "m/sec" Then
                    ' For example, "fps(e)" writes "<v_units,e>". The work label frame near the
                    ' end also reads this same combo box to choose its own letter.
                    text = "m"
                End If
                If cboVelocityUnits.Text = "fps(e)" Then
                    text = "e"
                End If
                serialCOMDiscover.Write("<v_units," & text & ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                Threading.Thread.Sleep(1000)
                'Parameters
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                If cboParameters.Text = "Work" Then
                    ParameterText = "w"
                End If
                If cboParameters.Text = "Force" Then
                    ParameterText = "f"
                End If
                If cboParameters.Text = "Velocity" Then
                    ParameterText = "v"
                End If
                serialCOMDiscover.Write("<parameter," & ParameterText & ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force parameters were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Parameters command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                Threading.Thread.Sleep(1000)
                'VelocityTrend Display
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                ' Display and send frames share one value format: the channel letter, a comma,
                ' then y or n. For example, "<display,v,y>" means show velocity.
                If chkVelocityDisplay.Checked = True Then
                    VelocityFlag = "v,y"
                Else
                    ' The unchecked state still sends a frame, with "n" in place of "y". Each
                    ' display and send frame is therefore written on every upload, whatever the
                    ' check box shows.
                    VelocityFlag = "v,n"
                End If
                serialCOMDiscover.Write("<display," & VelocityFlag & ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Display command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                'VelocitySend
                If chkVelocitySend.Checked = True Then
                    ' The send frame carries the same letter and y/n value as the display frame
                    ' but uses the send keyword, for example "<send,v,n>" when the box is clear.
                    ' No 1000 ms gap comes between the display reply and this write.
                    otherflag = "v,y"
                Else
                    otherflag = "v,n"
                End If
                ' From this frame through the work send frame, the buffers are not cleared before
                ' writing. Each step relies on the ReadExisting call before it having drained the
                ' reply.
                serialCOMDiscover.Write("<send," + otherflag + ">")
                Threading.Thread.Sleep(4000)
                ' Nothing was discarded before this write, so the text read here also holds any
                ' bytes that reached the port after the display frame's ReadExisting. A late ACK
                ' for the display frame would therefore pass this frame's check.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    ' The v_units step shows this same text on failure, so the status label does
                    ' not say which of the two velocity frames went unacknowledged.
                    lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If

                'ForceDisplay
                If chkForceDisplay.Checked = True Then
                    ' A checked force display box gives "<display,f,y>" and an unchecked one gives
                    ' "<display,f,n>". The letter must stay "f" to match the force send frame that
                    ' follows.
                    ForceFlag = "f,y"
                Else
                    ForceFlag = "f,n"
                End If
                ' The display and send frames for each channel are sent in pairs: velocity, then
                ' force, then work.
                serialCOMDiscover.Write("<display," + ForceFlag + ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                'Force Send
                If chkForceSend.Checked = True Then
                    otherflag2 = "f,y"
                Else
                    otherflag2 = "f,n"
                End If
                ' For example, "<send,f,y>" is written when the force send box is checked. A
                ' failure here shows the same "Force" message as the f_units and force display
                ' steps.
                serialCOMDiscover.Write("<send," + otherflag2 + ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Force Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If

                'WorkDisplay
                If chkWorkDisplay.Checked = True Then
                    ' The work pair uses the letter "w", for example "<display,w,n>" when the work
                    ' display box is clear. It is the last display frame in the sequence.
                    WorkFlag = "w,y"
                Else
                    WorkFlag = "w,n"
                End If
                serialCOMDiscover.Write("<display," + WorkFlag + ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Display parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                'WorkSend
                If chkWorkSend.Checked = True Then
                    WorkSendFlag = "w,y"
                Else
                    WorkSendFlag = "w,n"
                End If
                ' This frame closes the run of six display and send frames. Each of the six is
                ' written straight after the previous reply is read, with no pause between them.
                serialCOMDiscover.Write("<send," + WorkSendFlag + ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Send parameters were uploaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If
                ' After the six display and send frames, the buffers are cleared again before the
                ' description frame.
                Threading.Thread.Sleep(1000)
                'Description ON/OFF
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                ' The checkbox is sent as "1" for checked and "0" for unchecked, so the frame is
                ' "<desc,1>" or "<desc,0>".
                If chkDescriptionONOFF.Checked = True Then
                    ' Checked is a Boolean, so either this branch or the ElseIf always runs.
                    ' DescriptionONOFF therefore always holds "1" or "0" when the frame is
                    ' written, unlike the combo-based values above.
                    DescriptionONOFF = "1"
                ElseIf chkDescriptionONOFF.Checked = False Then
                    DescriptionONOFF = "0"
                End If

                serialCOMDiscover.Write("<desc," & DescriptionONOFF & ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Description parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Description command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If

                'Units of Work
                serialCOMDiscover.DiscardInBuffer()
                ' No 1000 ms pause comes before this clear. The buffers are discarded as soon as
                ' the description reply has been read, so the work_label write follows that reply
                ' with no gap.
                serialCOMDiscover.DiscardOutBuffer()
                strDataCOM1 = String.Empty
                ' The work label letter is chosen from the velocity units box, not the force units
                ' box. "m/sec" gives "<work_label,n>" and "fps(e)" gives "<work_label,j>". Any
                ' other velocity text leaves WorkLabel as Nothing.
                If cboVelocityUnits.Text = "m/sec" Then
                    WorkLabel = "n"
                End If
                If cboVelocityUnits.Text = "fps(e)" Then
                    WorkLabel = "j"
                End If
                ' If neither of the comparisons above matches, WorkLabel is still Nothing and the
                ' frame goes out as "<work_label,>".
                serialCOMDiscover.Write("<work_label," & WorkLabel & ">")
                Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) = True Then
                    lblGaugeEditScreenPageStatusText.Text = "G-Force Work Label were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The Work Label command was not received. Please try again."

                    Application.DoEvents()
                    Exit Sub
                End If

                ' This point is reached only when all twelve frames returned an ACK. Only then
                ' does the status report a complete upload.
                Me.Cursor = Cursors.Default
                lblGaugeEditScreenPageStatusText.Text = "All G-Force Gauge Parameters loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True

                ' This exit stops the connected path below from sending the same frames a second
                ' time.
                Exit Sub
            End If


            'Timeout
            serialCOMDiscover.DiscardInBuffer()
            ' When USBConnectionActive is True, shorter waits of 1000 to 2000 ms are used per
            ' frame, except for work_label. In total this comes to about 27 s, compared with about
            ' 53 s on the other path.
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            ' This path writes exactly the same frame text as the other path. Only the sleep
            ' lengths differ, so any change to a frame format or a combo mapping must be made in
            ' both copies.
            serialCOMDiscover.Write("<timeout," & cboTimeout.Text & ">")
            ' The 2000 ms reply window here is half the 4000 ms used on the other path. A slower
            ' reply from the gauge will fail this step.
            Threading.Thread.Sleep(2000)
            ' With the 2000 ms window, the whole reply has to arrive within 2 s of the write for
            ' the ACK to be seen. ReadExisting will not wait for bytes that come later.
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Time Out Parameter were uploaded correctly.............."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Time Out command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If

            ' The 1000 ms gaps between the steps that clear the buffers are the same length on
            ' both paths. Only the reply windows are shorter here.
            Threading.Thread.Sleep(1000)
            'Force Units
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            If cboForceUnits.Text = "N" Then
                text2 = "m"
            End If
            If cboForceUnits.Text = "Lbf" Then
                text2 = "e"
            End If
            ' For example, with "Lbf" selected this writes "<f_units,e>" and then waits 2000 ms
            ' for the ACK, not the 4000 ms used on the other path.
            serialCOMDiscover.Write("<f_units," & text2 & ">")
            Threading.Thread.Sleep(2000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Force Parameters were uploaded correctly.............."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            Threading.Thread.Sleep(1000)
            'Velocity Units
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            ' As on the other path, "m/sec" gives "<v_units,m>" and "fps(e)" gives "<v_units,e>".
            ' Later, work_label reads this same selection.
            If cboVelocityUnits.Text = "m/sec" Then
                text = "m"
            End If
            If cboVelocityUnits.Text = "fps(e)" Then
                text = "e"
            End If
            serialCOMDiscover.Write("<v_units," & text & ">")
            Threading.Thread.Sleep(2000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Parameters were uploaded correctly.............."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            Threading.Thread.Sleep(1000)
            'Parameters
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            If cboParameters.Text = "Work" Then
                ParameterText = "w"
            End If
            If cboParameters.Text = "Force" Then
                ParameterText = "f"
            End If
            If cboParameters.Text = "Velocity" Then
                ParameterText = "v"
            End If
            serialCOMDiscover.Write("<parameter," & ParameterText & ">")
            Threading.Thread.Sleep(2000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force parameters were uploaded correctly.............."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Parameters command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            Threading.Thread.Sleep(1000)
            'VelocityTrend Display
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            ' The display and send frames on this path keep the letter order velocity, force,
            ' work. The y or n value comes straight from each check box.
            If chkVelocityDisplay.Checked = True Then
                VelocityFlag = "v,y"
            Else
                VelocityFlag = "v,n"
            End If
            serialCOMDiscover.Write("<display," & VelocityFlag & ">")
            ' The velocity and work display and send frames allow only 1000 ms for an ACK. The
            ' force display and send frames allow 2000 ms.
            Threading.Thread.Sleep(1000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Display parameters were uploaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Display command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            'VelocitySend
            If chkVelocitySend.Checked = True Then
                otherflag = "v,y"
            Else
                otherflag = "v,n"
            End If
            ' With only a 1000 ms window for the velocity display reply, a reply slower than that
            ' is still in the input buffer here. Its ACK would then be counted for this send
            ' frame, because nothing is discarded in between.
            serialCOMDiscover.Write("<send," + otherflag + ">")
            Threading.Thread.Sleep(1000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Velocity Send parameters were uploaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Velocity command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If

            'ForceDisplay
            If chkForceDisplay.Checked = True Then
                ' For example, a checked force display box writes "<display,f,y>". The force pair
                ' waits 2000 ms per frame, twice as long as the velocity and work pairs.
                ForceFlag = "f,y"
            Else
                ForceFlag = "f,n"
            End If
            serialCOMDiscover.Write("<display," + ForceFlag + ">")
            ' Across the six display and send frames, the waits add up to 1 + 1 + 2 + 2 + 1 + 1 =
            ' 8 s on this path, compared with 6 × 4 = 24 s on the other.
            Threading.Thread.Sleep(2000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Force Display parameters were uploaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            'Force Send
            If chkForceSend.Checked = True Then
                otherflag2 = "f,y"
            Else
                otherflag2 = "f,n"
            End If
            ' For example, "<send,f,n>" is written when the force send box is clear. A failure
            ' shows the same "Force" text as f_units and force display.
            serialCOMDiscover.Write("<send," + otherflag2 + ">")
            Threading.Thread.Sleep(2000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Force Send parameters were uploaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Force command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If

            'WorkDisplay
            If chkWorkDisplay.Checked = True Then
                WorkFlag = "w,y"
            Else
                WorkFlag = "w,n"
            End If
            ' The work display frame waits only 1000 ms. On this path the work pair's reply
            ' windows are as short as the velocity pair's.
            serialCOMDiscover.Write("<display," + WorkFlag + ">")
            Threading.Thread.Sleep(1000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Work Display parameters were uploaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            'WorkSend
            If chkWorkSend.Checked = True Then
                WorkSendFlag = "w,y"
            Else
                WorkSendFlag = "w,n"
            End If
            ' This is the last of the six frames sent without clearing the buffers. A late reply
            ' to the work display frame would be read here as well.
            serialCOMDiscover.Write("<send," + WorkSendFlag + ">")
            Threading.Thread.Sleep(1000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Work Send parameters were uploaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Work command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If
            ' This pause, and the buffer clear that follows, bring back the pattern of the first
            ' four frames. So the description frame starts with empty buffers on both paths.
            Threading.Thread.Sleep(1000)
            'Description ON/OFF
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            ' Checked is Boolean, so DescriptionONOFF is always "1" or "0" here. The frame is
            ' therefore always "<desc,1>" or "<desc,0>".
            If chkDescriptionONOFF.Checked = True Then
                DescriptionONOFF = "1"
            ElseIf chkDescriptionONOFF.Checked = False Then
                DescriptionONOFF = "0"
            End If

            ' The description reply gets 2000 ms here, against 4000 ms on the other path.
            serialCOMDiscover.Write("<desc," & DescriptionONOFF & ">")
            Threading.Thread.Sleep(2000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Description parameter were uploaded correctly.............."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Description command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If

            'Units of Work
            serialCOMDiscover.DiscardInBuffer()
            ' As on the other path, no pause separates the description reply from this buffer
            ' clear and the work_label write.
            serialCOMDiscover.DiscardOutBuffer()
            strDataCOM1 = String.Empty
            ' With neither "m/sec" nor "fps(e)" selected, WorkLabel stays Nothing and
            ' "<work_label,>" is written.
            If cboVelocityUnits.Text = "m/sec" Then
                WorkLabel = "n"
            End If
            If cboVelocityUnits.Text = "fps(e)" Then
                WorkLabel = "j"
            End If
            serialCOMDiscover.Write("<work_label," & WorkLabel & ">")
            ' work_label keeps the full 4000 ms window on this path too. It is the longest wait on
            ' the connected path.
            Threading.Thread.Sleep(4000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            If strDataCOM1.Contains(vbAck) = True Then
                lblGaugeEditScreenPageStatusText.Text = "G-Force Work Label were uploaded correctly.............."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                Me.Cursor = Cursors.Default
                pnlEditBottom.BackColor = Color.Tomato
                PicOK.Image = My.Resources.icons8_cancel_40
                PicOK.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "The Work Label command was not received. Please try again."

                Application.DoEvents()
                Exit Sub
            End If

            ' Unlike the other success messages, the final one is not followed by DoEvents. It
            ' appears once the handler returns.
            Me.Cursor = Cursors.Default
            ' This status appears only after all twelve frames on this path have returned an ACK
            ' within their windows. Any refusal before this point has already taken an Exit Sub.
            lblGaugeEditScreenPageStatusText.Text = "All G-Force Gauge Parameters loaded correctly."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True

        Catch ex As Exception
            ' Any exception from the serial port ends up here, for example a closed port or a
            ' failed write. Frames already acknowledged stay applied, and the user gets one
            ' generic error message.
            Me.Cursor = Cursors.Default
            ' The catch branch shows the same red look as a refused frame. Its message names no
            ' step, and it replaces the last success text, so the label no longer shows how far
            ' the upload got.
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "Issue with uploading commands to the G-Force."
        Finally
            ' This runs after the final status, after every Exit Sub and after the Catch block.
            ' Another click can then start a new upload, which sends all twelve frames again from
            ' the first.
            UploadSettingsRunning = False
        End Try
    End Sub

End Class
