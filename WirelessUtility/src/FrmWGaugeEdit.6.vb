Option Strict On
Option Explicit On
Imports System.Threading
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.Misc



Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

#Region "Update Button Click Event"

    '***************************************************************
    'This Event occurs when the user clicks the update button
    '***************************************************************
    Private Sub btnFGUpdate_Click(sender As Object, e As EventArgs) Handles btnFGUpdate.Click
        ' The steps run in a fixed order. For 241 gauges the label, ID, flush offset, flush span,
        ' gap offset and gap span are sent first. Then come any pending unit, buzzer and sign
        ' toggles, the timeout, and the zero. Each write goes straight to serialCOMDiscover. An
        ' Exit Sub anywhere below keeps the writes already made, shows no message and leaves
        ' trmReadingW as it was.
        Dim OFFSETValue As String
        Try
            ' This runs on the UI thread. Together with the six 300 ms pauses below, it holds the
            ' form for about 2.8 s (1000 + 6 × 300 ms) on every click.
            Thread.Sleep(1000)
            'Flush & Gap Parameter Updates
            If wirelessArray(3).Contains("241") Then
                'Update Gauge Label Name
                If txtFGLabel.Text <> String.Empty Then
                    Dim GaugeFGLabelValue As String = txtFGLabel.Text

                    ' Only an exact 7 character label is sent. Any other length marks the box and
                    ' stops before anything else is written.
                    If txtFGLabel.Text.Length = 7 Then
                        ' In every command on this form, the two digits after the ID equal the
                        ' length of the bracketed text that follows. "<GL," plus 7 characters plus
                        ' ">" is 12, and "<SN," plus 6 plus ">" is 11. "<OFFSET,F," plus 4 plus
                        ' ">" is 15, "<SPAN,F," plus 4 plus ">" is 13, and "<ZERO>" is 6.
                        Dim commandFGLabel As String = "<@:L" & GageID & "12<GL," & GaugeFGLabelValue & ">"
                        serialCOMDiscover.WriteLine(commandFGLabel)

                        wirelessArray(4) = txtFGWGID.Text
                        ErrorProvider1.Clear()
                    Else
                        ErrorProvider1.SetError(txtFGLabel, "Value entered must be equal to 7 characters.")
                        Exit Sub
                    End If


                End If

                'Update WG-ID Label Name
                If txtFGWGID.Text <> String.Empty Then
                    Dim GaugeFGWGIDValue As String = txtFGWGID.Text
                    ' The ID must be exactly 6 characters. Any other length stops the update here
                    ' with no error mark and no message.
                    If txtFGWGID.Text.Length = 6 Then
                        Dim commandFGWGID As String = "<@:L" & GageID & "11<SN," & GaugeFGWGIDValue & ">"
                        serialCOMDiscover.WriteLine(commandFGWGID)
                        ' wirelessArray(4) takes the ID exactly as typed.
                        wirelessArray(4) = txtFGWGID.Text
                    Else
                        Exit Sub
                    End If

                End If


                'Update Flush Offset 241 IS OPERATIONAL
                If txtOffsetFlush.Text.Length >= 1 And txtOffsetFlush.Text.Length = 2 And MM241Settings = True Then
                    ' Offsets go out as four digits, two before and two after an implied decimal
                    ' point. The branches below choose the padding by text length and by the
                    ' MM241Settings or Inches241Settings flag. CInt only chooses the Case; the
                    ' digits sent are taken from the text itself. A non-numeric entry throws here,
                    ' and the Catch at the end then reports failure after the label and ID have
                    ' already been written.
                    Dim strValueOFFSET As Integer = CInt(txtOffsetFlush.Text)
                    Dim haveEntryStartWithRadix As Boolean = False

                    ' If user enters in millemeters dynamically format their entry
                    If txtOffsetFlush.Text.StartsWith(".") Then
                        'the value entered starts with a radix
                        haveEntryStartWithRadix = True
                    End If

                    ' Negative values fall to Case Else, which ends the whole update before the
                    ' flush offset is sent. Two characters: ".5" becomes "0050", "05" becomes
                    ' "0500" and "12" becomes "1200".
                    Select Case strValueOFFSET
                        Case 0 To 9
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                                If haveEntryStartWithRadix = True Then
                                    'we need to add up to 5 characters.
                                    'ie: .2 = 0.2000==added two zeros to the end of this value and 0 to the beginning.
                                    OFFSETValue = "00" & OFFSETValue & "0"
                                    haveEntryStartWithRadix = False
                                Else
                                    OFFSETValue = "000" & OFFSETValue  'remove the zero to make room for the 0
                                    If OFFSETValue.Length = 5 Then
                                        OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                    End If
                                End If


                            Else
                                OFFSETValue = CStr(txtOffsetFlush.Text & "00")
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                                'add zero to end for length
                                'ie: 2.2 = 0.2200===added two zeros to the end of this value and 0 to the beginning.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetFlush.Text & "00")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                    'Format Value to send to mobile device
                ElseIf txtOffsetFlush.Text.Length >= 1 And txtOffsetFlush.Text.Length = 1 And MM241Settings = True Then 'single digit
                    ' Single character: a digit such as "5" becomes "0500". A lone "." throws in
                    ' CInt.
                    Dim strValueOFFSET As Integer = CInt(txtOffsetFlush.Text)
                    Select Case strValueOFFSET
                        Case 0 To 9
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", "")) 'remove decimal
                                OFFSETValue = "0" & OFFSETValue & "0" 'add 0 to beginging and one to end
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                End If
                            Else
                                OFFSETValue = CStr("0" & txtOffsetFlush.Text & "00") 'Add a zero before value entered and two more after
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                                'add zero to end for length
                                'ie: 10.2 = 0.2200===added two zeros to the end of this value and 0 to the beginning.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetFlush.Text & "00")
                            End If

                        Case Else
                            Exit Sub

                    End Select


                ElseIf txtOffsetFlush.Text.Length >= 1 And txtOffsetFlush.Text.Length = 3 And MM241Settings = True Then

                    'STRESC2843 - Check to see if this is XXX.XX (3 digit entry, with exactly 2 places after the . radix) or 0.XX (2 digit entry with exactly 2 placed after the . radic) 
                    Dim value As Double = CDbl(txtOffsetFlush.Text)   'the value in the edit box as a number
                    Dim haveEntryStartWithRadix As Boolean = False

                    ' If user enters in millemeters dynamically format their entry
                    If txtOffsetFlush.Text.StartsWith(".") Then
                        'the value entered starts with a radix
                        haveEntryStartWithRadix = True
                    End If
                    ' Three characters: removing the radix from "1.5" leaves two digits, padded to
                    ' "0150". ".25" becomes "0025" and "0.5" becomes "0050". A whole number such
                    ' as "150" falls to Case Else and stops the update.
                    Select Case value
                        Case 0 To 9.99
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                                If haveEntryStartWithRadix = True Then
                                    'we need to add up to 5 characters.
                                    'ie: .2 = 0.2000==added two zeros to the end of this value and 0 to the beginning.
                                    OFFSETValue = "00" & OFFSETValue
                                    haveEntryStartWithRadix = False
                                ElseIf OFFSETValue.Length = 2 Then
                                    'add a 0 zero on the beginning and one on the end  
                                    'STRESC2843 - We make sure to only add trailing zeros when needed
                                    'proposed code would have made 1.50 (15050).  
                                    'We only want it to be (15000) in this case and trim the trailing 0 when prefex and postfix by one on the end so 1.50 = 15
                                    ' it will then update to 1.5000 on the display of the guage.
                                    OFFSETValue = "0" & OFFSETValue & "0"   'proposed code would make 1.50 (15050); we want it to be (15000)
                                ElseIf OFFSETValue.Length = 5 Then
                                    'remove the zero and add one on the end to get the 5 character length
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                Else
                                    'add up to 5 characters.
                                    'ie: .2 = 0.2000==added two zeros to the end of this value and 0 to the beginning.
                                    OFFSETValue = "00" & OFFSETValue  'remove the zero to make room for the 0
                                End If

                            Else
                                OFFSETValue = CStr("0" & txtOffsetFlush.Text & "00") 'Add a zero before value entered and two more after
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))  'remove decimal
                                'add zero to end for length
                                'ie: 10.20 = 0.2000===added zero to the end of this value.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetFlush.Text & "00")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                ElseIf txtOffsetFlush.Text.Length >= 1 And txtOffsetFlush.Text.Length = 4 And MM241Settings = True Then

                    Dim value As Double = CDbl(txtOffsetFlush.Text)
                    ' Four characters: "1.25" becomes "0125", "0.25" becomes "0025" and "12.5"
                    ' becomes "1250".
                    Select Case value
                        Case 0 To 9.99
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                                OFFSETValue = "0" & OFFSETValue 'add zero to beginning for length
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                                'add zero to end for length
                                'ie: 10.2 = 0.2200===added two zeros to the end of this value and 0 to the beginning.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetFlush.Text & "00")
                            End If

                        Case Else
                            Exit Sub
                    End Select
                ElseIf txtOffsetFlush.Text.Length = 5 And MM241Settings = True Then
                    Dim value As Double = CDbl(txtOffsetFlush.Text)

                    ' Five characters are accepted only from 10 to 99.99, for example "12.34"
                    ' becomes "1234". "1.234" or "123.4" stop the update.
                    Select Case value
                        Case 10.0 To 99.0
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case 99.0 To 99.99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case Else
                            Exit Sub
                    End Select

                ElseIf txtOffsetFlush.Text.Length = 6 And MM241Settings = True Then
                    Dim value As Double = CDbl(txtOffsetFlush.Text)
                    ' Six characters are accepted only from 10 to 99.99. Anything else stops the
                    ' update.
                    Select Case value
                        Case 10.0 To 99.0
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case 99.0 To 99.99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case Else
                            Exit Sub
                    End Select


                ElseIf txtOffsetFlush.Text.Length >= 1 And txtOffsetFlush.Text.Length <= 6 And Inches241Settings = True Then

                    ' This branch is reached only when no MM241Settings branch above matched. It
                    ' takes 1 to 6 characters, and values outside 0 to 99 stop the update.
                    Dim value As Double = CDbl(txtOffsetFlush.Text)   'the value in the edit box as a number

                    Select Case value
                        Case 0 To 9.99
                            If txtOffsetFlush.Text.Contains("0.") Then
                                'value is completely reversed in Navigator
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace("0.", ""))
                            ElseIf txtOffsetFlush.Text.Contains(".") Then 'entry is a valid value to be entered in Navigator (ie: 2.5 -> .2500; 2.1 -> .2100)

                                ' "2.5" becomes "25" and then "0250". "2.25" becomes "02250",
                                ' which is trimmed to "0225".
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", "")) 'remove decimal  
                                OFFSETValue = "0" & OFFSETValue & "0" 'add 0 to beginging and one to end
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                End If
                            Else 'entry was a whole number
                                ' A whole number such as "5" becomes "0500".
                                OFFSETValue = CStr("0" & txtOffsetFlush.Text & "00") 'Add a zero before value entered and two more after
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If
                        Case 10 To 99
                            OFFSETValue = CStr(CInt(value * 100))

                        Case Else
                            Exit Sub
                    End Select

                ElseIf txtOffsetFlush.Text.Length = 5 Then
                    Dim value As Double = CDbl(txtOffsetFlush.Text)

                    Select Case value
                        Case 10.0 To 99.0
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case 99.0 To 99.99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case Else
                            Exit Sub
                    End Select
                ElseIf txtOffsetFlush.Text.Length = 5 Then
                    Dim value As Double = CDbl(txtOffsetFlush.Text)
                    Select Case value

                        Case 10.0 To 99.0
                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case 99.0 To 99.99

                            If txtOffsetFlush.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetFlush.Text.Replace(".", ""))
                            End If
                        Case Else
                            Exit Sub
                    End Select
                End If


                'Send Flush Offset Parameters
                If Not String.IsNullOrEmpty(OFFSETValue) Then
                    Dim commandFGOFFSET As String = "<@:L" & GageID & "15<OFFSET,F," & OFFSETValue & ">"
                    ' wirelessArray keeps the exact string sent: index 9 is the flush offset, 8 the
                    ' flush span, 14 the gap offset and 13 the gap span.
                    wirelessArray(9) = OFFSETValue
                    serialCOMDiscover.WriteLine(commandFGOFFSET)
                End If

                Dim SPANValue As String

                'Update Flush Span
                If txtFlushSpan.Text.Length >= 1 And txtFlushSpan.Text.Length <= 5 And MM241Settings = True Then
                    ' The whole part of the entry only chooses the Case.
                    ' Examples: "2.5" becomes "0250", "0.25" becomes "0025", "12" becomes "1200",
                    ' "12.5" becomes "1250" and "12.34" becomes "1234".
                    Dim strValue As Integer = CInt(Fix(CDbl(txtFlushSpan.Text)))
                    Select Case strValue
                        Case 0 To 9
                            If txtFlushSpan.Text.Contains(".") Then
                                SPANValue = CStr(txtFlushSpan.Text.Replace(".", "")) 'remove decimal
                                SPANValue = "0" & SPANValue & "0" 'add 0 to beginging and one to end
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.Remove(SPANValue.Length - 1)
                                End If
                            Else
                                SPANValue = CStr("0" & txtFlushSpan.Text & "00") 'Add a zero before value entered and two more after
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtFlushSpan.Text.Contains(".") Then
                                SPANValue = CStr(txtFlushSpan.Text.Replace(".", ""))  'remove Decimal
                                ' Only a three digit result gets the trailing zero. "12.34" is
                                ' already four digits and is sent as is.
                                If SPANValue.Length = 3 Then
                                    'add zero to end for length
                                    SPANValue = SPANValue & "0"
                                End If
                            Else
                                SPANValue = CStr(txtFlushSpan.Text & "00")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                    'Format Value to send to mobile device
                ElseIf txtFlushSpan.Text.Length >= 1 And txtFlushSpan.Text.Length <= 6 And Inches241Settings = True Then 'In Inches
                    Dim strValue As Integer = CInt(txtFlushSpan.Text)
                    Select Case strValue
                        Case 0 To 9
                            If txtFlushSpan.Text.Contains(".") Then
                                SPANValue = CStr(txtFlushSpan.Text.Replace(".", "")) 'remove decimal
                                SPANValue = "0" & SPANValue & "0" 'add 0 to beginging and one to end
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.Remove(SPANValue.Length - 1)
                                End If
                            Else
                                SPANValue = CStr("0" & strValue & "00") 'Add a zero before value entered and two more after
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99
                            SPANValue = strValue & "00"

                        Case Else
                            Exit Sub
                    End Select
                ElseIf txtFlushSpan.Text.Length > 0 Then
                    ' A flush span entered that matches no branch ends the update here. The gap
                    ' settings, toggles, timeout and zero are then not sent.
                    Exit Sub
                End If

                'Send Flush Span to Gauge
                If Not String.IsNullOrEmpty(SPANValue) Then
                    Dim commandFGSPAN As String = "<@:L" & GageID & "13<SPAN,F," & SPANValue & ">"
                    wirelessArray(8) = SPANValue
                    serialCOMDiscover.WriteLine(commandFGSPAN)
                End If

                'Update Gap Offset
                OFFSETValue = Nothing
                If txtOffsetGap.Text.Length >= 1 And txtOffsetGap.Text.Length = 2 And MM241Settings = True Then
                    ' The gap offset follows the same rules as the flush offset above: ".5"
                    ' becomes "0050", "05" becomes "0500" and "12" becomes "1200".
                    Dim strValueOFFSET As Integer = CInt(txtOffsetGap.Text)
                    Dim haveEntryStartWithRadix As Boolean = False

                    ' If user enters in millemeters dynamically format their entry
                    If txtOffsetGap.Text.StartsWith(".") Then
                        'the value entered starts with a radix
                        haveEntryStartWithRadix = True
                    End If

                    Select Case strValueOFFSET
                        Case 0 To 9

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                If haveEntryStartWithRadix = True Then
                                    'we need to add up to 5 characters.
                                    'ie: .2 = 0.2000==added two zeros to the end of this value and 0 to the beginning.
                                    OFFSETValue = "00" & OFFSETValue & "0"
                                    haveEntryStartWithRadix = False
                                Else
                                    OFFSETValue = "000" & OFFSETValue  'remove the zero to make room for the 0
                                    If OFFSETValue.Length = 5 Then
                                        OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                    End If
                                End If


                            Else
                                OFFSETValue = CStr(txtOffsetGap.Text & "00")
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                'Remove radix ie: 2.2 = 22==added two zeros to the end of this value and 0 to the beginning.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetGap.Text & "00")
                            End If

                        Case Else
                            Exit Sub

                    End Select

                    'Format Value to send to mobile device
                ElseIf txtOffsetGap.Text.Length >= 1 And txtOffsetGap.Text.Length = 1 And MM241Settings = True Then 'single
                    Dim strValueOFFSET As Integer = CInt(txtOffsetGap.Text)
                    Select Case strValueOFFSET
                        Case 0 To 9
                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))  'remove decimal
                                OFFSETValue = "0" & OFFSETValue & "0" 'add 0 to beginging and one to end
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                End If
                            Else
                                OFFSETValue = CStr("0" & txtOffsetGap.Text & "00") 'Add a zero before value entered and two more after
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                'add zero to end for length
                                'ie: 2.2 = 2.2000===added two zeros to the end of this value and 0 to the beginning.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetGap.Text & "00")
                            End If

                        Case Else
                            Exit Sub

                    End Select

                ElseIf txtOffsetGap.Text.Length > 0 And txtOffsetGap.Text.Length = 3 And MM241Settings = True Then

                    'STRESC2843 - Check to see if this is XXX.XX (3 digit entry, with exactly 2 places after the . radix) or 0.XX (2 digit entry with exactly 2 placed after the . radic) 
                    Dim value As Double = CDbl(txtOffsetGap.Text)   'the value in the edit box as a number
                    Dim haveEntryStartWithRadix As Boolean = False

                    ' If user enters in millemeters dynamically format their entry
                    If txtOffsetGap.Text.StartsWith(".") Then
                        'the value entered starts with a radix
                        haveEntryStartWithRadix = True
                    End If
                    Select Case value
                        Case 0 To 9.99
                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                If haveEntryStartWithRadix = True Then
                                    'we need to add up to 5 characters.
                                    'ie: .2 = 0.2000==added two zeros to the end of this value and 0 to the beginning.
                                    OFFSETValue = "00" & OFFSETValue
                                    haveEntryStartWithRadix = False
                                ElseIf OFFSETValue.Length = 2 Then
                                    'add a 0 zero on the beginning and one on the end  
                                    'STRESC2843 - We make sure to only add trailing zeros when needed
                                    'proposed code would have made 1.50 (15050).  
                                    'We only want it to be (15000) in this case and trim the trailing 0 when prefex and postfix by one on the end so 1.50 = 15
                                    ' it will then update to 1.5000 on the display of the guage.
                                    OFFSETValue = "0" & OFFSETValue & "0"   'proposed code would make 1.50 (15050); we want it to be (15000)
                                ElseIf OFFSETValue.Length = 5 Then
                                    'remove the zero and add one on the end to get the 5 character length
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                Else
                                    'add up to 5 characters.
                                    'ie: .2 = 0.2000==added two zeros to the end of this value and 0 to the beginning.
                                    OFFSETValue = "00" & OFFSETValue  'remove the zero to make room for the 0
                                End If

                            Else
                                OFFSETValue = CStr("0" & txtOffsetGap.Text & "00") 'Add a zero before value entered and two more after
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                'add zero to end for length
                                'ie: 10.20 = 0.2000===added zero to the end of this value.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetGap.Text & "00")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                ElseIf txtOffsetGap.Text.Length >= 1 And txtOffsetGap.Text.Length = 4 And MM241Settings = True Then

                    Dim value As Double = CDbl(txtOffsetGap.Text)
                    Select Case value
                        Case 0 To 9.99
                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                OFFSETValue = "0" & OFFSETValue 'add zero to beginning for length

                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                End If
                            End If

                        Case 10 To 99

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                                'add zero to end for length
                                'ie: 10.2 = 0.2200===added two zeros to the end of this value and 0 to the beginning.
                                OFFSETValue = OFFSETValue & "0"
                            Else
                                OFFSETValue = CStr(txtOffsetGap.Text & "00")
                            End If

                        Case Else
                            Exit Sub
                    End Select

                ElseIf txtOffsetGap.Text.Length = 5 And MM241Settings = True Then
                    Dim value As Double = CDbl(txtOffsetGap.Text)

                    Select Case value
                        Case 10.0 To 99.0
                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                            End If
                        Case 99.0 To 99.99

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                            End If
                        Case Else
                            Exit Sub
                    End Select
                    'Format Value to send to mobile device
                ElseIf txtOffsetGap.Text.Length >= 1 And txtOffsetGap.Text.Length <= 6 And Inches241Settings = True Then 'In Inches
                    ' The text is multiplied by 25.4 only to choose the Case. For 0 to 9, the
                    ' digits sent come from the text as typed, for example "0.25" gives 6.35, then
                    ' 6, then "0025". Entries from about 3.9 up round to 100 or more and stop the
                    ' update.
                    Dim strValue As Integer = CInt(CDbl(txtOffsetGap.Text) * 25.4)
                    Select Case strValue
                        Case 0 To 9

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", "")) 'remove decimal
                                OFFSETValue = "0" & OFFSETValue & "0"        'add 0 to begin and one to end
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.Remove(OFFSETValue.Length - 1)
                                End If
                            Else
                                OFFSETValue = CStr("0" & txtOffsetGap.Text & "00") 'Add a zero before value entered and two more after
                                If OFFSETValue.Length = 5 Then
                                    OFFSETValue = OFFSETValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99
                            OFFSETValue = CStr(CInt(CDbl(txtOffsetGap.Text) * 100)).PadLeft(4, "0"c)

                        Case Else
                            Exit Sub
                    End Select
                ElseIf txtOffsetGap.Text.Length = 5 Then
                    Dim value As Double = CDbl(txtOffsetGap.Text)
                    Select Case value
                        Case 10.0 To 99.0
                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                            End If
                        Case 99.0 To 99.99

                            If txtOffsetGap.Text.Contains(".") Then
                                OFFSETValue = CStr(txtOffsetGap.Text.Replace(".", ""))
                            End If
                        Case Else
                            Exit Sub
                    End Select

                End If

                'Send Gap Offset Setting to Gauge
                If Not String.IsNullOrEmpty(OFFSETValue) Then
                    Dim commandFGOFFSET2 As String = "<@:L" & GageID & "15<OFFSET,G," & OFFSETValue & ">"
                    wirelessArray(14) = OFFSETValue
                    serialCOMDiscover.WriteLine(commandFGOFFSET2)
                End If


                'Update Gap Span
                SPANValue = Nothing
                If txtGapSpan.Text.Length >= 1 And txtGapSpan.Text.Length <= 5 And MM241Settings = True Then
                    Dim strValue As Integer = CInt(Fix(CDbl(txtGapSpan.Text)))
                    Select Case strValue
                        Case 0 To 9
                            If txtGapSpan.Text.Contains(".") Then
                                SPANValue = CStr(txtGapSpan.Text.Replace(".", "")) 'remove decimal
                                SPANValue = "0" & SPANValue & "0"       'add 0 to begin and one to end
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.Remove(SPANValue.Length - 1)
                                End If
                            Else
                                SPANValue = CStr("0" & txtGapSpan.Text & "00") 'Add a zero before value entered and two more after
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99

                            If txtGapSpan.Text.Contains(".") Then
                                SPANValue = CStr(txtGapSpan.Text.Replace(".", ""))  'remove Decimal
                                If SPANValue.Length = 3 Then
                                    'add zero to end for length
                                    SPANValue = SPANValue & "0"
                                End If
                            Else
                                SPANValue = CStr(txtGapSpan.Text & "00")

                            End If

                        Case Else
                            Exit Sub

                    End Select

                    'Format and send Gap Span
                ElseIf txtGapSpan.Text.Length >= 1 And txtGapSpan.Text.Length <= 6 And Inches241Settings = True Then 'In Inches
                    ' As with the gap offset, the 25.4 product only chooses the Case. Results of
                    ' 100 or more stop the update.
                    Dim strValue As Integer = CInt(CDbl(txtGapSpan.Text) * 25.4)
                    Select Case strValue
                        Case 0 To 9
                            If txtGapSpan.Text.Contains(".") Then
                                SPANValue = CStr(txtGapSpan.Text.Replace(".", "")) 'remove decimal
                                SPANValue = "0" & SPANValue & "0"       'add 0 to begin and one to end
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.Remove(SPANValue.Length - 1)
                                End If
                            Else
                                SPANValue = CStr("0" & strValue & "00")  'Add a zero before value entered and two more after
                                If SPANValue.Length = 5 Then
                                    SPANValue = SPANValue.TrimEnd("0"c)
                                End If
                            End If

                        Case 10 To 99
                            SPANValue = strValue & "00"

                        Case Else
                            Exit Sub
                    End Select

                ElseIf txtGapSpan.Text.Length > 0 Then
                    ' A gap span entered that matches no branch stops the update before the
                    ' toggles, timeout and zero.
                    Exit Sub
                End If

                ' Send Gap Span to gauge
                If Not String.IsNullOrEmpty(SPANValue) Then
                    Dim commandFGSPAN2 As String = "<@:L" & GageID & "13<SPAN,G," & SPANValue & ">"
                    wirelessArray(13) = SPANValue
                    serialCOMDiscover.WriteLine(commandFGSPAN2)
                End If
            End If

            Thread.Sleep(300)
            ' The toggle flags are set outside this handler. Each is cleared once its command is
            ' written, so a later click does not resend it unless the flag is set again. The codes
            ' sent are 1 for unit, 2 for buzzer, 4 for flush sign and 8 for gap sign.
            If Unit_State_Switch = True Then
                Dim commandUnitStateSP As String = "<@:L" & GageID & "08<GAGE,1>"
                serialCOMDiscover.WriteLine(commandUnitStateSP)
                Unit_State_Switch = False
            End If

            Thread.Sleep(300)
            If Buzzer_State_Switch = True Then
                Dim commandBuzzerSP As String = "<@:L" & GageID & "08<GAGE,2>"
                serialCOMDiscover.WriteLine(commandBuzzerSP)
                Buzzer_State_Switch = False
            End If

            Thread.Sleep(300)

            If Signs_State_Switch_Flush = True Then
                Dim commandSignsSwitchSP As String = "<@:L" & GageID & "08<GAGE,4>"
                serialCOMDiscover.WriteLine(commandSignsSwitchSP)
                Signs_State_Switch_Flush = False
            End If

            Thread.Sleep(300)

            If Signs_State_Switch_Gap = True Then
                Dim commandSignsSwitchSP As String = "<@:L" & GageID & "08<GAGE,8>"
                serialCOMDiscover.WriteLine(commandSignsSwitchSP)
                Signs_State_Switch_Gap = False
            End If

            Thread.Sleep(300)
            'Update Timeout
            If txtFGTimeOut.Text <> String.Empty Then

                ' The timeout is accepted only as one character or with a leading zero. CInt drops
                ' the zero, so "05" goes out as 5 and the payload stays 11 characters. A value
                ' such as "15" stops here, before the zero and the completion message.
                If txtFGTimeOut.Text.Length = 1 Or txtFGTimeOut.Text.StartsWith("0") Then
                    Dim FGTimeoutValue As Integer = CInt(txtFGTimeOut.Text)  'cast to integer before sending to gage to prevent leading zeros (000# vs # where # = (0-9))
                    Dim commandTimeOutTP As String = "<@:L" & GageID & "11<TIMEOUT," & FGTimeoutValue & ">"

                    serialCOMDiscover.WriteLine(commandTimeOutTP)

                Else
                    Exit Sub
                End If


            End If

            Thread.Sleep(300)

            ' This is set before the zero command is written, so it stays True even if that write
            ' throws.
            UpdatedGaugeComplete = True
            ' The zero is sent last, after all settings. Clearing Zero_Gauge and selecting the
            ' normal radio keep the next click from zeroing again.
            If Zero_Gauge = True Then
                Dim commandZero As String = "<@:L" & GageID & "06<ZERO>"
                serialCOMDiscover.WriteLine(commandZero)
                Zero_Gauge = False
                rdoFGNormal.Checked = True
            End If

            ' This is reached only when no step above stopped the update.
            MessageBox.Show("Parameter Upload Complete. Please Exit Screen to Commit Changes.", "Upload to Mobile Device Successful.")
            _GaugeUpdated = True
            rdoFGZeroPosition.Checked = False
            _Updated_Gauge = True
            trmReadingW.Enabled = True 'Enable trm
        Catch ex As Exception
            ' Readings resume after any exception, including a non-numeric entry. Commands already
            ' written are not taken back.
            trmReadingW.Enabled = True           'Enable trm
            MessageBox.Show("Parameter Upload Failed. Please re-send changes.", "Upload to Mobile Device Failed.")

        End Try
    End Sub


