' Handles the Update button of a gauge settings form. It checks the typed ID, label, offsets, span
' and timeout, turns offsets and spans into fixed-width digit strings, and writes each setting
' over serialCOMDiscover as a line of the form "<@:L" + GageID + a two-digit count + "<payload>".
' The type text in wirelessArray(3) decides which of two blocks runs. The unit flags
' MMDualSealGapSettings, InchesDualSealGapSettings, MMSealGapSettings and InchesSealGapSettings
' choose between millimetre and inch handling. Sent values are copied back into wirelessArray
' slots, one-shot state switches are cleared once their command is written, and completion flags
' are raised only after the last write.
Option Strict On
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization


Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates the form and writes each setting to the gauge as its own line on
    ''' serialCOMDiscover, with pauses between writes. Each command is written as soon as its field
    ''' passes, so an Exit Sub on a later field leaves the earlier commands already applied on the
    ''' gauge; nothing here sends anything to undo them. A DualSG gauge runs the first block, which
    ''' always ends the handler, so the SG block does not run for it although "DualSG" also
    ''' contains "SG".
    ''' </summary>
    Private Sub btnUpdate_Click_1(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click

        ' Any exception inside lands in the Catch below. Examples are CInt or CDbl given text that
        ' is not a number, or a write to a port that is not open. Commands written before the
        ' exception stay applied, and the completion flags are not set.
        Try

            ' Blocks the UI thread for one second before any check or write. This and every later
            ' Thread.Sleep freeze the form, so a full DualSG upload with every option set keeps
            ' the window unresponsive for several seconds.
            Thread.Sleep(1000)
            ' Each command string built below carries, after GageID, the character count of its
            ' bracketed payload. "<GL," plus seven label characters plus ">" is 12, "<SPAN,F,"
            ' plus four digits plus ">" is 13, "<GAGE,1>" is 8 and "<PB,I>" is 6. These counts
            ' match only while the values keep the lengths that the checks give them.
            Dim WGIDCMD As String
            Dim labelcmd As String
            Dim offsetcmd As String
            Dim SpanCMD As String
            Dim OffsetCMD_G_Axis As String

            ' label and ID hold the checked text. Span is the SG block's formatted span; it is
            ' written as span further down, and it is the same variable because VB names ignore
            ' case. The DualSG block uses Spanfinalvalue instead. offsetfinalvalue serves both
            ' offset axes in turn.
            Dim label As String
            Dim ID As String
            Dim Span As String
            Dim offsetfinalvalue As String
            Dim Spanfinalvalue As String


            Dim unitcmd As String
            Dim buzzercmd As String
            Dim signscmd As String
            Dim signsGcmd As String
            Dim timeOutCMD As String
            Dim pushCMD As String

            ' timeOutint holds the parsed timeout. CStr of it drops leading zeros, so a typed "05"
            ' goes out as "<TIMEOUT,5>".
            Dim timeOutint As Integer

            ' String.Contains compares ordinally and case-sensitively, so the text must hold
            ' "DualSG" exactly as written. If the type text contains neither "DualSG" nor "SG",
            ' neither block runs: nothing is written and no message appears, and only the
            ' one-second pause has passed.
            If wirelessArray(3).Contains("DualSG") = True Then

                If txtWGID.Text <> String.Empty Then

                    ' Only the length is checked, so any six characters, digits or not, are sent
                    ' and stored in wirelessArray(4). An empty box skips the ID command. Any other
                    ' length stops the update here, and because this is the first command, nothing
                    ' has been sent yet.
                    If txtWGID.Text.Length = 6 Then

                        ID = txtWGID.Text
                        ' The command goes to the gauge's current GageID and carries the new ID;
                        ' every later command also addresses the gauge by GageID, which this method
                        ' does not change. The 11 equals the character count of "<SN," plus six ID
                        ' characters plus ">", and that match holds only while the ID is exactly
                        ' six long. Example: ID 123456 gives "<@:L" + GageID + "11<SN,123456>".
                        WGIDCMD = "<@:L" + GageID + "11<SN," + ID + ">"
                        serialCOMDiscover.WriteLine(WGIDCMD)
                        wirelessArray(4) = txtWGID.Text
                        ' ErrorProvider1.Clear removes every field's error icon, not just this
                        ' box's, so a warning left on another field by an earlier click disappears
                        ' as soon as any command succeeds.
                        ErrorProvider1.Clear()
                    Else
                        ErrorProvider1.SetError(txtWGID, "Value entered must be a valid GageID.")
                        Exit Sub
                    End If
                End If


                If txtGaugeLabel.Text <> String.Empty Then

                    ' Exactly seven characters are required. An empty box leaves the gauge's label
                    ' alone. A wrong length stops the update after the ID command, if one was
                    ' given, has already gone out.
                    If txtGaugeLabel.Text.Length = 7 Then

                        label = Me.txtGaugeLabel.Text
                        labelcmd = "<@:L" + GageID + "12<GL," + label + ">"
                        serialCOMDiscover.WriteLine(labelcmd)
                        ErrorProvider1.Clear()

                    Else
                        ErrorProvider1.SetError(txtGaugeLabel, "Value entered must be equal to 7 characters.")
                        Exit Sub

                    End If
                End If

                '======================================================================================================================
                ' FORMATTED SETTINGS
                '======================================================================================================================

                If Me.txtOffset.Text.Length > 0 And Me.txtOffset.Text.Length = 2 And MMDualSealGapSettings = True Then

                    ' The ElseIf chain picks a formatting rule by the text's character count, and
                    ' each millimetre branch also tests MMDualSealGapSettings. For lengths one to
                    ' five, the inch branch is reached only when that flag is False. VB's And
                    ' evaluates both sides, which does no harm here because only Length and flags
                    ' are read. An empty box matches no branch, and the offset command further
                    ' down is skipped. This branch handles two characters; for example "12" gives
                    ' "1200".
                    Dim offsettxtvalue As String
                    Dim converttoint As Integer

                    Dim Check As Boolean = False

                    ' CInt reads the two characters as a number and rounds it to a whole value for
                    ' the Select. Text that is not a number, such as "ab", makes CInt throw and
                    ' ends in the Catch. A negative entry such as "-5" falls to Case Else.
                    converttoint = CInt(Me.txtOffset.Text)

                    ' Check records a leading dot, so ".5" is read as five tenths. The dot is
                    ' stripped to "5", and the result is wrapped as "00" + "5" + "0" = "0050".
                    If Me.txtOffset.Text.StartsWith(".") Then

                        Check = True
                    End If

                    Select Case converttoint

                        Case 0 To 9

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")

                                If Check = True Then

                                    offsetfinalvalue = "00" + offsettxtvalue + "0"
                                    Check = False
                                Else

                                    offsetfinalvalue = "000" + offsettxtvalue

                                    If offsetfinalvalue.Length = 5 Then
                                        offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)
                                    End If
                                End If

                            Else
                                ' Digits without a dot are whole millimetres and gain two zero
                                ' hundredths. "05" becomes "0500" and, through the second case,
                                ' "12" becomes "1200".
                                offsetfinalvalue = Me.txtOffset.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99


                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"
                            Else
                                offsetfinalvalue = Me.txtOffset.Text + "00"
                            End If
                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffset.Text.Length > 0 And Me.txtOffset.Text.Length = 1 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String
                    Dim converttoint As Integer
                    converttoint = CInt(Me.txtOffset.Text)

                    Select Case converttoint

                        Case 0 To 9

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")

                                offsetfinalvalue = "0" + offsettxtvalue + "0"


                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)
                                End If
                            Else
                                ' A single digit is whole millimetres framed as "0" + digit +
                                ' "00". For example, "7" gives "0700".
                                offsetfinalvalue = "0" + Me.txtOffset.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If
                        Case 10 To 99

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"

                            Else
                                offsetfinalvalue = Me.txtOffset.Text + "00"
                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffset.Text.Length > 0 And Me.txtOffset.Text.Length = 3 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String

                    Dim converttoint_G As Double
                    Dim Check As Boolean = False

                    ' Three characters are read with CDbl so that decimals keep their fraction for
                    ' the range test. "2.5" strips to "25" and becomes "0" + "25" + "0" = "0250".
                    ' ".25" sets Check and becomes "00" + "25" = "0025". A whole number of 100 or
                    ' more, such as "123", falls to Case Else.
                    converttoint_G = CDbl(Me.txtOffset.Text)

                    If Me.txtOffset.Text.StartsWith(".") Then
                        Check = True
                    End If

                    Select Case converttoint_G

                        Case 0 To 9.99


                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")

                                If Check = True Then

                                    offsetfinalvalue = "00" + offsettxtvalue
                                    Check = False
                                ElseIf offsettxtvalue.Length = 2 Then

                                    offsetfinalvalue = "0" + offsettxtvalue + "0"

                                ElseIf offsettxtvalue.Length = 5 Then
                                    offsetfinalvalue = offsettxtvalue.Remove(offsettxtvalue.Length - 1)

                                Else
                                    offsetfinalvalue = "00" + offsettxtvalue
                                End If

                            Else
                                offsetfinalvalue = "0" + Me.txtOffset.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"
                            Else

                                offsetfinalvalue = Me.txtOffset.Text + "00"
                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffset.Text.Length > 0 And Me.txtOffset.Text.Length = 4 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String
                    Dim converttoint_G As Double

                    ' Four characters with a dot are formatted by range. "2.55" strips to "255"
                    ' and gains a leading zero to give "0255". "0.25" gives "0025". "12.5" strips
                    ' to "125" and gains a trailing zero to give "1250".
                    converttoint_G = CDbl(Me.txtOffset.Text)

                    Select Case converttoint_G

                        Case 0 To 9.99


                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = "0" + offsettxtvalue
                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)
                                End If
                            End If


                        Case 10 To 99

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"

                            Else
                                offsetfinalvalue = Me.txtOffset.Text + "00"

                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub

                    End Select

                ElseIf Me.txtOffset.Text.Length = 5 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String

                    Dim converttoint_G As Double
                    ' Five characters pass only for values from 10 to 99.99 that contain a dot,
                    ' and the stripped digits are sent as they are: "12.34" gives "1234". "99.50"
                    ' lies above the first case's end at 99, so the second case matches it and it
                    ' gives "9950". "1.234" is below 10 and is rejected.
                    converttoint_G = CDbl(Me.txtOffset.Text)

                    Select Case converttoint_G

                        Case 10 To 99

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case 99 To 99.99
                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format.")
                            Exit Sub
                    End Select
                ElseIf Me.txtOffset.Text.Length > 0 And Me.txtOffset.Text.Length <= 6 And InchesDualSealGapSettings = True Then


                    Dim offsettxtvalue As String
                    Dim offsetConversion As Integer

                    '67'

                    offsetConversion = CInt(CDbl(Me.txtOffset.Text) * 25.4)

                    ' The range is tested on the inch value converted to millimetres and rounded
                    ' to a whole number, and the millimetre value is then sent in hundredths. "0.25"
                    ' is 6.35 mm, tests as 6, and gives "0635".
                    ' Entries whose millimetre value rounds above 99 are rejected, e.g. 4 in =
                    ' 101.6 mm.
                    Select Case offsetConversion

                        Case 0 To 9
                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")

                                offsetfinalvalue = "0" + offsettxtvalue + "0"


                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)
                                End If
                            Else
                                offsetfinalvalue = "0" + Me.txtOffset.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99

                            If Me.txtOffset.Text.Contains(".") Then

                                '6.7
                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + ("0")

                            Else
                                '67

                                offsetfinalvalue = Me.txtOffset.Text + "00"

                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub

                    End Select
                    ' The Select above decides only whether to reject the entry. The value sent
                    ' comes from this line: the inch text times 2540, which is millimetres in
                    ' hundredths, rounded to a whole number by CInt and padded to four digits.
                    ' "1.5" gives 3810. "0.1" gives 254, sent as "0254". "3.91" gives 9931.4, sent
                    ' as "9931".
                    offsetfinalvalue = CInt(CDbl(Me.txtOffset.Text) * 2540).ToString("0000")

                ElseIf Me.txtOffset.Text.Length = 5 Then

                    Dim offsettxtvalue As String
                    Dim converttoint_G As Double

                    ' This branch is reached for five characters only when neither
                    ' MMDualSealGapSettings nor InchesDualSealGapSettings is set. It accepts the
                    ' same dotted forms from 10 to 99.99 as the millimetre five-character branch;
                    ' for example "45.67" gives "4567".
                    converttoint_G = CDbl(Me.txtOffset.Text)

                    Select Case converttoint_G

                        Case 10 To 99

                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case 99 To 99.99
                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffset.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format.")
                            Exit Sub
                    End Select
                End If

                ' Written only when txtOffset holds text. In this block the offset goes out
                ' before the span is checked, unlike the SG block below.
                If Me.txtOffset.Text <> String.Empty Then
                    ' The count 15 equals "<OFFSET,F," plus a four-character value plus ">".
                    ' wirelessArray(9) keeps the F offset as it was sent.
                    offsetcmd = "<@:L" + GageID + "15<OFFSET,F," + offsetfinalvalue + ">"
                    wirelessArray(9) = offsetfinalvalue
                    serialCOMDiscover.WriteLine(offsetcmd)
                    ErrorProvider1.Clear()
                End If


                '#######################################################################################################################################
                ' G Axis Offset Value
                ' G Axis Offset Value
                ' G Axis Offset Value
                '#######################################################################################################################################

                If Me.txtOffsetSGB.Text.Length > 0 And Me.txtOffsetSGB.Text.Length = 2 And MMDualSealGapSettings = True Then

                    ' The G-axis offset in txtOffsetSGB goes through the same length-keyed rules
                    ' as the F axis and is stored in the same offsetfinalvalue. This overwrites
                    ' the F value, but the F command has already been written. Two characters work
                    ' as before: "12" gives "1200", "05" gives "0500" and ".5" gives "0050".
                    Dim offsettxtvalue As String
                    Dim converttoint As Integer
                    Dim Check As Boolean = False

                    If Me.txtOffsetSGB.Text.StartsWith(".") Then

                        Check = True
                    End If


                    converttoint = CInt(Me.txtOffsetSGB.Text)

                    Select Case converttoint


                        Case 0 To 9

                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")

                                If Check = True Then

                                    offsetfinalvalue = "00" + offsettxtvalue + "0"
                                    Check = False

                                Else

                                    offsetfinalvalue = "000" + offsettxtvalue

                                    If offsetfinalvalue.Length = 5 Then
                                        offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)

                                    End If
                                End If
                            Else
                                offsetfinalvalue = Me.txtOffsetSGB.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"

                            Else

                                offsetfinalvalue = Me.txtOffsetSGB.Text + "00"

                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffsetSGB.Text.Length > 0 And Me.txtOffsetSGB.Text.Length = 1 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String
                    Dim converttoint As Integer
                    ' One character is framed as for the F axis; for example "7" gives "0700".
                    converttoint = CInt(Me.txtOffsetSGB.Text)

                    Select Case converttoint

                        Case 0 To 9

                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")

                                offsetfinalvalue = "0" + offsettxtvalue + "0"


                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)
                                End If

                            Else

                                offsetfinalvalue = "0" + Me.txtOffsetSGB.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If
                        Case 10 To 99


                            If Me.txtOffset.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"

                            Else

                                offsetfinalvalue = Me.txtOffsetSGB.Text + "00"

                            End If
                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffsetSGB.Text.Length > 0 And Me.txtOffsetSGB.Text.Length = 3 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String

                    Dim Check As Boolean = False

                    If Me.txtOffsetSGB.Text.StartsWith(".") Then
                        Check = True
                    End If

                    Dim converttoint_G As Double
                    ' Three characters follow the F-axis rules. "2.5" gives "0250", ".25" gives
                    ' "0025", and "123" is rejected.
                    converttoint_G = CDbl(Me.txtOffsetSGB.Text)

                    Select Case converttoint_G


                        Case 0 To 9.99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                If Check = True Then

                                    offsetfinalvalue = "00" + offsettxtvalue
                                    Check = False
                                ElseIf offsettxtvalue.Length = 2 Then

                                    offsetfinalvalue = "0" + offsettxtvalue + "0"

                                ElseIf offsettxtvalue.Length = 5 Then
                                    offsetfinalvalue = offsettxtvalue.Remove(offsettxtvalue.Length - 1)

                                Else
                                    offsetfinalvalue = "00" + offsettxtvalue
                                End If


                            Else

                                offsetfinalvalue = "0" + Me.txtOffsetSGB.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99

                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + "0"
                            Else

                                offsetfinalvalue = Me.txtOffsetSGB.Text + "00"
                            End If


                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffsetSGB.Text.Length > 0 And Me.txtOffsetSGB.Text.Length = 4 And MMDualSealGapSettings = True Then


                    Dim offsettxtvalue As String
                    Dim converttoint_G As Double

                    ' Four characters with a dot follow the F-axis rules. "2.55" gives "0255" and
                    ' "12.5" gives "1250".
                    converttoint_G = CDbl(Me.txtOffsetSGB.Text)

                    Select Case converttoint_G

                        Case 0 To 9.99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = "0" + offsettxtvalue

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)
                                End If
                            End If

                        Case 10 To 99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + ("0")

                            Else

                                offsetfinalvalue = Me.txtOffsetSGB.Text + "00"

                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffsetSGB.Text.Length = 5 And MMDualSealGapSettings = True Then

                    Dim offsettxtvalue As String
                    Dim converttoint_G As Double

                    ' As for the F axis, five characters are accepted only as dotted values from
                    ' 10 to 99.99, sent without the dot: "12.34" gives "1234".
                    converttoint_G = CDbl(Me.txtOffsetSGB.Text)

                    Select Case converttoint_G

                        Case 10 To 99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case 99 To 99.99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format.")
                            Exit Sub
                    End Select

                ElseIf Me.txtOffsetSGB.Text.Length > 0 And Me.txtOffsetSGB.Text.Length <= 6 And InchesDualSealGapSettings = True Then

                    Dim offsettxtvalue As String

                    Dim offsetConversion As Integer

                    ' As with the F axis, the range is tested on rounded millimetres and the
                    ' millimetre value is sent in hundredths.
                    offsetConversion = CInt(CDbl(Me.txtOffsetSGB.Text) * 25.4)

                    Select Case offsetConversion
                        '67'
                        Case 0 To 9


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")

                                offsetfinalvalue = "0" + offsettxtvalue + "0"


                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.Remove(offsetfinalvalue.Length - 1)

                                End If

                            Else

                                offsetfinalvalue = "0" + Me.txtOffsetSGB.Text + "00"

                                If offsetfinalvalue.Length = 5 Then
                                    offsetfinalvalue = offsetfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99

                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                '6.7
                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue + ("0")

                            Else

                                '67
                                offsetfinalvalue = Me.txtOffsetSGB.Text + "00"

                            End If
                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub

                    End Select
                    ' As for the F axis, the value sent is the inch text times 2540 in place of
                    ' the Select's result. "0.25" gives 635, sent as "0635".
                    offsetfinalvalue = CInt(CDbl(Me.txtOffsetSGB.Text) * 2540).ToString("0000")

                ElseIf Me.txtOffsetSGB.Text.Length = 5 Then

                    Dim offsettxtvalue As String
                    Dim converttoint_G As Double
                    ' As for the F axis, this branch is reached for five characters only when
                    ' neither dual-seal-gap unit flag is set.
                    converttoint_G = CDbl(Me.txtOffsetSGB.Text)

                    Select Case converttoint_G

                        Case 10 To 99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case 99 To 99.99


                            If Me.txtOffsetSGB.Text.Contains(".") Then

                                offsettxtvalue = Me.txtOffsetSGB.Text.Replace(".", "")
                                offsetfinalvalue = offsettxtvalue
                            End If

                        Case Else

                            ErrorProvider1.SetError(txtOffsetSGB, "Value entered must be in a correct format.")
                            Exit Sub
                    End Select

                End If
                ' offsetfinalvalue is shared with the F axis, so the G command is written only
                ' when txtOffsetSGB holds text.
                If Me.txtOffsetSGB.Text <> String.Empty Then
                    ' Same count of 15 as the F command. wirelessArray(14) holds the G offset,
                    ' separately from slot 9.
                    OffsetCMD_G_Axis = "<@:L" + GageID + "15<OFFSET,G," + offsetfinalvalue + ">"
                    wirelessArray(14) = offsetfinalvalue
                    serialCOMDiscover.WriteLine(OffsetCMD_G_Axis)
                    ErrorProvider1.Clear()
                End If

                If Me.txtSpan.Text.Length > 0 And Me.txtSpan.Text.Length <= 5 And MMSealGapSettings = True Then

                    ' Unlike the offsets, the span is required. An empty box, a text that is too
                    ' long, or neither MMSealGapSettings nor InchesSealGapSettings being set all
                    ' fall to the Else below. That stops the update after the ID, the label and
                    ' both offsets have gone out. The span branches test these two flags, not the
                    ' dual-seal-gap flags that the offsets use.
                    Dim Spantxtvalue As String
                    Dim converttoint_G As Double


                    ' Examples: "5" gives "0500", "2.5" gives "0250", and "2.55" gives "02550",
                    ' which loses its last character to become "0255". "12.5" gives "1250",
                    ' "12.34" gives "1234" and "12" gives "1200".
                    converttoint_G = CDbl(Me.txtSpan.Text)

                    ' CDbl throws on text that is not a number, which ends in the Catch's failure
                    ' message rather than a field error. Negative values and values of 100 or
                    ' more, such as "150", reach Case Else.
                    Select Case converttoint_G


                        Case 0 To 9.99


                            If Me.txtSpan.Text.Contains(".") Then

                                Spantxtvalue = Me.txtSpan.Text.Replace(".", "")
                                Spanfinalvalue = "0" + Spantxtvalue + "0"

                                If Spanfinalvalue.Length = 5 Then
                                    Spanfinalvalue = Spanfinalvalue.Remove(Spanfinalvalue.Length - 1)

                                End If

                            Else

                                Spanfinalvalue = "0" + Me.txtSpan.Text + "00"

                                If Spanfinalvalue.Length = 5 Then
                                    Spanfinalvalue = Spanfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99


                            If Me.txtSpan.Text.Contains(".") Then

                                Spantxtvalue = Me.txtSpan.Text.Replace(".", "")
                                Spanfinalvalue = Spantxtvalue.PadRight(4, "0"c)

                            Else

                                Spanfinalvalue = Me.txtSpan.Text + "00"

                            End If
                        Case Else

                            ErrorProvider1.SetError(txtSpan, "Value entered must be in a correct format." + "MAX value is 5 characters.")
                            Exit Sub

                    End Select

                ElseIf Me.txtSpan.Text.Length > 0 And Me.txtSpan.Text.Length <= 6 And InchesSealGapSettings = True Then

                    Dim Spantxtvalue As String
                    Dim offsetConversion As Integer

                    ' The typed inches are converted to millimetres; the figure rounded to a whole
                    ' number chooses the case, and the millimetre value is sent in hundredths, as
                    ' for the offset: "2" is 50.8 mm and sends "5080", "0.25" sends "0635".
                    offsetConversion = CInt(CDbl(Me.txtSpan.Text) * 25.4)

                    Select Case offsetConversion
                        Case 0 To 9

                            If Me.txtSpan.Text.Contains(".") Then

                                Spantxtvalue = Me.txtSpan.Text.Replace(".", "")
                                Spanfinalvalue = "0" + Spantxtvalue + "0"

                                If Spanfinalvalue.Length = 5 Then
                                    Spanfinalvalue = Spanfinalvalue.Remove(Spanfinalvalue.Length - 1)
                                End If
                            Else

                                Spanfinalvalue = "0" + CStr(offsetConversion) + "00"

                                If Spanfinalvalue.Length = 5 Then
                                    Spanfinalvalue = Spanfinalvalue.TrimEnd({"0"c})
                                End If
                            End If

                        Case 10 To 99


                            If Me.txtSpan.Text.Contains(".") Then

                                Spantxtvalue = CStr(offsetConversion)
                                Spanfinalvalue = Spantxtvalue + "0"

                            Else

                                Spanfinalvalue = CStr(offsetConversion) + "00"

                            End If
                        Case Else

                            ErrorProvider1.SetError(txtSpan, "Value entered must be in a correct format, for the inches setting.")
                            Exit Sub
                    End Select
                    ' CInt rounds the hundredths to a whole number. "0.123" is 312.42 hundredths
                    ' of a millimetre and is sent as "0312".
                    Spanfinalvalue = CInt(CDbl(Me.txtSpan.Text) * 2540).ToString("0000")
                Else

                    ErrorProvider1.SetError(txtSpan, "Value entered must be in a correct format.")
                    Exit Sub
                End If

                ' The count 13 equals "<SPAN,F," plus four digits plus ">". wirelessArray(8) holds
                ' the span as it was sent.
                SpanCMD = "<@:L" + GageID + "13<SPAN,F," + Spanfinalvalue + ">"
                wirelessArray(8) = Spanfinalvalue
                serialCOMDiscover.WriteLine(SpanCMD)
                ErrorProvider1.Clear()


                ' Each 300 ms pause separates two writes on the port. The method reads nothing
                ' back from the gauge, so these pauses are the only spacing between commands.
                Thread.Sleep(300)


                '#######################################################################################################################################
                ' G Axis Span Value
                ' G Axis Span Value
                ' G Axis Span Value
                '#######################################################################################################################################

                SpanCMD = "<@:L" + GageID + "13<SPAN,G," + Spanfinalvalue + ">"
                ' Slot 8 receives the same string a second time. There is no separate field or
                ' slot for the G-axis span, so the span formatted for the F command is sent again
                ' with the G axis letter.
                wirelessArray(8) = Spanfinalvalue
                serialCOMDiscover.WriteLine(SpanCMD)
                ErrorProvider1.Clear()

                Thread.Sleep(300)

                ' Each state switch sends one fixed GAGE code only when it is True and is then
                ' reset to False. A later click therefore resends that code only if the switch has
                ' been set to True again in between.
                If Unit_State_Switch = True Then

                    unitcmd = "<@:L" + GageID + "08<GAGE,1>"

                    serialCOMDiscover.WriteLine(unitcmd)
                    Unit_State_Switch = False
                End If

                Thread.Sleep(300)

                If Buzzer_State_Switch = True Then
                    buzzercmd = "<@:L" + GageID + "08<GAGE,2>"
                    serialCOMDiscover.WriteLine(buzzercmd)
                    Buzzer_State_Switch = False
                End If

                Thread.Sleep(300)

                If Signs_State_Switch = True Then

                    signscmd = "<@:L" + GageID + "08<GAGE,4>"
                    serialCOMDiscover.WriteLine(signscmd)
                    Signs_State_Switch = False

                End If

                Thread.Sleep(300)

                ' Together with the pause before it, this makes the G-axis sign command wait 600
                ' ms after the previous write. Only the DualSG block sends GAGE code 8; the SG
                ' block has no matching command.
                Thread.Sleep(300)

                If Signs_State_SwitchSG_B_Axis = True Then

                    signsGcmd = "<@:L" + GageID + "08<GAGE,8>"
                    serialCOMDiscover.WriteLine(signsGcmd)
                    Signs_State_SwitchSG_B_Axis = False
                End If

                Thread.Sleep(300)

                If Me.chkPushReverse.Checked = True Then
                    pushCMD = "<@:L" + GageID + "06<PB,I>"
                    serialCOMDiscover.WriteLine(pushCMD)
                Else
                    pushCMD = "<@:L" + GageID + "06<PB,N>"
                    serialCOMDiscover.WriteLine(pushCMD)
                End If

                Thread.Sleep(300)


                If Me.txtGageTimeOut.Text <> String.Empty Then

                    ' A timeout passes when it is one character long or begins with "0", so "3"
                    ' and "03" both send "<TIMEOUT,3>". A single character that is not a digit,
                    ' such as "x", makes CInt throw and ends in the Catch. This block sends CInt's
                    ' result without the 0 to 9 range test that the SG block applies, and it does
                    ' not store the value in wirelessArray(13).
                    If Me.txtGageTimeOut.Text.Length = 1 Or Me.txtGageTimeOut.Text.StartsWith("0") Then

                        timeOutint = CInt(Me.txtGageTimeOut.Text)
                        timeOutCMD = "<@:L" + GageID + "11<TIMEOUT," + CStr(timeOutint) + ">"
                        serialCOMDiscover.WriteLine(timeOutCMD)
                        ErrorProvider1.Clear()

                    Else
                        ErrorProvider1.SetError(txtGageTimeOut, "Value entered must be in example format 3 is equal to 3 minutes.")
                        Exit Sub
                    End If

                    ' This pause runs only when a timeout was entered.
                    Thread.Sleep(300)

                End If

                ' The DualSG block ends the handler here. The message tells the operator that
                ' changes are committed only on leaving the screen.
                UpdatedGaugeComplete = True
                MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful")
                ' UpdatedGaugeComplete is set before the modal message box is shown. _GaugeUpdated
                ' and _Updated_Gauge are set only after the box is dismissed. rdoZeroPosition is
                ' unchecked on every upload that reaches this point.
                _GaugeUpdated = True
                rdoZeroPosition.Checked = False

                _Updated_Gauge = True
                Exit Sub

            End If

            ' This is also true for "DualSG", but that gauge's own block above always exits
            ' first.
            If wirelessArray(3).Contains("SG") Then

                '#######################################################################################################################
                ' WGID SEND COMMAND
                ' WGID SEND COMMAND
                ' WGID SEND COMMAND
                '#######################################################################################################################
                If txtWGID.Text <> String.Empty Then

                    ' Same ID rule and command as in the DualSG block: six characters of any kind,
                    ' also stored in wirelessArray(4).
                    If txtWGID.Text.Length = 6 Then

                        ID = txtWGID.Text
                        WGIDCMD = "<@:L" + GageID + "11<SN," + ID + ">"
                        serialCOMDiscover.WriteLine(WGIDCMD)
                        wirelessArray(4) = txtWGID.Text
                        ErrorProvider1.Clear()
                    Else
                        ErrorProvider1.SetError(txtWGID, "Value entered must be a valid GageID.")
                        Exit Sub

                    End If
                End If

                '#####################################################################################################################
                ' LABEL COMMAND
                ' LABEL COMMAND
                ' LABEL COMMAND
                '#####################################################################################################################

                If txtGaugeLabel.Text <> String.Empty Then

                    ' Only a length of exactly seven passes. Any other length stops the update,
                    ' leaving any ID command that was already sent in effect on the gauge.
                    If txtGaugeLabel.Text.Length = 7 Then

                        label = Me.txtGaugeLabel.Text
                        labelcmd = "<@:L" + GageID + "12<GL," + label + ">"
                        serialCOMDiscover.WriteLine(labelcmd)
                        ErrorProvider1.Clear()

                    Else
                        ErrorProvider1.SetError(txtGaugeLabel, "Value entered must be less than equal to 7 characteristics")
                        Exit Sub
                    End If

                End If

                '######################################################################################################################
                ' OFFSET COMMAND
                ' OFFSET COMMAND
                ' OFFSET COMMAND
                '#####################################################################################################################

                If txtOffset.Text <> String.Empty Then
                    ' The Then branch is empty, so the text passes this check unless it contains
                    ' "Test", in which case the update stops here. Numeric checks happen in the
                    ' parse below.
                    If InStr(txtOffset.Text, "Test") = 0 Then

                    Else
                        ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format it cannot have , . or a negative number.")
                        Exit Sub
                    End If

                End If

                If txtOffset.Text.Length > 0 Then

                    ' Unlike the DualSG block, this block checks the offset with Decimal.TryParse.
                    ' Text that is not a number therefore produces a field error on txtOffset
                    ' instead of the Catch's failure message.
                    Dim dec As Decimal
                    Dim isParsed As Boolean

                    ' Attempt to parse using invariant culture (for decimal input using ".")
                    ' Attempt to parse using invariant culture (for decimal input using ".")
                    isParsed = Decimal.TryParse(txtOffset.Text, NumberStyles.Number And Not NumberStyles.AllowThousands, CultureInfo.InvariantCulture, dec)

                    ' If that fails, attempt using the current culture
                    ' If that fails, attempt using the current culture
                    If Not isParsed Then
                        ' Tried only when the invariant culture cannot parse the text.
                        ' NumberStyles.Number allows a leading sign, so negative numbers parse
                        ' and are refused by the ranges below.
                        isParsed = Decimal.TryParse(txtOffset.Text, NumberStyles.Number, CultureInfo.CurrentCulture, dec)
                    End If

                    ' If the value is still not parsed, show an error
                    ' If the value is still not parsed, show an error
                    If Not isParsed Then
                        ErrorProvider1.SetError(txtOffset, "Value entered must be numeric and in correct format.")
                        Exit Sub
                    End If

                    ' When MMSealGapSettings is set, the number is taken as millimetres;
                    ' otherwise, when InchesSealGapSettings is set, it is converted first. With
                    ' neither flag, offsetfinalvalue is not set here, but the span check below
                    ' then stops the update before any offset is written.
                    If MMSealGapSettings Then
                        Dim offsetValue As String = ""
                        ' Use a fixed number of decimal places to avoid floating-point precision errors
                        ' Use a fixed number of decimal places to avoid floating-point precision errors
                        Dim fixedPointString As String = dec.ToString("F2", CultureInfo.InvariantCulture).Replace(".", "")

                        ' Handle ranges and padding
                        ' Handle ranges and padding
                        Select Case dec
                            ' F2 keeps two decimals and rounds anything beyond, then the dot is
                            ' dropped. 1.5 gives "150", padded to "0150"; 1.234 gives "0123". 12.5
                            ' gives "1250".
                            Case 0 To 9.99D
                                offsetValue = fixedPointString.PadLeft(4, "0"c) ' Pads to 4 digits
                                ' A leading dot puts "0" in front of the fixed-point digits. ".5"
                                ' gives "050", then "0050".
                                If txtOffset.Text.StartsWith(".") Then
                                    offsetValue = "0" + fixedPointString
                                End If
                            ' From 10 up, F2 already yields four digits. For example, 45.678
                            ' formats as "45.68" and gives "4568".
                            Case 10 To 99.99D
                                offsetValue = fixedPointString
                            Case Else
                                ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format. " & "MAX value is 5 characters.")
                                Exit Sub
                        End Select

                        ' Trim to fit 5 characters
                        ' Trim to fit 5 characters
                        If offsetValue.Length > 5 Then
                            offsetValue = offsetValue.Substring(0, 5)
                        End If

                        offsetfinalvalue = offsetValue

                    ElseIf InchesSealGapSettings Then
                        ' Convert to millimeters if required
                        ' Convert to millimeters if required
                        Dim offsetInDecimal As Decimal = Math.Round(dec * 25.4D, 2)
                        ' Inches become millimetres rounded to two places before formatting. 0.25
                        ' in = 6.35 mm gives "635", then "0635"; 1 in = 25.40 mm gives "2540".
                        ' Values above 99.99 mm are refused, e.g. 3.94 in = 100.08 mm.
                        Dim fixedPointString As String = offsetInDecimal.ToString("F2", CultureInfo.InvariantCulture).Replace(".", "")

                        ' Handle ranges and padding
                        ' Handle ranges and padding
                        Dim offsetValue As String = ""
                        Select Case offsetInDecimal
                            Case 0 To 9.99D
                                offsetValue = "0" + fixedPointString ' Adds leading zero and sets to 4 digits
                            Case 10 To 99.99D
                                offsetValue = fixedPointString
                            Case Else
                                ErrorProvider1.SetError(txtOffset, "Value entered must be in a correct format. " & "MAX value is 5 characters.")
                                Exit Sub
                        End Select

                        ' Trim excess characters if necessary
                        ' Trim excess characters if necessary
                        If offsetValue.Length > 5 Then
                            offsetValue = offsetValue.Substring(0, 5)
                        End If

                        offsetfinalvalue = offsetValue
                    End If
                End If

                '######################################################################################################################################################################
                ' SPAN COMMAND
                ' SPAN COMMAND
                ' SPAN COMMAND
                '######################################################################################################################################################################

                If Me.txtSpan.Text.Length > 0 And Me.txtSpan.Text.Length <= 5 And MMSealGapSettings = True Then
                    ' TryParseEntry decides whether the span text counts as a number. When it
                    ' returns False, the update stops with a field error after the ID and label
                    ' commands have gone out, but before the offset or span is sent.
                    Dim spanDecimal As Decimal

                    ' Validate if the value is a valid numeric format
                    ' Validate if the value is a valid numeric format
                    If Not TryParseEntry(txtSpan.Text, NumberStyles.Number, CultureInfo.CurrentCulture, spanDecimal) Then
                        ErrorProvider1.SetError(txtSpan, "Invalid number format.")
                        Exit Sub
                    End If

                    ' Use a fixed number of decimal places and remove the decimal point for padding
                    ' Use a fixed number of decimal places and remove the decimal point for padding
                    Dim fixedPointString As String = spanDecimal.ToString("0.00", CultureInfo.InvariantCulture)
                    fixedPointString = fixedPointString.Replace(".", "") ' Remove decimal point

                    ' Like the offset, the span is parsed with "." as the decimal mark first. Both
                    ' ranges end at four characters. 2.5 gives "250", then "02500", trimmed to
                    ' "0250". 12.5 gives "1250", then "12500", trimmed to "1250". 0 gives "0000".
                    Select Case spanDecimal
                        Case 0 To 9.99D
                            span = "0" + fixedPointString + "0"
                            If span.Length = 5 Then
                                span = span.Remove(span.Length - 1)
                            End If

                        Case 10 To 99.99D
                            span = fixedPointString + "0" ' For larger values
                            If span.Length = 5 Then
                                span = span.Remove(span.Length - 1)
                            End If

                        Case Else
                            ErrorProvider1.SetError(txtSpan, "Value entered must be in a correct format. Max value is 5 characters.")
                            Exit Sub
                    End Select

                    ' Clear any previous span errors
                    ' Clear any previous span errors
                    ErrorProvider1.SetError(txtSpan, Nothing)

                ElseIf Me.txtSpan.Text.Length > 0 And Me.txtSpan.Text.Length <= 6 And InchesSealGapSettings = True Then
                    Dim spanDecimal As Decimal

                    ' Validate if the value is a valid numeric format
                    ' Validate if the value is a valid numeric format
                    If Not TryParseEntry(txtSpan.Text, NumberStyles.Number, CultureInfo.CurrentCulture, spanDecimal) Then
                        ErrorProvider1.SetError(txtSpan, "Invalid number format.")
                        Exit Sub
                    End If

                    ' Convert inches to millimeters and apply fixed rounding for precision
                    ' Convert inches to millimeters and apply fixed rounding for precision
                    spanDecimal = Math.Round(spanDecimal * 25.4D, 2)

                    ' Use a fixed decimal string to prevent floating-point inaccuracies
                    ' Use a fixed decimal string to prevent floating-point inaccuracies
                    Dim fixedPointString As String = spanDecimal.ToString("0.00", CultureInfo.InvariantCulture)
                    fixedPointString = fixedPointString.Replace(".", "")

                    ' Determine the span based on the rounded decimal value
                    ' Determine the span based on the rounded decimal value
                    Select Case spanDecimal
                        ' 0.25 in is 6.35 mm. "635" becomes "06350", and removing its fifth
                        ' character gives "0635".
                        Case 0 To 9.99D
                            span = "0" + fixedPointString + "0"
                            If span.Length = 5 Then
                                span = span.Remove(span.Length - 1)
                            End If

                        Case 10 To 99.99D
                            span = fixedPointString + "0" ' For larger values
                            If span.Length = 5 Then
                                span = span.Remove(span.Length - 1)
                            End If

                        Case Else
                            ErrorProvider1.SetError(txtSpan, "Value entered must be in a correct format for inches setting.")
                            Exit Sub
                    End Select

                    ' Clear any previous span errors
                    ' Clear any previous span errors
                    ErrorProvider1.SetError(txtSpan, Nothing)

                Else
                    ErrorProvider1.SetError(txtSpan, "Value entered must be in a correct format.")
                    Exit Sub
                End If

                ' In this block the offset is validated above but written only here, after the
                ' span has passed, and only when txtOffset holds text. A rejected span therefore
                ' sends neither offset nor span, while the ID and label are already out.
                If Me.txtOffset.Text <> String.Empty Then
                    offsetcmd = "<@:L" + GageID + "15<OFFSET,F," + offsetfinalvalue + ">"
                    wirelessArray(9) = offsetfinalvalue
                    serialCOMDiscover.WriteLine(offsetcmd)
                    ErrorProvider1.Clear()
                End If

                ' This block sends a span for the F axis only. wirelessArray(8) holds it, the same
                ' slot the DualSG block uses.
                SpanCMD = "<@:L" + GageID + "13<SPAN,F," + span + ">"
                wirelessArray(8) = span
                serialCOMDiscover.WriteLine(SpanCMD)
                ErrorProvider1.Clear()

                Thread.Sleep(300)


                '#######################################################################################################################################
                ' UNITS COMMAND
                ' UNITS COMMAND
                ' UNITS COMMAND
                '#######################################################################################################################################
                If Unit_State_Switch = True Then

                    ' Same one-shot GAGE codes 1, 2 and 4 as in the DualSG block, each cleared
                    ' after it is sent.
                    unitcmd = "<@:L" + GageID + "08<GAGE,1>"

                    serialCOMDiscover.WriteLine(unitcmd)
                    Unit_State_Switch = False
                End If

                Thread.Sleep(300)


                '#######################################################################################################################################
                ' BUZZER COMMAND
                ' BUZZER COMMAND
                ' BUZZER COMMAND
                '#######################################################################################################################################
                If Buzzer_State_Switch = True Then
                    buzzercmd = "<@:L" + GageID + "08<GAGE,2>"
                    serialCOMDiscover.WriteLine(buzzercmd)
                    Buzzer_State_Switch = False
                End If

                Thread.Sleep(300)


                '#######################################################################################################################################
                ' Temperature COMMAND
                ' Temperature COMMAND
                ' Temperature COMMAND
                '#######################################################################################################################################
                If Signs_State_Switch = True Then

                    signscmd = "<@:L" + GageID + "08<GAGE,4>"
                    serialCOMDiscover.WriteLine(signscmd)
                    Signs_State_Switch = False

                End If


                Thread.Sleep(300)
                '#######################################################################################################################################
                'PUSH BUTTON COMMAND
                'PUSH BUTTON COMMAND
                'PUSH BUTTON COMMAND
                '######################################################################################################################################
                If Me.chkPushReverse.Checked = True Then
                    pushCMD = "<@:L" + GageID + "06<PB,I>"
                    serialCOMDiscover.WriteLine(pushCMD)
                Else
                    pushCMD = "<@:L" + GageID + "06<PB,N>"
                    serialCOMDiscover.WriteLine(pushCMD)
                End If

                Thread.Sleep(300)


                '#######################################################################################################################################
                'TIME OUT COMMAND in MINUTES
                'TIME OUT COMMAND in MINUTES
                'TIME OUT COMMAND in MINUTES
                '######################################################################################################################################
                If Me.txtGageTimeOut.Text <> String.Empty Then

                    If Me.txtGageTimeOut.Text.Length = 1 Or Me.txtGageTimeOut.Text.StartsWith("0") Then
                        Dim timeout As Integer
                        'Type conversion to int
                        timeout = CInt(Me.txtGageTimeOut.Text)

                        ' Leading zeros are allowed in a timeout of any length, so "010" parses to
                        ' 10 and "012" to 12. Both branches below reject any value outside 0 to 9
                        ' with the same message. "03" passes, is sent as "<TIMEOUT,3>" and is
                        ' stored in wirelessArray(13) as "3".
                        If CInt(Me.txtGageTimeOut.Text) >= 0 And CInt(Me.txtGageTimeOut.Text) <= 9 Then
                            timeOutint = CInt(Me.txtGageTimeOut.Text)
                        ElseIf timeout = 10 Then

                            ErrorProvider1.SetError(txtGageTimeOut, "Value entered must be in example format 3 is equal to 3 minutes and cannot be larger than 10.")
                            Exit Sub
                        Else
                            ErrorProvider1.SetError(txtGageTimeOut, "Value entered must be in example format 3 is equal to 3 minutes and cannot be larger than 10.")
                            Exit Sub
                        End If

                        timeOutCMD = "<@:L" + GageID + "11<TIMEOUT," + CStr(timeOutint) + ">"
                        serialCOMDiscover.WriteLine(timeOutCMD)
                        wirelessArray(13) = CStr(timeOutint)
                        ErrorProvider1.Clear()

                    Else
                        ErrorProvider1.SetError(txtGageTimeOut, "Value entered must be in example format 3 is equal to 3 minutes.")
                        Exit Sub
                    End If
                    Thread.Sleep(300)


                End If

                ' Reached only when every check in this block has passed. Nothing after this point
                ' writes to the port.
                UpdatedGaugeComplete = True
                MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful.")
                _GaugeUpdated = True
                rdoZeroPosition.Checked = False
                _Updated_Gauge = True

            End If
        Catch ex As Exception
            ' Shown for any exception in either block. A state switch reset before the failure
            ' stays False, and any wirelessArray slot assigned earlier keeps its new value, even
            ' though the commands after the failure were not sent.
            MessageBox.Show("Parameter Upload Failed. Please re-send changes.", "Upload to Mobile Device Failed.")
        End Try

    End Sub

End Class
