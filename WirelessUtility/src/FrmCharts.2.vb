' Plots one recorded measurement set onto the matching chart tab when the form opens, and wipes
' the shared data buffers when it closes. On load, the first TabChartEntry flag that is True
' decides which buffer goes into tempArray and which tab and chart receive it. Each value becomes
' a point whose X is its position in the buffer. The velocity, distance and force paths also show
' two trailing buffer values in labels, then call ViewVelChartOptions, which reveals per-chart
' buttons according to the OnloadShow flags those paths set. Chart1_MouseMove shows a single hover
' callout by overwriting the chart's first annotation, and btnClose_Click clears the buffers
' before returning to FrmMain.
Imports System.Windows
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math

Imports Infragistics.Win

Imports Infragistics.Win.UltraWinGrid


Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form


    '---------------------- FORM LOADS ---------------------------'


    Private Sub FrmCharts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Start timer for charts...
        TmrVel_Dis_Force_Charts.Enabled = True
        ' Both timers are started before the Try block, so they keep running even if plotting
        ' below throws.
        TmrCheckRefereshForm.Enabled = True

        Try

            ' The flags are tested in the order velocity, distance, force, acceleration. Each of
            ' the first three branches ends in Exit Sub, so only the first True flag is plotted.
            ' The shared tail after the acceleration branch runs only for acceleration or when no
            ' flag is set.
            If TabChartEntryVelocity = True Then
                XAxisSlots = True
                UltraTabControl1.Tabs(0).Selected = True

                Veldata.Clear()
                Me.Cursor = Cursors.WaitCursor

                ' tempArray feeds both the plotted points and the two label values read after the
                ' loop.
                tempArray = _BLEAppArrayMessageCHARTDataV
                If tempArray.Length > 0 Then

                    Dim k As Integer = 0
                    For i = 0 To tempArray.Length - 3

                        k = k + 1
                    Next

                    ' Points stop at Length - 3, so the last two elements are not plotted. With
                    ' 352 elements, i runs from 0 to 349, giving 350 points at X 0 through 349,
                    ' while elements 350 and 351 go to the labels.
                    For i = 0 To tempArray.Length - 3

                        ' Veldata was cleared above, so it ends up holding only the raw values of
                        ' the chart being drawn.
                        Veldata.Add(tempArray(i))

                        x = i
                        y = CDbl(tempArray(i))

                        GUVelocityChart.Series(0).Points.AddXY(x, y)

                        GUVelocityChart.Series(0).BorderWidth = 3


                    Next

                    ' User selection on both cursors, together with zoomable scale views, lets the
                    ' user drag a rectangle to zoom; AutoScroll scrolls the view when a selection
                    ' is dragged past the plot edge.
                    GUVelocityChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUVelocityChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                    GUVelocityChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUVelocityChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                    GUVelocityChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUVelocityChart.ChartAreas(0).CursorY.AutoScroll = True

                    ' A tick every 50 X units: with 350 points this gives labels at 0, 50, 100 and
                    ' on up to 350.
                    GUVelocityChart.ChartAreas(0).AxisX.Interval = 50
                    GUVelocityChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUVelocityChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUVelocityChart.Series(0).Points.FindMaxByValue()


                    GUVelocityChart.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                    GUVelocityChart.ChartAreas(0).AxisX.Title = "Time Slots"

                    GUVelocityChart.Titles.Add("Velocity Chart")

                    ' A blank callout is added so that Annotations(0) exists; replacing an
                    ' annotation by index, as Chart1_MouseMove does for its chart, needs that slot
                    ' to be present.
                    Dim _CalloutVeloctiyDistance As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()

                    GUVelocityChart.Annotations.Add(_CalloutVeloctiyDistance)

                End If
                ' Indices 350 and 351 are read whether or not the buffer was empty, so it must
                ' hold at least 352 elements. A shorter buffer throws here, and the Catch then
                ' restores the cursor and hides the reset and screenshot buttons.
                lblVelVD.Text = tempArray(350).ToString
                lblVelRate.Text = tempArray(351).ToString

                ' DoesDataExistVel is set True just before it is tested, so ViewVelChartOptions
                ' runs on every pass through this path.
                VelDATAPopulated = True
                btnPrint.Enabled = True

                RuntimeLoadedCharts = False

                GUVelocityChart.Visible = True

                DoesDataExistVel = True
                OnloadShowVelocityChart = True
                btnSaveVelChart.Visible = True
                If DoesDataExistVel = True Then
                    ViewVelChartOptions()
                End If

                ' On the velocity path the wait cursor is cleared only here, after all chart setup
                ' is done.
                Me.Cursor = Cursors.Default

                btnResetChartForm.Visible = True
                btnScreenShot.Visible = True
                Exit Sub
            End If

            ' Distance follows the velocity pattern on tab 1, using the distance buffer, chart and
            ' labels.
            If TabChartEntryDistance = True Then
                UltraTabControl1.Tabs(1).Selected = True
                Veldata.Clear()
                XAxisSlots = True

                Me.Cursor = Cursors.WaitCursor

                tempArray = _BLEAppArrayMessageCHARTDataD

                If tempArray.Length > 0 Then

                    Dim k As Integer = 0
                    For i = 0 To tempArray.Length - 3

                        k = k + 1
                    Next
                    For i = 0 To tempArray.Length - 3
                        Veldata.Add(tempArray(i))
                        x = i
                        y = CDbl(tempArray(i))
                        GUDistanceChart.Series(0).Points.AddXY(x, y)
                        GUDistanceChart.Series(0).BorderWidth = 3
                    Next

                    ' The distance path restores the cursor right after plotting and again before
                    ' exiting.
                    Me.Cursor = Cursors.Default
                    GUDistanceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUDistanceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                    GUDistanceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUDistanceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                    GUDistanceChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUDistanceChart.ChartAreas(0).CursorY.AutoScroll = True

                    GUDistanceChart.ChartAreas(0).AxisX.Interval = 50
                    GUDistanceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUDistanceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUDistanceChart.Series(0).Points.FindMaxByValue()

                    GUDistanceChart.ChartAreas(0).AxisY.Title = "Distance (m)"
                    GUDistanceChart.ChartAreas(0).AxisX.Title = "Time Slots"

                    GUDistanceChart.Titles.Add("Distance Chart")

                    Dim Callout As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                    GUDistanceChart.Annotations.Add(Callout)


                End If

                lblDisVD.Text = tempArray(350).ToString
                lblDisRate.Text = tempArray(351).ToString

                DisDATAPopulated = True
                btnPrintDChart.Enabled = True

                RuntimeLoadedCharts = False


                DoesDataExistDis = True
                GUDistanceChart.Visible = True

                OnloadShowDistanceChart = True
                btnSaveDisChart.Visible = True
                If DoesDataExistDis = True Then
                    ' The distance controls appear because OnloadShowDistanceChart was set just
                    ' above. Velocity or force controls also appear if their flags are already
                    ' True.
                    ViewVelChartOptions()
                End If

                Me.Cursor = Cursors.Default
                btnResetChartForm.Visible = True
                btnScreenShot.Visible = True
                Exit Sub

            End If

            ' Force follows the same pattern on tab 2, using the force buffer, chart and labels.
            If TabChartEntryForce = True Then
                UltraTabControl1.Tabs(2).Selected = True
                Veldata.Clear()
                XAxisSlots = True
                Me.Cursor = Cursors.WaitCursor

                tempArray = _BLEAppArrayMessageCHARTDataF

                If tempArray.Length > 0 Then

                    Dim k As Integer = 0
                    For i = 0 To tempArray.Length - 3

                        k = k + 1
                    Next
                    For i = 0 To tempArray.Length - 3

                        Veldata.Add(tempArray(i))
                        x = i
                        y = CDbl(tempArray(i))
                        GUForceChart.Series(0).Points.AddXY(x, y)
                        GUForceChart.Series(0).BorderWidth = 3
                    Next

                    Me.Cursor = Cursors.Default
                    GUForceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                    GUForceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                    GUForceChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUForceChart.ChartAreas(0).CursorY.AutoScroll = True

                    GUForceChart.ChartAreas(0).AxisX.Interval = 50
                    GUForceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.Series(0).Points.FindMaxByValue()

                    GUForceChart.ChartAreas(0).AxisY.Title = "Force (N)"
                    GUForceChart.ChartAreas(0).AxisX.Title = "Time Slots"

                    GUForceChart.Titles.Add("Force Chart")

                    Dim Callout As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                    GUForceChart.Annotations.Add(Callout)

                End If

                lblForceVD.Text = tempArray(350).ToString
                lblForceRate.Text = tempArray(351).ToString

                btnPrintForce.Enabled = True

                ForceDATAPopulated = True
                RuntimeLoadedCharts = False
                GUForceChart.Visible = True
                DoesDataExistForce = True

                OnloadShowForceChart = True
                btnSaveForceChart.Visible = True
                If DoesDataExistForce = True Then
                    ViewVelChartOptions()
                End If

                Me.Cursor = Cursors.Default
                btnResetChartForm.Visible = True
                btnScreenShot.Visible = True
                Exit Sub
            End If


            ' Acceleration uses a different buffer layout, fills no labels, leaves XAxisSlots
            ' unchanged, and has no Exit Sub, so it continues into the shared tail.
            If TabChartEntryAcceleration = True Then
                UltraTabControl1.Tabs(3).Selected = True


                Veldata.Clear()

                Me.Cursor = Cursors.WaitCursor
                tempArray = _BLEAppArrayMessageCHARTDataA
                If tempArray.Length > 0 Then
                    ' Series 0 takes the 350 values at indices 352 to 701, shifted so that X runs
                    ' from 0 to 349.
                    For i = 352 To 701
                        x = i - 352
                        y = CDbl(tempArray(i))

                        Chart4.Series(0).Points.AddXY(x, y)
                    Next

                    ' Series 1 starts at 703, skipping index 702, and stops four short of the end.
                    ' For a 1057-element buffer, i runs from 703 to 1052, again giving 350 points
                    ' at X 0 to 349, so both series share one X range.
                    For i = 703 To tempArray.Length - 5
                        x = i - 703
                        y = CDbl(tempArray(i))
                        Chart4.Series(1).Points.AddXY(x, y)
                    Next
                    ' Green sets the second series apart from the first on the shared axes.
                    Chart4.Series(1).Color = Color.Green

                    Me.Cursor = Cursors.Default
                    Chart4.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    Chart4.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                    Chart4.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    Chart4.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                    Chart4.ChartAreas(0).CursorX.AutoScroll = True
                    Chart4.ChartAreas(0).CursorY.AutoScroll = True

                    ' Ticks every 10 X units, finer than the 50 used by the other three charts.
                    Chart4.ChartAreas(0).AxisX.Interval = 10
                    Chart4.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    Chart4.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                    Chart4.ChartAreas(0).AxisY.Title = "Acceleration"
                    Chart4.ChartAreas(0).AxisX.Title = "Time Slots"

                    Chart4.Titles.Add("Acceleration Chart")

                    Dim _CalloutVeloctiyDistance As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                    Chart4.Annotations.Add(_CalloutVeloctiyDistance)
                    ' Unlike the other three paths, printing is enabled and the populated flag is
                    ' set only when the buffer had data.
                    btnPrintAcc.Enabled = True
                    AccDATAPopulated = True

                End If
                Me.Cursor = Cursors.Default

            End If
            ' Reached only from the acceleration path or when no entry flag is True.
            RuntimeLoadedCharts = False

            btnResetChartForm.Visible = True
            btnScreenShot.Visible = True

        Catch ex As Exception
            ' Any failure during load restores the normal cursor and hides the reset and
            ' screenshot buttons instead of surfacing an error.
            Me.Cursor = Cursors.Default
            btnResetChartForm.Visible = False
            btnScreenShot.Visible = False
        End Try

    End Sub


    ''' <summary>
    ''' Shows the compare checkbox and the download, expand and reset buttons for each chart whose
    ''' OnloadShow flag is True. It only makes controls visible and never hides them, so calling it
    ''' again leaves earlier reveals in place.
    ''' </summary>
    Private Sub ViewVelChartOptions()

        If OnloadShowVelocityChart = True Then
            chkCompare1.Visible = True
            btnDownloadVel.Visible = True
            btnExpandScreenVel.Visible = True
            btnResetVel.Visible = True
        End If

        If OnloadShowForceChart = True Then
            chkCompare2.Visible = True
            btnDownloadForce.Visible = True
            btnExpandScreenForce.Visible = True
            btnResetForce.Visible = True
        End If

        If OnloadShowDistanceChart = True Then
            chkCompare3.Visible = True
            btnDownloadDistance.Visible = True
            btnExpandScreenDistance.Visible = True
            btnResetDistance.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Hit-tests the pointer on every move over Chart1. When ShowVelocityAnnotation is True and a
    ''' data point is under the pointer, it builds a callout for that point and puts it in
    ''' Annotations(0), replacing the previous callout so that at most one is shown.
    ''' </summary>
    Private Sub Chart1_MouseMove(sender As Object, e As MouseEventArgs) Handles Chart1.MouseMove

        Dim _TestResultVel As HitTestResult
        ' The hit test runs outside the Try, so only failures after it are swallowed by the empty
        ' Catch.
        _TestResultVel = Chart1.HitTest(e.X, e.Y)

        Try

            If ShowVelocityAnnotation = True Then

                If _TestResultVel.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Then

                    Dim s = Chart1.Series(0).Points(_TestResultVel.PointIndex).XValue.ToString()

                    Dim p = New PointF(CType(Chart1.Series(0).Points(_TestResultVel.PointIndex).XValue, Single), CType(Chart1.Series(0).Points(_TestResultVel.PointIndex).YValues(0), Single))

                    Dim _CalloutVeloctiyDistance As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()

                    ' Anchoring to the data point ties the callout's position to that point rather
                    ' than to fixed chart coordinates.
                    _CalloutVeloctiyDistance.AnchorDataPoint = Chart1.Series(0).Points(_TestResultVel.PointIndex)
                    _CalloutVeloctiyDistance.X = CType(Chart1.Series(0).Points(_TestResultVel.PointIndex).XValue, Single)
                    _CalloutVeloctiyDistance.Y = CType(Chart1.Series(0).Points(_TestResultVel.PointIndex).YValues(0), Single)
                    ' The label shows the point's Y value as a Single; for example, a Y of 2.5
                    ' gives "Vel:  2.5".
                    _CalloutVeloctiyDistance.Text = "Vel:  " & CStr(CType(Chart1.Series(0).Points(_TestResultVel.PointIndex).YValues(0), Single))
                    _CalloutVeloctiyDistance.CalloutStyle = CalloutStyle.SimpleLine
                    _CalloutVeloctiyDistance.ForeColor = Drawing.Color.Red
                    _CalloutVeloctiyDistance.Font = _
                    CalloutFont
                    _CalloutVeloctiyDistance.CalloutAnchorCap = _
                    LineAnchorCapStyle.None
                    ' CalloutStyle is assigned twice, and this second assignment, Rectangle, is
                    ' the one that takes effect.
                    _CalloutVeloctiyDistance.CalloutStyle = _
                    CalloutStyle.Rectangle
                    ' Replacing by index needs the collection to already hold an annotation; if it
                    ' is empty, the assignment throws, the Catch swallows the error and no callout
                    ' appears.
                    Chart1.Annotations(0) = _CalloutVeloctiyDistance

                    ' Invalidate forces a repaint so the new callout shows at once.
                    Chart1.Invalidate()
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    '---------------------- FORM CLOSE ----------------------------'


    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click

        Try

            ' Only the chart timer is stopped here; TmrCheckRefereshForm is left as it is.
            TmrVel_Dis_Force_Charts.Enabled = False

            ' Buffers with zero or one element are skipped. Array.Clear resets each element to its
            ' type's default value while the array keeps its length.
            If tempArray.Count > 1 Then
                Array.Clear(tempArray, 0, tempArray.Length)
            End If

            Veldata.Clear()
            VelTime.Clear()


            ' The four source buffers are reset the same way, so a later read of them finds
            ' default values rather than this recording.
            If _BLEAppArrayMessageCHARTDataV.Count > 1 Then
                Array.Clear(_BLEAppArrayMessageCHARTDataV, 0, _BLEAppArrayMessageCHARTDataV.Length)
            End If

            If _BLEAppArrayMessageCHARTDataD.Count > 1 Then
                Array.Clear(_BLEAppArrayMessageCHARTDataD, 0, _BLEAppArrayMessageCHARTDataD.Length)
            End If
            If _BLEAppArrayMessageCHARTDataF.Count > 1 Then
                Array.Clear(_BLEAppArrayMessageCHARTDataF, 0, _BLEAppArrayMessageCHARTDataF.Length)
            End If
            If _BLEAppArrayMessageCHARTDataA.Count > 1 Then
                Array.Clear(_BLEAppArrayMessageCHARTDataA, 0, _BLEAppArrayMessageCHARTDataA.Length)
            End If


            ' The main form is made visible before this one closes.
            FrmMain.Visible = True
            Me.Close()


        Catch ex As Exception
            ' The Catch repeats the hand-back, so the user returns to FrmMain even if clearing a
            ' buffer throws.
            FrmMain.Visible = True
            Me.Close()

        End Try
    End Sub

End Class
