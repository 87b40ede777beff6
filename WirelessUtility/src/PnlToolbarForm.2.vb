' Shows a velocity callout on the expanded chart while the mouse hovers over a data point, but
' only after the chart has been clicked once. Closing the form clears that flag and the three
' expanded-view flags, then shows the owner form, or FrmCharts if there is none. The
' line-thickness button only reveals PnlLine.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by a click on the chart and cleared on close; hover callouts appear only while it is
    ''' True.
    ''' </summary>
    Dim ShowVelocityDistanceAnnotation As Boolean
    Private ReadOnly CalloutFont As New Font("Tahoma", 8, FontStyle.Bold)

    Private Sub Chart1_MouseMove(sender As Object, e As MouseEventArgs) Handles ExpandedChartView.MouseMove
        Dim ht As HitTestResult = ExpandedChartView.HitTest(e.X, e.Y)
        Try
            If (ShowVelocityDistanceAnnotation) Then
                If ht.ChartElementType = ChartElementType.DataPoint Then
                    Dim xValue As String = ExpandedChartView.Series(0).Points(ht.PointIndex).XValue.ToString()
                    Dim labelPos As New PointF(CSng(ExpandedChartView.Series(0).Points(ht.PointIndex).XValue), CSng(ExpandedChartView.Series(0).Points(ht.PointIndex).YValues(0)))
                    Dim annotation As New CalloutAnnotation()
                    annotation.AnchorDataPoint = ExpandedChartView.Series(0).Points(ht.PointIndex)
                    'Callout Specific Properties
                    annotation.AnchorDataPoint = ExpandedChartView.Series(0).Points(ht.PointIndex)
                    annotation.X = CSng(ExpandedChartView.Series(0).Points(ht.PointIndex).XValue)
                    annotation.Y = CSng(ExpandedChartView.Series(0).Points(ht.PointIndex).YValues(0))
                    ' The text comes from the point's first Y value, so a value of 3.5 gives "Vel:
                    ' 3.5".
                    annotation.Text = "Vel:  " & CSng(ExpandedChartView.Series(0).Points(ht.PointIndex).YValues(0))
                    annotation.CalloutStyle = CalloutStyle.SimpleLine
                    annotation.ForeColor() = Color.Red
                    annotation.Font = CalloutFont
                    annotation.CalloutAnchorCap = LineAnchorCapStyle.None
                    ' This later assignment overrides SimpleLine, so the callout is drawn as a
                    ' rounded rectangle.
                    annotation.CalloutStyle = CalloutStyle.RoundedRectangle
                    annotation.Alignment = ContentAlignment.MiddleRight
                    ' Replaces slot 0 instead of adding, so one callout follows the cursor; if the
                    ' collection is empty, the Catch absorbs the error.
                    ExpandedChartView.Annotations(0) = annotation
                    ExpandedChartView.Invalidate()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        _VelocityChartExpandedView = False
        _ForceChartExpandedView = False
        _DistanceChartExpandedView = False
        ShowVelocityDistanceAnnotation = False
        ' Shows the form that opened this one, or FrmCharts when no owner was set.
        If Owner Is Nothing Then FrmCharts.Visible = True Else Owner.Visible = True
        Me.Close()
    End Sub

    Private Sub ExpandedChartView_Click(sender As Object, e As EventArgs) Handles ExpandedChartView.Click
        ShowVelocityDistanceAnnotation = True
    End Sub

    Private Sub btnLineThickness_Click(sender As Object, e As EventArgs) Handles btnLineThickness.Click
        Try
            PnlLine.Visible = True
        Catch ex As Exception

        End Try

    End Sub
End Class
