''' <summary>
''' COM Port Settings' Find, Test and Apply, Connect, the live display, and the link's frames.
''' </summary>
Public Class SerialLinkTests
    <Fact>
    Public Sub FindComPortsListsTheUnitsPortAndPreselectsTheSettingsInUse()
        Run(Sub()
                ' The saved values set the rate, parity and refresh that the dialog preselects.
                Dim Main = StartProgram("PurgeBaudRate", 19200, "PurgeParity", IO.Ports.Parity.Even, "PurgeRefresh", 30)
                Main.btnCOMPortSettings.PerformClick()
                Dim Dialog = Forms.COMSettingsForm
                ' The list is cleared first, so the port must be found by Find itself.
                Dialog.lstComPort.Items.Clear()
                Dialog.btnFindCOMs.PerformClick()
                Assert.Contains("/dev/ttyUSB0", Dialog.lstComPort.Items.Cast(Of String)())
                Assert.Equal("19200", Dialog.lstBaudRate.Text)
                Assert.Equal("Even", Dialog.lstParity.Text)
                Assert.Equal("30", Dialog.lstRefreshRate.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TestFindsTheUnitOnThePortPicked()
        Using New Unit()
            Run(Sub()
                    StartProgram().btnCOMPortSettings.PerformClick()
                    Forms.COMSettingsForm.lstComPort.SelectedItem = "/dev/ttyUSB0"
                    Forms.COMSettingsForm.btnTest.PerformClick()
                    Assert.Equal("Purge Unit Found", Forms.COMSettingsForm.txtTestResults.Text)
                    ' Test leaves the main window's port closed.
                    Assert.False(Forms.MainForm.mySerialPort.IsOpen)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TestWithoutAPortShowsTheSelectComError()
        Run(Sub()
                StartProgram().btnCOMPortSettings.PerformClick()
                ' SelectedIndex -1 clears any port selected when the dialog opened.
                Forms.COMSettingsForm.lstComPort.SelectedIndex = -1
                Dim Box() As String = Answer(DialogResult.OK, Sub() Forms.COMSettingsForm.btnTest.PerformClick())
                Assert.Equal({"Communication Failure", "Please select a COM port.", "OK"}, Box)
                ' Test can be clicked again after the error.
                Assert.True(Forms.COMSettingsForm.btnTest.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub TestWithNoAnswerAsksToRetryThenShowsNoCommunication()
        Run(Sub()
                StartProgram().btnCOMPortSettings.PerformClick()
                Forms.COMSettingsForm.lstComPort.SelectedItem = "/dev/ttyUSB0"
                Dim Box() As String = Answer(DialogResult.Cancel, Sub() Forms.COMSettingsForm.btnTest.PerformClick())
                ' With no unit answering, the read asks Retry or Cancel. Cancel gives up, and the
                ' result reads No Communication.
                Assert.Equal({"Communication Failure", Forms.MainForm.TXT_COMMLOSS, "Retry Cancel"}, Box)
                Assert.Equal("No Communication", Forms.COMSettingsForm.txtTestResults.Text)
                ' The main window's COM Port Settings button stays disabled while the dialog is
                ' open.
                Assert.False(Forms.MainForm.btnCOMPortSettings.Enabled)
                ' A port found before and since removed does not open, and fails the test the same way.
                Forms.COMSettingsForm.lstComPort.Items.Add("/dev/ttyUSB9")
                Forms.COMSettingsForm.lstComPort.SelectedItem = "/dev/ttyUSB9"
                ' The result is emptied so that the next check passes only if this second test
                ' writes it.
                Forms.COMSettingsForm.txtTestResults.Text = ""
                Box = Answer(DialogResult.Cancel, Sub() Forms.COMSettingsForm.btnTest.PerformClick())
                Assert.Equal(Forms.MainForm.TXT_COMMLOSS, Box(1))
                Assert.Equal("No Communication", Forms.COMSettingsForm.txtTestResults.Text)
                ' Test can be clicked again after a failure.
                Assert.True(Forms.COMSettingsForm.btnTest.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ApplyStoresTheSettingsInTheMainWindowAndEnablesConnect()
        Run(Sub()
                Dim Main = StartProgram()
                Main.btnCOMPortSettings.PerformClick()
                Dim Dialog = Forms.COMSettingsForm
                Dialog.lstComPort.SelectedItem = "/dev/ttyUSB0"
                Dialog.lstBaudRate.SelectedItem = "19200"
                Dialog.lstParity.SelectedItem = "Even"
                Dialog.lstRefreshRate.SelectedItem = "15"
                Dialog.btnApply.PerformClick()
                ' Apply copies the four choices into the main window's fields.
                Assert.Equal({"/dev/ttyUSB0", "19200", "Even", "15"}, {Main.COMPort, CStr(Main.BaudRate), Main.Parity.ToString(), CStr(Main.RefreshRate)})
                ' With a port now chosen, Connect is enabled, the dialog closes and the main
                ' window is enabled again.
                Assert.True(Main.btnConnect.Enabled)
                Assert.True(Main.Enabled)
                Assert.False(Dialog.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectOpensThePortWithTheSettingsInUseAndStartsThePoll()
        Run(Sub()
                Dim Main = StartProgram("PurgeCOM", "/dev/ttyUSB0", "PurgeBaudRate", 19200, "PurgeParity", IO.Ports.Parity.Even, "PurgeRefresh", 10)
                Main.btnConnect.PerformClick()
                Dim Port = Main.mySerialPort
                Assert.True(Port.IsOpen)
                ' Besides the saved port, rate and parity, the port is opened with 8 data bits,
                ' one stop bit and no handshake.
                Assert.Equal({"/dev/ttyUSB0", "19200", "Even", "8", "One", "None"}, {Port.PortName, CStr(Port.BaudRate), Port.Parity.ToString(), CStr(Port.DataBits), Port.StopBits.ToString(), Port.Handshake.ToString()})
                Assert.False(Main.btnConnect.Enabled)
                Assert.True(Main.DisplayReadTimer.Enabled)
                ' The refresh of 10 seconds becomes a 10000 ms interval.
                Assert.Equal(10000, Main.DisplayReadTimer.Interval)
                ' A saved port that is not there now does not open: Connect stays, and no poll starts.
                Main = StartProgram("PurgeCOM", "/dev/ttyUSB9")
                Main.btnConnect.PerformClick()
                Assert.True(Main.btnConnect.Enabled)
                Assert.False(Main.DisplayReadTimer.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub EachTickShowsTheUnitsDisplaysButNotWhileHistoryIsOpen()
        Using Purger As New Unit()
            Run(Sub()
                    Dim Main = StartProgram()
                    ConnectToUnit()
                    ' Pumping 5.6 s lets one tick pass at the default refresh of 5 seconds.
                    Pump(5600)
                    Assert.Equal("15/DEC/26 14:25", Main.PUDisplayLine2.Text.Trim())
                    Assert.Equal("9600 BAUD ODD", Main.PUDisplayLine9.Text.Trim())
                    Assert.Equal("P01:05 P02:10 P03:15", Main.DisplayLine1.Text.Trim())
                    Assert.Equal("LIGHT 080% CONT 050%", Main.DisplayLine8.Text.Trim())
                    Dim Polls As Func(Of Integer) = Function() Purger.Log.Count(Function(Line) Line.StartsWith("DISPLAY"))
                    ' One tick sends 17 DISPLAY requests, as many as the window's display lines.
                    Assert.Equal(17, Polls())
                    Main.btnHistory.PerformClick()
                    Pump(5600)
                    ' While History is open no requests are sent. After it closes, the next tick
                    ' sends another 17, making 34 in all.
                    Assert.Equal(17, Polls())
                    Forms.HistoryForm.Close()
                    Pump(5600)
                    Assert.Equal(34, Polls())
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WriteVariableKeepsItsSignAndReadVariableReadsItBack()
        Using Purger As New Unit()
            Run(Sub()
                    Dim Main = StartProgram()
                    ConnectToUnit()
                    ' A negative value goes to the unit with its minus sign, and reading it back
                    ' gives -12 again with no error set.
                    Main.WriteVariable(74, 3, -12)
                    Assert.Equal("WRITE 74 -12", Purger.Writes.Single())
                    Assert.Equal(-12, Main.ReadVariable(74))
                    Assert.Equal(0, Main.RS485_Error)
                    ' RS485_Length is 3 after the read, the same as the length given to the write.
                    Assert.Equal(3, Main.RS485_Length)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RequestChecksumIsTheWeightedSumRaisedUnderThirteen()
        ' This peer never replies, so each read fails and only the request frames are checked.
        Using Peer As New FakeUnit(Nothing)
            Run(Sub()
                    Dim Main = StartProgram()
                    ConnectToUnit()
                    ' 1+252+147+4*48+5*54+6*54+7*13 = 1277, And 255 = 253; for "094" the sum is 1280, And 255 = 0.
                    For Each Expected In {New Byte() {1, 126, 49, 48, 54, 54, 13, 253}, New Byte() {1, 126, 49, 48, 57, 52, 13, 13}}
                        Main.CommRetry = 100
                        ' The variable number is rebuilt from bytes 3 to 5 of the expected frame,
                        ' each byte less 48 taken as a decimal digit, giving 66 and 94.
                        Answer(DialogResult.Cancel, Sub() Main.ReadVariable((Expected(3) - 48) * 100 + (Expected(4) - 48) * 10 + Expected(5) - 48))
                        ' Last() takes the newest frame, the one this read sent, because frames
                        ' from earlier reads stay in the list.
                        Assert.Equal(Expected, Peer.Requests.Last())
                    Next
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AReplyWithABadChecksumLeavesTheErrorSet()
        ' The reply "7": 1, 49, 55, 13 weighted 1 + 98 + 165 + 52 = 316, And 255 = 60.
        Dim Checksum As Byte = 60
        ' The lambda reads Checksum each time it is called, so changing the variable later changes
        ' the next reply.
        Using Peer As New FakeUnit(Function() New Byte() {1, 49, 55, 13, Checksum})
            Run(Sub()
                    Dim Main = StartProgram()
                    ConnectToUnit()
                    ' With 60, the checksum of its first four bytes, the reply is accepted, giving
                    ' 7 and no error.
                    Assert.Equal(7, Main.ReadVariable(66))
                    Assert.Equal(0, Main.RS485_Error)
                    Checksum = 61
                    Main.CommRetry = 100
                    ' With 61 the reply is rejected. The read asks Retry or Cancel, returns 0 on
                    ' Cancel, and leaves RS485_Error at 1.
                    Assert.Equal("Retry Cancel", Answer(DialogResult.Cancel, Sub() Assert.Equal(0, Main.ReadVariable(66)))(2))
                    Assert.Equal(1, Main.RS485_Error)
                End Sub)
        End Using
    End Sub
End Class

''' <summary>
''' A peer on the unit's end of the pty pair that keeps each request frame it gets and answers it
''' with the bytes given, if any.
''' </summary>
Friend Class FakeUnit
    Implements IDisposable
    ''' <summary>
    ''' This is the peer's end of the pty pair, opened at 9600.
    ''' </summary>
    Private ReadOnly Port As New IO.Ports.SerialPort("/tmp/purger-unit", 9600)
    ''' <summary>
    ''' The request frames received so far. They are guarded by SyncLock because the listener thread
    ''' adds to them while the test thread reads them.
    ''' </summary>
    Private ReadOnly Frames As New List(Of Byte())
    Private ReadOnly Listener As Thread

    Sub New(ByVal Reply As Func(Of Byte()))
        Port.Open()
        ' Bytes waiting from before the peer opened are dropped, so the first frame starts clean.
        Port.DiscardInBuffer()
        Listener = New Thread(Sub()
                                  Dim Frame As New List(Of Byte)
                                  Try
                                      Do
                                          ' ReadByte waits for the next byte. Any exception, such
                                          ' as one from the port closing, lands in the empty Catch
                                          ' and ends the loop.
                                          Frame.Add(Port.ReadByte())
                                          ' A frame ends one byte after a 13, so the checksum that
                                          ' follows the 13 is kept. For 1, 126, 49, 48, 54, 54,
                                          ' 13, 253 the frame closes on 253.
                                          If Frame.Count >= 2 AndAlso Frame(Frame.Count - 2) = 13 Then
                                              SyncLock Frames
                                                  Frames.Add(Frame.ToArray())
                                              End SyncLock
                                              ' Reply is called once per frame and exactly 5 of
                                              ' its bytes are written. A shorter array makes Write
                                              ' throw, which ends the listener.
                                              If Reply IsNot Nothing Then Port.Write(Reply(), 0, 5)
                                              Frame.Clear()
                                          End If
                                      Loop
                                  Catch ex As Exception
                                  End Try
                              End Sub)
        ' As a background thread, the listener does not keep the test process alive.
        Listener.IsBackground = True
        Listener.Start()
    End Sub

    ''' <summary>
    ''' Returns a copy of the frames taken under the lock, so callers can enumerate it while more
    ''' frames arrive.
    ''' </summary>
    ReadOnly Property Requests As Byte()()
        Get
            SyncLock Frames
                Return Frames.ToArray()
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Only the port is closed here. The listener stops once its pending read fails.
    ''' </summary>
    Sub Dispose() Implements IDisposable.Dispose
        Port.Close()
    End Sub
End Class
