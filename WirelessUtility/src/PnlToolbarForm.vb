' Fills one expanded chart when the form loads, using one of three shared sample arrays (velocity,
' force or distance). Shared flags choose which array is used and whether the X axis counts slots
' or seconds. The checks run in a fixed order (velocity, then force, then distance, and within
' each, slots before time), and the first matching pair builds the chart and stops. Each plotted
' value is also appended to Veldata. If anything throws, the form drops into an error state: red
' bottom panel, cancel icon and a message.
Partial Public Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects every value plotted by this instance, whatever the chart type. It is never cleared
    ''' here, so it holds only what the single Load pass adds.
    ''' </summary>
    Private Veldata As New ArrayList
    ''' <summary>
    ''' Scratch coordinates for the point being added. Each branch resets x to 0 before plotting.
    ''' </summary>
    Private x As Double
    Private y As Double
    ''' <summary>
    ''' Set to True once the Load handler starts configuring the form.
    ''' </summary>
    Private HasFormLoaded As Boolean

    ''' <summary>
    ''' Builds the chart for the active type and axis mode. Every path sets the cursor back to
    ''' Default, whether through a branch's own reset, the reset after the branch checks, or the
    ''' Catch block.
    ''' </summary>
    Private Sub PnlToolbarForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Starts in the normal state: error icon hidden, message blank, bottom panel green.
            ' Only the Catch block changes these.
            Pic2.Visible = False
            lblGraphNotification.Text = ""
            PnlBottomForm.BackColor = Color.LightGreen
            ' Clearing the series first makes Points(i) in the loops refer to the point added in
            ' the same pass.
            ExpandedChartView.Series(0).Points.Clear()
            ' Element 5 of the shared info array supplies the gauge ID text.
            lblGaugeID.Text = _BLEAppArrayMessageINFO(5)
            lblGaugeID.Visible = True
            lblGaugeIDSeperator.Visible = True
            lblGaugeIDStatus.Visible = True
            Me.HasFormLoaded = True
            ' The wait cursor stays up through the 2000 ms pause and the plotting. It is reset on
            ' every exit path.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


            ' Each completed sub-branch returns, so a later chart type is considered only when
            ' this flag is False or neither axis flag is True.
            If _VelocityChartExpandedView Then
                x = 0
                If XAxisSlots Then
                    ' Pending window messages are processed first. The thread then pauses 2000 ms
                    ' before the shared array is read.
                    Application.DoEvents()
                    Threading.Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    ' An empty array skips plotting, but the chart is still made visible and the
                    ' cursor reset below. A Nothing array throws on Length and lands in the Catch
                    ' block.
                    If tempArray.Length > 0 Then



                        Dim DataCount As Integer = 0
                        Dim d As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        For i = 0 To tempArray.Length - 3
                            DataCount += 1
                        Next

                        ' The upper bound Length - 3 leaves out the last two elements. For a
                        ' 10-element array, i runs 0 to 7, giving 8 points at X = 0 to 7. With 1
                        ' or 2 elements the bound is negative, so nothing is plotted.
                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                            ' Only the velocity-by-slots view colours each point orange. This
                            ' works because the series was cleared, so index i is the point just
                            ' added.
                            ExpandedChartView.Series(0).Points(i).Color = Color.Orange
                        Next

                        ' With user selection on both cursors and zoomable scale views, dragging a
                        ' range on the chart zooms into it. AutoScroll scrolls the view while
                        ' selecting past an edge.
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                        'Enable range selection and zooming end user interface
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ' Labels fall every 50 slots, with major ticks every 10 slots below.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                        ' Diamond markers are set only in this branch. The other views draw the
                        ' line without them.
                        ExpandedChartView.Series(0).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
                        ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.OutsideArea
                        ExpandedChartView.ChartAreas(0).AxisX.MajorTickMark.Interval = 10
                        ' NotSet as the dash style suppresses the X-axis major grid lines and the
                        ' secondary Y-axis grid lines.
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"


                        ExpandedChartView.Titles.Add("Velocity Chart")

                        ' Only this view appends the collection speed value to the label text.
                        lblChartType.Text = "Expanded View of Velocity Chart - " & _GForceCollectionSpeed
                        d = New System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        ExpandedChartView.Annotations.Add(d)


                    End If
                    ' This is reached whether or not points were added, so an empty chart is still
                    ' shown.
                    ExpandedChartView.Visible = True
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Return
                End If


                ' Checked only when the slots flag is False, because the slots branch always
                ' returns.
                If XAxisTime Then
                    x = 0
                    Application.DoEvents()
                    Threading.Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    If tempArray.Length > 0 Then

                        Dim DataCount As Integer = 0
                        Dim d As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        For i = 0 To tempArray.Length - 3
                            DataCount += 1
                        Next


                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' Samples are spaced 0.005 s apart. For example, i = 200 plots at X =
                            ' 1.0 s.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2
                        Next
                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                        'Enable range selection and zooming end user interface
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ' 0.25 s between labels equals 50 samples at 0.005 s each. This matches
                        ' the 50-slot interval of the slots view.
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"

                        ExpandedChartView.Titles.Add("Velocity Chart")
                        lblChartType.Text = "Expanded View of Velocity Chart"
                        d = New System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        ExpandedChartView.Annotations.Add(d)

                    End If
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    ExpandedChartView.Visible = True
                    Return
                End If

            End If


            ' Reached only when the velocity flag is False, or it is True but neither axis flag is
            ' set.
            If _ForceChartExpandedView Then
                x = 0
                If XAxisSlots Then
                    Application.DoEvents()
                    Threading.Thread.Sleep(2000)
                    ' Force samples come from their own shared array but use the same Length - 3
                    ' bound, so the last two elements are not plotted.
                    tempArray = _BLEAppArrayMessageCHARTDataF
                    If tempArray.Length > 0 Then


                        Dim DataCount As Integer = 0
                        Dim d As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        For i = 0 To tempArray.Length - 3
                            DataCount += 1
                        Next


                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2

                        Next

                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                        'Enable range selection and zooming end user interface
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ' Apart from the array, the axis title and the chart title, this branch
                        ' matches the velocity-by-slots setup, without orange points or diamond
                        ' markers.
                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"


                        ExpandedChartView.Titles.Add("Force Chart")
                        lblChartType.Text = "Expanded View of Force Chart"
                        d = New System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        ExpandedChartView.Annotations.Add(d)

                    End If
                    ExpandedChartView.Visible = True
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Return
                End If

                If XAxisTime Then
                    x = 0
                    Application.DoEvents()
                    Threading.Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataF
                    If tempArray.Length > 0 Then

                        Dim DataCount As Integer = 0
                        Dim d As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        For i = 0 To tempArray.Length - 3
                            DataCount += 1
                        Next


                        For i = 0 To tempArray.Length - 3

                            Veldata.Add(tempArray(i))
                            ' Same 0.005 s spacing as the velocity time view. For example, i = 40
                            ' plots at 0.2 s.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2

                        Next

                        'Enable range selection and zooming end user interface

                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Force (N)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"

                        ExpandedChartView.Titles.Add("Force Chart")
                        lblChartType.Text = "Expanded View of Force Chart"
                        d = New System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        ExpandedChartView.Annotations.Add(d)
                    End If
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    ExpandedChartView.Visible = True
                    Return
                End If
            End If


            ' Last chart type checked. It runs only when neither earlier type produced a chart.
            If _DistanceChartExpandedView Then
                x = 0
                If XAxisSlots Then
                    Application.DoEvents()
                    Threading.Thread.Sleep(2000)
                    ' Distance samples use the same Length - 3 bound and 50-slot label interval as
                    ' the other slot views.
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then


                        Dim DataCount As Integer = 0
                        Dim d As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        For i = 0 To tempArray.Length - 3
                            DataCount += 1
                        Next


                        For i = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2

                        Next

                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                        'Enable range selection and zooming end user interface
                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 50
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Slots"


                        ExpandedChartView.Titles.Add("Distance Chart")

                        lblChartType.Text = "Expanded View of Distance Chart"
                        d = New System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        ExpandedChartView.Annotations.Add(d)

                    End If
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    ExpandedChartView.Visible = True
                    Return
                End If

                ' Unlike the other time branches, this one has no Return. Control falls through to
                ' the final cursor reset below, which has no further effect.
                If XAxisTime Then
                    x = 0
                    Application.DoEvents()
                    Threading.Thread.Sleep(2000)
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then

                        Dim DataCount As Integer = 0
                        Dim d As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        For i = 0 To tempArray.Length - 3
                            DataCount += 1
                        Next


                        For i = 0 To tempArray.Length - 3

                            Veldata.Add(tempArray(i))
                            ' For example, i = 1000 plots at X = 5.0 s, with labels every 0.25 s.
                            x = i * 0.005
                            y = tempArray(i)
                            ExpandedChartView.Series(0).Points.AddXY(x, y)
                            ExpandedChartView.Series(0).BorderWidth = 2

                        Next

                        'Enable range selection and zooming end user interface

                        ExpandedChartView.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        ExpandedChartView.ChartAreas(0).CursorY.IsUserSelectionEnabled = True

                        ExpandedChartView.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        ExpandedChartView.ChartAreas(0).AxisY.ScaleView.Zoomable = True

                        ExpandedChartView.ChartAreas(0).CursorX.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).CursorY.AutoScroll = True
                        ExpandedChartView.ChartAreas(0).AxisX.Interval = 0.25
                        ExpandedChartView.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
                        ExpandedChartView.Series(0).Points.FindMaxByValue()

                        ExpandedChartView.ChartAreas(0).AxisY.Title = "Distance (m)"
                        ExpandedChartView.ChartAreas(0).AxisX.Title = "Time (Sec)"

                        ExpandedChartView.Titles.Add("Distance Chart")
                        lblChartType.Text = "Expanded View of Distance Chart"

                        d = New System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation
                        ExpandedChartView.Annotations.Add(d)
                    End If
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    ExpandedChartView.Visible = True
                End If
            End If
            ' Reached when no chart flag matched, when a flag matched without an axis flag, or
            ' after the distance-by-time branch. The chart's visibility is left unchanged here.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' Any exception in setup or plotting ends here. The wait cursor is cleared, and the
            ' icon, message and Tomato panel replace the green normal state. Points added before
            ' the failure stay in the series.
            Me.Cursor = Cursors.Default
            Pic2.Visible = True
            Pic2.Image = My.Resources.icons8_cancel_40
            lblGraphNotification.Visible = True
            lblGraphNotification.Text = "There was an issue populating the selected Chart."
            PnlBottomForm.BackColor = Color.Tomato
        End Try
    End Sub
End Class
