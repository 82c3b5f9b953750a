' Fetches history records from a device over the serial port held by MainForm and shows them as a
' grid of labels. Each record is a vent count and an hours:minutes:seconds time. The grid shows
' one of three views: per day for one point in the current week, per point for a chosen past week,
' or one total per week across all points. The Read button builds the chosen view, and the view
' calls ReadHistory once per record; ReadHistory sends a request frame and calls GetRS485Data,
' which parses the reply into the shared fields HistoryVents, HistoryHours, HistoryMins and
' HistorySecs that the view then reads. HistoryForm_Load must run first, since it fills the
' caption strings and NumPoints. Communication state lives in MainForm's RS485_Error and
' CommRetry, which ReadHistory's retry loop and the Read handler both test.
Option Explicit On
Imports System.Threading
''' <summary>
''' Form state is reused across reads: the heading labels are designer controls moved in and out of
''' tblHistoryData, while each data cell is a new Label created per read and disposed at the start
''' of the next one.
''' </summary>
Public Class HistoryForm
    ''' <summary>
    ''' The four History fields hold the last record GetRS485Data parsed and are overwritten digit
    ''' by digit as a reply arrives. The current-week and past-week views also copy their running
    ''' totals into them, so one cell-building block serves data and total rows. NumPoints is read
    ''' once at Load and sets how many points the past-week and totals views request.
    ''' </summary>
    Public HistoryVents As Integer, HistoryHours As Integer, HistoryMins As Byte, HistorySecs As Byte, NumPoints As Byte
    ''' <summary>
    ''' Captions for the chosen language, filled only in HistoryForm_Load; a Language value outside
    ''' 1 to 6 leaves them all unset.
    ''' </summary>
    Dim TXT_CURRENTWEEK As String, TXT_ONEWEEKAGO As String, TXT_TWOWEEKSAGO As String, TXT_THREEWEEKSAGO As String, _
        TXT_FOURWEEKSAGO As String, TXT_FIVEWEEKSAGO As String, TXT_SIXWEEKSAGO As String, TXT_SEVENWEEKSAGO As String, _
        TXT_EIGHTWEEKSAGO As String, TXT_NINEWEEKSAGO As String, TXT_TENWEEKSAGO As String, TXT_ELEVENWEEKSAGO As String, _
        TXT_TWELVEWEEKSAGO As String, TXT_POINT As String, TXT_TIME As String, TXT_LOSS As String, TXT_TOTAL As String, _
        TXT_WEEK As String, TXT_WEEKLYTOTALS As String, TXT_CURRENT As String, TXT_WEEKONE As String, _
        TXT_WEEKTWO As String, TXT_WEEKTHREE As String, TXT_WEEKFOUR As String, TXT_WEEKFIVE As String, _
        TXT_WEEKSIX As String, TXT_WEEKSEVEN As String, TXT_WEEKEIGHT As String, TXT_WEEKNINE As String, _
        TXT_WEEKTEN As String, TXT_WEEKELEVEN As String, TXT_WEEKTWELVE As String, TXT_PURGEPOINT As String, _
        TXT_VENTS As String

#Region "Read History"
    ''' <summary>
    ''' Rebuilds tblHistoryData for the selected radio button. A ReadVariable(66) call, made with
    ''' the error flag preset to 1, gates everything: if the flag is still nonzero afterwards, the
    ''' form closes instead of reading.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ' Disabled while reading because GetRS485Data calls Application.DoEvents, which would
        ' otherwise let a second Read click or a radio change act while this read is half done.
        Me.Enabled = False
        ' Kept hidden only until the chosen view has laid out its headings; every view sets it
        ' visible again before adding data rows.
        If tblHistoryData.Visible = True Then tblHistoryData.Visible = False
        ' The labels of the previous read are disposed; each view clears the table and adds its
        ' heading labels back.
        For Index As Integer = tblHistoryData.Controls.Count - 1 To 0 Step -1
            ' Walks backwards because disposing a control removes it from its parent's collection,
            ' which would shift the indices of a forward walk. Data cells are named "lbl" followed
            ' by digits, so they never match the heading prefix and are always disposed here.
            If Not tblHistoryData.Controls(Index).Name.StartsWith("lblHeading") Then tblHistoryData.Controls(Index).Dispose()
        Next
        pbProcessing.Value = 0
        ' The retry count starts at zero for each read, so a Cancel at the communication-loss
        ' prompt in an earlier read does not block this one.
        MainForm.CommRetry = 0
        ' Preset to 1 so only a ReadVariable call that clears it lets the read go on; the value
        ' returned by ReadVariable(66) is not used.
        MainForm.RS485_Error = 1
        MainForm.ReadVariable(66)
        Dim TempHistoryMins As Integer = 0
        Dim TempHistorySecs As Integer = 0
        Dim TempHistoryHours As Integer = 0
        Dim TempHistoryVents As Integer = 0
        ' Holds the figure shown under the LOSS heading, derived from the time column alone.
        Dim PerPointCost As Decimal
        If MainForm.RS485_Error = 0 Then
            ' Current week: one row per day for the point chosen in nudPointSelect, then a total
            ' row.
            If rbCurrentWeek.Checked = True Then
                ' TempScale 1 selects kilograms for the loss heading and rate; any other value
                ' selects pounds.
                MainForm.TempScale = MainForm.ReadVariable(71)
                lblHeading1.Text = TXT_CURRENTWEEK
                ' Point number padded to two digits, e.g. 3 becomes "03".
                lblHeading2.Text = TXT_PURGEPOINT + " " + Format(nudPointSelect.Value, "00")
                lblHeadingA.Text = MainForm.DAY
                lblHeadingB.Text = TXT_VENTS
                lblHeadingC.Text = TXT_TIME
                If MainForm.TempScale = 1 Then lblHeadingD.Text = TXT_LOSS + " (kg)" Else lblHeadingD.Text = TXT_LOSS + " (lb)"
                ' Clear removes every control without disposing it, so the designer heading labels
                ' survive and are put back at fixed cells: titles in rows 0 and 1, column headings
                ' in row 2.
                tblHistoryData.Controls.Clear()
                tblHistoryData.Controls.Add(lblHeading1, 0, 0)
                tblHistoryData.Controls.Add(lblHeading2, 0, 1)
                tblHistoryData.Controls.Add(lblHeadingA, 0, 2)
                tblHistoryData.Controls.Add(lblHeadingB, 1, 2)
                tblHistoryData.Controls.Add(lblHeadingC, 2, 2)
                tblHistoryData.Controls.Add(lblHeadingD, 3, 2)
                lblHeading1.Visible = True
                lblHeading2.Visible = True
                lblHeadingA.Visible = True
                lblHeadingB.Visible = True
                lblHeadingC.Visible = True
                lblHeadingD.Visible = True
                tblHistoryData.Visible = True
                ' Eight steps: seven day reads plus the total row, matching the loop's eight
                ' increments.
                pbProcessing.Maximum = 8
                ' Q 0 to 6 are days, shown Sunday first, and Q 7 is the total row.
                For Q As Integer = 0 To 7
                    If Q < 7 Then
                        ' Week 0 with day index Q; nudPointSelect.Value, which runs 1 to
                        ' NumPoints, is converted to the Byte point argument.
                        ReadHistory(0, nudPointSelect.Value, Q)
                        TempHistoryVents = TempHistoryVents + HistoryVents
                        ' Seconds carry into minutes at most once per add: with 45 s so far and 30
                        ' s read, 75 becomes 15 s and one minute is carried.
                        If TempHistorySecs + HistorySecs >= 60 Then
                            TempHistorySecs = (TempHistorySecs + HistorySecs) - 60
                            TempHistoryMins = TempHistoryMins + 1
                        Else
                            TempHistorySecs = TempHistorySecs + HistorySecs
                        End If
                        ' Minutes carry the same way, after the seconds carry was added: 50 min
                        ' plus 1 carried gives 51, plus 20 read gives 71, which leaves 11 min and
                        ' carries one hour.
                        If TempHistoryMins + HistoryMins >= 60 Then
                            TempHistoryMins = (TempHistoryMins + HistoryMins) - 60
                            TempHistoryHours = TempHistoryHours + 1
                        Else
                            TempHistoryMins = TempHistoryMins + HistoryMins
                        End If
                        ' Hours never carry, so totals of 100 hours or more print with three
                        ' digits.
                        TempHistoryHours = TempHistoryHours + HistoryHours
                    Else
                        ' The totals are copied into the shared History fields so the row code
                        ' below serves both day and total rows.
                        HistoryHours = TempHistoryHours
                        HistoryMins = TempHistoryMins
                        HistorySecs = TempHistorySecs
                        HistoryVents = TempHistoryVents
                    End If
                    ' The loss rate is 0.68 per hour in kilograms or 1.5 per hour in pounds, with
                    ' minutes counted as a fraction of an hour and seconds ignored. For example, 2
                    ' h 30 min gives 1.36 + 0.34 = 1.70 kg, or 3 + 0.75 = 3.75 lb.
                    If MainForm.TempScale = 1 Then
                        PerPointCost = ((HistoryHours * 68) / 100) + (((HistoryMins / 60) * 68) / 100)
                    Else
                        PerPointCost = ((HistoryHours * 3) / 2) + (((HistoryMins / 60) * 3) / 2)
                    End If
                    ' Four cells per row, in columns 0 to 3: label, vent count, time and loss.
                    For W As Integer = 0 To 3
                        Dim Cell As New Label
                        With Cell
                            ' The name is "lbl", then the column, then the loop index; for
                            ' example, the time cell of Friday is "lbl25".
                            .Name = "lbl" + CStr(W) + CStr(Q)
                            .TextAlign = ContentAlignment.MiddleCenter
                            .Dock = DockStyle.Fill
                            .MinimumSize = New Size(0, 20)
                            .AutoSize = True
                            If W = 0 Then
                                If Q = 0 Then
                                    .Text = MainForm.SUN
                                ElseIf Q = 1 Then
                                    .Text = MainForm.MON
                                ElseIf Q = 2 Then
                                    .Text = MainForm.TUE
                                ElseIf Q = 3 Then
                                    .Text = MainForm.WED
                                ElseIf Q = 4 Then
                                    .Text = MainForm.THU
                                ElseIf Q = 5 Then
                                    .Text = MainForm.FRI
                                ElseIf Q = 6 Then
                                    .Text = MainForm.SAT
                                ElseIf Q = 7 Then
                                    .Text = TXT_TOTAL
                                End If
                            ElseIf W = 1 Then
                                ' Three-digit vent count, e.g. 7 shows as "007".
                                .Text = Format(HistoryVents, "000")
                            ElseIf W = 2 Then
                                ' Shown as hh:mm:ss with each part at least two digits, e.g. 3, 5,
                                ' 9 shows as "03:05:09".
                                .Text = Format(HistoryHours, "00") + ":" + Format(HistoryMins, "00") + ":" + Format(HistorySecs, "00")
                            ElseIf W = 3 Then
                                ' At least two digits before the point and exactly two after, e.g.
                                ' 1.7 shows as "01.70".
                                .Text = Format(PerPointCost, "00.00")
                            End If
                        End With
                        ' Row Q + 3 puts Sunday in row 3, just under the three heading rows, and
                        ' the total in row 10.
                        tblHistoryData.Controls.Add(Cell, W, Q + 3)
                    Next
                    pbProcessing.Value += 1
                Next
            ElseIf rbOneWeekAgo.Checked = True Then
                ' The radio buttons map directly to week numbers 1 to 12, which are sent in the
                ' request.
                ReadWeeksPastHistory(1)
            ElseIf rbTwoWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(2)
            ElseIf rbThreeWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(3)
            ElseIf rbFourWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(4)
            ElseIf rbFiveWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(5)
            ElseIf rbSixWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(6)
            ElseIf rbSevenWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(7)
            ElseIf rbEightWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(8)
            ElseIf rbNineWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(9)
            ElseIf rbTenWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(10)
            ElseIf rbElevenWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(11)
            ElseIf rbTwelveWeeksAgo.Checked = True Then
                ReadWeeksPastHistory(12)
            ElseIf rbWeeklyTotals.Checked = True Then
                ' Weekly totals sum every point, so this view ignores nudPointSelect.
                ReadHistoryTotals()
            End If
            ' Shown again once filled: under Mono the table grows to its rows only when shown. A
            ' read cancelled at the communication-loss prompt leaves RS485_Error set, and its rows
            ' are not shown.
            tblHistoryData.Visible = False
            If MainForm.RS485_Error = 0 Then tblHistoryData.Visible = True
            Me.Enabled = True
        Else
            Me.Enabled = True  'a disabled form is not closed
            ' Closing raises Form_FormClosing, which brings MainForm back.
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds one past week's table with one row per point and a closing total row. Each point is
    ''' requested once with day index 0, whereas the current week needs one request per day.
    ''' </summary>
    Private Sub ReadWeeksPastHistory(ByVal weeksago As Byte)
        MainForm.TempScale = MainForm.ReadVariable(71)
        ' Only values 1 to 12 set a title; any other value leaves the previous title in place.
        If weeksago = 1 Then
            lblHeading1.Text = TXT_ONEWEEKAGO
        ElseIf weeksago = 2 Then
            lblHeading1.Text = TXT_TWOWEEKSAGO
        ElseIf weeksago = 3 Then
            lblHeading1.Text = TXT_THREEWEEKSAGO
        ElseIf weeksago = 4 Then
            lblHeading1.Text = TXT_FOURWEEKSAGO
        ElseIf weeksago = 5 Then
            lblHeading1.Text = TXT_FIVEWEEKSAGO
        ElseIf weeksago = 6 Then
            lblHeading1.Text = TXT_SIXWEEKSAGO
        ElseIf weeksago = 7 Then
            lblHeading1.Text = TXT_SEVENWEEKSAGO
        ElseIf weeksago = 8 Then
            lblHeading1.Text = TXT_EIGHTWEEKSAGO
        ElseIf weeksago = 9 Then
            lblHeading1.Text = TXT_NINEWEEKSAGO
        ElseIf weeksago = 10 Then
            lblHeading1.Text = TXT_TENWEEKSAGO
        ElseIf weeksago = 11 Then
            lblHeading1.Text = TXT_ELEVENWEEKSAGO
        ElseIf weeksago = 12 Then
            lblHeading1.Text = TXT_TWELVEWEEKSAGO
        End If
        lblHeadingA.Text = TXT_POINT
        lblHeadingB.Text = TXT_VENTS
        lblHeadingC.Text = TXT_TIME
        If MainForm.TempScale = 1 Then lblHeadingD.Text = TXT_LOSS + " (kg)" Else lblHeadingD.Text = TXT_LOSS + " (lb)"
        ' Same layout as the current week without the point title: title in row 0, column headings
        ' in row 1.
        tblHistoryData.Controls.Clear()
        tblHistoryData.Controls.Add(lblHeading1, 0, 0)
        tblHistoryData.Controls.Add(lblHeadingA, 0, 1)
        tblHistoryData.Controls.Add(lblHeadingB, 1, 1)
        tblHistoryData.Controls.Add(lblHeadingC, 2, 1)
        tblHistoryData.Controls.Add(lblHeadingD, 3, 1)
        lblHeading1.Visible = True
        lblHeading2.Visible = True
        lblHeadingA.Visible = True
        lblHeadingB.Visible = True
        lblHeadingC.Visible = True
        lblHeadingD.Visible = True
        tblHistoryData.Visible = True
        ' NumPoints + 1 steps, one per point plus the total row; for 4 points that is 5.
        pbProcessing.Maximum = NumPoints + 1
        Dim TempHistoryMins As Integer = 0
        Dim TempHistorySecs As Integer = 0
        Dim TempHistoryHours As Integer = 0
        Dim TempHistoryVents As Integer = 0
        Dim PerPointCost As Decimal
        ' Q runs 1 to NumPoints for the points and reaches NumPoints + 1 for the total row. With
        ' NumPoints 0, only a zero total row is drawn.
        For Q As Integer = 1 To NumPoints + 1
            If Q < NumPoints + 1 Then
                ' Point numbers are 1-based here, matching nudPointSelect's minimum of 1.
                ReadHistory(weeksago, Q, 0)
                TempHistoryVents = TempHistoryVents + HistoryVents
                If TempHistorySecs + HistorySecs >= 60 Then
                    TempHistorySecs = (TempHistorySecs + HistorySecs) - 60
                    TempHistoryMins = TempHistoryMins + 1
                Else
                    TempHistorySecs = TempHistorySecs + HistorySecs
                End If
                If TempHistoryMins + HistoryMins >= 60 Then
                    TempHistoryMins = (TempHistoryMins + HistoryMins) - 60
                    TempHistoryHours = TempHistoryHours + 1
                Else
                    TempHistoryMins = TempHistoryMins + HistoryMins
                End If
                TempHistoryHours = TempHistoryHours + HistoryHours
            Else
                HistoryHours = TempHistoryHours
                HistoryMins = TempHistoryMins
                HistorySecs = TempHistorySecs
                HistoryVents = TempHistoryVents
            End If
            If MainForm.TempScale = 1 Then
                PerPointCost = ((HistoryHours * 68) / 100) + (((HistoryMins / 60) * 68) / 100)
            Else
                PerPointCost = ((HistoryHours * 3) / 2) + (((HistoryMins / 60) * 3) / 2)
            End If
            For W As Integer = 0 To 3
                Dim Cell As New Label
                With Cell
                    .Name = "lbl" + CStr(W) + CStr(Q)
                    .TextAlign = ContentAlignment.MiddleCenter
                    .Dock = DockStyle.Fill
                    .MinimumSize = New Size(0, 20)
                    .AutoSize = True
                    If W = 0 Then
                        ' Point rows are labelled with the two-digit point number, e.g. "04"; the
                        ' last row uses the TOTAL caption.
                        If Q < NumPoints + 1 Then .Text = Format(Q, "00") Else .Text = TXT_TOTAL
                    ElseIf W = 1 Then
                        .Text = Format(HistoryVents, "000")
                    ElseIf W = 2 Then
                        .Text = Format(HistoryHours, "00") + ":" + Format(HistoryMins, "00") + ":" + Format(HistorySecs, "00")
                    ElseIf W = 3 Then
                        .Text = Format(PerPointCost, "00.00")
                    End If
                End With
                ' Row Q + 1 puts point 1 in row 2, below the title and column-heading rows.
                tblHistoryData.Controls.Add(Cell, W, Q + 1)
            Next
            pbProcessing.Value += 1
        Next
    End Sub

    ''' <summary>
    ''' Builds 13 rows, one per week, each summing every point: row 0 is the current week and rows 1
    ''' to 12 are the past weeks. Unlike the other views, it shows its own running totals directly
    ''' and leaves the shared History fields holding the last record read.
    ''' </summary>
    Private Sub ReadHistoryTotals()
        MainForm.TempScale = MainForm.ReadVariable(71)
        lblHeading1.Text = TXT_WEEKLYTOTALS
        lblHeadingA.Text = TXT_WEEK
        lblHeadingB.Text = TXT_VENTS
        lblHeadingC.Text = TXT_TIME
        If MainForm.TempScale = 1 Then lblHeadingD.Text = TXT_LOSS + " (kg)" Else lblHeadingD.Text = TXT_LOSS + " (lb)"
        tblHistoryData.Controls.Clear()
        tblHistoryData.Controls.Add(lblHeading1, 0, 0)
        tblHistoryData.Controls.Add(lblHeadingA, 0, 1)
        tblHistoryData.Controls.Add(lblHeadingB, 1, 1)
        tblHistoryData.Controls.Add(lblHeadingC, 2, 1)
        tblHistoryData.Controls.Add(lblHeadingD, 3, 1)
        lblHeading1.Visible = True
        lblHeadingA.Visible = True
        lblHeadingB.Visible = True
        lblHeadingC.Visible = True
        lblHeadingD.Visible = True
        tblHistoryData.Visible = True
        ' One step per request: 7 days × NumPoints for the current week plus 12 weeks × NumPoints
        ' for the rest, 19 × NumPoints in all; for 4 points, 76 requests.
        pbProcessing.Maximum = 19 * NumPoints
        Dim TempHistoryMins As Integer
        Dim TempHistorySecs As Integer
        Dim TempHistoryHours As Integer
        Dim TempHistoryVents As Integer
        Dim PerPointCost As Decimal
        For Q As Integer = 0 To 12
            ' Sums restart for each week row.
            TempHistorySecs = 0
            TempHistoryMins = 0
            TempHistoryHours = 0
            PerPointCost = 0
            TempHistoryVents = 0
            If Q = 0 Then
                ' The current week is summed over days 0 to 6 for every point, one request per day
                ' and point, 7 × NumPoints requests.
                For X As Byte = 0 To 6
                    For P As Byte = 1 To NumPoints
                        ReadHistory(0, P, X)
                        TempHistoryVents = TempHistoryVents + HistoryVents
                        If TempHistorySecs + HistorySecs >= 60 Then
                            TempHistorySecs = (TempHistorySecs + HistorySecs) - 60
                            TempHistoryMins = TempHistoryMins + 1
                        Else
                            TempHistorySecs = TempHistorySecs + HistorySecs
                        End If
                        If TempHistoryMins + HistoryMins >= 60 Then
                            TempHistoryMins = (TempHistoryMins + HistoryMins) - 60
                            TempHistoryHours = TempHistoryHours + 1
                        Else
                            TempHistoryMins = TempHistoryMins + HistoryMins
                        End If
                        TempHistoryHours = TempHistoryHours + HistoryHours
                        pbProcessing.Value += 1
                    Next
                Next
            Else
                For P As Byte = 1 To NumPoints
                    ' Each past week takes one request per point, with day index 0.
                    ReadHistory(Q, P, 0)
                    TempHistoryVents = TempHistoryVents + HistoryVents
                    If TempHistorySecs + HistorySecs >= 60 Then
                        TempHistorySecs = (TempHistorySecs + HistorySecs) - 60
                        TempHistoryMins = TempHistoryMins + 1
                    Else
                        TempHistorySecs = TempHistorySecs + HistorySecs
                    End If
                    If TempHistoryMins + HistoryMins >= 60 Then
                        TempHistoryMins = (TempHistoryMins + HistoryMins) - 60
                        TempHistoryHours = TempHistoryHours + 1
                    Else
                        TempHistoryMins = TempHistoryMins + HistoryMins
                    End If
                    TempHistoryHours = TempHistoryHours + HistoryHours
                    pbProcessing.Value += 1
                Next
            End If
            If MainForm.TempScale = 1 Then
                ' Same rates as the other views, applied to this row's sums: 10 h 15 min gives
                ' 6.80 + 0.17 = 6.97 kg.
                PerPointCost = ((TempHistoryHours * 68) / 100) + (((TempHistoryMins / 60) * 68) / 100)
            Else
                PerPointCost = ((TempHistoryHours * 3) / 2) + (((TempHistoryMins / 60) * 3) / 2)
            End If
            For W As Integer = 0 To 3
                Dim Cell As New Label
                With Cell
                    .Name = "lbl" + CStr(W) + CStr(Q)
                    .TextAlign = ContentAlignment.MiddleCenter
                    .Dock = DockStyle.Fill
                    .MinimumSize = New Size(0, 20)
                    .AutoSize = True
                    If W = 0 Then
                        ' Row captions name the week, current week first.
                        If Q = 0 Then
                            .Text = TXT_CURRENT
                        ElseIf Q = 1 Then
                            .Text = TXT_WEEKONE
                        ElseIf Q = 2 Then
                            .Text = TXT_WEEKTWO
                        ElseIf Q = 3 Then
                            .Text = TXT_WEEKTHREE
                        ElseIf Q = 4 Then
                            .Text = TXT_WEEKFOUR
                        ElseIf Q = 5 Then
                            .Text = TXT_WEEKFIVE
                        ElseIf Q = 6 Then
                            .Text = TXT_WEEKSIX
                        ElseIf Q = 7 Then
                            .Text = TXT_WEEKSEVEN
                        ElseIf Q = 8 Then
                            .Text = TXT_WEEKEIGHT
                        ElseIf Q = 9 Then
                            .Text = TXT_WEEKNINE
                        ElseIf Q = 10 Then
                            .Text = TXT_WEEKTEN
                        ElseIf Q = 11 Then
                            .Text = TXT_WEEKELEVEN
                        ElseIf Q = 12 Then
                            .Text = TXT_WEEKTWELVE
                        End If
                    ElseIf W = 1 Then
                        .Text = Format(TempHistoryVents, "000")
                    ElseIf W = 2 Then
                        .Text = Format(TempHistoryHours, "00") + ":" + Format(TempHistoryMins, "00") + ":" + Format(TempHistorySecs, "00")
                    ElseIf W = 3 Then
                        .Text = Format(PerPointCost, "00.00")
                    End If
                End With
                ' Row Q + 2 puts the current week in row 2 under the title and column headings,
                ' and twelve weeks ago in row 14.
                tblHistoryData.Controls.Add(Cell, W, Q + 2)
            Next
        Next
    End Sub

