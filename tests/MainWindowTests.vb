''' <summary>
''' Start, language and the windows opened from the main window.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Both display groups' control texts go into one array, the purge unit group first. The tests
    ''' expect 17 lines in all.
    ''' </summary>
    Private Shared Function DisplayLines(ByVal Main As RS485_V300_Purger_Interface.MainForm) As String()
        Return Main.grpPUDisplay.Controls.Cast(Of Control)().Concat(Main.grpSystemDisplay.Controls.Cast(Of Control)()).Select(Function(Line) Line.Text).ToArray()
    End Function

    <Fact>
    Public Sub StartLoadsTheSavedSettingsAndShowsPleaseConnectInTheirLanguage()
        Run(Sub()
                ' StartProgram takes saved settings as name and value pairs, which the program
                ' loads as it starts.
                Dim Main = StartProgram("PurgeLanguage", 2, "PurgeBaudRate", 19200, "PurgeParity", IO.Ports.Parity.Even, "PurgeCOM", "/dev/ttyUSB0", "PurgeRefresh", 10)
                Assert.Equal(2, Main.Language)
                Assert.Equal(19200, Main.BaudRate)
                Assert.Equal(IO.Ports.Parity.Even, Main.Parity)
                Assert.Equal("/dev/ttyUSB0", Main.COMPort)
                Assert.Equal(10, Main.RefreshRate)
                ' Language 2 puts the window's title and buttons in French.
                Assert.Equal("Interface de Purgeur RS485", Main.Text)
                Assert.Equal("Paramètres &COM", Main.btnCOMPortSettings.Text)
                Assert.Equal(17, DisplayLines(Main).Length)
                ' With no unit connected, every line shows the please-connect text of the loaded
                ' language.
                Assert.All(DisplayLines(Main), Sub(Line) Assert.Equal("Veuillez Connecter", Line))
            End Sub)
    End Sub

    <Fact>
    Public Sub WithNothingSavedTheDefaultsAreChoicesOfTheComDialog()
        Run(Sub()
                Dim Main = StartProgram()
                Assert.Equal(1, Main.Language)
                ' With no port saved, Connect starts disabled.
                Assert.False(Main.btnConnect.Enabled)
                Assert.All(DisplayLines(Main), Sub(Line) Assert.Equal("Please Connect", Line))
                Main.btnCOMPortSettings.PerformClick()
                ' The dialog's lists open on 9600, Odd and 5, the values in use when nothing is
                ' saved.
                Assert.Equal("9600", Forms.COMSettingsForm.lstBaudRate.Text)
                Assert.Equal("Odd", Forms.COMSettingsForm.lstParity.Text)
                Assert.Equal("5", Forms.COMSettingsForm.lstRefreshRate.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EveryLanguageSetsEveryTextTheFormsUse()
        Run(Sub()
                Dim Main = StartProgram()
                Dim Captions As New HashSet(Of String)
                ' Each language is set and then applied with UpdateMainLanguage before its texts
                ' are read.
                For Language As Byte = 1 To 6
                    Main.Language = Language
                    Main.UpdateMainLanguage()
                    Dim Texts() As String = {Main.TXT_PLEASECONNECT, Main.TXT_ODD, Main.TXT_EVEN, Main.TXT_NOTEST, Main.TXT_SELECTCOM,
                        Main.TXT_COMMFAILURE, Main.TXT_UNITFOUND, Main.TXT_NOCOMM, Main.TXT_COMMLOSS,
                        Main.SUN, Main.MON, Main.TUE, Main.WED, Main.THU, Main.FRI, Main.SAT, Main.DAY}
                    Assert.All(Texts, Sub(Text) Assert.False(String.IsNullOrEmpty(Text)))
                    ' Within a language the seven day names must all differ, and Odd must differ
                    ' from Even.
                    Assert.Equal(7, {Main.SUN, Main.MON, Main.TUE, Main.WED, Main.THU, Main.FRI, Main.SAT}.Distinct().Count())
                    Assert.NotEqual(Main.TXT_ODD, Main.TXT_EVEN)
                    Captions.Add(Main.Text + Main.TXT_PLEASECONNECT + Main.btnHistory.Text)
                Next
                ' Six distinct captions mean no two languages share the same title, please-connect
                ' text and History caption together.
                Assert.Equal(6, Captions.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ComPortSettingsDisablesTheMainWindowUntilItCloses()
        Run(Sub()
                Dim Main = StartProgram()
                Main.btnCOMPortSettings.PerformClick()
                Assert.True(Forms.COMSettingsForm.Visible)
                ' Closing the dialog with Close, not through a button, still gives the main window
                ' back.
                Assert.False(Main.Enabled)
                Forms.COMSettingsForm.Close()
                Assert.True(Main.Enabled)
            End Sub)
    End Sub
End Class
