Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

#Region "General Procedures Needed For Edit Gauges"

#Region "Update Datagrid"
    ''' <summary>
    ''' Requests each of the ten model tables in turn, checks each reply's length, and adds five
    ''' grid rows for each accepted reply. It runs on the UI thread and blocks it through every
    ''' wait.
    ''' </summary>
    Private Sub UpdateGaugeEditGrid() Handles btnDownload.Click
        '  populate table and validate records
        Dim LoopCounter As Integer
        ' LoopCounter2 counts the five rows of one model and is reused by all six row loops. Only
        ' its range matters, because each row's positions in the reply come from COLUMNCNT, not
        ' from this counter.
        Dim LoopCounter2 As Integer
        ' The request index runs from 0 to GaugeModelsLoaded - 1.
        Dim GaugeModelsLoaded As Integer = 10
        ' This is the number of rows per reply. With nine fields per row plus the leading field,
        ' it gives the 46-entry reply size checked below.
        Dim ForceColumnCount As Integer = 5
        ' Starting at True means that if the first row read in a load carries a code outside the
        ' listed set, that row's force flag cell shows True. Later rows with an unlisted code
        ' inherit whatever the last listed code set.
        Dim ForceGreen As Boolean = True
        Dim VelocityGradientText As String
        ' Stale bytes from earlier traffic are dropped so that the first read holds only the reply
        ' to this load's first request.
        serialCOMDiscover.DiscardInBuffer()
        ' Clearing the output buffer too drops any request bytes still waiting to go out. The
        ' device is therefore not sent a leftover command ahead of the first request of this load.
        serialCOMDiscover.DiscardOutBuffer()
        ' strDataCOM1 is declared outside this method and holds the raw text of the latest read.
        ' It is cleared here, and each ReadExisting below overwrites it before the text is split.
        strDataCOM1 = String.Empty
        ' Hidden at the start of every load. Nothing in this method shows it again.
        lblGridDownloadNotice.Visible = False
        '  Clear Grid Prior to Run
        DataGridView1.Rows.Clear()
        ' The list is cleared together with the grid, so both describe only this load. Each
        ' accepted reply adds one array, and a full load ends with 10 arrays against 50 grid rows.
        ' List positions follow the order of accepted models, not the request index. For example,
        ' if model 3 is skipped, list index 3 holds model 4's reply.
        _GForceArrayList.Clear()
        ' DownloadAtt counts loads for the life of the form and is never reset here. RecordsRec
        ' counts accepted replies in this load only.
        DownloadAtt = DownloadAtt + 1
        ' The label mirrors the counter, so the third click of download in the form's life shows
        ' "3".
        lblDownloadAtt.Text = CStr(DownloadAtt)
        ' RecordsRec and its label restart at zero on each load and rise by one per accepted
        ' reply. A load where every model is accepted ends at 10.
        RecordsRec = 0
        lblRecordsRec.Text = "0"
        ' Any exception inside this block jumps to the Catch block, whether it comes from a serial
        ' call, the divide-by-100 conversions or a grid add. Rows and list entries added before
        ' the failure are left in place, and the remaining models are not requested.
        Try
            ' The progress control is visible for the length of the load. It is hidden again after
            ' the model loop or in the Catch block.
            UserControl12.Visible = True
            '  Disable Records Commands While Loading
            ToolStripGaugeOptions.Enabled = False
            lblGaugeEditScreenPageStatusText.Text = "Please wait.... Retrieving Updated G-Force Tables."
            ' Lets the status text and the disabled toolbar paint before the thread blocks in the
            ' sleeps below.
            Application.DoEvents()
            UPT = 0
            '  Begin Full or Partial Load of Tables
            PnlLoadModels.Enabled = False
            ' Both branches send the same requests on serialCOMDiscover and differ only in their
            ' waits: 8 s per read when USBConnectionActive is False, and 200 ms or 1 s otherwise.
            If USBConnectionActive = False Then
                ' Each pass handles one model completely before the next request goes out:
                ' request, wait, read, at most one resend, then rows. Only one model's reply is
                ' expected in the buffer at a time.
                For LoopCounter = 0 To GaugeModelsLoaded - 1
                    ' The nine indices are recomputed for every row from COLUMNCNT before they are
                    ' read, so values left from an earlier model never reach the grid.
                    Dim Q1_Index, Q2_Index, Q3_Index, Q4_Index, Q5_Index, Q6_Index, Q7_Index, Q8_Index, Q9_Index As Integer
                    Dim COLUMNCNT As Integer = 0
                    ' The grid is hidden and undocked for the whole load. Only the lines after
                    ' both branches dock and show it again, and those do not run when the Catch
                    ' block is reached.
                    DataGridView1.Visible = False
                    DataGridView1.Dock = DockStyle.None
                    ' Leaves one second between the end of one model and the next request.
                    System.Threading.Thread.Sleep(1000)
                    ' The requests run from "<struct,0>" to "<struct,9>", one per model.
                    serialCOMDiscover.Write("<struct," & LoopCounter & ">")
                    ' The wait cursor is set after each model's first request. It goes back to the
                    ' default only after the loop or in the Catch block.
                    Cursor = Cursors.WaitCursor
                    ' Ten models at 10 each bring UPT to 100 after the last request. UPT is reset
                    ' to 0 at the start of each load.
                    UPT = UPT + 10
                    ' The new progress value is handed to the progress control before the three
                    ' repaint calls below draw it.
                    UserControl12.rr = UPT
                    ' The thread sleeps instead of pumping messages, so the progress control is
                    ' repainted explicitly here. Without this it would not move until the load
                    ' ends.
                    UserControl12.Invalidate()
                    UserControl12.Update()
                    UserControl12.Refresh()
                    System.Threading.Thread.Sleep(8000)
                    ' ReadExisting returns only the bytes already buffered and does not wait. The
                    ' sleep before it is the whole allowance for the reply, so a reply still
                    ' arriving comes back short and fails the 46-entry check.
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    ' An empty read gets exactly one resend after both buffers are cleared; there
                    ' is no further retry.
                    If strDataCOM1 = String.Empty Then
                        ' Clearing the input buffer before the resend keeps late bytes of the
                        ' first reply from being read together with the resend's reply. Mixed
                        ' bytes would change the entry count.
                        serialCOMDiscover.DiscardInBuffer()
                        serialCOMDiscover.DiscardOutBuffer()
                        strDataCOM1 = String.Empty
                        serialCOMDiscover.Write("<struct," & LoopCounter & ">")
                        ' The resend gets the same 8-second allowance as the first request.
                        System.Threading.Thread.Sleep(8000)
                        ' A model that needs this resend and is then accepted takes about 22 s on
                        ' this path: 1 + 8 + 8 seconds of waits plus five 1-second row pauses.
                        ' This read is the model's last chance on the empty-read branch.
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        ' Fields are split on CR alone and empty entries are dropped. Any other
                        ' character, such as a line feed, stays inside a field's text. An empty
                        ' retry splits to zero entries, fails the length check, and the model is
                        ' skipped.
                        ArrayGWHIZModel = (strDataCOM1.Split(New [Char]() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries))
                        ' 46 entries is one leading field plus five rows of nine fields (1 + 5 ×
                        ' 9). Only a reply of exactly this length adds rows or counts toward
                        ' RecordsRec.
                        If ArrayGWHIZModel.Length = 46 Then
                            ' Clone copies the reply before the row loop divides the Q4 and Q5
                            ' entries of ArrayGWHIZModel by 100. The list therefore keeps the text
                            ' as received: a raw "1234" stays "1234" in the list while the grid
                            ' shows "12.34". Strings are immutable, so later writes to
                            ' ArrayGWHIZModel do not reach the copy.
                            _GForceArrayList.Add(ArrayGWHIZModel.Clone)
                            RecordsRec = RecordsRec + 1
                            lblRecordsRec.Text = CStr(RecordsRec)
                            ' Five passes, one per grid row, each consuming the next nine entries
                            ' of the reply after the leading field.
                            For LoopCounter2 = 0 To ForceColumnCount - 1
                                ' COLUMNCNT is not reset between rows, so row k (0 to 4) reads
                                ' entries 9k+1 through 9k+9. For example, the last row reads
                                ' entries 37 to 45. COLUMNCNT starts again at 0 for each model.
                                Q1_Index = COLUMNCNT + 1
                                ' Q1 is the first of a row's nine fields. For the first row
                                ' COLUMNCNT is 0, so Q1 is entry 1, just after the leading field
                                ' at entry 0.
                                COLUMNCNT = Q1_Index
                                Q2_Index = COLUMNCNT + 1
                                COLUMNCNT = Q2_Index
                                ' ForceGreen and VelocityGradientText live for the whole method. A
                                ' code not listed here leaves both as the previous row or model
                                ' set them. Until some row sets the text, it is Nothing.
                                If ArrayGWHIZModel(Q2_Index) = "0" Then
                                    ' Code "0" gives the same text as code "a" but with the flag
                                    ' False. Rows from these two codes differ in the grid only in
                                    ' the force flag cell.
                                    ForceGreen = False
                                    VelocityGradientText = "100 Peak Velocity"
                                End If
                                ' The Q2 entry itself never reaches the grid. Only the flag and
                                ' text derived from it are added, in the third and fourth cells.
                                If ArrayGWHIZModel(Q2_Index) <> "0" Then
                                    ' Every listed code other than "0" sets the flag to True, so
                                    ' "0" is the only code that clears it.
                                    If ArrayGWHIZModel(Q2_Index) = "A" Then
                                        VelocityGradientText = "400 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Q" Then
                                        VelocityGradientText = "400 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "I" Then
                                        VelocityGradientText = "200 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Y" Then
                                        VelocityGradientText = "200 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "a" Then
                                        VelocityGradientText = "100 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "i" Then
                                        VelocityGradientText = "100 Closing Velocity"
                                        ForceGreen = True
                                    End If
                                End If
                                ' Q3 is passed to the grid as received, with no conversion.
                                Q3_Index = COLUMNCNT + 1
                                COLUMNCNT = Q3_Index
                                Q4_Index = COLUMNCNT + 1
                                ' The text is converted to a number, divided by 100 and stored
                                ' back in the array as text, so "1234" becomes "12.34". Both
                                ' conversions follow the current culture. Text that is not numeric
                                ' throws and ends the whole load in the Catch block.
                                ArrayGWHIZModel(Q4_Index) = ArrayGWHIZModel(Q4_Index) / 100
                                COLUMNCNT = Q4_Index
                                ' Q5 gets the same divide-by-100 as Q4, for example "250" becomes
                                ' "2.5". The cloned copy in _GForceArrayList still holds "250".
                                Q5_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q5_Index) = ArrayGWHIZModel(Q5_Index) / 100
                                COLUMNCNT = Q5_Index
                                ' Q6 through Q9 are passed to the grid as received, with no
                                ' conversion.
                                Q6_Index = COLUMNCNT + 1
                                COLUMNCNT = Q6_Index
                                Q7_Index = COLUMNCNT + 1
                                COLUMNCNT = Q7_Index
                                Q8_Index = COLUMNCNT + 1
                                COLUMNCNT = Q8_Index
                                Q9_Index = COLUMNCNT + 1
                                ' After this line COLUMNCNT equals Q9_Index, which is the base for
                                ' the next row's Q1. After the first row it is 9, so the second
                                ' row's Q1 is entry 10.
                                COLUMNCNT = Q9_Index
                                ' The eleven values must stay in the grid's column order: leading
                                ' field, Q1, force flag, velocity text, then Q3 to Q9. The leading
                                ' field repeats on all five rows of a model.
                                DataGridView1.Rows.Add(ArrayGWHIZModel(0), ArrayGWHIZModel(Q1_Index), CBool(ForceGreen), VelocityGradientText, ArrayGWHIZModel(Q3_Index), ArrayGWHIZModel(Q4_Index), ArrayGWHIZModel(Q5_Index), ArrayGWHIZModel(Q6_Index), ArrayGWHIZModel(Q7_Index), ArrayGWHIZModel(Q8_Index), ArrayGWHIZModel(Q9_Index))
                                ' Each model takes at least 14 s on this path: the 1-second pause
                                ' before the request, the 8-second wait for the reply, and five
                                ' 1-second row pauses. Ten models therefore take at least 140 s
                                ' with the form unresponsive.
                                System.Threading.Thread.Sleep(1000)
                            Next
                        End If
                    Else
                        ' A non-empty first read is split with the same CR rule and must pass the
                        ' same 46-entry test. It is resent only if it fails that test.
                        ArrayGWHIZModel = (strDataCOM1.Split(New [Char]() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries))
                        ' An accepted first reply takes this branch without any resend. Its row
                        ' loop matches the one on the retry branches.
                        If ArrayGWHIZModel.Length = 46 Then
                            _GForceArrayList.Add(ArrayGWHIZModel.Clone)
                            RecordsRec = RecordsRec + 1
                            lblRecordsRec.Text = CStr(RecordsRec)
                            For LoopCounter2 = 0 To ForceColumnCount - 1
                                Q1_Index = COLUMNCNT + 1
                                COLUMNCNT = Q1_Index
                                Q2_Index = COLUMNCNT + 1
                                COLUMNCNT = Q2_Index
                                If ArrayGWHIZModel(Q2_Index) = "0" Then
                                    ForceGreen = False
                                    VelocityGradientText = "100 Peak Velocity"
                                End If
                                If ArrayGWHIZModel(Q2_Index) <> "0" Then
                                    If ArrayGWHIZModel(Q2_Index) = "A" Then
                                        VelocityGradientText = "400 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Q" Then
                                        VelocityGradientText = "400 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "I" Then
                                        VelocityGradientText = "200 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Y" Then
                                        VelocityGradientText = "200 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "a" Then
                                        VelocityGradientText = "100 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "i" Then
                                        VelocityGradientText = "100 Closing Velocity"
                                        ForceGreen = True
                                    End If
                                End If
                                Q3_Index = COLUMNCNT + 1
                                COLUMNCNT = Q3_Index
                                Q4_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q4_Index) = ArrayGWHIZModel(Q4_Index) / 100
                                COLUMNCNT = Q4_Index
                                Q5_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q5_Index) = ArrayGWHIZModel(Q5_Index) / 100
                                COLUMNCNT = Q5_Index
                                Q6_Index = COLUMNCNT + 1
                                COLUMNCNT = Q6_Index
                                Q7_Index = COLUMNCNT + 1
                                COLUMNCNT = Q7_Index
                                Q8_Index = COLUMNCNT + 1
                                COLUMNCNT = Q8_Index
                                Q9_Index = COLUMNCNT + 1
                                COLUMNCNT = Q9_Index
                                ' The eleven-cell order here matches every other row add. Any
                                ' change to the grid's columns has to be made in all six copies of
                                ' this call.
                                DataGridView1.Rows.Add(ArrayGWHIZModel(0), ArrayGWHIZModel(Q1_Index), CBool(ForceGreen), VelocityGradientText, ArrayGWHIZModel(Q3_Index), ArrayGWHIZModel(Q4_Index), ArrayGWHIZModel(Q5_Index), ArrayGWHIZModel(Q6_Index), ArrayGWHIZModel(Q7_Index), ArrayGWHIZModel(Q8_Index), ArrayGWHIZModel(Q9_Index))
                                ' The 1-second pause after each row adds 5 s to every accepted
                                ' model on this branch.
                                System.Threading.Thread.Sleep(1000)
                            Next
                        Else
                            ' A non-empty reply of the wrong length gets one resend. If that reply
                            ' is also the wrong length, the model is skipped with no rows, no
                            ' count and no message.
                            serialCOMDiscover.DiscardInBuffer()
                            serialCOMDiscover.DiscardOutBuffer()
                            strDataCOM1 = String.Empty
                            serialCOMDiscover.Write("<struct," & LoopCounter & ">")
                            System.Threading.Thread.Sleep(8000)
                            ' This read follows the same 8-second wait as the first request, so a
                            ' model that reaches this resend and is accepted takes about 22 s in
                            ' all.
                            strDataCOM1 = serialCOMDiscover.ReadExisting
                            ' If this split is not 46 entries, the If below has no Else, and the
                            ' loop moves on to the next model.
                            ArrayGWHIZModel = (strDataCOM1.Split(New [Char]() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries))
                            If ArrayGWHIZModel.Length = 46 Then
                                _GForceArrayList.Add(ArrayGWHIZModel.Clone)
                                RecordsRec = RecordsRec + 1
                                lblRecordsRec.Text = CStr(RecordsRec)
                                For LoopCounter2 = 0 To ForceColumnCount - 1
                                    Q1_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q1_Index
                                    Q2_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q2_Index
                                    If ArrayGWHIZModel(Q2_Index) = "0" Then
                                        ForceGreen = False
                                        VelocityGradientText = "100 Peak Velocity"
                                    End If
                                    If ArrayGWHIZModel(Q2_Index) <> "0" Then
                                        If ArrayGWHIZModel(Q2_Index) = "A" Then
                                            VelocityGradientText = "400 Peak Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "Q" Then
                                            VelocityGradientText = "400 Closing Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "I" Then
                                            VelocityGradientText = "200 Peak Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "Y" Then
                                            VelocityGradientText = "200 Closing Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "a" Then
                                            VelocityGradientText = "100 Peak Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "i" Then
                                            VelocityGradientText = "100 Closing Velocity"
                                            ForceGreen = True
                                        End If
                                    End If
                                    Q3_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q3_Index
                                    Q4_Index = COLUMNCNT + 1
                                    ArrayGWHIZModel(Q4_Index) = ArrayGWHIZModel(Q4_Index) / 100
                                    COLUMNCNT = Q4_Index
                                    Q5_Index = COLUMNCNT + 1
                                    ArrayGWHIZModel(Q5_Index) = ArrayGWHIZModel(Q5_Index) / 100
                                    COLUMNCNT = Q5_Index
                                    Q6_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q6_Index
                                    Q7_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q7_Index
                                    Q8_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q8_Index
                                    Q9_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q9_Index
                                    DataGridView1.Rows.Add(ArrayGWHIZModel(0), ArrayGWHIZModel(Q1_Index), CBool(ForceGreen), VelocityGradientText, ArrayGWHIZModel(Q3_Index), ArrayGWHIZModel(Q4_Index), ArrayGWHIZModel(Q5_Index), ArrayGWHIZModel(Q6_Index), ArrayGWHIZModel(Q7_Index), ArrayGWHIZModel(Q8_Index), ArrayGWHIZModel(Q9_Index))
                                    System.Threading.Thread.Sleep(1000)
                                Next
                            End If
                        End If
                    End If
                Next
                ' Reached once all ten models have been tried, whether or not each reply was
                ' accepted.
                UserControl12.Visible = False
                ' The toolbar disabled at the start of the load is enabled again here.
                ToolStripGaugeOptions.Enabled = True
                Cursor = Cursors.Default
                ' 50 rows is 10 models × 5 rows, so upload and the model panel are enabled only
                ' when every model's reply was accepted.
                If DataGridView1.Rows.Count >= 50 Then
                    btnUpload.Enabled = True
                    PnlLoadModels.Enabled = True
                End If
                ' Defaults and refresh are enabled whatever the row count; only upload and the
                ' model panel wait on the 50-row test.
                btnDefaults.Enabled = True
                btnRefresh.Enabled = True
                pnlEditBottom.Visible = True
                ' This text, the green panel and the OK icon are set whatever the row count. The
                ' grid's row count and lblRecordsRec show how many models were actually accepted.
                lblGaugeEditScreenPageStatusText.Text = "All G-Force Models loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                btnExportNotepad.Enabled = True
                ' Lets the enabled controls and new status paint before the grid is docked and
                ' shown below.
                Application.DoEvents()
            Else
                ' Same steps as the branch above, with shorter waits.
                For LoopCounter = 0 To GaugeModelsLoaded - 1
                    Dim Q1_Index, Q2_Index, Q3_Index, Q4_Index, Q5_Index, Q6_Index, Q7_Index, Q8_Index, Q9_Index As Integer
                    Dim COLUMNCNT As Integer = 0
                    DataGridView1.Visible = False
                    DataGridView1.Dock = DockStyle.None
                    ' On this path a model whose first reply is accepted takes about 1.2 s (1 s +
                    ' 200 ms), because that branch has no row pauses. A model whose empty read is
                    ' resent and then accepted takes about 6.4 s (1 + 0.2 + 0.2 + 5 × 1).
                    System.Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write("<struct," & LoopCounter & ">")
                    Cursor = Cursors.WaitCursor
                    ' Progress rises by 10 per request here too, reaching 100 after the tenth
                    ' model.
                    UPT = UPT + 10
                    UserControl12.rr = UPT
                    UserControl12.Invalidate()
                    UserControl12.Update()
                    UserControl12.Refresh()
                    ' 200 ms is the only wait for the reply on this path, so slower replies fall
                    ' through to the retry branches.
                    System.Threading.Thread.Sleep(200)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    ' An empty read on this path gets one resend, which has its own 200 ms wait.
                    If strDataCOM1 = String.Empty Then
                        serialCOMDiscover.DiscardInBuffer()
                        serialCOMDiscover.DiscardOutBuffer()
                        strDataCOM1 = String.Empty
                        serialCOMDiscover.Write("<struct," & LoopCounter & ">")
                        ' The resend after an empty read waits only 200 ms. The resend after a
                        ' wrong-length reply waits 1 s.
                        System.Threading.Thread.Sleep(200)
                        strDataCOM1 = serialCOMDiscover.ReadExisting
                        ArrayGWHIZModel = (strDataCOM1.Split(New [Char]() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries))
                        ' The same 46-entry rule as on the other path decides whether rows are
                        ' added and RecordsRec rises.
                        If ArrayGWHIZModel.Length = 46 Then
                            _GForceArrayList.Add(ArrayGWHIZModel.Clone)
                            RecordsRec = RecordsRec + 1
                            lblRecordsRec.Text = CStr(RecordsRec)
                            For LoopCounter2 = 0 To ForceColumnCount - 1
                                Q1_Index = COLUMNCNT + 1
                                COLUMNCNT = Q1_Index
                                Q2_Index = COLUMNCNT + 1
                                COLUMNCNT = Q2_Index
                                If ArrayGWHIZModel(Q2_Index) = "0" Then
                                    ForceGreen = False
                                    VelocityGradientText = "100 Peak Velocity"
                                End If
                                If ArrayGWHIZModel(Q2_Index) <> "0" Then
                                    If ArrayGWHIZModel(Q2_Index) = "A" Then
                                        VelocityGradientText = "400 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Q" Then
                                        VelocityGradientText = "400 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "I" Then
                                        VelocityGradientText = "200 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Y" Then
                                        VelocityGradientText = "200 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "a" Then
                                        VelocityGradientText = "100 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "i" Then
                                        VelocityGradientText = "100 Closing Velocity"
                                        ForceGreen = True
                                    End If
                                End If
                                Q3_Index = COLUMNCNT + 1
                                COLUMNCNT = Q3_Index
                                Q4_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q4_Index) = ArrayGWHIZModel(Q4_Index) / 100
                                COLUMNCNT = Q4_Index
                                Q5_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q5_Index) = ArrayGWHIZModel(Q5_Index) / 100
                                COLUMNCNT = Q5_Index
                                Q6_Index = COLUMNCNT + 1
                                COLUMNCNT = Q6_Index
                                Q7_Index = COLUMNCNT + 1
                                COLUMNCNT = Q7_Index
                                Q8_Index = COLUMNCNT + 1
                                COLUMNCNT = Q8_Index
                                Q9_Index = COLUMNCNT + 1
                                COLUMNCNT = Q9_Index
                                ' Same eleven-cell order as every other row add.
                                DataGridView1.Rows.Add(ArrayGWHIZModel(0), ArrayGWHIZModel(Q1_Index), CBool(ForceGreen), VelocityGradientText, ArrayGWHIZModel(Q3_Index), ArrayGWHIZModel(Q4_Index), ArrayGWHIZModel(Q5_Index), ArrayGWHIZModel(Q6_Index), ArrayGWHIZModel(Q7_Index), ArrayGWHIZModel(Q8_Index), ArrayGWHIZModel(Q9_Index))
                                System.Threading.Thread.Sleep(1000)
                            Next
                        End If
                    Else
                        ArrayGWHIZModel = (strDataCOM1.Split(New [Char]() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries))
                        ' An accepted first reply on this path adds its rows with no pause between
                        ' them.
                        If ArrayGWHIZModel.Length = 46 Then
                            _GForceArrayList.Add(ArrayGWHIZModel.Clone)
                            RecordsRec = RecordsRec + 1
                            lblRecordsRec.Text = CStr(RecordsRec)
                            For LoopCounter2 = 0 To ForceColumnCount - 1
                                Q1_Index = COLUMNCNT + 1
                                COLUMNCNT = Q1_Index
                                Q2_Index = COLUMNCNT + 1
                                COLUMNCNT = Q2_Index
                                If ArrayGWHIZModel(Q2_Index) = "0" Then
                                    ForceGreen = False
                                    VelocityGradientText = "100 Peak Velocity"
                                End If
                                If ArrayGWHIZModel(Q2_Index) <> "0" Then
                                    If ArrayGWHIZModel(Q2_Index) = "A" Then
                                        VelocityGradientText = "400 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Q" Then
                                        VelocityGradientText = "400 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "I" Then
                                        VelocityGradientText = "200 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "Y" Then
                                        VelocityGradientText = "200 Closing Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "a" Then
                                        VelocityGradientText = "100 Peak Velocity"
                                        ForceGreen = True
                                    ElseIf ArrayGWHIZModel(Q2_Index) = "i" Then
                                        VelocityGradientText = "100 Closing Velocity"
                                        ForceGreen = True
                                    End If
                                End If
                                Q3_Index = COLUMNCNT + 1
                                COLUMNCNT = Q3_Index
                                Q4_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q4_Index) = ArrayGWHIZModel(Q4_Index) / 100
                                COLUMNCNT = Q4_Index
                                Q5_Index = COLUMNCNT + 1
                                ArrayGWHIZModel(Q5_Index) = ArrayGWHIZModel(Q5_Index) / 100
                                COLUMNCNT = Q5_Index
                                Q6_Index = COLUMNCNT + 1
                                COLUMNCNT = Q6_Index
                                Q7_Index = COLUMNCNT + 1
                                COLUMNCNT = Q7_Index
                                Q8_Index = COLUMNCNT + 1
                                COLUMNCNT = Q8_Index
                                Q9_Index = COLUMNCNT + 1
                                COLUMNCNT = Q9_Index
                                ' This is the only one of the six row loops without the 1-second
                                ' pause. An accepted first reply on this path therefore adds its
                                ' five rows straight away.
                                DataGridView1.Rows.Add(ArrayGWHIZModel(0), ArrayGWHIZModel(Q1_Index), CBool(ForceGreen), VelocityGradientText, ArrayGWHIZModel(Q3_Index), ArrayGWHIZModel(Q4_Index), ArrayGWHIZModel(Q5_Index), ArrayGWHIZModel(Q6_Index), ArrayGWHIZModel(Q7_Index), ArrayGWHIZModel(Q8_Index), ArrayGWHIZModel(Q9_Index))
                            Next
                        Else
                            ' A wrong-length first reply is cleared from both buffers and
                            ' requested once more, as on the other path.
                            serialCOMDiscover.DiscardInBuffer()
                            serialCOMDiscover.DiscardOutBuffer()
                            strDataCOM1 = String.Empty
                            serialCOMDiscover.Write("<struct," & LoopCounter & ">")
                            ' The retry after a wrong-length reply waits 1 s on this path, against
                            ' 200 ms for the first read.
                            System.Threading.Thread.Sleep(1000)
                            strDataCOM1 = serialCOMDiscover.ReadExisting
                            ArrayGWHIZModel = (strDataCOM1.Split(New [Char]() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries))
                            ' A second wrong-length reply skips the model with no rows, no count
                            ' and no message.
                            If ArrayGWHIZModel.Length = 46 Then
                                _GForceArrayList.Add(ArrayGWHIZModel.Clone)
                                RecordsRec = RecordsRec + 1
                                lblRecordsRec.Text = CStr(RecordsRec)
                                For LoopCounter2 = 0 To ForceColumnCount - 1
                                    Q1_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q1_Index
                                    Q2_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q2_Index
                                    If ArrayGWHIZModel(Q2_Index) = "0" Then
                                        ForceGreen = False
                                        VelocityGradientText = "100 Peak Velocity"
                                    End If
                                    If ArrayGWHIZModel(Q2_Index) <> "0" Then
                                        If ArrayGWHIZModel(Q2_Index) = "A" Then
                                            VelocityGradientText = "400 Peak Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "Q" Then
                                            VelocityGradientText = "400 Closing Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "I" Then
                                            VelocityGradientText = "200 Peak Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "Y" Then
                                            VelocityGradientText = "200 Closing Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "a" Then
                                            VelocityGradientText = "100 Peak Velocity"
                                            ForceGreen = True
                                        ElseIf ArrayGWHIZModel(Q2_Index) = "i" Then
                                            VelocityGradientText = "100 Closing Velocity"
                                            ForceGreen = True
                                        End If
                                    End If
                                    Q3_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q3_Index
                                    Q4_Index = COLUMNCNT + 1
                                    ArrayGWHIZModel(Q4_Index) = ArrayGWHIZModel(Q4_Index) / 100
                                    COLUMNCNT = Q4_Index
                                    Q5_Index = COLUMNCNT + 1
                                    ArrayGWHIZModel(Q5_Index) = ArrayGWHIZModel(Q5_Index) / 100
                                    COLUMNCNT = Q5_Index
                                    Q6_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q6_Index
                                    Q7_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q7_Index
                                    Q8_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q8_Index
                                    Q9_Index = COLUMNCNT + 1
                                    COLUMNCNT = Q9_Index
                                    DataGridView1.Rows.Add(ArrayGWHIZModel(0), ArrayGWHIZModel(Q1_Index), CBool(ForceGreen), VelocityGradientText, ArrayGWHIZModel(Q3_Index), ArrayGWHIZModel(Q4_Index), ArrayGWHIZModel(Q5_Index), ArrayGWHIZModel(Q6_Index), ArrayGWHIZModel(Q7_Index), ArrayGWHIZModel(Q8_Index), ArrayGWHIZModel(Q9_Index))
                                    System.Threading.Thread.Sleep(1000)
                                Next
                            End If
                        End If
                    End If
                Next
                ' Reached after all ten models have been tried on this path.
                UserControl12.Visible = False
                ToolStripGaugeOptions.Enabled = True
                Cursor = Cursors.Default
                ' Same 50-row rule as the other path.
                If DataGridView1.Rows.Count >= 50 Then
                    btnUpload.Enabled = True
                    PnlLoadModels.Enabled = True
                End If
                Cursor = Cursors.Default
                btnDefaults.Enabled = True
                btnRefresh.Enabled = True
                pnlEditBottom.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "All G-Force Models loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                btnExportNotepad.Enabled = True
                Application.DoEvents()
            End If
            ' Runs after either branch. The grid is docked to fill and shown only here, so a load
            ' that ends in the Catch block leaves it hidden and undocked.
            DataGridView1.Dock = DockStyle.Fill
            DataGridView1.Visible = True
            ' Shown together with the grid after a load that finished without an exception.
            btnExportNotepad.Visible = True

        Catch ex As Exception
            ' The Catch block restores the cursor, hides the progress control and re-enables the
            ' toolbar. It then shows the red panel and cancel icon.
            Cursor = Cursors.Default
            UserControl12.Visible = False
            ToolStripGaugeOptions.Enabled = True
            ' Here the model panel is enabled without the 50-row test used on the success paths.
            ' btnUpload keeps whatever state it had before this load.
            PnlLoadModels.Enabled = True
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            ' Clicking download again clears the grid, the list and RecordsRec, and restarts the
            ' requests from "<struct,0>".
            lblGaugeEditScreenPageStatusText.Text = "The Table did not load correctly. Please reload the table.."
        End Try
    End Sub
#End Region

#End Region

#Region "Force Display/Units Setting - Checkboxes"
    ''' <summary>
    ''' Assigning Checked the value it already holds does not raise CheckedChanged again, so these
    ''' handlers do not recurse.
    ''' </summary>
    Private Sub chkVelocitySend_CheckedChanged(sender As Object, e As EventArgs) Handles chkVelocitySend.CheckedChanged
        ' The value read is written straight back, so the box keeps the state the user set and no
        ' other control or field changes.
        If chkVelocitySend.Checked = True Then
            chkVelocitySend.Checked = True
        Else
            chkVelocitySend.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same write-back as chkVelocitySend_CheckedChanged. The box keeps its new state and nothing
    ''' else is touched.
    ''' </summary>
    Private Sub chkWorkSend_CheckedChanged(sender As Object, e As EventArgs) Handles chkWorkSend.CheckedChanged
        If chkWorkSend.Checked = True Then
            chkWorkSend.Checked = True
        Else
            chkWorkSend.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same write-back pattern; only chkForceSend's own Checked value is involved.
    ''' </summary>
    Private Sub chkForceSend_CheckedChanged(sender As Object, e As EventArgs) Handles chkForceSend.CheckedChanged
        If chkForceSend.Checked = True Then
            chkForceSend.Checked = True
        Else
            chkForceSend.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same write-back pattern, applied to chkVelocityDisplay.
    ''' </summary>
    Private Sub chkVelocityDisplay_CheckedChanged(sender As Object, e As EventArgs) Handles chkVelocityDisplay.CheckedChanged
        If chkVelocityDisplay.Checked = True Then
            chkVelocityDisplay.Checked = True
        Else
            chkVelocityDisplay.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same write-back pattern, applied to chkWorkDisplay.
    ''' </summary>
    Private Sub chkWorkDisplay_CheckedChanged(sender As Object, e As EventArgs) Handles chkWorkDisplay.CheckedChanged
        If chkWorkDisplay.Checked = True Then
            chkWorkDisplay.Checked = True
        Else
            chkWorkDisplay.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same write-back pattern, applied to chkForceDisplay. As with the other five handlers, no
    ''' further CheckedChanged is raised.
    ''' </summary>
    Private Sub chkForceDisplay_CheckedChanged(sender As Object, e As EventArgs) Handles chkForceDisplay.CheckedChanged
        If chkForceDisplay.Checked = True Then
            chkForceDisplay.Checked = True
        Else
            chkForceDisplay.Checked = False
        End If
    End Sub
#End Region

End Class
