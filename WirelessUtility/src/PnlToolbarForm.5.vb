' Handles the button that makes the plotted line one step thinner by rebuilding the expanded chart
' from scratch at the new width. The click handler lowers CurrentLineThickness and clears the
' single series, its first title and Veldata. It then picks one stored sample array by checking
' the velocity, force and distance view flags in that order, and plots it against either slot
' index or elapsed time, as chosen by XAxisSlots or XAxisTime. Each branch sets the zoom, cursor,
' axis and title settings again after the clear. The exception path adds the thickness back so a
' failed redraw does not leave it lowered.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lowers the thickness by one, with 2 as the floor, and redraws whichever chart is currently
    ''' expanded so the new width shows. Most branches end with Exit Sub, so at most one data set is
    ''' plotted per click.
    ''' </summary>
    Private Sub btnDecreaseLine_Click(sender As Object, e As EventArgs) Handles btnDecreaseLine.Click
        Try
            ' At the floor of 2 the click does nothing at all: no clearing and no redraw, so the
            ' current chart stays exactly as it was.
            If CurrentLineThickness = 2 Then
                Exit Sub
            End If

            ' Decremented before any redraw work; the catch block adds one back if anything below
            ' throws.
            CurrentLineThickness -= 1
            'various parts of the charts must be cleared because xaxis max points does not work once maxpoint has been reach ...etc


            ExpandedChartView.Series(0).Points.Clear()
            ExpandedChartView.Visible = False
            ' Only the first title is removed, and each plotting branch adds exactly one title
            ' back, so repeated clicks that reach a branch do not pile up titles.
            If ExpandedChartView.Titles.Count > 0 Then ExpandedChartView.Titles.RemoveAt(0)
            ' Veldata is refilled with whichever series is redrawn, whether velocity, force or
            ' distance, so after this click it holds the plotted values only.
            Veldata.Clear()

            ' Element 5 of the INFO message array is shown as the gauge ID, and its separator and
            ' status labels are made visible alongside it.
            lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
            lblGaugeID.Visible = True
            lblGaugeIDSeperator.Visible = True
            lblGaugeIDStatus.Visible = True


            ' The wait cursor stays until a branch resets it, the catch block resets it, or the
            ' end of the method does.
            Me.Cursor = Cursors.WaitCursor


            ' Velocity is checked first; if its flag is set together with either axis flag, the
            ' force and distance checks are never reached. If neither axis flag is set, control
            ' falls through to the force check with the chart still cleared.
            If _VelocityChartExpandedView Then
                x = 0
                ' Slot mode uses the raw sample index as the X value.
                If XAxisSlots Then
                    ' Lets pending window messages, such as the cursor change, be processed before
                    ' the plotting loop runs.
                    Application.DoEvents()
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    ' An empty array skips plotting and all axis setup, leaving a visible but
                    ' blank chart with no title.
                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next
                        ' The loop stops at Length - 3, so the last two elements are never
                        ' plotted; a 10-element array gives indexes 0 to 7, which is 8 points. An
                        ' array of 1 or 2 elements yields no points but still gets titles and axis
                        ' settings.
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ' Setting BorderWidth on the series is what applies the new thickness;
                            ' it is the same value on every pass.
                            ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness
                            ' Only the velocity slot view colours its points one by one; the other
                            ' five views keep the series colour.
                            ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                        Next

                        ' Enables drag selection and zooming on both axes, with the view scrolling
                        ' when a selection reaches the edge of the plot area.
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ' Labels every 50 slots; the time views use 0.25 s, which is the same 50
                        ' samples at 0.005 s each.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50

                        ExpandedChartView.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond

                        ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.OutsideArea
                        ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.Interval = 10
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Dim maximum As DataPoint = ExpandedChartView.Series(0).Points.FindMaxByValue()


                        ' Axis titles and the chart title are set again on every redraw because
                        ' the title list was emptied above.
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                        ExpandedChartView.Titles.Add("Velocity Chart")

                        lblChartType.Text = "Expanded View of Velocity Chart"

                        Dim t = New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(t)

                    End If
                    ' The chart is shown and the cursor restored even when the array was empty,
                    ' then the method returns so no other chart is drawn.
                    ExpandedChartView.Visible = True
                    Me.Cursor = Cursors.Default
                    Exit Sub


                ElseIf XAxisTime Then

                    ' Time mode plots the same samples, but the X value is scaled from index to
                    ' seconds.
                    x = 0

                    Application.DoEvents()
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' Each sample is 0.005 s apart, so index 200 plots at 1.0 s and index
                            ' 7 at 0.035 s.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = CurrentLineThickness
                        Next

                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ' 0.25 s per label equals 50 samples, matching the slot view's interval of
                        ' 50.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Dim maximum As DataPoint = ExpandedChartView.Series(0).Points.FindMaxByValue()
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                        ExpandedChartView.Titles.Add("Velocity Chart")
                        lblChartType.Text = "Expanded View of Velocity Chart"
                        Dim t = New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(t)

                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True
                    Exit Sub

                End If
            End If

            ' Reached only when the velocity flag is clear, or when it is set without either axis
            ' flag. The layout is the same as the velocity branches, but it reads the F array and
            ' labels the Y axis in newtons.
            If _ForceChartExpandedView Then
                x = 0
                If XAxisSlots Then
                    Application.DoEvents()
                    tempArray = _BLEAppArrayMessageCHARTDataF
                    ' Same empty-array rule: with no force data the chart is shown blank and
                    ' untitled.
                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            ' Force samples also go into Veldata, the same list the velocity view
                            ' fills.
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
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
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Dim maximum As DataPoint = ExpandedChartView.Series(0).Points.FindMaxByValue()
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                        ExpandedChartView.Titles.Add("Force Chart")
                        lblChartType.Text = "Expanded View of Force Chart"
                        Dim t = New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(t)

                    End If
                    ExpandedChartView.Visible = True
                    Me.Cursor = Cursors.Default
                    Exit Sub


                ElseIf XAxisTime Then

                    x = 0

                    Application.DoEvents()
                    tempArray = _BLEAppArrayMessageCHARTDataF
                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' Same 0.005 s per sample spacing as the velocity time view, so the
                            ' two time axes line up.
                            x = i * 0.005
                            y = tempArray(i)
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
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Dim maximum As DataPoint = ExpandedChartView.Series(0).Points.FindMaxByValue()
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                        ExpandedChartView.Titles.Add("Force Chart")
                        lblChartType.Text = "Expanded View of Force Chart"
                        Dim t = New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(t)

                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True
                    Exit Sub

                End If
            End If

            ' Last of the three checks; it reads the D array and labels the Y axis in metres.
            If _DistanceChartExpandedView Then

                x = 0

                If XAxisSlots Then
                    Application.DoEvents()
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            ' Distance samples go into Veldata as well.
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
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
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Dim maximum As DataPoint = ExpandedChartView.Series(0).Points.FindMaxByValue()
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"
                        ExpandedChartView.Titles.Add("Distance Chart")
                        lblChartType.Text = "Expanded View of Distance Chart"
                        Dim t = New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(t)
                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True

                    ' Returns so the shared tail below is skipped; the cursor and visibility were
                    ' already reset just above.
                    Exit Sub

                ElseIf XAxisTime Then
                    ' The distance time branch has no Exit Sub, so after plotting it falls through
                    ' to the final lines, which repeat the visibility and cursor reset.
                    x = 0
                    Application.DoEvents()
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0
                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i * 0.005
                            y = tempArray(i)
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
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Dim maximum As DataPoint = ExpandedChartView.Series(0).Points.FindMaxByValue()
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"
                        ExpandedChartView.Titles.Add("Distance Chart")
                        lblChartType.Text = "Expanded View of Distance Chart"
                        Dim t = New DataVisualization.Charting.CalloutAnnotation()
                        ExpandedChartView.Annotations.Add(t)

                    End If
                    Me.Cursor = Cursors.Default
                    ExpandedChartView.Visible = True
                End If

            End If
            ' Reached when no chart flag is set, when a flag is set without either axis flag, or
            ' after the distance time branch. The chart is shown even if nothing was plotted into
            ' it.
            ExpandedChartView.Visible = True
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Undoes the earlier decrement so a failed redraw leaves the stored thickness
            ' unchanged, although the chart may be left partly cleared or partly refilled.
            CurrentLineThickness += 1
            ExpandedChartView.Visible = True
            Me.Cursor = Cursors.Default
            ' Only the exception message is shown; the user can click the button again to retry
            ' the redraw.
            MessageBox.Show(ex.Message)

        End Try
    End Sub


End Class
