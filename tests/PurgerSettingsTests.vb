''' <summary>
''' Purger Settings against the stand-in unit (stubs/unit.dat and the lines each test adds).
''' </summary>
Public Class PurgerSettingsTests
    ''' <summary>
    ''' Saved settings pass straight to StartProgram. The port is connected before Purger Settings
    ''' opens, because the window reads the unit on opening and closes if that first read fails.
    ''' </summary>
    Private Shared Function OpenSettings(ParamArray Saved() As Object) As RS485_V300_Purger_Interface.PurgerSettings
        StartProgram(Saved)
        ConnectToUnit()
        Forms.MainForm.btnPurgerSettings.PerformClick()
        Return Forms.PurgerSettings
    End Function

    <Fact>
    Public Sub OpenShowsEverySettingOfTheUnit()
        Using New Unit()
            Run(Sub()
                    ' The program's language is 2, yet rbEnglishLang is checked below. The
                    ' window's own text follows the program, while the radio buttons follow what
                    ' the unit holds.
                    Dim Settings = OpenSettings("PurgeLanguage", 2)
                    Assert.False(Forms.MainForm.Enabled)
                    Assert.True(Settings.Enabled)
                    Assert.Equal("Option De Purge", Settings.Text)
                    Assert.All({Settings.rbEnglishLang, Settings.rbMilitary, Settings.rbDDMONYY, Settings.rb9600, Settings.rbOdd, Settings.rbMetric, Settings.rbTimeBasedMode},
                               Sub(Choice) Assert.True(Choice.Checked, Choice.Name))
                    ' A negative value such as the -5 offset reaches its box unchanged.
                    Assert.Equal({80, 50, -5, 450, 20, 4}, {Settings.nudBacklightPct, Settings.nudContrastPct, Settings.nudTempOffset, Settings.nudPressureMax, Settings.nudPressureMin, Settings.nudPurgePoints}.Select(Function(Box) CInt(Box.Value)))
                    Assert.Equal({"5", "10", "15", "20", "5"}, {Settings.cmbPurgePt1Time, Settings.cmbPurgePt2Time, Settings.cmbPurgePt3Time, Settings.cmbPurgePt4Time, Settings.cmbPurgePt5Time}.Select(Function(Box) Box.Text))
                    ' With 4 purge points the fourth point's time box is enabled and the fifth is
                    ' disabled, though both still hold a value.
                    Assert.True(Settings.cmbPurgePt4Time.Enabled)
                    Assert.False(Settings.cmbPurgePt5Time.Enabled)
                    ' The pickers are enabled in time-based mode. The manual and auto cases below
                    ' leave the start picker disabled.
                    Assert.True(Settings.dtpStartTimePicker.Enabled)
                    Assert.Equal("06:30 18:15", Settings.dtpStartTimePicker.Value.ToString("HH:mm") + " " + Settings.dtpStopTimePicker.Value.ToString("HH:mm"))
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheClockIsReadEveryFiveSecondsAndAWrongWeekdayIsRed()
        ' 15 December 2026 is a Tuesday; the unit holds Wednesday.
        Using New Unit("V 85 3")
            Run(Sub()
                    Dim Settings = OpenSettings()
                    Assert.Equal(New DateTime(2026, 12, 15, 14, 25, 0), Settings.dtpCurrentDate.Value)
                    Assert.Equal("WED", Settings.lblDoW.Text)
                    Assert.Equal(Drawing.Color.Red, Settings.lblDoW.BackColor)
                    ' Weekday 2 and minute 26 are written to the unit, and pumping 5.6 s lets one
                    ' five-second read pass. The display then shows 14:26 and TUE, which agrees
                    ' with the date and clears the red.
                    Forms.MainForm.WriteVariable(85, 1, 2)
                    Forms.MainForm.WriteVariable(83, 2, 26)
                    Pump(5600)
                    Assert.Equal(New DateTime(2026, 12, 15, 14, 26, 0), Settings.dtpCurrentDate.Value)
                    Assert.Equal("TUE", Settings.lblDoW.Text)
                    Assert.NotEqual(Drawing.Color.Red, Settings.lblDoW.BackColor)
                    ' A clock with month 0 is a bad read: the display stays, and the reads go on.
                    Forms.MainForm.WriteVariable(87, 2, 0)
                    ' Minute 27 is written while the month is 0, so that read is refused and 14:26
                    ' stays shown.
                    Forms.MainForm.WriteVariable(83, 2, 27)
                    Pump(5600)
                    Assert.Equal(New DateTime(2026, 12, 15, 14, 26, 0), Settings.dtpCurrentDate.Value)
                    Forms.MainForm.WriteVariable(87, 2, 12)
                    ' Once month 12 is back, the next read shows 14:27, the minute written during
                    ' the bad read. This shows the timer kept running through it.
                    Pump(5600)
                    Assert.Equal(New DateTime(2026, 12, 15, 14, 27, 0), Settings.dtpCurrentDate.Value)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyWritesTheChangesAndTheLanguageAndSavesWhatTheNextStartLoads()
        Using Purger As New Unit()
            Run(Sub()
                    Dim Settings = OpenSettings()
                    Settings.rbFrench.Checked = True
                    Settings.nudContrastPct.Value = 60
                    Settings.rbManualMode.Checked = True
                    Settings.btnApply.PerformClick()
                    ' Three writes follow the three changes, in this order. The untouched baud and
                    ' parity give no writes here.
                    Assert.Equal({"WRITE 82 2", "WRITE 73 60", "WRITE 77 2"}, Purger.Writes)
                    ' A READ 121 request follows the last write in the log, so the unit is read
                    ' again after Apply writes.
                    Assert.Contains("READ 121", Purger.Log.SkipWhile(Function(Line) Line <> "WRITE 77 2"))
                    Assert.False(Settings.dtpStartTimePicker.Enabled)
                    Assert.Equal("Option De Purge", Settings.Text)
                    ' The French choice reaches the program too, so both this window and the main
                    ' window change language.
                    Assert.Equal("Interface de Purgeur RS485", Forms.MainForm.Text)
                    ' Restart starts the program again from what Apply saved: language 2, the
                    ' defaults for rate, parity and refresh, and the port used to connect.
                    Dim Again = Restart()
                    Assert.Equal({"2", "9600", "Odd", "/dev/ttyUSB0", "5"}, {CStr(Again.Language), CStr(Again.BaudRate), Again.Parity.ToString(), Again.COMPort, CStr(Again.RefreshRate)})
                    Assert.Equal("Interface de Purgeur RS485", Again.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ABaudOrParityChangeReopensThePort()
        Using Purger As New Unit()
            Run(Sub()
                    Dim Settings = OpenSettings()
                    Settings.rb19200.Checked = True
                    Settings.rbEven.Checked = True
                    Settings.btnApply.PerformClick()
                    ' Variable 82 is written with 1 here even though the language radio buttons
                    ' were not touched. The baud and parity writes follow it.
                    Assert.Equal({"WRITE 82 1", "WRITE 69 2", "WRITE 70 2"}, Purger.Writes)
                    Dim Port = Forms.MainForm.mySerialPort
                    ' After Apply the main window's port is open again with the new rate and
                    ' parity.
                    Assert.True(Port.IsOpen)
                    Assert.Equal("19200 Even", Port.BaudRate & " " & Port.Parity.ToString())
                    ' rb19200 is still checked after the port is reopened.
                    Assert.True(Settings.rb19200.Checked)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReloadReadsEverythingAgain()
        Using New Unit()
            Run(Sub()
                    Dim Settings = OpenSettings()
                    ' Writes made straight to the unit do not appear on the form until Reload
                    ' reads the settings again.
                    Forms.MainForm.WriteVariable(77, 1, 1)
                    Forms.MainForm.WriteVariable(72, 3, 95)
                    Settings.btnReload.PerformClick()
                    ' Variable 77 at 1 checks auto mode, which also leaves the start picker
                    ' disabled.
                    Assert.True(Settings.rbAutoMode.Checked)
                    Assert.False(Settings.dtpStartTimePicker.Enabled)
                    Assert.Equal(95, Settings.nudBacklightPct.Value)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SetDateTimeToAboveWritesThePickedDateAndTime()
        Using Purger As New Unit()
            Run(Sub()
                    Dim Settings = OpenSettings()
                    ' The date comes from one picker and the hour and minute from the other.
                    Settings.dtpSetDate.Value = New DateTime(2027, 3, 4)
                    Settings.dtpSetTime.Value = New DateTime(2027, 3, 4, 9, 7, 0)
                    ' The six writes are minute 7, hour 9, weekday 4 (DayOfWeek counts Sunday as
                    ' 0), day 4, month 3 and year 2027 - 2000 = 27.
                    Settings.btnSetDateTime.PerformClick()
                    ' 4 March 2027 is a Thursday.
                    Assert.Equal({"WRITE 83 7", "WRITE 84 9", "WRITE 85 4", "WRITE 86 4", "WRITE 87 3", "WRITE 88 27"}, Purger.Writes)
                    ' The clock display shows the written time right after the click, with no
                    ' timer tick in between.
                    Assert.Equal(New DateTime(2027, 3, 4, 9, 7, 0), Settings.dtpCurrentDate.Value)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SetDateTimeToPCWritesThePCsDateAndTime()
        ' The unit is not in a Using block, because it is disposed partway through the test.
        Dim Purger As New Unit()
        Run(Sub()
                Dim Settings = OpenSettings()
                Settings.btnSetDateTimeCurrent.PerformClick()
                Dim Today As DateTime = DateTime.Today
                ' Skip(2) drops the minute and hour writes, which depend on the moment of the
                ' click. Substring(6) strips the six characters "WRITE ". The weekday, day, month
                ' and year - 2000 must then match today's.
                Assert.Equal({"85 " & CInt(Today.DayOfWeek), "86 " & Today.Day, "87 " & Today.Month, "88 " & (Today.Year - 2000)}, Purger.Writes.Skip(2).Select(Function(Line) Line.Substring(6)))
                Assert.Equal(Today, Settings.dtpCurrentDate.Value.Date)
                ' With no answer to the first read, the window closes and its clock reads stop.
                Purger.Dispose()
                ' Answer cancels the failure box that this click raises.
                Answer(DialogResult.Cancel, Sub() Settings.btnSetDateTimeCurrent.PerformClick())
                Assert.False(Settings.Visible)
                Assert.False(Settings.CurrentTimeReadTimer.Enabled)
                Assert.True(Forms.MainForm.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseGivesBackTheMainWindowAndItsPoll()
        Using New Unit()
            Run(Sub()
                    Dim Settings = OpenSettings()
                    ' Closing gives back the main window, with its display reset to the
                    ' please-connect text and its poll timer running again.
                    Settings.btnClose.PerformClick()
                    Assert.False(Settings.Visible)
                    Assert.True(Forms.MainForm.Enabled)
                    Assert.Equal("Please Connect", Forms.MainForm.PUDisplayLine1.Text)
                    Assert.True(Forms.MainForm.DisplayReadTimer.Enabled)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedFirstReadClosesTheWindow()
        Run(Sub()
                StartProgram()
                ConnectToUnit()
                ' No unit answers here, so the window's first read fails. After Cancel, no Purger
                ' Settings form is left among the open forms.
                Dim Box() As String = Answer(DialogResult.Cancel, Sub() Forms.MainForm.btnPurgerSettings.PerformClick())
                Assert.Equal(Forms.MainForm.TXT_COMMLOSS, Box(1))
                Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(Open) TypeOf Open Is RS485_V300_Purger_Interface.PurgerSettings))
                Assert.True(Forms.MainForm.Enabled)
            End Sub)
    End Sub
End Class
