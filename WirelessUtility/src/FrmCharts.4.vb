' Downloads a distance or force curve from a connected device over a serial port and plots it on a
' chart. Each method sends a dl_curves request and steps a progress control nine times while the
' reply arrives. It then reads whatever the port has buffered and splits that text on carriage
' returns. A reply of exactly 352 lines is accepted: the first 350 become chart points and are
' also stored in Veldata, and the last two fill a pair of labels. Both methods share UPT,
' strDataCOM1, tempArray, Veldata, x and y, so each overwrites what the other left there.
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' As an Async Sub it hands control back to its caller at the first Await in the serial branch.
    ''' The USB branch has no Await, so it runs to completion before returning.
    ''' </summary>
    Private Async Sub PopulateDistanceChart()
        Try


            ' UPT is reset so the progress loop starts from 0.
            UPT = 0
            UserControl12.Visible = True
            lblChartPageLabel.Text = "Distance Chart"
            ' Lets the progress control and page label paint before the wait loop.
            Application.DoEvents()
            ' Both branches send the same request on serialCOMDiscover and parse the reply the
            ' same way. They differ only in how they wait: a 5000 ms Await in one, a 200 ms
            ' Thread.Sleep in the other.
            If USBConnectionActive = False Then
                ' The request ends with a carriage return, the same separator later used to split
                ' the reply into lines.
                serialCOMDiscover.Write("<dl_curves,d>" & vbCr)

                Do
                    Cursor = Cursors.WaitCursor

                    ' Each pass adds 10 and passes the value to the progress control through rr,
                    ' so passes run at 10, 20, up to 90. The condition UPT < 90 then ends the loop
                    ' after nine passes.
                    UPT = UPT + 10
                    UserControl12.rr = UPT
                    ' The control is made to repaint now instead of waiting for the message loop.
                    UserControl12.Invalidate()
                    UserControl12.Update()
                    UserControl12.Refresh()

                    ' Nine passes of 5000 ms give the device about 45 s to send the curve over
                    ' serial. The wait leaves the UI thread free, so the form keeps responding.
                    Await Tasks.Task.Delay(5000)
                Loop While UPT < 90

                ' ReadExisting returns only what is already buffered, so the whole reply must
                ' arrive within the wait. A partial reply gives fewer than 352 lines and takes the
                ' Else path.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' RemoveEmptyEntries drops blank lines from doubled or trailing carriage returns,
                ' so they do not count toward the 352.
                _BLEAppArrayMessageCHARTDataD = strDataCOM1.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)

                UserControl12.Visible = False
                Cursor = Cursors.Default

                ' 352 is the accepted line count: indices 0 to 349 are the curve, and 350 and 351
                ' are the two values shown in the labels below.
                If _BLEAppArrayMessageCHARTDataD.Count = 352 Then
                    ' Veldata holds only the latest curve, and the force download clears it too.
                    ' It must be assigned before this runs, or Clear throws into the handler.
                    Veldata.Clear()
                    Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then
                        Dim xx As Integer = 0

                        For i = 0 To tempArray.Length - 3

                            xx = xx + 1
                        Next

                        ' Old points are removed first so a repeated download replaces the curve
                        ' instead of appending to it.
                        Chart2.Series(0).Points.Clear()
                        ' populate the array and plot the datapoints
                        For b = 0 To tempArray.Length - 3
                            ' Veldata receives each curve entry in the same order as the chart
                            ' points.
                            Veldata.Add(tempArray(b))

                            ' The X value is just the entry index. With 352 lines the bound Length
                            ' - 3 gives b = 0 to 349, which is 350 points and leaves out the last
                            ' two entries.
                            x = b
                            ' Each reading is converted from text to Double here. A non-numeric
                            ' line throws, and the handler clears the chart and shows the error.
                            y = tempArray(b)

                            Chart2.Series(0).Points.AddXY(x, y)

                        Next
                        Cursor = Cursors.Default

                        ' Selection and zoom on both axes let the user drag over a range to zoom
                        ' into it. AutoScroll moves the view when the selection is dragged past
                        ' the visible edge.
                        Chart2.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart2.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart2.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart2.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart2.ChartAreas(0).CursorX.AutoScroll = True
                        Chart2.ChartAreas(0).CursorY.AutoScroll = True
                        ' An interval of 10 puts an X label every 10 time slots across the 0 to
                        ' 349 range.
                        Chart2.ChartAreas(0).AxisX.Interval = 10
                        Chart2.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart2.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart2.Series(0).Points.FindMaxByValue()


                        Chart2.ChartAreas(0).AxisY.Title = "Distance"
                        Chart2.ChartAreas(0).AxisX.Title = "Time Slots"

                        Dim calloutGrades As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                        Chart2.Annotations.Add(calloutGrades)
                    End If

                    ' These reads rely on the 352-line check above, since indices 350 and 351 are
                    ' the two trailing lines that were not plotted.
                    lblDisVD.Text = tempArray(350).ToString
                    lblDisRate.Text = tempArray(351).ToString
                    btnPrintDChart.Enabled = True

                    ' This flag is set only when a full 352-line reply was plotted; a short reply
                    ' or an exception leaves it unchanged.
                    DisDATAPopulated = True

                Else
                    ' On a wrong line count nothing is plotted, Veldata is untouched and the
                    ' previous chart stays. The download button is shown instead.
                    UserControl12.Visible = False
                    btnDownloadDChart.Visible = True
                End If
            Else


                ' This path waits only 9 × 200 ms, about 1.8 s, before reading the port.
                serialCOMDiscover.Write("<dl_curves,d>" & vbCr)

                Do
                    Cursor = Cursors.WaitCursor

                    UPT = UPT + 10
                    UserControl12.rr = UPT
                    UserControl12.Invalidate()
                    UserControl12.Update()
                    UserControl12.Refresh()

                    ' Thread.Sleep holds the UI thread, so the explicit repaint above is what
                    ' keeps the progress control moving between passes.
                    Thread.Sleep(200)
                Loop While UPT < 90

                ' The same buffered read and carriage-return split as the serial branch, so the
                ' 352-line rule below applies unchanged.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataD = strDataCOM1.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)

                UserControl12.Visible = False
                Cursor = Cursors.Default

                If _BLEAppArrayMessageCHARTDataD.Count = 352 Then
                    Veldata.Clear()
                    Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then
                        Dim xx As Integer = 0

                        For i = 0 To tempArray.Length - 3

                            xx = xx + 1
                        Next

                        Chart2.Series(0).Points.Clear()
                        ' populate the array and plot the datapoints
                        For b = 0 To tempArray.Length - 3
                            ' Veldata is filled here before the Y conversion on the same entry, so
                            ' a failing entry still leaves its text in Veldata.
                            Veldata.Add(tempArray(b))

                            x = b
                            y = tempArray(b)

                            Chart2.Series(0).Points.AddXY(x, y)

                        Next
                        Cursor = Cursors.Default

                        Chart2.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart2.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart2.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart2.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart2.ChartAreas(0).CursorX.AutoScroll = True
                        Chart2.ChartAreas(0).CursorY.AutoScroll = True
                        Chart2.ChartAreas(0).AxisX.Interval = 10
                        Chart2.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Chart2.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart2.Series(0).Points.FindMaxByValue()


                        Chart2.ChartAreas(0).AxisY.Title = "Distance"
                        Chart2.ChartAreas(0).AxisX.Title = "Time Slots"

                        Dim calloutGrades As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                        Chart2.Annotations.Add(calloutGrades)

                    End If

                    ' Same trailing pair as the serial branch: entry 350 and entry 351 go to the
                    ' labels, unplotted.
                    lblDisVD.Text = tempArray(350).ToString
                    lblDisRate.Text = tempArray(351).ToString
                    btnPrintDChart.Enabled = True

                    DisDATAPopulated = True

                Else
                    UserControl12.Visible = False
                    btnDownloadDChart.Visible = True
                End If

            End If
        Catch ex As Exception
            ' Clearing the points ensures a partly drawn curve is not left on screen. Veldata, the
            ' labels and DisDATAPopulated are not reset here.
            Chart2.Series(0).Points.Clear()
            UserControl12.Visible = False
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the distance download but sends the f request and fills Chart3, UserControl13 and
    ''' the force labels. It sets ForceDATAPopulated only when a full reply arrives.
    ''' </summary>
    Private Async Sub PopulateForceChart()
        Try


            ' Reset so the nine-pass progress loop starts from 0 again, whatever the distance
            ' download left in the shared UPT.
            UPT = 0
            UserControl13.Visible = True
            lblChartPageLabel.Text = "Force Chart"
            Application.DoEvents()
            If USBConnectionActive = False Then
                ' Differs from the distance request only in its last letter.
                serialCOMDiscover.Write("<dl_curves,f>" & vbCr)

                Do
                    Cursor = Cursors.WaitCursor

                    UPT = UPT + 10
                    UserControl13.rr = UPT
                    UserControl13.Invalidate()
                    UserControl13.Update()
                    UserControl13.Refresh()

                    ' Nine passes of 5000 ms give about 45 s over serial, with the UI thread free.
                    Await Tasks.Task.Delay(5000)
                Loop While UPT < 90
                ' Here the progress control is hidden before the port is read, the reverse of the
                ' order in the distance download.
                UserControl13.Visible = False
                Cursor = Cursors.Default

                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataF = strDataCOM1.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)

                ' A force reply also needs exactly 352 lines, split into 350 plotted points and
                ' two label values.
                If _BLEAppArrayMessageCHARTDataF.Count = 352 Then
                    Veldata.Clear()
                    Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataF
                    If tempArray.Length > 0 Then
                        Dim xx As Integer = 0

                        For i = 0 To tempArray.Length - 3

                            xx = xx + 1
                        Next

                        ' Only Chart3 is cleared, so the distance curve on Chart2 stays as it was.
                        Chart3.Series(0).Points.Clear()
                        ' populate the array and plot the datapoints
                        For b = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(b))

                            x = b
                            ' The same implicit text-to-number conversion as in the distance
                            ' download applies; a bad entry ends in the Catch below.
                            y = tempArray(b)

                            Chart3.Series(0).Points.AddXY(x, y)

                        Next
                        Cursor = Cursors.Default
                        Chart3.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart3.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart3.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart3.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart3.ChartAreas(0).CursorX.AutoScroll = True
                        Chart3.ChartAreas(0).CursorY.AutoScroll = True
                        Chart3.ChartAreas(0).AxisX.Interval = 10
                        Chart3.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart3.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart3.Series(0).Points.FindMaxByValue()


                        Chart3.ChartAreas(0).AxisY.Title = "Force"
                        Chart3.ChartAreas(0).AxisX.Title = "Time Slots"

                        Dim calloutGrades As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                        Chart3.Annotations.Add(calloutGrades)
                    End If

                    ' Entries 350 and 351 are read only after the 352-line check, so these indices
                    ' exist.
                    lblForceVD.Text = tempArray(350).ToString
                    lblForceRate.Text = tempArray(351).ToString
                    btnPrintForce.Enabled = True

                    ' Set only after a full reply is plotted; the Else and Catch paths leave it as
                    ' it was.
                    ForceDATAPopulated = True

                Else
                    ' A wrong line count keeps the previous force chart and shows the force
                    ' download button.
                    UserControl13.Visible = False
                    btnDownloadFChart.Visible = True
                End If
            Else
                serialCOMDiscover.Write("<dl_curves,f>" & vbCr)

                Do
                    Cursor = Cursors.WaitCursor

                    UPT = UPT + 10
                    UserControl13.rr = UPT
                    UserControl13.Invalidate()
                    UserControl13.Update()
                    UserControl13.Refresh()

                    ' Nine 200 ms sleeps, about 1.8 s in all, with the UI thread held throughout.
                    Thread.Sleep(200)
                Loop While UPT < 90
                UserControl13.Visible = False
                Cursor = Cursors.Default

                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' The reply is stored in the force array, leaving the distance array from an
                ' earlier download intact.
                _BLEAppArrayMessageCHARTDataF = strDataCOM1.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)

                ' Same 352-line rule as the serial branch above.
                If _BLEAppArrayMessageCHARTDataF.Count = 352 Then
                    Veldata.Clear()
                    Cursor = Cursors.WaitCursor

                    tempArray = _BLEAppArrayMessageCHARTDataF
                    If tempArray.Length > 0 Then
                        Dim xx As Integer = 0

                        For i = 0 To tempArray.Length - 3

                            xx = xx + 1
                        Next

                        Chart3.Series(0).Points.Clear()
                        ' populate the array and plot the datapoints
                        For b = 0 To tempArray.Length - 3
                            Veldata.Add(tempArray(b))

                            x = b
                            y = tempArray(b)

                            Chart3.Series(0).Points.AddXY(x, y)

                        Next
                        Cursor = Cursors.Default
                        Chart3.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        Chart3.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        Chart3.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        Chart3.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        Chart3.ChartAreas(0).CursorX.AutoScroll = True
                        Chart3.ChartAreas(0).CursorY.AutoScroll = True
                        Chart3.ChartAreas(0).AxisX.Interval = 10
                        Chart3.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        Chart3.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        Chart3.Series(0).Points.FindMaxByValue()


                        Chart3.ChartAreas(0).AxisY.Title = "Force"
                        Chart3.ChartAreas(0).AxisX.Title = "Time Slots"

                        Dim calloutGrades As DataVisualization.Charting.CalloutAnnotation = New DataVisualization.Charting.CalloutAnnotation()
                        Chart3.Annotations.Add(calloutGrades)
                    End If

                    ' The two trailing entries that the plotting loop bound of Length - 3 skipped.
                    lblForceVD.Text = tempArray(350).ToString
                    lblForceRate.Text = tempArray(351).ToString
                    btnPrintForce.Enabled = True

                    ForceDATAPopulated = True

                Else
                    ' Nothing is plotted, and Veldata keeps whatever it held before this call.
                    UserControl13.Visible = False
                    btnDownloadFChart.Visible = True
                End If
            End If
        Catch ex As Exception
            ' Only Chart3 is cleared. If entry b failed to convert, Veldata already holds entries
            ' 0 to b of the new curve.
            Chart3.Series(0).Points.Clear()
            UserControl13.Visible = False
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
