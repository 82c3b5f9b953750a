Public Class MainForm
    ''' <summary>
    ''' The settings in use: language 1 to 6, link speed, parity, port name and the display refresh
    ''' rate in seconds. They are loaded from the registry at start, where PurgerSettings saves them.
    ''' </summary>
    Public Language As Byte
    Public BaudRate As Integer
    Public Parity As System.IO.Ports.Parity
    Public COMPort As String
    Public RefreshRate As Integer
    ''' <summary>
    ''' Variable 71 as last read: 1 metric, 2 English.
    ''' </summary>
    Public TempScale As Byte
    ''' <summary>
    ''' The link state shared with the other forms. Callers preset RS485_Error to 1 and only a good
    ''' reply clears it; RS485_Length is the data count of the last reply; CommRetry counts the
    ''' failures in a row and is reset by a good reply.
    ''' </summary>
    Public RS485_Error As Byte
    Public RS485_Length As Integer
    Public CommRetry As Integer
    ''' <summary>
    ''' True while no display poll is under way, so a DisplayReadTimer tick never starts a second
    ''' one.
    ''' </summary>
    Public TimerComplete As Boolean = True

    ''' <summary>
    ''' Texts set by UpdateMainLanguage and shown by every form.
    ''' </summary>
    Public TXT_PLEASECONNECT As String, TXT_ODD As String, TXT_EVEN As String, TXT_NOTEST As String, _
        TXT_SELECTCOM As String, TXT_COMMFAILURE As String, TXT_UNITFOUND As String, TXT_NOCOMM As String, _
        TXT_COMMLOSS As String
    Public SUN As String, MON As String, TUE As String, WED As String, THU As String, FRI As String, _
        SAT As String, DAY As String

    ''' <summary>
    ''' Request codes: the character after 1, 126 in a request frame. History (53) is sent by
    ''' HistoryForm.ReadHistory.
    ''' </summary>
    Private Const CMD_READVARIABLE As Byte = 49
    Private Const CMD_WRITEVARIABLE As Byte = 50
    Private Const CMD_DISPLAYLINE As Byte = 51

#Region "Form Stuff"
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same value names that PurgerSettings' Apply writes; the defaults are choices the
        ' dialogs offer.
        Language = My.Computer.Registry.CurrentUser.GetValue("Software\CYTENIA\PurgeLanguage", 1)
        BaudRate = My.Computer.Registry.CurrentUser.GetValue("Software\CYTENIA\PurgeBaudRate", 9600)
        Parity = [Enum].Parse(GetType(System.IO.Ports.Parity), My.Computer.Registry.CurrentUser.GetValue("Software\CYTENIA\PurgeParity", "Odd"))
        COMPort = My.Computer.Registry.CurrentUser.GetValue("Software\CYTENIA\PurgeCOM", "")
        RefreshRate = My.Computer.Registry.CurrentUser.GetValue("Software\CYTENIA\PurgeRefresh", 5)

        ' Connect needs a port: one saved from an earlier run, or one applied in COM Port Settings.
        btnConnect.Enabled = Not String.IsNullOrEmpty(COMPort)
        UpdateMainLanguage()
        For Display As Integer = 1 To 2
            For Each Line As Label In DisplayLabels(Display)
                Line.Text = TXT_PLEASECONNECT
            Next
        Next
    End Sub

    ''' <summary>
    ''' Each window opened from here enables the main window again when it closes. The windows that
    ''' read the unit as they open start with no failures counted, as each exchange a user starts
    ''' does, so a Cancel at an earlier communication-loss prompt does not skip their reads.
    ''' </summary>
    Private Sub btnCOMPortSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCOMPortSettings.Click
        Me.Enabled = False
        COMSettingsForm.Show()
    End Sub

    Private Sub btnPurgerSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurgerSettings.Click
        Me.Enabled = False
        CommRetry = 0
        PurgerSettings.Show()
        ' GetCurrentValues enables the window again once every value is read.
        PurgerSettings.Enabled = False
        PurgerSettings.UpdateLanguage()
        PurgerSettings.GetCurrentValues()
    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Me.Enabled = False
        CommRetry = 0
        HistoryForm.Show()
    End Sub

    ''' <summary>
    ''' Opens the port with the settings in use, as PurgerSettings.ResetCOMPort does, and starts
    ''' the display poll.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        mySerialPort.Close()
        mySerialPort.PortName = COMPort
        mySerialPort.BaudRate = BaudRate
        mySerialPort.Parity = Parity
        mySerialPort.StopBits = System.IO.Ports.StopBits.One
        mySerialPort.DataBits = 8
        mySerialPort.Handshake = System.IO.Ports.Handshake.None
        mySerialPort.WriteBufferSize = 64
        Try
            mySerialPort.Open()
        Catch ex As Exception
            ' A busy or removed port: Connect stays enabled and no poll starts.
            Return
        End Try
        CommRetry = 0
        btnConnect.Enabled = False

        TimerComplete = True
        DisplayReadTimer.Interval = RefreshRate * 1000
        DisplayReadTimer.Enabled = True
        DisplayReadTimer.Start()
    End Sub

    ''' <summary>
    ''' Reads both displays of the unit line by line. No poll runs while another is under way, nor
    ''' while a window opened from here keeps the main window disabled.
    ''' </summary>
    Private Sub DisplayReadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayReadTimer.Tick
        If TimerComplete = True And Me.Enabled = True Then
            TimerComplete = False
            For Display As Integer = 1 To 2
                Dim Lines() As Label = DisplayLabels(Display)
                For Line As Integer = 1 To Lines.Length
                    Dim Reply As String = RS485Request(CMD_DISPLAYLINE, CStr(Display) + CStr(Line))
                    If RS485_Error = 0 Then Lines(Line - 1).Text = Reply
                Next
            Next
            PaintMain()
            TimerComplete = True
        End If
    End Sub

    ''' <summary>
    ''' Display 1 is the purge unit's screen, display 2 the system display.
    ''' </summary>
    Private Function DisplayLabels(ByVal Display As Integer) As Label()
        If Display = 1 Then
            Return New Label() {PUDisplayLine1, PUDisplayLine2, PUDisplayLine3, PUDisplayLine4, PUDisplayLine5, _
                PUDisplayLine6, PUDisplayLine7, PUDisplayLine8, PUDisplayLine9}
        End If
        Return New Label() {DisplayLine1, DisplayLine2, DisplayLine3, DisplayLine4, DisplayLine5, _
            DisplayLine6, DisplayLine7, DisplayLine8}
    End Function

    Public Sub PaintMain()
        Me.Refresh()
    End Sub
