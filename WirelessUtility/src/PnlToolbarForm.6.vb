' Rebuilds the expanded chart from one stored sample array: velocity, force or distance, taken in
' that order of precedence from the three expanded-view flags. Each of the two axis flags picks a
' plotting branch: sample index ("Slots") or elapsed time on the X axis. Every branch clears
' nothing itself; it depends on the reset at the top of the handler having emptied the series, the
' title list and Veldata first. The form-level fields x, Y, tempArray and Veldata are written here
' and shared with the rest of the partial class.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.Misc
Imports System.Runtime.InteropServices


Partial Public Class PnlToolbarForm
    Inherits Form

    ''' <summary>
    ''' Resets the chart and the gauge labels, then replots the data chosen by the view and axis
    ''' flags. The first branch that matches restores the cursor, shows the chart and returns. If a
    ''' view flag is set but neither axis flag is, control falls through to the next view flag. If
    ''' nothing matches, the chart is shown empty.
    ''' </summary>
    Private Sub btnResetColors_Click(sender As Object, e As EventArgs) Handles btnResetColors.Click

        ' Emptying the points here keeps each point index equal to the loop counter i in every
        ' branch below. That is why Points(i).Color can address the point that was just added.
        ExpandedChartView.Series(0).Points.Clear()
        ' The chart stays hidden while points are added. Every exit path sets it visible again.
        ExpandedChartView.Visible = False
        ' Removes the first title when the chart holds one. Each plotting branch adds one title back,
        ' so a reset followed by a plot keeps exactly one.
        If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
        ' Veldata is emptied so it holds only the values of the plot built by this call, whichever
        ' quantity that is.
        Veldata.Clear()

        ' Stores the same width of 2 that each plotting loop later gives Series(0).BorderWidth.
        CurrentLineThickness = 2

        ' Shows element 5 of the info message array as the gauge ID text, so that array must have
        ' at least six elements.
        Me.lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
        Me.lblGaugeID.Visible = True 'after reset these labels and this label will be visible
        Me.lblGaugeIDSeperator.Visible = True
        Me.lblGaugeIDStatus.Visible = True
        ' The wait cursor stays until one of the branches or the end of the method sets
        ' Cursors.Default.
        Me.Cursor = Cursors.WaitCursor
        ' Velocity takes precedence: when this flag and an axis flag are both set, the force and
        ' distance flags are never examined.
        If _VelocityChartExpandedView = True Then
            x = 0
            If XAxisSlots = True Then
                ' Lets pending window messages be handled, such as repainting the hidden chart and
                ' showing the wait cursor, before the loop runs.
                Application.DoEvents()
                tempArray = _BLEAppArrayMessageCHARTDataV
                ' With an empty array nothing is plotted and no title is added. The axis titles
                ' keep whatever the previous plot set, and the chart is still shown.
                If tempArray.Length > 0 Then
                    Dim CountBGD As Integer = 0
                    ' Counts the same range the plotting loop uses, so CountBGD ends at Length -
                    ' 2. For example, it is 3 for a 5-element array.
                    For i = 0 To tempArray.Length - 3
                        CountBGD = CountBGD + 1 ' get the number of counts
                    Next
                    ' The loop stops at Length - 3, so the last two array elements are never
                    ' plotted. A 5-element array gives points for i = 0, 1 and 2. An array of 1 or
                    ' 2 elements gives an empty range, yet the titles below are still set.
                    For i = 0 To tempArray.Length - 3  'get each Velocity in the BLEARRAY
                        ' Velocity Array, plotting the Velocity of interest against i (the BLETime array)
                        Veldata.Add(tempArray(i))
                        ' In slot mode the X value is simply the sample index.
                        x = i
                        Y = tempArray(i)
                        ExpandedChartView.Series(0).Points.AddXY(x, Y) 'refreshes/autoscales and updates the Velocity graph
                        ExpandedChartView.Series(0).BorderWidth = 2
                        ' Each point is coloured one by one. Index i is valid only because the
                        ' series was cleared before the loop.
                        ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                    Next
                    ' Enables drag selection and zoom on both axes, with auto-scroll when the
                    ' cursor leaves the plot area.
                    ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                    ' Labels every 50 samples in slot mode. This matches the 0.25 s interval used
                    ' in time mode, since 50 × 0.005 = 0.25.
                    ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                    ' Only this branch sets a marker style. The style stays on Series(0) for later
                    ' plots of other quantities, because no other branch resets it.
                    ExpandedChartView.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond
                    ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.OutsideArea
                    ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.Interval = 10
                    ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.Series(0).Points.FindMaxByValue()
                    ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                    ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                    ExpandedChartView.Titles.Add("Velocity Chart")
                    lblChartType.Text = "Expanded View of Velocity Chart"
                    ' A new, empty callout annotation is added to the chart's annotation
                    ' collection on each plot.
                    Dim annotation1 As New CalloutAnnotation()
                    ExpandedChartView.Annotations.Add(annotation1)

                End If
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default
                ' Returns at once so the force and distance blocks are not run after a velocity
                ' plot.
                Exit Sub
            ElseIf XAxisTime = True Then
                x = 0
                Application.DoEvents()
                tempArray = _BLEAppArrayMessageCHARTDataV
                If tempArray.Length > 0 Then
                    Dim CountBGD As Integer = 0
                    For i = 0 To tempArray.Length - 3
                        CountBGD = CountBGD + 1 ' get the number of counts
                    Next
                    For i = 0 To tempArray.Length - 3 'get each Velocity in the BLEARRAY
                        Veldata.Add(tempArray(i)) 'plotting the Velocity of interest against i (the BLETime array)
                        ' Converts the sample index to seconds at 0.005 s per sample. For example,
                        ' i = 200 plots at x = 1.0.
                        x = i * 0.005
                        Y = tempArray(i)

                        ExpandedChartView.Series(0).Points.AddXY(x, Y) 'refreshes/autoscales and updates the Velocity graph
                        ExpandedChartView.Series(0).BorderWidth = 2
                        ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                    Next
                    ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                    ' With 0.005 s per sample, a 0.25 s label interval spaces labels 50 samples
                    ' apart.
                    ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                    ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.Series(0).Points.FindMaxByValue()
                    ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                    ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                    ExpandedChartView.Titles.Add("Velocity Chart")
                    lblChartType.Text = "Expanded View of Velocity Chart"
                    Dim annotation1 As New CalloutAnnotation()
                    ExpandedChartView.Annotations.Add(annotation1)

                End If
                Me.Cursor = Cursors.Default
                ExpandedChartView.Visible = True
                Exit Sub
            End If
        End If

        ' Checked only when the velocity block did not return, that is, when the velocity flag is
        ' off or neither axis flag is set.
        If _ForceChartExpandedView = True Then
            x = 0
            If XAxisSlots = True Then
                Application.DoEvents()
                ' Force samples go through the same shared tempArray and Veldata as velocity, so
                ' Veldata holds force values after this branch.
                tempArray = _BLEAppArrayMessageCHARTDataF
                If tempArray.Length > 0 Then
                    Dim CountBGD As Integer = 0
                    For i = 0 To tempArray.Length - 3
                        CountBGD = CountBGD + 1 ' get the number of counts
                    Next
                    ' Same range as the velocity loop: elements Length - 2 and Length - 1 are left
                    ' out.
                    For i = 0 To tempArray.Length - 3  'get each Velocity in the BLEARRAY
                        ' Velocity Array, plotting the Velocity of interest against i (the BLETime array)
                        Veldata.Add(tempArray(i))
                        x = i
                        Y = tempArray(i)
                        ExpandedChartView.Series(0).Points.AddXY(x, Y) 'refreshes/autoscales and updates the Velocity graph
                        ExpandedChartView.Series(0).BorderWidth = 2
                        ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                    Next
                    ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                    ' The slot-mode label spacing of 50 matches the velocity slot branch. This
                    ' branch sets no marker style or extra tick-mark settings.
                    ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                    ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.Series(0).Points.FindMaxByValue()
                    ' The Y axis title is replaced, so a chart previously showing velocity is
                    ' relabelled only when this array is non-empty.
                    ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                    ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                    ExpandedChartView.Titles.Add("Force Chart")
                    lblChartType.Text = "Expanded View of Force Chart"
                    Dim annotation1 As New CalloutAnnotation()
                    ExpandedChartView.Annotations.Add(annotation1)

                End If
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf XAxisTime = True Then
                x = 0
                Application.DoEvents()
                ' The time branch for force reads the same array as the slot branch and differs
                ' only in X scaling and axis labels.
                tempArray = _BLEAppArrayMessageCHARTDataF
                If tempArray.Length > 0 Then
                    Dim CountBGD As Integer = 0
                    For i = 0 To tempArray.Length - 3
                        CountBGD = CountBGD + 1 ' get the number of counts
                    Next
                    For i = 0 To tempArray.Length - 3 'get each Velocity in the BLEARRAY
                        Veldata.Add(tempArray(i)) 'plotting the Velocity of interest against i (the BLETime array)
                        ' Same conversion as the velocity time branch: i × 0.005 seconds per
                        ' sample.
                        x = i * 0.005
                        Y = tempArray(i)

                        ExpandedChartView.Series(0).Points.AddXY(x, Y) 'refreshes/autoscales and updates the Velocity graph
                        ExpandedChartView.Series(0).BorderWidth = 2
                        ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                    Next
                    ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                    ' The label interval of 0.25 s again corresponds to 50 samples.
                    ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                    ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.Series(0).Points.FindMaxByValue()
                    ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                    ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                    ExpandedChartView.Titles.Add("Force Chart")
                    lblChartType.Text = "Expanded View of Force Chart"
                    Dim annotation1 As New CalloutAnnotation()
                    ExpandedChartView.Annotations.Add(annotation1)

                End If
                Me.Cursor = Cursors.Default
                ExpandedChartView.Visible = True
                Exit Sub
            End If
        End If

        ' Distance is the last choice: it is reached only when neither earlier block returned.
        If _DistanceChartExpandedView = True Then
            x = 0
            If XAxisSlots = True Then
                Application.DoEvents()
                ' Distance samples fill tempArray and Veldata the same way as the other two
                ' quantities.
                tempArray = _BLEAppArrayMessageCHARTDataD
                If tempArray.Length > 0 Then
                    Dim CountBGD As Integer = 0
                    For i = 0 To tempArray.Length - 3
                        CountBGD = CountBGD + 1 ' get the number of counts
                    Next
                    For i = 0 To tempArray.Length - 3  'get each Velocity in the BLEARRAY
                        ' Velocity Array, plotting the Velocity of interest against i (the BLETime array)
                        Veldata.Add(tempArray(i))
                        x = i
                        Y = tempArray(i)
                        ExpandedChartView.Series(0).Points.AddXY(x, Y) 'refreshes/autoscales and updates the Velocity graph
                        ExpandedChartView.Series(0).BorderWidth = 2
                        ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                    Next
                    ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                    ' Slot-mode labels every 50 samples, matching the other slot branches.
                    ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                    ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.Series(0).Points.FindMaxByValue()
                    ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                    ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                    ExpandedChartView.Titles.Add("Distance Chart")
                    lblChartType.Text = "Expanded View of Distance Chart"
                    Dim annotation1 As New CalloutAnnotation()
                    ExpandedChartView.Annotations.Add(annotation1)

                End If
                Me.Cursor = Cursors.Default
                ExpandedChartView.Visible = True
                ' Returns before the final visibility and cursor lines, which would otherwise
                ' repeat the same settings.
                Exit Sub
            ElseIf XAxisTime = True Then
                ' This time branch has no Exit Sub. Execution continues to the closing lines,
                ' which set the same visibility and cursor again.
                x = 0
                Application.DoEvents()
                tempArray = _BLEAppArrayMessageCHARTDataD
                If tempArray.Length > 0 Then
                    Dim CountBGD As Integer = 0
                    For i = 0 To tempArray.Length - 3
                        CountBGD = CountBGD + 1 ' get the number of counts
                    Next
                    For i = 0 To tempArray.Length - 3 'get each Velocity in the BLEARRAY
                        Veldata.Add(tempArray(i)) 'plotting the Velocity of interest against i (the BLETime array)
                        ' The X value in seconds is i × 0.005. For example, i = 50 gives 0.25,
                        ' which is the first label after zero.
                        x = i * 0.005
                        Y = tempArray(i)

                        ExpandedChartView.Series(0).Points.AddXY(x, Y) 'refreshes/autoscales and updates the Velocity graph
                        ExpandedChartView.Series(0).BorderWidth = 2
                        ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                    Next
                    ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                    ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                    ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    ExpandedChartView.Series(0).Points.FindMaxByValue()
                    ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                    ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                    ExpandedChartView.Titles.Add("Distance Chart")
                    lblChartType.Text = "Expanded View of Distance Chart"
                    Dim annotation1 As New CalloutAnnotation()
                    ExpandedChartView.Annotations.Add(annotation1)

                End If
                Me.Cursor = Cursors.Default
                ' The chart is made visible here, and again by the closing lines that follow.
                ExpandedChartView.Visible = True
            End If
        End If
        ' This point is reached when no branch matched, or after the distance time branch. In the
        ' no-match case the chart is shown with its cleared series and no chart title.
        ExpandedChartView.Visible = True
        Me.Cursor = Cursors.Default

    End Sub


End Class
