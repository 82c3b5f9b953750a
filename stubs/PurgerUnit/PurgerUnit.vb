' Stand-in for the purger unit, a device: a plain console program that plays the unit on one end of
' a pseudo-terminal pair made by socat, while the program opens the other end (/dev/ttyUSB0).
'   mono PurgerUnit.exe PORT DATAFILE
' It holds the unit's variables and history records, loaded from the plain data file:
'   V number value                                   a variable, by the program's numbers
'   H week point day vents hours minutes seconds     a history record, week 0 the current week
' A request is 1, 126, a request code, ASCII characters, 13 and a checksum: every byte through the
' 13 times its 1-based position, And 255, raised by 13 when under 13. The request codes:
'   49 "1" read variable    NNN                 reply: the value, "-" first when negative
'   50 "2" write variable   NNN then the value  reply: the value now held
'   51 "3" display line     D L                 reply: the line's text; display 1 is the purge
'                                               unit's screen (lines 1-9), 2 the system display (1-8)
'   53 "5" history          WW PP D             reply: VVVHHMMSS
' A reply is 1, the data count + 48, the data, 13 and the same weighted sum through the 13, raised
' by 13 when 13 or under. A request whose checksum is wrong gets no answer. Each request is logged
' on standard output, one line each.
Module PurgerUnit
    ReadOnly Variables As New Dictionary(Of Integer, Integer)
    ReadOnly History As New Dictionary(Of String, Integer())
    ReadOnly MonthNames() As String = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}

    Sub Main(ByVal args() As String)
        For Each Line As String In IO.File.ReadAllLines(args(1))
            Dim Fields() As String = Line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If Fields.Length = 0 Then Continue For
            If Fields(0) = "V" Then Variables(CInt(Fields(1))) = CInt(Fields(2))
            If Fields(0) = "H" Then
                History(CInt(Fields(1)) & " " & CInt(Fields(2)) & " " & CInt(Fields(3))) = _
                    New Integer() {CInt(Fields(4)), CInt(Fields(5)), CInt(Fields(6)), CInt(Fields(7))}
            End If
        Next

        Dim Port As New SerialPort(args(0), 9600, Parity.None, 8, StopBits.One)
        Port.Open()
        ' Requests sent while no unit listened are stale.
        Port.DiscardInBuffer()
        Console.WriteLine("READY")
        Dim Frame As New List(Of Byte)
        Do
            Dim B As Integer = Port.ReadByte()
            If B = 1 Then Frame.Clear()
            If B = 1 Or Frame.Count > 0 Then Frame.Add(B)
            ' The checksum follows the 13; no character of the data is a 13.
            If Frame.Count >= 5 AndAlso Frame(Frame.Count - 2) = 13 Then
                Dim Reply As String = Answer(Frame)
                If Reply IsNot Nothing Then
                    Dim Bytes As New List(Of Byte) From {1, Reply.Length + 48}
                    Bytes.AddRange(Text.Encoding.ASCII.GetBytes(Reply))
                    Bytes.Add(13)
                    Dim Checksum As Integer = WeightedSum(Bytes, Bytes.Count)
                    If Checksum <= 13 Then Checksum = (Checksum + 13) And 255
                    Bytes.Add(Checksum)
                    Port.Write(Bytes.ToArray(), 0, Bytes.Count)
                End If
                Frame.Clear()
            End If
        Loop
    End Sub

    ''' <summary>
    ''' The reply's data for a whole request frame, or Nothing when it is not to be answered.
    ''' </summary>
    Function Answer(ByVal Frame As List(Of Byte)) As String
        Dim Checksum As Integer = WeightedSum(Frame, Frame.Count - 1)
        If Checksum < 13 Then Checksum += 13
        If Frame(1) <> 126 Or Frame(Frame.Count - 1) <> Checksum Then
            Console.WriteLine("BAD CHECKSUM")
            Return Nothing
        End If
        Dim Data As String = Text.Encoding.ASCII.GetString(Frame.ToArray(), 3, Frame.Count - 5)
        Select Case Frame(2)
            Case 49
                Console.WriteLine("READ " & CInt(Data))
                Return CStr(Value(CInt(Data)))
            Case 50
                Variables(CInt(Data.Substring(0, 3))) = CInt(Data.Substring(3))
                Console.WriteLine("WRITE " & CInt(Data.Substring(0, 3)) & " " & CInt(Data.Substring(3)))
                Return CStr(Value(CInt(Data.Substring(0, 3))))
            Case 51
                Console.WriteLine("DISPLAY " & Data(0) & " " & Data(1))
                ' Each line fills the display's twenty columns.
                Return DisplayLine(Val(Data(0)), Val(Data(1))).PadRight(20)
            Case 53
                Dim Key As String = CInt(Data.Substring(0, 2)) & " " & CInt(Data.Substring(2, 2)) & " " & CInt(Data.Substring(4, 1))
                Console.WriteLine("HISTORY " & Key)
                Dim Record() As Integer = New Integer() {0, 0, 0, 0}
                If History.ContainsKey(Key) Then Record = History(Key)
                Return Format(Record(0), "000") & Format(Record(1), "00") & Format(Record(2), "00") & Format(Record(3), "00")
        End Select
        Console.WriteLine("UNKNOWN REQUEST " & Frame(2))
        Return Nothing
    End Function

    Function Value(ByVal Number As Integer) As Integer
        If Variables.ContainsKey(Number) Then Return Variables(Number)
        Return 0
    End Function

    ''' <summary>
    ''' The unit's two displays, drawn from its variables.
    ''' </summary>
    Function DisplayLine(ByVal Display As Integer, ByVal Line As Integer) As String
        If Display = 2 Then
            If Line = 8 Then Return "LIGHT " & Format(Value(72), "000") & "% CONT " & Format(Value(73), "000") & "%"
            Dim Points As String = ""
            For Point As Integer = Line * 3 - 2 To Math.Min(Line * 3, Value(67))
                Points = Points & "P" & Format(Point, "00") & ":" & Format(Value(101 + Point), "00") & " "
            Next
            Return Points.TrimEnd()
        End If
        Select Case Line
            Case 1
                Return "PURGER V3.00 " & New String() {"SUN", "MON", "TUE", "WED", "THU", "FRI", "SAT"}(Value(85) Mod 7)
            Case 2
                Dim Day As String = Format(Value(86), "00"), Year As String = Format(Value(88), "00")
                Dim Month As String = MonthNames((Value(87) + 11) Mod 12)
                Dim Time As String = Format(Value(84), "00") & ":" & Format(Value(83), "00")
                If Value(65) = 1 Then
                    Time = Format((Value(84) + 11) Mod 12 + 1, "00") & ":" & Format(Value(83), "00") & IIf(Value(84) < 12, "AM", "PM")
                End If
                Select Case Value(66)
                    Case 1
                        Return Month & "/" & Day & "/" & Year & " " & Time
                    Case 2
                        Return Day & "/" & Month & "/" & Year & " " & Time
                    Case 3
                        Return Day & "/" & Format(Value(87), "00") & "/" & Year & " " & Time
                End Select
                Return Format(Value(87), "00") & "/" & Day & "/" & Year & " " & Time
            Case 3
                Return "MODE " & New String() {"AUTO", "MANUAL", "TIME BASED"}((Value(77) + 2) Mod 3)
            Case 4
                Return "POINTS " & Format(Value(67), "00")
            Case 5
                Return "PRESSURE " & Value(76) & "-" & Value(75)
            Case 6
                Return "TEMP OFFSET " & Value(74)
            Case 7
                Return "UNITS " & IIf(Value(71) = 1, "METRIC", "ENGLISH")
            Case 8
                Return "ON " & Format(Value(78), "00") & ":" & Format(Value(79), "00") & " OFF " & Format(Value(80), "00") & ":" & Format(Value(81), "00")
        End Select
        Return IIf(Value(69) = 1, "9600", "19200") & " BAUD " & IIf(Value(70) = 1, "ODD", "EVEN")
    End Function

    Function WeightedSum(ByVal Bytes As List(Of Byte), ByVal Count As Integer) As Integer
        Dim Sum As Integer = 0
        For Position As Integer = 1 To Count
            Sum = (Sum + Bytes(Position - 1) * Position) And 255
        Next
        Return Sum
    End Function
End Module
