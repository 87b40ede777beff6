' Rebuilds the expanded chart with a line one unit thicker when the increase-line button is
' clicked, reusing whichever data array and x-axis mode the form's shared flags currently select.
' The handler first raises CurrentLineThickness, then clears the chart's points, its first title
' and Veldata, and redraws from the velocity, force or distance array, plotted either against
' sample index or against time. The view flags are tested in a fixed order, and the first branch
' whose x-axis flag is also set draws and returns, so later flags are ignored. Any exception rolls
' the thickness back and restores the cursor and chart visibility.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The thickness only ever goes up here and stops at 6; starting from 3, three clicks give 4, 5
    ''' and 6, and a fourth click changes nothing.
    ''' </summary>
    Private Sub btnIncreaseLine_Click(sender As Object, e As EventArgs) Handles btnIncreaseLine.Click
        Try
            ' At the ceiling the click returns before anything is cleared, so the current chart,
            ' title and Veldata stay exactly as they were.
            If CurrentLineThickness = 6 Then
                Exit Sub
            Else
                ' Incremented before drawing so every BorderWidth assignment below picks up the
                ' new value; the Catch block subtracts it again, so a failed redraw does not leave
                ' the counter one step ahead.
                CurrentLineThickness += 1
                ' Points are cleared first so index i in the loops below matches the point just
                ' added, which the velocity slot branch relies on when it colours Points(i).
                ExpandedChartView.Series(0).Points.Clear()
                ' Hidden while the series is rebuilt; every exit path below, including the Catch
                ' block, makes it visible again.
                ExpandedChartView.Visible = False
                ' Removes the title at index 0 when there is one. Each drawn branch adds exactly one title back,
                ' so the count stays at one after a successful redraw.
                If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
                ' Veldata is refilled from whichever array is drawn, so after a force or distance
                ' redraw it holds force or distance values rather than velocity.
                Veldata.Clear()
                ' Element 5 of the info array supplies the gauge ID label; if that array is too
                ' short this throws after the chart has already been cleared and hidden, and the
                ' Catch restores visibility on an empty chart.
                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                lblGaugeID.Visible = True
                lblGaugeIDSeperator.Visible = True
                lblGaugeIDStatus.Visible = True
                Me.Cursor = Cursors.WaitCursor

                ' Velocity is tested first, then force, then distance, and each drawing branch
                ' ends in Exit Sub, so with two view flags set only the first is drawn. If a view
                ' flag is set but neither XAxisSlots nor XAxisTime is, control falls through to
                ' the next view flag.
                If _VelocityChartExpandedView = True Then
                    x = 0
                    If XAxisSlots = True Then

                        ' DoEvents lets pending window messages run, such as showing the wait
                        ' cursor and repainting with the chart hidden, before the plotting loop
                        ' occupies the UI thread.
                        Application.DoEvents()

                        ' tempArray is a form-level field; if the source array is Nothing, reading
                        ' Length throws and the Catch handles it.
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        '   Number of Values in the Array

                        If tempArray.Length > 0 Then
                            Dim vCount As Integer = 0
                            For Ik = 0 To tempArray.Length - 3
                                vCount = vCount + 1
                            Next
                            ' The last two elements are never plotted: for a 10-element array i
                            ' runs 0 to 7, giving 8 points. Arrays of one or two elements yield no
                            ' points but still receive the titles and axis settings below.
                            For i As Integer = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(i))
                                ' In slot mode the x value is the raw sample index, so the axis
                                ' reads 0, 1, 2 and so on.
                                x = i
                                y = tempArray(i)
                                'Plotting the Graph
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ' BorderWidth belongs to the whole series, so setting it on every
                                ' pass simply reapplies the same CurrentLineThickness value.
                                ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness
                                ' Only the velocity slot view colours its points orange; the other
                                ' branches leave the series colour as it was.
                                ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                            Next

                            ' Enabling selection on both cursors together with zoomable scale
                            ' views lets the user drag a rectangle to zoom, and AutoScroll keeps
                            ' the view moving while a selection is dragged past the plot edge.
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                            ' A label every 50 slots lines up with the time branches' 0.25 s
                            ' spacing, since 50 slots × 0.005 s = 0.25 s.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond

                            ' Only this branch sets the tick style and tick interval; because the
                            ' chart area is shared and nothing here resets them, they remain in
                            ' effect for later force or distance redraws.
                            ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.OutsideArea
                            ' to change tick lenght
                            ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.Interval = 10

                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()

                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"

                            ' Adds back the single title that the removal near the top takes away
                            ' on the next redraw; when the array is empty this is skipped and the
                            ' chart is shown untitled.
                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"

                            Dim myAnno As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(myAnno)

                        End If
                        ' Shown even when the array was empty, leaving a cleared chart with no
                        ' points.
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default

                        ' Returning here keeps the force and distance checks below from running.
                        Exit Sub
                    End If
                    ' Reached only when XAxisSlots is False.
                    If XAxisTime = True Then
                        x = 0
                        Application.DoEvents()

                        tempArray = _BLEAppArrayMessageCHARTDataV
                        '   Number of Values in the Array
                        If tempArray.Length > 0 Then
                            Dim vCount = 0
                            For Ik = 0 To tempArray.Length - 3
                                vCount = vCount + 1
                            Next
                            For i As Integer = 0 To tempArray.Length - 3
                                Veldata.Add(tempArray(i))
                                ' Samples are treated as 5 ms apart: i = 200 gives x = 200 × 0.005
                                ' = 1.0 s, and a 1000-element array ends at i = 997, x = 4.985 s.
                                x = ((i * (5 / 1000)))
                                y = tempArray(i)
                                'Plotting the Graph
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                            ' Label spacing of 0.25 s covers 50 samples, matching the 50-slot
                            ' spacing used in slot mode.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25


                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()

                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"

                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"

                            Dim myAnno As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(myAnno)
                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub
                    End If
                End If
                ' Reached only when the velocity flag is False, or when it was True but neither
                ' x-axis flag was set.
                If _ForceChartExpandedView = True Then
                    x = 0
                    If XAxisSlots = True Then
                        Application.DoEvents()

                        ' Same plotting path as velocity, but fed from the force array and titled
                        ' in newtons.
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        '   Number of Values in the Array
                        If tempArray.Length > 0 Then
                            Dim fCount = 0
                            For Ik = 0 To tempArray.Length - 3
                                fCount = fCount + 1
                            Next

                            For i As Integer = 0 To tempArray.Length - 3
                                ' Force samples also go into Veldata, replacing the velocity
                                ' values cleared at the top.
                                Veldata.Add(tempArray(i))
                                x = i
                                y = tempArray(i)
                                'Plotting the Graph
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness

                            Next

                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50

                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()

                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"

                            ' As in the velocity branches, this is the only title added, keeping
                            ' the title count at one.
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"

                            Dim myAnno As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(myAnno)


                        End If
                        ExpandedChartView.Visible = True

                        Me.Cursor = Cursors.Default

                        ' Returning here keeps the force time branch and the distance checks from
                        ' running.
                        Exit Sub
                    End If
                    If XAxisTime = True Then
                        x = 0
                        Application.DoEvents()

                        tempArray = _BLEAppArrayMessageCHARTDataF
                        '   Number of Values in the Array
                        If tempArray.Length > 0 Then
                            Dim fCount = 0
                            For Ik = 0 To tempArray.Length - 3
                                fCount = fCount + 1
                            Next

                            For i As Integer = 0 To tempArray.Length - 3
                                Veldata.Add(tempArray(i))
                                ' Same 0.005 s per sample scale as the velocity time branch, so
                                ' force and velocity time axes line up sample for sample.
                                x = ((i * (5 / 1000)))
                                y = tempArray(i)
                                'Plotting the Graph
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25

                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()

                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"

                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"

                            Dim myAnno As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(myAnno)


                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True

                        Exit Sub
                    End If
                End If
                ' Distance is the last view checked; when none of the three flags is set, nothing
                ' is plotted and the chart reappears empty with its first title removed.
                If _DistanceChartExpandedView = True Then
                    x = 0
                    If XAxisSlots = True Then
                        Application.DoEvents()

                        tempArray = _BLEAppArrayMessageCHARTDataD
                        '   Number of Values in the Array
                        If tempArray.Length > 0 Then
                            Dim dCount = 0
                            For Ik = 0 To tempArray.Length - 3
                                dCount = dCount + 1
                            Next

                            For i As Integer = 0 To tempArray.Length - 3
                                ' Distance samples likewise replace whatever Veldata held before
                                ' this click.
                                Veldata.Add(tempArray(i))
                                x = i
                                y = tempArray(i)
                                'Plotting the Graph
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness

                            Next

                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50

                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()

                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"

                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"

                            Dim myAnno As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(myAnno)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True

                        Exit Sub
                    End If
                    ' Unlike the other time branches this one has no Exit Sub, so it falls through
                    ' to the shared visibility and cursor reset below, which repeats what it has
                    ' just done.
                    If XAxisTime = True Then
                        x = 0
                        Application.DoEvents()

                        tempArray = _BLEAppArrayMessageCHARTDataD
                        '   Number of Values in the Array
                        If tempArray.Length > 0 Then
                            Dim dCount = 0
                            For Ik = 0 To tempArray.Length - 3
                                dCount = dCount + 1
                            Next

                            For i As Integer = 0 To tempArray.Length - 3
                                Veldata.Add(tempArray(i))
                                ' Time mode again spaces samples 0.005 s apart, so the x axis ends
                                ' at (Length − 3) × 0.005 seconds.
                                x = ((i * (5 / 1000)))
                                y = tempArray(i)
                                'Plotting the Graph
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25


                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()

                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"

                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"

                            Dim myAnno As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(myAnno)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True

                    End If
                End If
                ' Reached after the distance time branch or when no branch drew anything; in both
                ' cases the chart is made visible and the cursor restored.
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default

            End If

        Catch ex As Exception
            ' Undoes the increment from the top so the stored thickness stays at its previous
            ' value; the chart itself may already be cleared, untitled or partly drawn at this
            ' point.
            CurrentLineThickness -= 1
            Me.Cursor = Cursors.Default
            ExpandedChartView.Visible = True
            ' The exception text is shown to the user as-is, after the cursor and chart visibility
            ' have been restored.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
