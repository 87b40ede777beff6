' Handles the gauge edit form's close button: it stops and disposes the readings timer, closes the
' form, then sets the unit label from the units combo, discarding any exception.
Partial Public Class FrmXGaugeEdit
    Inherits System.Windows.Forms.Form

    '<------ Close button interaction ------>
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Try
            ' The null check covers a timer that was never created; stopping it before disposal
            ' halts further ticks.
            If TmrReadings IsNot Nothing Then
                If TmrReadings.Enabled = True Then TmrReadings.Stop()
            End If
            If TmrReadings IsNot Nothing Then TmrReadings.Dispose()
            Me.Close()
            ' Only these two unit texts change the label; any other text leaves it as it was.
            If Me.CboUnits.Text = "Millimeters" Then
                Me.lblGaugeUnitData.Text = "mm - Metric"
            ElseIf Me.CboUnits.Text = "Inches" Then
                Me.lblGaugeUnitData.Text = "e - English"
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
