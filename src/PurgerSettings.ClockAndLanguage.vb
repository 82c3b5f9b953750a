' Lets the user read and set a controller's clock over a serial link, choose the purge mode,
' reopen the serial port and show every caption in the chosen language. A timer polls the unit's
' clock through GetTimeFromUnit. CurrentTimeReadComplete and the form's Enabled state gate each
' poll, so a poll never starts while another read or a clock write is under way. Each exchange
' first presets MainForm.RS485_Error to 1 and reads variable 66. The exchange goes on only if that
' read leaves the flag at 0; otherwise the form is closed. Writing the clock stops the timer,
' disables the form, writes the fields one by one, reads them back for display, then re-enables
' everything and restarts polling.
Partial Public Class PurgerSettings
    Inherits System.Windows.Forms.Form

    Private Sub btnSetDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDateTime.Click
        ' The timer is stopped first so no tick can start a clock read between the writes below.
        ' Disabling the form also makes any tick that still fires skip its read, because the Tick
        ' handler requires Me.Enabled.
        CurrentTimeReadTimer.Stop()
        ' The exchange starts with MainForm's retry count at zero, so earlier failures do not
        ' carry over into this write sequence.
        MainForm.CommRetry = 0
        ' Disabling the whole form blocks user input for the length of the exchange. The buttons
        ' are also disabled one by one so they look inactive, and they are re-enabled together at
        ' the end.
        Me.Enabled = False
        btnSetDateTime.Enabled = False
        btnSetDateTimeCurrent.Enabled = False
        btnReload.Enabled = False
        btnClose.Enabled = False
        btnApply.Enabled = False
        ' The bar is reset before it is shown, so a second click does not briefly show the last
        ' run's 90.
        pbProcessing.Value = 0
        pbProcessing.Visible = True
        lblProcessing.Visible = True
        ' The flag is preset to 1 so the test below passes only if the probe read of variable 66
        ' sets it back to 0. A stale 0 from an earlier exchange cannot let the writes through.
        MainForm.RS485_Error = 1
        MainForm.ReadVariable(66) 'Date format

        If MainForm.RS485_Error = 0 Then
            ' Each field goes to its own variable number, and the bar moves up by 10 after each
            ' write. The time comes from dtpSetTime and the date from dtpSetDate, so the two
            ' pickers can be set on their own.
            MainForm.WriteVariable(83, 2, dtpSetTime.Value.Minute)
            pbProcessing.Value = 10
            MainForm.WriteVariable(84, 2, dtpSetTime.Value.Hour)
            pbProcessing.Value = 20
            ' Weekday counts Sunday as 1 by default, so subtracting 1 gives 0 to 6 with Sunday as
            ' 0. For example, a Wednesday gives Weekday 4 and is written as 3.
            MainForm.WriteVariable(85, 1, Weekday(dtpSetDate.Value) - 1)
            pbProcessing.Value = 30
            MainForm.WriteVariable(86, 2, dtpSetDate.Value.Day)
            pbProcessing.Value = 40
            MainForm.WriteVariable(87, 2, dtpSetDate.Value.Month)
            pbProcessing.Value = 50
            ' Only the last two digits of the year are sent. For example, 2024 is written as 24,
            ' the same offset that GetTimeFromUnit adds back when it reads the year.
            MainForm.WriteVariable(88, 2, dtpSetDate.Value.Year - 2000)
            pbProcessing.Value = 60
            ' Reading the clock back right after writing it makes the current-time display show
            ' what the unit now holds, not what was typed. The bar then jumps from 60 to 90.
            GetTimeFromUnit()
            pbProcessing.Value = 90
        Else
            ' The form is re-enabled here only so that Close takes effect. The lines after End If
            ' still run on this path and re-enable the controls of the closing form.
            Me.Enabled = True  'a disabled form is not closed
            Me.Close()
        End If

        ' Both branches end here, so the buttons, the progress bar, its label and the form itself
        ' are restored whether the write succeeded or the form is closing.
        btnSetDateTime.Enabled = True
        btnSetDateTimeCurrent.Enabled = True
        btnReload.Enabled = True
        btnClose.Enabled = True
        btnApply.Enabled = True
        pbProcessing.Visible = False
        lblProcessing.Visible = False
        Me.Enabled = True
        ' Polling starts again only after the whole exchange is done, and only while the window is
        ' still open.
        If Me.Visible Then CurrentTimeReadTimer.Start()
    End Sub

    ''' <summary>
    ''' Each radio button in a group raises CheckedChanged both when it gains and when it loses its
    ''' check. One click can therefore call DetermineAMPM twice, so that routine must give the same
    ''' result on repeated calls.
    ''' </summary>
    Private Sub rbAMPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAMPM.CheckedChanged
        DetermineAMPM()
    End Sub

    Private Sub rbMilitary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMilitary.CheckedChanged
        DetermineAMPM()
    End Sub

    ''' <summary>
    ''' The date-format buttons call the same DetermineAMPM as the time-format buttons. A change in
    ''' either group is refreshed through that one routine.
    ''' </summary>
    Private Sub rbMONDDYY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMONDDYY.CheckedChanged
        DetermineAMPM()
    End Sub

    Private Sub rbDDMONYY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDDMONYY.CheckedChanged
        DetermineAMPM()
    End Sub

    Private Sub rbDDMMYY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDDMMYY.CheckedChanged
        DetermineAMPM()
    End Sub

    Private Sub rbMMDDYY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMMDDYY.CheckedChanged
        DetermineAMPM()
    End Sub

    ''' <summary>
    ''' Reads minutes, hours, day of week, day of month, month and two-digit year from variables 83
    ''' to 88, the same numbers the clock write uses. If they form a real date and time, it loads
    ''' them into dtpCurrentDate. It is called both by the poll timer and right after a clock write.
    ''' </summary>
    Private Sub GetTimeFromUnit()

        ' Same probe as in the clock write: preset the error flag to 1, read variable 66, and
        ' continue only if the read leaves the flag at 0.
        MainForm.RS485_Error = 1
        MainForm.ReadVariable(66) 'Date format

        If MainForm.RS485_Error = 0 Then
            ' Each field is stored in a form-level variable before any check, so the values stay
            ' there even when the check below rejects them.
            Minutes = MainForm.ReadVariable(83)
            Hours = MainForm.ReadVariable(84)
            DoW = MainForm.ReadVariable(85)
            DoM = MainForm.ReadVariable(86)
            Month = MainForm.ReadVariable(87)
            ' In the check below, Year, Minutes, Hours and Month are tested with And, and
            ' DaysInMonth comes after AndAlso. DaysInMonth is therefore only called once the month
            ' is 1 to 12 and the year is above 0, which keeps it from throwing. For example, month
            ' 2 with year 24 gives DaysInMonth(2024, 2) = 29, so day 29 is accepted and day 30 is
            ' rejected.
            Year = MainForm.ReadVariable(88)
            ' A year of 0, a minute of 60 or more, or an hour, month or day outside the calendar
            ' is taken as a clock not set or a bad read, and the display is left as it was.
            If Year > 0 And Minutes < 60 And Hours < 24 And Month >= 1 And Month <= 12 _
                AndAlso DoM >= 1 AndAlso DoM <= DateTime.DaysInMonth(Year + 2000, Month) Then

                ' The unit keeps a two-digit year, so 24 is shown as 2024.
                dtpCurrentDate.Value = New DateTime(Year + 2000, Month, DoM, Hours, Minutes, 0)
                ' Update forces the picker to repaint right away, so the new value shows even
                ' while this runs inside a button click with the form disabled.
                dtpCurrentDate.Update()
                ' DetermineAMPM and DetermineDoW run only after the picker holds the new value,
                ' and only when the read passed the check.
                DetermineAMPM()
                DetermineDoW()

            End If
            ' The flag is set even when the check rejected the values, so polling goes on after a
            ' bad or unset clock. It is not set on the failure path, where the form is closed
            ' instead.
            CurrentTimeReadComplete = True
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' CurrentTimeReadComplete keeps a new clock read from starting until the last one has reached
    ''' its end, and no read starts while the form is disabled for another exchange.
    ''' </summary>
    Private Sub CurrentTimeReadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentTimeReadTimer.Tick
        If CurrentTimeReadComplete = True And Me.Enabled = True Then
            ' The flag is cleared before the read starts. If the probe fails, GetTimeFromUnit
            ' closes the form without setting it back, so no further reads begin.
            CurrentTimeReadComplete = False
            GetTimeFromUnit()
        End If
    End Sub

    Private Sub rbAutoMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAutoMode.CheckedChanged
        DeterminePurgeType()
    End Sub

    Private Sub rbManualMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbManualMode.CheckedChanged
        DeterminePurgeType()
    End Sub

    Private Sub rbTimeBasedMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTimeBasedMode.CheckedChanged
        DeterminePurgeType()
    End Sub

    ''' <summary>
    ''' Auto mode and manual mode both disable the start and stop pickers. Any other state,
    ''' including no button checked, falls to the Else branch and enables them.
    ''' </summary>
    Private Sub DeterminePurgeType()

        If rbAutoMode.Checked Then
            dtpStartTimePicker.Enabled = False
            dtpStopTimePicker.Enabled = False
        ElseIf rbManualMode.Checked Then
            dtpStartTimePicker.Enabled = False
            dtpStopTimePicker.Enabled = False
        Else
            dtpStartTimePicker.Enabled = True
            dtpStopTimePicker.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Applies MainForm.COMPort, the baud code and the Parity field to the shared serial port, then
    ''' opens it again.
    ''' </summary>
    Private Sub ResetCOMPort()
        ' SerialPort throws if PortName is changed while the port is open, so the port is closed
        ' before any setting is applied.
        MainForm.mySerialPort.Close()
        MainForm.mySerialPort.PortName = MainForm.COMPort
        ' Baud code 1 gives 9600 and code 2 gives 19200. Any other code leaves the port's earlier
        ' baud rate in place.
        If Baud = 1 Then
            MainForm.mySerialPort.BaudRate = 9600
        ElseIf Baud = 2 Then
            MainForm.mySerialPort.BaudRate = 19200
        End If

        ' The fixed settings are 8 data bits, one stop bit and no handshake; only parity comes
        ' from the form.
        MainForm.mySerialPort.Parity = Parity
        MainForm.mySerialPort.StopBits = System.IO.Ports.StopBits.One
        MainForm.mySerialPort.DataBits = 8
        MainForm.mySerialPort.Handshake = System.IO.Ports.Handshake.None

        MainForm.mySerialPort.WriteBufferSize = 64
        ' The port is opened only after every setting is applied, and the retry count is cleared
        ' once it is open. If Open throws, the retry count is not reset.
        MainForm.mySerialPort.Open()
        MainForm.CommRetry = 0
    End Sub

    Private Sub rbFrench_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFrench.CheckedChanged

    End Sub

    ''' <summary>
    ''' Sets the captions for MainForm.Language 1 to 6. Any other value leaves all captions except
    ''' Odd and Even as they were.
    ''' </summary>
    Public Sub UpdateLanguage()
        'Update the odd and even parity captions
        rbOdd.Text = MainForm.TXT_ODD
        ' The Odd and Even captions come from MainForm and are set before the language branch, so
        ' they are updated for every language value.
        rbEven.Text = MainForm.TXT_EVEN

        ' Language 1 is English. Each of the six branches sets the same list of controls in the
        ' same order, so a new control needs a line in all six. rbAMPM gets no caption in any
        ' branch and keeps its designer text.
        If MainForm.Language = 1 Then
            Me.Text = "Purger Settings"
            grpTimeFormat.Text = "Time Format"
            grpDateFormat.Text = "Date Format"
            grpBaud.Text = "Baud Rate"
            grpParity.Text = "Parity"
            grpLanguage.Text = "Language"
            grpPurgePointSetup.Text = "Purge Point Setup"
            grpPurgerMode.Text = "Purge Mode:"
            grpDateTime.Text = "Set Date and Time"
            grpUnits.Text = "Units"
            rbAutoMode.Text = "Auto Mode"
            rbManualMode.Text = "Manual Mode"
            rbTimeBasedMode.Text = "Time Based Mode"
            grpTimeBasedTimes.Text = "Time Based Mode:"
            ' The ampersand marks the next letter as the button's keyboard access key; it is not
            ' shown as part of the caption.
            btnApply.Text = "&Apply"
            btnReload.Text = "&Reload"
            btnClose.Text = "&Close"
            btnSetDateTime.Text = "&Set Date/Time to Above"
            btnSetDateTimeCurrent.Text = "Set Date/Time to PC"
            rbMilitary.Text = "24 Hour/Military"
            rbMONDDYY.Text = "MON/DD/YY"
            rbDDMONYY.Text = "DD/MON/YY"
            rbDDMMYY.Text = "DD/MM/YY"
            rbMMDDYY.Text = "MM/DD/YY"
            rbMetric.Text = "Metric"
            rbEnglish.Text = "English"
            lblNumPurgePts.Text = "Number of Purge Points"
            lblPurgePt1Time.Text = "Purge Point 1 Initial Time (Mins)"
            lblPurgePt2Time.Text = "Purge Point 2 Initial Time (Mins)"
            lblPurgePt3Time.Text = "Purge Point 3 Initial Time (Mins)"
            lblPurgePt4Time.Text = "Purge Point 4 Initial Time (Mins)"
            lblPurgePt5Time.Text = "Purge Point 5 Initial Time (Mins)"
            lblPurgePt6Time.Text = "Purge Point 6 Initial Time (Mins)"
            lblPurgePt7Time.Text = "Purge Point 7 Initial Time (Mins)"
            lblPurgePt8Time.Text = "Purge Point 8 Initial Time (Mins)"
            lblPurgePt9Time.Text = "Purge Point 9 Initial Time (Mins)"
            lblPurgePt10Time.Text = "Purge Point 10 Initial Time (Mins)"
            lblPurgePt11Time.Text = "Purge Point 11 Initial Time (Mins)"
            lblPurgePt12Time.Text = "Purge Point 12 Initial Time (Mins)"
            lblPurgePt13Time.Text = "Purge Point 13 Initial Time (Mins)"
            lblPurgePt14Time.Text = "Purge Point 14 Initial Time (Mins)"
            lblPurgePt15Time.Text = "Purge Point 15 Initial Time (Mins)"
            lblPurgePt16Time.Text = "Purge Point 16 Initial Time (Mins)"
            lblPurgePt17Time.Text = "Purge Point 17 Initial Time (Mins)"
            lblPurgePt18Time.Text = "Purge Point 18 Initial Time (Mins)"
            lblPurgePt19Time.Text = "Purge Point 19 Initial Time (Mins)"
            lblPurgePt20Time.Text = "Purge Point 20 Initial Time (Mins)"
            lblBacklightPct.Text = "Backlight Percentage"
            lblContrastPct.Text = "Contrast Percentage"
            lblPressureSensorMin.Text = "Pressure Sensor Min"
            lblPressureSensorMax.Text = "Pressure Sensor Max"
            lblTemperatureOffset.Text = "Temperature Offset"
            lblProcessing.Text = "Processing"
            lblStartTime.Text = "Start Time:"
            lblStopTime.Text = "Stop Time:"
            lblControllerTime.Text = "Current Controller Date/Time:"
            lblSetDateTime.Text = "Set Date/Time:"
            lblDate.Text = "Date:"
            lblTime.Text = "Time:"
        ElseIf MainForm.Language = 2 Then
            Me.Text = "Option De Purge"
            grpTimeFormat.Text = "Formatage De L`Heure"
            grpDateFormat.Text = "Formatage De La Date"
            grpBaud.Text = "Taux Baud"
            grpParity.Text = "Parite"
            grpLanguage.Text = "Langue"
            grpPurgePointSetup.Text = "Parametres De Reglage"
            grpPurgerMode.Text = "Type De Purge"
            grpDateTime.Text = "Etablir Date Et Heure"
            grpUnits.Text = "Echelle"
            rbAutoMode.Text = "Automatique"
            rbManualMode.Text = "Manuel"
            rbTimeBasedMode.Text = "Chronometre"
            grpTimeBasedTimes.Text = "Chronometre:"
            btnApply.Text = "&Appliquer"
            btnReload.Text = "&Recharger"
            btnClose.Text = "&Fermer"
            btnSetDateTime.Text = "&Utiliser Date/Heure Ci-Dessus"
            btnSetDateTimeCurrent.Text = "&Utiliser Date/Heure Du PC"
            rbMilitary.Text = "Format 24 Heures"
            rbMONDDYY.Text = "MOI/JJ/AA"
            rbDDMONYY.Text = "JJ/MOI/AA"
            rbDDMMYY.Text = "JJ/MM/AA"
            rbMMDDYY.Text = "MM/JJ/AA"
            rbMetric.Text = "Metrique"
            rbEnglish.Text = "Anglaise"
            lblNumPurgePts.Text = "Nombre de Points"
            lblPurgePt1Time.Text = "Durée Initiale du Point 1 (min)"
            lblPurgePt2Time.Text = "Durée Initiale du Point 2 (min)"
            lblPurgePt3Time.Text = "Durée Initiale du Point 3 (min)"
            lblPurgePt4Time.Text = "Durée Initiale du Point 4 (min)"
            lblPurgePt5Time.Text = "Durée Initiale du Point 5 (min)"
            lblPurgePt6Time.Text = "Durée Initiale du Point 6 (min)"
            lblPurgePt7Time.Text = "Durée Initiale du Point 7 (min)"
            lblPurgePt8Time.Text = "Durée Initiale du Point 8 (min)"
            lblPurgePt9Time.Text = "Durée Initiale du Point 9 (min)"
            lblPurgePt10Time.Text = "Durée Initiale du Point 10 (min)"
            lblPurgePt11Time.Text = "Durée Initiale du Point 11 (min)"
            lblPurgePt12Time.Text = "Durée Initiale du Point 12 (min)"
            lblPurgePt13Time.Text = "Durée Initiale du Point 13 (min)"
            lblPurgePt14Time.Text = "Durée Initiale du Point 14 (min)"
            lblPurgePt15Time.Text = "Durée Initiale du Point 15 (min)"
            lblPurgePt16Time.Text = "Durée Initiale du Point 16 (min)"
            lblPurgePt17Time.Text = "Durée Initiale du Point 17 (min)"
            lblPurgePt18Time.Text = "Durée Initiale du Point 18 (min)"
            lblPurgePt19Time.Text = "Durée Initiale du Point 19 (min)"
            lblPurgePt20Time.Text = "Durée Initiale du Point 20 (min)"
            lblBacklightPct.Text = "Pourcentage De Lumineuse"
            lblContrastPct.Text = "Pourcentage De Contraste"
            lblPressureSensorMin.Text = "Min Du Detecteur De Pression"
            lblPressureSensorMax.Text = "Max Du Detecteur De Pression"
            lblTemperatureOffset.Text = "Décalage De Température"
            lblProcessing.Text = "En Cours"
            lblStartTime.Text = "Temps De Demarrage:"
            lblStopTime.Text = "Temps D`Arret:"
            lblControllerTime.Text = "La Date Et Heure Qu`Il Est:"
            lblSetDateTime.Text = "Etablir Date/Heure:"
            lblDate.Text = "Date:"
            lblTime.Text = "Heure:"
        ElseIf MainForm.Language = 3 Then
            Me.Text = "Opciones De Purga"
            grpTimeFormat.Text = "Formato De Hora"
            grpDateFormat.Text = "Formato De Fecha"
            grpBaud.Text = "Baudios"
            grpParity.Text = "Paridad"
            grpLanguage.Text = "Idioma"
            grpPurgePointSetup.Text = "Configuracion De Los Puntos"
            grpPurgerMode.Text = "Tipo De Purga"
            grpDateTime.Text = "Ajustar Fecha Y Hora"
            grpUnits.Text = "Escala"
            rbAutoMode.Text = "Automatico"
            rbManualMode.Text = "Manual"
            rbTimeBasedMode.Text = "En Base Al Tiempo"
            grpTimeBasedTimes.Text = "En Base Al Tiempo:"
            btnApply.Text = "&Aplicar"
            btnReload.Text = "&Recargar"
            btnClose.Text = "&Cierra"
            btnSetDateTime.Text = "&Usar Fecha/Hora por Encima"
            btnSetDateTimeCurrent.Text = "&Usar Fecha/Hora del PC"
            rbMilitary.Text = "Formato De 24 Horas"
            rbMONDDYY.Text = "MES/DD/AA"
            rbDDMONYY.Text = "DD/MES/AA"
            rbDDMMYY.Text = "DD/MM/AA"
            rbMMDDYY.Text = "MM/DD/AA"
            rbMetric.Text = "Metrico"
            rbEnglish.Text = "Ingles"
            lblNumPurgePts.Text = "Número De Puntos"
            lblPurgePt1Time.Text = "Duración Inicial de Punto 1 (min)"
            lblPurgePt2Time.Text = "Duración Inicial de Punto 2 (min)"
            lblPurgePt3Time.Text = "Duración Inicial de Punto 3 (min)"
            lblPurgePt4Time.Text = "Duración Inicial de Punto 4 (min)"
            lblPurgePt5Time.Text = "Duración Inicial de Punto 5 (min)"
            lblPurgePt6Time.Text = "Duración Inicial de Punto 6 (min)"
            lblPurgePt7Time.Text = "Duración Inicial de Punto 7 (min)"
            lblPurgePt8Time.Text = "Duración Inicial de Punto 8 (min)"
            lblPurgePt9Time.Text = "Duración Inicial de Punto 9 (min)"
            lblPurgePt10Time.Text = "Duración Inicial de Punto 10 (min)"
            lblPurgePt11Time.Text = "Duración Inicial de Punto 11 (min)"
            lblPurgePt12Time.Text = "Duración Inicial de Punto 12 (min)"
            lblPurgePt13Time.Text = "Duración Inicial de Punto 13 (min)"
            lblPurgePt14Time.Text = "Duración Inicial de Punto 14 (min)"
            lblPurgePt15Time.Text = "Duración Inicial de Punto 15 (min)"
            lblPurgePt16Time.Text = "Duración Inicial de Punto 16 (min)"
            lblPurgePt17Time.Text = "Duración Inicial de Punto 17 (min)"
            lblPurgePt18Time.Text = "Duración Inicial de Punto 18 (min)"
            lblPurgePt19Time.Text = "Duración Inicial de Punto 19 (min)"
            lblPurgePt20Time.Text = "Duración Inicial de Punto 20 (min)"
            lblBacklightPct.Text = "Porcentaje De Brillo"
            lblContrastPct.Text = "Porcentaje De Contraste"
            lblPressureSensorMin.Text = "Sensor De Presion Min"
            lblPressureSensorMax.Text = "Sensor De Presion Max"
            lblTemperatureOffset.Text = "Compensación De Temperatura"
            lblProcessing.Text = "En Proceso"
            lblStartTime.Text = "Tiempo De Inicio:"
            lblStopTime.Text = "Tiempo De Termino:"
            lblControllerTime.Text = "Fecha Y Hora Actual:"
            lblSetDateTime.Text = "Ajustar Fecha/Hora:"
            lblDate.Text = "Fecha:"
            lblTime.Text = "Hora:"
        ElseIf MainForm.Language = 4 Then
            Me.Text = "Opcoes De Purgador"
            grpTimeFormat.Text = "Formato De Hora"
            grpDateFormat.Text = "Formato De Data"
            grpBaud.Text = "Taxa De Transmissao"
            grpParity.Text = "Paridade"
            grpLanguage.Text = "Idioma"
            grpPurgePointSetup.Text = "Selecione O Tipo De Purgador"
            grpPurgerMode.Text = "Tipo De Purga"
            grpDateTime.Text = "Ajustar Data E Hora"
            grpUnits.Text = "Escala"
            rbAutoMode.Text = "Automatico"
            rbManualMode.Text = "Manual"
            rbTimeBasedMode.Text = "Baseado Em Tiempo"
            grpTimeBasedTimes.Text = "Baseado Em Tiempo:"
            btnApply.Text = "&Aplicar"
            btnReload.Text = "&Recarregar"
            btnClose.Text = "&Feche"
            btnSetDateTime.Text = "&Usar Data/Hora Acima"
            btnSetDateTimeCurrent.Text = "&Usar Data/Hora do PC"
            rbMilitary.Text = "Formato De 24 Horas"
            rbMONDDYY.Text = "MES/DD/AA"
            rbDDMONYY.Text = "DD/MES/AA"
            rbDDMMYY.Text = "DD/MM/AA"
            rbMMDDYY.Text = "MM/DD/AA"
            rbMetric.Text = "Metrico"
            rbEnglish.Text = "Ingles"
            lblNumPurgePts.Text = "Número De Pontos"
            lblPurgePt1Time.Text = "Duração Inicial de Ponto 1 (min)"
            lblPurgePt2Time.Text = "Duração Inicial de Ponto 2 (min)"
            lblPurgePt3Time.Text = "Duração Inicial de Ponto 3 (min)"
            lblPurgePt4Time.Text = "Duração Inicial de Ponto 4 (min)"
            lblPurgePt5Time.Text = "Duração Inicial de Ponto 5 (min)"
            lblPurgePt6Time.Text = "Duração Inicial de Ponto 6 (min)"
            lblPurgePt7Time.Text = "Duração Inicial de Ponto 7 (min)"
            lblPurgePt8Time.Text = "Duração Inicial de Ponto 8 (min)"
            lblPurgePt9Time.Text = "Duração Inicial de Ponto 9 (min)"
            lblPurgePt10Time.Text = "Duração Inicial de Ponto 10 (min)"
            lblPurgePt11Time.Text = "Duração Inicial de Ponto 11 (min)"
            lblPurgePt12Time.Text = "Duração Inicial de Ponto 12 (min)"
            lblPurgePt13Time.Text = "Duração Inicial de Ponto 13 (min)"
            lblPurgePt14Time.Text = "Duração Inicial de Ponto 14 (min)"
            lblPurgePt15Time.Text = "Duração Inicial de Ponto 15 (min)"
            lblPurgePt16Time.Text = "Duração Inicial de Ponto 16 (min)"
            lblPurgePt17Time.Text = "Duração Inicial de Ponto 17 (min)"
            lblPurgePt18Time.Text = "Duração Inicial de Ponto 18 (min)"
            lblPurgePt19Time.Text = "Duração Inicial de Ponto 19 (min)"
            lblPurgePt20Time.Text = "Duração Inicial de Ponto 20 (min)"
            lblBacklightPct.Text = "Porcentagem De Brilho"
            lblContrastPct.Text = "Porcentagem De Contraste"
            lblPressureSensorMin.Text = "Sensor De Pressao Min"
            lblPressureSensorMax.Text = "Sensor De Pressao Max"
            lblTemperatureOffset.Text = "Desvio De Temperatura"
            lblProcessing.Text = "Em Processo"
            lblStartTime.Text = "Tempo De Inicio:"
            lblStopTime.Text = "Tempo De Termino:"
            lblControllerTime.Text = "Data E Hora Atual:"
            lblSetDateTime.Text = "Ajustar Data/Hora:"
            lblDate.Text = "Data:"
            lblTime.Text = "Hora:"
        ElseIf MainForm.Language = 5 Then
            Me.Text = "Entluftungs Option"
            grpTimeFormat.Text = "Uhrzeitformat"
            grpDateFormat.Text = "Datumsformat"
            grpBaud.Text = "Baud Rate"
            grpParity.Text = "Paritat"
            grpLanguage.Text = "Sprache"
            grpPurgePointSetup.Text = "Leiten Anzahl Entluftungspunkte"
            grpPurgerMode.Text = "Entluftungsart"
            grpDateTime.Text = "Datum Und Uhrzeit Einstellen"
            grpUnits.Text = "Einheit"
            rbAutoMode.Text = "Automatisch"
            rbManualMode.Text = "Manuell"
            rbTimeBasedMode.Text = "Zeitgesteuert"
            grpTimeBasedTimes.Text = "Zeitgesteuert:"
            btnApply.Text = "&Anwenden"
            btnReload.Text = "&Nachladen"
            btnClose.Text = "&Schließen"
            btnSetDateTime.Text = "&Verwenden Datum/Uhrzeit Oben"
            btnSetDateTimeCurrent.Text = "&Benutzen Pc Datum/Uhrzeit"
            rbMilitary.Text = "24-Stundenformat"
            rbMONDDYY.Text = "MON/TT/JJ"
            rbDDMONYY.Text = "TT/MON/JJ"
            rbDDMMYY.Text = "TT/MM/JJ"
            rbMMDDYY.Text = "MM/TT/JJ"
            rbMetric.Text = "Metrisch"
            rbEnglish.Text = "Englisch"
            lblNumPurgePts.Text = "Anzahl Der Punkte"
            lblPurgePt1Time.Text = "Anfangslaufzeit von Punkt 1 (min)"
            lblPurgePt2Time.Text = "Anfangslaufzeit von Punkt 2 (min)"
            lblPurgePt3Time.Text = "Anfangslaufzeit von Punkt 3 (min)"
            lblPurgePt4Time.Text = "Anfangslaufzeit von Punkt 4 (min)"
            lblPurgePt5Time.Text = "Anfangslaufzeit von Punkt 5 (min)"
            lblPurgePt6Time.Text = "Anfangslaufzeit von Punkt 6 (min)"
            lblPurgePt7Time.Text = "Anfangslaufzeit von Punkt 7 (min)"
            lblPurgePt8Time.Text = "Anfangslaufzeit von Punkt 8 (min)"
            lblPurgePt9Time.Text = "Anfangslaufzeit von Punkt 9 (min)"
            lblPurgePt10Time.Text = "Anfangslaufzeit von Punkt 10 (min)"
            lblPurgePt11Time.Text = "Anfangslaufzeit von Punkt 11 (min)"
            lblPurgePt12Time.Text = "Anfangslaufzeit von Punkt 12 (min)"
            lblPurgePt13Time.Text = "Anfangslaufzeit von Punkt 13 (min)"
            lblPurgePt14Time.Text = "Anfangslaufzeit von Punkt 14 (min)"
            lblPurgePt15Time.Text = "Anfangslaufzeit von Punkt 15 (min)"
            lblPurgePt16Time.Text = "Anfangslaufzeit von Punkt 16 (min)"
            lblPurgePt17Time.Text = "Anfangslaufzeit von Punkt 17 (min)"
            lblPurgePt18Time.Text = "Anfangslaufzeit von Punkt 18 (min)"
            lblPurgePt19Time.Text = "Anfangslaufzeit von Punkt 19 (min)"
            lblPurgePt20Time.Text = "Anfangslaufzeit von Punkt 20 (min)"
            lblBacklightPct.Text = "Hintergrundbeleuchtung In Prozent"
            lblContrastPct.Text = "Kontrast In Prozent"
            lblPressureSensorMin.Text = "Drucksensor Min"
            lblPressureSensorMax.Text = "Drucksensor Max"
            lblTemperatureOffset.Text = "Temperatur-Offset"
            lblProcessing.Text = "In Bearbeitung"
            lblStartTime.Text = "Start/End Zeit Ubersicht:"
            lblStopTime.Text = "Endzeit:"
            lblControllerTime.Text = "Aktuelles Datum Und Uhrzeit:"
            lblSetDateTime.Text = "Datum/Uhrzeit Einstellen:"
            lblDate.Text = "Datum:"
            lblTime.Text = "Uhrzeit:"
        ElseIf MainForm.Language = 6 Then
            Me.Text = "放空选项"
            grpTimeFormat.Text = "时间格式"
            grpDateFormat.Text = "日期格式"
            grpBaud.Text = "Baud传输速率"
            grpParity.Text = "奇偶性"
            grpLanguage.Text = "语言"
            grpPurgePointSetup.Text = "放空点设置"
            grpPurgerMode.Text = "放空类型"
            grpDateTime.Text = "设置日期和时间"
            grpUnits.Text = "单位"
            rbAutoMode.Text = "自动"
            rbManualMode.Text = "手动"
            rbTimeBasedMode.Text = "定时"
            grpTimeBasedTimes.Text = "定时:"
            btnApply.Text = "申请"
            btnReload.Text = "重装"
            btnClose.Text = "关闭"
            btnSetDateTime.Text = "使用上面日期和时间"
            btnSetDateTimeCurrent.Text = "使用计算机的日期和时间"
            rbMilitary.Text = "24小时格式"
            rbMONDDYY.Text = "月/日/年"
            rbDDMONYY.Text = "日/月/年"
            rbDDMMYY.Text = "日/月/年"
            rbMMDDYY.Text = "月/日/年"
            rbMetric.Text = "公制"
            rbEnglish.Text = "英制"
            lblNumPurgePts.Text = "数量放空点"
            lblPurgePt1Time.Text = "放空点1初始持续时间(分钟)"
            lblPurgePt2Time.Text = "放空点2初始持续时间(分钟)"
            lblPurgePt3Time.Text = "放空点3初始持续时间(分钟)"
            lblPurgePt4Time.Text = "放空点4初始持续时间(分钟)"
            lblPurgePt5Time.Text = "放空点5初始持续时间(分钟)"
            lblPurgePt6Time.Text = "放空点6初始持续时间(分钟)"
            lblPurgePt7Time.Text = "放空点7初始持续时间(分钟)"
            lblPurgePt8Time.Text = "放空点8初始持续时间(分钟)"
            lblPurgePt9Time.Text = "放空点9初始持续时间(分钟)"
            lblPurgePt10Time.Text = "放空点10初始持续时间(分钟)"
            lblPurgePt11Time.Text = "放空点11初始持续时间(分钟)"
            lblPurgePt12Time.Text = "放空点12初始持续时间(分钟)"
            lblPurgePt13Time.Text = "放空点13初始持续时间(分钟)"
            lblPurgePt14Time.Text = "放空点14初始持续时间(分钟)"
            lblPurgePt15Time.Text = "放空点15初始持续时间(分钟)"
            lblPurgePt16Time.Text = "放空点16初始持续时间(分钟)"
            lblPurgePt17Time.Text = "放空点17初始持续时间(分钟)"
            lblPurgePt18Time.Text = "放空点18初始持续时间(分钟)"
            lblPurgePt19Time.Text = "放空点19初始持续时间(分钟)"
            lblPurgePt20Time.Text = "放空点20初始持续时间(分钟)"
            lblBacklightPct.Text = "背光百分比"
            lblContrastPct.Text = "对比百分比"
            lblPressureSensorMin.Text = "压力传感器最小值"
            lblPressureSensorMax.Text = "压力传感器最大值"
            lblTemperatureOffset.Text = "温度补偿"
            lblProcessing.Text = "在过程中"
            lblStartTime.Text = "启动时间:"
            lblStopTime.Text = "终止时间:"
            lblControllerTime.Text = "当前日期和时间:"
            lblSetDateTime.Text = "设置日期和时间:"
            lblDate.Text = "日期:"
            lblTime.Text = "时间:"
        End If
    End Sub

    Private Sub grpPurgePointSetup_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpPurgePointSetup.Enter

    End Sub

End Class