#End Region
#Region "Form Stuff"
    ''' <summary>
    ''' Sets every caption for MainForm.Language 1 to 6; branches 2 to 6 hold French, Spanish,
    ''' Portuguese, German and Chinese texts. It then reads the point count and sets up the point
    ''' selector. Any other Language value leaves the designer texts as they are and the TXT
    ''' captions unset.
    ''' </summary>
    Private Sub HistoryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MainForm.Language = 1 Then
            Me.Text = "History"
            TXT_CURRENTWEEK = "HISTORY FOR CURRENT WEEK"
            TXT_ONEWEEKAGO = "HISTORY FOR ONE WEEK AGO"
            TXT_TWOWEEKSAGO = "HISTORY FOR TWO WEEKS AGO"
            TXT_THREEWEEKSAGO = "HISTORY FOR THREE WEEKS AGO"
            TXT_FOURWEEKSAGO = "HISTORY FOR FOUR WEEKS AGO"
            TXT_FIVEWEEKSAGO = "HISTORY FOR FIVE WEEKS AGO"
            TXT_SIXWEEKSAGO = "HISTORY FOR SIX WEEKS AGO"
            TXT_SEVENWEEKSAGO = "HISTORY FOR SEVEN WEEKS AGO"
            TXT_EIGHTWEEKSAGO = "HISTORY FOR EIGHT WEEKS AGO"
            TXT_NINEWEEKSAGO = "HISTORY FOR NINE WEEKS AGO"
            TXT_TENWEEKSAGO = "HISTORY FOR TEN WEEKS AGO"
            TXT_ELEVENWEEKSAGO = "HISTORY FOR ELEVEN WEEKS AGO"
            TXT_TWELVEWEEKSAGO = "HISTORY FOR TWELVE WEEKS AGO"
            TXT_POINT = "POINT"
            TXT_TIME = "TIME"
            TXT_LOSS = "LOSS"
            TXT_TOTAL = "TOTAL"
            TXT_WEEK = "WEEK"
            TXT_PURGEPOINT = "PURGE POINT"
            TXT_WEEKLYTOTALS = "WEEKLY TOTALS"
            TXT_VENTS = "VENTS"
            TXT_CURRENT = "Current Week"
            TXT_WEEKONE = "One Week Ago"
            TXT_WEEKTWO = "Two Weeks Ago"
            TXT_WEEKTHREE = "Three Weeks Ago"
            TXT_WEEKFOUR = "Four Weeks Ago"
            TXT_WEEKFIVE = "Five Weeks Ago"
            TXT_WEEKSIX = "Six Weeks Ago"
            TXT_WEEKSEVEN = "Seven Weeks Ago"
            TXT_WEEKEIGHT = "Eight Weeks Ago"
            TXT_WEEKNINE = "Nine Weeks Ago"
            TXT_WEEKTEN = "Ten Weeks Ago"
            TXT_WEEKELEVEN = "Eleven Weeks Ago"
            TXT_WEEKTWELVE = "Twelve Weeks Ago"
            lblPoint.Text = "Point"
            btnRead.Text = "&Read"
            btnClose.Text = "&Close"
            grpHistoryPeriod.Text = "History Period"
            rbCurrentWeek.Text = "Current Week"
            rbOneWeekAgo.Text = "One Week Ago"
            rbTwoWeeksAgo.Text = "Two Weeks Ago"
            rbThreeWeeksAgo.Text = "Three Weeks Ago"
            rbFourWeeksAgo.Text = "Four Weeks Ago"
            rbFiveWeeksAgo.Text = "Five Weeks Ago"
            rbSixWeeksAgo.Text = "Six Weeks Ago"
            rbSevenWeeksAgo.Text = "Seven Weeks Ago"
            rbEightWeeksAgo.Text = "Eight Weeks Ago"
            rbNineWeeksAgo.Text = "Nine Weeks Ago"
            rbTenWeeksAgo.Text = "Ten Weeks Ago"
            rbElevenWeeksAgo.Text = "Eleven Weeks Ago"
            rbTwelveWeeksAgo.Text = "Twelve Weeks Ago"
            rbWeeklyTotals.Text = "Weekly Totals"
        ElseIf MainForm.Language = 2 Then
            ' French
            Me.Text = "Historique"
            TXT_CURRENTWEEK = "HISTORIQUE SEMAINE EN COURS"
            TXT_ONEWEEKAGO = "HISTOIRE DE UNE SEMAINES DU PASSE"
            TXT_TWOWEEKSAGO = "HISTOIRE DE DEUX SEMAINES DU PASSE"
            TXT_THREEWEEKSAGO = "HISTOIRE DE TROIS SEMAINES DU PASSE"
            TXT_FOURWEEKSAGO = "HISTOIRE DE QUATRE SEMAINES DU PASSE"
            TXT_FIVEWEEKSAGO = "HISTOIRE DE CINQ SEMAINES DU PASSE"
            TXT_SIXWEEKSAGO = "HISTOIRE DE SIX SEMAINES DU PASSE"
            TXT_SEVENWEEKSAGO = "HISTOIRE DE SEPT SEMAINES DU PASSE"
            TXT_EIGHTWEEKSAGO = "HISTOIRE DE HUIT SEMAINES DU PASSE"
            TXT_NINEWEEKSAGO = "HISTOIRE DE NEUF SEMAINES DU PASSE"
            TXT_TENWEEKSAGO = "HISTOIRE DE DIX SEMAINES DU PASSE"
            TXT_ELEVENWEEKSAGO = "HISTOIRE DE ONZE SEMAINES DU PASSE"
            TXT_TWELVEWEEKSAGO = "HISTOIRE DE DOUZE SEMAINES DU PASSE"
            TXT_POINT = "POINT"
            TXT_TIME = "HEURE"
            TXT_LOSS = "PERTES"
            TXT_TOTAL = "TOTAL"
            TXT_WEEK = "SEMAINE"
            TXT_PURGEPOINT = "POINT DE PURGE"
            TXT_WEEKLYTOTALS = "TOTAUX HEBDOMADAIRES"
            TXT_VENTS = "VENTS"
            TXT_CURRENT = "Cette Semaine"
            TXT_WEEKONE = "Une Semaines Du Passe"
            TXT_WEEKTWO = "Deux Semaines Du Passe"
            TXT_WEEKTHREE = "Trois Semaines Du Passe"
            TXT_WEEKFOUR = "Quatre Semaines Du Passe"
            TXT_WEEKFIVE = "Cinq Semaines Du Passe"
            TXT_WEEKSIX = "Six Semaines Du Passe"
            TXT_WEEKSEVEN = "Sept Semaines Du Passe"
            TXT_WEEKEIGHT = "Huit Semaines Du Passe"
            TXT_WEEKNINE = "Neuf Semaines Du Passe"
            TXT_WEEKTEN = "Dix Semaines Du Passe"
            TXT_WEEKELEVEN = "Onze Semaines Du Passe"
            TXT_WEEKTWELVE = "Douze Semaines Du Passe"
            lblPoint.Text = "Point"
            btnRead.Text = "&Récupérer"
            btnClose.Text = "&Fermer"
            grpHistoryPeriod.Text = "Periode de L`Historique"
            rbCurrentWeek.Text = "Cette Semaine"
            rbOneWeekAgo.Text = "Une Semaines Du Passe"
            rbTwoWeeksAgo.Text = "Deux Semaines Du Passe"
            rbThreeWeeksAgo.Text = "Trois Semaines Du Passe"
            rbFourWeeksAgo.Text = "Quatre Semaines Du Passe"
            rbFiveWeeksAgo.Text = "Cinq Semaines Du Passe"
            rbSixWeeksAgo.Text = "Six Semaines Du Passe"
            rbSevenWeeksAgo.Text = "Sept Semaines Du Passe"
            rbEightWeeksAgo.Text = "Huit Semaines Du Passe"
            rbNineWeeksAgo.Text = "Neuf Semaines Du Passe"
            rbTenWeeksAgo.Text = "Dix Semaines Du Passe"
            rbElevenWeeksAgo.Text = "Onze Semaines Du Passe"
            rbTwelveWeeksAgo.Text = "Douze Semaines Du Passe"
            rbWeeklyTotals.Text = "Totaux Hebdomadaires"
        ElseIf MainForm.Language = 3 Then
            'Spanish
            Me.Text = "Historial"
            TXT_CURRENTWEEK = "HISTORIAL DE LA SEMANA ACTUAL"
            TXT_ONEWEEKAGO = "HISTORICO UNO SEMANAS ANTERIORES"
            TXT_TWOWEEKSAGO = "HISTORICO DOS SEMANAS ANTERIORES"
            TXT_THREEWEEKSAGO = "HISTORICO TRES SEMANAS ANTERIORES"
            TXT_FOURWEEKSAGO = "HISTORICO CUATRO SEMANAS ANTERIORES"
            TXT_FIVEWEEKSAGO = "HISTORICO CINCO SEMANAS ANTERIORES"
            TXT_SIXWEEKSAGO = "HISTORICO SEIS SEMANAS ANTERIORES"
            TXT_SEVENWEEKSAGO = "HISTORICO SIETE SEMANAS ANTERIORES"
            TXT_EIGHTWEEKSAGO = "HISTORICO OCHO SEMANAS ANTERIORES"
            TXT_NINEWEEKSAGO = "HISTORICO NUEVE SEMANAS ANTERIORES"
            TXT_TENWEEKSAGO = "HISTORICO DIEZ SEMANAS ANTERIORES"
            TXT_ELEVENWEEKSAGO = "HISTORICO ONCE SEMANAS ANTERIORES"
            TXT_TWELVEWEEKSAGO = "HISTORICO DOCE SEMANAS ANTERIORES"
            TXT_POINT = "PUNTO"
            TXT_TIME = "TIEMPO"
            TXT_LOSS = "PERDIDO"
            TXT_TOTAL = "TOTAL"
            TXT_WEEK = "SEMANA"
            TXT_PURGEPOINT = "PUNTO DE PURGA"
            TXT_WEEKLYTOTALS = "TOTAL SEMANAL"
            TXT_VENTS = "VENTEOS"
            TXT_CURRENT = "Esta Semana"
            TXT_WEEKONE = "Una Semana Anteriores"
            TXT_WEEKTWO = "Dos Semanas Anteriores"
            TXT_WEEKTHREE = "Tres Semanas Anteriores"
            TXT_WEEKFOUR = "Cuatro Semanas Anteriores"
            TXT_WEEKFIVE = "Cinco Semanas Anteriores"
            TXT_WEEKSIX = "Seis Semanas Anteriores"
            TXT_WEEKSEVEN = "Siete Semanas Anteriores"
            TXT_WEEKEIGHT = "Ocho Semanas Anteriores"
            TXT_WEEKNINE = "Nueve Semanas Anteriores"
            TXT_WEEKTEN = "Diez Semanas Anteriores"
            TXT_WEEKELEVEN = "Once Semanas Anteriores"
            TXT_WEEKTWELVE = "Doce Semanas Anteriores"
            lblPoint.Text = "Punto"
            btnRead.Text = "&Recuperar"
            btnClose.Text = "&Cierra"
            grpHistoryPeriod.Text = "Periodo Historico"
            rbCurrentWeek.Text = "Esta Semana"
            rbOneWeekAgo.Text = "Una Semana Anteriores"
            rbTwoWeeksAgo.Text = "Dos Semanas Anteriores"
            rbThreeWeeksAgo.Text = "Tres Semanas Anteriores"
            rbFourWeeksAgo.Text = "Cuatro Semanas Anteriores"
            rbFiveWeeksAgo.Text = "Cinco Semanas Anteriores"
            rbSixWeeksAgo.Text = "Seis Semanas Anteriores"
            rbSevenWeeksAgo.Text = "Siete Semanas Anteriores"
            rbEightWeeksAgo.Text = "Ocho Semanas Anteriores"
            rbNineWeeksAgo.Text = "Nueve Semanas Anteriores"
            rbTenWeeksAgo.Text = "Diez Semanas Anteriores"
            rbElevenWeeksAgo.Text = "Once Semanas Anteriores"
            rbTwelveWeeksAgo.Text = "Doce Semanas Anteriores"
            rbWeeklyTotals.Text = "Total Semanal"
        ElseIf MainForm.Language = 4 Then
            Me.Text = "Historico"
            TXT_CURRENTWEEK = "HISTORICO DA SEMANA ATUAL"
            TXT_ONEWEEKAGO = "HISTORIA PARA UM SEMANAS ATRAS"
            TXT_TWOWEEKSAGO = "HISTORIA PARA DOIS SEMANAS ATRAS"
            TXT_THREEWEEKSAGO = "HISTORIA PARA TRÊS SEMANAS ATRAS"
            TXT_FOURWEEKSAGO = "HISTORIA PARA QUATRO SEMANAS ATRAS"
            TXT_FIVEWEEKSAGO = "HISTORIA PARA CINCO SEMANAS ATRAS"
            TXT_SIXWEEKSAGO = "HISTORIA PARA SEIS SEMANAS ATRAS"
            TXT_SEVENWEEKSAGO = "HISTORIA PARA SETE SEMANAS ATRAS"
            TXT_EIGHTWEEKSAGO = "HISTORIA PARA OITO SEMANAS ATRAS"
            TXT_NINEWEEKSAGO = "HISTORIA PARA NOVE SEMANAS ATRAS"
            TXT_TENWEEKSAGO = "HISTORIA PARA DEZ SEMANAS ATRAS"
            TXT_ELEVENWEEKSAGO = "HISTORIA PARA ONZE SEMANAS ATRAS"
            TXT_TWELVEWEEKSAGO = "HISTORIA PARA DOZE SEMANAS ATRAS"
            TXT_POINT = "PONTO"
            TXT_TIME = "HORA"
            TXT_LOSS = "PERDIDO"
            TXT_TOTAL = "TOTAL"
            TXT_WEEK = "SEMANA"
            TXT_PURGEPOINT = "PONTO DE PURGA"
            TXT_WEEKLYTOTALS = "TOTAL DAS SEMANAS"
            TXT_VENTS = "VENTS."
            TXT_CURRENT = "Esta Semana"
            TXT_WEEKONE = "Uma Semana Anteriores"
            TXT_WEEKTWO = "Dois Semanas Anteriores"
            TXT_WEEKTHREE = "Três Semanas Anteriores"
            TXT_WEEKFOUR = "Quatro Semanas Anteriores"
            TXT_WEEKFIVE = "Cinco Semanas Anteriores"
            TXT_WEEKSIX = "Seis Semanas Anteriores"
            TXT_WEEKSEVEN = "Sete Semanas Anteriores"
            TXT_WEEKEIGHT = "Oito Semanas Anteriores"
            TXT_WEEKNINE = "Nove Semanas Anteriores"
            TXT_WEEKTEN = "Dez Semanas Anteriores"
            TXT_WEEKELEVEN = "Onze Semanas Anteriores"
            TXT_WEEKTWELVE = "Doze Semanas Anteriores"
            lblPoint.Text = "Ponto"
            btnRead.Text = "&Recuperar"
            btnClose.Text = "&Feche"
            grpHistoryPeriod.Text = "Periodo de Historico"
            rbCurrentWeek.Text = "Esta Semana"
            rbOneWeekAgo.Text = "Uma Semana Anteriores"
            rbTwoWeeksAgo.Text = "Dois Semanas Anteriores"
            rbThreeWeeksAgo.Text = "Três Semanas Anteriores"
            rbFourWeeksAgo.Text = "Quatro Semanas Anteriores"
            rbFiveWeeksAgo.Text = "Cinco Semanas Anteriores"
            rbSixWeeksAgo.Text = "Seis Semanas Anteriores"
            rbSevenWeeksAgo.Text = "Sete Semanas Anteriores"
            rbEightWeeksAgo.Text = "Oito Semanas Anteriores"
            rbNineWeeksAgo.Text = "Nove Semanas Anteriores"
            rbTenWeeksAgo.Text = "Dez Semanas Anteriores"
            rbElevenWeeksAgo.Text = "Onze Semanas Anteriores"
            rbTwelveWeeksAgo.Text = "Doze Semanas Anteriores"
            rbWeeklyTotals.Text = "Total Das Semanas"
        ElseIf MainForm.Language = 5 Then
            Me.Text = "Historie"
            TXT_CURRENTWEEK = "HISTORIE FÜR DIESE WOCHE"
            TXT_ONEWEEKAGO = "HISTORIE FÜR EINER WOCHEN ZURÜCK"
            TXT_TWOWEEKSAGO = "HISTORIE FÜR ZWEI WOCHEN ZURÜCK"
            TXT_THREEWEEKSAGO = "HISTORIE FÜR DREI WOCHEN ZURÜCK"
            TXT_FOURWEEKSAGO = "HISTORIE FÜR VIER WOCHEN ZURÜCK"
            TXT_FIVEWEEKSAGO = "HISTORIE FÜR FÜNF WOCHEN ZURÜCK"
            TXT_SIXWEEKSAGO = "HISTORIE FÜR SECHS WOCHEN ZURÜCK"
            TXT_SEVENWEEKSAGO = "HISTORIE FÜR SIEBEN WOCHEN ZURÜCK"
            TXT_EIGHTWEEKSAGO = "HISTORIE FÜR ACHT WOCHEN ZURÜCK"
            TXT_NINEWEEKSAGO = "HISTORIE FÜR NEUN WOCHEN ZURÜCK"
            TXT_TENWEEKSAGO = "HISTORIE FÜR ZEHN WOCHEN ZURÜCK"
            TXT_ELEVENWEEKSAGO = "HISTORIE FÜR ELF WOCHEN ZURÜCK"
            TXT_TWELVEWEEKSAGO = "HISTORIE FÜR ZWÖLF WOCHEN ZURÜCK"
            TXT_POINT = "PUNKT"
            TXT_TIME = "UHRZEIT"
            TXT_LOSS = "VERLUST"
            TXT_TOTAL = "GESAMT"
            TXT_WEEK = "WOCHE"
            TXT_PURGEPOINT = "ENTLUFTUNGSPUNKT"
            TXT_WEEKLYTOTALS = "WÖCHENTLICH INSGESAMT"
            TXT_VENTS = "ANZAHL"
            TXT_CURRENT = "Diese Woche"
            TXT_WEEKONE = "Einer Wochen Zurück"
            TXT_WEEKTWO = "Zwei Wochen Zurück"
            TXT_WEEKTHREE = "Drei Wochen Zurück"
            TXT_WEEKFOUR = "Vier Wochen Zurück"
            TXT_WEEKFIVE = "Fünf Wochen Zurück"
            TXT_WEEKSIX = "Sechs Wochen Zurück"
            TXT_WEEKSEVEN = "Sieben Wochen Zurück"
            TXT_WEEKEIGHT = "Acht Wochen Zurück"
            TXT_WEEKNINE = "Neun Wochen Zurück"
            TXT_WEEKTEN = "Zehn Wochen Zurück"
            TXT_WEEKELEVEN = "Elf Wochen Zurück"
            TXT_WEEKTWELVE = "Zwölf Wochen Zurück"
            lblPoint.Text = "Punkt"
            btnRead.Text = "&Abrufen"
            btnClose.Text = "&Schließen"
            grpHistoryPeriod.Text = "Historie Zeitraum"
            rbCurrentWeek.Text = "Diese Woche"
            rbOneWeekAgo.Text = "Einer Wochen Zurück"
            rbTwoWeeksAgo.Text = "Zwei Wochen Zurück"
            rbThreeWeeksAgo.Text = "Drei Wochen Zurück"
            rbFourWeeksAgo.Text = "Vier Wochen Zurück"
            rbFiveWeeksAgo.Text = "Fünf Wochen Zurück"
            rbSixWeeksAgo.Text = "Sechs Wochen Zurück"
            rbSevenWeeksAgo.Text = "Sieben Wochen Zurück"
            rbEightWeeksAgo.Text = "Acht Wochen Zurück"
            rbNineWeeksAgo.Text = "Neun Wochen Zurück"
            rbTenWeeksAgo.Text = "Zehn Wochen Zurück"
            rbElevenWeeksAgo.Text = "Elf Wochen Zurück"
            rbTwelveWeeksAgo.Text = "Zwölf Wochen Zurück"
            rbWeeklyTotals.Text = "Wöchentlich Insgesamt"
        ElseIf MainForm.Language = 6 Then

            Me.Text = "历史记录"
            TXT_CURRENTWEEK = "本星期记录"
            TXT_ONEWEEKAGO = "一个星期前记录"
            TXT_TWOWEEKSAGO = "两个星期前记录"
            TXT_THREEWEEKSAGO = "三星期以前记录"
            TXT_FOURWEEKSAGO = "四个星期前记录"
            TXT_FIVEWEEKSAGO = "五个星期前记录"
            TXT_SIXWEEKSAGO = "六个星期前记录"
            TXT_SEVENWEEKSAGO = "七个星期前记录"
            TXT_EIGHTWEEKSAGO = "八个星期前记录"
            TXT_NINEWEEKSAGO = "九个星期前记录"
            TXT_TENWEEKSAGO = "十个星期前记录"
            TXT_ELEVENWEEKSAGO = "十一个星期前记录"
            TXT_TWELVEWEEKSAGO = "十二个星期前记录"
            TXT_POINT = "点"
            TXT_TIME = "时间"
            TXT_LOSS = "损耗"
            TXT_TOTAL = "总计"
            TXT_WEEK = "星期"
            TXT_PURGEPOINT = "放空点"
            TXT_WEEKLYTOTALS = "各星期总计"
            TXT_VENTS = "排放"
            TXT_CURRENT = "本星期"
            TXT_WEEKONE = "一个星期前"
            TXT_WEEKTWO = "两个星期前"
            TXT_WEEKTHREE = "三星期以前"
            TXT_WEEKFOUR = "四个星期前"
            TXT_WEEKFIVE = "五个星期前"
            TXT_WEEKSIX = "六个星期前"
            TXT_WEEKSEVEN = "七个星期前"
            TXT_WEEKEIGHT = "八个星期前"
            TXT_WEEKNINE = "九个星期前"
            TXT_WEEKTEN = "十个星期前"
            TXT_WEEKELEVEN = "十一个星期前"
            TXT_WEEKTWELVE = "十二个星期前"
            lblPoint.Text = "点"
            btnRead.Text = "读取"
            btnClose.Text = "关闭"
            grpHistoryPeriod.Text = "以往周期记录"
            rbCurrentWeek.Text = "本星期"
            rbOneWeekAgo.Text = "一个星期前"
            rbTwoWeeksAgo.Text = "两个星期前"
            rbThreeWeeksAgo.Text = "三个星期前"
            rbFourWeeksAgo.Text = "四个星期前"
            rbFiveWeeksAgo.Text = "五个星期前"
            rbSixWeeksAgo.Text = "六个星期前"
            rbSevenWeeksAgo.Text = "七个星期前"
            rbEightWeeksAgo.Text = "八个星期前"
            rbNineWeeksAgo.Text = "九个星期前"
            rbTenWeeksAgo.Text = "十个星期前"
            rbElevenWeeksAgo.Text = "十一个星期前"
            rbTwelveWeeksAgo.Text = "十二个星期前"
            rbWeeklyTotals.Text = "各星期总计"
        End If
        ' NumPoints comes from ReadVariable(67) and bounds the point selector as well as the loops
        ' of the past-week and totals views.
        nudPointSelect.Minimum = 1
        NumPoints = MainForm.ReadVariable(67)
        nudPointSelect.Maximum = NumPoints
        ' Checking the current week raises rbCurrentWeek_CheckedChanged only if it was unchecked,
        ' so the selector is enabled explicitly as well.
        rbCurrentWeek.Checked = True
        nudPointSelect.Enabled = True
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' However this form closes, MainForm is enabled and shown again; this includes the close after
    ''' a failed ReadVariable(66) in btnRead_Click.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MainForm.Enabled = True
        MainForm.Show()
    End Sub
#End Region
#Region "Read Data"
    ''' <summary>
    ''' Requests one record for week HistoryWeek (0 current, 1 to 12 past), point HistoryPoint and
    ''' day HistoryDoW, repeating until GetRS485Data validates a reply. Success leaves RS485_Error
    ''' at 0 and the History fields filled; a Cancel at the prompt leaves RS485_Error at 1.
    ''' CommRetry is not zeroed on entry, so after a Cancel it stays above 100 and later calls in
    ''' the same read return at once.
    ''' </summary>
    Public Sub ReadHistory(ByVal HistoryWeek As Byte, ByVal HistoryPoint As Byte, ByVal HistoryDoW As Byte)
        ' Forces at least one pass through the loop, provided the retry budget is not already
        ' spent.
        MainForm.RS485_Error = 1
        While MainForm.RS485_Error <> 0 And MainForm.CommRetry <= 100
            If MainForm.mySerialPort.IsOpen Then
                Dim X As Byte()
                Dim Checksum As Byte = 0
                Dim Weighting As Byte = 0
                ' Leftover bytes from earlier replies are discarded, so the parser only sees what
                ' arrives after this request.
                While MainForm.mySerialPort.BytesToRead > 0
                    MainForm.mySerialPort.ReadByte()
                End While
                ' The frame goes out one byte at a time: 1, 126, 53, two ASCII digits of the week,
                ' two of the point, one of the day, 13, then the checksum. Each byte is added to
                ' the checksum times its 1-based position, modulo 256.
                ReDim X(0)
                X(0) = 1
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 1
                Checksum = (Checksum + (1 * Weighting)) And 255
                X(0) = 126
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 2
                Checksum = (Checksum + (126 * Weighting)) And 255
                X(0) = 53
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 3
                Checksum = (Checksum + (53 * Weighting)) And 255
                ' Week and point become two ASCII digits by adding 48 to each decimal digit, e.g.
                ' point 12 sends 49 then 50; the day is sent as a single digit.
                X(0) = (HistoryWeek \ 10) + 48
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 4
                Checksum = (Checksum + ((HistoryWeek \ 10) + 48) * Weighting) And 255
                X(0) = (HistoryWeek Mod 10) + 48
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 5
                Checksum = (Checksum + (((HistoryWeek Mod 10) + 48) * Weighting)) And 255
                X(0) = (HistoryPoint \ 10) + 48
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 6
                Checksum = (Checksum + ((HistoryPoint \ 10) + 48) * Weighting) And 255
                X(0) = (HistoryPoint Mod 10) + 48
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 7
                Checksum = (Checksum + (((HistoryPoint Mod 10) + 48) * Weighting)) And 255
                X(0) = HistoryDoW + 48
                MainForm.mySerialPort.Write(X, 0, 1)
                Weighting = 8
                Checksum = (Checksum + ((HistoryDoW + 48) * Weighting)) And 255
                X(0) = 13
                MainForm.mySerialPort.Write(X, 0, 1)
                ' The terminator 13 is weighted 9.
                Weighting += 1
                Checksum = (Checksum + (13 * Weighting)) And 255
                ' Checksums below 13 are raised by 13. For week 0, point 3, day 2, the bytes
                ' 1,126,53,48,48,48,51,50,13 weighted 1 to 9 sum to 2006, and 2006 mod 256 = 214
                ' is sent.
                If Checksum < 13 Then Checksum += 13
                X(0) = Checksum
                MainForm.mySerialPort.Write(X, 0, 1)
            End If
            ' Called even when the port is closed; the flag then stays 1, so the attempt counts as
            ' a failure.
            GetRS485Data()
            ' A success resets the count, so only consecutive failures reach the limit.
            If MainForm.RS485_Error = 1 Then
                MainForm.CommRetry += 1
            Else
                MainForm.CommRetry = 0
            End If
            ' After 101 failures in a row the user chooses: Retry zeroes the count and keeps
            ' looping, while Cancel leaves it at 101, so the loop ends with RS485_Error still 1.
            ' With the port open each attempt sleeps at least 575 ms, nearly a minute before the
            ' prompt.
            If MainForm.CommRetry > 100 Then
                Dim DR As DialogResult = MessageBox.Show(MainForm.TXT_COMMLOSS, MainForm.TXT_COMMFAILURE, MessageBoxButtons.RetryCancel, MessageBoxIcon.Hand)
                If DR = System.Windows.Forms.DialogResult.Retry Then
                    MainForm.CommRetry = 0
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Waits, then parses everything in the receive buffer with a state machine in RX1_RXDone. The
    ''' states are: 0 waiting for 1, 1 expecting the length byte, 2 reading nine digits, 3 expecting
    ''' 13, and 4 expecting the checksum. Only a frame whose checksum matches and whose minutes are
    ''' below 60 clears RS485_Error. The History fields are written as digits arrive, so they may
    ''' hold a rejected frame's values.
    ''' </summary>
    Private Sub GetRS485Data()
        Dim W As Integer, RX1_RXDone As Byte, RX1_Checksum As Byte = 0, Checksum_Weighting As Integer = 0, Weighting As Integer = 0
        ' The fixed 500 ms wait is the only time a reply has to arrive; later bytes are discarded
        ' by the flush at the next request.
        Thread.Sleep(500)
        ' DoEvents lets the form repaint, including the progress bar, during the long series of
        ' reads.
        Application.DoEvents()
        Dim X As Byte
        If MainForm.mySerialPort.IsOpen Then
            ' Set to 1 up front so a buffer without a valid frame reports failure.
            MainForm.RS485_Error = 1
            RX1_RXDone = 0
            Do While MainForm.mySerialPort.BytesToRead > 0
                W = MainForm.mySerialPort.ReadByte
                ' Weights count every byte read in this call from 1, and the sum is not reset when
                ' the state falls back to 0. The sum therefore spans all bytes from the first one
                ' read through the 13.
                Weighting += 1
                If RX1_RXDone < 4 Then Checksum_Weighting = ((Checksum_Weighting + (W * Weighting)) And 255)
                ' A byte of 1 restarts the frame from any state. Digits are 48 to 57 and an
                ' adjusted checksum is at least 13, so neither is taken for a start byte.
                If W = 1 Then
                    RX1_RXDone = 1
                ElseIf RX1_RXDone = 1 Then
                    ' The length byte is an ASCII count: 57 gives 9, the only length accepted.
                    If W > 48 Then
                        MainForm.RS485_Length = W - 48
                        If MainForm.RS485_Length = 9 Then
                            RX1_RXDone = 2
                            X = 0
                        Else
                            RX1_RXDone = 0
                        End If
                    Else
                        RX1_RXDone = 0
                    End If
                ElseIf RX1_RXDone = 2 And X < MainForm.RS485_Length Then
                    If MainForm.RS485_Length = 9 Then
                        X = X + 1
                        W = W - 48 'Character to numeral conversion
                        If X = 1 Then
                            ' Digits fill vents (three digits), then hours, minutes and seconds
                            ' (two each): 0,1,2,0,3,4,5,0,7 yields 12 vents and 03:45:07.
                            HistoryVents = W * 100
                        ElseIf X = 2 Then
                            HistoryVents = HistoryVents + (W * 10)
                        ElseIf X = 3 Then
                            HistoryVents = HistoryVents + W
                        ElseIf X = 4 Then
                            HistoryHours = W * 10
                        ElseIf X = 5 Then
                            HistoryHours = HistoryHours + W
                        ElseIf X = 6 Then
                            HistoryMins = W * 10
                        ElseIf X = 7 Then
                            HistoryMins = HistoryMins + W
                        ElseIf X = 8 Then
                            HistorySecs = W * 10
                        ElseIf X = 9 Then
                            HistorySecs = HistorySecs + W
                            RX1_RXDone = 3
                        End If
                    End If
                ElseIf RX1_RXDone = 3 And W = 13 Then
                    RX1_RXDone = 4
                ElseIf RX1_RXDone = 4 Then
                    ' Computed sums of 13 or less are raised by 13 before the comparison.
                    RX1_Checksum = W
                    If Checksum_Weighting <= 13 Then Checksum_Weighting = (Checksum_Weighting + 13) And 255
                    If RX1_Checksum = Checksum_Weighting Then
                        ' Minutes of 60 or more are rejected even with a good checksum, so
                        ' ReadHistory sends the request again.
                        If HistoryMins < 60 Then
                            MainForm.RS485_Error = 0
                        End If
                    Else
                        ' A mismatch drops back to waiting for a new start byte.
                        RX1_RXDone = 0
                    End If
                Else
                    ' Any byte out of sequence also drops back to waiting for a start byte.
                    RX1_RXDone = 0
                End If
            Loop
            ' Each call with the port open sleeps 575 ms in all, which sets the pace of a read:
            ' the totals view for 4 points makes 76 requests, about 44 s at least.
            Thread.Sleep(75)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The point selector matters only to the current-week view; the other views read every point.
    ''' </summary>
    Private Sub rbCurrentWeek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCurrentWeek.CheckedChanged
        If rbCurrentWeek.Checked = True Then nudPointSelect.Enabled = True Else nudPointSelect.Enabled = False
    End Sub
    Private Sub txtHistory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Empty Paint handler, so the table paints with its default drawing.
    ''' </summary>
    Private Sub tblHistoryData_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tblHistoryData.Paint

    End Sub
End Class
