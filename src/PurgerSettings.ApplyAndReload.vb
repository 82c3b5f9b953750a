' Applies, reloads and clock-sets a connected unit's settings from this dialog through
' MainForm.ReadVariable and MainForm.WriteVariable, and also keeps the purge-point combo boxes and
' the date/time picker formats in step with the chosen options. Each of the three action handlers
' stops CurrentTimeReadTimer, resets MainForm.CommRetry, disables the form and its buttons, sets
' MainForm.RS485_Error to 1 and reads variable 55 + 11 as a probe. Only when that read leaves
' RS485_Error at 0 does the handler go on to write or refresh; otherwise it closes the form. Apply
' compares each control with a cached field such as TimeFormat, Baud or PurgeTime and writes only
' the values that differ. It then calls GetCurrentValues so the caches hold the unit's new state,
' and every handler restarts the timer only if the form is still visible.
Partial Public Class PurgerSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The combo box for point k (k from 2 to 20) is enabled exactly when nudPurgePoints.Value is
    ''' at least k, and the point 1 box is not touched here. For example, a value of 4 enables
    ''' points 2 to 4 and disables points 5 to 20. Every box is set on each call, so lowering the
    ''' count disables boxes that were enabled before.
    ''' </summary>
    Private Sub UpdatePointsEnabled()
        If nudPurgePoints.Value >= 2 Then
            cmbPurgePt2Time.Enabled = True
        Else
            cmbPurgePt2Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 3 Then
            cmbPurgePt3Time.Enabled = True
        Else
            cmbPurgePt3Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 4 Then
            cmbPurgePt4Time.Enabled = True
        Else
            cmbPurgePt4Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 5 Then
            cmbPurgePt5Time.Enabled = True
        Else
            cmbPurgePt5Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 6 Then
            cmbPurgePt6Time.Enabled = True
        Else
            cmbPurgePt6Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 7 Then
            cmbPurgePt7Time.Enabled = True
        Else
            cmbPurgePt7Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 8 Then
            cmbPurgePt8Time.Enabled = True
        Else
            cmbPurgePt8Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 9 Then
            cmbPurgePt9Time.Enabled = True
        Else
            cmbPurgePt9Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 10 Then
            cmbPurgePt10Time.Enabled = True
        Else
            cmbPurgePt10Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 11 Then
            cmbPurgePt11Time.Enabled = True
        Else
            cmbPurgePt11Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 12 Then
            cmbPurgePt12Time.Enabled = True
        Else
            cmbPurgePt12Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 13 Then
            cmbPurgePt13Time.Enabled = True
        Else
            cmbPurgePt13Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 14 Then
            cmbPurgePt14Time.Enabled = True
        Else
            cmbPurgePt14Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 15 Then
            cmbPurgePt15Time.Enabled = True
        Else
            cmbPurgePt15Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 16 Then
            cmbPurgePt16Time.Enabled = True
        Else
            cmbPurgePt16Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 17 Then
            cmbPurgePt17Time.Enabled = True
        Else
            cmbPurgePt17Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 18 Then
            cmbPurgePt18Time.Enabled = True
        Else
            cmbPurgePt18Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 19 Then
            cmbPurgePt19Time.Enabled = True
        Else
            cmbPurgePt19Time.Enabled = False
        End If
        If nudPurgePoints.Value >= 20 Then
            cmbPurgePt20Time.Enabled = True
        Else
            cmbPurgePt20Time.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Re-evaluating on every change keeps the enabled combo boxes matched to the spinner, whether
    ''' the value changes through the user or through code.
    ''' </summary>
    Private Sub nudPurgePoints_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudPurgePoints.ValueChanged
        UpdatePointsEnabled()
    End Sub

    ''' <summary>
    ''' Format must be Custom before CustomFormat has any effect on a DateTimePicker, so all five
    ''' pickers are switched first. The 12-hour radio button selects "hh:mm tt"; otherwise the
    ''' 24-hour "HH:mm" is used. Month-first date order is chosen for two of the date options and
    ''' day-first for the rest.
    ''' </summary>
    Private Sub DetermineAMPM()
        dtpStartTimePicker.Format = DateTimePickerFormat.Custom
        dtpStopTimePicker.Format = DateTimePickerFormat.Custom
        dtpSetTime.Format = DateTimePickerFormat.Custom
        dtpCurrentDate.Format = DateTimePickerFormat.Custom
        dtpSetDate.Format = DateTimePickerFormat.Custom

        If rbAMPM.Checked = True Then
            dtpStartTimePicker.CustomFormat = "hh:mm tt"
            dtpStopTimePicker.CustomFormat = "hh:mm tt"
            dtpSetTime.CustomFormat = "hh:mm tt"
            ' Only rbMONDDYY and rbMMDDYY give month-first order; rbDDMONYY, rbDDMMYY and any
            ' other state fall to the day-first branch. dtpCurrentDate shows date and time
            ' separated by two spaces, while dtpSetDate shows the date alone.
            If rbMONDDYY.Checked = True Or rbMMDDYY.Checked = True Then
                dtpCurrentDate.CustomFormat = "MM/dd/yyyy" + "  " + "hh:mm tt"
                dtpSetDate.CustomFormat = "MM/dd/yyyy"
            Else
                dtpCurrentDate.CustomFormat = "dd/MM/yyyy" + "  " + "hh:mm tt"
                dtpSetDate.CustomFormat = "dd/MM/yyyy"
            End If
        Else
            dtpStartTimePicker.CustomFormat = "HH:mm"
            dtpStopTimePicker.CustomFormat = "HH:mm"
            dtpSetTime.CustomFormat = "HH:mm"
            If rbMONDDYY.Checked = True Or rbMMDDYY.Checked = True Then
                dtpCurrentDate.CustomFormat = "MM/dd/yyyy" + "  " + "HH:mm"
                dtpSetDate.CustomFormat = "MM/dd/yyyy"
            Else
                dtpCurrentDate.CustomFormat = "dd/MM/yyyy" + "  " + "HH:mm"
                dtpSetDate.CustomFormat = "dd/MM/yyyy"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps DoW 0 to 6 onto MainForm's day-name strings, with 0 as Sunday, which is the same
    ''' numbering .NET's DayOfWeek uses. Any other value leaves the label text unchanged. The method
    ''' then rebuilds the date from Year, Month and DoM and turns the label red when its weekday
    ''' disagrees with DoW. For example, if DoW is 1 but the rebuilt date is weekday 3, the label
    ''' turns red.
    ''' </summary>
    Private Sub DetermineDoW()
        If DoW = 0 Then
            lblDoW.Text = MainForm.SUN
        ElseIf DoW = 1 Then
            lblDoW.Text = MainForm.MON
        ElseIf DoW = 2 Then
            lblDoW.Text = MainForm.TUE
        ElseIf DoW = 3 Then
            lblDoW.Text = MainForm.WED
        ElseIf DoW = 4 Then
            lblDoW.Text = MainForm.THU
        ElseIf DoW = 5 Then
            lblDoW.Text = MainForm.FRI
        ElseIf DoW = 6 Then
            lblDoW.Text = MainForm.SAT
        End If

        ' Year is held as years since 2000, matching the Year - 2000 written when the clock is
        ' set. The DateTime constructor throws ArgumentOutOfRangeException if Month or DoM does
        ' not form a valid date.
        Dim dateTest As New System.DateTime(Year + 2000, Month, DoM)
        ' Converting DayOfWeek to Integer gives 0 for Sunday through 6 for Saturday, the scale DoW
        ' is compared on.
        Dim CalculateDoW As Integer = dateTest.DayOfWeek
        If DoW = CalculateDoW Then
            lblDoW.BackColor = System.Drawing.Color.Transparent
        Else
            lblDoW.BackColor = System.Drawing.Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Copies the PC's clock into the unit field by field and shows progress on pbProcessing. The
    ''' form is disabled for the whole sequence so no other action can start while the writes are
    ''' under way.
    ''' </summary>
    Private Sub btnSetDateTimeCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDateTimeCurrent.Click
        CurrentTimeReadTimer.Stop()
        MainForm.CommRetry = 0
        Me.Enabled = False
        btnSetDateTime.Enabled = False
        btnSetDateTimeCurrent.Enabled = False
        btnReload.Enabled = False
        btnClose.Enabled = False
        btnApply.Enabled = False
        pbProcessing.Value = 0
        pbProcessing.Visible = True
        lblProcessing.Visible = True

        ' Presetting the error flag to 1 means the check below treats the probe as successful only
        ' if ReadVariable leaves the flag at 0.
        MainForm.RS485_Error = 1
        MainForm.ReadVariable(55 + 11)
        If MainForm.RS485_Error = 0 Then
            ' The PC's clock is read once, so every field comes from the same moment.
            Dim PCTime As DateTime = DateTime.Now
            ' The fields are written in the order minute, hour, day of week, day of month, month
            ' and year, to consecutive variables 55 + 28 through 55 + 33. The progress bar rises
            ' by 10 after each write.
            MainForm.WriteVariable(55 + 28, 2, PCTime.Minute) ' write minute
            pbProcessing.Value = 10
            MainForm.WriteVariable(55 + 29, 2, PCTime.Hour) ' write hour
            pbProcessing.Value = 20
            ' PCTime.DayOfWeek gives 0 for Sunday, the same numbering DetermineDoW checks the
            ' stored weekday against.
            MainForm.WriteVariable(55 + 30, 1, PCTime.DayOfWeek) ' write dow
            pbProcessing.Value = 30
            MainForm.WriteVariable(55 + 31, 2, PCTime.Day) ' write dom
            pbProcessing.Value = 40
            MainForm.WriteVariable(55 + 32, 2, PCTime.Month) ' write month
            pbProcessing.Value = 50
            ' Only the offset from 2000 is written, so a year of 2000 + n is sent as n, which
            ' DetermineDoW adds back.
            MainForm.WriteVariable(55 + 33, 2, PCTime.Year - 2000) ' write year
            pbProcessing.Value = 60
            ' GetTimeFromUnit is called once all six writes have been issued, so it runs after the
            ' complete new time has been sent.
            GetTimeFromUnit()
            pbProcessing.Value = 90
        Else
            Me.Enabled = True  'a disabled form is not closed
            ' Execution continues below after Close, so the buttons are still re-enabled and the
            ' final Visible check keeps the timer from restarting on a closed form.
            Me.Close()
        End If

        btnSetDateTime.Enabled = True
        btnSetDateTimeCurrent.Enabled = True
        btnReload.Enabled = True
        btnClose.Enabled = True
        btnApply.Enabled = True
        pbProcessing.Visible = False
        lblProcessing.Visible = False
        Me.Enabled = True
        ' Restarting only while the form is visible stops polling after the failure branch has
        ' closed the form.
        If Me.Visible Then CurrentTimeReadTimer.Start()
    End Sub

    ''' <summary>
    ''' Re-reads every setting from the unit through GetCurrentValues, after the same probe read
    ''' that the other handlers use. A failed probe closes the form instead.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        CurrentTimeReadTimer.Stop()
        MainForm.CommRetry = 0

        Me.Enabled = False
        btnReload.Enabled = False
        btnClose.Enabled = False
        btnApply.Enabled = False
        btnSetDateTime.Enabled = False
        btnSetDateTimeCurrent.Enabled = False

        MainForm.RS485_Error = 1
        MainForm.ReadVariable(55 + 11)

        If MainForm.RS485_Error = 0 Then
            GetCurrentValues()
        Else
            Me.Enabled = True  'a disabled form is not closed
            Me.Close()
        End If
        ' Restarting only while the form is visible stops polling after the failure branch has
        ' closed the form.
        If Me.Visible Then CurrentTimeReadTimer.Start()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends the dialog's choices to the unit, then saves local preferences and reloads. The timer
    ''' is stopped first so periodic reads do not mix with these writes.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        CurrentTimeReadTimer.Stop()
        MainForm.CommRetry = 0
        Me.Enabled = False
        btnReload.Enabled = False
        btnClose.Enabled = False
        btnApply.Enabled = False
        btnSetDateTime.Enabled = False
        btnSetDateTimeCurrent.Enabled = False

        pbProcessing.Value = 0
        lblProcessing.Visible = True
        pbProcessing.Visible = True

        MainForm.RS485_Error = 1
        MainForm.ReadVariable(55 + 11)

        If MainForm.RS485_Error = 0 Then
            ' Language codes run from 1 for English to 6 for Chinese. MainForm.Language is set
            ' before UpdateMainLanguage and UpdateLanguage run, so both forms re-render in the new
            ' language. If no language radio is checked, nothing is written, but both refreshes
            ' still run.
            If rbEnglishLang.Checked = True Then
                MainForm.Language = 1
                ' Unlike the settings below, the language is written on every apply without
                ' comparing it with a cached value.
                MainForm.WriteVariable(55 + 27, 1, 1)
            ElseIf rbFrench.Checked = True Then
                MainForm.Language = 2
                MainForm.WriteVariable(55 + 27, 1, 2)
            ElseIf rbSpanish.Checked = True Then
                MainForm.Language = 3
                MainForm.WriteVariable(55 + 27, 1, 3)
            ElseIf rbPortuguese.Checked = True Then
                MainForm.Language = 4
                MainForm.WriteVariable(55 + 27, 1, 4)
            ElseIf rbGerman.Checked = True Then
                MainForm.Language = 5
                MainForm.WriteVariable(55 + 27, 1, 5)
            ElseIf rbChinese.Checked = True Then
                MainForm.Language = 6
                MainForm.WriteVariable(55 + 27, 1, 6)
            End If
            MainForm.UpdateMainLanguage()
            UpdateLanguage()

            ' TimeFormat 1 means 12-hour and 2 means 24-hour. The value is written only when it
            ' differs from the cached one.
            If rbAMPM.Checked = True Then
                If TimeFormat <> 1 Then
                    MainForm.WriteVariable(55 + 10, 1, 1)
                End If
            Else
                If TimeFormat <> 2 Then
                    MainForm.WriteVariable(55 + 10, 1, 2)
                End If
            End If
            ' Date format codes 1 to 4 go to variable 55 + 11, the same index the probe read uses.
            ' The final Else writes 4 whenever none of the first three options is checked.
            If rbMONDDYY.Checked = True Then
                If DateFormat <> 1 Then
                    MainForm.WriteVariable(55 + 11, 1, 1)
                End If
            ElseIf rbDDMONYY.Checked = True Then
                If DateFormat <> 2 Then
                    MainForm.WriteVariable(55 + 11, 1, 2)
                End If
            ElseIf rbDDMMYY.Checked = True Then
                If DateFormat <> 3 Then
                    MainForm.WriteVariable(55 + 11, 1, 3)
                End If
            Else
                If DateFormat <> 4 Then
                    MainForm.WriteVariable(55 + 11, 1, 4)
                End If
            End If
            ' A baud change stops and disables the timer so no poll runs while the port is reset.
            ' Baud is updated before ResetCOMPort runs, and the write itself is issued before the
            ' port is reset. The timer is restarted right after the reset.
            If rb9600.Checked = True Then
                If Baud <> 1 Then
                    CurrentTimeReadTimer.Stop()
                    CurrentTimeReadTimer.Enabled = False
                    MainForm.WriteVariable(55 + 14, 1, 1)
                    Baud = 1
                    ResetCOMPort()
                    CurrentTimeReadTimer.Enabled = True
                    CurrentTimeReadTimer.Start()
                End If
            Else
                If Baud <> 2 Then
                    CurrentTimeReadTimer.Stop()
                    CurrentTimeReadTimer.Enabled = False
                    MainForm.WriteVariable(55 + 14, 1, 2)
                    Baud = 2
                    ResetCOMPort()
                    CurrentTimeReadTimer.Enabled = True
                    CurrentTimeReadTimer.Start()
                End If
            End If
            ' Parity follows the same pattern as baud: code 1 for odd and 2 otherwise. The write
            ' goes out before ResetCOMPort reopens the port, and the timer is paused around the
            ' reset.
            If rbOdd.Checked = True Then
                If Parity <> 1 Then
                    CurrentTimeReadTimer.Stop()
                    CurrentTimeReadTimer.Enabled = False
                    MainForm.WriteVariable(55 + 15, 1, 1)
                    Parity = 1
                    ResetCOMPort()
                    CurrentTimeReadTimer.Enabled = True
                    CurrentTimeReadTimer.Start()
                End If
            Else
                If Parity <> 2 Then
                    CurrentTimeReadTimer.Stop()
                    CurrentTimeReadTimer.Enabled = False
                    MainForm.WriteVariable(55 + 15, 1, 2)
                    Parity = 2
                    ResetCOMPort()
                    CurrentTimeReadTimer.Enabled = True
                    CurrentTimeReadTimer.Start()
                End If
            End If

            ' TempScale 1 is written for the metric radio and 2 otherwise, only when it differs
            ' from the cached value.
            If rbMetric.Checked = True Then
                If TempScale <> 1 Then
                    MainForm.WriteVariable(55 + 16, 1, 1)
                End If
            Else
                If TempScale <> 2 Then
                    MainForm.WriteVariable(55 + 16, 1, 2)
                End If
            End If
            ' Each spinner's Decimal value is compared with its cached field, and the value is
            ' written only when it changed. Convert.ToInt32 rounds a fractional Decimal to the
            ' nearest integer, with ties going to the even value.
            If BacklightPct <> nudBacklightPct.Value Then
                MainForm.WriteVariable(55 + 17, 3, Convert.ToInt32(nudBacklightPct.Value))
            End If
            If ContrastPct <> nudContrastPct.Value Then
                MainForm.WriteVariable(55 + 18, 3, Convert.ToInt32(nudContrastPct.Value))
            End If
            If TempOffset <> nudTempOffset.Value Then
                MainForm.WriteVariable(55 + 19, 3, Convert.ToInt32(nudTempOffset.Value))
            End If
            If PressMax <> nudPressureMax.Value Then
                MainForm.WriteVariable(55 + 20, 3, Convert.ToInt32(nudPressureMax.Value))
            End If
            If PressMin <> nudPressureMin.Value Then
                MainForm.WriteVariable(55 + 21, 3, Convert.ToInt32(nudPressureMin.Value))
            End If
            ' The purge point count goes to variable 55 + 12 with a second argument of 2, the same
            ' one used for the point times.
            If NumPurgePoints <> nudPurgePoints.Value Then
                MainForm.WriteVariable(55 + 12, 2, Convert.ToInt32(nudPurgePoints.Value))
            End If
            ' Point k's time is held in PurgeTime(k - 1) and written to variable 55 + 46 + k, so
            ' point 1 goes to 55 + 47 and point 20 to 55 + 66. All twenty points are compared,
            ' including those whose boxes are disabled because the point count is lower.
            If PurgeTime(0) <> cmbPurgePt1Time.SelectedItem Then
                MainForm.WriteVariable(55 + 47, 2, CType(cmbPurgePt1Time.SelectedItem, Integer))
            End If
            If PurgeTime(1) <> cmbPurgePt2Time.SelectedItem Then
                MainForm.WriteVariable(55 + 48, 2, CType(cmbPurgePt2Time.SelectedItem, Integer))
            End If
            If PurgeTime(2) <> cmbPurgePt3Time.SelectedItem Then
                MainForm.WriteVariable(55 + 49, 2, CType(cmbPurgePt3Time.SelectedItem, Integer))
            End If
            If PurgeTime(3) <> cmbPurgePt4Time.SelectedItem Then
                MainForm.WriteVariable(55 + 50, 2, CType(cmbPurgePt4Time.SelectedItem, Integer))
            End If
            If PurgeTime(4) <> cmbPurgePt5Time.SelectedItem Then
                MainForm.WriteVariable(55 + 51, 2, CType(cmbPurgePt5Time.SelectedItem, Integer))
            End If
            If PurgeTime(5) <> cmbPurgePt6Time.SelectedItem Then
                MainForm.WriteVariable(55 + 52, 2, CType(cmbPurgePt6Time.SelectedItem, Integer))
            End If
            If PurgeTime(6) <> cmbPurgePt7Time.SelectedItem Then
                MainForm.WriteVariable(55 + 53, 2, CType(cmbPurgePt7Time.SelectedItem, Integer))
            End If
            If PurgeTime(7) <> cmbPurgePt8Time.SelectedItem Then
                MainForm.WriteVariable(55 + 54, 2, CType(cmbPurgePt8Time.SelectedItem, Integer))
            End If
            If PurgeTime(8) <> cmbPurgePt9Time.SelectedItem Then
                MainForm.WriteVariable(55 + 55, 2, CType(cmbPurgePt9Time.SelectedItem, Integer))
            End If
            If PurgeTime(9) <> cmbPurgePt10Time.SelectedItem Then
                MainForm.WriteVariable(55 + 56, 2, CType(cmbPurgePt10Time.SelectedItem, Integer))
            End If
            If PurgeTime(10) <> cmbPurgePt11Time.SelectedItem Then
                MainForm.WriteVariable(55 + 57, 2, CType(cmbPurgePt11Time.SelectedItem, Integer))
            End If
            If PurgeTime(11) <> cmbPurgePt12Time.SelectedItem Then
                MainForm.WriteVariable(55 + 58, 2, CType(cmbPurgePt12Time.SelectedItem, Integer))
            End If
            If PurgeTime(12) <> cmbPurgePt13Time.SelectedItem Then
                MainForm.WriteVariable(55 + 59, 2, CType(cmbPurgePt13Time.SelectedItem, Integer))
            End If
            If PurgeTime(13) <> cmbPurgePt14Time.SelectedItem Then
                MainForm.WriteVariable(55 + 60, 2, CType(cmbPurgePt14Time.SelectedItem, Integer))
            End If
            If PurgeTime(14) <> cmbPurgePt15Time.SelectedItem Then
                MainForm.WriteVariable(55 + 61, 2, CType(cmbPurgePt15Time.SelectedItem, Integer))
            End If
            If PurgeTime(15) <> cmbPurgePt16Time.SelectedItem Then
                MainForm.WriteVariable(55 + 62, 2, CType(cmbPurgePt16Time.SelectedItem, Integer))
            End If
            If PurgeTime(16) <> cmbPurgePt17Time.SelectedItem Then
                MainForm.WriteVariable(55 + 63, 2, CType(cmbPurgePt17Time.SelectedItem, Integer))
            End If
            If PurgeTime(17) <> cmbPurgePt18Time.SelectedItem Then
                MainForm.WriteVariable(55 + 64, 2, CType(cmbPurgePt18Time.SelectedItem, Integer))
            End If
            If PurgeTime(18) <> cmbPurgePt19Time.SelectedItem Then
                MainForm.WriteVariable(55 + 65, 2, CType(cmbPurgePt19Time.SelectedItem, Integer))
            End If
            If PurgeTime(19) <> cmbPurgePt20Time.SelectedItem Then
                MainForm.WriteVariable(55 + 66, 2, CType(cmbPurgePt20Time.SelectedItem, Integer))
            End If
            ' PurgeType 1 is auto, 2 manual and 3 time-based. If none of the three radios is
            ' checked, no mode is written.
            If rbAutoMode.Checked = True Then
                If PurgeType <> 1 Then
                    MainForm.WriteVariable(55 + 22, 1, 1)
                End If
            ElseIf rbManualMode.Checked = True Then
                If PurgeType <> 2 Then
                    MainForm.WriteVariable(55 + 22, 1, 2)
                End If
            Else
                If rbTimeBasedMode.Checked = True Then
                    If PurgeType <> 3 Then
                        MainForm.WriteVariable(55 + 22, 1, 3)
                    End If
                End If
            End If
            ' Only the Hour and Minute parts of the two pickers are used. Each part is compared
            ' and written on its own, so changing only the start minutes sends a single write to
            ' 55 + 24.
            If StartHours <> dtpStartTimePicker.Value.Hour Then
                MainForm.WriteVariable(55 + 23, 2, dtpStartTimePicker.Value.Hour)
            End If
            If StartMins <> dtpStartTimePicker.Value.Minute Then
                MainForm.WriteVariable(55 + 24, 2, dtpStartTimePicker.Value.Minute)
            End If
            If StopHours <> dtpStopTimePicker.Value.Hour Then
                MainForm.WriteVariable(55 + 25, 2, dtpStopTimePicker.Value.Hour)
            End If
            If StopMins <> dtpStopTimePicker.Value.Minute Then
                MainForm.WriteVariable(55 + 26, 2, dtpStopTimePicker.Value.Minute)
            End If
            ' Language, baud rate, parity, COM port and refresh rate are saved under the current
            ' user's registry on every successful apply, whether or not they changed. The values
            ' come from MainForm's fields rather than from this form's caches.
            My.Computer.Registry.CurrentUser.SetValue("Software\CYTENIA\PurgeLanguage", MainForm.Language)
            My.Computer.Registry.CurrentUser.SetValue("Software\CYTENIA\PurgeBaudRate", MainForm.BaudRate)
            My.Computer.Registry.CurrentUser.SetValue("Software\CYTENIA\PurgeParity", MainForm.Parity)
            My.Computer.Registry.CurrentUser.SetValue("Software\CYTENIA\PurgeCOM", MainForm.COMPort)
            My.Computer.Registry.CurrentUser.SetValue("Software\CYTENIA\PurgeRefresh", MainForm.RefreshRate)
            ' GetCurrentValues reloads the cached fields, so a second Apply with no edits writes
            ' only the language.
            GetCurrentValues()
        Else
            Me.Enabled = True  'a disabled form is not closed
            ' Execution continues below after Close, and the Visible check keeps the timer stopped
            ' on the closed form.
            Me.Close()
        End If
        If Me.Visible Then CurrentTimeReadTimer.Start()
        ' DoEvents processes pending window messages, such as repaints queued while the form was
        ' disabled, before the handler returns.
        Application.DoEvents()
    End Sub

End Class