#End Region
#Region "Flush & Gap Group Button Click Events"


    '****************************************************************************************************************
    'This Event occurs when the user clicks the Gauge Master The software checks to see the Key ID actual to SG-IS or GP-IS
    '****************************************************************************************************************
    Private Sub grpMaster_Enter(sender As Object, e As EventArgs) Handles GrpSGCalibration.Enter
        ' Enter fires each time focus moves into the group box, so CAL is written again on every
        ' entry, not only the first.
        Try
            'set the master calibration menu to the flush button

            If wirelessArray(3).Contains("DualSG") Then

                Dim commandCALMaster As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ' With the control box off, the form cannot be closed from its title bar while the
                ' gauge is in calibration. None of these Enter handlers turns it back on.
                ControlBox = False 'Disable X button
                ' The flush-and-gap update handler is one place that turns trmReadingW back on.
                trmReadingW.Enabled = False 'Disable trm
                btnUpdate.Enabled = False
                rdoCALLO.Checked = True
                rdoCALHI.Enabled = False
                rdoZeroPosition.Enabled = False


                ' Dual gauges also start axis B at the low step, with its high and zero steps
                ' disabled.
                rdoAxis_B_CALLO.Checked = True
                rdoAxis_B_CALHI.Enabled = False
                rdoAxis_B_CALZERO.Enabled = False

            ElseIf wirelessArray(3).Contains("SG") Then

                Dim commandCALMaster As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                btnUpdate.Enabled = False
                rdoCALLO.Checked = True
                rdoCALHI.Enabled = False
                rdoZeroPosition.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try
    End Sub
    '****************************************************************************************************************
    'This Event occurs when the user clicks the Gauge Master The software checks to see the Key ID actual to SG-IS or GP-IS
    '****************************************************************************************************************
    Private Sub GrpDualSGCal_Axis_B_Enter(sender As Object, e As EventArgs) Handles GrpSGBCalibration.Enter
        ' Only dual gauges respond. Entering axis B resets both axis A and axis B radios to the
        ' low step and writes CAL again.
        Try
            'set the master calibration menu to the flush button
            If wirelessArray(3).Contains("DualSG") Then

                Dim commandCALMaster As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                btnUpdate.Enabled = False
                rdoCALLO.Checked = True
                rdoCALHI.Enabled = False
                rdoZeroPosition.Enabled = False

                rdoAxis_B_CALLO.Checked = True
                rdoAxis_B_CALHI.Enabled = False
                rdoAxis_B_CALZERO.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try
    End Sub

    '****************************************************************************************************************
    'This Event occurs when the user clicks the Indicator Master The software checks to see the Key ID actual to IS or P-IS
    '****************************************************************************************************************
    Private Sub grpProbeMaster_Enter(sender As Object, e As EventArgs) Handles GrpProbeCAL.Enter
        Try
            'set the master calibration menu to the probe button
            If wirelessArray(3).Contains("G-200") Then
                Dim commandCALMaster As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                btnProbeUpdate.Enabled = False
                rdoProbeCALLO.Checked = True
            ElseIf wirelessArray(3).Contains("200") Then
                Dim commandCALMaster As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                btnProbeUpdate.Enabled = False
                rdoProbeCALLO.Checked = True
            End If
        Catch ex As Exception
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Any type containing "TP" runs this. Axis A sends "&lt;CAL,X&gt;" (7 characters, hence 07)
    ''' and clears Cal_B_Axis.
    ''' </summary>
    Private Sub grpTPAxisMaster_Enter(sender As Object, e As EventArgs) Handles GrpTPAAxisCAL.Enter
        Try
            'set the master calibration menu to the flush button
            If wirelessArray(3).Contains("TP") Then
                Dim commandCALMaster As String = "<@:L" & GageID & "07<CAL,X>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                rdoTPACALLO.Enabled = False
                rdoTPACALLO.Checked = True
                rdoTPACALLO.Enabled = True
                btnTPUpdate.Enabled = False
                rdoTPBCALHI.Enabled = False
                rdoTPBCALHI.Checked = False
                rdoTPBCALLO.Checked = False
                rdoTPBCALLO.Enabled = False
                rdoTPZeroPosition.Checked = False
                rdoTPZeroPosition.Enabled = False
                Cal_B_Axis = False
                btnTPUpdate.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try
    End Sub

    ''' <summary>
    ''' Axis B sends "&lt;CAL,Y&gt;" and sets Cal_B_Axis, which records that axis B is being
    ''' calibrated.
    ''' </summary>
    Private Sub grpTPBXisMaster_Enter(sender As Object, e As EventArgs) Handles GrpTPBAxisCAL.Enter
        Try
            'set the master calibration menu to the flush button
            If wirelessArray(3).Contains("TP") Then
                Dim commandCALMaster As String = "<@:L" & GageID & "07<CAL,Y>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                btnTPUpdate.Enabled = False
                rdoTPACALLO.Checked = False
                rdoTPACALLO.Checked = False
                rdoTPACALLO.Enabled = False
                rdoTPACALLO.Enabled = False
                rdoTPBCALLO.Checked = True
                rdoTPBCALHI.Enabled = False
                rdoTPZeroPosition.Checked = False
                rdoTPZeroPosition.Enabled = False
                Cal_B_Axis = True
                btnTPUpdate.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try
    End Sub



    ''' <summary>
    ''' This writes nothing to the gauge and checks no gauge type. It only stops the timer, disables
    ''' the update button and moves the TP radios to the zero position.
    ''' </summary>
    Private Sub gprTP_A_B_Axis_Mastered_Enter(sender As Object, e As EventArgs) Handles GprTP_A_B_Axis_CAL.Enter
        Try
            'set the master calibration menu to the flush button
            btnTPUpdate.Enabled = False
            trmReadingW.Enabled = False
            rdoTPACALLO.Enabled = False
            rdoTPBCALLO.Enabled = False
            rdoTPACALLO.Enabled = False
            rdoTPBCALHI.Enabled = False
            rdoTPACALLO.Checked = False
            rdoTPACALLO.Checked = False
            rdoTPBCALLO.Checked = False
            rdoTPBCALHI.Checked = False
            rdoTPZeroPosition.Checked = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only types containing "241" send CAL. Both the flush and gap radios start at the low step.
    ''' </summary>
    Private Sub grpFlushMaster_Enter(sender As Object, e As EventArgs) Handles GrpFlushCAL.Enter
        Try

            'set the master calibration menu to the flush button
            If wirelessArray(3).Contains("241") Then
                Dim commandCALMaster As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(commandCALMaster)
                ControlBox = False 'Disable X button
                trmReadingW.Enabled = False 'Disable trm
                btnFGUpdate.Enabled = False
                rdoFlushCALLO.Checked = True
                rdoGapCALLO.Checked = True


            End If
        Catch ex As Exception
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try

    End Sub
End Class
