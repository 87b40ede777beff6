' Handles the chart form's mouse, button and tab events, and downloads the velocity curve. Turning
' the mouse wheel over Chart1 zooms around the cursor. A shared zoom-depth counter lets wheel-down
' steps retrace the zoom and then reset it. The MouseEnter handlers give each chart focus so that
' it receives wheel events. The analyse buttons raise flags, and the hover handlers on Chart2,
' Chart3 and Chart4 check these before drawing a value callout at the hovered point. Selecting a
' tab loads that tab's chart the first time. PopulateVelChart sends a request over the serial
' port, waits, then parses the reply into Chart1 and two labels.
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing

Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zooms both axes of Chart1 to a square window centred on the data value under the cursor. The
    ''' window's half-width is 3 divided by 2 to the power of numberOfZoom. Zooming in at counts 0,
    ''' 1 and 2 gives ±3, ±1.5 and ±0.75 and raises the count. Zooming out doubles the half-width
    ''' used at the same count, so at count 2 it gives ±1.5, the span set at count 1, and lowers the
    ''' count. At count 0, zooming out resets both views.
    ''' </summary>
    Private Sub Chart1_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Chart1.MouseWheel
        Dim chart As Chart = DirectCast(sender, Chart)
        Dim xAxis As Axis = chart.ChartAreas(0).AxisX
        Dim yAxis As Axis = chart.ChartAreas(0).AxisY

        Dim xMin As Double = xAxis.ScaleView.ViewMinimum
        Dim xMax As Double = xAxis.ScaleView.ViewMaximum
        Dim yMin As Double = yAxis.ScaleView.ViewMinimum
        Dim yMax As Double = yAxis.ScaleView.ViewMaximum

        Dim posXStart As Integer = 3
        Dim posYStart As Integer = 3

        Try

            ' Only the zoom-out window is clamped, to a floor of 0 and to each axis Maximum; the
            ' zoom-in window is applied as computed.
            If e.Delta < 0 AndAlso numberOfZoom > 0 Then
                Dim posXStartFinal As Double = xAxis.PixelPositionToValue(CDbl(e.Location.X)) - posXStart * 2 / Math.Pow(2, numberOfZoom)
                Dim posXFinishFinal As Double = xAxis.PixelPositionToValue(CDbl(e.Location.X)) + posXStart * 2 / Math.Pow(2, numberOfZoom)
                Dim posYStartFinal As Double = yAxis.PixelPositionToValue(CDbl(e.Location.Y)) - posYStart * 2 / Math.Pow(2, numberOfZoom)
                Dim posYFinishFinal As Double = yAxis.PixelPositionToValue(CDbl(e.Location.Y)) + posYStart * 2 / Math.Pow(2, numberOfZoom)

                If posXStartFinal < 0 Then
                    posXStartFinal = 0
                End If
                If posYStartFinal < 0 Then
                    posYStartFinal = 0
                End If

                If posYFinishFinal > yAxis.Maximum Then
                    posYFinishFinal = yAxis.Maximum
                End If
                If posXFinishFinal > xAxis.Maximum Then
                    posXFinishFinal = xAxis.Maximum
                End If

                xAxis.ScaleView.Zoom(posXStartFinal, posXFinishFinal)
                yAxis.ScaleView.Zoom(posYStartFinal, posYFinishFinal)

                ' The counter changes only after both Zoom calls return. If a call throws, the
                ' empty Catch leaves the count as it was.
                numberOfZoom -= 1

            ElseIf e.Delta < 0 AndAlso numberOfZoom = 0 Then
                yAxis.ScaleView.ZoomReset()
                xAxis.ScaleView.ZoomReset()
            ElseIf e.Delta > 0 Then
                Dim posXStartFinal As Double = xAxis.PixelPositionToValue(CDbl(e.Location.X)) - posXStart / Math.Pow(2, numberOfZoom)
                Dim posXFinishFinal As Double = xAxis.PixelPositionToValue(CDbl(e.Location.X)) + posXStart / Math.Pow(2, numberOfZoom)
                Dim posYStartFinal As Double = yAxis.PixelPositionToValue(CDbl(e.Location.Y)) - posYStart / Math.Pow(2, numberOfZoom)
                Dim posYFinishFinal As Double = yAxis.PixelPositionToValue(CDbl(e.Location.Y)) + posYStart / Math.Pow(2, numberOfZoom)
                xAxis.ScaleView.Zoom(posXStartFinal, posXFinishFinal)
                yAxis.ScaleView.Zoom(posYStartFinal, posYFinishFinal)

                numberOfZoom += 1
            End If

            ' Kept as a guard so that the power-of-two divisor never uses a negative exponent.
            If numberOfZoom < 0 Then
                numberOfZoom = 0
            End If
        Catch
        End Try
    End Sub
    Private Sub btnAnalyse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyseVelocityCurve.Click
        ' These flags are only ever set to True here. Once a chart's flag is raised, its hover
        ' callouts stay on for the life of the form.
        ShowVelocityAnnotation = True
    End Sub
    Private Sub btnAnalyzeDistanceCurve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyzeDistanceCurve.Click
        ShowDistanceAnnotation = True
    End Sub
    Private Sub btnAnalyzeAccelerationCurve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyzeAccelerationCurve.Click
        ShowAccelerationAnnotation = True
    End Sub
    ''' <summary>
    ''' One bold font is created with the form and shared by every callout the hover handlers build.
    ''' </summary>
    Private ReadOnly CalloutFont As New Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
    ''' <summary>
    ''' On each mouse move over a data point, builds a fresh callout for that point and puts it in
    ''' place of annotation slot 0. Nothing is drawn until the distance flag is set.
    ''' </summary>
    Private Sub Chart2_MouseMove(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart2.MouseMove
        Dim result As HitTestResult = Chart2.HitTest(e.X, e.Y)
        Try
            If ShowDistanceAnnotation = True Then
                If result.ChartElementType = ChartElementType.DataPoint Then
                    Dim xValue As String = Chart2.Series(0).Points(result.PointIndex).XValue.ToString()

                    ' Location of the annotation dot and callout. It will be at the hovered point. 
                    Dim loc As PointF = New PointF(CSng(Chart2.Series(0).Points(result.PointIndex).XValue), CSng(Chart2.Series(0).Points(result.PointIndex).YValues(0)))

                    'Construct a new callout annotation. 
                    Dim ann As New CalloutAnnotation()

                    'The annotation will be anchored to the hovered point. 
                    ann.AnchorDataPoint = Chart2.Series(0).Points(result.PointIndex)

                    'The location will be the position previously defined.
                    ann.X = CSng(Chart2.Series(0).Points(result.PointIndex).XValue)
                    ann.Y = CSng(Chart2.Series(0).Points(result.PointIndex).YValues(0))

                    ' The Y value is converted to Single and joined to the text using the current
                    ' culture's number format.
                    ann.Text = "Dis:  " & (CSng(Chart2.Series(0).Points(result.PointIndex).YValues(0)))
                    ann.CalloutStyle = CalloutStyle.SimpleLine
                    ann.ForeColor = Color.Red
                    ann.Font = CalloutFont
                    ann.CalloutAnchorCap = LineAnchorCapStyle.None
                    ' CalloutStyle is set twice; the later Rectangle value is the one in effect.
                    ann.CalloutStyle = CalloutStyle.Rectangle
                    ' Replacing slot 0 needs the collection to already hold an annotation. On an
                    ' empty collection this throws, the empty Catch swallows it, and no callout
                    ' appears.
                    Chart2.Annotations(0) = (ann)
                    Chart2.Invalidate()


                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Chart1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.MouseEnter
        Try
            ' A Windows Forms control gets MouseWheel only while it has focus, so
            ' Chart1_MouseWheel depends on this call.
            Chart1.Focus()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Chart2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart2.MouseEnter
        Chart2.Focus()
    End Sub
    Private Sub Chart3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart3.MouseEnter
        Chart3.Focus()
    End Sub
    Private Sub Chart4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart4.MouseEnter
        Chart4.Focus()
    End Sub
    ''' <summary>
    ''' Loads a tab's chart lazily, only when that tab is selected and its populated flag is still
    ''' False. Tabs 0 to 3 map to velocity, distance, force and acceleration. When
    ''' RuntimeLoadedCharts is True, no loading happens here.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        If RuntimeLoadedCharts = False Then
            If UltraTabControl1.Tabs(0).Selected = True Then
                If VelDATAPopulated = False Then
                    ' PopulateVelChart is Async Sub, so this handler returns at its first Await
                    ' and does not wait for the download to finish.
                    PopulateVelChart()
                End If
            ElseIf UltraTabControl1.Tabs(1).Selected = True Then
                If DisDATAPopulated = False Then
                    PopulateDistanceChart()
                End If
            ElseIf UltraTabControl1.Tabs(2).Selected = True Then

                If ForceDATAPopulated = False Then
                    PopulateForceChart()
                End If
            ElseIf UltraTabControl1.Tabs(3).Selected = True Then
                If AccDATAPopulated = False Then
                    PopulateAccChart()
                End If
            End If


        End If
    End Sub

    Private Sub ToolStripButtonResetGraph_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonResetGraph.MouseEnter

    End Sub
    Private Sub ToolStripButtonResetGraph_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonResetGraph.MouseLeave
    End Sub

    Private Sub btnMultiCharts_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiCharts.MouseEnter

    End Sub
    Private Sub btnMultiCharts_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiCharts.MouseLeave
    End Sub

    Private Sub btnPlotCharts_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlotCharts.MouseEnter

    End Sub
    Private Sub btnPlotCharts_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlotCharts.MouseLeave
    End Sub
    Private Sub btnAnalyseVelocityCurve_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyseVelocityCurve.MouseEnter
    End Sub
    Private Sub btnAnalyseVelocityCurve_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyseVelocityCurve.MouseLeave
    End Sub
    Private Sub btnPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintScreen.Click
        ' PrintToPreview makes Print open a preview window instead of sending the form straight to
        ' a printer.
        PrintForm1.PrintAction = PrintAction.PrintToPreview
        PrintForm1.Print()
    End Sub
    Private Sub GetScreenshot() Handles btnScreenShot.Click
        Try
            Dim Location As Point = Me.Bounds.Location
            ' The bitmap is 10 pixels wider and taller than the form's bounds. The capture starts
            ' 5 pixels left of the form and 45 pixels below its top edge, and is drawn at the
            ' bitmap's origin.
            Dim bmp As New Bitmap(Me.Bounds.Width + 10, Me.Bounds.Height + 10)
            Dim g As Graphics = Graphics.FromImage(bmp)

            g.CopyFromScreen(Location.X - 5, Location.Y + 45, 0, 0, bmp.Size)
            bmp.Save("c:\screenshot.png") 'choose your own path
            Application.DoEvents()
            ' Sleep holds the UI thread for two seconds, so the form does not respond during that
            ' time.
            System.Threading.Thread.Sleep(2000)
            bmp.Dispose()
            g.Dispose()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as the distance hover handler, but for Chart3 and the force flag, with a
    ''' "For:" prefix. It also needs Chart3 to already hold an annotation at slot 0.
    ''' </summary>
    Private Sub Chart3_MouseMove(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart3.MouseMove
        Dim result As HitTestResult = Chart3.HitTest(e.X, e.Y)
        Try
            If ShowForceAnnotation = True Then

                If result.ChartElementType = ChartElementType.DataPoint Then
                    Dim xValue As String = Chart3.Series(0).Points(result.PointIndex).XValue.ToString()

                    ' Location of the annotation dot and callout. It will be at the hovered point. 
                    Dim loc As PointF = New PointF(CSng(Chart3.Series(0).Points(result.PointIndex).XValue), CSng(Chart3.Series(0).Points(result.PointIndex).YValues(0)))

                    'Construct a new callout annotation. 
                    Dim ann As New CalloutAnnotation()

                    'The annotation will be anchored to the hovered point. 
                    ann.AnchorDataPoint = Chart3.Series(0).Points(result.PointIndex)

                    ann.X = CSng(Chart3.Series(0).Points(result.PointIndex).XValue)
                    ann.Y = CSng(Chart3.Series(0).Points(result.PointIndex).YValues(0))

                    ann.Text = "For:  " & (CSng(Chart3.Series(0).Points(result.PointIndex).YValues(0)))
                    ann.CalloutStyle = CalloutStyle.SimpleLine
                    ann.ForeColor = Color.Red
                    ann.Font = CalloutFont
                    ann.CalloutAnchorCap = LineAnchorCapStyle.None
                    ann.CalloutStyle = CalloutStyle.Rectangle
                    Chart3.Annotations(0) = (ann)
                    Chart3.Invalidate()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Draws two callouts for the hovered index: a red one for series 0 in slot 0 and a black one
    ''' for series 1 in slot 1. Both series are read at the same PointIndex, so series 1 must have
    ''' at least as many points as the index reached.
    ''' </summary>
    Private Sub Chart4_MouseMove(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart4.MouseMove
        Dim result As HitTestResult = Chart4.HitTest(e.X, e.Y)
        If ShowAccelerationAnnotation = True Then
            If result.ChartElementType = ChartElementType.DataPoint Then
                Dim xValue As String = Chart4.Series(0).Points(result.PointIndex).XValue.ToString()
                Dim xValue1 As String = Chart4.Series(1).Points(result.PointIndex).XValue.ToString()
                ' Location of the annotation dot and callout.
                Dim loc As PointF = New PointF(CSng(Chart4.Series(0).Points(result.PointIndex).XValue), CSng(Chart4.Series(0).Points(result.PointIndex).YValues(0)))
                Dim loc1 As PointF = New PointF(CSng(Chart4.Series(1).Points(result.PointIndex).XValue), CSng(Chart4.Series(1).Points(result.PointIndex).YValues(0)))

                'Construct a new callout annotation.
                Dim ann As New CalloutAnnotation()

                'The annotation will be anchored to the hovered point. 
                ann.AnchorDataPoint = Chart4.Series(0).Points(result.PointIndex)

                ann.X = CSng(Chart4.Series(0).Points(result.PointIndex).XValue)
                ann.Y = CSng(Chart4.Series(0).Points(result.PointIndex).YValues(0))

                ann.Text = "Acc:  " & (CSng(Chart4.Series(0).Points(result.PointIndex).YValues(0)))
                ann.CalloutStyle = CalloutStyle.SimpleLine
                ann.ForeColor = Color.Red
                ann.Font = CalloutFont
                ann.CalloutAnchorCap = LineAnchorCapStyle.None
                ann.CalloutStyle = CalloutStyle.Rectangle
                Chart4.Annotations(0) = (ann)
                Chart4.Invalidate()

                'Construct a new callout annotation.
                Dim ann1 As New CalloutAnnotation()

                'The annotation will be anchored to the hovered point. 
                ann1.AnchorDataPoint = Chart4.Series(1).Points(result.PointIndex)

                ann1.X = CSng(Chart4.Series(1).Points(result.PointIndex).XValue)
                ann1.Y = CSng(Chart4.Series(1).Points(result.PointIndex).YValues(0))


                ann1.Text = "Acc:  " & (CSng(Chart4.Series(1).Points(result.PointIndex).YValues(0)))
                ann1.CalloutStyle = CalloutStyle.SimpleLine
                ann1.ForeColor = Color.Black
                ann1.Font = CalloutFont
                ann1.CalloutAnchorCap = LineAnchorCapStyle.None
                ann1.CalloutStyle = CalloutStyle.Rectangle
                ' The first hover adds slot 1. Later hovers replace it, so at most one series-1
                ' callout exists.
                If Chart4.Annotations.Count > 1 Then
                    Chart4.Annotations(1) = (ann1)
                Else
                    Chart4.Annotations.Add(ann1)
                End If
                Chart4.Invalidate()
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Fixes the X axis labels and grid of the distance chart at every 10 units.
        Chart2.ChartAreas(0).AxisX.Interval = 10
    End Sub
    Private Async Sub PopulateVelChart()
        Try
            ' UPT drives the progress control. It goes 10, 20 and so on to 90, so each branch
            ' below waits exactly nine times.
            UPT = 0
            UserControl11.Visible = True
            lblChartPageLabel.Text = "Velocity Chart"
            ' This paints the label and the progress control before the wait begins.
            Application.DoEvents()

            ' When USBConnectionActive is False, the wait is nine awaited delays of 5 seconds,
            ' about 45 seconds in all.
            If USBConnectionActive = False Then

                Call serialCOMDiscover.Write("<dl_curves,v>" & Chr(13))
                Do
                    Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = UPT
                    ' The control is repainted explicitly on each step. The wait below leaves
                    ' the UI thread free, so the form keeps repainting and responding.
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()
                    Await Tasks.Task.Delay(5000)
                Loop Until UPT >= 90

                UserControl11.Visible = False
                Cursor = Cursors.Default

                ' ReadExisting returns only what is already buffered. A reply still arriving after
                ' the wait is cut short, fails the 352-line check and ends in the retry path.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataV = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                ' With exactly 352 entries, the loops below run i from 0 to 349. This leaves
                ' indices 350 and 351 for the two labels.
                If _BLEAppArrayMessageCHARTDataV.Count = 352 Then
                    Veldata.Clear()
                    Cursor = Cursors.WaitCursor
                    tempArray = _BLEAppArrayMessageCHARTDataV

                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        ' This loop only counts the plotted indices. The result is not read
                        ' afterwards.
                        For i As Integer = 0 To tempArray.Length - 3

                            count += 1
                        Next

                        Chart1.Series(0).Points.Clear()
                        For i As Integer = 0 To tempArray.Length - 3
                            ' Veldata keeps the raw text of each plotted sample, cleared above so
                            ' that it matches the new points.
                            Veldata.Add(tempArray(i))
                            x = i
                            ' CDbl parses with the current culture. A line that does not parse
                            ' throws to the outer Catch, which clears the points added before it,
                            ' and no populated flag is set.
                            y = CDbl(tempArray(i))
                            Chart1.Series(0).Points.AddXY(x, y)
                        Next


                        Cursor = Cursors.Default
                        ' Enables range selection and zooming on both axes. This lets Chart1
                        ' respond to the drag cursor as well as to the wheel handler.
                        Chart1.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart1.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart1.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart1.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart1.ChartAreas(0).CursorX.AutoScroll = True
                        Chart1.ChartAreas(0).CursorY.AutoScroll = True
                        Chart1.ChartAreas(0).AxisX.Interval = 10
                        Chart1.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        Chart1.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        Chart1.Series(0).Points.FindMaxByValue()

                        Chart1.ChartAreas(0).AxisY.Title = "Velocity"
                        Chart1.ChartAreas(0).AxisX.Title = "Time Slots"

                        ' An empty callout is added on each successful load. This gives Chart1 an
                        ' annotation in slot 0.
                        Dim VelocityAnnotation As CalloutAnnotation = New CalloutAnnotation()
                        Chart1.Annotations.Add(VelocityAnnotation)
                    End If

                    lblVelVD.Text = tempArray(350).ToString
                    lblVelRate.Text = tempArray(351).ToString
                    ' The flag is set only after a successful parse. A short reply or an exception
                    ' leaves it False, so the next time the tab is selected the download is tried
                    ' again.
                    VelDATAPopulated = True
                    btnPrint.Enabled = True
                Else
                    UserControl11.Visible = False
                    ' When the line count is wrong, this button is shown so the user can request
                    ' the curve again.
                    btnDownloadVChart.Visible = True

                End If


            Else

                ' When USBConnectionActive is True, the same request and parsing run, but the wait
                ' is nine blocking 200 ms sleeps, about 1.8 seconds.
                Call serialCOMDiscover.Write("<dl_curves,v>" & Chr(13))
                Do
                    Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl11.rr = UPT
                    ' Thread.Sleep blocks the UI thread in this branch, so these explicit repaint
                    ' calls are the only way the progress steps appear.
                    UserControl11.Invalidate()
                    UserControl11.Update()
                    UserControl11.Refresh()
                    System.Threading.Thread.Sleep(200)
                Loop Until UPT >= 90

                UserControl11.Visible = False
                Cursor = Cursors.Default

                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataV = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                If _BLEAppArrayMessageCHARTDataV.Count = 352 Then
                    Veldata.Clear()
                    Cursor = Cursors.WaitCursor
                    tempArray = _BLEAppArrayMessageCHARTDataV

                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3

                            count += 1
                        Next

                        Chart1.Series(0).Points.Clear()
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i
                            ' CDbl uses the current culture. A line that does not parse throws to
                            ' the Catch, which clears the partly built series and leaves the flag
                            ' False.
                            y = CDbl(tempArray(i))
                            Chart1.Series(0).Points.AddXY(x, y)
                        Next


                        Cursor = Cursors.Default
                        Chart1.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart1.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart1.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart1.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart1.ChartAreas(0).CursorX.AutoScroll = True
                        Chart1.ChartAreas(0).CursorY.AutoScroll = True
                        Chart1.ChartAreas(0).AxisX.Interval = 10
                        Chart1.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        Chart1.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        Chart1.Series(0).Points.FindMaxByValue()

                        Chart1.ChartAreas(0).AxisY.Title = "Velocity"
                        Chart1.ChartAreas(0).AxisX.Title = "Time Slots"

                        Dim VelocityAnnotation As CalloutAnnotation = New CalloutAnnotation()
                        ' This also adds a fresh empty callout on each successful load.
                        Chart1.Annotations.Add(VelocityAnnotation)
                    End If

                    lblVelVD.Text = tempArray(350).ToString
                    lblVelRate.Text = tempArray(351).ToString
                    VelDATAPopulated = True
                    btnPrint.Enabled = True
                Else
                    UserControl11.Visible = False
                    btnDownloadVChart.Visible = True

                End If

            End If

        Catch ex As Exception
            ' On any exception, the points are cleared and the progress control and cursor are
            ' restored before the message is shown. The chart is never left partly filled.
            Chart1.Series(0).Points.Clear()
            UserControl11.Visible = False
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
