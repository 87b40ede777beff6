' Runs the step-by-step calibration of wireless gauges from this edit form, and converts probe and
' SG offset and span text between inches and millimetres. Each Sample button click performs one
' step of a low, high, then zero (master) sequence. The checked radio button names the current
' step. The handler writes a command built from GageID to serialCOMDiscover, waits, reads the
' reply with ReadExisting, then checks the next step's radio so the next click continues.
' WirelessArray(3) holds the device type text that picks the branch and radio set. The reading
' timer trmReadingW is stopped during steps and restarted when a sequence ends or an exception is
' caught. Finishing a sequence sets shared flags such as ALL_Gage_Calibration_Steps_Good,
' Cal_Completed and the _Confirm flags. The unit radio handlers choose an integer or decimal
' conversion routine by whether the text has a decimal point, and _WGaugeEditLoad and SGFormLoaded
' hold the conversions back around form load.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports System.Management
Imports System.Threading.Thread
Imports System.IO.Ports
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Security
Imports System.Data
Imports System.Diagnostics.PerformanceCounter

Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

#Region "Gauge Master"
    ''' <summary>
    ''' Runs each time focus enters the gap calibration group, not just once, so re-entering the
    ''' group sends the CAL command again. It also stops live readings and the update button,
    ''' removes the title-bar control box, and checks the LOW radio of both the flush and gap sets
    ''' so btnFGSample_Click starts at the low step.
    ''' </summary>
    Private Sub grpGAPMaster_Enter(sender As Object, e As EventArgs) Handles GrpGapCAL.Enter
        Try
            ' Contains matches anywhere in the type text, so any type with "241" in it qualifies.
            If WirelessArray(3).Contains("241") Then
                Dim zero As String = "<@:L" & GageID & "05<CAL>"
                serialCOMDiscover.WriteLine(zero)
                ControlBox = False
                trmReadingW.Enabled = False
                btnFGUpdate.Enabled = False
                rdoFlushCALLO.Checked = True
                rdoGapCALLO.Checked = True
            End If
        Catch ex As Exception
            ' Only this message is shown. Controls the Try would have set after the failing call
            ' keep their previous state.
            MessageBox.Show("Calibration could not be started. Please check the gauge connection and try again.", "Calibration Not Started")
        End Try

    End Sub
    ''' <summary>
    ''' Selecting the zero-position radio and stopping readings lets btnFGSample_Click take its
    ''' rdoFGZeroPosition branch when no flush step radio is checked. Exceptions here are ignored.
    ''' </summary>
    Private Sub rdoFGZeroPosition_Enter(sender As Object, e As EventArgs) Handles rdoFGZeroPosition.Enter 'Series Checkbox Master Gauging
        Try
            If WirelessArray(3).Contains("241") Then
                rdoFGZeroPosition.Checked = True
                trmReadingW.Enabled = False
                btnFGUpdate.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Sample  "  ' All Sample Button Click Events Here. btnSample, btn200Probe, btnTP
    ''' <summary>
    ''' One click performs one calibration step. The DualSG test must come before the SG test
    ''' because "DualSG" also contains "SG"; in the other order, dual gauges would run the
    ''' single-axis branch. Dual gauges move the A and B axis radio sets together.
    ''' </summary>
    Private Sub btnSample_Click(sender As Object, e As EventArgs) Handles btnSample.Click

        Try
            If WirelessArray(3).Contains("DualSG") Then

                ' Low step: the all-good flag stays False until zero completes. Exit Sub leaves
                ' readings stopped and both axes on HIGH, so the next click sends HIGH.
                If rdoCALLO.Checked Or rdoAxis_B_CALLO.Checked Then
                    ALL_Gage_Calibration_Steps_Good = False
                    Dim CalX As String = "<@:L" & GageID & "05<LOW>"
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(300)
                    rdoCALHI.Checked = True
                    rdoAxis_B_CALHI.Checked = True
                    Exit Sub

                ElseIf rdoCALHI.Checked Or rdoAxis_B_CALHI.Checked Then
                    ' High step. The reply must equal the bad-cal text exactly; any other text,
                    ' including an empty buffer, moves both axes on to zero.
                    Dim CalX As String = "<@:L" & GageID & "06<HIGH>"
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(300)
                    ' ReadExisting returns only what has already arrived, without waiting, so the
                    ' Sleep before it is the only time the gauge gets to answer.
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    If raw = "BAD CAL - recal required" Then
                        rdoCALLO.Checked = True
                        rdoAxis_B_CALLO.Checked = True
                        ' Both axes go back to LOW and focus returns to the calibration group for
                        ' a fresh start.
                        GrpSGCalibration.Select()
                        Exit Sub
                    Else
                        rdoZeroPosition.Checked = True
                        rdoAxis_B_CALZERO.Checked = True
                        Exit Sub
                    End If
                ElseIf rdoZeroPosition.Checked Or rdoAxis_B_CALZERO.Checked Then
                    ' Zero step: reading the reply removes it from the receive buffer, but its
                    ' text is not checked before the sequence is marked good.
                    Dim CalX As String = "<@:L" & GageID & "06<ZERO>"

                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(150)
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    ALL_Gage_Calibration_Steps_Good = True
                    ControlBox = True

                ElseIf rdoZeroPosition.Checked Then
                    Dim CalX As String = "<@:L" & GageID & "06<ZERO>"
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(150)
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    rdoZeroPosition.Checked = False
                    ALL_Gage_Calibration_Steps_Good = True
                    ControlBox = True

                End If
                ' Shared tail for every DualSG path that didn't exit. It also runs when no step
                ' radio was checked, and then no command has been sent.
                Cal_Completed = True
                trmReadingW.Enabled = True
                btnUpdate.Enabled = True
                rdoZeroPosition.Checked = False
                rdoAxis_B_CALZERO.Checked = False

            ElseIf WirelessArray(3).Contains("SG") Then

                'G-SG-1 'G-SGW-3000 'G-SG-B 'G-SG-8 'G-SGW-8000 'G-200SG-4 'G-200Plug SG 'G-SG1000/2000

                If rdoCALLO.Checked Then
                    ' The single-SG sequence keeps the order by leaving only the next step's radio
                    ' enabled; after LOW, only HIGH is usable.
                    rdoCALLO.Enabled = True
                    Dim CalX As String = "<@:L" & GageID & "05<LOW>"
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(500)
                    rdoCALHI.Enabled = True
                    rdoCALHI.Checked = True
                    rdoCALLO.Enabled = False
                    Exit Sub
                ElseIf rdoCALHI.Checked Then
                    ' Here the all-good flag is cleared at the high step, not at the low step as
                    ' in the dual branch.
                    ALL_Gage_Calibration_Steps_Good = False
                    Dim CalX As String = "<@:L" & GageID & "06<HIGH>"
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(500)
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    ' On a bad span, LOW is re-enabled but HIGH stays checked and enabled, so the
                    ' next click repeats HIGH unless LOW is selected first.
                    If raw = "BAD CAL - recal required" Then
                        rdoCALLO.Enabled = True
                        GrpSGCalibration.Select()
                        Exit Sub
                    Else
                        rdoCALHI.Checked = False
                        rdoCALHI.Enabled = False
                        rdoZeroPosition.Enabled = True
                        rdoZeroPosition.Checked = True
                        Exit Sub
                    End If
                Else
                    ' Zero step. "master out of range" re-enables LOW and stops. An empty reply
                    ' completes the sequence and re-enables all three step radios. Any other reply
                    ' skips both and falls to the tail, so Cal_Completed is set while
                    ' ALL_Gage_Calibration_Steps_Good keeps its earlier value.
                    If rdoZeroPosition.Checked Then
                        Dim CalX As String = "<@:L" & GageID & "06<ZERO>"
                        serialCOMDiscover.WriteLine(CalX)

                        Sleep(500)
                        Dim raw As String = serialCOMDiscover.ReadExisting
                        If raw = "master out of range" Then
                            rdoCALLO.Enabled = True
                            GrpSGCalibration.Select()
                        End If

                        If raw = "master out of range" Then
                            Exit Sub
                        End If

                        If raw = String.Empty Then

                            ControlBox = True
                            ALL_Gage_Calibration_Steps_Good = True
                            rdoCALHI.Enabled = True
                            rdoCALLO.Enabled = True
                            rdoZeroPosition.Enabled = True

                        End If

                    ElseIf Zero_Gauge = True Then
                        ' Zero-only request outside the sequence. Zero_Gauge is consumed so a
                        ' later click doesn't zero again, and the mode radio returns to normal.
                        ' The reply is read but not checked.
                        Dim CalX As String = "<@:L" & GageID & "06<ZERO>"
                        serialCOMDiscover.WriteLine(CalX)
                        Zero_Gauge = False
                        Sleep(500)
                        Dim raw As String = serialCOMDiscover.ReadExisting
                        RdoSGNormal.Checked = True
                    End If

                End If
                ' Tail for SG paths that didn't exit. Unlike the dual tail, it leaves
                ' rdoAxis_B_CALZERO alone.
                Cal_Completed = True
                trmReadingW.Enabled = True
                btnUpdate.Enabled = True
                rdoZeroPosition.Checked = False
            End If
        Catch ex As Exception
            ' Readings restart and the exception text goes to the status label. The step radios
            ' stay where they were, so the same step can be retried.
            trmReadingW.Enabled = True
            lblGaugeEditScreenPageStatusText.Visible = True
            lblGaugeEditScreenPageStatusText.Text = ex.Message
            ' Any exception during the sequence sends <BREAK> to a gauge whose port is open. Write
            ' adds no line terminator, unlike the WriteLine calls.
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Write("<@:L" & GageID & "07<BREAK>")
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Same step-per-click pattern for 200 probes. The exact Equals("G-200") test must precede
    ''' Contains("200"), since "G-200" also contains "200". The two-second sleep runs on the UI
    ''' thread with readings stopped, before any step.
    ''' </summary>
    Private Sub btn200Sample_Click(sender As Object, e As EventArgs) Handles btn200Sample.Click

        Try
            trmReadingW.Enabled = False
            Sleep(2000)

            If WirelessArray(3).Equals("G-200") Then 'G-200 Wireless

                ' _ConfirmCalibratedG200 stays False for the whole click and is set True only at
                ' the end. Every early exit leaves it False.
                _ConfirmCalibratedG200 = False

                If rdoProbeCALLO.Checked Then
                    Dim CalX As String = "<@:L" & GageID & "05<LOW>"
                    ALL_Gage_Calibration_Steps_Good = False
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(300)


                    rdoProbeCALHI.Checked = True
                    Exit Sub


                ElseIf rdoProbeCALHI.Checked Then
                    Dim CalX As String = "<@:L" & GageID & "06<HIGH>"

                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(300)
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    ' On a bad span HIGH stays checked, so the next click sends HIGH again.
                    If raw = "BAD CAL - recal required" Then
                        Exit Sub
                    Else
                        rdoProbeCALZERO.Checked = True
                        Exit Sub

                    End If
                Else
                    ' The G-200 zero step uses rdoProbeCALZERO; the 200 branch below uses
                    ' rdoProbeCALMASTER instead.
                    If rdoProbeCALZERO.Checked Then
                        Dim CalX As String = "<@:L" & GageID & "06<ZERO>"

                        serialCOMDiscover.WriteLine(CalX)
                        Sleep(300)
                        Dim raw As String = serialCOMDiscover.ReadExisting
                    ElseIf Zero_Gauge = True Then
                        ' Zero_Gauge path writes ZERO without waiting or reading a reply, marks
                        ' _ConfirmZeroG200 and returns the mode radio to normal.
                        Dim CalX As String = "<@:L" & GageID & "06<ZERO>"

                        serialCOMDiscover.WriteLine(CalX)
                        _ConfirmZeroG200 = True
                        Zero_Gauge = False
                        rdoNormal.Checked = True
                    Else
                        ' No step selected: nothing is sent and the completion flags below are not
                        ' set.
                        Exit Sub
                    End If

                End If

                ' Both the zero step and the Zero_Gauge path end here, so a standalone zero also
                ' sets ALL_Gage_Calibration_Steps_Good and _ConfirmCalibratedG200.
                ALL_Gage_Calibration_Steps_Good = True
                trmReadingW.Enabled = True
                btnProbeUpdate.Enabled = True
                rdoProbeCALZERO.Checked = False

                _ConfirmCalibratedG200 = True
                ControlBox = True

            ElseIf WirelessArray(3).Contains("200") Then '200 Wireless
                ' Works like the G-200 path, but each step also writes a prompt to the status
                ' label.
                _ConfirmCalibrated200 = False


                If rdoProbeCALLO.Checked Then
                    Dim CalX As String = "<@:L" & GageID & "05<LOW>"
                    ALL_Gage_Calibration_Steps_Good = False

                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(300)

                    lblGaugeEditScreenPageStatusText.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "Low Position valid...Please move to High Position"

                    rdoProbeCALHI.Checked = True
                    Exit Sub


                ElseIf rdoProbeCALHI.Checked Then

                    Dim CalX As String = "<@:L" & GageID & "06<HIGH>"
                    serialCOMDiscover.WriteLine(CalX)
                    Sleep(300)
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    If raw = "BAD CAL - recal required" Then
                        lblGaugeEditScreenPageStatusText.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "CAL INVALID Calibration Span not met - Please Re-CAL Low Position"
                        GrpProbeCAL.Select()
                        Exit Sub
                    Else
                        lblGaugeEditScreenPageStatusText.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "High Position valid...Please move to Master Position"
                        rdoProbeCALMASTER.Checked = True
                        Exit Sub

                    End If
                Else

                    ' The master radio is this branch's zero step. Its reply is read but not
                    ' checked.
                    If rdoProbeCALMASTER.Checked Then
                        Dim CalX As String = "<@:L" & GageID & "06<ZERO>"
                        serialCOMDiscover.WriteLine(CalX)
                        Sleep(300)
                        Dim raw As String = serialCOMDiscover.ReadExisting

                    ElseIf Zero_Gauge = True Then
                        ' The standalone zero waits 500 ms but reads nothing, so any reply stays
                        ' in the buffer until the next ReadExisting.
                        Dim CalX As String = "<@:L" & GageID & "06<ZERO>"
                        serialCOMDiscover.WriteLine(CalX)

                        Sleep(500)
                        Zero_Gauge = False
                        _ConfirmZero200 = True
                        rdoNormal.Checked = True

                    Else
                        ' Readings restart before leaving when no step is selected.
                        trmReadingW.Enabled = True
                        Exit Sub
                    End If

                End If
                ' The tail clears both rdoProbeCALZERO and rdoProbeCALMASTER. The Sleep only
                ' delays the completion message.
                ALL_Gage_Calibration_Steps_Good = True
                btnProbeUpdate.Enabled = True
                trmReadingW.Enabled = True
                rdoProbeCALZERO.Checked = False
                _ConfirmCalibrated200 = True
                rdoProbeCALMASTER.Checked = False
                ControlBox = True
                rdoProbeCALMASTER.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft

                lblGaugeEditScreenPageStatusText.Visible = True
                Sleep(300)
                lblGaugeEditScreenPageStatusText.Text = "200 Probe Mastered......... Calibration Complete"

            End If
        Catch ex As Exception
            trmReadingW.Enabled = True
            lblGaugeEditScreenPageStatusText.Visible = True
            lblGaugeEditScreenPageStatusText.Text = ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Touch-probe calibration runs per axis. Cal_B_Axis picks the B (Y) or the A (X) radio set,
    ''' each with LOW then HIGH, and a shared zero check follows.
    ''' </summary>
    Private Sub btnTPSample_Click(sender As Object, e As EventArgs) Handles btnTPSample.Click

        Try
            trmReadingW.Enabled = False
            Sleep(1000)

            If WirelessArray(3).Contains("TP") Then

                If Cal_B_Axis = True Then

                    If rdoTPBCALLO.Checked Then
                        ALL_Gage_Calibration_Steps_Good = False
                        Dim CalB As String = "<@:L" & GageID & "05<LOW>"

                        serialCOMDiscover.WriteLine(CalB)

                        Sleep(1000)

                        ' LOW is disabled and HIGH enabled, so the next click can only take the
                        ' high step.
                        rdoTPBCALHI.Checked = True
                        rdoTPBCALLO.Enabled = False
                        rdoTPBCALHI.Enabled = True
                        Exit Sub

                    ElseIf rdoTPBCALHI.Checked Then
                        Dim Cal_BHI As String = "<@:L" & GageID & "06<HIGH>"

                        serialCOMDiscover.WriteLine(Cal_BHI)
                        Sleep(1000)
                        ' The read follows a one-second wait; the second wait after it only delays
                        ' the interface.
                        Dim raw As String = serialCOMDiscover.ReadExisting
                        Sleep(1000)
                        ' Only these two exact replies are acted on. Any other reply leaves the
                        ' radios as they are and falls through to the zero check below.
                        If raw = "BAD Y CAL - recal required" Then
                            rdoTPBCALLO.Checked = True
                            GrpTPAAxisCAL.Select()
                            Exit Sub
                        ElseIf raw = "Y calibration complete" Then
                            ALL_Gage_Calibration_Steps_Good = True
                            trmReadingW.Enabled = True
                            btnTPUpdate.Enabled = True
                            rdoTPBCALHI.Enabled = False
                            rdoTPBCALHI.Checked = False
                            rdoTPACALLO.Enabled = True
                            rdoTPBCALLO.Enabled = True
                            rdoProbeCALZERO.Checked = False
                            rdoTPZeroPosition.Enabled = True
                            Sleep(2000)
                        End If
                    End If
                Else

                    If rdoTPACALLO.Checked Then
                        ALL_Gage_Calibration_Steps_Good = False
                        Dim CalX As String = "<@:L" & GageID & "05<LOW>"

                        serialCOMDiscover.WriteLine(CalX)
                        Sleep(300)
                        ' The status label is updated here without making it visible; an earlier
                        ' message or exception handler must have shown it.
                        lblGaugeEditScreenPageStatusText.Text = "Master A Axis Low Position valid...Please move to Master A Axis High"
                        rdoTPACALHI.Enabled = True
                        rdoTPACALHI.Checked = True
                        rdoTPACALLO.Enabled = False
                        Exit Sub

                    ElseIf rdoTPACALHI.Checked Then
                        Dim CalHI As String = "<@:L" & GageID & "06<HIGH>"

                        serialCOMDiscover.WriteLine(CalHI)
                        Sleep(1000)
                        Dim raw As String = serialCOMDiscover.ReadExisting
                        Sleep(1000)
                        ' Bad X span: LOW is enabled and checked again for a retry.
                        If raw = "BAD X CAL - recal required" Then
                            rdoTPACALLO.Enabled = True
                            rdoTPACALLO.Checked = True
                            GrpTPAAxisCAL.Enabled = True
                            Exit Sub
                        Else
                            ' Any reply other than the bad-X text re-arms A-axis LOW and enables
                            ' the B-axis group. Only the exact complete text also restarts
                            ' readings and enables the zero position.
                            rdoTPACALLO.Enabled = True
                            GrpTPBAxisCAL.Enabled = True
                            rdoTPACALLO.Checked = True

                            rdoTPACALHI.Enabled = False
                            If raw = "X calibration complete" Then

                                ALL_Gage_Calibration_Steps_Good = True
                                trmReadingW.Enabled = True
                                btnTPUpdate.Enabled = True
                                rdoTPACALLO.Checked = False
                                rdoTPACALLO.Enabled = False
                                rdoTPACALLO.Enabled = True
                                rdoTPBCALLO.Enabled = True
                                rdoProbeCALZERO.Checked = False
                                rdoTPZeroPosition.Enabled = True
                                Sleep(2000)
                            End If
                        End If
                    End If
                End If

                ' This check sits outside the axis If, so it runs after every click that didn't
                ' exit above, including clicks with no axis radio checked. "master out of range"
                ' leaves everything as it is, readings still stopped; any other reply completes
                ' the sequence.
                If rdoTPZeroPosition.Checked Then
                    Dim CalB As String = "<@:L" & GageID & "06<ZERO>"

                    serialCOMDiscover.WriteLine(CalB)

                    Sleep(150)
                    Dim raw As String = serialCOMDiscover.ReadExisting
                    If raw = "master out of range" Then

                        Exit Sub
                    End If
                    btnTPUpdate.Enabled = True
                    rdoTPZeroPosition.Checked = False
                    rdoTPACALLO.Enabled = True
                    rdoTPBCALLO.Enabled = True
                    ALL_Gage_Calibration_Steps_Good = True
                    ControlBox = True
                    trmReadingW.Enabled = True
                End If

            End If


        Catch ex As Exception
            trmReadingW.Enabled = True
            lblGaugeEditScreenPageStatusText.Visible = True
            lblGaugeEditScreenPageStatusText.Text = ex.Message
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Write("<@:L" & GageID & "07<BREAK>")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Flush/gap sequence for types containing "241". The flush and gap radio sets move together,
    ''' and the flush radios decide which step runs.
    ''' </summary>
    Private Sub btnFGSample_Click(sender As Object, e As EventArgs) Handles btnFGSample.Click
        Dim CalX As String = String.Empty

        Try
            trmReadingW.Enabled = False
            Sleep(1000)

            If WirelessArray(3).Contains("241") Then

                If rdoFlushCALLO.Checked Then
                    ALL_Gage_Calibration_Steps_Good = False
                    CalX = "<@:L" & GageID & "05<LOW>"

                    serialCOMDiscover.WriteLine(CalX)

                    Sleep(300)

                    rdoFlushCALHI.Checked = True
                    rdoGapCALHI.Checked = True
                    Exit Sub

                ElseIf rdoFlushCALHI.Checked Then
                    CalX = "<@:L" & GageID & "06<HIGH>"

                    serialCOMDiscover.WriteLine(CalX)

                    Sleep(300)

                    Dim raw As String = serialCOMDiscover.ReadExisting
                    ' A bad span resets both sets to LOW; any other reply moves both to MASTER.
                    If raw = "BAD CAL - recal required" Then

                        rdoFlushCALLO.Checked = True
                        rdoGapCALLO.Checked = True
                        Exit Sub

                    Else

                        rdoFlushCALMASTER.Checked = True
                        rdoGapCALMASTER.Checked = True
                        Exit Sub

                    End If
                Else
                    ' Master and standalone zero send the same ZERO command and don't check the
                    ' reply. The zero-position radio is cleared after use so it can't select a
                    ' later click's branch.
                    If rdoFlushCALMASTER.Checked Then

                        CalX = "<@:L" & GageID & "06<ZERO>"

                        serialCOMDiscover.WriteLine(CalX)

                        Sleep(150)

                        Dim raw As String = serialCOMDiscover.ReadExisting
                        ALL_Gage_Calibration_Steps_Good = True
                        ControlBox = True
                    ElseIf rdoFGZeroPosition.Checked = True Then

                        CalX = "<@:L" & GageID & "06<ZERO>"

                        serialCOMDiscover.WriteLine(CalX)

                        Sleep(150)

                        Dim raw As String = serialCOMDiscover.ReadExisting
                        rdoFGZeroPosition.Checked = False
                        ALL_Gage_Calibration_Steps_Good = True
                        ControlBox = True
                    End If
                End If
                ' The tail also runs when no step radio was checked; then no command has been
                ' sent.
                trmReadingW.Enabled = True
                btnFGUpdate.Enabled = True
                rdoFlushCALMASTER.Checked = False
                rdoGapCALMASTER.Checked = False
            End If
        Catch ex As Exception
            trmReadingW.Enabled = True
            lblGaugeEditScreenPageStatusText.Visible = True
            lblGaugeEditScreenPageStatusText.Text = ex.Message
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Write("<@:L" & GageID & "07<BREAK>")
        End Try
    End Sub
