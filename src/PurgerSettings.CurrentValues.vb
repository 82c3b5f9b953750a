' Reads the purge unit's stored settings over the serial link into this settings form, and manages
' the form's opening and closing. Loading sets two completion flags and starts
' CurrentTimeReadTimer. Closing stops that timer and hands control back to MainForm.
' GetCurrentValues first probes the link with a single read. If the probe succeeds, it fills each
' radio group, numeric box and combo from numbered unit variables while stepping the progress bar;
' if it fails, it closes the form. Every read goes through MainForm.ReadVariable, and the error
' flag and Language field it depends on belong to MainForm.
Partial Public Class PurgerSettings
    Inherits System.Windows.Forms.Form

    Private Sub PurgerSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Both flags are set to true before the timer is started, so they already hold that state
        ' when the first tick fires.
        CurrentTimeReadComplete = True
        MainForm.TimerComplete = True

        'start background read of the value on the puge unit. 
        CurrentTimeReadTimer.Enabled = True
        CurrentTimeReadTimer.Start()
    End Sub

    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        'stop background read of the purge time
        CurrentTimeReadTimer.Stop()
        ' The timer is stopped and disabled before anything else, so the background read ends
        ' before MainForm takes over again.
        CurrentTimeReadTimer.Enabled = False

        ' MainForm is re-enabled and shown whatever the connection state; only the text reset and
        ' timer restart below depend on btnConnect.
        Me.Hide()
        MainForm.Enabled = True
        MainForm.Show()
        ' The please-connect text and the restart of DisplayReadTimer apply only when btnConnect is
        ' disabled.
        If MainForm.btnConnect.Enabled = False Then

            'Change the display on the PU uint
            MainForm.PUDisplayLine1.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine2.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine3.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine4.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine5.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine6.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine7.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine8.Text = MainForm.TXT_PLEASECONNECT
            MainForm.PUDisplayLine9.Text = MainForm.TXT_PLEASECONNECT

            'Change the display on the system display
            MainForm.DisplayLine1.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine2.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine3.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine4.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine5.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine6.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine7.Text = MainForm.TXT_PLEASECONNECT
            MainForm.DisplayLine8.Text = MainForm.TXT_PLEASECONNECT

            ' PaintMain is called only after all seventeen lines, nine unit lines and eight system
            ' lines, carry the please-connect text.
            MainForm.PaintMain()

            'set up the timer
            MainForm.DisplayReadTimer.Enabled = True  'turn timer on
            MainForm.DisplayReadTimer.Start()         'start timer
        End If
    End Sub


    ''' <summary>
    ''' Fills the form from the unit one variable at a time, converting each raw value into a
    ''' control state, and advances the progress bar after each step so it ends at 99.
    ''' </summary>
    Public Sub GetCurrentValues()
        Dim PointIndex As Byte

        'Show and clear the processing bar
        pbProcessing.Value = 0
        lblProcessing.Visible = True
        pbProcessing.Visible = True

        'Get the values and display them
        MainForm.RS485_Error = 1
        MainForm.ReadVariable(66)
        If MainForm.RS485_Error = 0 Then
            MainForm.Language = CByte(MainForm.ReadVariable(82))
            ' Values 1 to 6 each select a language button; any other value leaves the buttons
            ' unchanged.
            If MainForm.Language = 1 Then
                rbEnglishLang.Checked = True
            ElseIf MainForm.Language = 2 Then
                rbFrench.Checked = True
            ElseIf MainForm.Language = 3 Then
                rbSpanish.Checked = True
            ElseIf MainForm.Language = 4 Then
                rbPortuguese.Checked = True
            ElseIf MainForm.Language = 5 Then
                rbGerman.Checked = True
            ElseIf MainForm.Language = 6 Then
                rbChinese.Checked = True
            End If


            TimeFormat = CByte(MainForm.ReadVariable(65))
            ' Only 1 selects the 12-hour button; every other value, including 0, falls through to
            ' military time.
            If TimeFormat = 1 Then
                rbAMPM.Checked = True
            Else
                rbMilitary.Checked = True
            End If
            pbProcessing.Value = 3


            DateFormat = CByte(MainForm.ReadVariable(66))
            ' Values 1 to 3 have their own buttons; anything else shows MMDDYY.
            If DateFormat = 1 Then
                rbMONDDYY.Checked = True
            ElseIf DateFormat = 2 Then
                rbDDMONYY.Checked = True
            ElseIf DateFormat = 3 Then
                rbDDMMYY.Checked = True
            Else
                rbMMDDYY.Checked = True
            End If
            pbProcessing.Value = 6


            Baud = CByte(MainForm.ReadVariable(69))
            ' Baud, parity and temperature scale follow the same pattern: 1 selects the first
            ' button and any other value selects the second.
            If Baud = 1 Then
                rb9600.Checked = True
            Else
                rb19200.Checked = True
            End If
            pbProcessing.Value = 9

            Parity = CByte(MainForm.ReadVariable(70))
            If Parity = 1 Then
                rbOdd.Checked = True
            Else
                rbEven.Checked = True
            End If
            pbProcessing.Value = 12

            TempScale = CByte(MainForm.ReadVariable(71))
            If TempScale = 1 Then
                rbMetric.Checked = True
            Else
                rbEnglish.Checked = True
            End If
            pbProcessing.Value = 15


            BacklightPct = CByte(MainForm.ReadVariable(72))
            ' NumericUpDown.Value throws ArgumentOutOfRangeException when the unit value lies
            ' outside the control's Minimum to Maximum range. The same holds for the contrast,
            ' offset, pressure and purge-point boxes.
            nudBacklightPct.Value = BacklightPct
            pbProcessing.Value = 18

            ContrastPct = CByte(MainForm.ReadVariable(73))
            nudContrastPct.Value = ContrastPct
            pbProcessing.Value = 21

            ' CSByte is used here instead of CByte, so negative offsets in the range -128 to 127
            ' are kept.
            TempOffset = CSByte(MainForm.ReadVariable(74))
            nudTempOffset.Value = TempOffset
            pbProcessing.Value = 24


            PressMax = MainForm.ReadVariable(75)
            nudPressureMax.Value = PressMax
            pbProcessing.Value = 27

            PressMin = MainForm.ReadVariable(76)
            nudPressureMin.Value = PressMin
            pbProcessing.Value = 30

            NumPurgePoints = CByte(MainForm.ReadVariable(67))
            nudPurgePoints.Value = NumPurgePoints
            'Set enable state for the different purgepoint setups 
            UpdatePointsEnabled()
            pbProcessing.Value = 33

            ' Unit variables 102 through 121 hold the twenty purge times. Each read adds 3 to the
            ' progress bar, taking it from 33 to 33 + 20 × 3 = 93.
            For PointIndex = 0 To 19
                PurgeTime(PointIndex) = CByte(MainForm.ReadVariable(102 + PointIndex))
                pbProcessing.Value = pbProcessing.Value + 3
            Next
            ' FindString returns the index of the first item whose text starts with the number, or
            ' -1 when no item matches, which leaves the combo with no selection.
            cmbPurgePt1Time.SelectedIndex = cmbPurgePt1Time.FindString(PurgeTime(0).ToString)
            cmbPurgePt2Time.SelectedIndex = cmbPurgePt2Time.FindString(PurgeTime(1).ToString)
            cmbPurgePt3Time.SelectedIndex = cmbPurgePt3Time.FindString(PurgeTime(2).ToString)
            cmbPurgePt4Time.SelectedIndex = cmbPurgePt4Time.FindString(PurgeTime(3).ToString)
            cmbPurgePt5Time.SelectedIndex = cmbPurgePt5Time.FindString(PurgeTime(4).ToString)
            cmbPurgePt6Time.SelectedIndex = cmbPurgePt6Time.FindString(PurgeTime(5).ToString)
            cmbPurgePt7Time.SelectedIndex = cmbPurgePt7Time.FindString(PurgeTime(6).ToString)
            cmbPurgePt8Time.SelectedIndex = cmbPurgePt8Time.FindString(PurgeTime(7).ToString)
            cmbPurgePt9Time.SelectedIndex = cmbPurgePt9Time.FindString(PurgeTime(8).ToString)
            cmbPurgePt10Time.SelectedIndex = cmbPurgePt10Time.FindString(PurgeTime(9).ToString)
            cmbPurgePt11Time.SelectedIndex = cmbPurgePt11Time.FindString(PurgeTime(10).ToString)
            cmbPurgePt12Time.SelectedIndex = cmbPurgePt12Time.FindString(PurgeTime(11).ToString)
            cmbPurgePt13Time.SelectedIndex = cmbPurgePt13Time.FindString(PurgeTime(12).ToString)
            cmbPurgePt14Time.SelectedIndex = cmbPurgePt14Time.FindString(PurgeTime(13).ToString)
            cmbPurgePt15Time.SelectedIndex = cmbPurgePt15Time.FindString(PurgeTime(14).ToString)
            cmbPurgePt16Time.SelectedIndex = cmbPurgePt16Time.FindString(PurgeTime(15).ToString)
            cmbPurgePt17Time.SelectedIndex = cmbPurgePt17Time.FindString(PurgeTime(16).ToString)
            cmbPurgePt18Time.SelectedIndex = cmbPurgePt18Time.FindString(PurgeTime(17).ToString)
            cmbPurgePt19Time.SelectedIndex = cmbPurgePt19Time.FindString(PurgeTime(18).ToString)
            cmbPurgePt20Time.SelectedIndex = cmbPurgePt20Time.FindString(PurgeTime(19).ToString)
            GetTimeFromUnit()

            TempScale = CByte(MainForm.ReadVariable(71))
            ' After the purge times, the bar steps from 93 to 96 here and to 99 after the purge
            ' type.
            pbProcessing.Value = 96

            PurgeType = CByte(MainForm.ReadVariable(77))
            pbProcessing.Value = 99

            ' Only the time-based mode, meaning any value other than 1 or 2, enables the start and
            ' stop pickers.
            If PurgeType = 1 Then
                rbAutoMode.Checked = True
                'Disable time pickers
                dtpStartTimePicker.Enabled = False
                dtpStopTimePicker.Enabled = False
            ElseIf PurgeType = 2 Then
                rbManualMode.Checked = True
                'Disable time pickers
                dtpStartTimePicker.Enabled = False
                dtpStopTimePicker.Enabled = False
            Else
                rbTimeBasedMode.Checked = True
                'Enable time pickers
                dtpStartTimePicker.Enabled = True
                dtpStopTimePicker.Enabled = True
            End If


            ' Hours and minutes come from separate variables: 78 and 79 for the start time, 80 and
            ' 81 for the stop time.
            StartMins = CByte(MainForm.ReadVariable(79))
            StartHours = CByte(MainForm.ReadVariable(78))
            StopMins = CByte(MainForm.ReadVariable(81))
            StopHours = CByte(MainForm.ReadVariable(80))

            ' Only the hour and minute come from the unit. For example, 7 and 30 show 07:30. The
            ' DateTime constructor throws ArgumentOutOfRangeException when the hour is above 23 or
            ' the minute is above 59.
            dtpStartTimePicker.Value = New DateTime(2000, 1, 1, StartHours, StartMins, 0)
            dtpStopTimePicker.Value = New DateTime(2000, 1, 1, StopHours, StopMins, 0)

        Else
            Me.Enabled = True  'a disabled form is not closed
            ' Close raises FormClosing, which stops the read timer and brings MainForm back.
            Me.Close()
        End If

        'Hide the progress bar, show the form
        lblProcessing.Visible = False
        pbProcessing.Visible = False

        ' The action buttons are switched on here at the end, once the reads are finished or the
        ' probe has failed.
        btnApply.Enabled = True
        btnClose.Enabled = True
        btnReload.Enabled = True
        btnSetDateTime.Enabled = True
        btnSetDateTimeCurrent.Enabled = True
        Me.Enabled = True
    End Sub

End Class
