' Collects live readings and settings-change flags for the wireless gauge edit form, as one part
' of a partial class. A timer tick reads any text waiting on the serial port, splits it on commas
' and adds a timestamped row to one of three grids, chosen by the text in wirelessArray(3). The
' radio-button handlers set shared state flags only while _WGaugeEditLoad is False, so changes
' made during form loading are not counted as user edits. Other handlers minimize the form, switch
' to the About form, query battery level and write the grid's column headers to a file.
Imports System.Globalization
Imports System.Threading
Imports System.IO.Ports
Imports System.IO

Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    '-- Initiates Instrument Control Flags --- 

    '--Live Reading Timer--
    Private Sub tmrSingleReadingW_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrSingleReadingW.Tick
        Dim mystring As String = String.Empty
        Dim decimalseparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator '  <-- get decimal separator
        Dim myThickness As String = "N/A"
        Dim myThickness_B As String = "N/A"
        ' The "/" in a custom format is replaced by the current culture's date separator, so the
        ' stamp can differ between machines.
        Dim dataTime As String = System.DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss") 'Collects Date & Time
        Try
            ' ReadExisting returns whatever is already buffered without waiting, so a tick with no
            ' new data gets an empty string and does nothing.
            mystring = serialCOMDiscover.ReadExisting()
            If mystring <> "" Then

                ' Only the first matching mode is handled, so "200 " takes priority over "241 "
                ' and "TP ". If none match, the text just read is discarded.
                If wirelessArray(3).Contains("200 ") Then

                    lblWGaugeInformation.ForeColor = Color.Red
                    lblWGaugeInformation.Location = New Point(31, 5)
                    lblWGaugeInformation.Name = "lblWGaugeInformation"
                    lblWGaugeInformation.Size = New Size(24, 20)
                    lblWGaugeInformation.TabIndex = 2
                    lblWGaugeInformation.Text = "Gauge is not in Setup mode and can no longer be updated. To change mode press and hold button to enter setup mode."
                    ' The message is prepared but kept hidden; the label only becomes visible from
                    ' the Catch block.
                    lblWGaugeInformation.Visible = False
                    ' This sleep blocks the UI thread for 150 ms on every tick that received data.
                    ' Bytes arriving meanwhile stay buffered for the next tick.
                    Thread.Sleep(150)
                    ' For example, "12.5,,0.3" gives {"12.5","0.3"} because empty fields are
                    ' dropped. A message of only commas gives an empty array, so the next index
                    ' throws and the Catch reports it.
                    _WGaugeArrayMessageData = mystring.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                    myThickness = _WGaugeArrayMessageData(0)
                    lblLiveReadings_200.Text = _WGaugeArrayMessageData(0)
                    DataGridView1.Rows.Add(New String() {dataTime, myThickness})
                    ' Scrolls so the newly added last row is visible.
                    DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.RowCount - 1 ' bring last row into view
                    ' Clearing sets every element to Nothing but leaves the array length
                    ' unchanged.
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)
                ElseIf wirelessArray(3).Contains("241 ") Then
                    lblWGaugeInformation.ForeColor = Color.Red
                    lblWGaugeInformation.Location = New Point(31, 5)
                    lblWGaugeInformation.Name = "lblWGaugeInformation"
                    lblWGaugeInformation.Size = New Size(24, 20)
                    lblWGaugeInformation.TabIndex = 2
                    lblWGaugeInformation.Text = "Gauge is not in Setup mode and can no longer be updated. To change mode press and hold button to enter setup mode."
                    lblWGaugeInformation.Visible = False
                    Thread.Sleep(150)

                    _WGaugeArrayMessageData = mystring.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                    myThickness = _WGaugeArrayMessageData(0)
                    ' If the message has only one field, this index throws, the Catch shows the error
                    ' in lblWGaugeInformation and no row is added for this tick.
                    myThickness_B = _WGaugeArrayMessageData(1)
                    ' This mode records two values per reading, the first and second
                    ' comma-separated fields.
                    DataGridView2.Rows.Add(New String() {dataTime, myThickness, myThickness_B})
                    DataGridView2.FirstDisplayedScrollingRowIndex = DataGridView2.RowCount - 1 ' bring last row into view
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)

                ElseIf wirelessArray(3).Contains("TP ") Then
                    lblWGaugeInformation.ForeColor = Color.Red
                    lblWGaugeInformation.Location = New Point(31, 5)
                    lblWGaugeInformation.Name = "lblWGaugeInformation"
                    lblWGaugeInformation.Size = New Size(24, 20)
                    lblWGaugeInformation.TabIndex = 2
                    lblWGaugeInformation.Text = "Gauge is not in Setup mode and can no longer be updated. To change mode press and hold button to enter setup mode."
                    lblWGaugeInformation.Visible = False
                    Thread.Sleep(150)

                    _WGaugeArrayMessageData = mystring.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                    myThickness = _WGaugeArrayMessageData(0)
                    ' Same as the 241 branch, except rows go to DataGridView3. A single-field
                    ' message throws here and no row is added.
                    myThickness_B = _WGaugeArrayMessageData(1)
                    DataGridView3.Rows.Add(New String() {dataTime, myThickness, myThickness_B})
                    DataGridView3.FirstDisplayedScrollingRowIndex = DataGridView3.RowCount - 1 ' bring last row into view
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)
                End If


            End If

        Catch ex As Exception
            ' Any failure in the tick, such as a serial error or a missing field, is shown to the
            ' user here.
            lblWGaugeInformation.Text = ex.Message
            lblWGaugeInformation.Visible = True
        End Try
    End Sub

    '----Minimize "X" ---
    Private Sub btnMinimize_Click(sender As System.Object, e As System.EventArgs) Handles btnMinimize.Click
        Try
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TmrBatteryLife_Tick(sender As Object, e As EventArgs)
        Try
            ' The command is addressed using wirelessArray(4), and WriteLine appends the port's
            ' NewLine after it.
            serialCOMDiscover.WriteLine("<@:L" & wirelessArray(4) & "06<BATT>")
            ' Waits one second on the calling thread for the gauge to answer before reading.
            Thread.Sleep(1000)
            ' Shows the raw reply text as received. Errors are ignored, and the label keeps its
            ' previous text.
            lblBatteryLevel_200.Text = serialCOMDiscover.ReadExisting
        Catch ex As Exception

        End Try
    End Sub

    Private Sub rdoFlushPositiveSign_CheckedChanged_1(sender As Object, e As EventArgs) Handles rdoFlushPositiveSign.CheckedChanged
        ' CheckedChanged fires both when a button is checked and when it is unchecked. Both flush
        ' sign buttons set the same flag, so any change of flush sign marks it.
        If _WGaugeEditLoad = False Then
            Signs_State_Switch_Flush = True
        End If
    End Sub

    Private Sub rdoFlushNegativeSign_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFlushNegativeSign.CheckedChanged
        If _WGaugeEditLoad = False Then
            Signs_State_Switch_Flush = True
        End If
    End Sub

    Private Sub rdoGapNegativeSign_CheckedChanged(sender As Object, e As EventArgs) Handles rdoGapNegativeSign.CheckedChanged
        ' Marks a change of the gap sign setting once loading has finished.
        If _WGaugeEditLoad = False Then
            Signs_State_Switch_Gap = True
        End If
    End Sub

    Private Sub rdoTPNegativeSign_B_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTPNegativeSign_B.CheckedChanged

        If _WGaugeEditLoad = False Then
            ' The A and B axes keep separate flags, so each axis sign is tracked on its own.
            Signs_State_Switch_B_Axis = True
        End If
    End Sub

    Private Sub rdoTPNegativeSign_A_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTPNegativeSign_A.CheckedChanged

        If _WGaugeEditLoad = False Then
            Signs_State_Switch_A_Axis = True
        End If
    End Sub
    Private Sub rdoProbeNegativeSign_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProbeNegativeSign.CheckedChanged

        If _WGaugeEditLoad = False Then
            Signs_State_Switch = True
        End If
    End Sub

    Private Sub rdoProbeAudioOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProbeAudioOFF.CheckedChanged


        If _WGaugeEditLoad = False Then
            ' The probe, FG and TP audio-off buttons all set the same Buzzer_State_Switch flag.
            Buzzer_State_Switch = True
        End If
    End Sub

    Private Sub rdoFGAudioOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFGAudioOFF.CheckedChanged


        If _WGaugeEditLoad = False Then
            Buzzer_State_Switch = True
        End If
    End Sub

    Private Sub rdoTPAudioOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTPAudioOFF.CheckedChanged


        If _WGaugeEditLoad = False Then
            Buzzer_State_Switch = True
        End If
    End Sub

    Private Sub rdoFGZeroPosition_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFGZeroPosition.CheckedChanged

        Try
            ' Zero_Gauge follows the checked state. The FG and TP handlers write the same field,
            ' so the last event raised decides its value.
            If rdoFGZeroPosition.Checked = True Then
                ' The update button is disabled when zero position is chosen, and this handler
                ' does not enable it again when it is unchecked.
                btnFGUpdate.Enabled = False
                Zero_Gauge = True
            Else
                Zero_Gauge = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub rdoTPZeroPosition_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTPZeroPosition.CheckedChanged


        Try
            If rdoTPZeroPosition.Checked = True Then
                btnTPUpdate.Enabled = False
                Zero_Gauge = True
            Else
                Zero_Gauge = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkPushReverse_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkPushReverse.CheckedChanged
    End Sub

    Private Sub rdoAudioOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAudioOFF.CheckedChanged

    End Sub

    '--- Route from Gauge Edit to Info ----
    Private Sub btnInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnInfo.Click
        Try
            Dim Info As New About
            ' The form is hidden rather than closed, so its state stays in memory while About is
            ' shown modeless.
            Me.Visible = False
            Info.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PicDownloadData_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim headerText As String = ""

            Dim fileWriter As StreamWriter
            ' True opens filePath in append mode, so each call adds to the existing file.
            fileWriter = My.Computer.FileSystem.OpenTextFileWriter(filePath, True)

            With DataGridView1
                ' Loops from 1 to Count and reads index - 1. Columns "Time" and "Thickness" give
                ' "Time|Thickness|", ending with a trailing pipe.
                For index As Integer = 1 To .Columns.Count
                    headerText &= .Columns(index - 1).HeaderText & "|"
                Next
                fileWriter.WriteLine(headerText)

                headerText = ""

            End With
            ' Closing flushes the buffered header text to disk.
            fileWriter.Close()


        Catch ex As Exception
        End Try
    End Sub


End Class