#End Region
    '###########################################################   Checkbox  'Events  START
#Region "SG  Units MM/Inches   Checkbox " 'rdoUnitMM_CheckedChanged   rdoUnitInches_CheckedChanged
    ''' <summary>
    ''' There is no load check, so CheckedChanged during form load also marks the buzzer setting
    ''' changed. The event fires on both checking and clearing, so turning audio on or off sets the
    ''' flag.
    ''' </summary>
    Private Sub rdoAudioON_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAudioON.CheckedChanged   'button enabled after changing configuration status
        Buzzer_State_Switch = True
    End Sub
    ''' <summary>
    ''' MaxLength is set before the load check, so it takes effect from the first event. It limits
    ''' typing only, not text written by the conversion routines.
    ''' </summary>
    Private Sub rdoUnitMM_CheckedChanged(sender As Object, e As EventArgs) Handles rdoUnitMM.CheckedChanged
        txtOffset.MaxLength = 6
        txtOffsetSGB.MaxLength = 6
        txtSpan.MaxLength = 6

        If _WGaugeEditLoad = True Then Exit Sub

        ' The first checked event after SGFormLoaded is set only clears the flag and converts
        ' nothing, so the loaded value is left as it is.
        If SGFormLoaded = True And rdoUnitMM.Checked = True Then
            SGFormLoaded = False 'G-241

        ElseIf rdoUnitMM.Checked = True Then

            ' Dual gauges choose the offset routine by looking at txtOffsetSGB, single SG gauges
            ' by looking at txtOffset. In both cases a decimal point selects the _Double routine.
            If WirelessArray(3).Contains("DualSG") Then
                If txtOffsetSGB.Text.Contains(".") Then
                    ConvertInchestoMM_Double_SG()
                    Unit_State_Switch = True
                Else
                    ConvertInchestoMM_Interger_SG()
                    Unit_State_Switch = True
                End If
                If txtSpan.Text.Contains(".") Then
                    ConvertInchestoMM_Double_Span_SG()
                    Unit_State_Switch = True
                Else
                    ConvertInchestoMM_Interger_Span_SG()
                    Unit_State_Switch = True
                End If
                ' Dual gauges exit after their own span conversion. The span block below runs for
                ' every other type, whether it contains "SG" or not.
                Exit Sub
            ElseIf WirelessArray(3).Contains("SG") Then
                If txtOffset.Text.Contains(".") Then
                    ConvertInchestoMM_Double_SG()
                    Unit_State_Switch = True
                Else
                    ConvertInchestoMM_Interger_SG()
                    Unit_State_Switch = True
                End If
            End If

            If txtSpan.Text.Contains(".") Then
                ConvertInchestoMM_Double_Span_SG()
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger_Span_SG()
                Unit_State_Switch = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Mirror of rdoUnitMM_CheckedChanged, but with no _WGaugeEditLoad check and no MaxLength
    ''' changes.
    ''' </summary>
    Private Sub rdoUnitInches_CheckedChanged(sender As Object, e As EventArgs) Handles rdoUnitInches.CheckedChanged

        If SGFormLoaded = True And rdoUnitInches.Checked = True Then
            SGFormLoaded = False 'G-241

        ElseIf rdoUnitInches.Checked = True Then

            If WirelessArray(3).Contains("DualSG") Then
                If txtOffsetSGB.Text.Contains(".") Then
                    ConvertMMtoInches_Double_SG()
                    Unit_State_Switch = True
                Else
                    ConvertMMtoInches_Interger_SG()
                    Unit_State_Switch = True
                End If
                If txtSpan.Text.Contains(".") Then
                    ConvertMMtoInches_Double_Span_SG()
                    Unit_State_Switch = True
                Else
                    ConvertMMtoInches_Interger_Span_SG()
                    Unit_State_Switch = True
                End If
                Exit Sub
            ElseIf WirelessArray(3).Contains("SG") Then

                If txtOffset.Text.Contains(".") Then
                    ConvertMMtoInches_Double_SG()
                    Unit_State_Switch = True
                Else
                    ConvertMMtoInches_Interger_SG()
                    Unit_State_Switch = True
                End If
            End If

            If txtSpan.Text.Contains(".") Then
                ConvertMMtoInches_Double_Span_SG()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger_Span_SG()
                Unit_State_Switch = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Only this radio is handled. Because CheckedChanged also fires when it is cleared, a sign
    ''' change in either direction sets Signs_State_Switch, except during load.
    ''' </summary>
    Private Sub rdoPositiveSign_CheckedChanged(sender As Object, e As EventArgs) Handles rdoPositiveSign.CheckedChanged
        If _WGaugeEditLoad = False Then Signs_State_Switch = True
    End Sub
    ''' <summary>
    ''' Same pattern for the B-axis sign flag.
    ''' </summary>
    Private Sub rdoInvert_B_Axis_Plus_CheckedChanged(sender As Object, e As EventArgs) Handles rdoInvert_B_Axis_Plus.CheckedChanged
        If _WGaugeEditLoad = False Then Signs_State_SwitchSG_B_Axis = True
    End Sub
