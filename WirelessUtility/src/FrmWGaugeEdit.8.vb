' Converts the gauge-edit form's offset and span text boxes between inches and millimetres for
' three groups of boxes: the seal-gap boxes checked against rdoUnitMM and rdoUnitInches, the
' two-point (TP) boxes, and the flush/gap boxes. For the TP and flush/gap groups, each
' CheckedChanged handler picks a Decimal/Double or an Integer converter by whether the first box
' of a pair holds a decimal point, and that converter then rewrites both boxes of the pair. A
' converter parses the text, multiplies or divides by 25.4, writes the Double back as text and
' cuts it to a fixed number of characters instead of rounding; only the flush/gap Double path
' rounds, to two places. Shared form state ties this together: _WGaugeEditLoad suppresses
' conversion while the form is being filled, per-group unit flags record the unit now shown,
' Unit_State_Switch is cleared inside inch-to-mm converters and set again by the handlers, and
' TPFormLoaded lets the TP handlers skip one conversion.
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinGrid
Imports Wireless_Utility.Classes

Partial Public Class FrmWGaugeEdit

    ''' <summary>
    ''' Runs only while rdoProbeUnitInches is checked and divides by 25.4. It does nothing while
    ''' _WGaugeEditLoad is set, so values put into the form during load are not rescaled.
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_Span()
        ' Any exception from the parse or the cut ends the method quietly, and txtProbeSpan keeps
        ' whatever text was last assigned to it.
        Try
            If _WGaugeEditLoad Then Exit Sub

            If rdoProbeUnitInches.Checked Then
                ' TextLength is an Integer used as a condition, so any non-empty box counts as
                ' True and an empty box is left untouched.
                If txtProbeSpan.TextLength Then
                    Dim Value As Integer
                    ' CType from text to Integer rounds a fractional entry to a whole number, for
                    ' example "1.4" becomes 1, and it throws InvalidCastException on text that is
                    ' not a number.
                    Value = CType(txtProbeSpan.Text, Integer)
                    ' Integer divided by Double yields a Double, which is written back as text;
                    ' 100 mm becomes 3.937007874..., before the cut.
                    txtProbeSpan.Text = Value / 25.4
                    ' A zero result prints as "0", which is too short for the six-character
                    ' Substring below, so this branch leaves it as it is.
                    If txtProbeSpan.Text = "0" Then
                        txtProbeSpan.Text = txtProbeSpan.Text
                    Else
                        ' Truncates rather than rounds, so the 100 mm example ends as "3.9370".
                        txtProbeSpan.Text = txtProbeSpan.Text.Substring(0, 6)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Integer path for the seal-gap offsets in the inch-to-mm direction. It runs only after load
    ''' and only while rdoUnitMM is checked, and it rewrites txtOffset and txtOffsetSGB with a
    ''' six-character cut.
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_SG()
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoUnitMM.Checked Then
            ' The four seal-gap unit flags switch to millimetres once the radio button is checked,
            ' even when both boxes are empty.
            InchesSealGapSettings = False
            MMSealGapSettings = True
            MMDualSealGapSettings = True
            InchesDualSealGapSettings = False
            If txtOffset.TextLength Then
                Dim Value As Integer
                ' Non-numeric text throws here, and nothing in this method catches it.
                Value = CType(txtOffset.Text, Integer)
                ' 2 inches gives "50.8" and 4 inches gives 101.6, which the six-character cut
                ' below keeps whole.
                txtOffset.Text = Value * 25.4
                ' Cleared after each converted box. In the handlers shown in this class, the flag
                ' is set True again right after the converter returns.
                Unit_State_Switch = False
                If txtOffset.Text = "0" Then
                    txtOffset.Text = txtOffset.Text
                Else
                    ' Math.Min keeps Substring in range when the product is shorter than six
                    ' characters, so 2 inches stays "50.8".
                    txtOffset.Text = txtOffset.Text.Substring(0, Math.Min(6, txtOffset.TextLength))
                End If
            End If

            ' This box gets the same Integer parse as txtOffset, so a B entry such as "1.4" is
            ' rounded to 1 before it is scaled.
            If txtOffsetSGB.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffsetSGB.Text, Integer)
                txtOffsetSGB.Text = Value * 25.4
                Unit_State_Switch = False
                If txtOffsetSGB.Text = "0" Then
                    txtOffsetSGB.Text = txtOffsetSGB.Text
                Else
                    txtOffsetSGB.Text = txtOffsetSGB.Text.Substring(0, Math.Min(6, txtOffsetSGB.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decimal parse path using the factor 25.4. The four unit flags are set before either box
    ''' is read.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_SG()

        If _WGaugeEditLoad = True Then Exit Sub

        If rdoUnitMM.Checked Then
            InchesSealGapSettings = False
            MMSealGapSettings = True
            MMDualSealGapSettings = True
            InchesDualSealGapSettings = False
            If txtOffset.TextLength Then
                Dim Value As Decimal
                ' CType to Decimal accepts a fraction such as "0.5"; non-numeric text throws, and
                ' nothing here catches it.
                Value = CType(txtOffset.Text, Decimal)
                ' Decimal times Double yields a Double in Visual Basic. 0.5 gives 12.7.
                txtOffset.Text = Value * 25.4
                Unit_State_Switch = False
                If txtOffset.Text = "0" Then
                    txtOffset.Text = txtOffset.Text
                Else
                    ' Only four characters are kept, so longer decimal products lose digits
                    ' instead of being rounded.
                    txtOffset.Text = txtOffset.Text.Substring(0, Math.Min(4, txtOffset.TextLength))
                End If
            End If

            If txtOffsetSGB.TextLength Then
                Dim Value As Decimal
                Value = CType(txtOffsetSGB.Text, Decimal)
                txtOffsetSGB.Text = Value * 25.4
                Unit_State_Switch = False
                If txtOffsetSGB.Text = "0" Then
                    txtOffsetSGB.Text = txtOffsetSGB.Text
                Else
                    ' The B offset keeps five characters while the A offset keeps four.
                    txtOffsetSGB.Text = txtOffsetSGB.Text.Substring(0, Math.Min(5, txtOffsetSGB.TextLength))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Integer mm-to-inch path for the seal-gap offsets. It sets the flags back to inches and,
    ''' unlike the inch-to-mm converters, never touches Unit_State_Switch.
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_SG()
        If _WGaugeEditLoad = True Then Exit Sub
        If rdoUnitInches.Checked Then
            InchesSealGapSettings = True
            MMSealGapSettings = False
            MMDualSealGapSettings = False
            InchesDualSealGapSettings = True
            If txtOffset.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffset.Text, Integer)
                ' 1 mm divided by 25.4 gives 0.03937..., which the cut below turns into "0.0393".
                txtOffset.Text = Value / 25.4
                If txtOffset.Text = "0" Then
                    txtOffset.Text = txtOffset.Text
                Else
                    txtOffset.Text = txtOffset.Text.Substring(0, Math.Min(6, txtOffset.TextLength))
                End If
            End If

            If txtOffsetSGB.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffsetSGB.Text, Integer)
                txtOffsetSGB.Text = Value / 25.4
                If txtOffsetSGB.Text = "0" Then
                    txtOffsetSGB.Text = txtOffsetSGB.Text
                Else
                    txtOffsetSGB.Text = txtOffsetSGB.Text.Substring(0, Math.Min(6, txtOffsetSGB.TextLength))
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Decimal mm-to-inch path for both seal-gap offsets, with a six-character cut on each box.
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_SG()
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoUnitInches.Checked Then
            InchesSealGapSettings = True
            MMSealGapSettings = False
            MMDualSealGapSettings = False
            InchesDualSealGapSettings = True
            If txtOffset.TextLength Then
                Dim Value As Decimal
                Value = CType(txtOffset.Text, Decimal)
                ' Decimal divided by Double yields a Double, so 12.7 mm becomes 0.5, which is
                ' short enough to pass the cut unchanged.
                txtOffset.Text = Value / 25.4
                If txtOffset.Text = "0" Then
                    txtOffset.Text = txtOffset.Text
                Else
                    txtOffset.Text = txtOffset.Text.Substring(0, Math.Min(6, txtOffset.TextLength))
                End If
            End If

            If txtOffsetSGB.TextLength Then
                Dim Value As Decimal
                Value = CType(txtOffsetSGB.Text, Decimal)
                txtOffsetSGB.Text = Value / 25.4
                If txtOffsetSGB.Text = "0" Then
                    txtOffsetSGB.Text = txtOffsetSGB.Text
                Else
                    txtOffsetSGB.Text = txtOffsetSGB.Text.Substring(0, Math.Min(6, txtOffsetSGB.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This method has no _WGaugeEditLoad check, so a call during load still rescales txtSpan while
    ''' rdoUnitMM is checked.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_Span_SG()
        If rdoUnitMM.Checked Then
            If txtSpan.TextLength Then
                Dim Value As Decimal
                Value = CType(txtSpan.Text, Decimal)
                txtSpan.Text = Value * 25.4
                If txtSpan.Text = "0" Then
                    txtSpan.Text = txtSpan.Text
                Else
                    ' Four characters are kept, so 0.5 inch gives "12.7".
                    txtSpan.Text = txtSpan.Text.Substring(0, Math.Min(4, txtSpan.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only while rdoUnitMM is checked, and it multiplies by 25.4.
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_Span_SG()
        If _WGaugeEditLoad = True Then Exit Sub
        Try
            If rdoUnitMM.Checked Then
                If txtSpan.TextLength Then
                    Dim Value As Integer
                    Value = CType(txtSpan.Text, Integer)
                    txtSpan.Text = Value * 25.4
                    If txtSpan.Text = "0" Then
                        txtSpan.Text = txtSpan.Text
                    Else
                        ' Five characters are kept, so 4 inches gives "101.6".
                        txtSpan.Text = txtSpan.Text.Substring(0, 5)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Decimal mm-to-inch path for txtSpan. It runs only after load and only while rdoUnitInches is
    ''' checked.
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_Span_SG()
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoUnitInches.Checked Then
            If txtSpan.TextLength Then
                Dim Value As Decimal
                Value = CType(txtSpan.Text, Decimal)
                ' 50.8 mm divided by 25.4 gives 2, which prints as "2" and passes the Math.Min cut
                ' unchanged.
                txtSpan.Text = Value / 25.4
                If txtSpan.Text = "0" Then
                    txtSpan.Text = txtSpan.Text
                Else
                    txtSpan.Text = txtSpan.Text.Substring(0, Math.Min(6, txtSpan.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Integer mm-to-inch path for txtSpan, with a six-character cut.
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_Span_SG()
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoUnitInches.Checked Then
            If txtSpan.TextLength Then
                Dim Value As Integer
                Value = CType(txtSpan.Text, Integer)
                ' A minus sign takes one of the six characters, so -10 mm gives "-0.393".
                txtSpan.Text = Value / 25.4
                If txtSpan.Text = "0" Then
                    txtSpan.Text = txtSpan.Text
                Else
                    txtSpan.Text = txtSpan.Text.Substring(0, Math.Min(6, txtSpan.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of this radio button after load, both when it becomes checked and when
    ''' it becomes unchecked, and only ever sets the flag to True.
    ''' </summary>
    Private Sub rdoProbePositiveSign_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProbePositiveSign.CheckedChanged
        If _WGaugeEditLoad Then Exit Sub
        Signs_State_Switch = True
    End Sub

    Private Sub rdoTPUnitsMM_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTPUnitsMM.CheckedChanged
        ' The MaxLength values are set on every change, before the load check, so they also apply
        ' while the form loads. MaxLength limits typing only, not text that the converters assign.
        txtTPOffsetA.MaxLength = 6
        txtTPOffsetB.MaxLength = 6
        txtTPASpan.MaxLength = 6
        txtTPBSpan.MaxLength = 6

        If _WGaugeEditLoad = True Then Exit Sub

        ' TPFormLoaded works as a one-shot skip: the first time this radio button ends up checked
        ' with the flag set, the flag is cleared and the values stay as loaded.
        If TPFormLoaded And rdoTPUnitsMM.Checked Then
            TPFormLoaded = False
            Exit Sub
        End If

        If rdoTPUnitsMM.Checked Then
            ' Offset A alone decides the parse type for both offsets, and span A alone decides it
            ' for both spans.
            If txtTPOffsetA.Text.Contains(".") Then
                ConvertInchestoMM_Double_TP()
                ' Set after the converter, which clears it per box, so the flag ends True whenever
                ' a conversion branch has run.
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger_TP()
                Unit_State_Switch = True
            End If

            If txtTPASpan.Text.Contains(".") Then
                ConvertInchestoMM_Double_Span_TP()
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger_Span_TP()
                Unit_State_Switch = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' This handler has no _WGaugeEditLoad check of its own. The four converters it calls each
    ''' check it, so nothing is converted during load, and no MaxLength is set here.
    ''' </summary>
    Private Sub rdoTPUnitInches_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTPUnitInches.CheckedChanged

        ' The same TPFormLoaded flag is consumed here, so whichever TP unit radio button is
        ' checked first while it is set clears it.
        If TPFormLoaded And rdoTPUnitInches.Checked Then
            TPFormLoaded = False
            Exit Sub
        End If

        If rdoTPUnitInches.Checked Then
            If txtTPOffsetA.Text.Contains(".") Then
                ConvertMMtoInches_Double_TP()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger_TP()
                Unit_State_Switch = True
            End If
            If txtTPASpan.Text.Contains(".") Then
                ConvertMMtoInches_Double_Span_TP()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger_Span_TP()
                Unit_State_Switch = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Integer inch-to-mm path for both TP offsets. It has no load check of its own and relies on
    ''' rdoTPUnitsMM_CheckedChanged having already returned during load.
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_TP()
        If rdoTPUnitsMM.Checked Then
            InchesTPSettings = False
            MMTPSettings = True
            If txtTPOffsetA.TextLength Then
                Dim Value As Integer
                ' Non-numeric text makes CType throw here, and nothing in this method catches it.
                Value = CType(txtTPOffsetA.Text, Integer)
                ' 4 inches gives 101.6, which the cut below keeps whole.
                txtTPOffsetA.Text = Value * 25.4
                Unit_State_Switch = False
                If txtTPOffsetA.Text = "0" Then
                    txtTPOffsetA.Text = txtTPOffsetA.Text
                Else
                    txtTPOffsetA.Text = txtTPOffsetA.Text.Substring(0, Math.Min(6, txtTPOffsetA.TextLength))
                End If
            End If

            If txtTPOffsetB.TextLength Then
                ' Offset B is parsed as Double even on this Integer path, so a fractional B value
                ' keeps its fraction.
                Dim Value As Double
                Value = CType(txtTPOffsetB.Text, Double)
                txtTPOffsetB.Text = Value * 25.4
                Unit_State_Switch = False
                If txtTPOffsetB.Text = "0" Then
                    txtTPOffsetB.Text = txtTPOffsetB.Text
                Else
                    txtTPOffsetB.Text = txtTPOffsetB.Text.Substring(0, Math.Min(6, txtTPOffsetB.TextLength))
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The two-point Double path multiplies by 25.4: 0.5 gives 12.7.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_TP()
        ' The nested If has the same effect as the early Exit Sub used by the sibling converters.
        If _WGaugeEditLoad = False Then
            If rdoTPUnitsMM.Checked Then
                InchesTPSettings = False
                MMTPSettings = True
                If txtTPOffsetA.TextLength Then
                    Dim Value As Double
                    Value = CType(txtTPOffsetA.Text, Double)
                    txtTPOffsetA.Text = Value * 25.4
                    Unit_State_Switch = False
                    If txtTPOffsetA.Text = "0" Then
                        txtTPOffsetA.Text = txtTPOffsetA.Text
                    Else
                        ' With a four-character cut, a product of 100 or more loses its decimal
                        ' digits: 4 inches gives "101.6", which is cut to "101.".
                        txtTPOffsetA.Text = txtTPOffsetA.Text.Substring(0, Math.Min(4, txtTPOffsetA.TextLength))
                    End If
                End If

                If txtTPOffsetB.TextLength Then
                    Dim Value As Double
                    Value = CType(txtTPOffsetB.Text, Double)
                    txtTPOffsetB.Text = Value * 25.4
                    Unit_State_Switch = False
                    If txtTPOffsetB.Text = "0" Then
                        txtTPOffsetB.Text = txtTPOffsetB.Text
                    Else
                        txtTPOffsetB.Text = txtTPOffsetB.Text.Substring(0, Math.Min(4, txtTPOffsetB.TextLength))
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Integer mm-to-inch path for both TP offsets. The flags return to inches, and
    ''' Unit_State_Switch is left for the handler to set.
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_TP()
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoTPUnitInches.Checked Then
            InchesTPSettings = True
            MMTPSettings = False
            If txtTPOffsetA.TextLength Then
                Dim Value As Integer
                Value = CType(txtTPOffsetA.Text, Integer)
                ' 10 mm gives 0.3937007..., which the cut keeps as "0.3937".
                txtTPOffsetA.Text = Value / 25.4
                If txtTPOffsetA.Text = "0" Then
                    txtTPOffsetA.Text = txtTPOffsetA.Text
                Else
                    txtTPOffsetA.Text = txtTPOffsetA.Text.Substring(0, Math.Min(6, txtTPOffsetA.TextLength))
                End If
            End If

            If txtTPOffsetB.TextLength Then
                ' As in the inch-to-mm Integer path, offset B is parsed as Double.
                Dim Value As Double
                Value = CType(txtTPOffsetB.Text, Double)
                txtTPOffsetB.Text = Value / 25.4
                If txtTPOffsetB.Text = "0" Then
                    txtTPOffsetB.Text = txtTPOffsetB.Text
                Else
                    txtTPOffsetB.Text = txtTPOffsetB.Text.Substring(0, Math.Min(6, txtTPOffsetB.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double mm-to-inch path for both TP offsets, with six characters kept in each box.
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_TP()
        If _WGaugeEditLoad = True Then Exit Sub
        If rdoTPUnitInches.Checked Then
            InchesTPSettings = True
            MMTPSettings = False
            If txtTPOffsetA.TextLength Then
                Dim Value As Double
                Value = CType(txtTPOffsetA.Text, Double)
                ' 12.7 mm gives exactly 0.5, short enough that the cut leaves "0.5".
                txtTPOffsetA.Text = Value / 25.4
                If txtTPOffsetA.Text = "0" Then
                    txtTPOffsetA.Text = txtTPOffsetA.Text
                Else
                    txtTPOffsetA.Text = txtTPOffsetA.Text.Substring(0, Math.Min(6, txtTPOffsetA.TextLength))
                End If
            End If

            If txtTPOffsetB.TextLength Then
                Dim Value As Double
                Value = CType(txtTPOffsetB.Text, Double)
                txtTPOffsetB.Text = Value / 25.4
                If txtTPOffsetB.Text = "0" Then
                    txtTPOffsetB.Text = txtTPOffsetB.Text
                Else
                    txtTPOffsetB.Text = txtTPOffsetB.Text.Substring(0, Math.Min(6, txtTPOffsetB.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both spans use 25.4 and a four-character cut, so 0.5 becomes "12.7".
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_Span_TP()
        If _WGaugeEditLoad = False Then
            If rdoTPUnitsMM.Checked Then
                If txtTPASpan.TextLength Then
                    Dim Value As Double
                    Value = CType(txtTPASpan.Text, Double)
                    txtTPASpan.Text = Value * 25.4
                    If txtTPASpan.Text = "0" Then
                        txtTPASpan.Text = txtTPASpan.Text
                    Else
                        txtTPASpan.Text = txtTPASpan.Text.Substring(0, Math.Min(4, txtTPASpan.TextLength))
                    End If
                End If

                If txtTPBSpan.TextLength Then
                    Dim Value As Double
                    Value = CType(txtTPBSpan.Text, Double)
                    txtTPBSpan.Text = Value * 25.4
                    If txtTPBSpan.Text = "0" Then
                        txtTPBSpan.Text = txtTPBSpan.Text
                    Else
                        txtTPBSpan.Text = txtTPBSpan.Text.Substring(0, Math.Min(4, txtTPBSpan.TextLength))
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Integer inch-to-mm path for both TP spans, keeping five characters, so 4 inches gives
    ''' "101.6" and 2 inches gives "50.8".
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_Span_TP()
        If _WGaugeEditLoad = False Then
            If rdoTPUnitsMM.Checked Then
                If txtTPASpan.TextLength Then
                    Dim Value As Integer
                    Value = CType(txtTPASpan.Text, Integer)
                    txtTPASpan.Text = Value * 25.4
                    If txtTPASpan.Text = "0" Then
                        txtTPASpan.Text = txtTPASpan.Text
                    Else
                        txtTPASpan.Text = txtTPASpan.Text.Substring(0, Math.Min(5, txtTPASpan.TextLength))
                    End If
                End If

                If txtTPBSpan.TextLength Then
                    Dim Value As Integer
                    ' Unlike offset B, span B is parsed as Integer here, so a fractional B entry
                    ' is rounded before it is scaled.
                    Value = CType(txtTPBSpan.Text, Integer)
                    txtTPBSpan.Text = Value * 25.4
                    If txtTPBSpan.Text = "0" Then
                        txtTPBSpan.Text = txtTPBSpan.Text
                    Else
                        txtTPBSpan.Text = txtTPBSpan.Text.Substring(0, Math.Min(5, txtTPBSpan.TextLength))
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Double mm-to-inch path for both TP spans. The Try means a bad entry in span A stops the
    ''' method before span B is converted.
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_Span_TP()
        If _WGaugeEditLoad = True Then Exit Sub

        Try
            If rdoTPUnitInches.Checked Then
                If txtTPASpan.TextLength Then
                    Dim Value As Double
                    Value = CType(txtTPASpan.Text, Double)
                    txtTPASpan.Text = Value / 25.4
                    If txtTPASpan.Text = "0" Then
                        txtTPASpan.Text = txtTPASpan.Text
                    Else
                        ' The six-character cut keeps short results whole, such as 254 mm
                        ' giving "10".
                        txtTPASpan.Text = txtTPASpan.Text.Substring(0, Math.Min(6, txtTPASpan.TextLength))
                    End If
                End If

                If txtTPBSpan.TextLength Then
                    Dim Value As Double
                    Value = CType(txtTPBSpan.Text, Double)
                    txtTPBSpan.Text = Value / 25.4
                    If txtTPBSpan.Text = "0" Then
                        txtTPBSpan.Text = txtTPBSpan.Text
                    Else
                        txtTPBSpan.Text = txtTPBSpan.Text.Substring(0, Math.Min(6, txtTPBSpan.TextLength))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Integer mm-to-inch path for both TP spans, with a six-character cut; a zero span stays "0".
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_Span_TP()
        If _WGaugeEditLoad = True Then Exit Sub
        If rdoTPUnitInches.Checked Then
            If txtTPASpan.TextLength Then
                Dim Value As Integer
                Value = CType(txtTPASpan.Text, Integer)
                txtTPASpan.Text = Value / 25.4
                If txtTPASpan.Text = "0" Then
                    txtTPASpan.Text = txtTPASpan.Text
                Else
                    txtTPASpan.Text = txtTPASpan.Text.Substring(0, Math.Min(6, txtTPASpan.TextLength))
                End If
            End If

            If txtTPBSpan.TextLength Then
                Dim Value As Integer
                Value = CType(txtTPBSpan.Text, Integer)
                txtTPBSpan.Text = Value / 25.4
                If txtTPBSpan.Text = "0" Then
                    txtTPBSpan.Text = txtTPBSpan.Text
                Else
                    txtTPBSpan.Text = txtTPBSpan.Text.Substring(0, Math.Min(6, txtTPBSpan.TextLength))
                End If
            End If
        End If
    End Sub

    Private Sub rdoFGUnitsMM_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFGUnitsMM.CheckedChanged
        ' Sets the same six-character typing limit as the TP group, before the load check. This
        ' group has no one-shot skip flag like TPFormLoaded.
        txtOffsetFlush.MaxLength = 6
        txtOffsetGap.MaxLength = 6
        txtFlushSpan.MaxLength = 6
        txtGapSpan.MaxLength = 6
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoFGUnitsMM.Checked Then
            ' The flush offset decides the parse type for both offsets, and the flush span decides
            ' it for both spans.
            If txtOffsetFlush.Text.Contains(".") Then
                ConvertInchestoMM_Double_241()
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger_241()
                Unit_State_Switch = True
            End If

            If txtFlushSpan.Text.Contains(".") Then
                ConvertInchestoMM_Double_Span_241()
                Unit_State_Switch = True
            Else
                ConvertInchestoMM_Interger_Span_241()
                Unit_State_Switch = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler checks _WGaugeEditLoad itself before choosing a converter.
    ''' </summary>
    Private Sub rdoFGUnitInches_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFGUnitsInches.CheckedChanged
        If _WGaugeEditLoad = True Then Exit Sub

        If rdoFGUnitsInches.Checked Then
            If txtOffsetFlush.Text.Contains(".") Then
                ConvertMMtoInches_Double_241()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger_241()
                Unit_State_Switch = True
            End If
            If txtFlushSpan.Text.Contains(".") Then
                ConvertMMtoInches_Double_Span_241()
                Unit_State_Switch = True
            Else
                ConvertMMtoInches_Interger_Span_241()
                Unit_State_Switch = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Integer inch-to-mm path for the flush and gap offsets, setting the flush/gap unit flags to
    ''' millimetres even when both boxes are empty.
    ''' </summary>
    Private Sub ConvertInchestoMM_Interger_241()
        If _WGaugeEditLoad Then Exit Sub
        If rdoFGUnitsMM.Checked Then
            Inches241Settings = False
            MM241Settings = True
            If txtOffsetFlush.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffsetFlush.Text, Integer)
                txtOffsetFlush.Text = Value * 25.4
                Unit_State_Switch = False
                If txtOffsetFlush.Text = "0" Then
                    txtOffsetFlush.Text = txtOffsetFlush.Text
                Else
                    ' 4 inches gives "101.6" after the six-character cut.
                    txtOffsetFlush.Text = txtOffsetFlush.Text.Substring(0, Math.Min(6, txtOffsetFlush.TextLength))
                End If
            End If

            If txtOffsetGap.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffsetGap.Text, Integer)
                txtOffsetGap.Text = Value * 25.4
                Unit_State_Switch = False
                If txtOffsetGap.Text = "0" Then
                    txtOffsetGap.Text = txtOffsetGap.Text
                Else
                    txtOffsetGap.Text = txtOffsetGap.Text.Substring(0, Math.Min(6, txtOffsetGap.TextLength))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double inch-to-mm path for the flush and gap offsets. It rounds to two decimals instead of
    ''' cutting characters.
    ''' </summary>
    Private Sub ConvertInchestoMM_Double_241()
        If _WGaugeEditLoad Then Exit Sub
        If rdoFGUnitsMM.Checked Then
            Inches241Settings = False
            MM241Settings = True
            If txtOffsetFlush.TextLength Then
                Dim Value As Decimal
                ' The text is parsed as Double, scaled and rounded to two places, then stored as
                ' Decimal; 0.5 inch gives 12.7. Non-numeric text throws here.
                Value = Math.Round((CType(txtOffsetFlush.Text, Double) * 25.4), 2)
                Unit_State_Switch = False
                ' The Decimal is written as text directly, so no Substring step follows.
                txtOffsetFlush.Text = Value
                If txtOffsetFlush.Text = "0" Then
                    txtOffsetFlush.Text = txtOffsetFlush.Text
                End If
            End If

            If txtOffsetGap.TextLength Then
                Dim Value As Decimal
                Value = Math.Round((CType(txtOffsetGap.Text, Double) * 25.4), 2)
                Unit_State_Switch = False
                txtOffsetGap.Text = Value
                If txtOffsetGap.Text = "0" Then
                    txtOffsetGap.Text = txtOffsetGap.Text
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Integer mm-to-inch path for the flush and gap offsets, with the flags set back to inches.
    ''' </summary>
    Private Sub ConvertMMtoInches_Interger_241()
        If _WGaugeEditLoad Then Exit Sub
        If rdoFGUnitsInches.Checked Then
            Inches241Settings = True
            MM241Settings = False
            If txtOffsetFlush.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffsetFlush.Text, Integer)
                ' 100 mm gives 3.937007..., which the cut keeps as "3.9370".
                txtOffsetFlush.Text = Value / 25.4
                If txtOffsetFlush.Text = "0" Then
                    txtOffsetFlush.Text = txtOffsetFlush.Text
                Else
                    txtOffsetFlush.Text = txtOffsetFlush.Text.Substring(0, Math.Min(6, txtOffsetFlush.TextLength))
                End If
            End If

            If txtOffsetGap.TextLength Then
                Dim Value As Integer
                Value = CType(txtOffsetGap.Text, Integer)
                txtOffsetGap.Text = Value / 25.4
                If txtOffsetGap.Text = "0" Then
                    txtOffsetGap.Text = txtOffsetGap.Text
                Else
                    txtOffsetGap.Text = txtOffsetGap.Text.Substring(0, Math.Min(6, txtOffsetGap.TextLength))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Double mm-to-inch path for the flush and gap offsets. It cuts to six characters rather than
    ''' rounding, unlike its inch-to-mm counterpart.
    ''' </summary>
    Private Sub ConvertMMtoInches_Double_241()
        If _WGaugeEditLoad Then Exit Sub
        If rdoFGUnitsInches.Checked Then
            Inches241Settings = True
            MM241Settings = False
            If txtOffsetFlush.TextLength Then
                Dim Value As Double
                Value = CType(txtOffsetFlush.Text, Double)
                ' 12.7 mm gives 0.5, which passes the cut unchanged.
                txtOffsetFlush.Text = Value / 25.4
                If txtOffsetFlush.Text = "0" Then
                    txtOffsetFlush.Text = txtOffsetFlush.Text
                Else
                    txtOffsetFlush.Text = txtOffsetFlush.Text.Substring(0, Math.Min(6, txtOffsetFlush.TextLength))
                End If
            End If

            If txtOffsetGap.TextLength Then
                Dim Value As Double
                Value = CType(txtOffsetGap.Text, Double)
                txtOffsetGap.Text = Value / 25.4
                If txtOffsetGap.Text = "0" Then
                    txtOffsetGap.Text = txtOffsetGap.Text
                Else
                    txtOffsetGap.Text = txtOffsetGap.Text.Substring(0, Math.Min(6, txtOffsetGap.TextLength))
                End If
            End If
        End If

    End Sub

End Class
