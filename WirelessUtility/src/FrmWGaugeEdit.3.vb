Imports System.IO.MemoryStream
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Ports
Imports Infragistics.Win.UltraWinGrid
Imports System.Management
Imports System.Xml.Serialization
Imports System.Threading
Imports System.Windows.Forms

Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the edit panel that matches the model text in wirelessArray(3). It decodes the packed
    ''' configuration character in field 6 into ConfigurationByteArray and scales offsets and spans
    ''' for display. Any exception ends in the Catch, which closes the port and returns to the setup
    ''' form.
    ''' </summary>
    Private Sub LoadGaugeInformation()
        Try
            ' value holds the decoded configuration byte, and interim is the one-bit mask that
            ' walks through it. Every branch that decodes field 6 shares them and sets them afresh
            ' before its loop.
            Dim value, interim As Byte
            ' intboolean is emptied at the top of each loop pass. Inside the loop it therefore
            ' holds a single "0" or "1", which CInt turns into the 0 or 1 stored in the current
            ' slot.
            Dim intboolean As String
            Dim intValue As Integer
            ' loopcount is the ConfigurationByteArray index for the current bit. It runs from 0 to
            ' 7, so the array needs at least eight slots; a shorter array throws into the Catch.
            Dim loopcount As Integer
            ' Branch order matters. "DualSG" is tested before the plain "SG" test, and the exact
            ' "G-200" before the broader "200" test, because Contains would otherwise send those
            ' models to the wrong panel.
            If wirelessArray(3).Contains("DualSG") Then
                ' The DualSG model uses the same model, ID, label, offset, span and timeout boxes
                ' as the plain SG branch. It adds the B axis offset, the B axis bit, the two Dual
                ' flags and a battery query.
                txtGaugeModel.Text = wirelessArray(3)
                ' Only ID "00001" enables the ID box for editing. For any other ID the box keeps
                ' its current enabled state and just shows the ID.
                If wirelessArray(4) = "00001" Then
                    txtWGID.Enabled = True
                    txtWGID.Text = wirelessArray(4)
                Else
                    txtWGID.Text = wirelessArray(4)
                End If
                txtGaugeLabel.Text = wirelessArray(5)
                txtGaugeModel.Enabled = False
                ' The reading timer starts as soon as a model is matched, and the Catch turns it
                ' off again if a later step fails. The G-WHIZ path and a model matched by no
                ' branch never start it here.
                trmReadingW.Enabled = True
                ' Push reverse is checked only when the field is exactly "FALSE". Any other text,
                ' including "TRUE" or an empty string, leaves it unchecked.
                If wirelessArray(7) = "FALSE" Then
                    chkPushReverse.Checked = True
                Else
                    chkPushReverse.Checked = False
                End If
                ' This repeats the outer test, so it always holds here and the decoding below runs
                ' on every DualSG load.
                If wirelessArray(3).Contains("DualSG") Then
                    ' Field 6 carries the configuration as a single character. Asc takes its
                    ' character code (only the first character if there are more), and Hex turns
                    ' it into a literal such as "&H2A" for "*", which CByte parses back to 42. An
                    ' empty field makes Asc throw and a code above 255 makes CByte overflow; both
                    ' go to the Catch.
                    wirelessArray(6) = "&H" + Hex(Asc(CStr(wirelessArray(6))))
                    ' Starting at slot 0 with mask 1 makes slot n hold bit n of the byte. The
                    ' radio blocks below read the slots by index: slot 0 is the unit, 1 audio, 2
                    ' sign, 3 the second axis, and in the TP branch slot 5 the calculation switch.
                    loopcount = 0
                    ' CByte reads the "&H" literal built above as hexadecimal, so wirelessArray(6)
                    ' now holds the hex text of the character code instead of the character. The
                    ' method therefore expects fresh field text in that slot. A second call on the
                    ' same array would take Asc of "&" (38) and decode that instead.
                    value = CByte(wirelessArray(6)) '&H2A
                    interim = 1 'B00000001
                    intboolean = ""
                    ' Each pass writes one bit of value into ConfigurationByteArray as 0 or 1,
                    ' lowest bit first. For value &H2A (binary 00101010), slots 0 to 5 receive 0,
                    ' 1, 0, 1, 0, 1, so unit reads 0, audio 1 and sign 0.
                    While Err.Number = 0
                        intboolean = String.Empty
                        ' value And interim is a Byte that is nonzero only when the masked bit is
                        ' set. If treats any nonzero result as True.
                        If (value And interim) Then
                            intboolean = "1" & intboolean
                            ' Because intboolean was just emptied, CInt sees only "1" here and
                            ' yields exactly 1. The Else arm yields exactly 0 the same way.
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        Else
                            intboolean = "0" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        End If
                        ' The 128 test comes before the doubling because 128 + 128 = 256 does not
                        ' fit in a Byte, and CByte would throw an overflow. The mask goes 1, 2, 4,
                        ' 8, 16, 32, 64, 128.
                        If interim = 128 Then Exit While Else interim = CByte(interim + interim)
                        loopcount = CInt(loopcount + 1)
                    End While
                    If (value And &H8000&) Then
                        intboolean = "1" & intboolean
                    Else
                        intboolean = "0" & intboolean
                    End If
                End If
                ' Bit 0 picks the unit: 1 means millimetres and 0 means inches. The loop writes
                ' only 0 or 1, so one of the two arms always runs and SGFormLoaded always ends
                ' True on a DualSG load.
                If ConfigurationByteArray(0) = 1 Then
                    SGFormLoaded = True
                    ' Not on a Boolean gives -1 or 0 as an Integer, so 1 And Not X is 1 (True)
                    ' when X is unchecked and 0 (False) when X is checked. MM becomes checked only
                    ' when Inches is not already checked. Every option pair below uses the same
                    ' pattern.
                    rdoUnitMM.Checked = CBool(1 And Not rdoUnitInches.Checked)
                    ' The four flags are set in opposite pairs. InchesSealGapSettings is the one
                    ' the offset and span conversions below test. The two Dual flags are set only
                    ' in this DualSG branch.
                    InchesSealGapSettings = False
                    MMSealGapSettings = True
                    MMDualSealGapSettings = True
                    InchesDualSealGapSettings = False
                ElseIf ConfigurationByteArray(0) = 0 Then
                    SGFormLoaded = True
                    rdoUnitInches.Checked = CBool(1 And Not rdoUnitMM.Checked)
                    InchesSealGapSettings = True
                    MMSealGapSettings = False
                    MMDualSealGapSettings = False
                    InchesDualSealGapSettings = True
                End If
                If ConfigurationByteArray(0) = 1 Then
                    rdoUnitMM.Checked = CBool(1 And Not rdoUnitInches.Checked)
                Else
                    rdoUnitInches.Checked = CBool(1 And Not rdoUnitMM.Checked)
                End If
                ' Bit 1 sets the audio pair, bit 2 the sign pair and bit 3 the B axis pair, each
                ' through the same mutual Not pattern.
                If ConfigurationByteArray(1) = 1 Then
                    rdoAudioON.Checked = CBool(1 And Not rdoAudioOFF.Checked)
                Else
                    rdoAudioOFF.Checked = CBool(1 And Not rdoAudioON.Checked)
                End If
                If ConfigurationByteArray(2) = 1 Then
                    rdoPositiveSign.Checked = CBool(1 And Not rdoNegativeSign.Checked)
                Else
                    rdoNegativeSign.Checked = CBool(1 And Not rdoPositiveSign.Checked)
                End If
                ' Bit 3 is read by the DualSG, TP and 241 branches only. The SG and 200 branches
                ' leave it decoded but unused by their radios.
                If ConfigurationByteArray(3) = 1 Then
                    rdoInvert_B_Axis_Plus.Checked = CBool(1 And Not rdoInvert_B_Axis_Neg.Checked)
                Else
                    rdoInvert_B_Axis_Neg.Checked = CBool(1 And Not rdoInvert_B_Axis_Plus.Checked)
                End If
                txtOffset.Text = CStr(wirelessArray(9))
                ' Field values arrive in hundredths, so "1250" shows as 12.5. In inches mode CInt
                ' first rounds the shown value to a whole number, which is then divided by 25.4
                ' and cut to six characters: 12.5 becomes 12 (banker's rounding), and 12 / 25.4
                ' shows as "0.4724". A result shorter than six characters is kept whole. The same
                ' steps repeat for every offset and span below.
                txtOffset.Text = (Convert.ToDouble(wirelessArray(9)) / 100).ToString
                ' InchesSealGapSettings is set from bit 0 above, so the bit decoding must run
                ' before this conversion.
                If InchesSealGapSettings = True Then
                    Dim int As Integer = CInt(txtOffset.Text)
                    txtOffset.Text = CStr(int / 25.4)
                    ' A shown value between -0.5 and 0.5 rounds to 0 in CInt. A field of "40"
                    ' gives 0.4, then 0, then 0 / 25.4 = 0, so the text is exactly "0", and this
                    ' test keeps it as it is instead of cutting it.
                    If txtOffset.Text = "0" Then
                        txtOffset.Text = txtOffset.Text
                    Else
                        ' Math.Min keeps Substring inside the text. A negative field such as
                        ' "-1250" becomes -12.5, then -12 by banker's rounding, then -0.47244…,
                        ' and the cut leaves "-0.472", one digit fewer than the positive value.
                        txtOffset.Text = txtOffset.Text.Substring(0, Math.Min(6, txtOffset.TextLength))
                    End If
                End If
                ' The B axis offset comes from field 14, while the A offset above uses field 9.
                txtOffsetSGB.Text = CStr(wirelessArray(14))
                txtOffsetSGB.Text = (Convert.ToDouble(wirelessArray(14)) / 100).ToString
                If InchesSealGapSettings = True Then
                    ' CInt parses the text in the current culture. It matches the culture ToString
                    ' used just above, so the round trip keeps the decimal separator consistent.
                    Dim int As Integer = CInt(txtOffsetSGB.Text)
                    txtOffsetSGB.Text = CStr(int / 25.4)
                    If txtOffsetSGB.Text = "0" Then
                        txtOffsetSGB.Text = txtOffsetSGB.Text
                    Else
                        txtOffsetSGB.Text = txtOffsetSGB.Text.Substring(0, Math.Min(6, txtOffsetSGB.TextLength))
                    End If
                End If
                txtSpan.Text = CStr(wirelessArray(8))
                ' Span comes from field 8. For example, "5080" shows as 50.8, CInt rounds it to
                ' 51, and 51 / 25.4 = 2.00787… is cut to "2.0078".
                txtSpan.Text = (Convert.ToDouble(wirelessArray(8)) / 100).ToString
                If InchesSealGapSettings = True Then
                    Dim int As Integer = CInt(txtSpan.Text)
                    txtSpan.Text = CStr(int / 25.4)
                    If txtSpan.Text = "0" Then
                        txtSpan.Text = txtSpan.Text
                    Else
                        txtSpan.Text = txtSpan.Text.Substring(0, Math.Min(6, txtSpan.TextLength))
                    End If
                End If
                ' The DualSG layout carries its timeout in field 18.
                txtGageTimeOut.Text = CStr(wirelessArray(18))
                ' These switches are cleared on each DualSG load. This branch alone also clears
                ' Signs_State_SwitchSG_B_Axis.
                Buzzer_State_Switch = False
                Unit_State_Switch = False
                Signs_State_SwitchSG_B_Axis = False
                Signs_State_Switch = False
                ' The battery query uses GageID as it stands when this branch runs. The 150 ms
                ' pause precedes the write, and the 300 ms pause gives the reply time to arrive,
                ' since ReadExisting returns only what is already buffered, possibly an empty or
                ' partial reply.
                Thread.Sleep(150)
                serialCOMDiscover.Write("<@:L" & GageID & "06<BATT>")
                Thread.Sleep(300)
                ' The raw reply is kept in WirelessBATT_DualSG without parsing. No other branch
                ' sends this query or writes this field.
                WirelessBATT_DualSG = serialCOMDiscover.ReadExisting
            ElseIf wirelessArray(3).Equals("G-200") Then
                ' Equals is an exact, case-sensitive match, so "g-200" or "G-200X" does not land
                ' here. This branch never decodes field 6, so ConfigurationByteArray and the probe
                ' radio buttons keep whatever state they had.
                txtProbeLabel2.Text = "N/A"
                txtProbeLabel2.Enabled = False
                txtProbeModel.Enabled = False
                txtProbeModel.Text = wirelessArray(3)
                If wirelessArray(4) = "00001" Then
                    txtProbeWGID.Enabled = True
                    txtProbeWGID.Text = wirelessArray(4)

                Else
                    txtProbeWGID.Text = wirelessArray(4)
                End If
                ' Of all the branches, only this one assigns GageID from field 4.
                GageID = wirelessArray(4)
                trmReadingW.Enabled = True
                ' Only MM200Settings is set here. Inches200Settings keeps its prior value, and
                ' that value alone decides the inch conversion of the offset and span below.
                MM200Settings = True
                ' The offset is field 9 in hundredths, as in the other branches. Whether it is
                ' turned into inches rests only on the carried-over Inches200Settings.
                txtProbeOffset.Text = (Convert.ToDouble(wirelessArray(9)) / 100).ToString
                If Inches200Settings = True Then
                    Dim int As Integer = CInt(txtProbeOffset.Text)
                    txtProbeOffset.Text = CStr(int / 25.4)
                    If txtProbeOffset.Text = "0" Then
                        txtProbeOffset.Text = txtProbeOffset.Text
                    Else
                        txtProbeOffset.Text = txtProbeOffset.Text.Substring(0, Math.Min(6, txtProbeOffset.TextLength))
                    End If
                End If
                ' This model takes its span from field 10 and its timeout from field 11. The other
                ' models use field 8 for span and field 13 or 18 for timeout.
                txtProbeSpan.Text = (Convert.ToDouble(wirelessArray(10)) / 100).ToString
                If Inches200Settings = True Then
                    Dim int As Integer = CInt(txtProbeSpan.Text)
                    txtProbeSpan.Text = CStr(int / 25.4)
                    If txtProbeSpan.Text = "0" Then
                        txtProbeSpan.Text = txtProbeSpan.Text
                    Else
                        txtProbeSpan.Text = txtProbeSpan.Text.Substring(0, Math.Min(6, txtProbeSpan.TextLength))
                    End If
                End If
                ' Timeouts are copied as raw text with no division by 100, unlike offsets and
                ' spans.
                txtProbeTimeout.Text = CStr(wirelessArray(11))
                ' Only the three shared switches are reset here; the per-axis switches used by
                ' other branches keep their values.
                Buzzer_State_Switch = False
                Unit_State_Switch = False
                Signs_State_Switch = False
            ElseIf wirelessArray(3).Contains("SG") Then
                ' This branch runs the DualSG steps without the B axis offset, bit 3, the two Dual
                ' flags and the battery query. It also leaves GageID and _WGaugeEditLoad
                ' unchanged.
                txtGaugeModel.Text = wirelessArray(3)
                If wirelessArray(4) = "00001" Then
                    txtWGID.Enabled = True
                    txtWGID.Text = wirelessArray(4)
                Else
                    txtWGID.Text = wirelessArray(4)
                End If
                txtGaugeLabel.Text = wirelessArray(5)
                txtGaugeModel.Enabled = False
                trmReadingW.Enabled = True
                If wirelessArray(7) = "FALSE" Then
                    chkPushReverse.Checked = True
                Else
                    chkPushReverse.Checked = False
                End If
                ' And binds tighter than Or, and this branch already requires "SG" in the model,
                ' so the condition always holds here.
                If wirelessArray(3).Contains("200") And Not (wirelessArray(3).Contains("200BLE")) Or wirelessArray(3).Contains("SG") Then
                    ' The same eight-bit decode as in the DualSG branch, which also overwrites
                    ' wirelessArray(6) with its hex text.
                    wirelessArray(6) = "&H" + Hex(Asc(CStr(wirelessArray(6))))
                    loopcount = 0
                    value = CByte(wirelessArray(6)) '&H2A
                    interim = 1 'B00000001
                    intboolean = ""
                    While Err.Number = 0
                        intboolean = String.Empty
                        If (value And interim) Then
                            intboolean = "1" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        Else
                            intboolean = "0" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        End If
                        If interim = 128 Then Exit While Else interim = CByte(interim + interim)
                        loopcount = CInt(loopcount + 1)
                    End While

                    If (value And &H8000&) Then
                        intboolean = "1" & intboolean
                    Else
                        intboolean = "0" & intboolean
                    End If

                End If
                ' Here only the two SealGap flags change. MMDualSealGapSettings and
                ' InchesDualSealGapSettings keep whatever the last DualSG load set.
                If ConfigurationByteArray(0) = 1 Then
                    SGFormLoaded = True
                    rdoUnitMM.Checked = CBool(1 And Not rdoUnitInches.Checked)
                    InchesSealGapSettings = False
                    MMSealGapSettings = True
                ElseIf ConfigurationByteArray(0) = 0 Then
                    SGFormLoaded = True
                    rdoUnitInches.Checked = CBool(1 And Not rdoUnitMM.Checked)
                    InchesSealGapSettings = True
                    MMSealGapSettings = False
                End If
                If ConfigurationByteArray(1) = 1 Then
                    rdoAudioON.Checked = CBool(1 And Not rdoAudioOFF.Checked)
                Else
                    rdoAudioOFF.Checked = CBool(1 And Not rdoAudioON.Checked)
                End If
                If ConfigurationByteArray(2) = 1 Then
                    rdoPositiveSign.Checked = CBool(1 And Not rdoNegativeSign.Checked)
                Else
                    rdoNegativeSign.Checked = CBool(1 And Not rdoPositiveSign.Checked)
                End If
                ' The SG layout has a single offset (field 9) and a single span (field 8), both
                ' converted with the same inch rule when bit 0 is 0.
                txtOffset.Text = (Convert.ToDouble(wirelessArray(9)) / 100).ToString
                If InchesSealGapSettings = True Then
                    Dim int As Integer = CInt(txtOffset.Text)
                    txtOffset.Text = CStr(int / 25.4)
                    If txtOffset.Text = "0" Then
                        txtOffset.Text = txtOffset.Text
                    Else
                        txtOffset.Text = txtOffset.Text.Substring(0, Math.Min(6, txtOffset.TextLength))
                    End If
                End If
                ' For example, "254" shows 2.54 in millimetres. In inches, CInt makes it 3, and 3
                ' / 25.4 = 0.11811… is cut to "0.1181".
                txtSpan.Text = (Convert.ToDouble(wirelessArray(8)) / 100).ToString
                If InchesSealGapSettings = True Then
                    Dim int As Integer = CInt(txtSpan.Text)
                    txtSpan.Text = CStr(int / 25.4)
                    If txtSpan.Text = "0" Then
                        txtSpan.Text = txtSpan.Text
                    Else
                        txtSpan.Text = txtSpan.Text.Substring(0, Math.Min(6, txtSpan.TextLength))
                    End If
                End If
                ' In the SG layout the timeout is field 13.
                txtGageTimeOut.Text = CStr(wirelessArray(13))
                Buzzer_State_Switch = False
                Unit_State_Switch = False
                Signs_State_Switch = False
            ElseIf wirelessArray(3).Contains("200") And Not (wirelessArray(3).Contains("200BLE")) Then
                ' This branch receives models containing "200" that are not exactly "G-200" and
                ' contain none of "DualSG", "SG" or "200BLE", for example "G-200X".
                txtProbeModel.Text = wirelessArray(3)
                ' The invert-sign panel is made visible in this branch and in no other branch of
                ' this method.
                PnlInvertSignProbe.Visible = True
                If wirelessArray(4) = "00001" Then
                    txtProbeWGID.Enabled = True
                    txtProbeWGID.Text = wirelessArray(4)
                Else
                    txtProbeWGID.Text = wirelessArray(4)
                End If
                ' Unlike the G-200 branch, the label box here shows field 5 and is left enabled as
                ' it was.
                txtProbeLabel2.Text = wirelessArray(5)
                txtProbeModel.Enabled = False
                trmReadingW.Enabled = True
                lblFormHeaderGauge.Visible = True
                lblFormHeaderGauge.Text = "EVDARIA 200 Wireless Gauge -  " & wirelessArray(4)
                ' This always holds here, because reaching the branch already required "200" in
                ' the model text.
                If wirelessArray(3).Contains("200") Or wirelessArray(3).Contains("SG") Then
                    wirelessArray(6) = "&H" + Hex(Asc(CStr(wirelessArray(6))))
                    loopcount = 0
                    value = CByte(wirelessArray(6)) '&H2A
                    interim = 1 'B00000001
                    intboolean = ""
                    While Err.Number = 0
                        intboolean = String.Empty
                        If (value And interim) Then
                            intboolean = "1" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        Else
                            intboolean = "0" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        End If
                        If interim = 128 Then Exit While Else interim = CByte(interim + interim)
                        loopcount = CInt(loopcount + 1)
                    End While

                    If (value And &H8000&) Then
                        intboolean = "1" & intboolean
                    Else
                        intboolean = "0" & intboolean
                    End If

                End If

                ' The inches test comes first here, but the mapping matches the other branches: 0
                ' is inches and 1 is millimetres. One arm always runs, so P200FormLoaded always
                ' ends True.
                If ConfigurationByteArray(0) = 0 Then ' EQUAL TO INCHES
                    P200FormLoaded = True

                    rdoProbeUnitInches.Checked = CBool(1 And Not rdoProbeUnitMM.Checked)
                    ' The value set here persists on the form and is what a later G-200 load
                    ' reads, since that branch does not set Inches200Settings itself.
                    Inches200Settings = True
                    MM200Settings = False
                ElseIf ConfigurationByteArray(0) = 1 Then
                    P200FormLoaded = True
                    rdoProbeUnitMM.Checked = CBool(1 And Not rdoProbeUnitInches.Checked)
                    Inches200Settings = False
                    MM200Settings = True
                End If

                ' The probe radios use the same mutual Not pattern as the SealGap ones: bit 1
                ' drives the audio pair and bit 2 the sign pair.
                If ConfigurationByteArray(1) = 1 Then
                    rdoProbeAudioON.Checked = CBool(1 And Not rdoProbeAudioOFF.Checked)
                Else : rdoProbeAudioOFF.Checked = CBool(1 And Not rdoProbeAudioON.Checked)
                End If

                If ConfigurationByteArray(2) = 1 Then
                    rdoProbePositiveSign.Checked = CBool(1 And Not rdoProbeNegativeSign.Checked)
                Else : rdoProbeNegativeSign.Checked = CBool(1 And Not rdoProbePositiveSign.Checked)
                End If
                txtProbeOffset.Text = (Convert.ToDouble(wirelessArray(9)) / 100).ToString
                If Inches200Settings = True Then
                    Dim int As Integer = CInt(txtProbeOffset.Text)
                    txtProbeOffset.Text = CStr(int / 25.4)
                    If txtProbeOffset.Text = "0" Then
                        txtProbeOffset.Text = txtProbeOffset.Text
                    Else
                        txtProbeOffset.Text = txtProbeOffset.Text.Substring(0, Math.Min(6, txtProbeOffset.TextLength))
                    End If
                End If
                ' The span of this layout is field 8. For example, "12700" shows 127, and in
                ' inches 127 / 25.4 is exactly 5, so CStr gives "5", which is shorter than six
                ' characters and kept whole.
                txtProbeSpan.Text = (Convert.ToDouble(wirelessArray(8)) / 100).ToString
                If Inches200Settings = True Then
                    Dim int As Integer = CInt(txtProbeSpan.Text)
                    txtProbeSpan.Text = CStr(int / 25.4)
                    If txtProbeSpan.Text = "0" Then
                        txtProbeSpan.Text = txtProbeSpan.Text
                    Else
                        txtProbeSpan.Text = txtProbeSpan.Text.Substring(0, Math.Min(6, txtProbeSpan.TextLength))
                    End If
                End If
                ' The timeout of this layout is field 13, while the G-200 branch takes it from
                ' field 11.
                txtProbeTimeout.Text = CStr(wirelessArray(13))
                Buzzer_State_Switch = False
                Unit_State_Switch = False
                Signs_State_Switch = False
                ' _WGaugeEditLoad is cleared in the 200, TP and 241 branches. The DualSG, SG,
                ' G-200 and G-WHIZ paths leave it unchanged.
                _WGaugeEditLoad = False
                lblFormHeaderGauge.Visible = True
                ' This replaces the header text set at the top of the branch, so the label
                ' finishes showing this text with the ID from field 4.
                lblFormHeaderGauge.Text = "EVDARIA SealGap Wireless Gauge -  " & wirelessArray(4)
            ElseIf wirelessArray(3).Contains("TP") Then
                ' A model reaches this branch when it contains "TP" and matched none of the tests
                ' above. A model containing both "TP" and "241" is therefore handled here, not by
                ' the 241 branch.
                txtTPModel.Enabled = False
                trmReadingW.Enabled = True
                txtTPModel.Enabled = False
                txtTPModel.Text = wirelessArray(3)
                If wirelessArray(4) = "00001" Then
                    txtTPWGID.Enabled = True
                    txtTPWGID.Text = wirelessArray(4)
                Else
                    txtTPWGID.Text = wirelessArray(4)
                End If
                ' The TP label shows field 5, and the ID box follows the same "00001" rule as the
                ' other layouts.
                txtTPLabel.Text = wirelessArray(5)
                ' This repeats the branch test, so the decode always runs for a TP model.
                If wirelessArray(3).Contains("TP") Then
                    wirelessArray(6) = "&H" + Hex(Asc(CStr(wirelessArray(6))))
                    loopcount = 0
                    value = CByte(wirelessArray(6)) '&H2A
                    interim = 1 'B00000001
                    intboolean = ""
                    While Err.Number = 0
                        intboolean = String.Empty
                        If (value And interim) Then
                            intboolean = "1" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        Else
                            intboolean = "0" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        End If
                        If interim = 128 Then Exit While Else interim = CByte(interim + interim)
                        loopcount = CInt(loopcount + 1)
                    End While

                    If (value And &H8000&) Then
                        intboolean = "1" & intboolean
                    Else
                        intboolean = "0" & intboolean
                    End If

                End If
                If ConfigurationByteArray(0) = 1 Then
                    ' TPFormLoaded set here is only provisional. Bit 5 below decides its final
                    ' value.
                    TPFormLoaded = True
                    rdoTPUnitsMM.Checked = CBool(1 And Not rdoTPUnitInches.Checked)
                    InchesTPSettings = False
                    MMTPSettings = True
                ElseIf ConfigurationByteArray(0) = 0 Then
                    TPFormLoaded = True
                    rdoTPUnitInches.Checked = CBool(1 And Not rdoTPUnitsMM.Checked)
                    InchesTPSettings = True
                    MMTPSettings = False
                End If
                If ConfigurationByteArray(1) = 1 Then
                    rdoTPAudioON.Checked = CBool(1 And Not rdoTPAudioOFF.Checked)
                Else
                    rdoTPAudioOFF.Checked = CBool(1 And Not rdoTPAudioON.Checked)
                End If
                If ConfigurationByteArray(2) = 1 Then
                    rdoTPPositiveSign_A.Checked = CBool(1 And Not rdoTPNegativeSign_A.Checked)
                Else
                    rdoTPNegativeSign_A.Checked = CBool(1 And Not rdoTPPositiveSign_A.Checked)
                End If
                ' Bit 3 drives the B axis sign pair in this branch. Among the higher bits, only
                ' bit 5 is read by this method, and only here.
                If ConfigurationByteArray(3) = 1 Then
                    rdoTPPositiveSign_B.Checked = CBool(1 And Not rdoTPNegativeSign_B.Checked)
                Else
                    rdoTPNegativeSign_B.Checked = CBool(1 And Not rdoTPPositiveSign_B.Checked)
                End If
                ' Bit 5 decides TPFormLoaded last: when it is 0 it clears the True set by the unit
                ' bit above, so moving this block earlier would change the final flag.
                If ConfigurationByteArray(5) = 1 Then
                    TPFormLoaded = True
                    ' ActivateTPCalculation always matches the checkbox state set beside it, since
                    ' both come from bit 5.
                    chkTPCalcActive.Checked = True
                    ActivateTPCalculation = True
                ElseIf ConfigurationByteArray(5) = 0 Then
                    TPFormLoaded = False
                    chkTPCalcActive.Checked = False
                    ActivateTPCalculation = False
                End If
                ' The A axis offset is field 9, scaled from hundredths and converted to inches
                ' when bit 0 is 0.
                txtTPOffsetA.Text = (Convert.ToDouble(wirelessArray(9)) / 100).ToString
                If InchesTPSettings = True Then
                    Dim int As Integer = CInt(txtTPOffsetA.Text)
                    txtTPOffsetA.Text = CStr(int / 25.4)
                    If txtTPOffsetA.Text = "0" Then
                        txtTPOffsetA.Text = txtTPOffsetA.Text
                    Else
                        txtTPOffsetA.Text = txtTPOffsetA.Text.Substring(0, Math.Min(6, txtTPOffsetA.TextLength))
                    End If
                End If
                ' The B axis reads its offset from field 14 and, below, its span from field 13.
                ' The A axis uses fields 9 and 8.
                txtTPOffsetB.Text = (Convert.ToDouble(wirelessArray(14)) / 100).ToString
                If InchesTPSettings = True Then
                    Dim int As Integer = CInt(txtTPOffsetB.Text)
                    txtTPOffsetB.Text = CStr(int / 25.4)
                    If txtTPOffsetB.Text = "0" Then
                        txtTPOffsetB.Text = txtTPOffsetB.Text
                    Else
                        txtTPOffsetB.Text = txtTPOffsetB.Text.Substring(0, Math.Min(6, txtTPOffsetB.TextLength))
                    End If
                End If
                ' The A axis span is field 8. For example, "2540" shows 25.4, CInt makes 25 in
                ' inches mode, and 25 / 25.4 = 0.98425… is cut to "0.9842".
                txtTPASpan.Text = (Convert.ToDouble(wirelessArray(8)) / 100).ToString
                If InchesTPSettings = True Then
                    Dim int As Integer = CInt(txtTPASpan.Text)
                    txtTPASpan.Text = CStr(int / 25.4)
                    If txtTPASpan.Text = "0" Then
                        txtTPASpan.Text = txtTPASpan.Text
                    Else
                        txtTPASpan.Text = txtTPASpan.Text.Substring(0, Math.Min(6, txtTPASpan.TextLength))
                    End If
                End If
                ' The B axis span is field 13. A negative field such as "-250" shows -2.5; CInt
                ' rounds it to -2 (banker's rounding), and -2 / 25.4 = -0.07874… is cut to
                ' "-0.078".
                txtTPBSpan.Text = (Convert.ToDouble(wirelessArray(13)) / 100).ToString
                If InchesTPSettings = True Then
                    Dim int As Integer = CInt(txtTPBSpan.Text)
                    txtTPBSpan.Text = CStr(int / 25.4)
                    If txtTPBSpan.Text = "0" Then
                        txtTPBSpan.Text = txtTPBSpan.Text
                    Else
                        txtTPBSpan.Text = txtTPBSpan.Text.Substring(0, Math.Min(6, txtTPBSpan.TextLength))
                    End If
                End If
                ' The TP timeout is field 18, copied as raw text.
                txtTPTimeout.Text = CStr(wirelessArray(18))
                Buzzer_State_Switch = False
                Unit_State_Switch = False
                ' The TP layout resets its two per-axis sign switches instead of
                ' Signs_State_Switch.
                Signs_State_Switch_A_Axis = False
                Signs_State_Switch_B_Axis = False
                lblFormHeaderGauge.Visible = True
                _WGaugeEditLoad = False
                lblFormHeaderGauge.Text = "EVDARIA TP Wireless Gauge -  " & wirelessArray(4)
            ElseIf wirelessArray(3).Contains("241") Then
                ' A model reaches this branch when it contains "241" and matched none of the tests
                ' above.
                txtFGModel.Text = wirelessArray(3)
                If wirelessArray(4) = "00001" Then
                    txtFGWGID.Enabled = True
                    txtFGWGID.Text = wirelessArray(4)
                Else
                    txtFGWGID.Text = wirelessArray(4)
                End If
                txtFGLabel.Text = wirelessArray(5)
                txtTPModel.Enabled = False
                trmReadingW.Enabled = True
                txtFGModel.Enabled = False
                ' This repeats the branch test, so the decode always runs for a 241 model.
                If wirelessArray(3).Contains("241") Then
                    wirelessArray(6) = "&H" + Hex(Asc(CStr(wirelessArray(6))))
                    loopcount = 0
                    value = CByte(wirelessArray(6)) '&H2A
                    interim = 1 'B00000001
                    intboolean = ""
                    While Err.Number = 0
                        intboolean = String.Empty
                        If (value And interim) Then
                            intboolean = "1" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        Else
                            intboolean = "0" & intboolean
                            intValue = CInt(intboolean)
                            ConfigurationByteArray(loopcount) = intValue
                        End If
                        If interim = 128 Then Exit While Else interim = CByte(interim + interim)
                        loopcount = CInt(loopcount + 1)
                    End While

                    If (value And &H8000&) Then
                        intboolean = "1" & intboolean
                    Else
                        intboolean = "0" & intboolean
                    End If

                End If
                ' Bit 0 sets the unit as elsewhere and P241FormLoaded always ends True. Bits 2 and
                ' 3 then drive the flush sign pair and the gap sign pair.
                If ConfigurationByteArray(0) = 1 Then
                    P241FormLoaded = True
                    rdoFGUnitsMM.Checked = CBool(1 And Not rdoFGUnitsInches.Checked)
                    Inches241Settings = False
                    MM241Settings = True
                ElseIf ConfigurationByteArray(0) = 0 Then
                    P241FormLoaded = True
                    rdoFGUnitsInches.Checked = CBool(1 And Not rdoFGUnitsMM.Checked)
                    Inches241Settings = True
                    MM241Settings = False
                End If
                If ConfigurationByteArray(1) = 1 Then
                    rdoFGAudioON.Checked = CBool(1 And Not rdoFGAudioOFF.Checked)
                Else
                    rdoFGAudioOFF.Checked = CBool(1 And Not rdoFGAudioON.Checked)
                End If
                If ConfigurationByteArray(2) = 1 Then
                    rdoFlushPositiveSign.Checked = CBool(1 And Not rdoFlushNegativeSign.Checked)
                Else
                    rdoFlushNegativeSign.Checked = CBool(1 And Not rdoFlushPositiveSign.Checked)
                End If
                If ConfigurationByteArray(3) = 1 Then
                    rdoGapPositiveSign.Checked = CBool(1 And Not rdoGapNegativeSign.Checked)
                Else
                    rdoGapNegativeSign.Checked = CBool(1 And Not rdoGapPositiveSign.Checked)
                End If
                ' The flush offset is field 9, scaled from hundredths, and turned into inches only
                ' when Inches241Settings is True.
                txtOffsetFlush.Text = (Convert.ToDouble(wirelessArray(9)) / 100).ToString
                If Inches241Settings = True Then
                    Dim int As Integer = CInt(txtOffsetFlush.Text)
                    txtOffsetFlush.Text = CStr(int / 25.4)
                    If txtOffsetFlush.Text = "0" Then
                        txtOffsetFlush.Text = txtOffsetFlush.Text
                    Else
                        txtOffsetFlush.Text = txtOffsetFlush.Text.Substring(0, Math.Min(6, txtOffsetFlush.TextLength))
                    End If
                End If
                ' The gap values read offset from field 14 and span from field 13. The flush
                ' values use fields 9 and 8.
                txtOffsetGap.Text = (Convert.ToDouble(wirelessArray(14)) / 100).ToString
                If Inches241Settings = True Then
                    Dim int As Integer = CInt(txtOffsetGap.Text)
                    txtOffsetGap.Text = CStr(int / 25.4)
                    If txtOffsetGap.Text = "0" Then
                        txtOffsetGap.Text = txtOffsetGap.Text
                    Else
                        txtOffsetGap.Text = txtOffsetGap.Text.Substring(0, Math.Min(6, txtOffsetGap.TextLength))
                    End If
                End If
                ' The flush span is field 8. For example, "1250" shows 12.5, and in inches CInt
                ' makes 12, giving "0.4724".
                txtFlushSpan.Text = (Convert.ToDouble(wirelessArray(8)) / 100).ToString
                If Inches241Settings = True Then
                    Dim int As Integer = CInt(txtFlushSpan.Text)
                    txtFlushSpan.Text = CStr(int / 25.4)
                    If txtFlushSpan.Text = "0" Then
                        txtFlushSpan.Text = txtFlushSpan.Text
                    Else
                        txtFlushSpan.Text = txtFlushSpan.Text.Substring(0, Math.Min(6, txtFlushSpan.TextLength))
                    End If
                End If
                ' The gap span is field 13, converted with the same rule as the other 241 values.
                txtGapSpan.Text = (Convert.ToDouble(wirelessArray(13)) / 100).ToString
                If Inches241Settings = True Then
                    Dim int As Integer = CInt(txtGapSpan.Text)
                    txtGapSpan.Text = CStr(int / 25.4)
                    If txtGapSpan.Text = "0" Then
                        txtGapSpan.Text = txtGapSpan.Text
                    Else
                        txtGapSpan.Text = txtGapSpan.Text.Substring(0, Math.Min(6, txtGapSpan.TextLength))
                    End If
                End If
                ' The 241 timeout is field 18, copied as raw text.
                txtFGTimeOut.Text = CStr(wirelessArray(18))
                Buzzer_State_Switch = False
                Unit_State_Switch = False
                ' The 241 layout resets its flush and gap sign switches instead of
                ' Signs_State_Switch.
                Signs_State_Switch_Flush = False
                Signs_State_Switch_Gap = False
                _WGaugeEditLoad = False
                lblFormHeaderGauge.Visible = True
                lblFormHeaderGauge.Text = "EVDARIA 241 Wireless Gauge -  " & wirelessArray(4)
            ElseIf Not wirelessArray(3).Contains("200BLE") Then
                ' The G-WHIZ marker is looked for in wirelessArray(9), but every value below comes
                ' from WirelessArrayGWHIZ.
                If wirelessArray(9).Contains("G-WHIZ") Then
                    loopcount = 0
                    ' This path reads no configuration bits, sets no unit flags and leaves the
                    ' reading timer as it was. The boxes are filled straight from fields 3, 4, 5
                    ' and 21 of WirelessArrayGWHIZ.
                    txtGaugeModelGWHIZ.Text = WirelessArrayGWHIZ(3)
                    txtIDGWHIZ.Text = WirelessArrayGWHIZ(4)
                    txtGaugeLabelGWHIZ.Text = WirelessArrayGWHIZ(5)
                    txtGaugeModelGWHIZ.Enabled = False
                    ' The G-WHIZ timeout is field 21 of its own array, copied as text.
                    txtTimeOutGWHIZ.Text = WirelessArrayGWHIZ(21)
                    ' Only "m" and "e" map to a unit text; any other value leaves cmbVelUnits as
                    ' it was.
                    If WirelessArrayGWHIZ(6) = "m" Then
                        cmbVelUnits.Text = "m/sec(m)"
                    ElseIf WirelessArrayGWHIZ(6) = "e" Then
                        cmbVelUnits.Text = "fps(e)"
                    End If
                    If WirelessArrayGWHIZ(7) = "m" Then
                    ElseIf WirelessArrayGWHIZ(7) = "e" Then
                    End If
                    ' Only "w", "v" and "f" map to a parameter text; any other value leaves
                    ' cmbParameters as it was.
                    If WirelessArrayGWHIZ(8) = "w" Then
                        cmbParameters.Text = "Work(w)"
                    ElseIf WirelessArrayGWHIZ(8) = "v" Then
                        cmbParameters.Text = "Velocity(v)"
                    ElseIf WirelessArrayGWHIZ(8) = "f" Then
                        cmbParameters.Text = "Force(f)"
                    End If
                    Thread.Sleep(500)
                    ' Fields 24 and 25 must each hold at least five characters, since positions 0,
                    ' 2, 3 and 4 are read. A shorter field throws and ends in the Catch. Every
                    ' branch below only pauses, so this block holds the calling thread for about
                    ' 5.5 s, or 6 s when parm7(0) is "0".
                    Dim parm6 As Char() = WirelessArrayGWHIZ(24).ToCharArray
                    ' Field 25 is split the same way as field 24. Both arrays are read only at
                    ' positions 0, 2, 3 and 4.
                    Dim parm7 As Char() = WirelessArrayGWHIZ(25).ToCharArray
                    Thread.Sleep(500)
                    If parm6(0) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    If parm6(2) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    If parm6(3) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    If parm6(4) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    Thread.Sleep(500)
                    If parm7(0) = "0" Then
                        Thread.Sleep(500)
                    End If
                    If parm7(2) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    If parm7(3) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    If parm7(4) = "0" Then
                        Thread.Sleep(500)
                    Else
                        Thread.Sleep(500)
                    End If
                    Thread.Sleep(500)
                Else
                    ' When field 9 lacks the marker, only this message appears. The Catch is not
                    ' entered, so the port is not closed here, the form stays open and no controls
                    ' change.
                    MessageBox.Show("Did Not Receive the Correct Parameter values. Please select the Gauge Type in the Grid Again.", "EVDARIA Corporation Valid Gauge types.")
                End If
            End If
        Catch ex As Exception
            ' On any failure the reading timer is stopped and the port closed before the setup
            ' form is shown and this form closes. Both update flags are set to True even though
            ' loading failed.
            trmReadingW.Enabled = False
            ' The port is closed before the setup form is shown, so that form can use it again.
            serialCOMDiscover.Close()
            ' My.Forms gives the default FrmWSetup instance, so the same setup form is shown again
            ' rather than a new one.
            My.Forms.FrmWSetup.Show()
            _Updated_Gauge = True
            _GaugeUpdated = True
            ' Me.Close runs last, after the setup form is already visible and both flags are set.
            Me.Close()
        End Try
    End Sub

End Class
