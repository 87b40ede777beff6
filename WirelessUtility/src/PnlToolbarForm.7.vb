' Redraws the expanded chart when the colour choice in cboChartChoices changes, plotting one of
' three shared data arrays with each point in the chosen colour. The combo text picks the colour
' block; inside it the first of the velocity, force and distance view flags that is set, together
' with XAxisSlots or XAxisTime, picks the source array, the x scale and the axis and chart titles.
' Each redraw clears the series points, the first chart title and Veldata, hides the chart and
' sets a wait cursor, fills the points, then restores the cursor and shows the chart again. A busy
' flag, set before a Try and cleared in its Finally block, makes any call that arrives during a
' redraw return at once.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class PnlToolbarForm

    ''' <summary>
    ''' True from just before the Try until its Finally block runs, so it covers the whole redraw,
    ''' including every Exit Sub path out of the colour blocks. Only this handler reads or writes it
    ''' in the code shown.
    ''' </summary>
    Private _chartChoiceRedrawBusy As Boolean

    ''' <summary>
    ''' Handles each selection change of cboChartChoices and returns nothing; every result is a side
    ''' effect on the form. It reads form fields set elsewhere (the three view flags, the two
    ''' axis-mode flags, the three chart data arrays and the info array) and writes
    ''' ExpandedChartView, Veldata, the gauge and chart-type labels, CurrentLineThickness, x, y and
    ''' tempArray.
    ''' </summary>
    Private Sub cboChartChoices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboChartChoices.SelectedIndexChanged

        ' Selection changes raised while HasFormLoaded is False, for instance while the combo is
        ' being filled during start-up, skip the whole body and never touch the busy flag or the
        ' chart.
        If HasFormLoaded = True Then
            ' Tested before the flag is set, so a nested call made while a redraw is running
            ' returns without clearing the points the outer call is still adding. The outer call
            ' has already read the combo text, so the chart keeps the colour chosen when that
            ' outer call began.
            If _chartChoiceRedrawBusy Then Exit Sub
            ' Set outside the Try on purpose: a call that returned on the previous line never
            ' reaches the Finally block, so it cannot clear a flag that is still owned by the
            ' outer call.
            _chartChoiceRedrawBusy = True
            ' Every Exit Sub below leaves through this Try, so the Finally block resets the busy
            ' flag on each path. If an exception escapes, only the flag is reset; the cursor and
            ' chart visibility keep whatever values the branch last set.
            Try

            ' The four colour tests are separate If blocks rather than ElseIf. The text can equal
            ' at most one of them, so falling out of a colour block only reaches tests that fail
            ' and then the Finally block. Text that matches none of the four, including an empty
            ' selection, changes nothing on the form.
            If cboChartChoices.Text = "Blue" Then

                ' Clearing the points first makes the index of each point added by the loop equal
                ' to the loop index, which the Points(_v).Color line relies on. Example: after the
                ' clear, the third AddXY call creates Points(2), and _v is 2 on that pass.
                ExpandedChartView.Series(0).Points.Clear()
                ' Hidden while the series is rebuilt; each path that ends this colour block,
                ' whether by Exit Sub or by falling through, sets Visible back to True.
                ExpandedChartView.Visible = False
                ' RemoveAt(0) runs only when the chart holds a title at index 0, because
                ' Titles.RemoveAt throws when the collection is empty. Each branch below that
                ' finds data adds exactly one title back, which keeps the count at one between
                ' redraws.
                If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
                ' Veldata is emptied on every redraw and then refilled with exactly the y values
                ' that get plotted, in plot order, whichever of the velocity, force or distance
                ' arrays is chosen.
                Veldata.Clear()

                ' Set to 2, the same width the loop gives the series BorderWidth; this handler
                ' itself does not read the field afterwards.
                CurrentLineThickness = 2
                ' Reads element 5 of _BLEAppArrayMessageINFO, so that array must hold at least six
                ' elements here. A shorter array throws IndexOutOfRangeException before the wait
                ' cursor is set; the Finally block still clears the busy flag, but the chart stays
                ' hidden.
                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                lblGaugeID.Visible = True
                lblGaugeIDSeperator.Visible = True
                lblGaugeIDStatus.Visible = True
                ' The wait cursor is set on the whole form; every path that leaves this colour
                ' block without an exception sets it back to Default.
                Me.Cursor = Cursors.WaitCursor

                ' The view flags are checked in a fixed order: velocity, then force, then
                ' distance. The first flag that is set and has XAxisSlots or XAxisTime True draws
                ' its chart and exits, so when several flags are on, velocity takes precedence
                ' over force and force over distance.
                If _VelocityChartExpandedView Then
                    ' x is reset here and written again by every pass of the loop, so after a
                    ' drawn chart it holds the x of the last plotted point and y holds that
                    ' point's value.
                    x = 0
                    ' XAxisSlots is tested before XAxisTime, so when both are True the slot scale
                    ' is used. When neither is True, no Exit Sub is reached in this flag's block
                    ' and control goes on to the force flag.
                    If XAxisSlots = True Then
                        ' DoEvents lets the wait cursor and the hidden chart take effect before
                        ' the loop holds the UI thread. It also runs any pending messages, so
                        ' other handlers can run before the data array is read on the next line.
                        ' A nested call of this handler returns at once while a redraw is running.
                        Application.DoEvents()
                        ' tempArray is pointed at the velocity array only after DoEvents returns,
                        ' so whatever array _BLEAppArrayMessageCHARTDataV refers to once the
                        ' pending messages have run is the one plotted.
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        ' An empty array skips all plotting and axis setup; the chart is then
                        ' shown with no points and, because the title was removed above and none
                        ' is added, with no title. An array of one or two items passes this test,
                        ' but the loop below runs zero times, so the axes and title are set over
                        ' an empty series.
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' The loop stops at Length - 3, so the last two array items are never
                            ' plotted or added to Veldata. Example: a 600-item array gives indices
                            ' 0 to 597, which is 598 points, with the final point at x = 597 on
                            ' this slot scale.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' On the slot scale the array index itself is the x value, so the
                                ' nth plotted item sits at x = n.
                                x = _v
                                y = tempArray(_v)


                                ' AddXY appends one point; because the series was cleared above,
                                ' the new point is Points(_v).
                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ' BorderWidth belongs to the whole series, so setting it on each
                                ' pass leaves the plotted line at width 2 once the loop ends.
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ' Colour is set point by point rather than through the series
                                ' Color, so every point drawn in this pass carries the chosen
                                ' colour.
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Blue
                            Next
                            ' User selection on both cursors, together with Zoomable on both axes,
                            ' lets the user drag over a range of the chart to zoom into it, and
                            ' AutoScroll lets the view scroll when the selection reaches an edge.
                            ' These settings stay on the chart area after this redraw.
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' Axis labels fall every 50 slots. On the time scale each index counts
                            ' 0.005, so 50 slots equal the 0.25 label interval used by the time
                            ' branches, and both scales put labels at the same samples.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ' Only the velocity branches on the slot scale set the diamond marker
                            ' and the tick style and interval. Nothing in this handler resets
                            ' them, so after one velocity slot redraw, later force, distance or
                            ' time redraws keep diamond markers and X ticks every 10 units.
                            ExpandedChartView.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond
                            ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.OutsideArea
                            ' Major ticks every 10 slots against labels every 50 gives five tick
                            ' steps between two labels, for example ticks at 0, 10, 20, 30, 40 and
                            ' 50 with labels at 0 and 50.
                            ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.Interval = 10
                            ' Only the X axis and the secondary Y axis major grids get a dash
                            ' style here; the primary Y axis grid keeps whatever style it already
                            ' had.
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ' Adding the title after the RemoveAt above leaves exactly one title
                            ' at index 0, ready for the next redraw to remove.
                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"
                            ' A new CalloutAnnotation is created and added with no text, anchor or
                            ' position set in this handler.
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ' Runs after the empty-array case too, so this path never leaves the chart
                        ' hidden; the Exit Sub that follows skips the force and distance checks
                        ' and passes through the Finally block.
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        ' A selection change handled during these pumped messages returns at once
                        ' because the busy flag is set, so this call still draws the colour it
                        ' started with.
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' On the time scale each index is multiplied by 0.005. Example:
                                ' index 200 gives 200 × 0.005 = 1.0, and a 1000-item array plots
                                ' indices 0 to 997, ending at 997 × 0.005 = 4.985.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Blue
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' Labels every 0.25 on the time scale, which is 50 samples at 0.005
                            ' each, matching the 50-slot label spacing of the slot branches. This
                            ' branch does not set markers or tick marks, so it keeps any set by an
                            ' earlier velocity slot redraw.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If

                        ' Here the cursor is restored before the chart is shown, the reverse of
                        ' the slot branch; both orders end in the same state.
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Reached only when the velocity flag is off, or it is on but both axis-mode flags
                ' are False. The force branches repeat the velocity steps on
                ' _BLEAppArrayMessageCHARTDataF; only the source array, the Y axis title, the
                ' chart title and the label text differ, and no marker or tick settings are made.
                If _ForceChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then
                        Application.DoEvents()
                        ' The force array is read after DoEvents, in the same way as the velocity
                        ' array, so it is taken as it stands once the pending messages have run.
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                ' Force values go into Veldata too, so after a force redraw
                                ' Veldata holds force data rather than velocity data.
                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Blue
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' Same 50-slot label spacing as the velocity slot chart, so a switch
                            ' between the two keeps labels at the same indices.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ' On this slot path the chart is shown before the cursor is reset; the
                        ' Exit Sub then skips the distance check.
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    ElseIf XAxisTime = True Then


                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Same 0.005 step as the velocity time chart. Example: a 52-item
                                ' force array plots indices 0 to 49, with the last x at 49 × 0.005
                                ' = 0.245, just before the 0.25 label.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Blue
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
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If

                        ' Empty or short force arrays still end here, so the chart is shown again
                        ' even when no points were added.
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Checked only after the velocity and force flags have produced no chart. It uses
                ' _BLEAppArrayMessageCHARTDataD and otherwise follows the force steps, with
                ' distance titles and label text.
                If _DistanceChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then

                        Application.DoEvents()
                        ' The distance array is bound to tempArray after the pumped messages, like
                        ' the other two sources.
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                ' Distance values are stored in Veldata as well; the list always
                                ' mirrors the plotted series, whatever its kind.
                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Blue
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' With a 50-slot label interval, a 120-item distance array (indices 0
                            ' to 117) shows labels at 0, 50 and 100.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 100 gives 100 × 0.005 = 0.5, which falls on the
                                ' second 0.25 label after zero.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Blue
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' The time interval of 0.25 matches the other time branches, so
                            ' switching the view flag between velocity, force and distance keeps
                            ' the same label positions on the X axis.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub
                    End If
                End If


                ' Reached only when no view flag produced a chart: all three flags off, or each
                ' flag that was on had both axis modes False. The series then stays empty and
                ' untitled, but the chart is shown again and the cursor restored.
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default
            End If

            ' Same steps as the first colour block, with System.Drawing.Color.Orange given to each
            ' point; the flag order, the axis-mode order and the early exits are unchanged.
            If cboChartChoices.Text = "Orange" Then

                ' Cleared before the flags are checked, so even when no flag draws a chart, the
                ' points from the previous colour are gone.
                ExpandedChartView.Series(0).Points.Clear()
                ExpandedChartView.Visible = False
                ' The title at index 0 is removed only when one exists, as in the blue branch.
                If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
                Veldata.Clear()

                CurrentLineThickness = 2
                ' Needs element 5 of the info array, as in every colour block; the gauge labels
                ' are made visible whatever the view flags hold.
                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                lblGaugeID.Visible = True
                lblGaugeIDSeperator.Visible = True
                lblGaugeIDStatus.Visible = True
                Me.Cursor = Cursors.WaitCursor

                ' Velocity is checked first here as well, so with the velocity flag set and an
                ' axis mode True, the force and distance blocks of this colour are never reached.
                If _VelocityChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then
                        ' Pending messages run with the busy flag held, so a combo change made
                        ' during them does not restart the redraw in orange.
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' The last two items are left out here as well. Example: an 8-item
                            ' velocity array plots indices 0 to 5, six orange points at x = 0 to
                            ' 5.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ' The orange colour is applied per point, so points added by a
                                ' later redraw in another colour replace these rather than mixing
                                ' with them, since the series is cleared first.
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Orange
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ' As in the first block, the diamond marker and tick settings are made
                            ' only on the velocity slot path and persist into later redraws.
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
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        ' Leaves the handler through the Finally block with the orange velocity
                        ' slot chart shown and the cursor restored.
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Same 0.005 time step. Example: index 50 gives 50 × 0.005 = 0.25,
                                ' the first labelled position after zero.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Orange
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' A 0.25 label interval on the time scale; with a 1000-item array the
                            ' labels run from 0 to about 4.75 in steps of 0.25.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Reached when orange velocity drew nothing; the force flag is then checked with
                ' the same slot-then-time order.
                If _ForceChartExpandedView Then

                    x = 0
                    If XAxisSlots = True Then
                        Application.DoEvents()
                        ' Force data for the orange chart comes from the same shared force array
                        ' as in the other colours.
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' Index _v also selects the point to colour, which holds only because
                            ' the series was emptied at the top of this block.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Orange
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' Labels every 50 slots; a 300-item force array (indices 0 to 297)
                            ' shows labels at 0, 50, 100, 150, 200 and 250.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet


                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"

                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        ' Exits with the orange force slot chart shown; the distance block of this
                        ' colour is not checked.
                        Exit Sub

                    ElseIf XAxisTime = True Then
                        x = 0
                        Application.DoEvents()
                        ' Read after DoEvents, so a change made to the force array while the
                        ' pending messages run is what the orange time chart plots.
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 400 gives 400 × 0.005 = 2.0 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Orange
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
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Distance in orange is the last chart checked. If its flag is also off, the
                ' chart is shown again, empty, at the end of the branch.
                If _DistanceChartExpandedView Then
                    ' x is reset before either axis branch runs; on the distance paths its final
                    ' value is the x of the last plotted distance point.
                    x = 0
                    If XAxisSlots = True Then

                        Application.DoEvents()
                        ' Uses the shared distance array; an empty one shows an empty, untitled
                        ' orange chart.
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' Example: a 3-item distance array runs the loop for _v = 0 only,
                            ' giving a single orange point at x = 0.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ' Every point of the distance line gets Color.Orange; the series
                                ' BorderWidth is also set to 2 inside the loop.
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Orange
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 20 gives 20 × 0.005 = 0.1 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Orange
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
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub
                    End If
                End If


                ' Reached only when no orange chart was drawn; the chart is made visible again
                ' with an empty series.
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default
            End If

            ' Third colour block, identical in order and exits to the first two except that each
            ' point gets System.Drawing.Color.Green.
            If cboChartChoices.Text = "Green" Then

                ' The series is cleared unconditionally, so selecting green with every view flag
                ' off still empties the chart.
                ExpandedChartView.Series(0).Points.Clear()
                ExpandedChartView.Visible = False
                ' The title at index 0 is removed only when one exists, as in the other colour
                ' branches.
                If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
                ' Veldata is emptied before any flag test, so if no flag draws a chart it stays
                ' empty after the redraw.
                Veldata.Clear()

                CurrentLineThickness = 2
                ' Element 5 of the info array is shown on the gauge label before any chart data is
                ' read.
                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                lblGaugeID.Visible = True
                lblGaugeIDSeperator.Visible = True
                lblGaugeIDStatus.Visible = True
                Me.Cursor = Cursors.WaitCursor

                ' Velocity remains first in precedence for the green chart, followed by force and
                ' then distance.
                If _VelocityChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then
                        ' The busy flag is already set here, so any nested selection change raised
                        ' by these messages returns immediately.
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' Example: a 10-item velocity array plots indices 0 to 7, eight green
                            ' points.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ' Each green colour assignment targets the point just added, since
                                ' the series index and _v stay equal from zero upward.
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Green
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ' The diamond marker and X tick settings are applied in the green
                            ' velocity slot path as well, and persist afterwards.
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
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        ' Ends the handler with the green velocity slot chart; the Finally block
                        ' clears the busy flag.
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 600 gives 600 × 0.005 = 3.0 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Green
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
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Reached when the green velocity block drew nothing, either because its flag was
                ' off or neither axis mode was True.
                If _ForceChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        ' Force data for the green chart is read from the shared force array after
                        ' the pumped messages.
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' Example: a 5-item force array plots indices 0 to 2, three green
                            ' points at x = 0, 1 and 2.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Green
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    ElseIf XAxisTime = True Then


                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 10 gives 10 × 0.005 = 0.05 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Green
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
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Distance is the final check for green; with this flag off as well, the block
                ' ends with an empty chart shown again.
                If _DistanceChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then

                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        ' The distance array is read only after the earlier velocity and force
                        ' checks have drawn nothing.
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' On the slot scale the x value is the raw index, so a distance
                                ' item at index 75 is drawn at x = 75.
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Green
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 1000 gives 1000 × 0.005 = 5.0; such an index is
                                ' plotted only when the array has at least 1003 items.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Green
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
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub
                    End If
                End If


                ' Restores visibility and cursor when no green chart was drawn.
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default
            End If

            ' Fourth colour block, the same steps again with System.Drawing.Color.Red for each
            ' point.
            If cboChartChoices.Text = "Red" Then

                ' The series is cleared before the chart is hidden, so the old points are gone
                ' before any flag is tested.
                ExpandedChartView.Series(0).Points.Clear()
                ExpandedChartView.Visible = False
                ' The title at index 0 is removed only when one exists, since RemoveAt throws on
                ' an empty collection.
                If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
                Veldata.Clear()

                CurrentLineThickness = 2
                ' Element 5 of the info array is needed here just as in the other blocks; a
                ' shorter array stops the red redraw before the wait cursor appears.
                lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
                lblGaugeID.Visible = True
                lblGaugeIDSeperator.Visible = True
                lblGaugeIDStatus.Visible = True
                Me.Cursor = Cursors.WaitCursor

                ' Velocity first again: with the flag set and an axis mode True, this draws the
                ' red velocity chart and exits.
                If _VelocityChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then
                        ' Pending messages run while the busy flag is held, so the red redraw
                        ' cannot be re-entered from them.
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' Example: a 4-item velocity array plots indices 0 and 1, two red
                            ' points.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ' Red is applied per point on the point that AddXY has just
                                ' created.
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Red
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ' The marker and tick settings appear again only on the velocity slot
                            ' path and stay set for later redraws.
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
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        ' Exits with the red velocity slot chart shown, skipping the force and
                        ' distance checks.
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataV
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 300 gives 300 × 0.005 = 1.5 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Red
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' The 0.25 label interval matches 50 samples at the 0.005 step, as on
                            ' every time-scale chart.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Velocity Chart")
                            lblChartType.Text = "Expanded View of Velocity Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Reached when red velocity drew nothing; the force flag is checked with slots
                ' before time.
                If _ForceChartExpandedView Then
                    x = 0
                    If XAxisSlots = True Then
                        Application.DoEvents()
                        ' Force data for the red chart comes from the same shared force array.
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            ' Example: a 100-item force array plots indices 0 to 97, ninety-eight
                            ' red points.
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Red
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ' Labels every 50 slots; with 98 points, labels appear at 0 and 50.
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If
                        ExpandedChartView.Visible = True
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    ElseIf XAxisTime = True Then


                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataF
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 800 gives 800 × 0.005 = 4.0 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Red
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
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                            ExpandedChartView.Titles.Add("Force Chart")
                            lblChartType.Text = "Expanded View of Force Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    End If
                End If

                ' Distance is the final red chart checked. With its flag off, the chart is shown
                ' again, empty, at the end of the branch.
                If _DistanceChartExpandedView Then
                    ' x is reset before the distance axis branches write it in the loop.
                    x = 0
                    If XAxisSlots = True Then

                        Application.DoEvents()
                        ' The distance array is bound after the pumped messages, as on every other
                        ' path.
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Slot scale: a distance item at index 42 is drawn at x = 42.
                                x = _v
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Red
                            Next
                            ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                            ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                            ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                            ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                            ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                            ExpandedChartView.Series(0).Points.FindMaxByValue()
                            ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                            ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                            ExpandedChartView.Titles.Add("Distance Chart")
                            lblChartType.Text = "Expanded View of Distance Chart"
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)

                        End If
                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub

                    ElseIf XAxisTime = True Then

                        x = 0
                        Application.DoEvents()
                        tempArray = _BLEAppArrayMessageCHARTDataD
                        If tempArray.Length > 0 Then

                            Dim Points As Integer = 0

                            For _v = 0 To tempArray.Length - 3
                                Points = Points + 1
                            Next
                            For _v = 0 To tempArray.Length - 3

                                Veldata.Add(tempArray(_v))
                                ' Example: index 250 gives 250 × 0.005 = 1.25 on the time axis.
                                x = _v * 0.005
                                y = tempArray(_v)


                                ExpandedChartView.Series(0).Points.AddXY(x, y)
                                ExpandedChartView.Series(0).BorderWidth = 2
                                ExpandedChartView.Series(0).Points(_v).Color = System.Drawing.Color.Red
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
                            Dim callout As New DataVisualization.Charting.CalloutAnnotation
                            ExpandedChartView.Annotations.Add(callout)
                        End If

                        Me.Cursor = Cursors.Default
                        ExpandedChartView.Visible = True
                        Exit Sub
                    End If
                End If


                ' Reached only when no red chart was drawn; the empty chart is shown again and the
                ' cursor reset.
                ExpandedChartView.Visible = True
                Me.Cursor = Cursors.Default
            End If

            Finally
                ' Runs on every exit from the Try (the normal end, each Exit Sub and any
                ' exception), so the next selection change can start a new redraw.
                _chartChoiceRedrawBusy = False
            End Try
        End If
    End Sub

End Class
