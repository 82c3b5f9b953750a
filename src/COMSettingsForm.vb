Imports System.IO.Ports

Public Class COMSettingsForm

    Private Sub GetCOMPorts()
        Dim Port() As String
        Dim avlPort As String

        ' lstComPort is Sorted, so names order as text, for example COM10 before COM2. With no
        ' ports the list stays empty and Test shows the select-port error.
        Port = SerialPort.GetPortNames
        lstComPort.Items.Clear()        'Clear out all the entries in the listbox
        'Populates the combo box
        For Each avlPort In Port
            lstComPort.Items.Add(avlPort)       'Populate list box with COM ports
        Next
        'Set the default to the first item in list
        If lstComPort.Items.Count > 0 Then
            ' Defaults to the first sorted port, not to MainForm.COMPort.
            lstComPort.SelectedIndex = 0
        End If
        'Set the Baud Rate
        If MainForm.BaudRate = 19200 Then
            ' Any baud rate other than 19200 selects 9600.
            lstBaudRate.SelectedIndex = 1
        Else
            lstBaudRate.SelectedIndex = 0
        End If
        'Set the Parity
        If MainForm.Parity = Parity.Even Then
            lstParity.SelectedIndex = 1
        Else
            lstParity.SelectedIndex = 0
        End If
        'Set the refersh rate
        Select Case MainForm.RefreshRate
            ' There is no Case Else, so any other rate leaves the current selection, or none on
            ' first load.
            Case 5
                lstRefreshRate.SelectedIndex = 0
            Case 10
                lstRefreshRate.SelectedIndex = 1
            Case 15
                lstRefreshRate.SelectedIndex = 2
            Case 30
                lstRefreshRate.SelectedIndex = 3
            Case 60
                lstRefreshRate.SelectedIndex = 4
        End Select

    End Sub

    Private Sub btnFindCOMs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCOMs.Click
        'Find the COM Ports
        GetCOMPorts()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        'Close the Window and going to apply the changes

        MainForm.BaudRate = lstBaudRate.Text
        ' Empty when no port is selected.
        MainForm.COMPort = lstComPort.Text

        'Set the Parity
        If lstParity.Text = MainForm.TXT_EVEN Then
            MainForm.Parity = Parity.Even
        Else
            MainForm.Parity = Parity.Odd
        End If
        'Set the refersh rate
        MainForm.RefreshRate = lstRefreshRate.Text

        'Close the window
        Me.Close()

        ' Close raises FormClosing first, so MainForm is already enabled when this runs.
        MainForm.btnConnect.Enabled = True       'Turn on the connect button
    End Sub

    ''' <summary>
    ''' Runs on every close, including the title bar close, so MainForm is re-enabled even without
    ''' Apply.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MainForm.Enabled = True  'As the form is closing enable the main form
        MainForm.Show()
    End Sub

    Private Sub COMSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Languages 1 to 6 are handled; any other value keeps the designer's English text.
        If MainForm.Language = 1 Then
            Me.Text = "COM Settings"
            lblHeader.Text = "COM Port Settings"
            lblComFound.Text = "Please select the Interface COM Port:"
            lblBaudRate.Text = "Please select the Baud Rate:"
            lblParity.Text = "Please select Parity:"
            lblRefreshRate.Text = "Please select Screen Refresh Rate:"
            lblSeconds.Text = "Seconds"
            lblTestResults.Text = "Test Results:"
            btnFindCOMs.Text = "&Find COM Ports"
            btnApply.Text = "&Apply"
            btnTest.Text = "&Test"
        ElseIf MainForm.Language = 2 Then
            Me.Text = "Paramètres COM"
            lblHeader.Text = "Paramètres du Port COM"
            lblComFound.Text = "Sélectionner le Port Interface COM:"
            lblBaudRate.Text = "Sélectionner la Taux Baud:"
            lblParity.Text = "Sélectionner la Parité:"
            lblRefreshRate.Text = "Sélectionnez un Taux de Rafraîchissement de L'écran:"
            lblSeconds.Text = "Secondes"
            lblTestResults.Text = "Résultats Des Essais:"
            btnFindCOMs.Text = "&Trouver Ports COM"
            btnApply.Text = "&Appliquer"
            btnTest.Text = "&Test"
        ElseIf MainForm.Language = 3 Then
            Me.Text = "Ajustes COM"
            lblHeader.Text = "Configuración de Puerto COM"
            lblComFound.Text = "Seleccione el Puerto de Interfaz COM:"
            lblBaudRate.Text = "Seleccione el Baudios"
            lblParity.Text = "Seleccione la Paridad:"
            lblRefreshRate.Text = "Seleccione Tasa de Refresco de la Pantalla:"
            lblSeconds.Text = "Segundos"
            lblTestResults.Text = "Resultados de la Prueba:"
            btnFindCOMs.Text = "&Encuentre Puertos COM"
            btnApply.Text = "&Aplicar"
            btnTest.Text = "&Prueba"
        ElseIf MainForm.Language = 4 Then
            Me.Text = "Configurações COM"
            lblHeader.Text = "Configurações de Porta COM"
            lblComFound.Text = "Selecione a Porta de Interface COM:"
            lblBaudRate.Text = "Seleccione a Taxa de Transmissão:"
            lblParity.Text = "Seleção da Paridade:"
            lblRefreshRate.Text = "Selecionar a Taxa de Atualização da Tela:"
            lblSeconds.Text = "Segundos"
            lblTestResults.Text = "Resultados do Teste:"
            btnFindCOMs.Text = "&Localizar Portas COM"
            btnApply.Text = "&Aplicar"
            btnTest.Text = "&Teste"
        ElseIf MainForm.Language = 5 Then
            Me.Text = "COM-Einstellungen"
            lblHeader.Text = "COM-Port-Einstellungen"
            lblComFound.Text = "Wählen Sie die Schnittstelle COM-Port:"
            lblBaudRate.Text = "Wählen Sie die Baud-Rate:"
            lblParity.Text = "Wählen Parität:"
            lblRefreshRate.Text = "Wählen Bildwiederholfrequenz:"
            lblSeconds.Text = "Sekunden"
            lblTestResults.Text = "Testergebnisse:"
            btnFindCOMs.Text = "&Finden Sie COM-Ports"
            btnApply.Text = "&Anwenden"
            btnTest.Text = "&Test"
        ElseIf MainForm.Language = 6 Then
            Me.Text = "COM设置"
            lblHeader.Text = "COM端口设置"
            lblComFound.Text = "选择接口的COM端口："
            lblBaudRate.Text = "选择波特率："
            lblParity.Text = "选择奇偶校验："
            lblRefreshRate.Text = "选择屏幕刷新率："
            lblSeconds.Text = "秒"
            lblTestResults.Text = "测试结果："
            ' The Chinese captions have no & access keys.
            btnFindCOMs.Text = "查找COM端口"
            btnApply.Text = "申请"
            btnTest.Text = "测试"
        End If

        'Populate the poarity list, so they can  be translated
        lstParity.Items.Clear()
        ' Odd is index 0 and Even is index 1. Apply and Test compare the text with TXT_EVEN, so
        ' any other text becomes Odd.
        lstParity.Items.AddRange(New Object() {MainForm.TXT_ODD, MainForm.TXT_EVEN})

        txtTestResults.Text = MainForm.TXT_NOTEST            'Set the test results

        ' Must run after the parity list is refilled, because it sets lstParity.SelectedIndex and
        ' Items.Clear would drop that selection.
        Call GetCOMPorts()     'Find all the Com Ports
    End Sub

    ''' <summary>
    ''' The test opens the shared MainForm port directly and saves nothing to MainForm settings;
    ''' only Apply does that. A port that cannot be opened fails the test as a unit that does not
    ''' answer does.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        'Do not let then click again
        btnTest.Enabled = False

        'If no port selected then show error
        If String.IsNullOrEmpty(lstComPort.Text) Then
            MessageBox.Show(MainForm.TXT_SELECTCOM, MainForm.TXT_COMMFAILURE, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MainForm.CommRetry = 0         'Do not allow retries
            txtTestResults.Text = " "            'Empty the results
            'Close the serial port
            MainForm.mySerialPort.Close()
            'Set the port name from COM settings
            MainForm.mySerialPort.PortName = lstComPort.Text
            'Set the Baud Rate
            MainForm.mySerialPort.BaudRate = lstBaudRate.Text
            'Set the Parity
            If lstParity.Text = MainForm.TXT_EVEN Then
                MainForm.mySerialPort.Parity = Parity.Even
            Else
                MainForm.mySerialPort.Parity = Parity.Odd
            End If
            ' Only port, baud and parity come from this dialog; 8 data bits, one stop bit and no
            ' handshake are fixed.
            MainForm.mySerialPort.StopBits = StopBits.One
            MainForm.mySerialPort.DataBits = 8
            MainForm.mySerialPort.Handshake = Handshake.None
            MainForm.mySerialPort.WriteBufferSize = 64
            'Opens the serial port
            Try
                MainForm.mySerialPort.Open()
            Catch ex As Exception
                ' A busy or removed port stays closed, so the read below fails.
            End Try
            ' Preset to an error so the test passes only if ReadVariable(66) clears RS485_Error to
            ' 0.
            MainForm.RS485_Error = 1             'Set an error
            MainForm.ReadVariable(66)            'Test by reading the date format
            If MainForm.RS485_Error = 0 Then
                txtTestResults.Text = MainForm.TXT_UNITFOUND
            Else
                ' A failed test disables the main COM settings and Connect buttons, and a later
                ' successful test does not re-enable them.
                txtTestResults.Text = MainForm.TXT_NOCOMM  'No comms
                MainForm.btnCOMPortSettings.Enabled = False    'Turn off the COM port settings button
                MainForm.btnConnect.Enabled = False       'Turn off the connect button
            End If
            ' Forces the label to repaint now, while this handler is still running on the UI
            ' thread.
            txtTestResults.Refresh()

            ' Closed again so the port is not held open after the test.
            MainForm.mySerialPort.Close()     'Close the Serial Port
        End If
        btnTest.Enabled = True
    End Sub

    Private Sub lstParity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstParity.SelectedIndexChanged

    End Sub

End Class
