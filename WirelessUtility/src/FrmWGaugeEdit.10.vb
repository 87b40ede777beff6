Imports System.IO.Ports

Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this port's events, but every read and write in
    ''' the tick handler below goes through serialCOMDiscover instead.
    ''' </summary>
    Public WithEvents myComport As SerialPort

    ''' <summary>
    ''' Runs on each tick of trmReadingW while auto read is on. It picks one branch from the gauge
    ''' type text in wirelessArray(3) and sends the READ command for GageID. It then waits, collects
    ''' whatever reply is buffered, and retries while the reply is empty or exactly "BAD READING".
    ''' After that it cleans and splits the reply into tempArray and fills the matching grid and
    ''' labels; for SG, TP and 241 gauges it also maps a battery voltage to a level. Any exception
    ''' ends the tick silently in the empty Catch. The sleeps hold this thread from about half a
    ''' second up to several seconds when retries run.
    ''' </summary>
    Private Sub trmReadings_Tick(sender As Object, e As EventArgs) Handles trmReadingW.Tick


        Dim DataSeries_1 As String = String.Empty
        Dim DataSeries_2 As String = String.Empty
        Dim DataSeries_241 As String = String.Empty

        ' Only "." and "," are handled below. With any other separator, tempArray is not refreshed
        ' and BatteryValue stays 0, which each battery Select Case sends to its Case Else.
        Dim SeparatorVal As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        ' Retry loops run i from 0 to 10, so there are up to eleven resends. The give-up test i >
        ' 9 is true only on the last pass.
        Dim TryToGetReading As Integer = 10

        Dim BATTReading As String

        ' Under a "." culture a text field is assigned directly and VB converts it with the
        ' current culture, so "2.196" becomes 2.196. Under a "," culture that conversion would not
        ' read "." as the decimal point, so those branches parse with en-US instead.
        Dim BatteryValue As Single

        Dim Battery As String


        Dim txtTimeStamp As String = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss")

        ' The 241 labels show these when no reply has yet split into two or more fields.
        Dim SG_Data_1 As String = "N/A"
        Dim SG_Data_2 As String = "N/A"


        Try


            ' Drops bytes left over from an earlier tick or from tmrSingleReadingW, so stale
            ' replies are not mistaken for this tick's reading.
            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()

            ' Branches are tested in order and only the first match runs. An exact "G-200" lands
            ' here; other text containing "200" but not "200BLE" falls to the next branch.
            ' "DualSG" must be tested before "SG" because it contains it. And evaluates both
            ' sides, so a Nothing entry throws into the Catch.
            If wirelessArray(3).Equals("G-200") And wirelessArray(3).Contains("200BLE") = False Then

                ' The command is "<@:L", then GageID, then "06<READ>". The 300 ms sleep gives the
                ' gauge time to answer, because ReadExisting returns only what is already
                ' buffered, possibly an empty string or a partial reply.
                serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                Threading.Thread.Sleep(300)
                DataSeries_1 = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(150)

                ' This loop has no Exit For: once a reply is accepted, the remaining passes only
                ' repeat the test. Any text other than empty or exactly "BAD READING" counts as a
                ' reading.
                For i As Integer = 0 To TryToGetReading Step 1

                    If DataSeries_1 = "BAD READING" Or DataSeries_1 = String.Empty Then
                        serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                        Threading.Thread.Sleep(500)
                        DataSeries_1 = serialCOMDiscover.ReadExisting
                        Threading.Thread.Sleep(250)

                        ' Reached only when the eleventh resend also failed. The handler returns
                        ' with no display change and the next tick starts over.
                        If i > 9 And (DataSeries_1 = "BAD READING" Or DataSeries_1 = String.Empty) Then
                            Exit Sub
                        End If

                    End If
                Next

                ' The cleanup turns CRLF into a tab, then removes Ctrl-Z, form feed, stray CR, and
                ' every "M", space and "E" wherever they occur. For "12.5 M" followed by CRLF the
                ' result is "12.5" plus a tab, and splitting on commas gives one element. Both
                ' separator branches run the same cleanup.
                If DataSeries_1.Length > 0 Then

                    If SeparatorVal = "." Then
                        DataSeries_1 = DataSeries_1.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_1.Split(","c)
                    ElseIf SeparatorVal = "," Then
                        DataSeries_1 = DataSeries_1.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_1.Split(","c)
                    End If

                End If


            ElseIf wirelessArray(3).Contains("200") And wirelessArray(3).Contains("200BLE") = False Then


                ' Same command and timing as above. This branch serves other gauge types
                ' containing "200" and, unlike the G-200 branch, leaves the loop at the first
                ' accepted reply.
                serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                Threading.Thread.Sleep(300)
                DataSeries_1 = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(150)

                For i = 0 To TryToGetReading Step 1

                    If DataSeries_1 = "BAD READING" Or DataSeries_1 = String.Empty Then
                        serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                        Threading.Thread.Sleep(300)
                        DataSeries_1 = serialCOMDiscover.ReadExisting
                        Threading.Thread.Sleep(150)

                        ' Only retried replies are split here. If the first reply was accepted,
                        ' _WGaugeArrayMessageData still holds whatever array it held before this
                        ' tick.
                        _WGaugeArrayMessageData = DataSeries_1.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)


                        If i > 9 And (DataSeries_1 = "BAD READING" Or DataSeries_1 = String.Empty) Then

                            Exit Sub
                        End If


                    Else
                        Exit For


                    End If
                Next


                ' The grid row and label get the raw reply, before the cleanup below, so any line
                ' endings or "M" characters in it are shown as received.
                If DataSeries_1.Length > 0 Then

                    DataGridView1.Rows.Add(txtTimeStamp, DataSeries_1)
                    lblLiveReadings_200.Text = DataSeries_1

                    ' Scrolls to and then selects the newest row so continuous readings stay in
                    ' view.
                    DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.RowCount - 1

                    DataGridView1.Rows(DataGridView1.RowCount - 1).Selected = True

                    If SeparatorVal = "." Then

                        DataSeries_1 = DataSeries_1.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_1.Split(","c)


                    ElseIf SeparatorVal = "," Then

                        DataSeries_1 = DataSeries_1.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")

                        tempArray = DataSeries_1.Split(","c)


                    End If

                    ' Sets every element to Nothing but keeps the length. If the field is Nothing
                    ' because no split ever ran, Array.Clear throws and the empty Catch ends the
                    ' tick.
                    Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)   ' We must Clear the array!!!!!

                    Threading.Thread.Sleep(200)

                End If


            ElseIf wirelessArray(3).Contains("DualSG") Then

                ' DualSG gauges use the same read and retry pattern, with a 200 ms wait before
                ' reading instead of 300 ms.
                serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                Threading.Thread.Sleep(200)
                DataSeries_2 = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(200)


                For i As Integer = 0 To TryToGetReading Step 1

                    If DataSeries_2 = "BAD READING" Or DataSeries_2 = String.Empty Then
                        serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                        Threading.Thread.Sleep(300)
                        DataSeries_2 = serialCOMDiscover.ReadExisting
                        Threading.Thread.Sleep(150)

                        If i > 9 And (DataSeries_2 = "BAD READING" Or DataSeries_2 = String.Empty) Then
                            Exit Sub
                        End If

                    End If

                Next


                ' A reply is used only if it has 1 to 29 characters, contains a comma and does not
                ' contain "9999.99". Otherwise the tick ends without any display change.
                If DataSeries_2.Length > 0 And DataSeries_2.Length < 30 And DataSeries_2.Contains(",") Then
                    If DataSeries_2.Contains("9999.99") = False Then
                        If SeparatorVal = "." Then
                            DataSeries_2 = DataSeries_2.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                            tempArray = DataSeries_2.Split(","c)
                            ' The battery value here comes from WirelessBATT_DualSG rather than
                            ' from the reply. In this branch it is stored but not mapped to a
                            ' level or shown.
                            BatteryValue = WirelessBATT_DualSG


                        ElseIf SeparatorVal = "," Then
                            DataSeries_2 = DataSeries_2.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                            tempArray = DataSeries_2.Split(","c)
                            BatteryValue = Double.Parse(WirelessBATT_DualSG, New System.Globalization.CultureInfo("en-US"))
                        End If

                    End If
                End If


            ElseIf wirelessArray(3).Contains("SG") Then


                ' SG gauges: the first reply's first field goes to lblLiveReadings_SG at once,
                ' before the retry test. A first reply of "BAD READING" is therefore shown as that
                ' text, and retried replies are never written to that label.
                serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                Threading.Thread.Sleep(300)
                DataSeries_2 = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(300)
                _WGaugeArrayMessageData = DataSeries_2.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

                If _WGaugeArrayMessageData.Length > 0 Then lblLiveReadings_SG.Text = _WGaugeArrayMessageData(0)

                ' As in the G-200 branch, there is no Exit For.
                For i = 0 To TryToGetReading Step 1

                    If DataSeries_2 = "BAD READING" Or DataSeries_2 = String.Empty Then
                        serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                        Threading.Thread.Sleep(300)
                        DataSeries_2 = serialCOMDiscover.ReadExisting
                        Threading.Thread.Sleep(150)

                        If i > 9 And (DataSeries_2 = "BAD READING" Or DataSeries_2 = String.Empty) Then
                            Exit Sub
                        End If

                    End If

                Next


                ' Same acceptance test as the DualSG branch. The second comma field is the battery
                ' voltage: "1022.0,2.196" splits into "1022.0" and "2.196", giving 2.196. If the
                ' text after the comma is empty, converting it throws and the empty Catch ends the
                ' tick.
                If DataSeries_2.Length > 0 And DataSeries_2.Length < 30 And DataSeries_2.Contains(",") Then
                    If DataSeries_2.Contains("9999.99") = False Then
                        If SeparatorVal = "." Then
                            DataSeries_2 = DataSeries_2.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                            tempArray = DataSeries_2.Split(","c)
                            BatteryValue = tempArray(1)


                        ElseIf SeparatorVal = "," Then
                            DataSeries_2 = DataSeries_2.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                            tempArray = DataSeries_2.Split(","c)
                            ' Double.Parse accepts the trailing tab left by the cleanup because
                            ' its default style allows trailing white space. The Double result is
                            ' narrowed into the Single BatteryValue.
                            BatteryValue = Double.Parse(tempArray(1), New System.Globalization.CultureInfo("en-US"))
                        End If


                        '03:11:54:	 Global separator Is ","
                        '03:11:55:	 Data = BAD READING,
                        '03:12:10:	 Data = 1022.0,2.196
                        '03:12:18:	 Data = BAD READING,
                        '03:12:35:	Data = 1022.1,2.221


                        If BatteryVoltageSwith = False Then


                            ' Ranges are inclusive and checked top down, so a boundary value takes
                            ' the first range that holds it: 3.75 gives 75% and 3.2 gives 25%. A
                            ' value in the 4.3 To 5 case changes nothing on screen. Anything below
                            ' 2 or above 5, including 0 when no value was parsed, falls to Case
                            ' Else.
                            Select Case (BatteryValue)


                                Case 4.3 To 5

                                Case 3.9 To 4.3
                                    lblBatteryLevel_SealGap.Text = "100%"
                                    PicSGBetteryLevel.Image = My.Resources.XU_Battery_Full
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case 3.75 To 3.9
                                    lblBatteryLevel_SealGap.Text = "75%"
                                    PicSGBetteryLevel.Image = My.Resources.XU_Battery_Level_50
                                    lblGaugeEditScreenPageStatusText.Text = ""


                                Case 3.2 To 3.75
                                    lblBatteryLevel_SealGap.Text = "25%"
                                    PicSGBetteryLevel.Image = My.Resources.XU_Battery_Level_25
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                ' The 2.196 from the sample reply above lands in this range and
                                ' shows 0%.
                                Case 2 To 3.2
                                    lblBatteryLevel_SealGap.Text = "0%"
                                    PicSGBetteryLevel.Image = My.Resources.XU_Battery_Empty
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case Else

                                    ' This shows "TL-" and the recharge message. Any later tick
                                    ' that lands in one of the numbered cases clears the status
                                    ' text again.
                                    lblBatteryLevel_SealGap.Text = "TL-"
                                    PicSGBetteryLevel.Image = My.Resources.XU_Battery_Charging
                                    lblGaugeEditScreenPageStatusText.Text = "Gauge must be recharged for continued use!!!!"

                            End Select

                        End If


                    End If
                End If


            ElseIf wirelessArray(3).Contains("TP") Then


                ' We know that the TP-W-XU is connected.
                ' The display of gauge information is different for the Tube Profiler-W-xu.  

                serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                ' TP gauges: the READ reply is taken first, then a separate BATT command fetches
                ' the battery reply, both before any retry.
                Threading.Thread.Sleep(300)
                DataSeries_2 = serialCOMDiscover.ReadExisting

                ' Only the first reply has "TP" removed. Replies fetched in the retry loop keep
                ' it, and the later cleanup of DataSeries_2 does not remove "TP".
                If DataSeries_2.Contains("TP") Then
                    DataSeries_2 = DataSeries_2.Replace("TP", "")
                End If


                Threading.Thread.Sleep(150)

                ' BATT uses the same framing as READ, with "<BATT>" in place of "<READ>". It is
                ' sent once and not retried, so an empty reply leaves the battery display
                ' unchanged.
                serialCOMDiscover.Write("<@:L" & GageID & "06<BATT>")
                Threading.Thread.Sleep(300)
                BATTReading = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(150)


                ' A good first reply is shown and logged on pass 0 through the ElseIf i = 0 path,
                ' and each later pass then finds the test false and does nothing. A retried reply
                ' is shown and logged as soon as it splits into two or more fields, so each tick
                ' adds at most one row.
                For i As Integer = 0 To TryToGetReading Step 1

                    If DataSeries_2 = "BAD READING" Or DataSeries_2 = String.Empty Then
                        serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                        Threading.Thread.Sleep(300)
                        DataSeries_2 = serialCOMDiscover.ReadExisting
                        Threading.Thread.Sleep(150)

                        ' RemoveEmptyEntries means "1.2,,3.4" still yields two values, 1.2 and
                        ' 3.4.
                        _WGaugeArrayMessageData = DataSeries_2.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

                        If _WGaugeArrayMessageData.Length > 1 Then
                            SG_Data_1 = _WGaugeArrayMessageData(0)
                            SG_Data_2 = _WGaugeArrayMessageData(1)

                            lblLiveReadings_TP_1.Text = SG_Data_1
                            lblLiveReadings_TP_2.Text = SG_Data_2


                            DataGridView3.Rows.Add(txtTimeStamp, SG_Data_1, SG_Data_2)

                            DataGridView3.FirstDisplayedScrollingRowIndex = DataGridView3.RowCount - 1

                            DataGridView3.Rows(DataGridView3.RowCount - 1).Selected = True
                        End If

                        Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)   ' We must Clear the array!!!!!

                        If i > 9 And (DataSeries_2 = "BAD READING" Or DataSeries_2 = String.Empty) Then
                            Exit Sub
                        End If

                    ElseIf i = 0 Then
                        _WGaugeArrayMessageData = DataSeries_2.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

                        If _WGaugeArrayMessageData.Length > 1 Then
                            SG_Data_1 = _WGaugeArrayMessageData(0)
                            SG_Data_2 = _WGaugeArrayMessageData(1)

                            lblLiveReadings_TP_1.Text = SG_Data_1
                            lblLiveReadings_TP_2.Text = SG_Data_2

                            DataGridView3.Rows.Add(txtTimeStamp, SG_Data_1, SG_Data_2)

                            DataGridView3.FirstDisplayedScrollingRowIndex = DataGridView3.RowCount - 1

                            DataGridView3.Rows(DataGridView3.RowCount - 1).Selected = True
                        End If

                    End If

                Next


                ' Unlike the SG branches, no comma is required here; the reply only needs 1 to 29
                ' characters.
                If DataSeries_2.Length > 0 And DataSeries_2.Length < 30 Then

                    If SeparatorVal = "." Then
                        DataSeries_2 = DataSeries_2.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_2.Split(","c)
                    ElseIf SeparatorVal = "," Then
                        DataSeries_2 = DataSeries_2.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_2.Split(","c)
                    End If


                    ' The battery reply also has "TP" removed, and its first comma field is taken
                    ' as the voltage. For example, "3.85" plus CRLF becomes "3.85" plus a tab and,
                    ' parsed as 3.85, maps to 75%.
                    If BATTReading.Length > 0 Then

                        If SeparatorVal = "." Then
                            BATTReading = BATTReading.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace("TP", "").Replace(" ", "").Replace("E", "")
                            tempArray_BATT = BATTReading.Split(","c)
                            BatteryValue = tempArray_BATT(0)


                        ElseIf SeparatorVal = "," Then
                            BATTReading = BATTReading.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace("TP", "").Replace(" ", "").Replace("E", "")
                            tempArray_BATT = BATTReading.Split(","c)
                            BatteryValue = tempArray_BATT(0)
                            ' Overwrites the value from the line above, so under a "," culture
                            ' only the en-US parse counts.
                            BatteryValue = Double.Parse(tempArray_BATT(0), New System.Globalization.CultureInfo("en-US"))
                        End If


                        If BatteryVoltageSwith = False Then


                            Select Case (BatteryValue)


                                ' Same voltage bands as the SG gauge, written to the TP battery
                                ' controls.
                                Case 4.3 To 5

                                Case 3.9 To 4.3
                                    lblBatterStatusTPW.Text = "100%"
                                    PicTPBatteryLevel.Image = My.Resources.XU_Battery_Full
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case 3.75 To 3.9
                                    lblBatterStatusTPW.Text = "75%"
                                    PicTPBatteryLevel.Image = My.Resources.XU_Battery_Level_50
                                    lblGaugeEditScreenPageStatusText.Text = ""


                                Case 3.2 To 3.75
                                    lblBatterStatusTPW.Text = "25%"
                                    PicTPBatteryLevel.Image = My.Resources.XU_Battery_Level_25
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case 2 To 3.2
                                    lblBatterStatusTPW.Text = "0%"
                                    PicTPBatteryLevel.Image = My.Resources.XU_Battery_Empty
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case Else

                                    lblBatterStatusTPW.Text = "TL-"
                                    PicTPBatteryLevel.Image = My.Resources.XU_Battery_Empty
                                    lblGaugeEditScreenPageStatusText.Text = "Gauge must be recharged for continued use!!!!"

                            End Select

                        End If

                    End If


                End If


            ElseIf wirelessArray(3).Contains("241") Then


                ' 241 gauges: one READ and one BATT reply are collected before the retry loop. A
                ' grid row is added only from that first READ reply, and only when it splits into
                ' two or more fields.
                serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                Threading.Thread.Sleep(300)
                DataSeries_241 = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(150)

                serialCOMDiscover.Write("<@:L" & GageID & "06<BATT>")
                Threading.Thread.Sleep(300)
                Battery = serialCOMDiscover.ReadExisting
                Threading.Thread.Sleep(150)

                _WGaugeArrayMessageData = DataSeries_241.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

                If _WGaugeArrayMessageData.Length > 1 Then
                    SG_Data_1 = _WGaugeArrayMessageData(0)
                    SG_Data_2 = _WGaugeArrayMessageData(1)

                    DataGridView2.Rows.Add(txtTimeStamp, SG_Data_1, SG_Data_2)

                    DataGridView2.FirstDisplayedScrollingRowIndex = DataGridView2.RowCount - 1

                    DataGridView2.Rows(DataGridView2.RowCount - 1).Selected = True
                End If

                Array.Clear(_WGaugeArrayMessageData, 0, _WGaugeArrayMessageData.Length)   ' We must Clear the array!!!!!


                ' Leaves at the first accepted reply. Each retry updates the two labels even when
                ' it failed, so they show the last two-field values, or N/A, until a good reply
                ' arrives.
                For i = 0 To TryToGetReading Step 1

                    If DataSeries_241 = "BAD READING" Or DataSeries_241 = String.Empty Then

                        serialCOMDiscover.Write("<@:L" & GageID & "06<READ>")
                        Threading.Thread.Sleep(300)
                        DataSeries_241 = serialCOMDiscover.ReadExisting
                        Threading.Thread.Sleep(140)

                        _WGaugeArrayMessageData = DataSeries_241.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                        If _WGaugeArrayMessageData.Length > 1 Then
                            SG_Data_1 = _WGaugeArrayMessageData(0)
                            SG_Data_2 = _WGaugeArrayMessageData(1)
                        End If


                        lblLiveReadings_241_1.Text = SG_Data_1
                        lblLiveReadings_241_2.Text = SG_Data_2

                        If i > 9 And (DataSeries_241 = "BAD READING" Or DataSeries_241 = String.Empty) Then

                            Exit Sub
                        End If

                    Else
                        Exit For


                    End If

                Next


                ' Same 1 to 29 character and comma test as the SG branches, without the 9999.99
                ' check.
                If DataSeries_241.Length > 0 And DataSeries_241.Length < 30 And DataSeries_241.Contains(",") Then

                    If SeparatorVal = "." Then
                        DataSeries_241 = DataSeries_241.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_241.Split(","c)
                    ElseIf SeparatorVal = "," Then
                        DataSeries_241 = DataSeries_241.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace(" ", "").Replace("E", "")
                        tempArray = DataSeries_241.Split(","c)
                    End If

                    ' The labels take SG_Data_1 and SG_Data_2, which come from the last reply that
                    ' split into two or more fields, not from tempArray.
                    lblLiveReadings_241_1.Text = SG_Data_1
                    lblLiveReadings_241_2.Text = SG_Data_2

                    ' Battery handling matches the TP branch: "TP" is stripped, the first field is
                    ' parsed, and under a "," culture the en-US parse overwrites the direct
                    ' conversion.
                    If Battery.Length > 0 Then

                        If SeparatorVal = "." Then
                            Battery = Battery.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace("TP", "").Replace(" ", "").Replace("E", "")
                            tempArray_BATT = Battery.Split(","c)
                            BatteryValue = tempArray_BATT(0)


                        ElseIf SeparatorVal = "," Then


                            Battery = Battery.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(vbFormFeed, "").Replace(vbCr, "").Replace("M", "").Replace("TP", "").Replace(" ", "").Replace("E", "")
                            tempArray_BATT = Battery.Split(","c)
                            BatteryValue = tempArray_BATT(0)
                            BatteryValue = Double.Parse(tempArray_BATT(0), New System.Globalization.CultureInfo("en-US"))
                        End If


                        If BatteryVoltageSwith = False Then


                            Select Case (BatteryValue)


                                Case 4.3 To 5

                                Case 3.9 To 4.3
                                    lblBatterStatus241W.Text = "100%"
                                    Pic241BatteryLevel.Image = My.Resources.XU_Battery_Full
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case 3.75 To 3.9
                                    lblBatterStatus241W.Text = "75%"
                                    Pic241BatteryLevel.Image = My.Resources.XU_Battery_Level_50
                                    lblGaugeEditScreenPageStatusText.Text = ""


                                Case 3.2 To 3.75
                                    lblBatterStatus241W.Text = "25%"
                                    Pic241BatteryLevel.Image = My.Resources.XU_Battery_Level_25
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case 2 To 3.2
                                    lblBatterStatus241W.Text = "0%"
                                    Pic241BatteryLevel.Image = My.Resources.XU_Battery_Empty
                                    lblGaugeEditScreenPageStatusText.Text = ""

                                Case Else

                                    lblBatterStatus241W.Text = "TL-"
                                    Pic241BatteryLevel.Image = My.Resources.XU_Battery_Empty
                                    lblGaugeEditScreenPageStatusText.Text = "Gauge must be recharged for continued use!!!!"

                            End Select

                        End If

                    End If


                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Me.Close raises the form's closing events. Nothing in this handler stops trmReadingW or
    ''' tmrSingleReadingW first.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Toggles auto read. On enables trmReadingW and disables tmrSingleReadingW, and Off does the
    ''' reverse, so after this handler exactly one of the two timers is enabled. AutoReadToggleON is
    ''' shared by all four sliders, but each slider updates only its own image and label. Another
    ''' slider's picture can therefore disagree with the actual state.
    ''' </summary>
    Private Sub PicSliderOff_Click(sender As Object, e As EventArgs) Handles PicSliderOff.Click
        Try

            ' check to see if auto read is set 
            If AutoReadToggleON = False Then
                'set to on 
                PicSliderOff.Image = My.Resources.XGauge_Slider_Closed_40
                trmReadingW.Enabled = True
                AutoReadToggleON = True

                tmrSingleReadingW.Enabled = False
                lblAutoReadOnOff.Text = "(On)"
                lblAutoReadOnOff.BackColor = Color.LightGreen

            Else
                ' The net effect of this assignment and the later one is AutoReadToggleON = False.
                AutoReadToggleON = True
                PicSliderOff.Image = My.Resources.XGauge_Slider_Open_40
                trmReadingW.Enabled = False
                AutoReadToggleON = False
                tmrSingleReadingW.Enabled = True
                lblAutoReadOnOff.Text = "(Off)"
                lblAutoReadOnOff.BackColor = Color.FromArgb(224, 224, 224)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle as PicSliderOff_Click for the 241 page controls, reading and writing the same
    ''' AutoReadToggleON flag.
    ''' </summary>
    Private Sub PicSliderOff241W_Click(sender As Object, e As EventArgs) Handles PicSliderOff241W.Click
        Try

            ' check to see if auto read is set 
            If AutoReadToggleON = False Then
                'set to on 
                PicSliderOff241W.Image = My.Resources.XGauge_Slider_Closed_40
                trmReadingW.Enabled = True
                AutoReadToggleON = True

                tmrSingleReadingW.Enabled = False
                lblAutoReadONOFF241W.Text = "(On)"
                lblAutoReadONOFF241W.BackColor = Color.LightGreen

            Else
                AutoReadToggleON = True
                PicSliderOff241W.Image = My.Resources.XGauge_Slider_Open_40
                trmReadingW.Enabled = False
                AutoReadToggleON = False
                tmrSingleReadingW.Enabled = True
                lblAutoReadONOFF241W.Text = "(Off)"
                lblAutoReadONOFF241W.BackColor = Color.FromArgb(224, 224, 224)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle for the TP page controls, sharing the same flag and timers.
    ''' </summary>
    Private Sub PicSliderOffTPW_Click(sender As Object, e As EventArgs) Handles PicSliderOffTPW.Click
        Try

            ' check to see if auto read is set 
            If AutoReadToggleON = False Then
                'set to on 
                PicSliderOffTPW.Image = My.Resources.XGauge_Slider_Closed_40
                trmReadingW.Enabled = True
                AutoReadToggleON = True

                tmrSingleReadingW.Enabled = False
                lblAutoReadOnOffTPW.Text = "(On)"
                lblAutoReadOnOffTPW.BackColor = Color.LightGreen

            Else
                AutoReadToggleON = True
                PicSliderOffTPW.Image = My.Resources.XGauge_Slider_Open_40
                trmReadingW.Enabled = False
                AutoReadToggleON = False
                tmrSingleReadingW.Enabled = True
                lblAutoReadOnOffTPW.Text = "(Off)"
                lblAutoReadOnOffTPW.BackColor = Color.FromArgb(224, 224, 224)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle for the SG page, except tmrSingleReadingW is never changed here. Turning auto
    ''' read off leaves that timer in whatever state it was in, and turning it on does not stop it.
    ''' </summary>
    Private Sub PicSliderOffSGW_Click(sender As Object, e As EventArgs) Handles PicSliderOffSGW.Click
        Try

            ' check to see if auto read is set 
            If AutoReadToggleON = False Then
                'set to on 
                PicSliderOffSGW.Image = My.Resources.XGauge_Slider_Closed_40
                trmReadingW.Enabled = True
                AutoReadToggleON = True
                lblAutoReadOnOffSGW.Text = "(On)"
                lblAutoReadOnOffSGW.BackColor = Color.LightGreen

            Else
                AutoReadToggleON = True
                PicSliderOffSGW.Image = My.Resources.XGauge_Slider_Open_40
                trmReadingW.Enabled = False
                AutoReadToggleON = False
                lblAutoReadOnOffSGW.Text = "(Off)"
                lblAutoReadOnOffSGW.BackColor = Color.FromArgb(224, 224, 224)

            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
