' Downloads an acceleration curve pair from the device over the serial link and plots it on
' Chart4, and redraws the velocity, distance and force charts (Chart1 to Chart3) from arrays the
' form already holds. A timer enables the combined-chart buttons once those arrays have 352
' entries, and those buttons hand off to a new PnlToolbarForm. The members share the form-level
' tempArray, x, y and Veldata scratch fields and set the AccDATAPopulated, VelDATAPopulated and
' DisDATAPopulated flags, so two of these methods must not interleave. Every handler catches its
' own exceptions, restores the cursor and reports the message in a box, except the timer, which
' stays silent.
Imports System.Drawing.Printing

Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the curve command, shows progress on UserControl14 over nine passes, then reads
    ''' whatever the port has buffered and plots it only if it splits into exactly 1057
    ''' carriage-return-separated entries. The two branches differ only in how each pass waits.
    ''' Points are appended to the two Chart4 series, so any earlier points stay in place.
    ''' </summary>
    Private Async Sub PopulateAccChart()
        Try
            ' UPT drives the progress control; resetting it makes every download start the bar at
            ' 0, and the loop stops after the pass where it reaches 90.
            UPT = 0
            UserControl14.Visible = True
            ' Lets the form paint the progress control before the serial write and the wait loop
            ' begin.
            Application.DoEvents()
            If USBConnectionActive = False Then
                serialCOMDiscover.Write("<dl_curves,a>" & vbCr)
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl14.rr = UPT
                    UserControl14.Invalidate()
                    UserControl14.Update()
                    UserControl14.Refresh()
                    ' Nine passes of 5 seconds give the device about 45 seconds to send its reply
                    ' before anything is read. The wait leaves the UI thread free, so the form
                    ' keeps repainting and responding.
                    Await Threading.Tasks.Task.Delay(5000)
                Loop While UPT < 90
                UserControl14.Visible = False
                Me.Cursor = Cursors.Default
                ' ReadExisting returns only what has arrived by now. A reply that is still coming
                ' in splits into fewer than 1057 entries and falls through to the Else branch.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataA = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                ' The reply layout is fixed at 1057 entries. Any other count, including an empty
                ' read, leaves Chart4 untouched.
                If _BLEAppArrayMessageCHARTDataA.Count = 1057 Then
                    Veldata.Clear()
                    Me.Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataA

                    lblChartPageLabel.Text = "Acceleration Chart"

                    Veldata.Clear()

                    Me.Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataA
                    If tempArray.Length > 0 Then
                        'Add data points to series
                        For j As Integer = 352 To 701
                            x = j - 352
                            y = tempArray(j)
                            Chart4.Series(0).Points.AddXY(x, y)
                        Next
                        ' With 1057 entries the upper bound is 1052, so series 1 also gets 350
                        ' points at x 0 to 349 and lines up with series 0. Entry 702 and the last
                        ' four entries are skipped.
                        For J As Integer = 703 To tempArray.Length - 5
                            x = J - 703
                            ' Assigning the string to a Double converts it. An entry that is not a
                            ' number throws, and the Catch clears the points added so far.
                            y = tempArray(J)
                            Chart4.Series(1).Points.AddXY(x, y)
                        Next
                        Chart4.Series(1).Color = Color.Green
                        Me.Cursor = Cursors.Default
                        Chart4.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart4.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart4.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart4.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart4.ChartAreas(0).CursorX.AutoScroll = True
                        Chart4.ChartAreas(0).CursorY.AutoScroll = True

                        Chart4.ChartAreas(0).AxisX.Interval = 10.0

                        Chart4.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Chart4.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet


                        Chart4.ChartAreas(0).AxisY.Title = "Acceleration"

                        Chart4.ChartAreas(0).AxisX.Title = ("Time Slots")
                        ' An empty callout is added on every successful download, so the
                        ' annotation collection grows with each repeat.
                        Dim yCallout1 As New DataVisualization.Charting.CalloutAnnotation()
                        Chart4.Annotations.Add(yCallout1)
                    End If
                    ' Printing and the populated flag are set only after a reply of the right
                    ' size. A parse failure jumps to the Catch before reaching them.
                    btnPrintAcc.Enabled = True
                    AccDATAPopulated = True
                Else
                    ' A reply of the wrong size hides the progress control and brings back the
                    ' download button so the user can retry.
                    UserControl14.Visible = False
                    btnDownloadAccChart.Visible = True
                End If
            Else
                ' The USB branch repeats the serial sequence exactly, apart from the length of
                ' each wait.
                serialCOMDiscover.Write("<dl_curves,a>" & vbCr)
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl14.rr = UPT
                    UserControl14.Invalidate()
                    UserControl14.Update()
                    UserControl14.Refresh()
                    ' Sleep blocks the UI thread: nine passes of 200 ms give the device about 1.8
                    ' seconds. The progress control only repaints because Update and Refresh are
                    ' called explicitly on each pass.
                    System.Threading.Thread.Sleep(200)
                Loop While UPT < 90
                UserControl14.Visible = False
                Me.Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataA = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                ' The same 1057-entry rule as in the serial branch.
                If _BLEAppArrayMessageCHARTDataA.Count = 1057 Then
                    Veldata.Clear()
                    Me.Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataA

                    lblChartPageLabel.Text = "Acceleration Chart"

                    Veldata.Clear()

                    Me.Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataA
                    If tempArray.Length > 0 Then
                        'Add data points to series
                        For j As Integer = 352 To 701
                            x = j - 352
                            y = tempArray(j)
                            Chart4.Series(0).Points.AddXY(x, y)
                        Next
                        ' As before, 1057 entries give 350 points at x 0 to 349, and entry 702
                        ' plus the last four are skipped.
                        For J As Integer = 703 To tempArray.Length - 5
                            x = J - 703
                            y = tempArray(J)
                            Chart4.Series(1).Points.AddXY(x, y)
                        Next
                        Chart4.Series(1).Color = Color.Green
                        Me.Cursor = Cursors.Default
                        Chart4.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart4.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart4.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart4.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart4.ChartAreas(0).CursorX.AutoScroll = True
                        Chart4.ChartAreas(0).CursorY.AutoScroll = True

                        Chart4.ChartAreas(0).AxisX.Interval = 10.0

                        Chart4.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Chart4.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart4.ChartAreas(0).AxisY.Title = "Acceleration"
                        Chart4.ChartAreas(0).AxisX.Title = ("Time Slots")
                        Dim yCallout1 As New DataVisualization.Charting.CalloutAnnotation()
                        Chart4.Annotations.Add(yCallout1)
                    End If
                    btnPrintAcc.Enabled = True
                    AccDATAPopulated = True
                Else
                    ' The wrong-size case resets the UI for a retry, just as the other branch
                    ' does.
                    UserControl14.Visible = False
                    btnDownloadAccChart.Visible = True
                End If
            End If
        Catch ex As Exception
            ' Restores the UI and clears both Chart4 series, so a failed parse or a failed port
            ' call leaves no half-drawn curve.
            Me.Cursor = Cursors.Default
            UserControl14.Visible = False
            btnDownloadAccChart.Visible = True
            Chart4.Series(0).Points.Clear()
            Chart4.Series(1).Points.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub TmrVel_Dis_Force_Charts_Tick(sender As Object, e As EventArgs) Handles TmrVel_Dis_Force_Charts.Tick
        Try

            ' And evaluates both Count calls. If either array is Nothing the call throws, the
            ' empty Catch swallows it, and the buttons stay as they were until a later tick.
            If _BLEAppArrayMessageCHARTDataV.Count = 352 And _BLEAppArrayMessageCHARTDataD.Count = 352 Then
                btnVel_Dis.Enabled = True
                btnDis_Vel.Enabled = True
            End If
            ' btnDis_Vel is enabled by either pairing: velocity with distance, or force with
            ' distance.
            If _BLEAppArrayMessageCHARTDataF.Count = 352 And _BLEAppArrayMessageCHARTDataD.Count = 352 Then
                btnForce_Dis.Enabled = True
                btnDis_Vel.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Minimizes this form, sets MultiChartVel_Dis and opens a new PnlToolbarForm. Each click
    ''' creates another instance.
    ''' </summary>
    Private Sub btnVel_Dis_Click(sender As Object, e As EventArgs) Handles btnVel_Dis.Click
        Me.WindowState = FormWindowState.Minimized
        MultiChartVel_Dis = True
        Dim Form As New PnlToolbarForm
        Form.Show()
    End Sub

    ''' <summary>
    ''' Does the same as btnVel_Dis_Click: it sets the same flag and opens the same form.
    ''' </summary>
    Private Sub btnDis_Vel_Click(sender As Object, e As EventArgs) Handles btnDis_Vel.Click
        Me.WindowState = FormWindowState.Minimized
        MultiChartVel_Dis = True
        Dim Form As New PnlToolbarForm
        Form.Show()
    End Sub

    ''' <summary>
    ''' Like the velocity buttons, but it sets MultiChartForce_Dis instead.
    ''' </summary>
    Private Sub btnForce_Dis_Click(sender As Object, e As EventArgs) Handles btnForce_Dis.Click
        Me.WindowState = FormWindowState.Minimized
        MultiChartForce_Dis = True
        Dim Form As New PnlToolbarForm
        Form.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds Chart1 from the stored velocity array. It clears the series, undoes any zoom,
    ''' replots every entry except the last two, and shows those last two entries in the labels.
    ''' </summary>
    Private Sub btnResetVelChart_Click(sender As Object, e As EventArgs) Handles btnResetVelChart.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Chart1.Series(0).Points.Clear()

            Chart1.ChartAreas(0).AxisX.ScaleView.ZoomReset(0)
            Chart1.ChartAreas(0).AxisY.ScaleView.ZoomReset(0)

            ' tempArray ends up referring to the velocity array, so later code that uses tempArray
            ' sees this data.
            tempArray = _BLEAppArrayMessageCHARTDataV

            If tempArray.Length > 0 Then
                Dim N As Integer = 0
                For i As Integer = 0 To tempArray.Length - 3
                    N = N + 1
                Next

                ' With 352 entries this plots indexes 0 to 349 at x 0 to 349 and holds back 350
                ' and 351 for the labels. Veldata is not cleared here, so the values are appended
                ' to whatever it already holds.
                For i As Integer = 0 To tempArray.Length - 3
                    Veldata.Add(tempArray(i))
                    x = i

                    ' CDbl throws on an entry that is not a number. The Catch then reports it, and
                    ' the points already added stay on the chart.
                    y = CDbl(tempArray(i))
                    Chart1.Series(0).Points.AddXY(x, y)
                Next

                Me.Cursor = Cursors.Default
                Chart1.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                Chart1.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                Chart1.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                Chart1.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                Chart1.ChartAreas(0).CursorX.AutoScroll = True
                Chart1.ChartAreas(0).CursorY.AutoScroll = True

                Chart1.ChartAreas(0).AxisX.Interval = 10.0

                Chart1.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                Chart1.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                Chart1.Series(0).Points.FindMaxByValue()
                Chart1.ChartAreas(0).AxisY.Title = "Velocity"
                Chart1.ChartAreas(0).AxisX.Title = ("Time Slots")
                Dim yCallout1 As New DataVisualization.Charting.CalloutAnnotation()
                Chart1.Annotations.Add(yCallout1)
            End If
            ' This sits outside the length check, so an array shorter than 352 entries throws
            ' here. The message box appears, and VelDATAPopulated is not set.
            lblVelVD.Text = tempArray(350).ToString
            lblVelRate.Text = tempArray(351).ToString
            VelDATAPopulated = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the velocity reset, but for Chart2 and the distance array, and Veldata
    ''' is emptied before it is refilled.
    ''' </summary>
    Private Sub btnDistanceReset_Click(sender As Object, e As EventArgs) Handles btnDistanceReset.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Chart2.Series(0).Points.Clear()
            Veldata.Clear()

            Chart2.ChartAreas(0).AxisX.ScaleView.ZoomReset(0)
            Chart2.ChartAreas(0).AxisY.ScaleView.ZoomReset(0)
            tempArray = _BLEAppArrayMessageCHARTDataD

            If tempArray.Length > 0 Then
                Dim N As Integer = 0
                For i As Integer = 0 To tempArray.Length - 3
                    N = N + 1
                Next
                ' Plots entries 0 to Length-3, which for 352 entries means 350 points at x 0 to
                ' 349.
                For i As Integer = 0 To tempArray.Length - 3
                    Veldata.Add(tempArray(i))
                    x = i

                    y = CDbl(tempArray(i))
                    Chart2.Series(0).Points.AddXY(x, y)
                Next
                Me.Cursor = Cursors.Default
                Chart2.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                Chart2.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                Chart2.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                Chart2.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                Chart2.ChartAreas(0).CursorX.AutoScroll = True
                Chart2.ChartAreas(0).CursorY.AutoScroll = True

                Chart2.ChartAreas(0).AxisX.Interval = 10.0

                Chart2.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                Chart2.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                Chart2.Series(0).Points.FindMaxByValue()
                Chart2.ChartAreas(0).AxisY.Title = "Distance"
                Chart2.ChartAreas(0).AxisX.Title = ("Time Slots")
                Dim yCallout1 As New DataVisualization.Charting.CalloutAnnotation()
                Chart2.Annotations.Add(yCallout1)
            End If
            ' Entries 350 and 351 feed the distance labels. An array shorter than 352 entries
            ' throws, and DisDATAPopulated is then left unchanged.
            lblDisVD.Text = tempArray(350).ToString
            lblDisRate.Text = tempArray(351).ToString
            DisDATAPopulated = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds Chart3 from the force array the same way. The last two force entries are neither
    ''' plotted nor shown anywhere.
    ''' </summary>
    Private Sub btnForceReset_Click(sender As Object, e As EventArgs) Handles btnForceReset.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Chart3.Series(0).Points.Clear()
            Veldata.Clear()

            Chart3.ChartAreas(0).AxisX.ScaleView.ZoomReset(0)
            Chart3.ChartAreas(0).AxisY.ScaleView.ZoomReset(0)
            tempArray = _BLEAppArrayMessageCHARTDataF

            If tempArray.Length > 0 Then
                Dim N As Integer = 0
                For i As Integer = 0 To tempArray.Length - 3
                    N = N + 1
                Next
                ' For 352 entries this gives 350 points, so the force chart lines up on the same 0
                ' to 349 x range as the velocity and distance charts.
                For i As Integer = 0 To tempArray.Length - 3
                    Veldata.Add(tempArray(i))
                    x = i

                    y = CDbl(tempArray(i))
                    Chart3.Series(0).Points.AddXY(x, y)
                Next
                Me.Cursor = Cursors.Default
                Chart3.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                Chart3.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                Chart3.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                Chart3.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                Chart3.ChartAreas(0).CursorX.AutoScroll = True
                Chart3.ChartAreas(0).CursorY.AutoScroll = True

                Chart3.ChartAreas(0).AxisX.Interval = 10.0

                Chart3.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                Chart3.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                Chart3.Series(0).Points.FindMaxByValue()
                Chart3.ChartAreas(0).AxisY.Title = "Force"
                Chart3.ChartAreas(0).AxisX.Title = ("Time Slots")
                Dim yCallout1 As New DataVisualization.Charting.CalloutAnnotation()
                Chart3.Annotations.Add(yCallout1)
            End If
            ' The force reset has no label step, so it reaches this flag even when the array is
            ' empty.
            ForceDATAPopulated = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
