' Converts the flush and gap span text boxes between inches and millimetres, and turns clicks on
' the setting controls into shared flags and a serial command. Most handlers return at once while
' _WGaugeEditLoad is True, so setting controls during load triggers no conversion or flag. Each
' conversion parses a box's text, scales it by 25.4, writes the number back as text, then cuts it
' to five characters for millimetres or six for inches unless the result is "0". TPCalcChange
' writes a command through serialCOMDiscover and then waits one second.
Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts by 25.4 only when millimetres is the selected unit, so the boxes are taken to hold
    ''' inches; text that is not a number fails at the implicit String-to-Double conversion.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_Span_241()

        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        If rdoFGUnitsMM.Checked = False Then
            Exit Sub
        End If

        Dim InchWork As Double

        If txtFlushSpan.TextLength <> 0 Then
            InchWork = txtFlushSpan.Text
            ' For example, 0.5 in gives 12.7, which is kept whole; longer results are cut to five characters.
            txtFlushSpan.Text = InchWork * 25.4
            ' The "0" branch leaves the text as it is; any other result is cut, not rounded, so
            ' 1.234 in gives 31.3436 and is shown as "31.34".
            If txtFlushSpan.Text = "0" Then
                txtFlushSpan.Text = txtFlushSpan.Text
            Else
                txtFlushSpan.Text = txtFlushSpan.Text.Substring(0, Math.Min(5, txtFlushSpan.TextLength))
            End If
        End If

        If txtGapSpan.TextLength <> 0 Then
            InchWork = txtGapSpan.Text
            txtGapSpan.Text = InchWork * 25.4
            If txtGapSpan.Text = "0" Then
                txtGapSpan.Text = txtGapSpan.Text
            Else
                txtGapSpan.Text = txtGapSpan.Text.Substring(0, Math.Min(5, txtGapSpan.TextLength))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Assigning the text to an Integer rounds it to a whole number first, using banker's rounding,
    ''' so "2.5" becomes 2 and is shown as "50.8".
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_Span_241()

        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        If rdoFGUnitsMM.Checked = False Then
            Exit Sub
        End If

        Dim InchWork As Integer

        If txtFlushSpan.TextLength <> 0 Then
            InchWork = txtFlushSpan.Text
            txtFlushSpan.Text = InchWork * 25.4
            If txtFlushSpan.Text = "0" Then
                txtFlushSpan.Text = txtFlushSpan.Text
            Else
                txtFlushSpan.Text = txtFlushSpan.Text.Substring(0, Math.Min(5, txtFlushSpan.TextLength))
            End If
        End If

        If txtGapSpan.TextLength <> 0 Then
            InchWork = txtGapSpan.Text
            txtGapSpan.Text = InchWork * 25.4
            If txtGapSpan.Text = "0" Then
                txtGapSpan.Text = txtGapSpan.Text
            Else
                txtGapSpan.Text = txtGapSpan.Text.Substring(0, Math.Min(5, txtGapSpan.TextLength))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Divides by 25.4 only when inches is the selected unit, and keeps six characters, so 10 mm
    ''' gives 0.3937007… and is shown as "0.3937".
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_Span_241()

        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        If rdoFGUnitsInches.Checked = False Then
            Exit Sub
        End If

        Dim MMWork As Double

        If txtFlushSpan.TextLength <> 0 Then
            MMWork = txtFlushSpan.Text
            txtFlushSpan.Text = MMWork / 25.4
            If txtFlushSpan.Text = "0" Then
                txtFlushSpan.Text = txtFlushSpan.Text
            Else
                txtFlushSpan.Text = txtFlushSpan.Text.Substring(0, Math.Min(6, txtFlushSpan.TextLength))
            End If
        End If

        If txtGapSpan.TextLength <> 0 Then
            MMWork = txtGapSpan.Text
            txtGapSpan.Text = MMWork / 25.4
            If txtGapSpan.Text = "0" Then
                txtGapSpan.Text = txtGapSpan.Text
            Else
                txtGapSpan.Text = txtGapSpan.Text.Substring(0, Math.Min(6, txtGapSpan.TextLength))
            End If
        End If

    End Sub

    ''' <summary>
    ''' The text is rounded to a whole number before dividing, so "12.7" becomes 13, which gives
    ''' 0.511811… and is shown as "0.5118".
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_Span_241()

        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        If rdoFGUnitsInches.Checked = False Then
            Exit Sub
        End If

        Dim MMWork As Integer

        If txtFlushSpan.TextLength <> 0 Then
            MMWork = txtFlushSpan.Text
            txtFlushSpan.Text = MMWork / 25.4
            If txtFlushSpan.Text = "0" Then
                txtFlushSpan.Text = txtFlushSpan.Text
            Else
                txtFlushSpan.Text = txtFlushSpan.Text.Substring(0, Math.Min(6, txtFlushSpan.TextLength))
            End If
        End If

        If txtGapSpan.TextLength <> 0 Then
            MMWork = txtGapSpan.Text
            txtGapSpan.Text = MMWork / 25.4
            If txtGapSpan.Text = "0" Then
                txtGapSpan.Text = txtGapSpan.Text
            Else
                txtGapSpan.Text = txtGapSpan.Text.Substring(0, Math.Min(6, txtGapSpan.TextLength))
            End If
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires when the button is checked and when it is cleared, so any change sets
    ''' the flag; nothing here sets it back to False.
    ''' </summary>
    Private Sub rdoTPAudioON_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTPAudioON.CheckedChanged
        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        Buzzer_State_Switch = True
    End Sub

    ''' <summary>
    ''' Any change to this sign button marks the A axis sign setting as changed.
    ''' </summary>
    Private Sub rdoTPPositiveSign_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTPPositiveSign_A.CheckedChanged
        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        Signs_State_Switch_A_Axis = True
    End Sub

    ''' <summary>
    ''' Same as the A axis handler, but for the B axis flag.
    ''' </summary>
    Private Sub rdoTPPositiveSign_B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTPPositiveSign_B.CheckedChanged
        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        Signs_State_Switch_B_Axis = True
    End Sub

    ''' <summary>
    ''' Shares Buzzer_State_Switch with the TP audio button, so a change on either screen sets the
    ''' same flag.
    ''' </summary>
    Private Sub rdoFGAudioON_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFGAudioON.CheckedChanged
        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        Buzzer_State_Switch = True
    End Sub

    ''' <summary>
    ''' Has no load guard, so the flag follows the box even while the form is loading.
    ''' </summary>
    Private Sub chkPushReverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPushReverse.CheckedChanged


        If chkPushReverse.Checked = True Then
            button_State_Switch = True

        Else
            button_State_Switch = False

        End If
    End Sub

    ''' <summary>
    ''' Update stays disabled while zeroing; nothing here enables it again when the button is
    ''' cleared.
    ''' </summary>
    Private Sub rdoZeroPosition_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoZeroPosition.CheckedChanged
        If rdoZeroPosition.Checked = True Then
            btnUpdate.Enabled = False
            Zero_Gauge = True
        Else
            Zero_Gauge = False
        End If
    End Sub

    ''' <summary>
    ''' Also stops the trmReadingW timer; Zero_Gauge is shared with rdoZeroPosition, so whichever of
    ''' the two buttons changed last decides its value.
    ''' </summary>
    Private Sub rdoProbeZeroPosition_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoProbeCALZERO.CheckedChanged
        If rdoProbeCALZERO.Checked = True Then
            btnProbeUpdate.Enabled = False
            trmReadingW.Enabled = False
            Zero_Gauge = True
        Else
            Zero_Gauge = False
        End If
    End Sub

    Private Sub chkTPCalcActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTPCalcActive.CheckedChanged
        If _WGaugeEditLoad = True Then
            Exit Sub
        End If
        TPCalcChange()
    End Sub

    Private Sub TPCalcChange()

        ' While TPFormLoaded is set and the box is checked, the first call only clears
        ' TPFormLoaded and sends nothing; later calls send the command.
        If TPFormLoaded And chkTPCalcActive.Checked = True Then
            TPFormLoaded = False
            Exit Sub
        End If

        If chkTPCalcActive.Checked = True Then
            ActivateTPCalculation = True
            TPCalcSwitchState = True
            ' The command text is built around GageID; the one-second Sleep blocks the calling
            ' thread, which is the form's UI thread when called from the check box handler.
            Dim TPTurnONString As String = "<@:L" & GageID & "08<GAGE,P>"
            serialCOMDiscover.WriteLine(TPTurnONString)
            Threading.Thread.Sleep(1000)
        ElseIf chkTPCalcActive.Checked = False Then
            ActivateTPCalculation = True
            TPCalcSwitchState = True
            Dim TPTurnOffString As String = "<@:L" & GageID & "08<GAGE,P>"
            serialCOMDiscover.WriteLine(TPTurnOffString)
            Threading.Thread.Sleep(1000)
        End If

    End Sub

    Public Sub Set_tool_Tips()

    End Sub


End Class
