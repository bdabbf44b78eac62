' Device stand-in: takes the instrument's place on the other end of the serial line, so that the
' program's jobs can run with no instrument attached. It is not the instrument's firmware: it holds
' what the program writes, answers the program's queries from that, and prints every frame it
' receives as one line (bytes outside printable ASCII as <hh>).
' Usage: mono DeviceStandIn.exe PORT [NAME] [VERSION] [MODE] [USETIME] [yyMMddHHmmss]
Module DeviceStandIn

    Private ReadOnly ShiftJis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Private port As System.IO.Ports.SerialPort

    Private devName As String = "STAND-IN"
    Private devVersion As String = "1.00"
    Private devMode As String = "1"
    Private useTimeAtStart As Long = 120            ' minutes
    Private ReadOnly startedAt As Date = Date.Now

    ' VA, VF and VG hold the CH1 and CH2 values, 3 bytes each; table(channel, point) holds flow + DAC.
    Private ReadOnly held As New Dictionary(Of String, Byte()) From {
        {"VA", ShiftJis.GetBytes("000000")}, {"VF", ShiftJis.GetBytes("000000")}, {"VG", ShiftJis.GetBytes("000000")}}
    Private ReadOnly table(1, 5)() As Byte

    ' The clock runs on from the value last set; 12 digits that are no valid date are held as given.
    Private clockSetTo As Date = Date.Now
    Private clockSetAt As Date = Date.Now
    Private clockDigits As String

    Sub Main(ByVal args() As String)
        If args.Length > 1 Then devName = args(1)
        If args.Length > 2 Then devVersion = args(2)
        If args.Length > 3 Then devMode = args(3)
        If args.Length > 4 Then useTimeAtStart = Long.Parse(args(4))
        If args.Length > 5 Then SetClock(args(5))
        For channel = 0 To 1
            For point = 0 To 5
                table(channel, point) = ShiftJis.GetBytes("000000")
            Next
        Next

        port = New System.IO.Ports.SerialPort(args(0), 19200)
        port.Open()
        Console.WriteLine("listening on " & args(0))
        Dim first As Byte = CByte(port.ReadByte())
        Do
            Dim second As Byte = CByte(port.ReadByte())
            Dim length As Integer = FrameLength(ShiftJis.GetString({first, second}))
            If length = 0 Then
                ' Not the start of a frame: the first byte is dropped and the search goes on.
                Console.WriteLine("skipped " & Show({first}))
                first = second
                Continue Do
            End If
            Dim frame(length - 1) As Byte
            frame(0) = first
            frame(1) = second
            For index = 2 To length - 1
                frame(index) = CByte(port.ReadByte())
            Next
            Console.WriteLine(Show(frame))
            Answer(frame)
            first = CByte(port.ReadByte())
        Loop
    End Sub

    Private Function FrameLength(ByVal command As String) As Integer
        Select Case command
            Case "GA", "GD", "GT" : Return 3
            Case "GC" : Return 4
            Case "VE" : Return 5
            Case "VA", "VB", "VF", "VG" : Return 8
            Case "VH" : Return 9
            Case "VC" : Return 10
            Case "VI", "VT" : Return 14
            Case Else : Return 0
        End Select
    End Function

    Private Sub Answer(ByVal frame() As Byte)
        Dim command As String = ShiftJis.GetString(frame, 0, 2)
        Select Case command
            Case "GA"
                Dim useTime As Long = useTimeAtStart + CLng(Math.Floor((Date.Now - startedAt).TotalMinutes))
                Reply(frame, Fixed(devName, 8), Fixed(devVersion, 4), Fixed(devMode, 1), ShiftJis.GetBytes(useTime.ToString("D8")))
            Case "GD"
                Reply(frame, held("VA"), held("VF"), held("VG"))
            Case "GC"
                Dim channel As Integer = frame(3) - 49
                Reply(frame, Enumerable.Range(0, 6).Select(Function(point) table(channel, point)).ToArray())
            Case "GT"
                Reply(frame, ShiftJis.GetBytes(If(clockDigits, (clockSetTo + (Date.Now - clockSetAt)).ToString("yyMMddHHmmss"))))
            Case "VA", "VF", "VG"
                held(command) = frame.Skip(2).ToArray()
            Case "VC"
                table(frame(2) - 49, frame(3) - 49) = frame.Skip(4).ToArray()
            Case "VT"
                SetClock(ShiftJis.GetString(frame, 2, 12))
        End Select
    End Sub

    ' A reply starts with the command letters and the sequence byte of the query.
    Private Sub Reply(ByVal query() As Byte, ByVal ParamArray parts()() As Byte)
        Dim answer As New List(Of Byte)(query.Take(3))
        For Each part In parts
            answer.AddRange(part)
        Next
        port.Write(answer.ToArray(), 0, answer.Count)
    End Sub

    Private Function Fixed(ByVal text As String, ByVal size As Integer) As Byte()
        Dim bytes(size - 1) As Byte
        Dim encoded() As Byte = ShiftJis.GetBytes(text.PadRight(size))
        Array.Copy(encoded, bytes, size)
        Return bytes
    End Function

    Private Sub SetClock(ByVal digits As String)
        Dim valid As Boolean = Date.TryParseExact("20" & digits, "yyyyMMddHHmmss", Globalization.CultureInfo.InvariantCulture,
                                                  Globalization.DateTimeStyles.None, clockSetTo)
        clockDigits = If(valid, Nothing, digits)
        clockSetAt = Date.Now
    End Sub

    Private Function Show(ByVal bytes() As Byte) As String
        Return String.Concat(bytes.Select(Function(b) If(b >= 32 AndAlso b < 127, ChrW(b).ToString(), "<" & b.ToString("X2") & ">")))
    End Function

End Module
