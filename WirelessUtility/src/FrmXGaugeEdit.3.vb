' Runs the gauge edit window, which talks to one gauge over the serial port serialCOMDiscover. On
' load it asks the gauge for its information, fills the labels and settings panels from the reply,
' and then starts TmrReadings, which logs readings and polls the battery. The panels' settings are
' sent one command at a time through SendCommandAndWatchForNAK, which holds a lock on the port.
' TmrReadings_Tick checks that lock so it does not take an upload's reply. Every upload ends by
' reading the information again, so the screen shows what the gauge now holds. Results appear in
' the bottom notification bar, which TmrUploadNotifications clears after 2500 ms.
Imports System.Threading
Imports System.IO
Imports System.Globalization

Partial Public Class FrmXGaugeEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the PC clock to the gauge as &lt;set_time,...&gt; and shows OK or cancel in
    ''' PictureBox2 depending on whether an ACK byte came back.
    ''' </summary>
    Private Sub btnSyncTime_Click(sender As Object, e As EventArgs) Handles btnSyncTime.Click
        Try

            ' Both buffers are cleared so the single read after the wait sees only the reply to
            ' this command.
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()

            strDataCOM1 = String.Empty
            Dim dateTimeX As Date = Date.Now
            If USBConnectionActive = False Then
                ' The format gives minute, hour on the 12-hour clock (hh), day, a placeholder,
                ' month and four-digit year. The placeholder is then replaced with DayOfWeek as a
                ' number, so Sunday is 0 and Saturday is 6. For example, a Tuesday becomes
                ' "<set_time,mm,hh,dd,2,MM,yyyy>" with the real values filled in.
                Dim DTString As String = "<set_time," & $"{dateTimeX.ToString("mm,hh,dd,@w@,MM,yyyy")}".Replace("@w@", Convert.ToInt32(dateTimeX.DayOfWeek)) & ">"
                serialCOMDiscover.Write(DTString)
                ' The reply is read only once, after a fixed wait. This is 4 seconds when not on
                ' USB and 1 second on USB. vbAck is the ASCII ACK byte.
                Thread.Sleep(4000)
                ' ReadExisting returns only what has already arrived. A reply that arrives after
                ' the 4-second wait is not seen here, and the cancel icon is shown.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) Then
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    PictureBox2.Visible = True
                Else
                    Me.Cursor = Cursors.Default
                    PictureBox2.Image = My.Resources.icons8_cancel_40
                    PictureBox2.Visible = True
                End If
            Else
                ' Builds the same command as the non-USB branch. Only the wait before the read is
                ' shorter.
                Dim DTString As String = "<set_time," & $"{dateTimeX.ToString("mm,hh,dd,@w@,MM,yyyy")}".Replace("@w@", Convert.ToInt32(dateTimeX.DayOfWeek)) & ">"
                serialCOMDiscover.Write(DTString)
                Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                If strDataCOM1.Contains(vbAck) Then
                    Application.DoEvents()
                    PictureBox2.Image = My.Resources.icons8_ok_40
                    PictureBox2.Visible = True
                Else
                    Application.DoEvents()
                    Me.Cursor = Cursors.Default
                    PictureBox2.Image = My.Resources.icons8_cancel_40
                    PictureBox2.Visible = True
                End If

            End If

        Catch ex As Exception
            ' Any exception from the port, such as a closed port, ends with the cancel icon shown,
            ' the same as a missing ACK.
            Me.Cursor = Cursors.Default
            PictureBox2.Image = My.Resources.icons8_cancel_40
            PictureBox2.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the data folder and its calibration-table and firmware subfolders exist, then
    ''' opens the data folder in the shell. Any error is ignored.
    ''' </summary>
    Private Sub btnbrowse_Click(sender As Object, e As EventArgs) Handles btnbrowse.Click
        Try
            Dim XgaugeStorage As String = "C:\ProgramData\EVDARIA Corporation\"
            Dim XgaugeCalTablesStorage As String = "C:\ProgramData\EVDARIA Corporation\XGauge Utility Calibration Tables\"
            Dim XgaugeFWStorage As String = "C:\ProgramData\EVDARIA Corporation\XGauge Utility Firmware\"

            ' Directory.CreateDirectory also creates missing parents, so the first check only
            ' keeps the parent step explicit.
            If Directory.Exists(XgaugeStorage) = False Then
                Directory.CreateDirectory(XgaugeStorage)
            End If
            If Directory.Exists(XgaugeCalTablesStorage) = False Then
                Directory.CreateDirectory(XgaugeCalTablesStorage)
            End If
            If Directory.Exists(XgaugeFWStorage) = False Then
                Directory.CreateDirectory(XgaugeFWStorage)
            End If

            ' Process.Start on a folder path opens it with the shell's default handler, normally
            ' the file explorer.
            Process.Start("C:\ProgramData\EVDARIA Corporation\")

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' While the top panel is held, the form follows the cursor. MousePosition is in screen
    ''' coordinates, so the form's top-left corner lands 200 px left of and 40 px above the pointer.
    ''' </summary>
    Private Sub PnlTop_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlTop.MouseMove

        If Drag Then
            MouseX = MousePosition.X - 200
            MouseY = MousePosition.Y - 40

            SetDesktopLocation(MouseX, MouseY)

        End If

    End Sub

    ''' <summary>
    ''' Drag is the flag shared by the three PnlTop handlers. It is set on press and cleared on
    ''' release.
    ''' </summary>
    Private Sub PnlTop_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlTop.MouseDown

        Drag = True

    End Sub

    Private Sub PnlTop_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlTop.MouseUp

        Drag = False

    End Sub

    ''' <summary>
    ''' The timeout list can only be changed while sleep is checked. FrmXGaugeEdit_Load calls this
    ''' once so the list starts in step with the box.
    ''' </summary>
    Private Sub chkSleepON_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleepON.CheckedChanged
        If chkSleepON.Checked = True Then
            CboTimeOut.Enabled = True
        Else
            CboTimeOut.Enabled = False
        End If
    End Sub

    Private Sub chkInvert_CheckedChanged(sender As Object, e As EventArgs) Handles chkInvert.CheckedChanged
        If chkInvert.Checked = False Then
            chkInvert.Checked = False
        Else
            chkInvert.Checked = True
        End If
    End Sub

    Private Sub ChkScreenAutoFlip_CheckedChanged(sender As Object, e As EventArgs) Handles ChkScreenAutoFlip.CheckedChanged

        If ChkScreenAutoFlip.Checked = False Then
            ChkScreenAutoFlip.Checked = False
        Else
            ChkScreenAutoFlip.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Converts the four length fields when the units change. Moving to millimetres divides by
    ''' 0.0393700787 inches per millimetre and shows 2 decimals, so 1.0000 becomes 25.40. Moving to
    ''' inches multiplies and shows 4 decimals, so 25.40 becomes 1.0000. The text is converted to
    ''' Double implicitly, by the current culture. A field that is not a number throws, and the
    ''' empty Catch stops there, so the fields after it keep their old text.
    ''' </summary>
    Private Sub CboUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboUnits.SelectedIndexChanged
        Try
            If CboUnits.Text = "Millimeters" Then

                Dim GaugeLabel As Double = txtGaugeLabel.Text / 0.0393700787
                txtGaugeLabel.Text = GaugeLabel.ToString("N2")

                Dim LimitNeg As Double = txtLimitNeg.Text / 0.0393700787
                txtLimitNeg.Text = LimitNeg.ToString("N2")

                Dim OffsetFlush As Double = txtOffsetFlush.Text / 0.0393700787
                txtOffsetFlush.Text = OffsetFlush.ToString("N2")

                Dim OffsetGap As Double = txtOffsetGap.Text / 0.0393700787
                txtOffsetGap.Text = OffsetGap.ToString("N2")

            Else

                Dim GaugeLabel As Double = txtGaugeLabel.Text * 0.0393700787
                txtGaugeLabel.Text = GaugeLabel.ToString("N4")

                Dim LimitNeg As Double = txtLimitNeg.Text * 0.0393700787
                txtLimitNeg.Text = LimitNeg.ToString("N4")

                Dim OffsetFlush As Double = txtOffsetFlush.Text * 0.0393700787
                txtOffsetFlush.Text = OffsetFlush.ToString("N4")

                Dim OffsetGap As Double = txtOffsetGap.Text * 0.0393700787
                txtOffsetGap.Text = OffsetGap.ToString("N4")

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows the settings panel alone and moves it to the shared spot at (25, 11), where each of
    ''' the three panel buttons places its own panel.
    ''' </summary>
    Private Sub BtnToolstripDisplaySettings_Click(sender As Object, e As EventArgs) Handles BtnToolstripDisplaySettings.Click
        Try
            PnlGaugeCommunication.Visible = False
            PnlGaugeDisplay.Visible = False
            PnlSettings.Visible = True
            PnlSettings.Location = New Point(25, 11)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BtnToolGaugeSettings_Click(sender As Object, e As EventArgs) Handles BtnToolGaugeSettings.Click
        Try
            PnlGaugeCommunication.Visible = False
            PnlSettings.Visible = False
            PnlGaugeDisplay.Visible = True
            PnlGaugeDisplay.Location = New Point(25, 11)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnToolCOMSettings_Click(sender As Object, e As EventArgs) Handles BtnToolCOMSettings.Click
        Try
            PnlSettings.Visible = False
            PnlGaugeDisplay.Visible = False
            PnlGaugeCommunication.Visible = True
            PnlGaugeCommunication.Location = New Point(25, 11)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Toggles automatic reading. The slider picture, the label and TmrReadingGridFill follow
    ''' AutoReadToggleON, which holds the new state when the handler ends.
    ''' </summary>
    Private Sub PicSliderOff_Click(sender As Object, e As EventArgs) Handles PicSliderOff.Click
        Try
            If AutoReadToggleON = False Then
                PicSliderOff.Image = My.Resources.XGauge_Slider_Closed_40
                TmrReadingGridFill.Enabled = True
                AutoReadToggleON = True
                lblAutoReadOnOff.Text = "(On)"
                lblAutoReadOnOff.BackColor = Color.LightGreen
            Else
                AutoReadToggleON = True
                PicSliderOff.Image = My.Resources.XGauge_Slider_Open_40
                TmrReadingGridFill.Enabled = False
                AutoReadToggleON = False
                lblAutoReadOnOff.Text = "(Off)"
                lblAutoReadOnOff.BackColor = Color.FromArgb(224, 224, 224)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Tells the gauge "quit" and restarts the application. The restart also runs when the write
    ''' throws, so a failed port still ends in a restart.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        Try
            serialCOMDiscover.Write("quit" & vbCr)
            Me.Cursor = Cursors.Default
            Application.Restart()
        Catch ex As Exception
            Application.Restart()
        End Try

    End Sub

    ''' <summary>
    ''' Reads whatever the port holds and adds one grid row per tick. The gauge model in
    ''' wirelessArray(3) chooses the columns. 200X takes the first comma-separated value as the
    ''' distance. 241X, 241X-B and TPX take the first two values as distance and temperature.
    ''' </summary>
    Private Sub TmrSingleReadingX_Tick(sender As Object, e As EventArgs) Handles TmrSingleReadingX.Tick

        Dim SerialPortData As String = String.Empty
        Dim BatteryVoltage As String = String.Empty
        Dim BatteryPercentage As String = String.Empty
        Dim BatteryWarn As String = String.Empty

        Dim SerialPortDataDistance As String = "N/A"
        Dim SerialPortDataTemperature As String = "N/A"

        Dim DateTimeX As String = Date.Now.ToString("MM/dd/yyyy HH:mm:ss")
        Try
            SerialPortData = serialCOMDiscover.ReadExisting()

            ' An empty read adds nothing, so ticks with no data leave the grid unchanged.
            If SerialPortData = "" Then

            Else
                If wirelessArray(3).Equals("200X") Then
                    Thread.Sleep(150)
                    ' RemoveEmptyEntries drops empty fields, so "12.5,,20" gives two entries. A
                    ' reply with fewer values than the model expects throws on the index, and the
                    ' empty Catch skips the row.
                    _WGaugeArrayMessageData = SerialPortData.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    SerialPortDataDistance = _WGaugeArrayMessageData(0)
                    GridViewXGaugeData.Rows.Add({DateTimeX, SerialPortDataDistance})
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)
                ElseIf wirelessArray(3).Equals("241X") Then
                    Dim SerialPortDatax As String = SerialPortData
                    Thread.Sleep(150)
                    _WGaugeArrayMessageData = SerialPortDatax.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    SerialPortDataDistance = _WGaugeArrayMessageData(0)
                    SerialPortDataTemperature = _WGaugeArrayMessageData(1)
                    GridViewXGaugeData.Rows.Add({DateTimeX, SerialPortDataDistance, SerialPortDataTemperature})
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)
                ElseIf wirelessArray(3).Equals("241X-B") Then
                    Dim SerialPortDatax As String = SerialPortData
                    Thread.Sleep(150)
                    _WGaugeArrayMessageData = SerialPortDatax.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    SerialPortDataDistance = _WGaugeArrayMessageData(0)
                    SerialPortDataTemperature = _WGaugeArrayMessageData(1)
                    GridViewXGaugeData.Rows.Add({DateTimeX, SerialPortDataDistance, SerialPortDataTemperature})
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)
                ElseIf wirelessArray(3).Equals("TPX") Then
                    Dim SerialPortDatax As String = SerialPortData
                    Thread.Sleep(150)
                    _WGaugeArrayMessageData = SerialPortDatax.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    SerialPortDataDistance = _WGaugeArrayMessageData(0)
                    SerialPortDataTemperature = _WGaugeArrayMessageData(1)
                    GridViewXGaugeData.Rows.Add({DateTimeX, SerialPortDataDistance, SerialPortDataTemperature})
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnMinimize_Click(sender As Object, e As EventArgs) Handles btnMinimize.Click
        Try
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Has no body. The battery percent is requested and read in TmrReadings_Tick and
    ''' lblBatteryLevelData_Click.
    ''' </summary>
    Private Sub TmrBatteryLevel_Tick(sender As Object, e As EventArgs) Handles TmrBatteryLevel.Tick

    End Sub

    ''' <summary>
    ''' Asks for the battery percent on demand. TmrReadings is stopped first so its tick cannot read
    ''' the reply, and it is turned back on both on success and in the Catch.
    ''' </summary>
    Private Sub lblBatteryLevelData_Click(sender As Object, e As EventArgs) Handles lblBatteryLevelData.Click
        Try

            TmrReadings.Enabled = False

            Thread.Sleep(1000)
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()
            serialCOMDiscover.Write("<batt_percent>")
            Thread.Sleep(500)
            strDataBatteryLevel = serialCOMDiscover.ReadExisting()
            ' Line ends are removed so the label shows only the value, followed by " %".
            BatterLevelData = strDataBatteryLevel.Replace(vbCr, "").Replace(vbLf, "")
            lblbatteryPercentage.Text = BatterLevelData & " %"
            TmrReadings.Enabled = True
            Thread.Sleep(1000)
        Catch ex As Exception
            TmrReadings.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per notification. It stops itself and hides the message, hides the icon and resets
    ''' the bar colour that ShowNAKUI or ShowUploadResult set.
    ''' </summary>
    Private Sub TmrUploadNotifications_Tick(sender As Object, e As EventArgs) Handles TmrUploadNotifications.Tick
        TmrUploadNotifications.Stop()
        lblUploadMessage.Visible = False
        PicNotificationOK.Visible = False
        PnlBottomForm.BackColor = SystemColors.Control

    End Sub


    ''' <summary>
    ''' Opens the additional-info panel by swapping the places of the header picture and the panel.
    ''' PicXGaugeFrmHeader_Click swaps them back.
    ''' </summary>
    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click, PicGaugeInfo.Click
        Try

            PnlAdditionalInfo.Visible = True
            PicXGaugeFrmHeader.Location = New Point(434, 9)
            PnlAdditionalInfo.Location = New Point(781, 9)
            PicGaugeInfo.Visible = False

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies a toolbar click to the panels. HighlightToolButton decides whether the button is now
    ''' pressed, and the panel named by the item is shown or hidden to match.
    ''' </summary>
    Private Sub ToolSettings_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolSettings.ItemClicked

        Dim newValue As Boolean = HighlightToolButton(e.ClickedItem)

        Select Case e.ClickedItem.Name
            Case "GaugeDisplay"
                ' Updating other panels
                PnlGaugeDisplay.Visible = newValue
            Case "GaugeSettings"
                ' Updating other panels
                PnlSettings.Visible = newValue
                If newValue Then
                    'Nothing to do
                Else
                    ' Closing settings also hides the time-at-level panel, which is only shown
                    ' together with settings.
                    PnlTimeAtLevel.Visible = False
                End If
            Case "GaugeDataSent"
                PnlGaugeCommunication.Visible = newValue
            Case "GaugeTimer"
                ' TimeAtLevelClick alternates on each GaugeTimer click. On the first click, the
                ' timer panel follows the button, and settings is hidden when the button went off.
                ' On the next click, the flag is cleared, the timer panel follows the button, and
                ' settings is shown again.
                If Not TimeAtLevelClick Then
                    TimeAtLevelClick = True
                    PnlTimeAtLevel.Visible = newValue
                    If Not newValue Then
                        PnlSettings.Visible = False
                    End If
                ElseIf TimeAtLevelClick Then
                    TimeAtLevelClick = False
                    PnlTimeAtLevel.Visible = newValue
                    PnlSettings.Visible = True
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' returns true if button should be pressed.
    ''' </summary>
    ''' <param name="selected"></param>
    ''' <returns></returns>
    Private Function HighlightToolButton(selected As ToolStripItem) As Boolean

        ' Items that are not ToolStripButton objects are never highlighted and give False. A
        ' pressed button is released and gives False. Otherwise the button is pressed and True is
        ' returned.
        If TypeOf selected Is ToolStripButton Then

            Dim clickedBtn = DirectCast(selected, ToolStripButton)

            If ActiveButtons.Contains(clickedBtn) Then

                'Disable it
                clickedBtn.BackColor = System.Drawing.SystemColors.Control
                ActiveButtons.Remove(clickedBtn)

                Return False

            Else

                'must check exclusivity
                If MutuallyExclusive.ContainsKey(clickedBtn.Name) Then

                    'To prevent conflicts,
                    Dim excludes = MutuallyExclusive(clickedBtn.Name)
                    ' The loop runs backwards so that RemoveAt does not shift an entry that has
                    ' not been checked yet. Every active button whose name matches the excluded
                    ' name is released.
                    For I = ActiveButtons.Count - 1 To 0 Step -1
                        If ActiveButtons(I).Name = excludes Then
                            'Forcefully disable
                            ActiveButtons(I).BackColor = System.Drawing.SystemColors.Control
                            ActiveButtons.RemoveAt(I)
                        End If
                    Next

                End If

                'Now we want to enable it.
                If ActiveButtons.Count >= 3 Then
                    'Disable one
                    ActiveButtons(0).BackColor = System.Drawing.SystemColors.Control
                    ' At most three buttons stay pressed, and the oldest is at index 0. For
                    ' example, with A, B and C active, clicking D releases A and leaves B, C and
                    ' D.
                    ActiveButtons.RemoveAt(0)
                End If

                clickedBtn.BackColor = System.Drawing.Color.LightSteelBlue
                ActiveButtons.Add(clickedBtn)
                Return True

            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Checks and sends the three time-at-level values in order: dwell time, then sensitivity, then
    ''' threshold. It stops at the first bad or rejected value, and ShowNAKUI marks that field red.
    ''' Values sent before the failure have already reached the gauge.
    ''' </summary>
    Private Sub btnTimeAtLevelUpload_Click(sender As Object, e As EventArgs) Handles btnTimeAtLevelUpload.Click
        ' General panel reset
        PnlBottomForm.BackColor = SystemColors.Control
        txtDwellTime.BackColor = SystemColors.Window
        txtLevelSensitivity.BackColor = SystemColors.Window
        txtStartOffset.BackColor = SystemColors.Window
        lblUploadMessage.Visible = False
        PicNotificationOK.Visible = False
        ProgressBar.Visible = False

        ' 1. Validate Dwell Time (decimal seconds – tenths only)
        Dim rawDwellTime As Decimal
        ' Decimal.TryParse uses the current culture, so the decimal separator typed must match the
        ' PC's settings.
        If Not Decimal.TryParse(txtDwellTime.Text, rawDwellTime) Then
            ShowNAKUI(txtDwellTime, "Invalid dwell time.")
            Exit Sub
        End If

        If rawDwellTime < 0.1D OrElse rawDwellTime > 99.9D Then
            ShowNAKUI(txtDwellTime, "Dwell time must be between 0.1 and 99.9 seconds.")
            Exit Sub
        End If

        ' Enforce tenths (only 1 decimal place allowed)
        If (rawDwellTime * 10D) Mod 1D <> 0D Then
            ' 2.3 gives 23 Mod 1 = 0 and is accepted. 2.35 gives 23.5 Mod 1 = 0.5 and is rejected.
            ShowNAKUI(txtDwellTime, "Dwell time must be in tenths of a second.")
            Exit Sub
        End If

        ' InvariantCulture makes the command always use a period, for example "<dwell_time,2.3>",
        ' whatever the PC's culture.
        Dim dwellTimeCmd As String = rawDwellTime.ToString(CultureInfo.InvariantCulture)

        If Not SendCommandAndWatchForNAK($"<dwell_time,{dwellTimeCmd}>") Then
            ShowNAKUI(txtDwellTime, "Device rejected dwell time.")
            Exit Sub
        End If

        ' 2. Validate Dwell Sensitivity (inches or millimeters)
        Dim rawDwellSensitivity As Decimal
        Dim dwellSensitivityCmd As Integer
        If CboUnits.Text = "Inches" Then
            If Not Decimal.TryParse(txtLevelSensitivity.Text, rawDwellSensitivity) Then
                ShowNAKUI(txtLevelSensitivity, "Invalid dwell sensitivity.")
                Exit Sub
            End If
            ' The inches value is turned into hundredths of a millimetre. For example, 0.05 in ×
            ' 25.4 = 1.27 mm, rounded to 2 places gives 1.27, and × 100 gives 127. 0.4 in gives
            ' 10.16 mm, which is 1016 and fails the 1 to 999 range check below.
            dwellSensitivityCmd = CInt(Math.Round((rawDwellSensitivity * (254D / 10D)), 2, MidpointRounding.AwayFromZero) * 100D) ' Two decimal place rounding with the MidpointRounding.AwayFromZero Proper rounding, up if 0.5
        Else
            ' In millimetre mode, the whole number typed is sent as it is and checked against the
            ' same 1 to 999 range as the converted inch value.
            If Not Integer.TryParse(txtLevelSensitivity.Text, dwellSensitivityCmd) Then
                ShowNAKUI(txtLevelSensitivity, "Dwell sensitivity must be a whole number.")
                Exit Sub
            End If
        End If
        If dwellSensitivityCmd < 1 OrElse dwellSensitivityCmd > 999 Then
            ShowNAKUI(txtLevelSensitivity, "Dwell sensitivity must be between 0.01 and 9.99 mm.")
            Exit Sub
        End If
        If Not SendCommandAndWatchForNAK($"<dwell_sensitivity,{dwellSensitivityCmd}>") Then
            ShowNAKUI(txtLevelSensitivity, "Device rejected dwell sensitivity.")
            Exit Sub
        End If

        ' 3. Validate Dwell Threshold (raw units)
        Dim dwellThreshold As Integer
        If Not Integer.TryParse(txtStartOffset.Text, dwellThreshold) Then
            ShowNAKUI(txtStartOffset, "Dwell threshold must be a whole number.")
            Exit Sub
        End If

        If dwellThreshold < 1 OrElse dwellThreshold > 999 Then
            ShowNAKUI(txtStartOffset, "Dwell threshold must be between 1 and 999.")
            Exit Sub
        End If

        If Not SendCommandAndWatchForNAK($"<dwell_threshold,{dwellThreshold}>") Then
            ShowNAKUI(txtStartOffset, "Device rejected dwell threshold.")
            Exit Sub
        End If

        ' All values accepted — show success UI
        Me.Invoke(New MethodInvoker(Sub()
                                        PnlBottomForm.BackColor = Color.LightGreen
                                        lblUploadMessage.Visible = True
                                        lblUploadMessage.Text = "Time @ level settings updated successfully..."

                                        PicNotificationOK.Visible = True
                                        PicNotificationOK.Image = My.Resources.icons8_ok_40
                                        TmrUploadNotifications.Interval = 2500
                                        TmrUploadNotifications.Start()
                                    End Sub))
    End Sub


    ''' <summary>
    ''' Shows the red bar, the cancel icon and the message, and marks failedTextBox red. The boxes
    ''' are set back to white at the start of the next upload.
    ''' </summary>
    Private Sub ShowNAKUI(failedTextBox As Control, message As String)
        Me.Invoke(New MethodInvoker(Sub()
                                        PnlBottomForm.BackColor = Color.LightCoral
                                        PicNotificationOK.Image = My.Resources.icons8_cancel_40
                                        PicNotificationOK.Visible = True

                                        lblUploadMessage.Visible = True
                                        lblUploadMessage.Text = message

                                        failedTextBox.BackColor = Color.LightCoral

                                        TmrUploadNotifications.Interval = 2500
                                        TmrUploadNotifications.Start()
                                    End Sub))
    End Sub

    ''' <summary>
    ''' Sends cmd and watches the reply for timeoutMs, 300 ms by default, polling every 10 ms. Any
    ''' "NAK" text gives False at once. An ACK, another reply or silence all give True once the time
    ''' runs out, so an upload without NAK checking still succeeds.
    ''' </summary>
    Private Function SendCommandAndWatchForNAK(cmd As String, Optional timeoutMs As Integer = 300) As Boolean
        ' Returns True if ACK or no response, False if NAK detected

        SyncLock serialCOMDiscover
            ' Stale input is dropped before the write, so a NAK left from an earlier command is
            ' not counted against this one.
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.Write(cmd)

            Dim startTime As DateTime = DateTime.Now
            Dim responseBuffer As String = ""

            Do
                responseBuffer &= serialCOMDiscover.ReadExisting()

                If responseBuffer.Contains("<NAK>") OrElse responseBuffer.Contains("NAK") Then
                    Return False ' Rejected
                End If

                ' DoEvents lets the window repaint and handle events while waiting. A TmrReadings
                ' tick fired here runs on this same thread, where Monitor.IsEntered sees the lock
                ' held and leaves the port alone.
                System.Windows.Forms.Application.DoEvents()
                Thread.Sleep(10)

            Loop While (DateTime.Now - startTime).TotalMilliseconds < timeoutMs
        End SyncLock

        Return True ' Accepted (no NAK detected)
    End Function

    ''' <summary>
    ''' Switches time at level on or off. The text boxes and the upload button follow it, the choice
    ''' is saved in My.Settings, and "&lt;time_at_level,y&gt;" or "&lt;time_at_level,n&gt;" is sent.
    ''' </summary>
    Private Sub BtnTimeAtLevelActive_Click(sender As Object, e As EventArgs) Handles BtnTimeAtLevelActive.Click
        Try
            If EnableTimeAtLevel = False Then
                EnableTimeAtLevel = True
                My.Settings.EnableTimeLevel = True
                btnTimeAtLevelUpload.Enabled = True
                txtDwellTime.Enabled = True
                txtLevelSensitivity.Enabled = True
                txtStartOffset.Enabled = True
                PnlTimeAtLevelOptions.Enabled = True
                Thread.Sleep(100)
                serialCOMDiscover.Write("<time_at_level,y>")
                BtnTimeAtLevelActive.Image = My.Resources.XU_Toggle_On_30
            Else
                If EnableTimeAtLevel = True Then
                    EnableTimeAtLevel = False
                    btnTimeAtLevelUpload.Enabled = False
                    txtDwellTime.Enabled = False
                    txtLevelSensitivity.Enabled = False
                    txtStartOffset.Enabled = False
                    PnlTimeAtLevelOptions.Enabled = False
                    My.Settings.EnableTimeLevel = False
                    Thread.Sleep(100)
                    serialCOMDiscover.Write("<time_at_level,n>")
                    BtnTimeAtLevelActive.Image = My.Resources.XU_Toggle_Off_30
                End If
            End If
            My.Settings.Save()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' The order matters: the check boxes first set the inputs they control, the direction list is
    ''' filled only if empty, and the gauge information is read before TmrReadings starts, so the
    ''' tick does not take the &lt;info&gt; reply.
    ''' </summary>
    Private Sub FrmXGaugeEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The limit and timeout inputs follow their check boxes from the start.
        ChkToleranceON_CheckedChanged(ChkToleranceON, EventArgs.Empty)
        chkSleepON_CheckedChanged(chkSleepON, EventArgs.Empty)
        If CboDirection.Items.Count = 0 Then CboDirection.Items.AddRange(New Object() {"+", "-"})
        ReadGaugeInformation()
        TmrReadings.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks the gauge for its information (&lt;info&gt;, as the main window's USB path does) and
    ''' fills the labels and the settings panels. The reply's entries become wirelessArray, with
    ''' the model (200X, 241X, 241X-B or TPX) in entry 3, where the readings' parse looks for it.
    ''' </summary>
    Private Function ReadGaugeInformation() As Boolean
        ' The timer's previous state is saved and the timer stopped so no tick reads the port
        ' during the 500 ms wait. Finally restores the state on every path, including the early
        ' Return False.
        Dim ReadingsOn As Boolean = TmrReadings.Enabled
        TmrReadings.Enabled = False
        Try
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.Write("<info>" & vbCr)
            Thread.Sleep(500)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            ' GWHIZInfoCommand decides whether the reply in strDataCOM1 is usable. When it is not,
            ' nothing on screen is changed.
            If Not GWHIZInfoCommand() Then
                ShowUploadResult(False, "The Gauge Information was not received. Please resend.")
                Return False
            End If
            ' The model is the gauge's type (entry 4) without the padding of its 8 characters.
            Gauges = GaugeInfoType.TrimEnd("-"c).Trim()
            ' The info entries are copied, not shared, before entry 3 is overwritten with the
            ' trimmed model.
            wirelessArray = CType(_BLEAppArrayMessageINFO.Clone(), String())
            wirelessArray(3) = Gauges

            lblXGaugeFrmHeader.Text = Gauges
            lblGaugeModelData.Text = Gauges
            lblGaugeLabelData.Text = GaugeInfoLabel
            lblGaugeSerialData.Text = GaugeInfoModel
            lblFirmwareData.Text = GaugeInfoFirmware
            lblFirmwareVersionData.Text = GaugeInfoFirmware
            lblFirmwareDateTimeData.Text = GaugeInfoFirmwareDate
            lblFormwareVersionDateData.Text = GaugeInfoFirmwareDate
            lblRadioVersion.Text = GaugeInfoRadioVersion
            If GaugeInfoForceUnits = "m" Then
                lblGaugeUnitData.Text = "mm - Metric"
                CboUnits.Text = "Millimeters"
            ElseIf GaugeInfoForceUnits = "e" Then
                lblGaugeUnitData.Text = "e - English"
                CboUnits.Text = "Inches"
            End If

            ' Settings: the label, the sleep timeout (240 x the minutes shown, 0 when it never
            ' sleeps), the gauge ID in the output (29) and ACK/NAK (27).
            txtGaugeLabelValue.Text = GaugeInfoLabel
            Dim TimeOut As Integer
            If Integer.TryParse(GaugeInfoTimeout, TimeOut) Then
                chkSleepON.Checked = TimeOut > 0
                ' Integer division by 240 gives the minutes shown. For example, 2400 gives "10". A
                ' timeout of 0 unchecks sleep and leaves the list as it was.
                If TimeOut > 0 Then CboTimeOut.Text = CStr(TimeOut \ 240)
            End If
            ' Entries 27 and 29 are read only when the reply has at least 30 entries, so a short
            ' reply keeps the current check boxes.
            If wirelessArray.Length > 29 Then
                chkSerialON.Checked = wirelessArray(29).Trim() = "y"
                chkCOMON.Checked = wirelessArray(27).Trim() = "y"
            End If

            ' A 200X gives one reading; the others give a second, and a TPX has flush and gap.
            lblReadingHeader2.Visible = Gauges <> "200X"
            ' These controls exist only for TPX flush and gap. UploadGaugeSettings and the export
            ' use txtOffsetFlush.Visible to decide whether to include the offsets.
            For Each TPControl As Control In New Control() {lblOffsetLabelFlush, txtOffsetFlush, lblOffsetLabelGap, txtOffsetGap, lblZeroFlush, lblZeroGap, ChkZeroGap}
                TPControl.Visible = Gauges = "TPX"
            Next
            Return True
        Catch ex As Exception
            ShowUploadResult(False, "The Gauge Information was not received. Please resend.")
            Return False
        Finally
            TmrReadings.Enabled = ReadingsOn
        End Try
    End Function

    ''' <summary>
    ''' Downloading is a fresh information read, with the wait cursor shown while the read blocks.
    ''' </summary>
    Private Sub btnDownloadSettings_Click(sender As Object, e As EventArgs) Handles btnDownloadSettings.Click
        Me.Cursor = Cursors.WaitCursor
        If ReadGaugeInformation() Then ShowUploadResult(True, "Gauge settings downloaded...")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnUSBConnection_Click(sender As Object, e As EventArgs) Handles btnUSBConnection.Click
        Me.Cursor = Cursors.WaitCursor
        If ReadGaugeInformation() Then ShowUploadResult(True, "Gauge Information received from " & Gauges & ".")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads what the gauge sent since the last tick: its readings (distance, and for 241X, 241X-B
    ''' and TPX the temperature) go to the reading labels and the readings grid. Every 30 seconds,
    ''' and on the first tick, &lt;batt_percent&gt; is sent, and the next tick reads the percent.
    ''' </summary>
    Private Sub TmrReadings_Tick(sender As Object, e As EventArgs) Handles TmrReadings.Tick
        ' While an upload waits for its reply (SendCommandAndWatchForNAK holds the port), the tick
        ' leaves the port alone.
        If TmrReadingsBusy OrElse Monitor.IsEntered(serialCOMDiscover) Then Exit Sub
        ' TmrReadingsBusy blocks a second tick from starting while this one runs. That can happen
        ' when code in this handler lets queued events run.
        TmrReadingsBusy = True
        Try
            ' ACK bytes are removed so that only readings and the battery percent remain. The text
            ' is split on CR and LF, so each line of a reply is handled alone.
            Dim SerialPortData As String = If(serialCOMDiscover.BytesToRead > 0, serialCOMDiscover.ReadExisting(), "").Replace(vbAck, "")
            For Each Line As String In SerialPortData.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Line = Line.Trim()
                Dim Percent As Integer
                ' ReadingStage 1 means <batt_percent> was sent on an earlier tick. The first line
                ' that parses as a whole number is taken as the percent, and the stage returns to
                ' 0.
                If ReadingStage = 1 AndAlso Integer.TryParse(Line, Percent) Then
                    strDataBatteryLevel = Line
                    BatterLevelData = Line
                    lblbatteryPercentage.Text = BatterLevelData & " %"
                    ReadingStage = 0
                ElseIf Line <> String.Empty Then
                    GaugeRequestTime = Date.Now
                    _WGaugeArrayMessageData = Line.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim SerialPortDataDistance As String = _WGaugeArrayMessageData(0)
                    ' A line with one value, such as a 200X reading, gets "N/A" as its
                    ' temperature. The grid then shows an empty temperature column for a 200X.
                    Dim SerialPortDataTemperature As String = If(_WGaugeArrayMessageData.Length > 1, _WGaugeArrayMessageData(1), "N/A")
                    lblReadingHeader1.Text = SerialPortDataDistance
                    If Gauges <> "200X" Then lblReadingHeader2.Text = SerialPortDataTemperature
                    lblDateTimeData.Text = GaugeRequestTime.ToString("MM/dd/yyyy HH:mm:ss")
                    GridViewXGaugeData.Rows.Add({lblDateTimeData.Text, SerialPortDataDistance, If(Gauges <> "200X", SerialPortDataTemperature, ""), BatterLevelData})
                End If
            Next

            ' Requests the battery percent again once 30 s have passed since the last request, and
            ' sets ReadingStage so the reply is read on a later tick.
            If (Date.Now - BatteryRequestTime).TotalSeconds >= 30 Then
                serialCOMDiscover.Write("<batt_percent>")
                BatteryRequestTime = Date.Now
                ReadingStage = 1
            End If
        Catch ex As Exception
        Finally
            TmrReadingsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Zeroes the reading. Only a NAK within 300 ms counts as a rejection.
    ''' </summary>
    Private Sub btnZero_Click(sender As Object, e As EventArgs) Handles btnZero.Click
        If SendCommandAndWatchForNAK("<zero>") Then
            ShowUploadResult(True, "Gauge reading zeroed...")
        Else
            ShowUploadResult(False, "Device rejected the zero.")
        End If
    End Sub

    Private Sub ChkToleranceON_CheckedChanged(sender As Object, e As EventArgs) Handles ChkToleranceON.CheckedChanged
        ' The limits can only be entered while tolerance is checked.
        txtLimitNeg.Enabled = ChkToleranceON.Checked
        txtGaugeLabel.Enabled = ChkToleranceON.Checked
        lblLimitHI.Visible = ChkToleranceON.Checked
        txtGaugeLabel.Visible = ChkToleranceON.Checked
    End Sub

    ''' <summary>
    ''' The gauge panel: label, sleep timeout, tolerance and its limits (HI in txtGaugeLabel, LO in
    ''' txtLimitNeg), zero lock, the TPX flush and gap offsets, and the direction. Each is sent as it
    ''' passes its check; a NAK marks the field and ends the upload.
    ''' </summary>
    Private Function UploadGaugeSettings() As Boolean
        ' Clears the red marks from the last attempt before sending. The fields are then sent in a
        ' fixed order, and the first rejection stops the rest.
        For Each Field As Control In New Control() {txtGaugeLabelValue, CboTimeOut, txtGaugeLabel, txtLimitNeg, txtOffsetFlush, txtOffsetGap, CboDirection}
            Field.BackColor = SystemColors.Window
        Next

        If Not SendCommandAndWatchForNAK($"<label,{txtGaugeLabelValue.Text.Trim()}>") Then
            ShowNAKUI(txtGaugeLabelValue, "Device rejected gauge label.")
            Return False
        End If

        Dim TimeOut As Integer = 0
        ' When sleep is off, TimeOut stays 0 and "<timeout,0>" is sent. The information read
        ' treats 0 as "never sleeps".
        If chkSleepON.Checked AndAlso Not Integer.TryParse(CboTimeOut.Text, TimeOut) Then
            ShowNAKUI(CboTimeOut, "Invalid sleep time.")
            Return False
        End If
        If Not SendCommandAndWatchForNAK($"<timeout,{TimeOut}>") Then
            ShowNAKUI(CboTimeOut, "Device rejected sleep time.")
            Return False
        End If

        If ChkToleranceON.Checked Then
            Dim LimitHI, LimitLO As Decimal
            If Not Decimal.TryParse(txtGaugeLabel.Text, LimitHI) Then
                ShowNAKUI(txtGaugeLabel, "Invalid limit (HI).")
                Return False
            End If
            If Not Decimal.TryParse(txtLimitNeg.Text, LimitLO) Then
                ShowNAKUI(txtLimitNeg, "Invalid limit (LO).")
                Return False
            End If
            X200XUpperLimit = LimitHI.ToString(CultureInfo.InvariantCulture)
            X200XNegativeLimit = LimitLO.ToString(CultureInfo.InvariantCulture)
            ' The limits are sent LO first, then HI, with invariant formatting. They are also kept
            ' in X200XNegativeLimit and X200XUpperLimit.
            If Not SendCommandAndWatchForNAK($"<tolerance,y,{X200XNegativeLimit},{X200XUpperLimit}>") Then
                ShowNAKUI(txtLimitNeg, "Device rejected tolerance limits.")
                Return False
            End If
        ElseIf Not SendCommandAndWatchForNAK("<tolerance,n>") Then
            ShowNAKUI(txtLimitNeg, "Device rejected tolerance.")
            Return False
        End If

        If Not SendCommandAndWatchForNAK($"<zero_lock,{If(ChkZeroLockON.Checked, "y", "n")}>") Then
            ShowNAKUI(txtGaugeLabelValue, "Device rejected zero lock.")
            Return False
        End If

        If txtOffsetFlush.Visible Then
            Dim OffsetFlush, OffsetGap As Decimal
            If Not Decimal.TryParse(txtOffsetFlush.Text, OffsetFlush) Then
                ShowNAKUI(txtOffsetFlush, "Invalid flush offset.")
                Return False
            End If
            If Not Decimal.TryParse(txtOffsetGap.Text, OffsetGap) Then
                ShowNAKUI(txtOffsetGap, "Invalid gap offset.")
                Return False
            End If
            X200OffsetFlush = OffsetFlush.ToString(CultureInfo.InvariantCulture)
            X200Offsetgap = OffsetGap.ToString(CultureInfo.InvariantCulture)
            If Not SendCommandAndWatchForNAK($"<offset,f,{X200OffsetFlush}>") Then
                ShowNAKUI(txtOffsetFlush, "Device rejected flush offset.")
                Return False
            End If
            If Not SendCommandAndWatchForNAK($"<offset,g,{X200Offsetgap}>") Then
                ShowNAKUI(txtOffsetGap, "Device rejected gap offset.")
                Return False
            End If
        End If

        ' An empty direction is not sent, so the gauge keeps its current direction.
        If CboDirection.Text <> String.Empty AndAlso Not SendCommandAndWatchForNAK($"<direction,{CboDirection.Text}>") Then
            ShowNAKUI(CboDirection, "Device rejected direction.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The display panel: units (m or e, as the gauge information gives them), inverted
    ''' background and screen auto flip.
    ''' </summary>
    Private Function UploadDisplaySettings() As Boolean
        ' Only "Millimeters" and "Inches" are accepted. "Inches" is sent as e and "Millimeters" as
        ' m, the same letters the information read maps back to these texts. Invert and auto flip
        ' rejections also mark CboUnits, since the check boxes have no red mark.
        CboUnits.BackColor = SystemColors.Window
        If CboUnits.Text <> "Millimeters" AndAlso CboUnits.Text <> "Inches" Then
            ShowNAKUI(CboUnits, "Choose the units.")
            Return False
        End If
        If Not SendCommandAndWatchForNAK($"<f_units,{If(CboUnits.Text = "Inches", "e", "m")}>") Then
            ShowNAKUI(CboUnits, "Device rejected units.")
            Return False
        End If
        If Not SendCommandAndWatchForNAK($"<invert,{If(chkInvert.Checked, "y", "n")}>") Then
            ShowNAKUI(CboUnits, "Device rejected invert background.")
            Return False
        End If
        If Not SendCommandAndWatchForNAK($"<auto_flip,{If(ChkScreenAutoFlip.Checked, "y", "n")}>") Then
            ShowNAKUI(CboUnits, "Device rejected screen auto flip.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The communication panel: the gauge serial in the output, the end of line (as the G-Force
    ''' screen sends it) and ACK/NAK.
    ''' </summary>
    Private Function UploadCommunicationSettings() As Boolean
        ' An end of line other than CR, CR+LF or TAB leaves strSendEOL as Nothing, and no <eol>
        ' command is sent.
        cboEOL.BackColor = SystemColors.Window
        Dim strSendEOL As String = Nothing
        If cboEOL.Text = "CR" Then strSendEOL = "cr"
        If cboEOL.Text = "CR+LF" Then strSendEOL = "crlf"
        If cboEOL.Text = "TAB" Then strSendEOL = "tab"

        If Not SendCommandAndWatchForNAK($"<gid,{If(chkSerialON.Checked, "y", "n")}>") Then
            ShowNAKUI(cboEOL, "Device rejected gauge serial.")
            Return False
        End If
        If strSendEOL IsNot Nothing AndAlso Not SendCommandAndWatchForNAK($"<eol,{strSendEOL}>") Then
            ShowNAKUI(cboEOL, "Device rejected end of line.")
            Return False
        End If
        If Not SendCommandAndWatchForNAK($"<ack_req,{If(chkCOMON.Checked, "y", "n")}>") Then
            ShowNAKUI(cboEOL, "Device rejected ACK/NAK.")
            Return False
        End If
        Return True
    End Function

    Private Sub btnGaugeSettings_Click(sender As Object, e As EventArgs) Handles btnGaugeSettings.Click
        ' AndAlso stops at the first failure. After a successful upload, the information is read
        ' again so the screen shows the gauge's stored values.
        If UploadGaugeSettings() AndAlso ReadGaugeInformation() Then ShowUploadResult(True, "Gauge settings updated successfully...")
    End Sub

    Private Sub btnDidplay_Click(sender As Object, e As EventArgs) Handles btnDidplay.Click
        If UploadDisplaySettings() AndAlso ReadGaugeInformation() Then ShowUploadResult(True, "Display settings updated successfully...")
    End Sub

    Private Sub btnGaugeCommunication_Click(sender As Object, e As EventArgs) Handles btnGaugeCommunication.Click
        If UploadCommunicationSettings() AndAlso ReadGaugeInformation() Then ShowUploadResult(True, "Communication settings updated successfully...")
    End Sub

    Private Sub btnUploadSettings_Click(sender As Object, e As EventArgs) Handles btnUploadSettings.Click
        ' Sends the gauge, display and communication panels in that order, stopping at the first
        ' rejection, then reads the information once.
        If UploadGaugeSettings() AndAlso UploadDisplaySettings() AndAlso UploadCommunicationSettings() AndAlso ReadGaugeInformation() Then
            ShowUploadResult(True, "All settings updated successfully...")
        End If
    End Sub

    ''' <summary>
    ''' Writes the gauge's information and settings, as the screen shows them, to a text file in the
    ''' folder btnbrowse opens.
    ''' </summary>
    Private Sub btnExportSettings_Click(sender As Object, e As EventArgs) Handles btnExportSettings.Click
        Try
            ' The same folder btnbrowse opens. It is created here too, since the export may run
            ' before that button is ever used.
            If Not Directory.Exists("C:\ProgramData\EVDARIA Corporation\") Then
                Directory.CreateDirectory("C:\ProgramData\EVDARIA Corporation\")
            End If
            ' The timestamp in the name, for example XGaugeSettings_MMddyyyy_HHmmss.txt, gives
            ' each export its own file unless two happen within the same second.
            Dim FilePath As String = "C:\ProgramData\EVDARIA Corporation\" & "XGaugeSettings_" & DateTime.Now.ToString("MMddyyyy_HHmmss") & ".txt"
            ' Using closes the file before the success message names it.
            Using LogFile As New StreamWriter(FilePath)
                LogFile.Write("Gauge Model: " & lblGaugeModelData.Text & vbCrLf)
                LogFile.Write("Gauge Label: " & lblGaugeLabelData.Text & vbCrLf)
                LogFile.Write("Gauge Serial: " & lblGaugeSerialData.Text & vbCrLf)
                LogFile.Write("Firmware Version: " & lblFirmwareData.Text & vbCrLf)
                LogFile.Write("Firmware Date: " & lblFirmwareDateTimeData.Text & vbCrLf)
                LogFile.Write("Radio Version: " & lblRadioVersion.Text & vbCrLf)
                LogFile.Write("Gauge Units: " & lblGaugeUnitData.Text & vbCrLf)
                LogFile.Write("Battery Level: " & lblbatteryPercentage.Text & vbCrLf)
                LogFile.Write("Auto Sleep: " & If(chkSleepON.Checked, CboTimeOut.Text & " mins", "Off") & vbCrLf)
                ' Written as LO / HI, the same order as the <tolerance> command.
                LogFile.Write("Tolerance: " & If(ChkToleranceON.Checked, txtLimitNeg.Text & " / " & txtGaugeLabel.Text, "Off") & vbCrLf)
                LogFile.Write("Zero Lock: " & If(ChkZeroLockON.Checked, "On", "Off") & vbCrLf)
                If txtOffsetFlush.Visible Then LogFile.Write("Offset (F/G): " & txtOffsetFlush.Text & " / " & txtOffsetGap.Text & vbCrLf)
                LogFile.Write("Polarity: " & CboDirection.Text & vbCrLf)
                LogFile.Write("Units: " & CboUnits.Text & vbCrLf)
                LogFile.Write("Invert Background: " & If(chkInvert.Checked, "On", "Off") & vbCrLf)
                LogFile.Write("Screen Auto Flip: " & If(ChkScreenAutoFlip.Checked, "On", "Off") & vbCrLf)
                LogFile.Write("Gauge Serial Sent: " & If(chkSerialON.Checked, "On", "Off") & vbCrLf)
                LogFile.Write("EOL Packet: " & cboEOL.Text & vbCrLf)
                LogFile.Write("ACK/NAK: " & If(chkCOMON.Checked, "On", "Off") & vbCrLf)
            End Using
            ShowUploadResult(True, "Gauge settings exported to " & FilePath)
        Catch ex As Exception
            ShowUploadResult(False, "The gauge settings could not be exported.")
        End Try
    End Sub

    Private Sub PicXGaugeFrmHeader_Click(sender As Object, e As EventArgs) Handles PicXGaugeFrmHeader.Click
        ' Puts back what btnInfo_Click moved: the picture to its place, the panel hidden, and the
        ' small info picture to open it again.
        PnlAdditionalInfo.Visible = False
        PicXGaugeFrmHeader.Location = New Point(781, 9)
        PnlAdditionalInfo.Location = New Point(434, 9)
        PicGaugeInfo.Visible = True
    End Sub

    ''' <summary>
    ''' The notification the uploads show: green with OK, or red with cancel, hidden again by
    ''' TmrUploadNotifications 2500 ms later.
    ''' </summary>
    Private Sub ShowUploadResult(accepted As Boolean, message As String)
        ' Stopping the timer before restarting it makes the 2500 ms count from this message, even
        ' if an earlier message was still showing.
        PnlBottomForm.BackColor = If(accepted, Color.LightGreen, Color.LightCoral)
        PicNotificationOK.Image = If(accepted, My.Resources.icons8_ok_40, My.Resources.icons8_cancel_40)
        PicNotificationOK.Visible = True
        lblUploadMessage.Visible = True
        lblUploadMessage.Text = message
        TmrUploadNotifications.Stop()
        TmrUploadNotifications.Interval = 2500
        TmrUploadNotifications.Start()
    End Sub

End Class