#End Region

#Region "Probe Units MM/Inches  Checkbox "

    Private Sub rdoProbeAudioON_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProbeAudioON.CheckedChanged
        ' The load check keeps the initial setting from marking the buzzer changed.
        If _WGaugeEditLoad = False Then Buzzer_State_Switch = True
    End Sub

    ''' <summary>
    ''' Converts only when rdoProbeUnitMM becomes checked after load, which is the same condition
    ''' each inch-to-mm routine checks again.
    ''' </summary>
    Private Sub rdoProbeUnitMM_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProbeUnitMM.CheckedChanged

        If _WGaugeEditLoad = False AndAlso rdoProbeUnitMM.Checked = True Then

            ' MaxLength is set only on the mm path; the inch handler leaves it unchanged.
            txtProbeOffset.MaxLength = 6
            txtProbeSpan.MaxLength = 6

            ' Some routines set Unit_State_Switch to False inside, and the assignment right after
            ' each call sets it back to True.
            If txtProbeOffset.Text.Contains(".") Then
                ConvertInchestoMM_Double()
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger()
                Unit_State_Switch = True
            End If

            If txtProbeSpan.Text.Contains(".") Then
                ConvertInchestoMM_Double_Span()
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger_Span()
                Unit_State_Switch = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' The mm-to-inch routines check rdoProbeUnitInches again.
    ''' </summary>
    Private Sub rdoProbeUnitInches_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProbeUnitInches.CheckedChanged

        If _WGaugeEditLoad = False AndAlso rdoProbeUnitInches.Checked = True Then

            If txtProbeOffset.Text.Contains(".") Then
                ConvertMMtoInches_Double()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger()
                Unit_State_Switch = True
            End If

            If txtProbeSpan.Text.Contains(".") Then
                ConvertMMtoInches_Double_Span()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger_Span()
                Unit_State_Switch = True
            End If

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Multiplies a whole-number inch offset by 25.4 and keeps at most four characters: "2" gives
    ''' 50.8, shown as "50.8". The 200 unit flags switch to mm before the empty-text check, so they
    ''' change even with no offset.
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger()
        'Skipped while the form is loading
        If _WGaugeEditLoad = False AndAlso rdoProbeUnitMM.Checked = True Then
            Inches200Settings = False
            MM200Settings = True

            If txtProbeOffset.TextLength = 0 Then Exit Sub
            ' The VB runtime conversion from String to Integer throws for non-numeric text.
            Dim OffSetNumber As Integer = CType(txtProbeOffset.Text, Integer)

            txtProbeOffset.Text = CType(OffSetNumber * 25.4, String)
            Unit_State_Switch = False
            If txtProbeOffset.Text = "0" Then
                txtProbeOffset.Text = txtProbeOffset.Text

            Else
                txtProbeOffset.Text = txtProbeOffset.Text.Substring(0, Math.Min(4, txtProbeOffset.Text.Length))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rounds to two places before converting to Decimal: "1.234" gives 31.3436, rounded to 31.34
    ''' and shown as "31.34". No length cut is applied here.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double()
        If _WGaugeEditLoad = False AndAlso rdoProbeUnitMM.Checked = True Then
            Inches200Settings = False
            MM200Settings = True

            If txtProbeOffset.TextLength = 0 Then Exit Sub
            Dim OffSetNumber As Double = CType(txtProbeOffset.Text, Double)
            Dim OffsetMMConvert As Decimal = CType(Math.Round(OffSetNumber * 25.4, 2), Decimal)
            Unit_State_Switch = False
            txtProbeOffset.Text = CType(OffsetMMConvert, String)
            If txtProbeOffset.Text = "0" Then
                txtProbeOffset.Text = txtProbeOffset.Text
            End If
        End If

    End Sub
    ''' <summary>
    ''' Integer millimetres divided by 25.4 give a Double, and the text is cut to ten characters:
    ''' "10" gives 0.393700787..., shown as "0.39370078". Unit_State_Switch isn't touched here.
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger()
        If _WGaugeEditLoad = False AndAlso rdoProbeUnitInches.Checked = True Then
            Inches200Settings = True
            MM200Settings = False


            If txtProbeOffset.TextLength = 0 Then Exit Sub
            Dim OffsetInt As Integer = CType(txtProbeOffset.Text, Integer)
            txtProbeOffset.Text = CType(OffsetInt / 25.4, String)

            If txtProbeOffset.Text = "0" Then
                txtProbeOffset.Text = txtProbeOffset.Text
            Else
                txtProbeOffset.Text = txtProbeOffset.Text.Substring(0, Math.Min(10, txtProbeOffset.Text.Length))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same division for decimal text: "12.7" gives 0.5, shown as "0.5". Longer results are cut to
    ''' ten characters.
    ''' </summary>
    Private Sub ConvertMMtoInches_Double()
        If _WGaugeEditLoad = False AndAlso rdoProbeUnitInches.Checked = True Then
            Inches200Settings = True
            MM200Settings = False

            If txtProbeOffset.TextLength = 0 Then Exit Sub
            Dim OffSetNumber As Double = CType(txtProbeOffset.Text, Double)
            Dim OffsetMMConvert As Double = OffSetNumber / 25.4
            txtProbeOffset.Text = CType(OffsetMMConvert, String)

            If txtProbeOffset.Text = "0" Then
                txtProbeOffset.Text = txtProbeOffset.Text
            Else
                txtProbeOffset.Text = txtProbeOffset.Text.Substring(0, Math.Min(10, txtProbeOffset.Text.Length))
            End If
        End If

    End Sub


#Region "Probe Span MM/inches Checkbox "

    ''' <summary>
    ''' Decimal inch span times 25.4, rounded to two places: "0.5" gives 12.7. No unit flags change.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_Span()
        If _WGaugeEditLoad = False AndAlso rdoProbeUnitMM.Checked = True Then

            If txtProbeSpan.TextLength = 0 Then Exit Sub
            Dim OffSetNumber As Double = CType(txtProbeSpan.Text, Double)
            Dim OffsetMMConvert As Decimal = CType(Math.Round(OffSetNumber * 25.4, 2), Decimal)
            txtProbeSpan.Text = CType(OffsetMMConvert, String)
            If txtProbeSpan.Text = "0" Then
                txtProbeSpan.Text = txtProbeSpan.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Whole-number span times 25.4, cut to five characters: "4" gives 101.6. The empty Catch means
    ''' text that doesn't convert leaves the span as typed.
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_Span()
        Try


            If _WGaugeEditLoad = False AndAlso rdoProbeUnitMM.Checked = True Then

                If txtProbeSpan.TextLength = 0 Then Exit Sub
                Dim SpanNumber As Integer = CType(txtProbeSpan.Text, Integer)

                txtProbeSpan.Text = CType(SpanNumber * 25.4, String)

                If txtProbeSpan.Text = "0" Then
                    txtProbeSpan.Text = txtProbeSpan.Text

                Else

                    txtProbeSpan.Text = txtProbeSpan.Text.Substring(0, Math.Min(5, txtProbeSpan.Text.Length))
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Checks the radio and non-empty text itself but not _WGaugeEditLoad, which its caller checks.
    ''' "10.5" gives 0.41338582..., cut to six characters as "0.4133".
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_Span()

        If rdoProbeUnitInches.Checked = True AndAlso txtProbeSpan.TextLength <> 0 Then

            If txtProbeSpan.TextLength = 0 Then Exit Sub
            Dim ProbeSpanNumber As Double = CType(txtProbeSpan.Text, Double)
            Dim ProbeSpanMMConvert1 As Double = ProbeSpanNumber / 25.4
            txtProbeSpan.Text = CType(ProbeSpanMMConvert1, String)

            If txtProbeSpan.Text = "0" Then
                txtProbeSpan.Text = txtProbeSpan.Text

            Else

                txtProbeSpan.Text = txtProbeSpan.Text.Substring(0, Math.Min(6, txtProbeSpan.Text.Length))


            End If
        End If

    End Sub

#End Region

End Class
