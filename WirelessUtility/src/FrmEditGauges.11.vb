' Drives the gauge edit form's device commands and panel state. It uploads the ticked shift or
' line entry as a bracketed serial command, refills those two grids with defaults, sends the
' end-of-line setting, and downloads three curve sets before opening FrmCharts. Each device
' exchange on serialCOMDiscover has the same shape: Write a command, sleep a fixed time on the UI
' thread, then take whatever ReadExisting returns and either look for vbAck or split it on
' carriage returns. Results share one status trio: pnlEditBottom turns LightGreen or Tomato, PicOK
' shows the ok or cancel icon, and lblGaugeEditScreenPageStatusText holds the message. UPT is a
' form-level counter that the default and chart routines reset, step and copy into a UserControl's
' rr member before repainting it. The remaining handlers lock and unlock related checkboxes and
' combo boxes by mode, clamp the gauge range, and move the form while the top panel sets Drag.
Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends "&lt;shift,name&gt;" for each row that has a name and a ticked box, then waits 1 s and
    ''' reads the reply. Only one row may be ticked. vbAck, the ASCII acknowledge, anywhere in the
    ''' reply counts as success. An empty reply is neither success nor failure, and the loop goes
    ''' on. The wait runs for every row, ticked or not, so a 3-row grid takes about 3 s.
    ''' </summary>
    Private Sub TSShiftUpload_Click(sender As Object, e As EventArgs) Handles TSShiftUpload.Click
        'UPLOAD SHIFT TAB--------
        Dim intChecked As Integer
        Try
            UPT = 0
            For RowIndx As Integer = 0 To DataGridShifts.RowCount - 1
                ' A row qualifies only when column 0 compares unequal to "" and column 1 compares
                ' equal to True, so rows with blank names are skipped. Because And evaluates both
                ' sides, both cells are read on every row.
                If Not DataGridShifts.Rows(RowIndx).Cells(0).Value = "" And DataGridShifts.Rows(RowIndx).Cells(1).Value = True Then
                    Dim columnA As String = DataGridShifts.Rows(RowIndx).Cells(0).Value
                    ' intChecked counts ticked rows across the whole grid. With rows 0 and 2
                    ' ticked, row 0's command has already been written by the time row 2 raises
                    ' the count to 2 and ends the handler.
                    intChecked = intChecked + 1
                    ' A second ticked row stops the upload before its command is written.
                    If intChecked > 1 Then
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "Too many Items checked. Please uncheck an item."
                        Application.DoEvents()
                        Exit Sub
                    End If
                    ' The column 0 text goes into the command as it stands, with no line
                    ' terminator; a row named 1 sends <shift,1>.
                    serialCOMDiscover.Write("<shift," & columnA & ">")
                End If

                System.Threading.Thread.Sleep(1000)
                ' ReadExisting returns only what has arrived so far, so a reply that comes later
                ' than the 1 s wait is read on the next row's pass.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' Each non-empty read overwrites the status: an ack turns it green and the loop
                ' carries on, while any other text turns it red and ends the handler. With the
                ' default grid only row 1 is ticked, so its ack sets green and the empty reads on
                ' rows 2 and 3 leave it green.
                If Not strDataCOM1 = "" Then
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Active Shift was Updated.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "No Response from the G-Force."
                        Application.DoEvents()
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any exception in the loop lands here, for example a Write on a port that is not
            ' open, and shows the generic device message.
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue with the command being set to the device."
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Works row by row like TSShiftUpload_Click but reads DataGridLines and sends
    ''' &lt;line,name&gt;. The one-ticked-row limit, the 1 s wait on every row and the vbAck test
    ''' are the same, so a default six-row grid takes about 6 s.
    ''' </summary>
    Private Sub TSLineUploads_Click(sender As Object, e As EventArgs) Handles TSLineUploads.Click
        'UPLOAD Line TAB---------
        Dim intChecked As Integer
        Try
            UPT = 0
            For RowIndx As Integer = 0 To DataGridLines.RowCount - 1
                If Not DataGridLines.Rows(RowIndx).Cells(0).Value = "" And DataGridLines.Rows(RowIndx).Cells(1).Value = True Then
                    Dim columnA As String = DataGridLines.Rows(RowIndx).Cells(0).Value
                    intChecked = intChecked + 1
                    If intChecked > 1 Then
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "Too many Items checked. Please uncheck an item."
                        Application.DoEvents()
                        Exit Sub
                    End If
                    ' After TSLineDefaults_Click the row names are 1 to 3 and A to C, so ticking
                    ' row A sends <line,A>.
                    serialCOMDiscover.Write("<line," & columnA & ">")
                End If

                System.Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                If Not strDataCOM1 = "" Then
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Active Line was Updated.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "No Response from the G-Force."
                        Application.DoEvents()
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue with the command being set to the device."
            Application.DoEvents()
        End Try
    End Sub


    Private Sub chkVelocityONLY_CheckedChanged(sender As Object, e As EventArgs) Handles chkVelocityONLY.CheckedChanged
        ' Checking locks the form to velocity. Only the velocity display and send boxes stay
        ' ticked, the work and force boxes are unticked and disabled, and both combo boxes are set
        ' and locked. Unchecking ticks and re-enables all six boxes and unlocks the combos, but
        ' leaves their text as it was.
        If chkVelocityONLY.Checked = True Then
            lblVelocityONLYONOff.Visible = True
            lblVelocityONLYONOff.Text = "<ON>"
            chkVelocityDisplay.Checked = True
            chkWorkDisplay.Checked = False
            chkForceDisplay.Checked = False
            chkVelocitySend.Checked = True
            chkWorkSend.Checked = False
            chkForceSend.Checked = False
            chkWorkSend.Enabled = False
            chkForceSend.Enabled = False
            chkWorkDisplay.Enabled = False
            chkForceDisplay.Enabled = False
            cboParameters.Text = "Velocity"
            cboParameters.Enabled = False

            cboWorkLabel.Text = "Nm (Newton Meters)"
            cboWorkLabel.Enabled = False

        Else
            lblVelocityONLYONOff.Text = "<OFF>"
            lblVelocityONLYONOff.Visible = True
            chkVelocityONLY.Checked = False
            chkVelocityDisplay.Checked = True
            chkWorkDisplay.Checked = True
            chkForceDisplay.Checked = True
            chkVelocitySend.Checked = True
            chkWorkSend.Checked = True
            chkForceSend.Checked = True
            chkWorkSend.Enabled = True
            chkForceSend.Enabled = True
            chkWorkDisplay.Enabled = True
            chkForceDisplay.Enabled = True
            cboParameters.Enabled = True

            cboWorkLabel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the shift grid as rows 1, 2 and 3 with only row 1 ticked. It pauses 1 s per row, so
    ''' the refill takes about 3 s on the UI thread.
    ''' </summary>
    Private Sub TSShiftDefaults_Click(sender As Object, e As EventArgs) Handles TSShiftDefaults.Click
        'DEFAULT SHIFT TAB
        Try
            UPT = 0
            UserControl14.Visible = True

            ' The grid is cleared first, so any edited names and ticks are lost even if the loop
            ' fails partway.
            DataGridShifts.Rows.Clear()
            Dim intA As Integer = 1
            Dim strA As String = ""
            Dim blnA As Boolean = Nothing
            ' The loop runs for intA = 1, 2 and 3 and stops once it reaches 4.
            Do Until intA = 4

                If intA = 1 Then
                    blnA = True
                End If
                If intA = 2 Then
                    blnA = False
                End If
                If intA = 3 Then
                    blnA = False
                End If

                ' Assigning the Integer to a String gives its decimal text, so the rows are named
                ' "1", "2" and "3".
                strA = intA

                '   Progress bar
                UPT = UPT + 20
                ' UPT rises by 20 per row and ends at 60 for this grid. Its value goes to
                ' UserControl14.rr and the control is repainted at once, because Sleep then blocks
                ' the UI thread.
                UserControl14.rr = Me.UPT
                UserControl14.Invalidate()
                UserControl14.Update()
                UserControl14.Refresh()

                DataGridShifts.Rows.Add(strA, blnA)
                System.Threading.Thread.Sleep(1000)
                intA = intA + 1
            Loop
            ' UserControl14 is hidden again on both the success path and the failure path.
            UserControl14.Visible = False

            lblGaugeEditScreenPageStatusText.Text = "All G-Force Shift Values Updated."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True
        Catch ex As Exception
            Cursor = Cursors.Default
            ' Unlike the line defaults handler, this failure path also re-enables TSUser.
            TSUser.Enabled = True
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "Issue with reloading default Shift values in the grid..."
            UserControl14.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the line grid as six rows named 1, 2, 3, A, B and C with only row 1 ticked, pausing
    ''' 1 s per row for about 6 s in all.
    ''' </summary>
    Private Sub TSLineDefaults_Click(sender As Object, e As EventArgs) Handles TSLineDefaults.Click
        'DEFAULT LINE TAB

        Try
            UserControl16.Visible = True


            DataGridLines.Rows.Clear()
            Dim intA As Integer = 1
            Dim strA As String = Nothing
            Dim blnA As Boolean = Nothing
            ' UPT is reset after the grid is cleared. At 20 per row it reaches 120 after the sixth
            ' row.
            UPT = 0

            Do Until intA = 7
                If intA = 1 Then
                    blnA = True
                    ' strA is set inside each branch because rows 4 to 6 use letters instead of
                    ' the counter value.
                    strA = intA
                End If
                If intA = 2 Then
                    blnA = False
                    strA = intA
                End If
                If intA = 3 Then
                    blnA = False
                    strA = intA
                End If
                If intA = 4 Then
                    blnA = False
                    strA = "A"
                End If
                If intA = 5 Then
                    blnA = False
                    strA = "B"
                End If

                If intA = 6 Then
                    blnA = False
                    strA = "C"
                End If

                UPT = UPT + 20
                UserControl16.rr = Me.UPT
                UserControl16.Invalidate()
                UserControl16.Update()
                UserControl16.Refresh()

                DataGridLines.Rows.Add(strA, blnA)
                System.Threading.Thread.Sleep(1000)

                intA = intA + 1
            Loop
            UserControl16.Visible = False
            lblGaugeEditScreenPageStatusText.Text = "All G-Force Line Values Updated."
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Image = My.Resources.icons8_ok_40
            PicOK.Visible = True
        Catch ex As Exception
            UserControl16.Visible = False
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue with the command being set to the device."
            Application.DoEvents()
        End Try

    End Sub

    ''' <summary>
    ''' Two chains run in turn. The first matches either the character at
    ''' _BLEAppArrayMessageINFO(25) or the combo text. The second matches the text alone, so it
    ''' decides the final state whenever the text is one of the four modes. For example, a stored
    ''' "a" with text INLINE first sets the audit state; the second chain then enables cboParameters
    ''' and disables cboGaugeRange, but the parameter text stays Velocity.
    ''' </summary>
    Private Sub cboMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMode.SelectedIndexChanged
        ' _BLEAppArrayMessageINFO must hold at least 26 entries, or this indexing throws, and
        ' nothing in this handler catches it.
        If _BLEAppArrayMessageINFO(25) = "a" Or cboMode.Text = "AUDIT" Then 'enable for Audit 
            cboGaugeRange.Enabled = True
            cboParameters.Text = "Velocity"
            cboParameters.Enabled = False

        ElseIf _BLEAppArrayMessageINFO(25) = "l" Or cboMode.Text = "INLINE" Then
            cboGaugeRange.Enabled = False
            cboParameters.Enabled = True
            ChkAngleRestest.Checked = False
            ChkAngleRestest.Enabled = False
            ChkEnableAngle.Checked = False

        ElseIf _BLEAppArrayMessageINFO(25) = "b" Or cboMode.Text = "BASIC" Then
            cboGaugeRange.Enabled = False
            cboParameters.Enabled = True

        ElseIf _BLEAppArrayMessageINFO(25) = "d" Or cboMode.Text = "DATA COLLECT" Then
            cboGaugeRange.Enabled = False
            cboParameters.Enabled = True

        End If

        ' AUDIT is the only text for which the second chain enables cboGaugeRange; it also forces
        ' the parameter to Velocity and locks it.
        If cboMode.Text = "AUDIT" Then 'enable for Audit 
            cboGaugeRange.Enabled = True
            cboParameters.Text = "Velocity"
            cboParameters.Enabled = False

        ElseIf cboMode.Text = "INLINE" Then

            ' INLINE unticks both angle boxes and disables the angle retest box, and nothing in
            ' this handler enables that box again.
            cboGaugeRange.Enabled = False
            cboParameters.Enabled = True
            ChkAngleRestest.Checked = False
            ChkAngleRestest.Enabled = False
            ChkEnableAngle.Checked = False

        ElseIf cboMode.Text = "BASIC" Then
            cboGaugeRange.Enabled = False
            cboParameters.Enabled = True

        ElseIf cboMode.Text = "DATA COLLECT" Then
            cboGaugeRange.Enabled = False
            cboParameters.Enabled = True

        End If
    End Sub

    Private Sub cboGaugeRange_Leave(sender As Object, e As EventArgs) Handles cboGaugeRange.Leave
        ' On leaving, the texts "0", "0.0" and "0.00", empty text, and any text containing a minus
        ' sign all become 0.01, so "-5" becomes "0.01". Other zero spellings such as "0.000" stay
        ' as typed.
        If cboGaugeRange.Text = "0" Or cboGaugeRange.Text = "0.00" Or cboGaugeRange.Text = "0.0" Or cboGaugeRange.Text = "" Or cboGaugeRange.Text.Contains("-") Then
            cboGaugeRange.Text = "0.01"
        End If

    End Sub


    Private Sub pnlTopPage_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTopPage.MouseMove
        ' While Drag is set, the form's top-left corner follows the cursor at a fixed offset of
        ' 200 px left and 40 px up in screen coordinates, whatever point was grabbed. A cursor at
        ' (700, 300) puts the form at (500, 260).
        If Drag = True Then
            MouseX = MousePosition.X - 200
            MouseY = MousePosition.Y - 40
            Me.SetDesktopLocation(MouseX, MouseY)
        End If
    End Sub
    Private Sub pnlTopPage_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlTopPage.MouseUp
        ' Clearing Drag on release stops the MouseMove handler from moving the form.
        Drag = False
    End Sub
    Private Sub pnlTopPage_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlTopPage.MouseDown
        Drag = True
    End Sub


    ''' <summary>
    ''' Opens the display options by shrinking the parameter panel to 813 by 115 and disabling it,
    ''' with upload and defaults disabled until btnDisplayOptionClose_Click restores the 813 by 452
    ''' size. The two sizes have to be changed together.
    ''' </summary>
    Private Sub TSButtonDisplay_Click(sender As Object, e As EventArgs) Handles TSButtonDisplay.Click
        Try
            TSButtonUplaod.Enabled = False
            TSButtonDefaults.Enabled = False
            PnlGaugeDisplays.Visible = True
            PnlGaugeSettingParameters.Enabled = False
            PnlStatuswindow.Visible = False


            PnlGaugeSettingParameters.Size = New Size(813, 115)
        Catch ex As Exception



        End Try
    End Sub

    Private Sub btnDisplayOptionClose_Click(sender As Object, e As EventArgs) Handles btnDisplayOptionClose.Click
        Try
            TSButtonUplaod.Enabled = True
            TSButtonDefaults.Enabled = True
            PnlGaugeDisplays.Visible = False
            PnlGaugeSettingParameters.Enabled = True
            PnlGaugeSettingParameters.Size = New Size(813, 452)
            PnlStatuswindow.Visible = True


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the status panel and its list and empties the list, so it holds only entries added
    ''' after this click, such as the end-of-line result.
    ''' </summary>
    Private Sub TS_Click(sender As Object, e As EventArgs) Handles TSActionList.Click
        Try
            PnlStatuswindow.Visible = True
            PnlStatusWindowTop.Visible = True
            LstStatusWindow.Visible = True

            LstStatusWindow.Items.Clear()

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnListboxDisplay_Click(sender As Object, e As EventArgs) Handles btnListboxDisplay.Click
        PnlStatuswindow.Visible = False
        PnlStatusWindowTop.Visible = False
        LstStatusWindow.Visible = False
        ' Hiding the panel also clears the list, so no entries carry over to the next opening.
        LstStatusWindow.Items.Clear()
    End Sub


    ''' <summary>
    ''' Downloads the velocity, distance and force curves in that order and opens the chart form
    ''' only when all three are long enough. It runs only while USBConnectionActive is True and
    ''' blocks the UI thread. The fixed waits add up to about 18 s: 2.7 + 5 + 2.7 + 5 + 2.7.
    ''' </summary>
    Private Sub ToolstripbtnGaugeCharts_Click(sender As Object, e As EventArgs)
        Try
            ' With USBConnectionActive False the click does nothing and shows no message.
            If USBConnectionActive = True Then
                Dim FrmNewCharts As New FrmCharts
                ' All three arrays are cleared before any request. A run that fails partway
                ' therefore leaves Nothing in the arrays not yet downloaded, never data from an
                ' earlier run.
                _BLEAppArrayMessageCHARTDataV = Nothing
                _BLEAppArrayMessageCHARTDataD = Nothing
                _BLEAppArrayMessageCHARTDataF = Nothing
                TabChartEntryVelocity = True
                TabChartEntryDistance = False
                TabChartEntryForce = False
                TabChartEntryAcceleration = False
                'Turn ON any submodules that we need to see and display
                RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
                UserControl11.Visible = True
                Application.DoEvents()
                ' Each curve request ends with a carriage return, unlike the shift and line
                ' commands.
                serialCOMDiscover.Write("<dl_curves,v>" & Chr(13))
                UPT = 0
                ' UPT starts from 0 for each curve, so each wait takes 9 passes of 300 ms, about
                ' 2.7 s, to reach 90.
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = Me.UPT
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    System.Threading.Thread.Sleep(300)

                Loop Until UPT >= 90
                UserControl11.Visible = False
                Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                ' Splitting on CR with RemoveEmptyEntries drops blank pieces, so two CRs in a row
                ' add no entry. The number of pieces is what the final test compares with 350.
                _BLEAppArrayMessageCHARTDataV = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                ' Bytes that arrive after the read, including during this 5 s pause, stay in the
                ' buffer. The next ReadExisting returns them together with the distance reply.
                System.Threading.Thread.Sleep(5000)
                System.Windows.Forms.Application.DoEvents()


                serialCOMDiscover.Write("<dl_curves,d>" & Chr(13))
                UPT = 0

                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = Me.UPT
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    System.Threading.Thread.Sleep(300)

                Loop Until UPT >= 90
                UserControl11.Visible = False
                Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataD = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                System.Threading.Thread.Sleep(5000)
                System.Windows.Forms.Application.DoEvents()


                serialCOMDiscover.Write("<dl_curves,f>" & Chr(13))
                UPT = 0

                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = Me.UPT
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    System.Threading.Thread.Sleep(300)

                Loop Until UPT >= 90
                UserControl11.Visible = False
                Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataF = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                ' Each of the three arrays needs at least 350 entries, and And evaluates every
                ' side. If any one falls short, the chart form is not shown and no status message
                ' is set.
                If _BLEAppArrayMessageCHARTDataV.Count() >= 350 And _BLEAppArrayMessageCHARTDataD.Count() >= 350 And _BLEAppArrayMessageCHARTDataF.Count() >= 350 Then
                    RuntimeLoadedCharts = True
                    ' RuntimeLoadedCharts is set True only on this path, just before the new form
                    ' is shown.
                    FrmNewCharts.Show()
                Else
                    UserControl11.Visible = False
                End If

            End If
        Catch ex As Exception
            ' A failure at any step hides the progress control and restores the cursor, with no
            ' change to the arrays already filled.
            UserControl11.Visible = False
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue downloading the charts from the device."
            Application.DoEvents()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same three requests, waits and 350-entry test as ToolstripbtnGaugeCharts_Click, and
    ''' is wired by Handles to ToolstripbtnGaugeCharts2.Click.
    ''' </summary>
    Private Sub ToolstripbtnGaugeCharts2_Click(sender As Object, e As EventArgs) Handles ToolstripbtnGaugeCharts2.Click
        Try
            If USBConnectionActive = True Then
                Dim FrmNewCharts As New FrmCharts
                _BLEAppArrayMessageCHARTDataV = Nothing
                _BLEAppArrayMessageCHARTDataD = Nothing
                _BLEAppArrayMessageCHARTDataF = Nothing
                TabChartEntryVelocity = True
                TabChartEntryDistance = False
                TabChartEntryForce = False
                TabChartEntryAcceleration = False
                'Turn ON any submodules that we need to see and display
                RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
                UserControl11.Visible = True
                Application.DoEvents()
                serialCOMDiscover.Write("<dl_curves,v>" & Chr(13))
                UPT = 0
                ' UPT rises by 10 on each 300 ms pass and stops at 90, so each reply has about 2.7
                ' s to arrive before the single read.
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = Me.UPT
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    System.Threading.Thread.Sleep(300)

                Loop Until UPT >= 90
                UserControl11.Visible = False
                Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataV = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                System.Threading.Thread.Sleep(5000)
                System.Windows.Forms.Application.DoEvents()


                serialCOMDiscover.Write("<dl_curves,d>" & Chr(13))
                UPT = 0

                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = Me.UPT
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    System.Threading.Thread.Sleep(300)

                Loop Until UPT >= 90
                UserControl11.Visible = False
                Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataD = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                System.Threading.Thread.Sleep(5000)
                System.Windows.Forms.Application.DoEvents()


                serialCOMDiscover.Write("<dl_curves,f>" & Chr(13))
                UPT = 0

                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = Me.UPT
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()

                    System.Threading.Thread.Sleep(300)

                Loop Until UPT >= 90
                UserControl11.Visible = False
                Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataF = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                ' No pause follows the force read, unlike the velocity and distance steps, so the
                ' length test runs at once.
                If _BLEAppArrayMessageCHARTDataV.Count() >= 350 And _BLEAppArrayMessageCHARTDataD.Count() >= 350 And _BLEAppArrayMessageCHARTDataF.Count() >= 350 Then
                    RuntimeLoadedCharts = True
                    FrmNewCharts.Show()
                Else
                    UserControl11.Visible = False
                End If

            End If
        Catch ex As Exception
            UserControl11.Visible = False
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue downloading the charts from the device."
            Application.DoEvents()
        End Try

    End Sub


    ''' <summary>
    ''' Sends the end-of-line choice as a word: CR becomes cr, CR+LF becomes crlf and TAB becomes
    ''' tab. Any other text leaves strSendEOL as Nothing, which concatenates as an empty string, so
    ''' &lt;eol,&gt; is sent.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            Dim strSendEOL As String = Nothing

            If cboEOLItems.Text = "CR" Then
                strSendEOL = "cr"
            End If
            If cboEOLItems.Text = "CR+LF" Then
                strSendEOL = "crlf"
            End If
            If cboEOLItems.Text = "TAB" Then
                strSendEOL = "tab"
            End If

            ' Both connection states send the same command, wait 4 s and test for vbAck. Only the
            ' first branch exits explicitly on failure; in both, the handler ends after the check.
            If USBConnectionActive = False Then
                serialCOMDiscover.Write("<eol," & strSendEOL & ">" & Chr(13))
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()


                ' ReadExisting returns an empty string when nothing has arrived, so silence is
                ' treated the same as a wrong reply.
                If strDataCOM1.Contains(vbAck) Then
                    ' Only success adds an entry to LstStatusWindow; a failure shows only on the
                    ' bottom status bar.
                    LstStatusWindow.Items.Add("End Of Line Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force End Of Line Parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The End Of Line command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False
                    Exit Sub
                End If
            Else
                serialCOMDiscover.Write("<eol," & strSendEOL & ">" & Chr(13))
                System.Threading.Thread.Sleep(4000)
                strDataCOM1 = serialCOMDiscover.ReadExisting()

                If strDataCOM1.Contains(vbAck) Then
                    LstStatusWindow.Items.Add("End Of Line Command..- OK")
                    lblGaugeEditScreenPageStatusText.Text = "G-Force End Of Line Parameter were uploaded correctly.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "The End Of Line command was not received. Please try again."
                    Application.DoEvents()
                    UserControl11.Visible = False

                End If
            End If
        Catch ex As Exception

            ' This path re-enables TSUser and leaves UserControl11 as it is, unlike the
            ' reply-failure branches above.
            Cursor = Cursors.Default
            TSUser.Enabled = True
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "The G-Force End Of Line did not update correctly......"
        End Try
    End Sub


End Class