#End Region

#Region "Read Data"
    ''' <summary>
    ''' Reads variable N. The reply carries its digits, with a leading minus sign for a negative
    ''' value such as the temperature offset; nothing good gives 0 with RS485_Error left at 1.
    ''' </summary>
    Public Function ReadVariable(ByVal Variable As Integer) As Integer
        Return Val(RS485Request(CMD_READVARIABLE, Format(Variable, "000")))
    End Function

    ''' <summary>
    ''' Writes the value as that many characters; a negative value gives up its first digit to the
    ''' sign, so -5 in three digits is sent as "-05".
    ''' </summary>
    Public Sub WriteVariable(ByVal Variable As Integer, ByVal Digits As Integer, ByVal Value As Integer)
        Dim Characters As String = Format(Math.Abs(Value), New String("0"c, Digits))
        If Value < 0 Then Characters = "-" + Characters.Substring(Characters.Length - Digits + 1)
        RS485Request(CMD_WRITEVARIABLE, Format(Variable, "000") + Characters)
    End Sub

    ''' <summary>
    ''' Sends 1, 126, the request code, the data characters, 13 and the checksum, and retries until a
    ''' good reply comes, as HistoryForm.ReadHistory does: after more than 100 failures in a row it
    ''' asks to retry or cancel. Returns the reply's data characters.
    ''' </summary>
    Private Function RS485Request(ByVal Command As Byte, ByVal Data As String) As String
        Dim Reply As String = ""
        RS485_Error = 1
        While RS485_Error <> 0 And CommRetry <= 100
            If mySerialPort.IsOpen Then
                ' Bytes left over are dropped, since the reply's weights count from the buffer's start.
                mySerialPort.DiscardInBuffer()
                Dim Frame As New List(Of Byte) From {1, 126, Command}
                Frame.AddRange(System.Text.Encoding.ASCII.GetBytes(Data))
                Frame.Add(13)
                Dim Checksum As Integer = WeightedSum(Frame, Frame.Count)
                If Checksum < 13 Then Checksum += 13
                Frame.Add(Checksum)
                mySerialPort.Write(Frame.ToArray(), 0, Frame.Count)
                Reply = GetRS485Reply()
            End If
            If RS485_Error = 1 Then
                CommRetry += 1
            Else
                CommRetry = 0
            End If
            If CommRetry > 100 Then
                Dim DR As DialogResult = MessageBox.Show(TXT_COMMLOSS, TXT_COMMFAILURE, MessageBoxButtons.RetryCancel, MessageBoxIcon.Hand)
                If DR = System.Windows.Forms.DialogResult.Retry Then
                    CommRetry = 0
                End If
            End If
        End While
        Return Reply
    End Function

    ''' <summary>
    ''' Waits up to 500 ms for 1, a length character (count + 48), the data, 13 and the checksum:
    ''' every byte through the 13 times its position from the buffer's first byte, And 255, and
    ''' raised by 13 when 13 or under, as GetRS485Data checks it. Only a whole good frame clears
    ''' RS485_Error.
    ''' </summary>
    Private Function GetRS485Reply() As String
        Dim Buffer As New List(Of Byte)
        Dim Waited As Stopwatch = Stopwatch.StartNew()
        Do
            While mySerialPort.BytesToRead > 0
                Buffer.Add(mySerialPort.ReadByte())
            End While
            Dim Start As Integer = Buffer.IndexOf(1)
            If Start >= 0 And Buffer.Count > Start + 1 Then
                RS485_Length = Buffer(Start + 1) - 48
                Dim Last As Integer = Start + 2 + RS485_Length
                If RS485_Length < 1 Then Return ""
                If Buffer.Count > Last + 1 Then
                    Dim Checksum As Integer = WeightedSum(Buffer, Last + 1)
                    If Checksum <= 13 Then Checksum = (Checksum + 13) And 255
                    If Buffer(Last) <> 13 Or Buffer(Last + 1) <> Checksum Then Return ""
                    RS485_Error = 0
                    Return System.Text.Encoding.ASCII.GetString(Buffer.ToArray(), Start + 2, RS485_Length)
                End If
            End If
            Threading.Thread.Sleep(5)
        Loop While Waited.ElapsedMilliseconds < 500
        Return ""
    End Function

    ''' <summary>
    ''' The sum of the first Count bytes, each times its 1-based position, And 255.
    ''' </summary>
    Private Function WeightedSum(ByVal Bytes As List(Of Byte), ByVal Count As Integer) As Integer
        Dim Sum As Integer = 0
        For Position As Integer = 1 To Count
            Sum = (Sum + Bytes(Position - 1) * Position) And 255
        Next
        Return Sum
    End Function
