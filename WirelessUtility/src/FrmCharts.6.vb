' Partial form class whose handlers drive four numbered charts and the velocity, force, distance
' and dual charts: they load stored arrays into series, step each numbered chart's X-axis grid
' interval by 5, print a chart, clear the charts and the compare view, and open other windows. The
' handlers share the tempArray buffer, the Veldata list, the "DATAPopulated" flags and one
' remembered scale number per numbered chart, which the plus and minus buttons both read and
' write. Each print button assigns its own PrintDocument to its chart before calling Print, so
' that document's PrintPage handler paints the matching chart.
Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the acceleration chart from _BLEAppArrayMessageCHARTDataA as two series taken from
    ''' fixed index ranges of the one array.
    ''' </summary>
    Private Sub btnAccReset_Click(sender As Object, e As EventArgs) Handles btnAccReset.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Chart4.Series(0).Points.Clear()
            Chart4.Series(1).Points.Clear()
            ' ZoomReset(0) undoes every stored zoom level, not just the last, so each reload
            ' starts fully zoomed out.
            Chart4.ChartAreas(0).AxisX.ScaleView.ZoomReset(0)
            Chart4.ChartAreas(0).AxisY.ScaleView.ZoomReset(0)
            tempArray = _BLEAppArrayMessageCHARTDataA
            lblChartPageLabel.Text = "Acceleration Chart"

            Veldata.Clear()
            Me.Cursor = Cursors.WaitCursor
            'Acceleration Chart
            tempArray = _BLEAppArrayMessageCHARTDataA

            ' If the array is Nothing, reading Length throws, and the Catch below handles it like
            ' any other failure.
            If tempArray.Length > 0 Then
                ' This needs at least 702 entries. A shorter array throws here, and the Catch
                ' restores the cursor and shows the error. AccDATAPopulated stays False.
                For i As Integer = 352 To 701 Step 1
                    ' Index 352 plots at x = 0 and index 701 at x = 349, giving 350 points.
                    x = i - 352
                    y = tempArray(i)
                    Chart4.Series(0).Points.AddXY(x, y)
                Next

                ' The second series starts one past 702 and leaves out the last four entries. With
                ' 1060 entries it plots indices 703 to 1055 as x = 0 to 352. Below 708 entries
                ' this loop runs zero times and series 1 stays empty.
                For i As Integer = 703 To tempArray.Length - 5
                    x = i - 703
                    y = tempArray(i)
                    Chart4.Series(1).Points.AddXY(x, y)

                Next

                ' Green marks series 1 so it can be told apart from series 0, whose colour this
                ' handler leaves as it is.
                Chart4.Series(1).Color = Color.Green
                Me.Cursor = Cursors.Default
                Chart4.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                Chart4.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                Chart4.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                Chart4.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                Chart4.ChartAreas(0).CursorX.AutoScroll = True
                Chart4.ChartAreas(0).CursorY.AutoScroll = True
                ' AccScaleNumber is not set here, so the next scale button click works from its
                ' stored value, not from this 10.
                Chart4.ChartAreas(0).AxisX.Interval = 10
                Chart4.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                Chart4.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                Chart4.ChartAreas(0).AxisY.Title = "Acceleration"
                Chart4.ChartAreas(0).AxisX.Title = "Time Slots"
                ' A new callout with no text or anchor is added on every successful load, and
                ' nothing in this handler removes earlier ones.
                Dim SpikeAnnotation As New DataVisualization.Charting.CalloutAnnotation
                Chart4.Annotations.Add(SpikeAnnotation)
                btnPrintAcc.Enabled = True
                ' Printing is enabled and the flag set only when the array was non-empty and both
                ' loops finished without throwing.
                AccDATAPopulated = True
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Widens Chart1's X grid step by 5 while the current interval is at most 50. The new value
    ''' comes from VelScaleNumber, not from the axis, so if the two match at 50 the result is 55,
    ''' and further clicks then do nothing.
    ''' </summary>
    Private Sub btnVelScalePlus_Click(sender As Object, e As EventArgs) Handles btnVelScalePlus.Click
        Dim VelScaleNumberPlus As Integer = 5
        Try
            If Chart1.ChartAreas(0).AxisX.Interval <= 50 Then

                Chart1.ChartAreas(0).AxisX.Interval = VelScaleNumber + VelScaleNumberPlus
                VelScaleNumber = Chart1.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' From an interval of 5 this sets 0, which the chart control treats as an automatic interval.
    ''' The next click is refused because 0 is below 5.
    ''' </summary>
    Private Sub btnVelScaleMinus_Click(sender As Object, e As EventArgs) Handles btnVelScaleMinus.Click
        Dim VelScaleNumberMinus As Integer = -5
        Try
            If Chart1.ChartAreas(0).AxisX.Interval >= 5 Then

                Chart1.ChartAreas(0).AxisX.Interval = VelScaleNumber + VelScaleNumberMinus
                VelScaleNumber = Chart1.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Only sets ShowForceAnnotation to True. This handler redraws nothing and never clears the
    ''' flag.
    ''' </summary>
    Private Sub btnAnalyseForceCurve_Click(sender As Object, e As EventArgs) Handles btnAnalyseForceCurve.Click
        ShowForceAnnotation = True

    End Sub

    ''' <summary>
    ''' Same stepping rule as the velocity plus button, applied to Chart2 and DistanceScaleNumber.
    ''' </summary>
    Private Sub btnDisScalePlus_Click(sender As Object, e As EventArgs) Handles btnDisScalePlus.Click
        Dim DistanceScaleNumberPlus As Integer = 5
        Try
            If Chart2.ChartAreas(0).AxisX.Interval <= 50 Then

                Chart2.ChartAreas(0).AxisX.Interval = DistanceScaleNumber + DistanceScaleNumberPlus
                DistanceScaleNumber = Chart2.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same lower bound as the velocity minus button, applied to Chart2 and DistanceScaleNumber.
    ''' </summary>
    Private Sub btnDisScaleMinus_Click(sender As Object, e As EventArgs) Handles btnDisScaleMinus.Click
        Dim DistanceScaleNumberMinus As Integer = -5
        Try
            If Chart2.ChartAreas(0).AxisX.Interval >= 5 Then

                Chart2.ChartAreas(0).AxisX.Interval = DistanceScaleNumber + DistanceScaleNumberMinus
                DistanceScaleNumber = Chart2.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same stepping rule, applied to Chart3 and ForceScaleNumber.
    ''' </summary>
    Private Sub btnForceScalePlus_Click(sender As Object, e As EventArgs) Handles btnForceScalePlus.Click
        Dim ForceScaleNumberPlus As Integer = 5
        Try
            If Chart3.ChartAreas(0).AxisX.Interval <= 50 Then

                Chart3.ChartAreas(0).AxisX.Interval = ForceScaleNumber + ForceScaleNumberPlus
                ForceScaleNumber = Chart3.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same lower bound, applied to Chart3 and ForceScaleNumber.
    ''' </summary>
    Private Sub btnForceScaleMinus_Click(sender As Object, e As EventArgs) Handles btnForceScaleMinus.Click
        Dim ForceScaleNumberMinus As Integer = -5
        Try
            If Chart3.ChartAreas(0).AxisX.Interval >= 5 Then

                Chart3.ChartAreas(0).AxisX.Interval = ForceScaleNumber + ForceScaleNumberMinus
                ForceScaleNumber = Chart3.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    Private Sub btnAccScalePlus_Click(sender As Object, e As EventArgs) Handles btnAccScalePlus.Click
        ' The local step keeps the force handler's name but only changes Chart4 and
        ' AccScaleNumber.
        Dim ForceScaleNumberPlus As Integer = 5
        Try
            If Chart4.ChartAreas(0).AxisX.Interval <= 50 Then

                Chart4.ChartAreas(0).AxisX.Interval = AccScaleNumber + ForceScaleNumberPlus
                AccScaleNumber = Chart4.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    Private Sub btnAccScaleMinus_Click(sender As Object, e As EventArgs) Handles btnAccScaleMinus.Click
        ' Lowers Chart4's interval from AccScaleNumber. Any error is swallowed like in the other
        ' scale handlers.
        Dim ForceScaleNumberMinus As Integer = -5
        Try
            If Chart4.ChartAreas(0).AxisX.Interval >= 5 Then

                Chart4.ChartAreas(0).AxisX.Interval = AccScaleNumber + ForceScaleNumberMinus
                AccScaleNumber = Chart4.ChartAreas(0).AxisX.Interval
            Else

            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Print(False) prints straight to the default printer with no dialog. The page layout comes
    ''' from PrintDocument1_PrintPage.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintDocument1.DefaultPageSettings.Landscape = False
        Chart1.Printing.PrintDocument = PrintDocument1
        Chart1.Printing.Print(False)
    End Sub

    ''' <summary>
    ''' The rectangle is in the print Graphics' default units of hundredths of an inch, so the chart
    ''' fills about 7 by 3 inches at the top-left corner.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'You can change the size and position of the area the chart will
        'occupy here.
        Chart1.Printing.PrintPaint(e.Graphics, New Rectangle(0, 0, 700, 300))
    End Sub

    ''' <summary>
    ''' Any exception from PopulateVelChart is dropped silently, while the distance, force and
    ''' acceleration download buttons let exceptions escape.
    ''' </summary>
    Private Sub btnDownloadVChart_Click(sender As Object, e As EventArgs) Handles btnDownloadVChart.Click
        Try
            PopulateVelChart()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnDownloadDChart_Click(sender As Object, e As EventArgs) Handles btnDownloadDChart.Click
        PopulateDistanceChart()
    End Sub

    Private Sub btnPrintDChart_Click(sender As Object, e As EventArgs) Handles btnPrintDChart.Click
        PrintDocument2.DefaultPageSettings.Landscape = False
        Chart2.Printing.PrintDocument = PrintDocument2
        Chart2.Printing.Print(False)
    End Sub

    Private Sub PrintDocument2_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        'You can change the size and position of the area the chart will
        'occupy here.
        Chart2.Printing.PrintPaint(e.Graphics, New Rectangle(0, 0, 700, 300))
    End Sub

    Private Sub btnPrintForce_Click(sender As Object, e As EventArgs) Handles btnPrintForce.Click
        PrintDocument3.DefaultPageSettings.Landscape = False
        Chart3.Printing.PrintDocument = PrintDocument3
        Chart3.Printing.Print(False)
    End Sub

    Private Sub PrintDocument3_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        'You can change the size and position of the area the chart will
        'occupy here.
        Chart3.Printing.PrintPaint(e.Graphics, New Rectangle(0, 0, 700, 300))
    End Sub

    Private Sub btnPrintAcc_Click(sender As Object, e As EventArgs) Handles btnPrintAcc.Click
        PrintDocument4.DefaultPageSettings.Landscape = False
        Chart4.Printing.PrintDocument = PrintDocument4
        Chart4.Printing.Print(False)
    End Sub

    Private Sub PrintDocument4_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        'You can change the size and position of the area the chart will
        'occupy here.
        Chart4.Printing.PrintPaint(e.Graphics, New Rectangle(0, 0, 700, 300))
    End Sub

    Private Sub btnDownloadFChart_Click(sender As Object, e As EventArgs) Handles btnDownloadFChart.Click
        PopulateForceChart()
    End Sub

    Private Sub btnDownloadAccChart_Click(sender As Object, e As EventArgs) Handles btnDownloadAccChart.Click
        PopulateAccChart()
    End Sub

    Private Sub btnMasterFile2_Click(sender As Object, e As EventArgs) Handles btnMasterFile2.Click
        Try
            Dim masterfile As New FrmMasterFile
            ' This shows the form's default instance through the My.Forms feature, not the
            ' masterfile object created above, so repeated clicks bring up the same window while
            ' it stays open.
            FrmMasterFile.Show()
        Catch
        End Try
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        ' A new About window is created on every click.
        Dim Info As New About
        Info.Show()

    End Sub

    ''' <summary>
    ''' Empties the three single charts and the shared comparison view and puts the splitter back at
    ''' 520.
    ''' </summary>
    Private Sub btnResetChartForm_Click(sender As Object, e As EventArgs) Handles btnResetChartForm.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            GUVelocityChart.Series(0).Points.Clear()
            GUForceChart.Series(0).Points.Clear()
            GUDistanceChart.Series(0).Points.Clear()
            SplitContainer1.SplitterDistance = 520
            chkCompare1.Checked = False
            chkCompare2.Checked = False
            chkCompare3.Checked = False
            chkCompare1.Checked = False
            chkCompare2.Checked = False
            chkCompare3.Checked = False
            PnlSharedCharts.Visible = False
            GUDualCharts.Series(0).Points.Clear()
            GUDualCharts.Series(1).Points.Clear()

            GUDualCharts.Visible = False
            ' With no title on GUDualCharts this throws. The Catch then skips Veldata.Clear but
            ' still hides the reset button and clears ResetForm.
            GUDualCharts.Titles.RemoveAt(0)

            Veldata.Clear()

            btnResetChartForm.Visible = False
            ResetForm = False
            Me.Cursor = Cursors.Arrow
        Catch
            Me.Cursor = Cursors.Arrow
            btnResetChartForm.Visible = False
            ResetForm = False
        End Try

    End Sub

    ''' <summary>
    ''' This handler has no Try, so errors reach the caller. The wait cursor is only restored inside
    ''' the two branches, so with neither axis flag set it stays a wait cursor. XAxisSlots is
    ''' checked first and wins if both flags are set.
    ''' </summary>
    Private Sub btnResetVel_Click(sender As Object, e As EventArgs) Handles btnResetVel.Click
        Me.Cursor = Cursors.WaitCursor
        GUVelocityChart.Series(0).Points.Clear()
        x = 0
        If XAxisSlots Then

            ' Pending messages are processed first so the wait cursor and the cleared chart
            ' appear. Then the UI thread blocks for 2000 ms, during which the form does not
            ' respond.
            Application.DoEvents()
            Threading.Thread.Sleep(2000)

            tempArray = _BLEAppArrayMessageCHARTDataV
            If tempArray.Length > 0 Then
                Dim tempLength As Integer
                For i As Integer = 0 To tempArray.Length - 3
                    tempLength = tempLength + 1
                Next

                ' The last two entries are never plotted. With 352 entries, indices 0 to 349
                ' become 350 points, and indices 350 and 351 only feed the labels below.
                For i As Integer = 0 To tempArray.Length - 3
                    ' Veldata is not cleared in this handler, so each click appends another copy
                    ' unless another handler emptied it.
                    Veldata.Add(tempArray(i))
                    x = i

                    y = tempArray(i)

                    GUVelocityChart.Series(0).Points.AddXY(x, y)


                Next
                GUVelocityChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                GUVelocityChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                GUVelocityChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                GUVelocityChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                GUVelocityChart.ChartAreas(0).CursorX.AutoScroll = True
                GUVelocityChart.ChartAreas(0).CursorY.AutoScroll = True
                ' In slot mode one grid line falls every 50 samples.
                GUVelocityChart.ChartAreas(0).AxisX.Interval = 50
                GUVelocityChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                GUVelocityChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                GUVelocityChart.Series(0).Points.FindMaxByValue()
                GUVelocityChart.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                GUVelocityChart.ChartAreas(0).AxisX.Title = "Slots"
                Dim SpikeAnnotation As New DataVisualization.Charting.CalloutAnnotation
                GUVelocityChart.Annotations.Add(SpikeAnnotation)

            End If
            ' These labels are only set when the array holds at least 352 entries.
            If tempArray.Length > 351 Then
                lblVelVD.Text = tempArray(350).ToString
                lblVelRate.Text = tempArray(351).ToString
            End If
            ' These are set even when the array was empty and nothing was plotted.
            VelDATAPopulated = True
            btnPrint.Enabled = True
            RuntimeLoadedCharts = False
            Me.Cursor = Cursors.Default

        ElseIf XAxisTime Then
            x = 0

            Application.DoEvents()

            Threading.Thread.Sleep(2000)
            tempArray = _BLEAppArrayMessageCHARTDataV
            If tempArray.Length > 0 Then
                Dim tempLength As Integer
                For i As Integer = 0 To tempArray.Length - 3
                    tempLength = tempLength + 1
                Next

                For i As Integer = 0 To tempArray.Length - 3
                    Veldata.Add(tempArray(i))
                    ' Each index is 0.005 s after the last, so index 200 plots at x = 1.0 s.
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
                ' A grid step of 0.25 s is 50 samples, the same spacing as the 50-slot step in
                ' slot mode.
                GUVelocityChart.ChartAreas(0).AxisX.Interval = 0.25
                GUVelocityChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                GUVelocityChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                GUVelocityChart.Series(0).Points.FindMaxByValue()
                GUVelocityChart.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                GUVelocityChart.ChartAreas(0).AxisX.Title = "Time (Sec)"
                Dim SpikeAnnotation As New DataVisualization.Charting.CalloutAnnotation
                GUVelocityChart.Annotations.Add(SpikeAnnotation)
            End If

            If tempArray.Length > 351 Then
                lblVelVD.Text = tempArray(350).ToString
                lblVelRate.Text = tempArray(351).ToString
            End If
            ' Both branches end in the same state: the flag set, printing enabled and
            ' RuntimeLoadedCharts cleared.
            VelDATAPopulated = True
            btnPrint.Enabled = True
            RuntimeLoadedCharts = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
