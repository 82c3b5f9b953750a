''' <summary>
''' The history views, from records given to the stand-in unit (stubs/unit.dat and the
''' lines each test adds).
''' </summary>
Public Class HistoryTests
    ''' <summary>
    ''' Opens History from the main window, connected, picks the view and reads it. Hands back the
    ''' table's rows from the row given, each as its four cells joined by "|".
    ''' </summary>
    Private Shared Function ReadView(ByVal View As RadioButton, ByVal FirstRow As Integer) As String()
        ' Checking the radio button before Read picks which view the click loads. The table is
        ' then read back from its cells on screen.
        View.Checked = True
        Forms.HistoryForm.btnRead.PerformClick()
        Dim Table As TableLayoutPanel = Forms.HistoryForm.tblHistoryData
        ' Rows above FirstRow are left out. The current week passes 3 and the other views pass 2,
        ' so their heading rows stay out of the result. A table with no cells from FirstRow on
        ' gives an empty array.
        Dim Cells = Table.Controls.Cast(Of Control)().Where(Function(Cell) Table.GetRow(Cell) >= FirstRow)
        ' Cells are grouped by the panel row they sit in and sorted by row, then by column within
        ' each row. The strings therefore do not depend on the order the cells were added to
        ' Controls.
        Return Cells.GroupBy(Function(Cell) Table.GetRow(Cell)).OrderBy(Function(Row) Row.Key).
            Select(Function(Row) String.Join("|", Row.OrderBy(Function(Cell) Table.GetColumn(Cell)).Select(Function(Cell) Cell.Text))).ToArray()
    End Function

    ''' <summary>
    ''' The port is connected before the click, because the History window reads the unit as it
    ''' opens.
    ''' </summary>
    Private Shared Sub OpenHistory()
        StartProgram()
        ConnectToUnit()
        Forms.MainForm.btnHistory.PerformClick()
    End Sub

    <Fact>
    Public Sub CurrentWeekShowsSevenDaysAndTheTotalWithCarries()
        ' Friday's record gives a reply whose weighted sum is 0, sent raised to 13.
        Using New Unit("H 0 1 5 0 0 0 3")
            Run(Sub()
                    OpenHistory()
                    ' The main window stays disabled while History is open, and the Close click at
                    ' the end must give it back.
                    Assert.False(Forms.MainForm.Enabled)
                    ' Four points here, the same count as rows 01 to 04 in the weekly views.
                    Assert.Equal(4, Forms.HistoryForm.nudPointSelect.Maximum)
                    ' The TOTAL row sums each column with carries. The counts give 3+5+2 = 10.
                    ' Seconds 50+30+3 = 83 give 1:23. Minutes 45+20+10 plus the carried 1 = 76
                    ' give 1:16. Hours 1 plus the carried 1 give 2, so the time is 02:16:23.
                    Assert.Equal({"SUN|003|00:45:50|00.51", "MON|005|00:20:30|00.23", "TUE|002|01:10:00|00.79",
                        "WED|000|00:00:00|00.00", "THU|000|00:00:00|00.00", "FRI|000|00:00:03|00.00", "SAT|000|00:00:00|00.00",
                        "TOTAL|010|02:16:23|01.54"}, ReadView(Forms.HistoryForm.rbCurrentWeek, 3))
                    Assert.Equal("LOSS (kg)", Forms.HistoryForm.lblHeadingD.Text)
                    ' The table grows to its rows.
                    Assert.True(Forms.HistoryForm.tblHistoryData.Height >= Forms.HistoryForm.tblHistoryData.PreferredSize.Height)
                    Forms.HistoryForm.btnClose.PerformClick()
                    Assert.True(Forms.MainForm.Enabled)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub EnglishUnitsGiveTheLossInPounds()
        Using New Unit("V 71 2")
            Run(Sub()
                    OpenHistory()
                    ' This test adds no Friday record, so the time total is 02:16:20, three
                    ' seconds under the first test's. The added line holds 2 for variable 71 and
                    ' the loss is shown in pounds.
                    Assert.Equal("TOTAL|010|02:16:20|03.40", ReadView(Forms.HistoryForm.rbCurrentWeek, 3).Last())
                    Assert.Equal("LOSS (lb)", Forms.HistoryForm.lblHeadingD.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AWeekAgoShowsARowForEachPointAndTheTotal()
        Using New Unit("H 3 1 0 10 99 0 0", "H 3 2 0 10 99 0 0", "H 3 3 0 10 99 30 0")
            Run(Sub()
                    OpenHistory()
                    ' The total carries as in the current week. Seconds 30+45+15 = 1:30, minutes
                    ' 30+45+0+1 = 1:16, and hours 5+2+1+1 = 9 give 09:16:30. The counts give
                    ' 20+12+7 = 039.
                    Assert.Equal({"01|020|05:30:30|03.74", "02|012|02:45:45|01.87", "03|007|01:00:15|00.68",
                        "04|000|00:00:00|00.00", "TOTAL|039|09:16:30|06.30"}, ReadView(Forms.HistoryForm.rbOneWeekAgo, 2))
                    Assert.Equal("HISTORY FOR ONE WEEK AGO", Forms.HistoryForm.lblHeading1.Text)
                    ' The points' hours together pass a byte's 255.
                    Assert.Equal("TOTAL|030|297:30:00|202.30", ReadView(Forms.HistoryForm.rbThreeWeeksAgo, 2).Last())
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WeeklyTotalsShowThirteenWeeksCurrentFirst()
        Using New Unit("V 67 2")
            Run(Sub()
                    OpenHistory()
                    Dim Rows() As String = ReadView(Forms.HistoryForm.rbWeeklyTotals, 2)
                    ' Thirteen rows run from the current week down to twelve weeks ago.
                    Assert.Equal(13, Rows.Length)
                    Assert.Equal({"Current Week|015|03:22:00|02.29", "One Week Ago|032|08:16:15|05.62", "Two Weeks Ago|009|03:15:00|02.21"}, Rows.Take(3))
                    Assert.Equal("Twelve Weeks Ago|000|00:00:00|00.00", Rows.Last())
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ARecordOfSixtyMinutesOrMoreIsRefusedUntilTheRetryMessage()
        Using New Unit("H 0 1 4 1 0 75 0")
            Run(Sub()
                    OpenHistory()
                    ' Answer clicks Cancel on the message box the read raises and hands back its
                    ' title, text and buttons.
                    Dim Box() As String = Answer(DialogResult.Cancel, Sub() ReadView(Forms.HistoryForm.rbCurrentWeek, 3))
                    Assert.Equal({"Communication Failure", Forms.MainForm.TXT_COMMLOSS, "Retry Cancel"}, Box)
                    ' The cancelled read shows no rows, and the window opened again reads the unit.
                    Assert.False(Forms.HistoryForm.tblHistoryData.Visible)
                    ' History is opened again straight from the main window, without OpenHistory,
                    ' so the same program and connection are reused.
                    Forms.HistoryForm.btnClose.PerformClick()
                    Forms.MainForm.btnHistory.PerformClick()
                    Assert.Equal(4, Forms.HistoryForm.nudPointSelect.Maximum)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedFirstReadClosesTheWindow()
        ' The unit is made without Using so it can be stopped partway. Disposing it after the
        ' window opens leaves the next Read with no answer.
        Dim Stopped As New Unit()
        Run(Sub()
                OpenHistory()
                Stopped.Dispose()
                Dim Box() As String = Answer(DialogResult.Cancel, Sub() Forms.HistoryForm.btnRead.PerformClick())
                Assert.Equal(Forms.MainForm.TXT_COMMLOSS, Box(1))
                Assert.False(Forms.HistoryForm.Visible)
                Assert.True(Forms.MainForm.Enabled)
            End Sub)
    End Sub
End Class
