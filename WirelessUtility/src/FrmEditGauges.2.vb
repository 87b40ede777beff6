' Reloads a gauge's settings into the edit form when the reset toolstrip button is clicked. The
' handler sends an <info> request over serialCOMDiscover, waits a fixed time while stepping the
' UserControl13 progress display, then reads whatever reply is buffered and splits it on carriage
' returns into _BLEAppArrayMessageINFO. Each field index of that array drives particular labels,
' checkboxes and combo boxes; firmware "4.9" disables the advanced controls and skips fields 25 to
' 31. The same sequence appears twice, once when USBConnectionActive is False and once for USB,
' and each ends in a green success or red failure status on pnlEditBottom, with one Catch covering
' both.
Imports Infragistics.Win.UltraWinEditors
Imports System.Threading
Imports System.Drawing.Printing

Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs entirely on the UI thread, so the waits below block the form; the blocking is why the
    ''' progress control is repainted by hand on every pass.
    ''' </summary>
    Private Sub ToolstripbtnGaugeReset_Click(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeReset.Click
        ' DataFound stays True, so the comparison with val.Contains("G-FORCE") below is True only
        ' for reply entries that contain that text.
        Dim DataFound As Boolean = True
        ' UPT is reset on every click so the progress loop always starts from zero and runs the
        ' same number of passes.
        UPT = 0
        Try
            If USBConnectionActive = False Then

                UserControl13.Visible = True
                ToolstripEditscreen.Enabled = False
                ' Drops the first eight characters of the first entry in BLEAppAssociatedGaugeList
                ' and sends the rest ahead of the <info> command, terminated by a carriage return.
                serialCOMDiscover.Write(BLEAppAssociatedGaugeList(0).Remove(0, 8) & "<info>" & vbCr)

                ' UPT goes 10, 20, … 90, so the loop runs nine times; at 4000 ms each the handler
                ' waits about 36 seconds before reading the reply.
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT += 10 'Increment progbar by 10%
                    UserControl13.rr = UPT 'Change the %
                    UserControl13.Invalidate() 'make visible
                    ' Invalidate alone only queues a repaint, which the blocked message loop would
                    ' never process, so Update and Refresh force the control to draw the new
                    ' percentage now.
                    UserControl13.Update()
                    UserControl13.Refresh()
                    Thread.Sleep(4000)
                Loop Until UPT >= 90
                ' ReadExisting returns only what has arrived by the end of the wait, so a reply
                ' still in transit yields fewer fields and usually takes the short-reply branch
                ' below.
                strDataCOM1 = serialCOMDiscover.ReadExisting 'Get response string
                ' RemoveEmptyEntries drops blank fields between consecutive carriage returns, so
                ' an empty field in the reply would move every later value to a lower index.
                _BLEAppArrayMessageINFO = strDataCOM1.Split({CChar(vbCr)}, StringSplitOptions.RemoveEmptyEntries)

                ' Firmware "4.9" needs indexes up to 20. Other firmware also reads indexes 25
                ' to 31, so it needs more than 31 fields.
                If _BLEAppArrayMessageINFO.Length > 20 AndAlso (_BLEAppArrayMessageINFO(1) = "4.9" OrElse _BLEAppArrayMessageINFO.Length > 31) Then

                    ' The labels read fixed indexes, not the matching entry, so several matches
                    ' just reassign the same values and no match leaves the labels as they were.
                    For Each val As String In _BLEAppArrayMessageINFO
                        If DataFound = val.Contains("G-FORCE") Then
                            lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                            lblGaugeType.Text = _BLEAppArrayMessageINFO(4)
                            lblLastSync.Text = _BLEAppArrayMessageINFO(2)
                            lblFirmwareVersion.Text = _BLEAppArrayMessageINFO(1)
                            lblUnits.Text = _BLEAppArrayMessageINFO(8)
                            lblGaugeLabel.Text = _BLEAppArrayMessageINFO(6)
                            ' lblGaugeModel and lblGaugeID are both filled from field 5.
                            lblGaugeModel.Text = _BLEAppArrayMessageINFO(5)
                        End If
                    Next

                    ' For firmware "4.9" the fifth tab (index 4) is hidden and the mode controls
                    ' are disabled and marked "N/A"; the block guarded by <> "4.9" further down
                    ' never overwrites these labels.
                    If _BLEAppArrayMessageINFO(1) = "4.9" Then

                        Dim tabToHide As Infragistics.Win.UltraWinTabControl.UltraTab = UltraTabControl1.Tabs(4)
                        tabToHide.Visible = False

                        ' MessageBox.Show is modal, so the rest of the load waits until the user
                        ' dismisses it.
                        MessageBox.Show("Some advanced functions will be disabled with any Firmware less than 5.0")
                        cboMode.Enabled = False
                        cboWorkLabel.Enabled = False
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

                    ' Field 12 is a comma list of six "1"/"0" flags, in order: velocity send,
                    ' velocity display, force send, force display, work send, work display; fewer
                    ' than six tokens throws and ends in the Catch failure status.
                    SendDisplaySettings = _BLEAppArrayMessageINFO(12)
                    Dim thetekens() As String = SendDisplaySettings.Split(CChar(","))
                    ' Only "1" or "0" changes a checkbox; any other token leaves the box in its
                    ' current state.
                    If thetekens(0) = "1" Then chkVelocitySend.Checked = True Else If thetekens(0) = "0" Then chkVelocitySend.Checked = False
                    If thetekens(1) = "1" Then chkVelocityDisplay.Checked = True Else If thetekens(1) = "0" Then chkVelocityDisplay.Checked = False
                    If thetekens(2) = "1" Then chkForceSend.Checked = True Else If thetekens(2) = "0" Then chkForceSend.Checked = False
                    If thetekens(3) = "1" Then chkForceDisplay.Checked = True Else If thetekens(3) = "0" Then chkForceDisplay.Checked = False
                    If thetekens(4) = "1" Then chkWorkSend.Checked = True Else If thetekens(4) = "0" Then chkWorkSend.Checked = False
                    If thetekens(5) = "1" Then chkWorkDisplay.Checked = True Else If thetekens(5) = "0" Then chkWorkDisplay.Checked = False

                    ' Field 10 holds a one-letter code: "w" selects Work, "f" Force, "v" Velocity;
                    ' any other value keeps the current combo text.
                    If _BLEAppArrayMessageINFO(10) = "w" Then cboParameters.Text = "Work" Else If _BLEAppArrayMessageINFO(10) = "f" Then cboParameters.Text = "Force" Else If _BLEAppArrayMessageINFO(10) = "v" Then cboParameters.Text = "Velocity"

                    ' Field 8 picks force units, "m" giving "N" and "e" giving "Lbf"; field 9
                    ' picks velocity units, where both "e" and "f" select "fps(e)".
                    If _BLEAppArrayMessageINFO(8) = "m" Then cboForceUnits.Text = "N" Else If _BLEAppArrayMessageINFO(8) = "e" Then cboForceUnits.Text = "Lbf"
                    If _BLEAppArrayMessageINFO(9) = "m" Then cboVelocityUnits.Text = "m/sec" Else If (_BLEAppArrayMessageINFO(9) = "e") Or (_BLEAppArrayMessageINFO(9) = "f") Then cboVelocityUnits.Text = "fps(e)"
                    ' Field 11 turns the description flag on only for "1"; "0" and every other
                    ' value show it as off, and the label is made visible in all three cases.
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
                    ' Field 17 maps to a timeout number shown in both cboTimeout and lblTimeOut:
                    ' 240 gives 1, 480 gives 2 and so on to 2160 giving 9, with either 1200 or
                    ' 1260 giving 5; unlisted values change nothing.
                    If _BLEAppArrayMessageINFO(17) = "240" Then cboTimeout.Text = "1" : lblTimeOut.Text = "1"
                    If _BLEAppArrayMessageINFO(17) = "480" Then cboTimeout.Text = "2" : lblTimeOut.Text = "2"
                    If _BLEAppArrayMessageINFO(17) = "720" Then cboTimeout.Text = "3" : lblTimeOut.Text = "3"
                    If _BLEAppArrayMessageINFO(17) = "960" Then cboTimeout.Text = "4" : lblTimeOut.Text = "4"
                    If _BLEAppArrayMessageINFO(17) = "1260" Or _BLEAppArrayMessageINFO(17) = "1200" Then cboTimeout.Text = "5" : lblTimeOut.Text = "5"
                    If _BLEAppArrayMessageINFO(17) = "1440" Then cboTimeout.Text = "6" : lblTimeOut.Text = "6"
                    If _BLEAppArrayMessageINFO(17) = "1680" Then cboTimeout.Text = "7" : lblTimeOut.Text = "7"
                    If _BLEAppArrayMessageINFO(17) = "1920" Then cboTimeout.Text = "8" : lblTimeOut.Text = "8"
                    If _BLEAppArrayMessageINFO(17) = "2160" Then cboTimeout.Text = "9" : lblTimeOut.Text = "9"
                    ' Only "e" in field 9 shows Inches; "m", "f" and anything else show Metric, so
                    ' "f" gives fps(e) velocity units yet a Metric mode label.
                    If _BLEAppArrayMessageINFO(9) = "e" Then
                        lblMode.Text = "Inches"
                    Else
                        lblMode.Text = "Metric"
                    End If
                    ' Fields 25 to 31 are read only here, which is why the length check asks for
                    ' more than 31 fields unless the firmware is "4.9".
                    If _BLEAppArrayMessageINFO(1) <> "4.9" Then
                        ' Field 25 is the gauge mode code: "a" Audit, "l" InLine, "b" Basic, "d"
                        ' Data Collect; an unknown code leaves both the label and combo unchanged.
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
                            lblGaugeMode.Text = "Data Collect"
                            cboMode.Text = "DATA COLLECT"
                        End If
                        ' Field 27 sets the ACK/NAK flag, and field 29 below sets the gauge ID
                        ' flag; each accepts only "y" or "n" and otherwise keeps the previous
                        ' checkbox and label.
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
                        If _BLEAppArrayMessageINFO(26) = "n" Then
                            lblWorkLabe.Text = "Nm (Newton Meters)"
                            cboWorkLabel.Text = "Nm (Newton Meters)"
                        ElseIf _BLEAppArrayMessageINFO(26) = "j" Then
                            lblWorkLabe.Text = "j (joules)"
                            cboWorkLabel.Text = "J (Joules)"
                        End If
                        If _BLEAppArrayMessageINFO(29) = "y" Then
                            chkGaugeID.Checked = True
                            lblGaugeIDONOFF.Visible = True
                            lblGaugeIDONOFF.Text = "<ON>"
                        ElseIf _BLEAppArrayMessageINFO(29) = "n" Then
                            chkGaugeID.Checked = False
                            lblGaugeIDONOFF.Text = "<OFF>"
                            lblGaugeIDONOFF.Visible = True
                        End If
                        ' The defaults and upload buttons are enabled only for firmware other than
                        ' "4.9", after the mode fields have been applied.
                        BtnParameterDefaults.Enabled = True
                        btnUploadSettings.Enabled = True
                        If _BLEAppArrayMessageINFO(9) = "e" Then
                            lblMode.Text = "Inches"
                        Else
                            lblMode.Text = "Metric"
                        End If
                        ' Both comparisons are exact, and the "ON" text carries a trailing space
                        ' to match the 13-character field; a value in any other form leaves
                        ' lblDataMode unchanged.
                        If _BLEAppArrayMessageINFO(30) = "DATA MODE ON " Then
                            lblDataMode.Text = "Data mode <ON>"
                        ElseIf _BLEAppArrayMessageINFO(30) = "DATA MODE OFF" Then
                            lblDataMode.Text = "Data mode <OFF>"
                        End If
                        If _BLEAppArrayMessageINFO(31) = "y" Then
                            chkVelocityONLY.Checked = True
                            lblVelocityONLYONOff.Visible = True
                            lblVelocityONLYONOff.Text = "<ON>"
                        ElseIf _BLEAppArrayMessageINFO(31) = "n" Then
                            chkVelocityONLY.Checked = False
                            lblVelocityONLYONOff.Visible = True
                            lblVelocityONLYONOff.Text = "<OFF>"
                        End If

                        If USBConnectionActive = True Then
                            DataCollect()
                            cboGaugeRange.Text = _BLEGaugeDataCollect(11)
                        End If
                    End If
                    ' CheckTimeSync runs after every field has been applied and before the green
                    ' status is shown.
                    CheckTimeSync()
                    UserControl13.Visible = False
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.Visible = True
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "All Gauge Settings loaded correctly."

                    ' The info, time sync and chart buttons are enabled on success only.
                    ToolstripbtnGaugeInfo.Enabled = True
                    ToolstripbtnGaugeTimeSync.Enabled = True
                    ToolstripEditscreen.Enabled = True
                    ToolstripbtnGaugeCharts2.Enabled = True

                Else
                    ' Short reply: hides progress, re-enables the toolstrip and reset button for
                    ' a retry and stops the battery timer.
                    UserControl13.Visible = False
                    ToolstripEditscreen.Enabled = True
                    ToolstripbtnGaugeReset.Enabled = True
                    Me.Cursor = Cursors.Default
                    TmrCheckBatt.Enabled = False
                    pnlEditBottom.Visible = True
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Settings loaded correctly. Please reload Gauge settings."
                    Exit Sub
                End If

            Else

                ' USB branch: same flow as above, but the request has no prefix and each progress
                ' step waits 1000 ms, about nine seconds in total.
                UserControl13.Visible = True
                ToolstripEditscreen.Enabled = False
                ' Sends the bare <info> command followed by a carriage return.
                serialCOMDiscover.Write("<info>" & vbCr)

                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT += 10 'Increment progbar by 10%
                    UserControl13.rr = UPT 'Change the %
                    UserControl13.Invalidate() 'make visible
                    UserControl13.Update()
                    UserControl13.Refresh()
                    Thread.Sleep(1000)
                Loop Until UPT >= 90
                strDataCOM1 = serialCOMDiscover.ReadExisting 'Get response string
                _BLEAppArrayMessageINFO = strDataCOM1.Split({CChar(vbCr)}, StringSplitOptions.RemoveEmptyEntries)

                ' Same length rule as the other path.
                If _BLEAppArrayMessageINFO.Length > 20 AndAlso (_BLEAppArrayMessageINFO(1) = "4.9" OrElse _BLEAppArrayMessageINFO.Length > 31) Then

                    For Each val As String In _BLEAppArrayMessageINFO
                        If DataFound = val.Contains("G-FORCE") Then
                            lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                            lblGaugeType.Text = _BLEAppArrayMessageINFO(4)
                            ' Only this branch fills lblGaugeTime, taken from the PC clock at load
                            ' time rather than from the gauge reply.
                            lblGaugeTime.Text = Date.Now.ToString("MMMM dd, yyyy h:mm:ss tt")
                            lblLastSync.Text = _BLEAppArrayMessageINFO(2)
                            lblFirmwareVersion.Text = _BLEAppArrayMessageINFO(1)
                            lblUnits.Text = _BLEAppArrayMessageINFO(8)
                            lblGaugeLabel.Text = _BLEAppArrayMessageINFO(6)
                            lblGaugeModel.Text = _BLEAppArrayMessageINFO(5)
                        End If
                    Next

                    If _BLEAppArrayMessageINFO(1) = "4.9" Then

                        Dim tabToHide As Infragistics.Win.UltraWinTabControl.UltraTab = UltraTabControl1.Tabs(4)
                        tabToHide.Visible = False

                        MessageBox.Show("Some advanced functions will be disabled with any Firmware less than 5.0")
                        cboMode.Enabled = False
                        cboWorkLabel.Enabled = False
                        cboGaugeRange.Enabled = False
                        lblGaugeMode.Text = "N/A"
                        lblDataMode.Text = "N/A"
                        lblCOMMode.Text = "N/A"
                        lblWorkLabe.Text = "N/A"
                        chkGaugeID.Enabled = False
                        ChkGaugeCOM.Enabled = False

                        lblGaugeIDONOFF.Visible = False
                        lblGaugeCOMONOFF.Visible = False

                    End If

                    ' Same six-flag layout as field 12 in the other branch; a list shorter than
                    ' six tokens throws into the Catch.
                    SendDisplaySettings = _BLEAppArrayMessageINFO(12)
                    Dim thetekens() As String = SendDisplaySettings.Split(CChar(","))
                    If thetekens(0) = "1" Then chkVelocitySend.Checked = True Else If thetekens(0) = "0" Then chkVelocitySend.Checked = False
                    If thetekens(1) = "1" Then chkVelocityDisplay.Checked = True Else If thetekens(1) = "0" Then chkVelocityDisplay.Checked = False
                    If thetekens(2) = "1" Then chkForceSend.Checked = True Else If thetekens(2) = "0" Then chkForceSend.Checked = False
                    If thetekens(3) = "1" Then chkForceDisplay.Checked = True Else If thetekens(3) = "0" Then chkForceDisplay.Checked = False
                    If thetekens(4) = "1" Then chkWorkSend.Checked = True Else If thetekens(4) = "0" Then chkWorkSend.Checked = False
                    If thetekens(5) = "1" Then chkWorkDisplay.Checked = True Else If thetekens(5) = "0" Then chkWorkDisplay.Checked = False

                    If _BLEAppArrayMessageINFO(10) = "w" Then cboParameters.Text = "Work" Else If _BLEAppArrayMessageINFO(10) = "f" Then cboParameters.Text = "Force" Else If _BLEAppArrayMessageINFO(10) = "v" Then cboParameters.Text = "Velocity"

                    If _BLEAppArrayMessageINFO(8) = "m" Then cboForceUnits.Text = "N" Else If _BLEAppArrayMessageINFO(8) = "e" Then cboForceUnits.Text = "Lbf"
                    If _BLEAppArrayMessageINFO(9) = "m" Then cboVelocityUnits.Text = "m/sec" Else If (_BLEAppArrayMessageINFO(9) = "e") Or (_BLEAppArrayMessageINFO(9) = "f") Then cboVelocityUnits.Text = "fps(e)"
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
                    ' Same timeout mapping as the other branch, 240 per step from 1 to 9, with
                    ' 1200 or 1260 both giving 5.
                    If _BLEAppArrayMessageINFO(17) = "240" Then cboTimeout.Text = "1" : lblTimeOut.Text = "1"
                    If _BLEAppArrayMessageINFO(17) = "480" Then cboTimeout.Text = "2" : lblTimeOut.Text = "2"
                    If _BLEAppArrayMessageINFO(17) = "720" Then cboTimeout.Text = "3" : lblTimeOut.Text = "3"
                    If _BLEAppArrayMessageINFO(17) = "960" Then cboTimeout.Text = "4" : lblTimeOut.Text = "4"
                    If _BLEAppArrayMessageINFO(17) = "1260" Or _BLEAppArrayMessageINFO(17) = "1200" Then cboTimeout.Text = "5" : lblTimeOut.Text = "5"
                    If _BLEAppArrayMessageINFO(17) = "1440" Then cboTimeout.Text = "6" : lblTimeOut.Text = "6"
                    If _BLEAppArrayMessageINFO(17) = "1680" Then cboTimeout.Text = "7" : lblTimeOut.Text = "7"
                    If _BLEAppArrayMessageINFO(17) = "1920" Then cboTimeout.Text = "8" : lblTimeOut.Text = "8"
                    If _BLEAppArrayMessageINFO(17) = "2160" Then cboTimeout.Text = "9" : lblTimeOut.Text = "9"
                    If _BLEAppArrayMessageINFO(9) = "e" Then
                        lblMode.Text = "Inches"
                    Else
                        lblMode.Text = "Metric"
                    End If
                    ' Fields 25 to 31 are read only for firmware other than "4.9", which the
                    ' length rule above guarantees are present.
                    If _BLEAppArrayMessageINFO(1) <> "4.9" Then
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
                            lblGaugeMode.Text = "Data Collect"
                            cboMode.Text = "DATA COLLECT"
                        End If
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
                        If _BLEAppArrayMessageINFO(26) = "n" Then
                            lblWorkLabe.Text = "Nm (Newton Meters)"
                            cboWorkLabel.Text = "Nm (Newton Meters)"
                        ElseIf _BLEAppArrayMessageINFO(26) = "j" Then
                            lblWorkLabe.Text = "j (joules)"
                            cboWorkLabel.Text = "J (Joules)"
                        End If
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
                        ' Exact string match including the trailing space in "DATA MODE ON ".
                        If _BLEAppArrayMessageINFO(30) = "DATA MODE ON " Then
                            lblDataMode.Text = "Data mode <ON>"
                        ElseIf _BLEAppArrayMessageINFO(30) = "DATA MODE OFF" Then
                            lblDataMode.Text = "Data mode <OFF>"
                        End If

                        If _BLEAppArrayMessageINFO(31) = "y" Then
                            chkVelocityONLY.Checked = True
                            lblVelocityONLYONOff.Visible = True
                            lblVelocityONLYONOff.Text = "<ON>"
                        ElseIf _BLEAppArrayMessageINFO(31) = "n" Then
                            chkVelocityONLY.Checked = False
                            lblVelocityONLYONOff.Visible = True
                            lblVelocityONLYONOff.Text = "<OFF>"
                        End If

                        ' For USB, DataCollect runs first and cboGaugeRange then takes its text
                        ' from _BLEGaugeDataCollect(11).
                        If USBConnectionActive = True Then
                            DataCollect()
                            cboGaugeRange.Text = _BLEGaugeDataCollect(11)
                        End If
                    End If
                    ' After the time-sync check, the success status is shown and the toolstrip
                    ' buttons are enabled again.
                    CheckTimeSync()
                    UserControl13.Visible = False
                    Me.Cursor = Cursors.Default
                    pnlEditBottom.Visible = True
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "All Gauge Settings loaded correctly."

                    ToolstripbtnGaugeInfo.Enabled = True
                    ToolstripbtnGaugeTimeSync.Enabled = True
                    ToolstripEditscreen.Enabled = True
                    ToolstripbtnGaugeCharts2.Enabled = True

                Else
                    ' Short USB reply: hides progress, re-enables the toolstrip, stops the
                    ' battery timer and shows the failure status.
                    UserControl13.Visible = False
                    ' The USB failure path re-enables the toolstrip but does not touch
                    ' ToolstripbtnGaugeReset.
                    ToolstripEditscreen.Enabled = True
                    Me.Cursor = Cursors.Default
                    TmrCheckBatt.Enabled = False
                    pnlEditBottom.Visible = True
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Settings loaded correctly. Please reload Gauge settings."
                End If
            End If

        Catch ex As Exception

            ' Any exception from either branch, such as a missing field index or a serial port
            ' error, ends here; it restores the cursor and toolstrip and shows the red failure
            ' status, but leaves TmrCheckBatt as it was.
            ToolstripEditscreen.Enabled = True
            UserControl13.Visible = False
            pnlEditBottom.Visible = True
            pnlEditBottom.BackColor = Color.Tomato
            Me.Cursor = Cursors.Default
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "Not all Gauge Settings loaded correctly. Please reload Gauge settings."

        End Try

    End Sub

End Class
