Partial Public Class FrmWGaugeEdit
    Inherits Form

    ''' <summary>
    ''' Invokes Actions Based Upon Button Selected.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs)

        ' Sends the edited settings as separate text commands, one write each, in a fixed order:
        ' serial, label, offsets, span, gauge flags, push-reverse, timeout. The dual-gauge block
        ' runs first; the "SG" block handles single gauges.
        Dim str As String

        ' Any Exit Sub in this block returns with no message. Whatever commands were already
        ' written to the gauge stay applied.
        Try
            ' cmdString is rebuilt for each command and written before the next one is built, so
            ' no two commands share a write. The flag and push-reverse commands use their own
            ' locals instead.
            Dim cmdString As String
            ' spanStr holds the encoded span apart from str, which carries the offset. In the
            ' single-gauge block both values must survive until the offset and span are written
            ' one after the other.
            Dim spanStr As String

            ' A dual-gauge type also passes the "SG" test further down. The Return at the end of
            ' this block keeps the single-gauge commands from running after it.
            If wirelessArray(3).Contains("DualSG") Then

                If txtWGID.Text <> String.Empty Then

                    ' An empty field skips the serial command. Any length other than six ends the
                    ' update before anything else is sent.
                    If txtWGID.Text.Length = 6 Then
                        Dim WGID As String = txtWGID.Text
                        ' Every command is "<@:L", a gauge ID, a two-digit count, then a bracketed
                        ' payload. The count equals the payload's length: "<SN,"(4) + six
                        ' characters + ">"(1) = 11. This command is addressed with the newly
                        ' entered ID rather than GageID.
                        cmdString = String.Concat("<@:" + "L" + WGID & "11" & "<SN," & WGID & ">")
                        ' The serial command is the first write of the click, so a later Exit Sub
                        ' or exception still leaves the new serial applied on the gauge.
                        serialCOMDiscover.WriteLine(cmdString)

                        ' Only wirelessArray(4) takes the new serial. GageID is left as it was, so
                        ' the label, offsets, span and every later command in this same click are
                        ' still addressed with GageID.
                        wirelessArray(4) = txtWGID.Text
                    Else
                        Exit Sub
                    End If
                End If

                If txtGaugeLabel.Text <> String.Empty Then

                    ' "<GL,"(4) + seven characters + ">"(1) gives the "12" header, so the label
                    ' must be exactly seven characters.
                    If txtGaugeLabel.Text.Length = 7 Then
                        Dim GaugeLabel As String = txtGaugeLabel.Text
                        ' The label is written to the gauge, but unlike the serial it is not
                        ' copied into wirelessArray.
                        cmdString = String.Concat("<@:" + "L" & GageID & "12" & "<GL," & GaugeLabel & ">")
                        serialCOMDiscover.WriteLine(cmdString)

                    Else
                        ' A label of any other length ends the update here. A valid serial may
                        ' already have been written, and the offsets, span and flags are not sent.
                        Exit Sub
                    End If
                End If

                'Offset Front X for Sealing Gap, Metric and Imperial units
                If txtOffset.Text.Length > 0 And txtOffset.Text.Length = 2 And MMDualSealGapSettings = True Then


                    ' A branch is chosen by the character count of the text, point included, not
                    ' by its value. Lengths 2, 1, 3, 4 and 5 each have their own padding rules.
                    Dim NeedDecimal As Boolean = False

                    ' This is an implicit conversion from text, so non-numeric input throws and
                    ' lands in the Catch. A two-character entry is either two digits or one digit
                    ' with a point; as an Integer it only picks the case.
                    Dim OffsetX As Integer = txtOffset.Text

                    ' NeedDecimal marks text such as ".5", whose single digit sits in the tenths
                    ' place and so needs two leading zeros and one trailing zero rather than three
                    ' leading zeros.
                    If txtOffset.Text.StartsWith(".") Then
                        NeedDecimal = True
                    End If


                    ' OffsetX holds the text converted to a whole number, so both ".5" and "05"
                    ' fall in 0 To 9. Only text without a point, such as "12", can reach 10 To 99.
                    Select Case OffsetX
                        Case 0 To 9

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                If NeedDecimal = True Then
                                    ' ".5" becomes "5", then "0050", which is 0.50 × 100.
                                    str = "00" + str + "0"
                                    NeedDecimal = False
                                Else
                                    str = "000" + str
                                    If (str.Length) = 5 Then
                                        str = str.Remove(str.Length - 1)
                                    End If
                                End If
                            Else
                                ' Two digits get "00" appended: "05" becomes "0500" and "12"
                                ' becomes "1200".
                                str = (txtOffset.Text) & "00"

                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If

                        ' With two characters, a point leaves at most one digit before it. This
                        ' case is therefore reached by two whole digits, and "45" goes out as
                        ' "4500".
                        Case 10 To 99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If

                        ' Negative values and values of 100 or more leave here without a message.
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length = 1 And MMDualSealGapSettings = True Then

                    Dim _offset As Integer

                    _offset = txtOffset.Text

                    Select Case _offset
                        Case 0 To 9

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = "0" + str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                ' A single digit is padded on both sides: "5" becomes "0500".
                                str = "0" & (txtOffset.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length = 3 And MMDualSealGapSettings = True Then


                    Dim NeedDecimal As Boolean = False
                    ' OffsetX is a Double here, so "1.5" keeps its fraction for the case test. A
                    ' three-digit whole number such as "125" is above 99 and ends the update.
                    Dim OffsetX As Double = txtOffset.Text

                    If txtOffset.Text.StartsWith(".") Then
                        NeedDecimal = True
                    End If


                    Select Case OffsetX
                        Case 0 To 9.99

                            If txtOffset.Text.Contains(".") Then
                                ' "1.5" becomes "15", then "0150". ".25", which sets NeedDecimal,
                                ' becomes "0025".
                                str = txtOffset.Text.Replace(".", "")

                                If NeedDecimal = True Then
                                    str = "00" + str
                                    NeedDecimal = False
                                Else
                                    If (str.Length) = 2 Then
                                        str = "0" + str + "0"
                                    ElseIf (str.Length) = 5 Then
                                        str = str.Remove(str.Length - 1)
                                    Else
                                        str = "00" + str

                                    End If
                                End If

                            Else
                                str = "0" & (txtOffset.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length = 4 And MMDualSealGapSettings = True Then


                    Dim OffsetY As Double = txtOffset.Text


                    Select Case OffsetY
                        Case 0 To 9.99

                            If txtOffset.Text.Contains(".") Then
                                ' "1.25" becomes "125", then "0125". "12.5" falls in the next case
                                ' and becomes "1250".
                                str = txtOffset.Text.Replace(".", "")
                                str = "0" + str
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If

                        ' Four whole digits such as "1000" exceed 99 and end the update without a
                        ' message, before either offset is sent.
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length = 5 And MMDualSealGapSettings = True Then


                    ' No case covers values below 10, so five-character text such as "1.234" ends
                    ' the update.
                    Dim OffsetX As Double = txtOffset.Text


                    Select Case OffsetX

                        Case 10 To 99
                            If txtOffset.Text.Contains(".") Then
                                ' Five characters with a point already have two digits on each
                                ' side, so "12.34" only loses its point and becomes "1234".
                                str = txtOffset.Text.Replace(".", "")
                            End If

                        ' 99 itself is caught by the case above. This case adds values just over
                        ' 99, up to 99.99, so "99.50" becomes "9950".
                        Case 99 To 99.99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length <= 6 And InchesDualSealGapSettings = True Then


                    ' CInt rounds the millimetre figure to a whole number, with halves going to
                    ' the even neighbour. That figure only chooses the case; the millimetre value
                    ' is then sent in hundredths. For example, 0.25 in gives 6.35 mm, so case 0 To
                    ' 9 applies and "0635" is sent.
                    Dim value As Integer = CInt(CDbl(txtOffset.Text) * 25.4)

                    ' The rounded millimetre value is tested, not the inch text. 3.9 in gives
                    ' 99.06 mm, rounded to 99, and passes; 4 in gives 101.6 mm and ends the
                    ' update, as does any negative value.
                    Select Case value

                        Case 0 To 9

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = "0" + str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                str = "0" & (txtOffset.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select
                    ' The inch value times 2540 gives hundredths of a millimetre, rounded to a
                    ' whole number and padded to four digits. 1.5 in gives 3810, and 0.1 in gives
                    ' 254 and "0254". The case test keeps the rounded millimetres at 99 or below,
                    ' so the result stays under 9950 and never needs a fifth digit.
                    str = CInt(CDbl(txtOffset.Text) * 2540).ToString("0000")


                ElseIf txtOffset.Text.Length = 5 Then

                    ' This branch runs only when both MMDualSealGapSettings and
                    ' InchesDualSealGapSettings are False. Otherwise one of the branches above
                    ' claims five-character text first.
                    Dim OffsetY As Double = txtOffset.Text

                    Select Case OffsetY

                        Case 10 To 99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                            End If

                        Case 99 To 99.99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                End If

                ' Header "15" counts "<OFFSET,F,"(10) + four digits + ">"(1), so str must be
                ' exactly four characters. It holds the offset times 100, zero-padded: 1.5 becomes
                ' "0150" and 12.34 becomes "1234".
                ' Sent only when txtOffset holds text.
                If txtOffset.Text <> String.Empty Then
                    ' Unlike the serial command, this command and every later one are addressed
                    ' with GageID, not with the ID typed into txtWGID.
                    cmdString = String.Concat("<@:" + "L" & GageID & "15" & "<OFFSET,F," & str & ">")
                    ' The slot stores the encoded four-digit string, not the text as typed.
                    wirelessArray(9) = str
                    serialCOMDiscover.WriteLine(cmdString)
                End If

                'Offset Rear Y
                If txtOffsetSGB.Text.Length > 0 And txtOffsetSGB.Text.Length = 2 And MMDualSealGapSettings = True Then

                    ' The rear offset uses the same length-by-length encoding as the front offset
                    ' and goes out as axis G.
                    Dim NeedDecimal As Boolean = False
                    ' OffsetY is the whole-number case selector for the rear text. It is converted
                    ' the same way as OffsetX in the front branch, so ".5" becomes "0050" and "07"
                    ' becomes "0700".
                    Dim OffsetY As Integer = txtOffsetSGB.Text

                    If txtOffsetSGB.Text.StartsWith(".") Then
                        NeedDecimal = True
                    End If


                    Select Case OffsetY
                        Case 0 To 9

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                If NeedDecimal = True Then
                                    str = "00" + str + "0"
                                    NeedDecimal = False
                                Else
                                    str = "000" + str
                                    If (str.Length) = 5 Then
                                        str = str.Remove(str.Length - 1)
                                    End If
                                End If
                            Else
                                str = (txtOffsetSGB.Text) & "00"

                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If

                        Case 10 To 99
                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffsetSGB.Text) & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffsetSGB.Text.Length > 0 And txtOffsetSGB.Text.Length = 1 And MMDualSealGapSettings = True Then

                    Dim _offset As Integer

                    _offset = txtOffsetSGB.Text

                    Select Case _offset
                        Case 0 To 9

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = "0" + str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                str = "0" & (txtOffsetSGB.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffsetSGB.Text) & "00"
                            End If
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffsetSGB.Text.Length > 0 And txtOffsetSGB.Text.Length = 3 And MMDualSealGapSettings = True Then


                    Dim NeedDecimal As Boolean = False
                    ' The rear three-character branch uses a Double, as the front one does. ".25"
                    ' gives "0025" through NeedDecimal, and "2.5" gives "25", then "0250".
                    Dim OffsetX As Double = txtOffsetSGB.Text

                    If txtOffsetSGB.Text.StartsWith(".") Then
                        NeedDecimal = True
                    End If


                    Select Case OffsetX
                        Case 0 To 9.99

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")

                                If NeedDecimal = True Then
                                    str = "00" + str
                                    NeedDecimal = False
                                Else
                                    If (str.Length) = 2 Then
                                        str = "0" + str + "0"
                                    ElseIf (str.Length) = 5 Then
                                        str = str.Remove(str.Length - 1)
                                    Else
                                        str = "00" + str

                                    End If
                                End If

                            Else
                                str = "0" & (txtOffsetSGB.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffsetSGB.Text) & "00"
                            End If
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffsetSGB.Text.Length > 0 And txtOffsetSGB.Text.Length = 4 And MMDualSealGapSettings = True Then


                    ' Rear four-character text follows the front rules: "2.75" becomes "0275", and
                    ' "22.5" falls in 10 To 99 and becomes "2250".
                    Dim OffsetY As Double = txtOffsetSGB.Text


                    Select Case OffsetY
                        Case 0 To 9.99

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = "0" + str
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffsetSGB.Text) & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffsetSGB.Text.Length = 5 And MMDualSealGapSettings = True Then


                    ' Five-character rear text must be 10 or more to match a case, so "25.40"
                    ' becomes "2540" and "1.234" ends the update.
                    Dim OffsetY As Double = txtOffsetSGB.Text


                    Select Case OffsetY

                        Case 10 To 99
                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                            End If

                        Case 99 To 99.99
                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffsetSGB.Text.Length > 0 And txtOffsetSGB.Text.Length <= 6 And InchesDualSealGapSettings = True Then


                    ' The rear inch value is range-checked the same way as the front one. 2 in
                    ' gives 50.8 mm, which rounds to 51 for the case test and passes.
                    Dim value As Integer = CInt(CDbl(txtOffsetSGB.Text) * 25.4)

                    Select Case value

                        Case 0 To 9

                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = "0" + str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                str = "0" & (txtOffsetSGB.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99
                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffsetSGB.Text) & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select
                    ' This line alone decides what is sent for a rear inch offset. 2 in times 2540
                    ' is 5080, sent as "5080", whatever the case above built.
                    str = CInt(CDbl(txtOffsetSGB.Text) * 2540).ToString("0000")


                ElseIf txtOffsetSGB.Text.Length = 5 Then

                    ' This rear branch, like its front counterpart, is reached only when both dual
                    ' unit flags are False.
                    Dim OffsetY As Double = txtOffsetSGB.Text

                    Select Case OffsetY

                        Case 10 To 99
                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                            End If

                        Case 99 To 99.99
                            If txtOffsetSGB.Text.Contains(".") Then
                                str = txtOffsetSGB.Text.Replace(".", "")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                End If

                ' str is shared with the F axis, so the G command is sent only when txtOffsetSGB
                ' holds text.
                If txtOffsetSGB.Text <> String.Empty Then
                    cmdString = String.Concat("<@:" + "L" & GageID & "15" & "<OFFSET,G," & str & ">")
                    ' The rear offset has its own slot, 14, while the front offset uses slot 9.
                    ' Both slots store the encoded four-digit string.
                    wirelessArray(14) = str
                    serialCOMDiscover.WriteLine(cmdString)
                End If


                ' Metric span text is limited to five characters and inch text to six. A
                ' six-character metric entry fails this test and goes to the Else below unless
                ' InchesSealGapSettings is also True.
                If txtSpan.Text.Length > 0 And txtSpan.Text.Length <= 5 And MMSealGapSettings = True Then

                    ' The span branches test MMSealGapSettings and InchesSealGapSettings, not the
                    ' dual flags used for the offsets.
                    Dim value As Double = txtSpan.Text

                    ' value is a Double, so "99.99" is the largest five-character text, yet it is
                    ' above 99. It fails 10 To 99 and ends the update.
                    Select Case value

                        ' The ranges end at 9.99 and resume at 10. A five-character entry such as
                        ' "9.995" matches neither and ends the update.
                        Case 0 To 9.99

                            If txtSpan.Text.Contains(".") Then
                                spanStr = txtSpan.Text.Replace(".", "")
                                ' "5.5" becomes "55", then "0550". "5.25" becomes "05250", trimmed
                                ' to "0525".
                                spanStr = "0" + spanStr + "0"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.Remove(spanStr.Length - 1)
                                End If
                            Else
                                ' Whole text below 10 is wrapped in zeros, so "5" becomes "0500".
                                spanStr = "0" & (txtSpan.Text) & "00"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.TrimEnd(CType("0", Char))
                                End If
                            End If

                        Case 10 To 99

                            If txtSpan.Text.Contains(".") Then
                                spanStr = txtSpan.Text.Replace(".", "")
                                ' PadRight fills the text to four characters with zeros. "12.5"
                                ' gives "1250", "12.25" stays "1225", and "12." loses its point
                                ' and becomes "1200".
                                spanStr = spanStr.PadRight(4, "0"c)
                            Else
                                ' Two whole digits gain two zeros, so "25" becomes "2500".
                                spanStr = (txtSpan.Text) & "00"
                            End If

                        Case Else

                            Exit Sub
                    End Select

                ElseIf txtSpan.Text.Length > 0 And txtSpan.Text.Length <= 6 And InchesSealGapSettings = True Then

                    ' The rounded whole-millimetre value only chooses the case; the millimetre
                    ' value is then sent in hundredths. For example, 0.5 in gives 12.7 mm and
                    ' "1270".
                    Dim value As Integer = CInt(CDbl(txtSpan.Text) * 25.4)

                    ' Rounded whole millimetres from 0 to 99 pass. 3.5 in gives 88.9, rounded to
                    ' 89, and passes; 4 in gives 101.6, rounded to 102, and ends the update.
                    Select Case value

                        Case 0 To 9

                            If txtSpan.Text.Contains(".") Then
                                spanStr = txtSpan.Text.Replace(".", "")
                                spanStr = "0" + spanStr + "0"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.Remove(spanStr.Length - 1)
                                End If
                            Else
                                spanStr = "0" & value & "00"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.TrimEnd(CType("0", Char))
                                End If
                            End If

                        Case 10 To 99

                            If txtSpan.Text.Contains(".") Then
                                spanStr = value
                                spanStr = spanStr + "0"
                            Else
                                spanStr = value & "00"
                            End If

                        Case Else

                            Exit Sub
                    End Select
                    ' The sent span is always recomputed from the inch text in hundredths of a
                    ' millimetre. 1.25 in times 2540 is 3175, so "3175" is sent.
                    spanStr = CInt(CDbl(txtSpan.Text) * 2540).ToString("0000")

                Else
                    ' An empty span, or neither span unit flag being set, ends the update here,
                    ' after both offsets have already been sent.
                    Exit Sub
                End If

                ' Header "13" counts "<SPAN,F,"(8) + four digits + ">"(1). The dual gauge receives
                ' the same span for axes F and G.
                cmdString = String.Concat("<@:" + "L" & GageID & "13" & "<SPAN,F," & spanStr & ">")
                ' Slot 8 receives the span with each axis command and holds the same value both
                ' times. No separate slot is kept for the G span.
                wirelessArray(8) = spanStr
                serialCOMDiscover.WriteLine(cmdString)

                cmdString = String.Concat("<@:" + "L" & GageID & "13" & "<SPAN,G," & spanStr & ">")
                wirelessArray(8) = spanStr
                serialCOMDiscover.WriteLine(cmdString)

                'Buzzer, Sign and Direction to be sent at once

                If Unit_State_Switch = True Then
                    Dim On_Off As String
                    ' Header "08" counts "<GAGE,n>". The unit, buzzer, sign and B-axis sign
                    ' settings use 1, 2, 4 and 8, and each goes out as its own command.
                    On_Off = String.Concat("<@:" + "L" & GageID & "08" & "<GAGE,1>")
                    serialCOMDiscover.WriteLine(On_Off)
                    ' Each flag is cleared once its command is written. Another Update resends it
                    ' only if the flag has been set again.
                    Unit_State_Switch = False
                End If

                ' Each flag is tested on its own, so several GAGE commands can go out in one
                ' click, always in the order 1, 2, 4, 8. The buzzer uses 2.
                If Buzzer_State_Switch = True Then
                    Dim On_Off As String
                    On_Off = String.Concat("<@:" + "L" & GageID & "08" & "<GAGE,2>")
                    serialCOMDiscover.WriteLine(On_Off)
                    Buzzer_State_Switch = False
                End If
                If Signs_State_Switch = True Then
                    Dim On_Off As String
                    On_Off = String.Concat("<@:" + "L" & GageID & "08" & "<GAGE,4>")
                    serialCOMDiscover.WriteLine(On_Off)
                    Signs_State_Switch = False
                End If

                ' The B-axis sign flag is sent only from this dual-gauge block. The single-gauge
                ' block below neither sends nor clears it, so a set flag stays set there.
                If Signs_State_SwitchSG_B_Axis = True Then
                    Dim On_Off As String
                    On_Off = String.Concat("<@:" + "L" & GageID & "08" & "<GAGE,8>")
                    serialCOMDiscover.WriteLine(On_Off)
                    Signs_State_SwitchSG_B_Axis = False
                End If

                ' Push-reverse is sent on every pass that gets this far, whether or not the box
                ' changed. Both "<PB,I>" and "<PB,N>" are six characters, matching header "06".
                If chkPushReverse.Checked = True Then
                    Dim YesNo As String
                    YesNo = String.Concat("<@:" + "L" & GageID & "06" & "<PB,I>")
                    serialCOMDiscover.WriteLine(YesNo)

                Else
                    Dim YesNo As String
                    YesNo = String.Concat("<@:" + "L" & GageID & "06" & "<PB,N>")
                    serialCOMDiscover.WriteLine(YesNo)


                End If

                If txtGageTimeOut.Text <> String.Empty Then

                    ' "<TIMEOUT,"(9) + one digit + ">"(1) makes the "11". A leading zero lets "05"
                    ' through as 5.
                    If txtGageTimeOut.Text.Length = 1 Or txtGageTimeOut.Text.StartsWith("0") Then
                        ' The integer conversion drops any leading zero before concatenation.
                        ' Unlike the single-gauge block, no 0 To 9 check follows, and the value is
                        ' not stored in wirelessArray(13).
                        Dim TimeOut As Integer = txtGageTimeOut.Text
                        cmdString = String.Concat("<@:" + "L" & GageID & "11" & "<TIMEOUT," & TimeOut & ">")
                        serialCOMDiscover.WriteLine(cmdString)
                    Else
                        ' Text of two or more characters without a leading zero, such as "12",
                        ' ends the update here. The span, flags and push-reverse have already been
                        ' sent by then.
                        Exit Sub
                    End If
                End If

                ' Completion is reported and the method returns, with or without a timeout, so
                ' the "SG" test below does not run for a dual gauge.
                UpdatedGaugeComplete = True
                MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful")

                ' _GaugeUpdated and _Updated_Gauge are both set True next to UpdatedGaugeComplete.
                ' The single-gauge block sets the same three flags in the same order.
                _GaugeUpdated = True

                rdoZeroPosition.Checked = False
                _Updated_Gauge = True
                Return

            End If


            'Single Gauge 
            If wirelessArray(3).Contains("SG") Then

                ' These are the same checks as in the dual-gauge block. An empty serial or label
                ' is left unchanged, and a wrong length stops the update.
                If txtWGID.Text <> String.Empty Then

                    If txtWGID.Text.Length = 6 Then
                        Dim WGID As String = txtWGID.Text
                        cmdString = String.Concat("<@:" + "L" + WGID & "11" & "<SN," & WGID & ">")
                        serialCOMDiscover.WriteLine(cmdString)

                        ' As in the dual block, GageID stays unchanged, so the rest of this click
                        ' still addresses the gauge by GageID.
                        wirelessArray(4) = txtWGID.Text
                    Else
                        Exit Sub
                    End If
                End If

                If txtGaugeLabel.Text <> String.Empty Then

                    If txtGaugeLabel.Text.Length = 7 Then
                        Dim GaugeLabel As String = txtGaugeLabel.Text
                        cmdString = String.Concat("<@:" + "L" & GageID & "12" & "<GL," & GaugeLabel & ">")
                        serialCOMDiscover.WriteLine(cmdString)

                    Else
                        Exit Sub
                    End If
                End If

                ' Only non-empty offset text is checked here. An empty offset matches none of the
                ' branches below, and no offset command is sent for it.
                If txtOffset.Text <> String.Empty Then
                    ' InStr returns a 1-based position, and any nonzero position converts to True.
                    ' Offset text containing "Test" therefore ends the update before any offset or
                    ' span is sent.
                    If InStr(txtOffset.Text, "Test") Then
                        Exit Sub
                    End If

                End If
                'Offset Front X for Sealing Gap, Metric and Imperial units
                If txtOffset.Text.Length > 0 And txtOffset.Text.Length = 2 And MMSealGapSettings = True Then


                    ' These single-gauge branches test MMSealGapSettings, the same flag the span
                    ' uses, rather than the dual flags.
                    Dim NeedDecimal As Boolean = False

                    ' As in the dual block, the text is converted to a whole number only to choose
                    ' the case, so "07" gives "0700".
                    Dim OffsetX As Integer = txtOffset.Text

                    If txtOffset.Text.StartsWith(".") Then
                        NeedDecimal = True
                    End If


                    Select Case OffsetX
                        ' 10 also matches this case first. For whole-number text both cases give
                        ' the same "1000".
                        Case 0 To 10

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                If NeedDecimal = True Then
                                    str = "00" + str + "0"
                                    NeedDecimal = False
                                Else
                                    str = "000" + str
                                    If (str.Length) = 5 Then
                                        str = str.Remove(str.Length - 1)
                                    End If
                                End If
                            Else
                                str = (txtOffset.Text) & "00"

                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If

                        Case 10 To 99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length = 1 And MMSealGapSettings = True Then

                    Dim _offset As Integer

                    _offset = txtOffset.Text

                    Select Case _offset
                        Case 0 To 10

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = "0" + str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                str = "0" & (txtOffset.Text) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If

                        Case 10 To 100

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length = 3 And MMSealGapSettings = True Then


                    Dim NeedDecimal As Boolean = False
                    ' A Decimal holds the typed value exactly, so bounds such as 9.99D compare
                    ' without binary rounding. "1.5" gives "0150", and ".75" gives "0075" through
                    ' NeedDecimal.
                    Dim OffsetX As Decimal = txtOffset.Text

                    If txtOffset.Text.StartsWith(".") Then
                        NeedDecimal = True
                    End If


                    Select Case OffsetX
                        Case 0 To 9.99D

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")

                                If NeedDecimal = True Then
                                    str = "00" + str
                                    NeedDecimal = False
                                Else
                                    If (str.Length) = 2 Then
                                        str = "0" + str + "0"
                                    ElseIf (str.Length) = 5 Then
                                        str = str.Remove(str.Length - 1)
                                    Else
                                        str = "00" + str

                                    End If
                                End If

                            End If


                        Case 10 To 99.99D

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If
                        ' Text such as "125" is above 99.99 and ends the update before the span is
                        ' even encoded.
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length = 4 And MMSealGapSettings = True Then


                    ' Four characters follow the same rules as in the dual block: "2.05" gives
                    ' "0205", and "45.5" gives "4550".
                    Dim OffsetY As Decimal = txtOffset.Text


                    Select Case OffsetY
                        Case 0 To 9.99D

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = "0" + str
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            End If

                        Case 10 To 99.99D

                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                                str = str + "0"
                            Else
                                str = (txtOffset.Text) & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length = 5 And MMSealGapSettings = True Then


                    ' Only 10 through 99.99 is accepted here too, so "50.25" becomes "5025" and
                    ' any value below 10 ends the update.
                    Dim OffsetX As Decimal = txtOffset.Text


                    Select Case OffsetX

                        Case 10 To 99
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                            End If

                        Case 99 To 99.99D
                            If txtOffset.Text.Contains(".") Then
                                str = txtOffset.Text.Replace(".", "")
                            End If

                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffset.Text.Length > 0 And txtOffset.Text.Length <= 6 And InchesSealGapSettings = True Then


                    ' The inch value is converted to millimetres and rounded to two places before
                    ' encoding. So 0.25 in gives 6.35 and "0635", 0.5 in gives 12.7 and "1270",
                    ' and 0.4 in gives 10.16, then "10160", trimmed to "1016".
                    Dim value As Decimal = Math.Round(CDbl(txtOffset.Text) * 25.4, 2)
                    ' CStr follows the current culture. The Contains(".") tests below depend on it
                    ' writing the decimal point as ".".
                    Dim valueStr As String = CStr(value)

                    ' Because value is rounded to two places, nothing falls between 9.99 and 10.
                    ' Inch text up to 3.936 (99.97 mm) is accepted, while 3.937 rounds to 100 and
                    ' ends the update.
                    Select Case value

                        Case 0 To 9.99D

                            If valueStr.Contains(".") Then
                                str = valueStr.Replace(".", "")
                                str = "0" + str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                str = "0" & (valueStr) & "00"
                                If (str.Length) = 5 Then
                                    str = str.TrimEnd(CType("0", Char))
                                End If
                            End If


                        Case 10 To 99.99D
                            If valueStr.Contains(".") Then
                                str = valueStr.Replace(".", "")
                                str = str + "0"
                                If (str.Length) = 5 Then
                                    str = str.Remove(str.Length - 1)
                                End If
                            Else
                                str = value & "00"
                            End If

                        Case Else
                            Exit Sub
                    End Select
                End If

                If txtSpan.Text.Length > 0 And txtSpan.Text.Length <= 5 And MMSealGapSettings = True Then

                    ' Span text is read as a Decimal, so "7.5" becomes "75", then "0750".
                    Dim value As Decimal = txtSpan.Text

                    ' Unlike the dual block, the upper case reaches 99.99. "99.5" is accepted
                    ' here, padded from "995" to "9950".
                    Select Case value

                        Case 0 To 9.99D

                            If txtSpan.Text.Contains(".") Then
                                spanStr = txtSpan.Text.Replace(".", "")
                                spanStr = "0" + spanStr + "0"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.Remove(spanStr.Length - 1)
                                End If
                            Else
                                ' Whole span text below 10 is wrapped in zeros, so "8" becomes
                                ' "0800".
                                spanStr = "0" & (txtSpan.Text) & "00"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.TrimEnd(CType("0", Char))
                                End If
                            End If

                        ' Text such as "12.25" needs only the point removed, giving "1225"; "12.5"
                        ' is padded to "1250".
                        Case 10 To 99.99D

                            If txtSpan.Text.Contains(".") Then
                                spanStr = txtSpan.Text.Replace(".", "").PadRight(4, "0"c)
                            Else
                                ' Whole span text of 10 or more gains two zeros, so "30" becomes
                                ' "3000".
                                spanStr = (txtSpan.Text) & "00"
                            End If

                        Case Else

                            Exit Sub
                    End Select

                ElseIf txtSpan.Text.Length > 0 And txtSpan.Text.Length <= 6 And InchesSealGapSettings = True Then

                    ' This is the same millimetre conversion as the inch offset above: 1 in gives
                    ' 25.4, then "2540".
                    Dim value As Decimal = Math.Round(CDbl(txtSpan.Text) * 25.4, 2)
                    Dim valueStr As String = CStr(value)

                    ' As with the inch offset, results from 0 to 99.99 mm are accepted. 2 in gives
                    ' 50.8, which becomes "508" plus a zero, "5080".
                    Select Case value

                        Case 0 To 9.99D

                            If valueStr.Contains(".") Then
                                spanStr = valueStr.Replace(".", "")
                                spanStr = "0" + spanStr + "0"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.Remove(spanStr.Length - 1)
                                End If
                            Else
                                spanStr = "0" + (valueStr) + "00"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.TrimEnd(CType("0", Char))
                                End If
                            End If

                        Case 10 To 99.99D

                            If valueStr.Contains(".") Then
                                spanStr = valueStr.Replace(".", "")
                                spanStr = spanStr + "0"
                                If (spanStr.Length) = 5 Then
                                    spanStr = spanStr.Remove(spanStr.Length - 1)
                                End If
                            Else
                                spanStr = value & "00"
                            End If

                        Case Else

                            Exit Sub
                    End Select
                Else
                    ' An empty span ends the single-gauge update here, before any offset, span,
                    ' flag, push-reverse or timeout command is sent. Only the serial and label may
                    ' already have gone out.
                    Exit Sub
                End If

                ' The offset is written only after the span has also been encoded, so a span that
                ' fails its checks stops both commands, and only when txtOffset holds text. The
                ' dual-gauge block sends its offsets before it checks the span.
                If txtOffset.Text <> String.Empty Then
                    cmdString = String.Concat("<@:" + "L" & GageID & "15" & "<OFFSET,F," & str & ">")
                    wirelessArray(9) = str
                    serialCOMDiscover.WriteLine(cmdString)
                End If

                ' A single gauge receives the span on axis F only. It is stored in slot 8, as in
                ' the dual block.
                cmdString = String.Concat("<@:" + "L" & GageID & "13" & "<SPAN,F," & spanStr & ">")
                wirelessArray(8) = spanStr
                serialCOMDiscover.WriteLine(cmdString)

                'Buzzer, Sign and Direction to be sent at once

                If Unit_State_Switch = True Then
                    ' Single gauges are sent no unit command; the flag is only cleared.
                    Unit_State_Switch = False
                End If

                ' The buzzer and sign commands use the same values, 2 and 4, as in the dual block.
                If Buzzer_State_Switch = True Then
                    Dim On_Off As String
                    On_Off = String.Concat("<@:" + "L" & GageID & "08" & "<GAGE,2>")
                    serialCOMDiscover.WriteLine(On_Off)
                    Buzzer_State_Switch = False
                End If
                If Signs_State_Switch = True Then
                    Dim On_Off As String
                    On_Off = String.Concat("<@:" + "L" & GageID & "08" & "<GAGE,4>")
                    serialCOMDiscover.WriteLine(On_Off)
                    Signs_State_Switch = False
                End If

                ' Push-reverse goes out on every pass that reaches this point here as well, as
                ' "<PB,I>" or "<PB,N>".
                If chkPushReverse.Checked = True Then
                    Dim YesNo As String
                    YesNo = String.Concat("<@:" + "L" & GageID & "06" & "<PB,I>")
                    serialCOMDiscover.WriteLine(YesNo)

                Else
                    Dim YesNo As String
                    YesNo = String.Concat("<@:" + "L" & GageID & "06" & "<PB,N>")
                    serialCOMDiscover.WriteLine(YesNo)


                End If

                If txtGageTimeOut.Text <> String.Empty Then

                    If txtGageTimeOut.Text.Length = 1 Or txtGageTimeOut.Text.StartsWith("0") Then
                        ' TimeOutX only gates the range. TimeOut is converted again from the same
                        ' text, so both hold the same number.
                        Dim TimeOutX As Integer = txtGageTimeOut.Text
                        Dim TimeOut As Integer

                        ' Only 0 to 9 is accepted, which keeps the payload to the one digit
                        ' counted by "11".
                        Select Case TimeOutX
                            Case 0 To 9
                                TimeOut = txtGageTimeOut.Text
                            Case Else
                                ' Text such as "010" passes the leading-zero test above but
                                ' converts to 10 and ends the update here, after the span and
                                ' flags were written.
                                Exit Sub
                        End Select

                        cmdString = String.Concat("<@:" + "L" & GageID & "11" & "<TIMEOUT," & TimeOut & ">")
                        serialCOMDiscover.WriteLine(cmdString)

                        ' The timeout is stored as the text of the converted number, so "05" is
                        ' kept as "5".
                        wirelessArray(13) = CStr(TimeOut)

                    Else
                        ' Text of two or more characters without a leading zero ends the update
                        ' after the span, flag and push-reverse commands have already been
                        ' written.
                        Exit Sub
                    End If
                End If

                ' The message appears only after every command above has been written. The user
                ' still has to leave the screen to commit.
                UpdatedGaugeComplete = True
                MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful.")

                _GaugeUpdated = True

                rdoZeroPosition.Checked = False

                _Updated_Gauge = True

            End If

        Catch ex As Exception
            ' Reached when text that is not a number fails an implicit conversion, or when a write
            ' to serialCOMDiscover throws. Commands written before the failure are not undone,
            ' which is why the message asks for all changes to be re-sent.
            MessageBox.Show("Parameter Upload Failed. Please re-send changes.", "Upload to Mobile Device Failed.")

        End Try

    End Sub


End Class
