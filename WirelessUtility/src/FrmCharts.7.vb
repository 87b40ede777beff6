' Three click handlers fill the force, distance and velocity charts from arrays of text entries.
' The velocity handler sends a download request on serialCOMDiscover, waits while a progress
' control repaints, reads the reply, and accepts it only when it splits into exactly 352 entries.
' The two reset handlers replot from arrays already held in form fields and do not contact the
' device. In each handler, every entry except the last two becomes a point, and entries 350 and
' 351 fill the two labels for that chart. XAxisSlots is checked before XAxisTime and decides
' whether x is the sample index or the index times 0.005 seconds. The handlers share the form
' fields x, y, tempArray, UPT and Veldata, so Veldata ends up holding whichever chart was drawn
' last.
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replots the force chart from _BLEAppArrayMessageCHARTDataF. The array needs at least 352
    ''' entries, which are 350 plotted points plus the two label values. With fewer entries, an
    ''' index fails and the Catch reports it.
    ''' </summary>
    Private Sub btnResetForce_Click(sender As Object, e As EventArgs) Handles btnResetForce.Click
        Dim resetcounter As Integer
        resetcounter = 0
        UPT = 0
        x = 0
        Dim DataPoint As CalloutAnnotation
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The series and Veldata are emptied first so the replot does not append to earlier
            ' points. Veldata is shared with the other charts, so afterwards it holds the force
            ' values.
            GUForceChart.Series(0).Points.Clear()
            Veldata.Clear()

            If XAxisSlots = True Then
                ' DoEvents lets the wait cursor and the cleared chart paint before Thread.Sleep
                ' blocks the UI thread for two seconds. During the sleep the form does not
                ' respond.
                System.Windows.Forms.Application.DoEvents()
                Thread.Sleep(2000)
                tempArray = _BLEAppArrayMessageCHARTDataF
                If tempArray.Length > 0 Then
                    For i As Integer = 0 To tempArray.Length - 3
                        resetcounter = resetcounter + 1
                    Next
                    ' The bound Length - 3 stops two entries short of the end, because the last
                    ' two entries are label values, not samples. With 352 entries, i runs from 0
                    ' to 349 and gives 350 points.
                    For i As Integer = 0 To tempArray.Length - 3
                        Veldata.Add(tempArray(i))
                        x = i
                        y = tempArray(i)
                        GUForceChart.Series(0).Points.AddXY(x, y)
                    Next
                    ' Drag-selection zoom with auto-scroll is enabled on both axes, so a section
                    ' of the 350 points can be inspected.
                    GUForceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUForceChart.ChartAreas(0).CursorY.AutoScroll = True
                    ' A step of 50 slots splits the 0–349 range into seven grid intervals.
                    GUForceChart.ChartAreas(0).AxisX.Interval = 50
                    GUForceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.Series(0).Points.FindMaxByValue()
                    GUForceChart.ChartAreas(0).AxisY.Title = "Force (N)"
                    GUForceChart.ChartAreas(0).AxisX.Title = "Slots"
                    ' Each run adds one more CalloutAnnotation to the chart's Annotations
                    ' collection, and the earlier ones stay in it.
                    DataPoint = New CalloutAnnotation
                    GUForceChart.Annotations.Add(DataPoint)
                End If

                ' This runs even when tempArray is empty, so an empty array throws here and the
                ' Catch shows the error.
                lblForceVD.Text = tempArray(350).ToString
                lblForceRate.Text = tempArray(351).ToString
                ' The data flag is set and btnPrint is enabled only after both labels were filled,
                ' so a failed index leaves them unchanged.
                ForceDATAPopulated = True
                btnPrint.Enabled = True
                RuntimeLoadedCharts = False
                ' Return keeps the XAxisTime block from also running when both flags are set, so
                ' slot mode wins.
                Me.Cursor = Cursors.Default
                Return
            End If
            If XAxisTime = True Then
                x = 0
                System.Windows.Forms.Application.DoEvents()
                Thread.Sleep(2000)
                tempArray = _BLEAppArrayMessageCHARTDataF
                If tempArray.Length > 0 Then
                    For i As Integer = 0 To tempArray.Length - 3
                        resetcounter = resetcounter + 1
                    Next
                    For i As Integer = 0 To tempArray.Length - 3
                        Veldata.Add(tempArray(i))
                        ' Time mode spaces samples 0.005 s apart. For example, index 200 maps to
                        ' 1.0 and the last point, index 349, maps to 1.745.
                        x = i * 0.005
                        y = tempArray(i)
                        GUForceChart.Series(0).Points.AddXY(x, y)
                    Next
                    GUForceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUForceChart.ChartAreas(0).CursorY.AutoScroll = True
                    ' A step of 0.25 s equals 50 samples at 0.005 s each, matching the 50-slot
                    ' step used in slot mode.
                    GUForceChart.ChartAreas(0).AxisX.Interval = 0.25
                    GUForceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.Series(0).Points.FindMaxByValue()
                    GUForceChart.ChartAreas(0).AxisY.Title = "Force (N)"
                    GUForceChart.ChartAreas(0).AxisX.Title = "Time (Sec)"
                    DataPoint = New CalloutAnnotation
                    GUForceChart.Annotations.Add(DataPoint)
                End If

                lblForceVD.Text = tempArray(350).ToString
                lblForceRate.Text = tempArray(351).ToString
                ForceDATAPopulated = True
                btnPrint.Enabled = True
                RuntimeLoadedCharts = False
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' Restoring the cursor before the message box keeps the wait cursor from staying after
            ' a failed replot.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same replot as the force reset, but for GUDistanceChart from
    ''' _BLEAppArrayMessageCHARTDataD, setting the distance labels and DisDATAPopulated.
    ''' </summary>
    Private Sub btnResetDistance_Click(sender As Object, e As EventArgs) Handles btnResetDistance.Click
        Dim resetcounter As Integer
        Dim DataPoint As CalloutAnnotation

        Me.Cursor = Cursors.WaitCursor

        GUDistanceChart.Series(0).Points.Clear()
        Veldata.Clear()
        x = 0
        If XAxisSlots = True Then
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(2000)
            tempArray = _BLEAppArrayMessageCHARTDataD
            If tempArray.Length > 0 Then
                For i As Integer = 0 To tempArray.Length - 3
                    resetcounter = resetcounter + 1
                Next
                For i As Integer = 0 To tempArray.Length - 3
                    Veldata.Add(tempArray(i))
                    x = i
                    y = tempArray(i)
                    GUDistanceChart.Series(0).Points.AddXY(x, y)
                Next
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
                GUDistanceChart.ChartAreas(0).AxisX.Title = "Slots"
                DataPoint = New CalloutAnnotation
                GUDistanceChart.Annotations.Add(DataPoint)
            End If

            ' Entries 350 and 351 are read directly, so this needs at least 352 entries even
            ' though the plotting loop adapts to any length.
            lblDisVD.Text = tempArray(350).ToString
            lblDisRate.Text = tempArray(351).ToString
            DisDATAPopulated = True
            btnPrint.Enabled = True
            RuntimeLoadedCharts = False
            Me.Cursor = Cursors.Default
            Return
        End If
        If XAxisTime = True Then
            x = 0
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(2000)
            tempArray = _BLEAppArrayMessageCHARTDataD
            If tempArray.Length > 0 Then
                For i As Integer = 0 To tempArray.Length - 3
                    resetcounter = resetcounter + 1
                Next
                For i As Integer = 0 To tempArray.Length - 3
                    Veldata.Add(tempArray(i))
                    ' Distance uses the same 0.005 s spacing as force, so both charts share one
                    ' time scale.
                    x = i * 0.005
                    y = tempArray(i)
                    GUDistanceChart.Series(0).Points.AddXY(x, y)
                Next
                GUDistanceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                GUDistanceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                GUDistanceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                GUDistanceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                GUDistanceChart.ChartAreas(0).CursorX.AutoScroll = True
                GUDistanceChart.ChartAreas(0).CursorY.AutoScroll = True
                GUDistanceChart.ChartAreas(0).AxisX.Interval = 0.25
                GUDistanceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                GUDistanceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                GUDistanceChart.Series(0).Points.FindMaxByValue()
                GUDistanceChart.ChartAreas(0).AxisY.Title = "Distance (m)"
                GUDistanceChart.ChartAreas(0).AxisX.Title = "Time (Sec)"
                DataPoint = New CalloutAnnotation
                GUDistanceChart.Annotations.Add(DataPoint)
            End If

            lblDisVD.Text = tempArray(350).ToString
            lblDisRate.Text = tempArray(351).ToString
            DisDATAPopulated = True
            btnPrint.Enabled = True
            RuntimeLoadedCharts = False
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Requests the velocity curve from the device and plots it. The reply is plotted only when it
    ''' splits into exactly 352 pieces. Any other count leaves the chart empty, because the series
    ''' and Veldata were cleared before the request.
    ''' </summary>
    Private Sub btnDownloadVel_Click(sender As Object, e As EventArgs) Handles btnDownloadVel.Click

        UPT = 0
        Dim resetcounter As Integer
        resetcounter = 0
        x = 0
        Dim DataPoint As CalloutAnnotation
        Try
            ' The compare checkbox and the velocity buttons are shown before the download, whether
            ' or not it succeeds.
            chkCompare1.Visible = True
            btnDownloadVel.Visible = True

            btnExpandScreenVel.Visible = True


            btnResetVel.Visible = True
            If XAxisSlots = True Then
                GUVelocityChart.Series(0).Points.Clear()
                Veldata.Clear()
                UserControl15.Visible = True
                System.Windows.Forms.Application.DoEvents()
                ' The request is the text <dl_curves,v> ended by a carriage return. The reply is
                ' read in one piece only after the fixed wait below.
                serialCOMDiscover.Write("<dl_curves,v>" & vbCr)

                ' UPT starts at 0 and grows by 10 per pass until it reaches 90. The loop therefore
                ' runs nine times with 200 ms sleeps, about 1.8 s in all, and UserControl15 is
                ' updated with each new UPT.
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl15.rr = UPT
                    ' Invalidate, Update and Refresh force an immediate repaint. The loop runs on
                    ' the UI thread and pumps no messages, so a plain invalidation would not be
                    ' drawn until the loop ends.
                    UserControl15.Invalidate()
                    UserControl15.Update()
                    UserControl15.Refresh()
                    Thread.Sleep(200)
                Loop While UPT < 90
                UserControl15.Visible = False
                Me.Cursor = Cursors.Default
                ' ReadExisting returns only what is already in the port's buffer. Data still
                ' arriving after the 1.8 s wait is not part of this reply.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                ' Splitting on carriage return with RemoveEmptyEntries drops blank pieces, so a
                ' trailing or doubled CR does not change the count.
                _BLEAppArrayMessageCHARTDataV = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                ' Exactly 352 pieces are required: 350 samples plus the two label values at
                ' indices 350 and 351.
                If _BLEAppArrayMessageCHARTDataV.Count = 352 Then
                    GUVelocityChart.Series(0).Points.Clear()
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    If tempArray.Length > 0 Then
                        For i As Integer = 0 To tempArray.Length - 3
                            resetcounter = resetcounter + 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            x = i
                            ' Assigning the string entry to the Double y converts it implicitly. A
                            ' non-numeric entry throws, and the Catch below shows the error and
                            ' ends the handler.
                            y = tempArray(i)
                            GUVelocityChart.Series(0).Points.AddXY(x, y)
                            GUVelocityChart.Series(0).BorderWidth = 3
                        Next
                        GUVelocityChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        GUVelocityChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        GUVelocityChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        GUVelocityChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        GUVelocityChart.ChartAreas(0).CursorX.AutoScroll = True
                        GUVelocityChart.ChartAreas(0).CursorY.AutoScroll = True
                        GUVelocityChart.ChartAreas(0).AxisX.Interval = 50
                        GUVelocityChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        GUVelocityChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        GUVelocityChart.Series(0).Points.FindMaxByValue()
                        GUVelocityChart.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        GUVelocityChart.ChartAreas(0).AxisX.Title = "Slots"
                        DataPoint = New CalloutAnnotation
                        GUVelocityChart.Annotations.Add(DataPoint)
                    End If

                    ' Count was checked to be 352, so indices 350 and 351 exist here.
                    lblVelVD.Text = tempArray(350).ToString
                    lblVelRate.Text = tempArray(351).ToString
                    VelDATAPopulated = True
                    btnPrint.Enabled = True
                    RuntimeLoadedCharts = False
                    DoesDataExistVel = True
                    GUVelocityChart.Visible = True

                    btnSaveVelChart.Visible = True

                    Me.Cursor = Cursors.Default

                Else
                    ' When the count is wrong, no message is shown. The progress control is hidden
                    ' and the cleared chart stays empty.
                    UserControl15.Visible = False

                    UserControl15.Visible = False
                End If
            ElseIf XAxisTime = True Then
                ' Time mode repeats the same request and wait. It differs only in using x = i *
                ' 0.005, the 0.25 s axis step and the axis title.
                x = 0
                GUVelocityChart.Series(0).Points.Clear()
                Veldata.Clear()
                UserControl15.Visible = True
                System.Windows.Forms.Application.DoEvents()
                serialCOMDiscover.Write("<dl_curves,v>" & vbCr)

                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl15.rr = UPT
                    UserControl15.Invalidate()
                    UserControl15.Update()
                    UserControl15.Refresh()
                    Thread.Sleep(200)
                Loop While UPT < 90
                UserControl15.Visible = False
                Me.Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataV = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                If _BLEAppArrayMessageCHARTDataV.Count = 352 Then
                    GUVelocityChart.Series(0).Points.Clear()
                    tempArray = _BLEAppArrayMessageCHARTDataV
                    If tempArray.Length > 0 Then
                        For i As Integer = 0 To tempArray.Length - 3
                            resetcounter = resetcounter + 1
                        Next
                        For i As Integer = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(i))
                            ' With 352 entries, the time axis spans 0 to 1.745 s, the same span as
                            ' the force and distance charts in time mode.
                            x = i * 0.005
                            y = tempArray(i)
                            GUVelocityChart.Series(0).Points.AddXY(x, y)
                        Next
                        GUVelocityChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        GUVelocityChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        GUVelocityChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        GUVelocityChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        GUVelocityChart.ChartAreas(0).CursorX.AutoScroll = True
                        GUVelocityChart.ChartAreas(0).CursorY.AutoScroll = True
                        GUVelocityChart.ChartAreas(0).AxisX.Interval = 0.25
                        GUVelocityChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        GUVelocityChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        GUVelocityChart.Series(0).Points.FindMaxByValue()
                        GUVelocityChart.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                        GUVelocityChart.ChartAreas(0).AxisX.Title = "Time (sec)"
                        DataPoint = New CalloutAnnotation
                        GUVelocityChart.Annotations.Add(DataPoint)
                    End If
                    ' The labels and flags are filled only inside the 352-count branch, so a short
                    ' reply leaves the previous label text in place.
                    lblVelVD.Text = tempArray(350).ToString
                    lblVelRate.Text = tempArray(351).ToString
                    VelDATAPopulated = True
                    btnPrint.Enabled = True
                    RuntimeLoadedCharts = False
                    GUVelocityChart.Visible = True

                    btnSaveVelChart.Visible = True

                    Me.Cursor = Cursors.Default
                Else
                    UserControl15.Visible = False

                    UserControl15.Visible = False
                End If
            End If
        Catch ex As Exception
            ' The progress control is hidden here as well, because the serial write, the read or a
            ' string-to-Double conversion can fail while it is still shown.
            UserControl15.Visible = False
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
            Return
        End Try
    End Sub
End Class