#End Region

#Region "Language"
    ''' <summary>
    ''' Sets the main window's captions and the texts the other forms show, for Language 1 to 6
    ''' (English, French, Spanish, Portuguese, German, Chinese). Any other value leaves them as
    ''' they are.
    ''' </summary>
    Public Sub UpdateMainLanguage()
        If Language = 1 Then
            Me.Text = "RS485 Purger Interface"
            grpPUDisplay.Text = "Purge Unit Display"
            grpSystemDisplay.Text = "System Display"
            btnCOMPortSettings.Text = "&COM Port Settings"
            btnConnect.Text = "C&onnect"
            btnPurgerSettings.Text = "&Purger Settings"
            btnHistory.Text = "&History"
            TXT_PLEASECONNECT = "Please Connect"
            TXT_ODD = "Odd"
            TXT_EVEN = "Even"
            TXT_NOTEST = "No Test Performed"
            TXT_SELECTCOM = "Please select a COM port."
            TXT_COMMFAILURE = "Communication Failure"
            TXT_UNITFOUND = "Purge Unit Found"
            TXT_NOCOMM = "No Communication"
            TXT_COMMLOSS = "Communication with the purge unit is lost. Check the connection and retry."
            SUN = "SUN"
            MON = "MON"
            TUE = "TUE"
            WED = "WED"
            THU = "THU"
            FRI = "FRI"
            SAT = "SAT"
            DAY = "DAY"
        ElseIf Language = 2 Then
            Me.Text = "Interface de Purgeur RS485"
            grpPUDisplay.Text = "Affichage de L`Unité de Purge"
            grpSystemDisplay.Text = "Affichage du Système"
            btnCOMPortSettings.Text = "Paramètres &COM"
            btnConnect.Text = "C&onnecter"
            btnPurgerSettings.Text = "Option De &Purge"
            btnHistory.Text = "&Historique"
            TXT_PLEASECONNECT = "Veuillez Connecter"
            TXT_ODD = "Impaire"
            TXT_EVEN = "Paire"
            TXT_NOTEST = "Aucun Essai Effectué"
            TXT_SELECTCOM = "Veuillez sélectionner un port COM."
            TXT_COMMFAILURE = "Échec de Communication"
            TXT_UNITFOUND = "Unité de Purge Trouvée"
            TXT_NOCOMM = "Pas de Communication"
            TXT_COMMLOSS = "La communication avec l`unité de purge est perdue. Vérifiez la connexion et réessayez."
            SUN = "DIM"
            MON = "LUN"
            TUE = "MAR"
            WED = "MER"
            THU = "JEU"
            FRI = "VEN"
            SAT = "SAM"
            DAY = "JOUR"
        ElseIf Language = 3 Then
            Me.Text = "Interfaz de Purgador RS485"
            grpPUDisplay.Text = "Pantalla de la Unidad de Purga"
            grpSystemDisplay.Text = "Pantalla del Sistema"
            btnCOMPortSettings.Text = "Ajustes &COM"
            btnConnect.Text = "C&onectar"
            btnPurgerSettings.Text = "Opciones De &Purga"
            btnHistory.Text = "&Historial"
            TXT_PLEASECONNECT = "Por Favor Conecte"
            TXT_ODD = "Impar"
            TXT_EVEN = "Par"
            TXT_NOTEST = "Ninguna Prueba Realizada"
            TXT_SELECTCOM = "Seleccione un puerto COM."
            TXT_COMMFAILURE = "Fallo de Comunicación"
            TXT_UNITFOUND = "Unidad de Purga Encontrada"
            TXT_NOCOMM = "Sin Comunicación"
            TXT_COMMLOSS = "Se perdió la comunicación con la unidad de purga. Revise la conexión y reintente."
            SUN = "DOM"
            MON = "LUN"
            TUE = "MAR"
            WED = "MIE"
            THU = "JUE"
            FRI = "VIE"
            SAT = "SAB"
            DAY = "DIA"
        ElseIf Language = 4 Then
            Me.Text = "Interface do Purgador RS485"
            grpPUDisplay.Text = "Visor da Unidade de Purga"
            grpSystemDisplay.Text = "Visor do Sistema"
            btnCOMPortSettings.Text = "Configurações &COM"
            btnConnect.Text = "C&onectar"
            btnPurgerSettings.Text = "Opcoes De &Purgador"
            btnHistory.Text = "&Historico"
            TXT_PLEASECONNECT = "Por Favor Conecte"
            TXT_ODD = "Ímpar"
            TXT_EVEN = "Par"
            TXT_NOTEST = "Nenhum Teste Realizado"
            TXT_SELECTCOM = "Selecione uma porta COM."
            TXT_COMMFAILURE = "Falha de Comunicação"
            TXT_UNITFOUND = "Unidade de Purga Encontrada"
            TXT_NOCOMM = "Sem Comunicação"
            TXT_COMMLOSS = "A comunicação com a unidade de purga foi perdida. Verifique a conexão e tente novamente."
            SUN = "DOM"
            MON = "SEG"
            TUE = "TER"
            WED = "QUA"
            THU = "QUI"
            FRI = "SEX"
            SAT = "SAB"
            DAY = "DIA"
        ElseIf Language = 5 Then
            Me.Text = "RS485 Entlüfter-Schnittstelle"
            grpPUDisplay.Text = "Anzeige der Entlüftungseinheit"
            grpSystemDisplay.Text = "Systemanzeige"
            btnCOMPortSettings.Text = "&COM-Einstellungen"
            btnConnect.Text = "&Verbinden"
            btnPurgerSettings.Text = "&Entluftungs Option"
            btnHistory.Text = "&Historie"
            TXT_PLEASECONNECT = "Bitte Verbinden"
            TXT_ODD = "Ungerade"
            TXT_EVEN = "Gerade"
            TXT_NOTEST = "Kein Test Durchgeführt"
            TXT_SELECTCOM = "Bitte wählen Sie einen COM-Port."
            TXT_COMMFAILURE = "Kommunikationsfehler"
            TXT_UNITFOUND = "Entlüftungseinheit Gefunden"
            TXT_NOCOMM = "Keine Kommunikation"
            TXT_COMMLOSS = "Die Verbindung zur Entlüftungseinheit ist unterbrochen. Prüfen Sie die Verbindung und wiederholen Sie."
            SUN = "SO"
            MON = "MO"
            TUE = "DI"
            WED = "MI"
            THU = "DO"
            FRI = "FR"
            SAT = "SA"
            DAY = "TAG"
        ElseIf Language = 6 Then
            Me.Text = "RS485放空器接口"
            grpPUDisplay.Text = "放空单元显示"
            grpSystemDisplay.Text = "系统显示"
            ' The Chinese captions have no & access keys, as in the other forms.
            btnCOMPortSettings.Text = "COM端口设置"
            btnConnect.Text = "连接"
            btnPurgerSettings.Text = "放空选项"
            btnHistory.Text = "历史记录"
            TXT_PLEASECONNECT = "请连接"
            TXT_ODD = "奇"
            TXT_EVEN = "偶"
            TXT_NOTEST = "未进行测试"
            TXT_SELECTCOM = "请选择COM端口。"
            TXT_COMMFAILURE = "通讯故障"
            TXT_UNITFOUND = "找到放空单元"
            TXT_NOCOMM = "无通讯"
            TXT_COMMLOSS = "与放空单元的通讯中断。请检查连接后重试。"
            SUN = "周日"
            MON = "周一"
            TUE = "周二"
            WED = "周三"
            THU = "周四"
            FRI = "周五"
            SAT = "周六"
            DAY = "日"
        End If
    End Sub
#End Region

End Class
