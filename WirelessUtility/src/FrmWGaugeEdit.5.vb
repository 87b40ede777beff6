' Converts label, offset, span and timeout entries from the gauge edit form into short digit
' strings without a decimal point, and writes them as bracketed command lines through
' serialCOMDiscover to the gauge addressed by GageID. The device type in wirelessArray(3) picks
' the path: the probe handler serves "G-200" and any other type containing "200", and the TP
' handler serves types containing "TP", which have an A and a B axis. TryParseEntry supplies the
' Decimal parsing that both handlers use. Each handler disables trmReadingW for its run and spaces
' its writes with Thread.Sleep on the UI thread. It copies each offset or span it sends into a
' wirelessArray slot and clears each switch flag whose command it writes.
Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses an entry with "." as the decimal mark first, else with Styles in Culture, so a dotted
    ''' value is not read with the dot as a group separator.
    ''' </summary>
    Private Shared Function TryParseEntry(Text As String, Styles As Globalization.NumberStyles, Culture As Globalization.CultureInfo, ByRef Value As Decimal) As Boolean
        ' The invariant pass forbids group separators, so "1,25" fails there and falls through to
        ' Styles in Culture, which in a culture with a comma decimal mark yields 1.25. "12.5" is
        ' settled by the first pass as 12.5. When both passes fail the function returns False and
        ' Value is 0.
        Return Decimal.TryParse(Text, Globalization.NumberStyles.Number And Not Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.InvariantCulture, Value) OrElse Decimal.TryParse(Text, Styles, Culture, Value)
    End Function


    ''' <summary>
    ''' Sends offset, span and timeout commands, plus label and switch commands for non-"G-200"
    ''' types, for gauges whose type in wirelessArray(3) contains "200". In the "G-200" branch every
    ''' offset and span is formatted before the first write, so a rejected entry exits before
    ''' anything is sent. The other branch writes the label first, so an exit there can leave the
    ''' label already sent.
    ''' </summary>
    Private Sub btnProbeUpdate_Click(sender As Object, e As EventArgs) Handles btnProbeUpdate.Click

        ' The timer is re-enabled at the end, in the Catch and in the Finally, so any Exit Sub
        ' also turns it back on.
        trmReadingW.Enabled = False

        ' Runs on the UI thread, so the form does not respond during this pause. With the later
        ' sleeps, a run through the "G-200" branch blocks for 1.5 to 2 seconds, and one through
        ' the other "200" branch for about 2.8 seconds.
        System.Threading.Thread.Sleep(1000)

        Dim TpEditLabel As String
        Dim command As String
        Dim _GageID As String
        Dim _UnitChange As String


        Dim AdjustedTPOffsetA As String
        Dim AdjustedTPASpan As String

        Dim Timeout As Integer

        Try

            ' Must be tested before the Contains("200") branch below, because "G-200" also
            ' contains "200" and would otherwise take that path. A wirelessArray(3) of Nothing
            ' makes Equals throw, which ends in the Catch.
            If wirelessArray(3).Equals("G-200") Then
                ' Stays False if any Exit Sub below is taken; it becomes True only after the
                ' offset, span and timeout steps all pass.
                _ConfirmUpdateG200 = False


                ' The offset is formatted only when MM200Settings is set, chosen by the raw text
                ' length from one to five characters. Six or more characters, or MM200Settings
                ' off, leave AdjustedTPOffsetA unassigned, so no offset command goes out.
                If txtProbeOffset.Text.Length > 0 And txtProbeOffset.Text.Length = 2 And MM200Settings = True Then
                    Dim IsNegative As Boolean = False
                    ' The implicit string-to-Integer conversion rounds fractional text, so ".5"
                    ' becomes 0 and takes the first Case. Text that is not a number throws and
                    ' ends in the Catch.
                    Dim value As Integer = txtProbeOffset.Text
                    ' A leading dot marks an entry below one; IsNegative only selects the padding
                    ' used below.
                    If txtProbeOffset.Text.StartsWith(".") Then
                        IsNegative = True
                    End If
                    ' Select Case takes the first matching Case, so 10 is handled by 0 To 10; both
                    ' arms turn "10" into "1000".
                    Select Case value
                        Case 0 To 10

                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")

                                If IsNegative = True Then
                                    ' Example: ".5" drops its dot to "5" and becomes "0050", the
                                    ' same four-digit hundredths form that turns "12" into "1200"
                                    ' below.
                                    AdjustedTPOffsetA = "00" + AdjustedTPOffsetA + "0"
                                    IsNegative = False

                                Else
                                    AdjustedTPOffsetA = "000" + AdjustedTPOffsetA
                                    If AdjustedTPOffsetA.Length = 5 Then
                                        AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                    End If
                                End If
                            Else
                                ' Example: "07" converts to 7 and becomes "0700".
                                AdjustedTPOffsetA = txtProbeOffset.Text + "00"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.TrimEnd("0")
                                End If

                            End If

                        Case 10 To 99
                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                                AdjustedTPOffsetA = AdjustedTPOffsetA + "0"

                            Else
                                ' Example: "12" becomes "1200".
                                AdjustedTPOffsetA = txtProbeOffset.Text + "00"
                            End If

                        Case Else

                            ' Reached for negative entries such as "-5"; nothing has been written
                            ' yet at this point.
                            Exit Sub
                    End Select

                ElseIf txtProbeOffset.Text.Length > 0 And txtProbeOffset.Text.Length = 1 And MM200Settings = True Then


                    ' A single character converts to 0–9, e.g. "5" gives value 5 and "0500". A
                    ' lone "." or "-" cannot convert and throws into the Catch.
                    Dim value As Integer = txtProbeOffset.Text
                    Select Case value
                        Case 0 To 10

                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                                AdjustedTPOffsetA = "0" + AdjustedTPOffsetA + "0"
                                If AdjustedTPOffsetA.Length = 5 Then

                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)

                                End If
                            Else
                                AdjustedTPOffsetA = "0" + txtProbeOffset.Text + "00"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.TrimEnd("0")
                                End If

                            End If

                        Case 10 To 100
                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                                AdjustedTPOffsetA = AdjustedTPOffsetA + "0"
                            Else
                                AdjustedTPOffsetA = txtProbeOffset.Text + "00"
                            End If
                        Case Else

                            Exit Sub
                    End Select


                ElseIf txtProbeOffset.Text.Length > 0 And txtProbeOffset.Text.Length = 3 And MM200Settings = True Then
                    Dim IsNegative As Boolean = False

                    If txtProbeOffset.Text.StartsWith(".") Then
                        IsNegative = True
                    End If
                    ' CDbl keeps the fraction here, unlike the Integer conversions above, so the
                    ' Case bounds are in hundredths.
                    Dim value = CDbl(txtProbeOffset.Text)


                    Select Case value

                        Case 0 To 9.99


                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")

                                If IsNegative = True Then
                                    ' Example: ".25" drops its dot to "25" and becomes "0025".
                                    AdjustedTPOffsetA = "00" + AdjustedTPOffsetA
                                    IsNegative = False

                                Else
                                    If AdjustedTPOffsetA.Length = 2 Then
                                        ' Example: "1.5" becomes "15" and then "0150"; "9.5"
                                        ' becomes "0950".
                                        AdjustedTPOffsetA = "0" + AdjustedTPOffsetA + "0"

                                    ElseIf AdjustedTPOffsetA.Length = 5 Then
                                        AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)

                                    Else
                                        AdjustedTPOffsetA = "00" + AdjustedTPOffsetA

                                    End If
                                End If
                            Else
                                AdjustedTPOffsetA = "0" + txtProbeOffset.Text + "00"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.TrimEnd("0")
                                End If

                            End If
                        Case 10 To 99.99
                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                                AdjustedTPOffsetA = AdjustedTPOffsetA + "0"
                            Else
                                AdjustedTPOffsetA = txtProbeOffset.Text + "00"
                            End If
                        Case Else

                            Exit Sub
                    End Select

                ElseIf txtProbeOffset.Text.Length > 0 And txtProbeOffset.Text.Length = 4 And MM200Settings = True Then
                    ' Example: "1.25" gives "125" and then "0125"; "12.5" takes the second Case
                    ' and becomes "1250". A four-character entry under 10 without a dot matches no
                    ' inner If, so AdjustedTPOffsetA stays unset.
                    Dim value = CDbl(txtProbeOffset.Text)
                    Select Case value

                        Case 0 To 9.99

                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                                AdjustedTPOffsetA = "0" + AdjustedTPOffsetA
                                If AdjustedTPOffsetA.Length = 5 Then

                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            End If
                        Case 10 To 99.99
                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                                AdjustedTPOffsetA = AdjustedTPOffsetA + "0"
                            Else
                                AdjustedTPOffsetA = txtProbeOffset.Text + "00"
                            End If
                        Case Else

                            Exit Sub
                    End Select

                ElseIf txtProbeOffset.Text.Length = 5 And MM200Settings = True Then

                    ' Five-character entries pass only from 10 to 99.99, e.g. "12.34" becomes
                    ' "1234"; "01.25" is 1.25 and exits.
                    Dim value = CDbl(txtProbeOffset.Text)
                    Select Case value
                        Case 10 To 99
                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                            End If
                        Case 99 To 99.99
                            If txtProbeOffset.Text.Contains(".") Then
                                AdjustedTPOffsetA = txtProbeOffset.Text.Replace(".", "")
                            End If

                        Case Else

                            Exit Sub
                    End Select

                End If

                ' The span is formatted for one to five characters. Any exit in this block happens
                ' before the offset is written, so a rejected span also keeps the offset from
                ' being sent.
                If txtProbeSpan.Text.Length > 0 And txtProbeSpan.Text.Length <= 5 And MM200Settings = True Then

                    Dim value = CDbl(txtProbeSpan.Text)
                    Select Case value
                        Case 0 To 9.99
                            If txtProbeSpan.Text.Contains(".") Then
                                AdjustedTPASpan = txtProbeSpan.Text.Replace(".", "")
                                AdjustedTPASpan = "0" + AdjustedTPASpan + "0"
                                If AdjustedTPASpan.Length = 5 Then
                                    ' Example: "2.50" gives "250", padded to "02500" and trimmed
                                    ' to "0250"; "2.5" gives "0250" directly.
                                    AdjustedTPASpan = AdjustedTPASpan.Remove(AdjustedTPASpan.Length - 1)
                                End If
                            Else
                                ' Example: "5" becomes "0500".
                                AdjustedTPASpan = "0" + txtProbeSpan.Text + "00"

                                If AdjustedTPASpan.Length = 5 Then
                                    AdjustedTPASpan = AdjustedTPASpan.TrimEnd("0")

                                End If
                            End If
                        Case 10 To 99.99
                            If txtProbeSpan.Text.Contains(".") Then
                                AdjustedTPASpan = txtProbeSpan.Text.Replace(".", "")
                                If AdjustedTPASpan.Length = 3 Then
                                    ' Example: "12.5" gives "125" and then "1250"; "12.55" gives
                                    ' "1255", which is left as it is.
                                    AdjustedTPASpan = AdjustedTPASpan + "0"
                                End If
                            Else
                                ' Example: "12" becomes "1200".
                                AdjustedTPASpan = txtProbeSpan.Text + "00"
                            End If

                        Case Else

                            Exit Sub
                    End Select

                End If


                ' AdjustedTPOffsetA is Nothing when no branch above assigned it, so the offset
                ' command is skipped rather than sent empty.
                If Not String.IsNullOrEmpty(AdjustedTPOffsetA) Then
                    command = "<@:L" & GageID & "15<OFFSET,F," & AdjustedTPOffsetA & ">"
                    ' The slot is set before the write, so it holds the new value even if
                    ' WriteLine throws.
                    wirelessArray(9) = AdjustedTPOffsetA
                    serialCOMDiscover.WriteLine(command)
                End If

                ' A half-second gap separates the offset write from the span write.
                System.Threading.Thread.Sleep(500)

                If Not String.IsNullOrEmpty(AdjustedTPASpan) Then
                    command = "<@:L" & GageID & "13<SPAN,F," & AdjustedTPASpan & ">"
                    wirelessArray(8) = AdjustedTPASpan
                    serialCOMDiscover.WriteLine(command)
                End If


                If Me.txtProbeTimeout.Text <> String.Empty Then
                    System.Threading.Thread.Sleep(500)

                    ' Only a single character, or an entry starting with "0", is sent: "5" and
                    ' "05" give 5, while "30" exits. By then the offset and span are already
                    ' written, but _ConfirmUpdateG200 stays False. Non-numeric text fails the
                    ' Integer conversion and ends in the Catch.
                    If Me.txtProbeTimeout.Text.Length = 1 Or Me.txtProbeTimeout.Text.StartsWith("0") Then

                        Timeout = txtProbeTimeout.Text
                        command = "<@:L" & GageID & "11<TIMEOUT," & Timeout & ">"
                        serialCOMDiscover.WriteLine(command)


                    Else
                        Exit Sub
                    End If
                End If


                ' Reached only when every step above passed. This branch sends no label or switch
                ' commands and shows no success message.
                _ConfirmUpdateG200 = True


                _GaugeUpdated = True

                Me.rdoZeroPosition.Checked = False
                _Updated_Gauge = True


            ElseIf wirelessArray(3).Contains("200") Then

                ' Any other type containing "200". Unlike the "G-200" branch, offset and span are
                ' parsed as decimals and scaled by 25.4 when Inches200Settings is set.
                _ConfirmUpdateG200 = False
                If txtProbeLabel2.Text <> String.Empty Then
                    ' Only an entry of exactly seven characters is sent. Any other non-empty
                    ' length flags the box through ErrorProvider1 and exits before anything is
                    ' written.
                    If txtProbeLabel2.Text.Length = 7 Then

                        TpEditLabel = Me.txtProbeLabel2.Text
                        ' The label command is addressed with the ID typed in txtProbeWGID, while
                        ' every later command in this handler uses GageID.
                        _GageID = txtProbeWGID.Text
                        command = "<@:L" & _GageID & "12<GL," & TpEditLabel & ">"
                        serialCOMDiscover.WriteLine(command)
                        ErrorProvider1.Clear()

                    Else
                        ErrorProvider1.SetError(txtProbeLabel2, "Value entered must be less then equal to 7 characteristics.")
                        Exit Sub

                    End If

                End If


                ' With neither unit flag set, the offset entry is ignored and AdjustedTPOffsetA
                ' stays unset.
                If Me.Inches200Settings = True Or MM200Settings = True Then

                    If txtProbeOffset.Text.Trim.Length > 0 Then
                        ' Parse the input as a decimal to handle both integers and decimals.
                        Dim inputStr As String = Me.txtProbeOffset.Text.Trim()
                        ' The input is parsed with "." as the decimal mark first, else with the user's own culture; the result below is
                        ' formatted with InvariantCulture, so the separator removed by Replace is
                        ' always "." whatever the culture.
                        Dim culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture  ' You can specify a specific culture if needed
                        Dim outputOffset As Decimal

                        ' NumberStyles.Any lets the culture pass also accept currency symbols,
                        ' exponents, parentheses and group separators.
                        If TryParseEntry(inputStr, Globalization.NumberStyles.Any, culture, outputOffset) Then
                            ' Scale an inch offset by 25.4
                            Dim scaledOffset As Decimal = If(MM200Settings, Math.Round(outputOffset, 2), Math.Round(outputOffset * 25.4D, 2))

                            ' Format the scaled offset with two decimal places and remove the decimal point.
                            Dim scaledOffsetStr As String = scaledOffset.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                            ' Pad the string with leading and trailing zeros if necessary.
                            If scaledOffset < 10 Then
                                ' Example with MM200Settings: "2.5" gives "250", padded to "02500"
                                ' and trimmed to "0250"; "0.05" gives "005" and then "0005".
                                ' Math.Round rounds halves to even, so "1.005" becomes 1.00.
                                scaledOffsetStr = "0" & scaledOffsetStr & "0"
                                If scaledOffsetStr.Length = 5 Then
                                    scaledOffsetStr = scaledOffsetStr.Remove(scaledOffsetStr.Length - 1)
                                End If
                            ElseIf scaledOffset < 100 Then
                                ' Example with Inches200Settings: "0.5" scales to 12.70, gives
                                ' "1270", is padded to "12700" and trimmed back to "1270".
                                scaledOffsetStr = scaledOffsetStr & "0"
                                If scaledOffsetStr.Length = 5 Then
                                    scaledOffsetStr = scaledOffsetStr.Remove(scaledOffsetStr.Length - 1)
                                End If
                            End If

                            ' Values of 100 or more skip both pads, so "100" is sent as the five
                            ' digits "10000".
                            AdjustedTPOffsetA = scaledOffsetStr

                        Else
                            ' Handle the case where the input can't be parsed as a decimal.
                            MessageBox.Show("Invalid number format. Please enter a valid numeric value.")
                            Exit Sub
                        End If

                    End If

                End If


                ' The span entry is parsed whatever the unit flags are; the flags are checked only
                ' after a successful parse.
                If txtProbeSpan.Text.Trim.Length > 0 Then
                    Dim inputStr As String = Me.txtProbeSpan.Text.Trim()

                    ' Declare a variable to store the parsed decimal
                    Dim parsedValue As Decimal

                    Dim culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
                    ' Parse the input value
                    If TryParseEntry(inputStr, Globalization.NumberStyles.Any, culture, parsedValue) Then
                        ' Perform the scaling
                        Dim minimumSpanValue As Decimal
                        If MM200Settings Then
                            minimumSpanValue = parsedValue
                        ElseIf Inches200Settings Then
                            ' Example: "1" scales to 25.40 and is sent as "2540".
                            minimumSpanValue = Math.Round(parsedValue * 25.4D, 2)

                        Else
                            ' Reached when a span was entered with neither unit flag set. The
                            ' label may already be sent, but no offset, span, switch or timeout
                            ' command is written.
                            Exit Sub
                        End If

                        ' Convert the value to a string
                        Dim minimumSpanValueString As String = minimumSpanValue.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture)

                        minimumSpanValueString = minimumSpanValueString.Replace(".", "")

                        ' Pads three-digit results to four: "2.5" gives "250" and then "0250", and
                        ' "0.05" gives "005" and then "0005". A value of 100 stays "10000".
                        If minimumSpanValueString.Length = 3 Then
                            minimumSpanValueString = "0" & minimumSpanValueString
                        End If

                        AdjustedTPASpan = minimumSpanValueString

                    Else
                        ' Handle parsing errors if inputStr cannot be parsed as a decimal
                        MessageBox.Show("Invalid span value format.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                End If

                ' The offset goes out before the span, using the same "F" field as the "G-200"
                ' branch.
                If Not String.IsNullOrEmpty(AdjustedTPOffsetA) Then
                    command = "<@:L" & GageID & "15<OFFSET,F," & AdjustedTPOffsetA & ">"
                    wirelessArray(9) = AdjustedTPOffsetA
                    serialCOMDiscover.WriteLine(command)
                End If

                ' From here on, 300 ms pauses separate each write in this branch, whether or not
                ' the write happens.
                System.Threading.Thread.Sleep(300)

                If Not String.IsNullOrEmpty(AdjustedTPASpan) Then
                    command = "<@:L" & GageID & "13<SPAN,F," & AdjustedTPASpan & ">"
                    wirelessArray(8) = AdjustedTPASpan
                    serialCOMDiscover.WriteLine(command)
                End If


                System.Threading.Thread.Sleep(300)

                ' Each pending switch is written once and its flag cleared, so a later click
                ' resends it only if the flag is set again. The three switches share the GAGE
                ' command and differ only in the number.
                If Me.Unit_State_Switch = True Then
                    _UnitChange = "<@:L" & GageID & "08<GAGE,1>"

                    serialCOMDiscover.WriteLine(_UnitChange)

                    Unit_State_Switch = False

                End If

                System.Threading.Thread.Sleep(300)


                If Me.Buzzer_State_Switch = True Then
                    _UnitChange = "<@:L" & GageID & "08<GAGE,2>"

                    serialCOMDiscover.WriteLine(_UnitChange)

                    Buzzer_State_Switch = False

                End If


                System.Threading.Thread.Sleep(300)

                If Me.Signs_State_Switch = True Then
                    _UnitChange = "<@:L" & GageID & "08<GAGE,4>"


                    serialCOMDiscover.WriteLine(_UnitChange)

                    Signs_State_Switch = False

                End If

                System.Threading.Thread.Sleep(300)


                ' Same timeout rule as the "G-200" branch. An exit here comes after the label,
                ' offset, span and switch writes, so UpdatedGaugeComplete and the success message
                ' are skipped even though those commands went out.
                If Me.txtProbeTimeout.Text <> String.Empty Then

                    If Me.txtProbeTimeout.Text.Length = 1 Or Me.txtProbeTimeout.Text.StartsWith("0") Then

                        Timeout = txtProbeTimeout.Text
                        command = "<@:L" & GageID & "11<TIMEOUT," & Timeout & ">"
                        serialCOMDiscover.WriteLine(command)
                    Else
                        Exit Sub
                    End If
                End If

                System.Threading.Thread.Sleep(300)


                ' Set only when no step above exited.
                UpdatedGaugeComplete = True

                trmReadingW.Enabled = True
                MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful.")

                Me.rdoZeroPosition.Checked = False
                _Updated_Gauge = True


            End If
            ' Also reached when wirelessArray(3) matches neither test; in that case nothing is
            ' written.
            trmReadingW.Enabled = True

        Catch ex As Exception
            ' Any exception lands here, for example text that fails an Integer or CDbl conversion,
            ' a missing wirelessArray entry, or a failing serial write. Commands written before
            ' the failure stay sent.
            MessageBox.Show("Parameter Upload Failed. Please re-send changes.", "Upload to Mobile Device Failed.")
            trmReadingW.Enabled = True

        Finally
            trmReadingW.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sends label, A and B axis offsets and spans, then switch, timeout and zero commands. The
    ''' axis values are sent only for types containing "TP", but the switch, timeout and zero steps
    ''' run for any type. Each axis value is written as soon as it is formatted, so an exit at a
    ''' later field leaves the earlier ones sent.
    ''' </summary>
    Private Sub btnTPUpdate_Click(sender As Object, e As EventArgs) Handles btnTPUpdate.Click

        Dim AdjustedTPOffsetA As String
        Dim AdjustedTPASpan As String
        Dim AdjustedTPBSpan As String


        Try
            trmReadingW.Enabled = False

            ' Blocks the UI thread. With the seven 300 ms sleeps below, a full run holds the form
            ' for about 3.1 seconds.
            System.Threading.Thread.Sleep(1000)

            Dim TpEditLabel As String
            Dim command As String
            Dim _UnitChange As String
            Dim _BuzzerChange As String
            Dim _SignsChange As String
            Dim _ZeroChange As String
            Dim Timeout As Integer

            ' Types without "TP" skip the label and axis values but still get the switch, timeout
            ' and zero commands below.
            If wirelessArray(3).Contains("TP") Then

                If txtTPLabel.Text <> String.Empty Then
                    ' Exactly seven characters are required, as in the probe handler, but here the
                    ' label command is addressed to GageID.
                    If txtTPLabel.Text.Length = 7 Then

                        TpEditLabel = Me.txtTPLabel.Text
                        command = "<@:L" & GageID & "12<GL," & TpEditLabel & ">"
                        serialCOMDiscover.WriteLine(command)
                        ErrorProvider1.Clear()

                    Else
                        ErrorProvider1.SetError(txtTPLabel, "Value entered must be less then equal to 7 characteristics.")
                        Exit Sub

                    End If

                End If

                ' Axis A offset when MMTPSettings is set. The text must parse before the length
                ' test. Entries longer than six characters parse but set nothing, so no A offset
                ' is sent and the handler goes on.
                If Me.txtTPOffsetA.Text.Length > 0 And MMTPSettings = True Then
                    Dim numberFormat As System.Globalization.NumberStyles = Globalization.NumberStyles.Number
                    Dim cultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

                    Dim input As String = Me.txtTPOffsetA.Text
                    Dim output As Decimal

                    ' A failed parse exits after the label may already have been written.
                    If Not TryParseEntry(input, numberFormat, cultureInfo, output) Then
                        Exit Sub
                    End If

                    ' Now 'output' holds the value from the input text box, which can be any size
                    If Me.txtTPOffsetA.Text.Length <= 6 And MMTPSettings = True Then

                        ' Formats with two decimals in InvariantCulture and drops the dot: 2.5
                        ' gives "250", 12.34 gives "1234".
                        Dim trimmedText = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value = output

                        Select Case value
                            ' Value 2.5 is padded to "02500" and trimmed to "0250"; 0 becomes
                            ' "0000". A value strictly between 9.99 and 10, such as 9.995, matches
                            ' neither range and exits.
                            Case 0.0 To 9.99
                                AdjustedTPOffsetA = "0" & trimmedText & "0"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            Case 10 To 99.99
                                ' Appending and then removing one zero leaves the four digits as
                                ' they were: "1234" becomes "12340" and then "1234".
                                AdjustedTPOffsetA = trimmedText & "0"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            ' Negative values and values of 100 or more exit here.
                            Case Else
                                Exit Sub
                        End Select

                    End If

                ElseIf Me.txtTPOffsetA.Text.Length > 0 And InchesTPSettings = True Then
                    ' Axis A offset when InchesTPSettings is set. Unlike the MMTPSettings arm,
                    ' there is no length limit on this entry.
                    Dim numberFormat As System.Globalization.NumberStyles = Globalization.NumberStyles.Number
                    Dim cultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

                    Dim input As String = Me.txtTPOffsetA.Text
                    Dim output As Decimal

                    If Not TryParseEntry(input, numberFormat, cultureInfo, output) Then
                        Exit Sub
                    End If

                    ' Scale the input 'output' by 25.4 to convert to millimeters
                    output = Math.Round(output * 25.4D, 2)

                    ' Example: "0.1" scales to 2.54, gives "254", is padded to "02540" and trimmed
                    ' to "0254"; "0.5" scales to 12.70 and becomes "1270".
                    Dim trimmedText = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                    Dim value = output

                    ' Now evaluate and adjust the 'trimmedText' accordingly
                    Select Case value
                        Case 0.0 To 9.99
                            AdjustedTPOffsetA = "0" & trimmedText & "0"
                            If AdjustedTPOffsetA.Length = 5 Then
                                AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                            End If

                        Case 10 To 99.99
                            AdjustedTPOffsetA = trimmedText & "0"
                            If AdjustedTPOffsetA.Length = 5 Then
                                AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                            End If

                        ' An entry of 4 scales to 101.60 and exits here.
                        Case Else
                            Exit Sub

                    End Select
                End If
                If Not String.IsNullOrEmpty(AdjustedTPOffsetA) Then
                    ' The A-axis offset uses the lowercase "x" field and is written at once,
                    ' before the span is checked.
                    command = "<@:L" & GageID & "15<OFFSET,x," & AdjustedTPOffsetA & ">"
                    wirelessArray(9) = AdjustedTPOffsetA
                    serialCOMDiscover.WriteLine(command)
                End If

                ' Axis A span. A parse failure exits after the A offset may already be written.
                If Me.txtTPASpan.Text.Length > 0 Then
                    Dim numberFormat As System.Globalization.NumberStyles = Globalization.NumberStyles.Number
                    Dim cultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

                    Dim input As String = Me.txtTPASpan.Text
                    Dim output As Decimal

                    ' Try to parse as a Decimal to handle negative numbers as well
                    If Not TryParseEntry(input, numberFormat, cultureInfo, output) Then
                        Exit Sub
                    End If

                    ' Length limits differ by unit: at most five characters with MMTPSettings and
                    ' six with InchesTPSettings. Anything else, including neither flag set, exits
                    ' with no span, B axis, switch, timeout or zero command.
                    If MMTPSettings = True And Me.txtTPASpan.Text.Length <= 5 Then

                        ' Convert to string without decimal point
                        Dim trimmedText As String = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value As Decimal = output

                        Select Case value
                            Case 0.0 To 9.99
                                ' Example: "2.5" gives "250", is padded to "02500" and trimmed to
                                ' "0250".
                                AdjustedTPASpan = "0" & trimmedText & "0"
                                If AdjustedTPASpan.Length = 5 Then
                                    AdjustedTPASpan = AdjustedTPASpan.Remove(AdjustedTPASpan.Length - 1)
                                End If

                            Case 10 To 99.99
                                AdjustedTPASpan = trimmedText & "0"
                                If AdjustedTPASpan.Length = 5 Then
                                    AdjustedTPASpan = AdjustedTPASpan.Remove(AdjustedTPASpan.Length - 1)
                                End If

                            Case Else
                                Exit Sub
                        End Select
                    ElseIf InchesTPSettings = True And Me.txtTPASpan.Text.Length <= 6 Then

                        ' Example: "1" scales to 25.40 and becomes "2540".
                        output = Math.Round(output * 25.4D, 2)

                        ' Convert to string without decimal point
                        Dim trimmedText As String = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value As Decimal = output

                        Select Case value
                            Case 0.0 To 9.99
                                AdjustedTPASpan = "0" & trimmedText & "0"
                                If AdjustedTPASpan.Length = 5 Then
                                    AdjustedTPASpan = AdjustedTPASpan.Remove(AdjustedTPASpan.Length - 1)
                                End If

                            Case 10 To 99.99
                                AdjustedTPASpan = trimmedText & "0"
                                If AdjustedTPASpan.Length = 5 Then
                                    AdjustedTPASpan = AdjustedTPASpan.Remove(AdjustedTPASpan.Length - 1)
                                End If

                            Case Else
                                Exit Sub
                        End Select
                    Else
                        Exit Sub
                    End If
                End If


                If Not String.IsNullOrEmpty(AdjustedTPASpan) Then
                    ' The A-axis span uses an uppercase "X" and is also kept in wirelessArray(8).
                    command = "<@:L" & GageID & "13<SPAN,X," & AdjustedTPASpan & ">"
                    wirelessArray(8) = AdjustedTPASpan
                    serialCOMDiscover.WriteLine(command)
                End If


                ' Cleared so the A-axis value is not resent as the B offset when txtTPOffsetB is
                ' empty.
                AdjustedTPOffsetA = Nothing
                ' The axis B offset follows the same parse and range rules as axis A, with a
                ' six-character limit for both units and an exit when neither flag is set.
                If Me.txtTPOffsetB.Text.Length > 0 Then
                    Dim numberFormat As System.Globalization.NumberStyles = Globalization.NumberStyles.Number
                    Dim cultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

                    Dim input As String = Me.txtTPOffsetB.Text
                    Dim output As Decimal

                    ' Try to parse as a Decimal to handle negative numbers as well
                    If Not TryParseEntry(input, numberFormat, cultureInfo, output) Then
                        Exit Sub
                    End If

                    ' Now 'output' holds the value from the input text box, which can be any size

                    If MMTPSettings = True And Me.txtTPOffsetB.Text.Length <= 6 Then


                        ' Convert to string without decimal point
                        Dim trimmedText As String = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value As Decimal = output

                        Select Case value
                            Case 0.0 To 9.99
                                ' Example: "3" gives "300", is padded to "03000" and trimmed to
                                ' "0300".
                                AdjustedTPOffsetA = "0" & trimmedText & "0"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            Case 10 To 99.99
                                AdjustedTPOffsetA = trimmedText & "0"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            Case Else
                                Exit Sub
                        End Select
                    ElseIf InchesTPSettings = True And Me.txtTPOffsetB.Text.Length <= 6 Then
                        ' Example: "0.25" scales to 6.35, gives "635", is padded to "06350" and
                        ' trimmed to "0635".
                        output = Math.Round(output * 25.4D, 2)

                        ' Convert to string without decimal point
                        Dim trimmedText As String = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value As Decimal = output

                        Select Case value
                            Case 0.0 To 9.99
                                AdjustedTPOffsetA = "0" & trimmedText & "0"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            Case 10 To 99.99
                                AdjustedTPOffsetA = trimmedText & "0"
                                If AdjustedTPOffsetA.Length = 5 Then
                                    AdjustedTPOffsetA = AdjustedTPOffsetA.Remove(AdjustedTPOffsetA.Length - 1)
                                End If

                            Case Else
                                Exit Sub
                        End Select
                    Else
                        Exit Sub
                    End If
                End If

                If Not String.IsNullOrEmpty(AdjustedTPOffsetA) Then
                    ' The B-axis offset uses the lowercase "y" field and is kept in
                    ' wirelessArray(14).
                    command = "<@:L" & GageID & "15<OFFSET,y," & AdjustedTPOffsetA & ">"
                    wirelessArray(14) = AdjustedTPOffsetA
                    serialCOMDiscover.WriteLine(command)
                End If

                ' Either conversion below throws on non-numeric text, which ends in the Catch
                ' before the decimal parse further down is reached.
                If Me.txtTPBSpan.Text.Length > 0 And Me.txtTPBSpan.Text.Length <= 5 And MMTPSettings = True Then

                    Dim value = CInt(txtTPBSpan.Text)
                    Select Case value
                        Case 0 To 9
                            If Me.txtTPBSpan.Text.Contains(".") Then
                                AdjustedTPBSpan = Me.txtTPBSpan.Text.Replace(".", "")
                                AdjustedTPBSpan = "0" + AdjustedTPBSpan + "0"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.Remove(AdjustedTPBSpan.Length - 1)
                                End If
                            Else
                                AdjustedTPBSpan = "0" + Me.txtTPBSpan.Text + "00"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.TrimEnd("0")
                                End If
                            End If

                        Case 10 To 99
                            If txtTPASpan.Text.Contains(".") Then
                                AdjustedTPBSpan = txtTPBSpan.Text.Replace(".", "")
                                If AdjustedTPBSpan.Length = 3 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan + "0"
                                End If
                            Else
                                AdjustedTPBSpan = txtTPASpan.Text + "00"
                            End If
                    End Select

                ElseIf Me.txtTPBSpan.Text.Length > 0 And Me.txtTPBSpan.Text.Length <= 6 And InchesTPSettings = True Then

                    Dim value = CInt(CDbl(txtTPBSpan.Text) * 25.4)  ' Convert inches to millimeters

                    Select Case value
                        Case 0 To 9
                            If Me.txtTPBSpan.Text.Contains(".") Then
                                AdjustedTPBSpan = Me.txtTPBSpan.Text.Replace(".", "")
                                AdjustedTPBSpan = "0" + AdjustedTPBSpan + "0"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.Remove(AdjustedTPBSpan.Length - 1)
                                End If
                            Else
                                AdjustedTPBSpan = "0" + CStr(value) + "00"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.TrimEnd("0")
                                End If
                            End If

                        Case 10 To 99
                            AdjustedTPBSpan = CStr(value) + "00"

                        Case Else
                            Exit Sub
                    End Select
                ElseIf Me.txtTPBSpan.Text.Length > 0 Then

                    ' A B span too long for the active unit exits here, so no B span, switch,
                    ' timeout or zero command is sent.
                    Exit Sub
                End If

                ' The axis B span is parsed as a decimal here, with a six-character limit for both
                ' units; each non-exiting Case assigns AdjustedTPBSpan.
                If Me.txtTPBSpan.Text.Length > 0 Then
                    Dim numberFormat As System.Globalization.NumberStyles = Globalization.NumberStyles.Number
                    Dim cultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

                    Dim input As String = Me.txtTPBSpan.Text
                    Dim output As Decimal

                    ' Try to parse as a Decimal to handle negative numbers as well
                    If Not TryParseEntry(input, numberFormat, cultureInfo, output) Then
                        Exit Sub
                    End If

                    ' Now 'output' holds the value from the input text box, which can be any size

                    If MMTPSettings = True And Me.txtTPBSpan.Text.Length <= 6 Then


                        ' Convert to string without decimal point
                        Dim trimmedText As String = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value As Decimal = output

                        Select Case value
                            Case 0.0 To 9.99
                                AdjustedTPBSpan = "0" & trimmedText & "0"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.Remove(AdjustedTPBSpan.Length - 1)
                                End If

                            Case 10 To 99.99
                                AdjustedTPBSpan = trimmedText & "0"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.Remove(AdjustedTPBSpan.Length - 1)
                                End If

                            Case Else
                                Exit Sub
                        End Select
                    ElseIf InchesTPSettings = True And Me.txtTPBSpan.Text.Length <= 6 Then
                        ' Example: "0.5" scales to 12.70 and becomes "1270".
                        output = Math.Round(output * 25.4D, 2)

                        ' Convert to string without decimal point
                        Dim trimmedText As String = output.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture).Replace(".", "")

                        Dim value As Decimal = output

                        Select Case value
                            Case 0.0 To 9.99
                                AdjustedTPBSpan = "0" & trimmedText & "0"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.Remove(AdjustedTPBSpan.Length - 1)
                                End If

                            Case 10 To 99.99
                                AdjustedTPBSpan = trimmedText & "0"
                                If AdjustedTPBSpan.Length = 5 Then
                                    AdjustedTPBSpan = AdjustedTPBSpan.Remove(AdjustedTPBSpan.Length - 1)
                                End If

                            Case Else
                                Exit Sub
                        End Select
                    Else
                        Exit Sub
                    End If
                End If

                If Not String.IsNullOrEmpty(AdjustedTPBSpan) Then
                    ' The B-axis span uses "y" and wirelessArray(13). The four axis writes above
                    ' have no pauses between them.
                    command = "<@:L" & GageID & "13<SPAN,y," & AdjustedTPBSpan & ">"
                    wirelessArray(13) = AdjustedTPBSpan
                    serialCOMDiscover.WriteLine(command)
                End If


            End If


            System.Threading.Thread.Sleep(300)

            ' Switch commands go out for any device type, and each flag is cleared after its
            ' write.
            If Me.Unit_State_Switch = True Then
                _UnitChange = "<@:L" & GageID & "08<GAGE,1>"
                serialCOMDiscover.WriteLine(_UnitChange)

                Unit_State_Switch = False

            End If

            System.Threading.Thread.Sleep(300)

            If Me.Buzzer_State_Switch = True Then
                _BuzzerChange = "<@:L" & GageID & "08<GAGE,2>"
                serialCOMDiscover.WriteLine(_BuzzerChange)

                Buzzer_State_Switch = False

            End If


            System.Threading.Thread.Sleep(300)

            If Me.Signs_State_Switch_A_Axis = True Then
                _SignsChange = "<@:L" & GageID & "08<GAGE,4>"
                serialCOMDiscover.WriteLine(_SignsChange)

                Signs_State_Switch_A_Axis = False

            End If

            System.Threading.Thread.Sleep(300)


            ' The B-axis sign switch uses 8, where the A-axis one uses 4.
            If Me.Signs_State_Switch_B_Axis = True Then
                _SignsChange = "<@:L" & GageID & "08<GAGE,8>"
                serialCOMDiscover.WriteLine(_SignsChange)

                Signs_State_Switch_B_Axis = False

            End If

            System.Threading.Thread.Sleep(300)

            If Me.txtTPTimeout.Text <> String.Empty Then

                ' Same rule as the probe handler: "5" or "05" is sent as 5, "30" exits, and
                ' non-numeric text throws into the Catch.
                If Me.txtTPTimeout.Text.Length = 1 Or Me.txtTPTimeout.Text.StartsWith("0") Then

                    Timeout = txtTPTimeout.Text
                    command = "<@:L" & GageID & "11<TIMEOUT," & Timeout & ">"
                    serialCOMDiscover.WriteLine(command)

                Else

                    ' Exits with the earlier commands sent, but with no zero command, no success
                    ' message and UpdatedGaugeComplete unchanged.
                    Exit Sub

                End If

            End If
            System.Threading.Thread.Sleep(300)

            ' Set before the zero command, so it is True even if that write throws.
            UpdatedGaugeComplete = True

            ' Zero_Gauge is cleared after its write, and rdoTPNormal is checked only when a zero
            ' command was sent.
            If Me.Zero_Gauge = True Then
                _ZeroChange = "<@:L" & GageID & "06<ZERO>"
                serialCOMDiscover.WriteLine(_ZeroChange)

                Zero_Gauge = False

                Me.rdoTPNormal.Checked = True

            End If
            System.Threading.Thread.Sleep(300)
            ' Shown while the timer is still disabled; the timer is re-enabled after the box is
            ' closed.
            MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful.")
            _GaugeUpdated = True


            Me.rdoTPZeroPosition.Checked = False
            _Updated_Gauge = True

            trmReadingW.Enabled = True

        Catch ex As Exception
            ' Exceptions from conversions, wirelessArray access or serial writes land here.
            ' Commands already written stay sent.
            MessageBox.Show("Parameter Upload Failed. Please re-send changes.", "Upload to Mobile Device Failed.")
            trmReadingW.Enabled = True

        Finally
            trmReadingW.Enabled = True
        End Try
    End Sub


End Class
