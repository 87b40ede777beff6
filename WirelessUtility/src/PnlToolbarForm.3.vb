' Redraws the form's expanded chart from one of three shared data arrays (velocity, force or
' distance) when the reset button is clicked. The handler first clears the chart's points, its
' title and the Veldata list. It then checks the velocity, force and distance flags in that order,
' and inside each one XAxisSlots before XAxisTime. The first branch that matches picks the array,
' the axis titles and the X scale, and the handler returns once it has drawn. Slot mode plots the
' sample index on X, while time mode plots the index times 0.005. A wait cursor is shown while the
' handler runs and is restored on every exit path, including the Catch.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports System.IO.Ports

Partial Public Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 2 at the start of each redraw, the same value the plotting loops write to the series
    ''' border width as a literal.
    ''' </summary>
    Private CurrentLineThickness As Integer

#Region "Expand Chart Button Click"
    ''' <summary>
    ''' Reads the mode flags, the axis flags and the message arrays held elsewhere in the partial
    ''' class. It writes the shared x, y, tempArray and Veldata fields as it plots.
    ''' </summary>
    Private Sub btnResetLine_Click(sender As Object, e As EventArgs) Handles btnResetLine.Click
        Try
            ' Points are cleared before anything else, so a redraw that fails or finds an empty
            ' array leaves an empty plot rather than the previous curve.
            ExpandedChartView.Series(0).Points.Clear()
            ExpandedChartView.Visible = False
            ' Removes the title left by the previous draw, if there is one.
            If ExpandedChartView.Titles.Count > 0 Then
                ExpandedChartView.Titles.RemoveAt(0)
            End If
            ' Veldata is emptied here and refilled with exactly the values plotted below,
            ' whichever of the three arrays they come from.
            Veldata.Clear()
            CurrentLineThickness = 2

            ' Element 5 of the info array supplies the gauge ID. An array with fewer than six
            ' elements, or a Nothing array, throws here before the wait cursor is set, and the
            ' Catch still shows the chart and a message.
            lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
            lblGaugeID.Visible = True
            lblGaugeIDSeperator.Visible = True
            lblGaugeIDStatus.Visible = True

            ' The Catch restores the default cursor if an exception occurs after this point.
            Me.Cursor = Cursors.WaitCursor

            ' Each inner branch ends in Return, so only one chart is drawn per click. If a mode
            ' flag is set but neither axis flag is, control drops through to the next mode check.
            If _VelocityChartExpandedView = True Then
                x = 0
                If XAxisSlots = True Then

                    ' DoEvents processes pending window messages, such as the hidden chart and the
                    ' label changes, before Sleep blocks the UI thread for two seconds, during
                    ' which the form does not respond.
                    Application.DoEvents()

                    Thread.Sleep(2000)
                    ' The array is read only after the pause, so the plot uses whatever the shared
                    ' field holds at that moment, not what it held at the click.
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    Dim y1Size As Integer = 0
                    ' With an empty array nothing is plotted and no title is added, so the next
                    ' click finds no title to remove. A Nothing array throws on
                    ' Length and lands in the Catch.
                    If tempArray.Length > 0 Then
                        For i = 0 To tempArray.Length - 3
                            y1Size = y1Size + 1
                        Next

                        ' The bound Length - 3 leaves out the last two elements: an array of 10
                        ' values plots indexes 0 to 7, eight points. With one or two elements the
                        ' loop runs zero times, yet the titles below are still added because
                        ' Length is above zero.
                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' In slot mode X is the raw sample index, so the point at position i
                            ' sits at i on the axis.
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                            ' Only this branch colours each point orange; the other five branches
                            ' never set a point colour.
                            ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                        Next
                        ' Selection, zoom and auto-scroll on both axes let the user drag out a
                        ' range on the chart to zoom into it and scroll while zoomed.
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                        ' A label every 50 slots covers the same span as the 0.25 interval of time
                        ' mode, since 50 samples times 0.005 is 0.25.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50

                        ' Diamond markers and the outside tick every 10 slots are set only in this
                        ' branch. Nothing in this handler resets them, so a later draw in another
                        ' mode keeps them.
                        ExpandedChartView.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond
                        ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.OutsideArea
                        ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.Interval = 10

                        ' MajorGrid to NOTSET instead of None
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                        ' Each draw adds exactly one title, and that title is the one removed at
                        ' index 0 on the next click.
                        ExpandedChartView.Titles.Add("Velocity Chart")
                        lblChartType.Text = "Expanded View of Velocity Chart"
                        ' A new callout annotation is added on every draw that has data, and this
                        ' handler never removes earlier ones.
                        Dim ca As New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(ca)

                    End If
                    ' The chart is made visible even when the array was empty, which shows an
                    ' empty plot area.
                    ExpandedChartView.Visible = True


                    Me.Cursor = Cursors.Default
                    Return
                ElseIf XAxisTime = True Then
                    x = 0
                    Application.DoEvents()
                    Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    Dim y2Size As Integer = 0
                    If tempArray.Length > 0 Then
                        For i = 0 To tempArray.Length - 3
                            y2Size = y2Size + 1
                        Next
                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' Time mode scales the index by 0.005: i = 200 gives 1.0 and i = 50
                            ' gives 0.25, one label interval.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                        Next
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                        ' One label every 0.25 on the time axis, which is every 50 samples at
                        ' 0.005 apiece.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ' MajorGrid to NOTSET instead of None
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                        ExpandedChartView.Titles.Add("Velocity Chart")
                        lblChartType.Text = "Expanded View of Velocity Chart"
                        Dim ca As New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(ca)

                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True


                    Return
                End If
            End If
            If _ForceChartExpandedView = True Then
                x = 0
                If XAxisSlots = True Then
                    Application.DoEvents() 'Do not remove this FREEZES UP WITHOUT IT
                    Thread.Sleep(2000)
                    ' The force branches read the force array but otherwise follow the velocity
                    ' layout, without the point colour, marker or tick settings of the velocity
                    ' slot branch.
                    tempArray = _BLEAppArrayMessageCHARTDataF
                    Dim y3Size As Integer = 0
                    If tempArray.Length > 0 Then
                        For i = 0 To tempArray.Length - 3
                            y3Size = y3Size + 1
                        Next

                        For i = 0 To tempArray.Length - 3
                            ' Force values also go into Veldata, so after a force redraw the list
                            ' holds force samples and not velocity.
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                        Next
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                        ' Same 50-slot label spacing as the velocity slot branch, keeping the slot
                        ' scale identical across chart types.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                        ExpandedChartView.Titles.Add("Force Chart")
                        lblChartType.Text = "Expanded View of Force Chart"
                        Dim ca As New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(ca)

                    End If
                    ExpandedChartView.Visible = True

                    Me.Cursor = Cursors.Default
                    Return
                ElseIf XAxisTime = True Then
                    x = 0
                    Application.DoEvents()
                    Thread.Sleep(2000)
                    ' The force array is read after the same two-second pause, so it too reflects
                    ' the field's value at that moment.
                    tempArray = _BLEAppArrayMessageCHARTDataF
                    Dim y40size As Integer = 0
                    If tempArray.Length > 0 Then
                        For i = 0 To tempArray.Length - 3
                            y40size = y40size + 1
                        Next

                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' The same 0.005 step as the velocity time branch: the last plotted
                            ' index of a 10-value array, 7, gives 0.035.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2

                        Next
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ' MajorGrid to NOTSET instead of None
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                        ExpandedChartView.Titles.Add("Force Chart")
                        lblChartType.Text = "Expanded View of Force Chart"
                        Dim ca As New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(ca)

                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True

                    Return
                End If
            End If
            ' Distance is checked last, so it is drawn only when neither the velocity nor the
            ' force block reached a drawing branch.
            If _DistanceChartExpandedView = True Then
                x = 0
                If XAxisSlots = True Then
                    Application.DoEvents() 'Do not remove this FREEZES UP WITHOUT IT
                    Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    Dim y5Size As Integer = 0
                    If tempArray.Length > 0 Then
                        For i = 0 To tempArray.Length - 3
                            y5Size = y5Size + 1
                        Next

                        For i = 0 To tempArray.Length - 3
                            ' Distance samples are also collected in Veldata, replacing whatever
                            ' the list held before the reset.
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                        Next
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                        ' The distance slot branch uses the same 50-slot spacing and leaves the
                        ' marker and tick settings as the chart last had them.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()


                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Distnace (m)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                        ExpandedChartView.Titles.Add("Distance Chart")
                        lblChartType.Text = "Expanded View of Distance Chart"
                        Dim ca As New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(ca)

                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True

                    Return
                ElseIf XAxisTime = True Then
                    x = 0
                    Application.DoEvents() 'Do not remove this FREEZES UP WITHOUT IT
                    Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    Dim y50size As Integer = 0
                    If tempArray.Length > 0 Then
                        For i = 0 To tempArray.Length - 3
                            y50size = y50size + 1
                        Next
                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' Time scaling is shared with the other two time branches, so all
                            ' three time charts line up on one seconds axis.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                        Next
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True

                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ' MajorGrid to NOTSET instead of None
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                        ExpandedChartView.Titles.Add("Distance Chart")
                        lblChartType.Text = "Expanded View of Distance Chart"
                        Dim ca As New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(ca)

                    End If
                    ' Unlike the other five branches, this one has no Return and falls through to
                    ' the common ending below, which sets the same cursor and visibility again.
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True

                End If
            End If
            ' Reached after the distance time branch, or when no flag led to a drawing branch. In
            ' the second case the chart is shown as the reset left it, with no points.
            ExpandedChartView.Visible = True
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any exception ends here, such as a Nothing data array or an info array with too few
            ' elements. The cursor and chart visibility are restored and the message text is
            ' shown. Points added before the failure stay on the chart.
            Me.Cursor = Cursors.Default
            ExpandedChartView.Visible = True
            MessageBox.Show("Unable to display the expanded chart: " & ex.Message)


        End Try
    End Sub
#End Region
End Class
