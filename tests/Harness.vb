''' <summary>
''' Runs the program's own forms for the tests: on one UI thread, as the program runs them, from a
''' fresh start with the saved settings a test gives.
''' </summary>
Friend Module Harness
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)()
    Private Worker As Thread
    Private ReadOnly Boxes As New List(Of String())
    Private Reply As DialogResult = DialogResult.Cancel
    Friend ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))

    ''' <summary>
    ''' The program's default form instances, as its own files reach them.
    ''' </summary>
    Friend ReadOnly Property Forms As RS485_V300_Purger_Interface.My.MyProject.MyForms
        Get
            Return RS485_V300_Purger_Interface.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs the test's body on the UI thread. A message box that the body did not ask for with
    ''' Answer is cancelled and fails the test.
    ''' </summary>
    Sub Run(ByVal Body As Action)
        SyncLock Work
            If Worker Is Nothing Then
                Worker = New Thread(Sub()
                                        For Each Job As Action In Work.GetConsumingEnumerable()
                                            Job()
                                        Next
                                    End Sub)
                Worker.IsBackground = True
                Worker.SetApartmentState(ApartmentState.STA)
                Worker.Start()
            End If
        End SyncLock
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Dim Catcher As New System.Windows.Forms.Timer With {.Interval = 100}
                     AddHandler Catcher.Tick, AddressOf AnswerBoxes
                     Catcher.Start()
                     Boxes.Clear()
                     Try
                         Body()
                         If Boxes.Count > 0 Then Failure = New Exception("unexpected message box: " + String.Join(" / ", Boxes(0)))
                     Catch ex As Exception
                         Failure = ex
                     End Try
                     Catcher.Dispose()
                     Done.Set()
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Starts the program afresh with the five saved settings given (name, value pairs) and no
    ''' others.
    ''' </summary>
    Function StartProgram(ParamArray Saved() As Object) As RS485_V300_Purger_Interface.MainForm
        Using Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser
            For Each Name As String In {"PurgeLanguage", "PurgeBaudRate", "PurgeParity", "PurgeCOM", "PurgeRefresh"}
                Key.DeleteValue("Software\CYTENIA\" + Name, False)
            Next
            For Index As Integer = 0 To Saved.Length - 1 Step 2
                Key.SetValue("Software\CYTENIA\" + Saved(Index), Saved(Index + 1))
            Next
        End Using
        Return Restart()
    End Function

    ''' <summary>
    ''' Starts the program again: the windows of the run before are closed and dropped, and the
    ''' main window is shown.
    ''' </summary>
    Function Restart() As RS485_V300_Purger_Interface.MainForm
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Open IsNot Forms.MainForm Then Open.Close()
        Next
        Forms.COMSettingsForm = Nothing
        Forms.PurgerSettings = Nothing
        Forms.HistoryForm = Nothing
        Forms.MainForm = Nothing
        Forms.MainForm.Show()
        Pump(200)
        Return Forms.MainForm
    End Function

    ''' <summary>
    ''' Lets the forms' messages and timers run for a while.
    ''' </summary>
    Sub Pump(ByVal Milliseconds As Integer)
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        While Watch.ElapsedMilliseconds < Milliseconds
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Does the action and answers the message box that it shows with the button given. Hands back
    ''' the box's caption, text and buttons, or Nothing when none showed.
    ''' </summary>
    Function Answer(ByVal Button As DialogResult, ByVal Action As Action) As String()
        Boxes.Clear()
        Reply = Button
        Try
            Action()
        Finally
            Reply = DialogResult.Cancel
        End Try
        Dim Seen() As String = Boxes.FirstOrDefault()
        Boxes.Clear()
        Return Seen
    End Function

    ''' <summary>
    ''' Mono's message box is its MessageBoxForm, which keeps the text in msgbox_text.
    ''' </summary>
    Private Sub AnswerBoxes(ByVal Sender As Object, ByVal E As EventArgs)
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Open.GetType().Name = "MessageBoxForm" And Open.DialogResult = DialogResult.None Then
                Dim Text As Object = Open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Open)
                Boxes.Add({Open.Text, CStr(Text), String.Join(" ", Open.Controls.OfType(Of Button)().Select(Function(B) B.Text))})
                Open.DialogResult = Reply
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens COM Port Settings from the main window, picks the stand-in's port there, applies it
    ''' and connects, as a user does.
    ''' </summary>
    Sub ConnectToUnit()
        Forms.MainForm.btnCOMPortSettings.PerformClick()
        Forms.COMSettingsForm.lstComPort.SelectedItem = "/dev/ttyUSB0"
        Forms.COMSettingsForm.btnApply.PerformClick()
        Forms.MainForm.btnConnect.PerformClick()
    End Sub
End Module

''' <summary>
''' The stand-in unit on the far end of the pty pair, with the shipped data file and the lines
''' given after it. Its log has a line for each request it handled.
''' </summary>
Friend Class Unit
    Implements IDisposable
    Private ReadOnly Runner As Process
    Private ReadOnly Lines As New List(Of String)

    Sub New(ParamArray Data() As String)
        Dim DataFile As String = Path.GetTempFileName()
        File.WriteAllLines(DataFile, File.ReadAllLines(Path.Combine(Root, "stubs", "unit.dat")).Concat(Data))
        Dim Exe As String = Path.Combine(Root, "stubs", "PurgerUnit", "bin", "Debug", "net48", "PurgerUnit.exe")
        Runner = New Process With {.StartInfo = New ProcessStartInfo("mono", """" + Exe + """ /tmp/purger-unit """ + DataFile + """") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler Runner.OutputDataReceived, Sub(Sender, E)
                                                  SyncLock Lines
                                                      If E.Data IsNot Nothing Then Lines.Add(E.Data)
                                                  End SyncLock
                                              End Sub
        Runner.Start()
        Runner.BeginOutputReadLine()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        While Not Log.Contains("READY")
            If Watch.ElapsedMilliseconds > 30000 Then Throw New TimeoutException("the stand-in unit did not start")
            Thread.Sleep(50)
        End While
    End Sub

    ReadOnly Property Log As String()
        Get
            SyncLock Lines
                Return Lines.ToArray()
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' The writes the unit took, as "WRITE variable value".
    ''' </summary>
    ReadOnly Property Writes As String()
        Get
            Return Log.Where(Function(Line) Line.StartsWith("WRITE ")).ToArray()
        End Get
    End Property

    Sub Dispose() Implements IDisposable.Dispose
        Runner.Kill()
        Runner.WaitForExit()
    End Sub
End Class
