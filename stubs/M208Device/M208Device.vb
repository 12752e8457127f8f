''' <summary>
''' Stand-in for the M208 measuring amplifier, a device that can't be had here. It opens its end of
''' a pseudo-terminal pair (stubs/m208-device.sh makes the pair with socat) and answers the commands
''' of the M208 library in the layouts the library and the program slice, from state it keeps per
''' device and per channel. Devices 1..n have 8 channels each (device d: channels 8d-7..8d);
''' channels 1 and 2 of every device carry TEDS.
''' Usage: mono M208Device.exe PORT [SERIAL ...]   (default serials 123456 234567)
''' </summary>
Module M208Device

    Class Device
        Public Serial As Integer
        Public Name As String           ' 20 characters, space padded
        Public Baud As Char = "0"c      ' B: 0 19200, 1 38400, 2 57600, 3 115200
        Public Keylock As Char = "0"c   ' K
        Public Modus As Char = "0"c     ' P: 0 RMS, 1 PEAK
        Public Rotating As Char = "0"c  ' R gives 0 (rotating display), C gives the local channel 1-8
        Public Beeper As Char = "1"c    ' Z
        Public OllSensor As Char = "5"c ' J, first digit (0 means 10)
        Public OllOutput As Char = "0"c ' J, second digit
        Public Temperature As Integer
        Public CalData As String        ' D: 48 tokens
    End Class

    Class Channel
        Public Gain As Char = "0"c             ' G: 0-3 = 0/20/40/60 dB
        Public Sensitivity As String = "0.1000" ' S: 6 characters as sent
        Public Measurement As Char = "1"c      ' M
        Public Iepe As Char = "0"c             ' I
        Public Unit As Char = "0"c             ' U: 0 V, 1 m/s², 2 N, 3 Pa, 4 kPa
        Public Highpass As Char = "0"c         ' H
        Public Alarm As Char = "0"c            ' O
        Public Threshold As String = "5.000"   ' L: 5 characters as sent
        Public LowpassCode As Char = "4"c      ' upper band edge, 10 kHz
        Public HighpassCode As Char = "4"c     ' lower band edge, 100 Hz
        Public Teds As Boolean
        Public Rom, App, Eep As String         ' TEDS lines answered by T, App and Eep written by E
    End Class

    ' Sensitivity unit (X, 7 characters) and value unit (V) per display unit; ^ stands for ², @ for µ.
    ReadOnly SensitivityUnits() As String = {"", "mV/ms^2", "mV/N", "mV/Pa", "mV/kPa"}
    ReadOnly ValueUnits() As String = {"V", "m/s^", "N", "Pa", "kPa"}

    ReadOnly Devices As New List(Of Device)
    ReadOnly Channels As New List(Of Channel)

    ' Faults a test can set at start: $M208_BUSY lists the command letters answered with BUSY (a
    ' device busy with them), $M208_SHORTED the channels whose IEPE sensor line is shorted.
    ReadOnly Busy As String = If(Environment.GetEnvironmentVariable("M208_BUSY"), "")
    ReadOnly Shorted() As String = Split(If(Environment.GetEnvironmentVariable("M208_SHORTED"), ""), " ")

    Function Main(ByVal args() As String) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: M208Device.exe PORT [SERIAL ...]")
            Return 2
        End If
        Dim serials As IEnumerable(Of String) = args.Skip(1)
        If Not serials.Any() Then serials = {"123456", "234567"}
        For Each serial As String In serials
            Dim d As Integer = Devices.Count + 1
            Dim dev As New Device With {.Serial = CInt(serial), .Name = ("M208 DEVICE " & d).PadRight(20), .Temperature = 24 + d}
            dev.CalData = String.Join(" ", Enumerable.Range(0, 48).Select(Function(i) "+" & d & "." & (i \ 8) & (i Mod 8) & "0"))
            Devices.Add(dev)
            For k As Integer = 1 To 8
                Dim ch As New Channel With {.Teds = k <= 2}
                ch.Rom = "2D" & dev.Serial.ToString("000000") & k.ToString("00") & "000000"
                ch.App = "00001000250B" & dev.Serial.ToString("000000") & k.ToString("0000") & "00CC"
                ch.Eep = ("0-100HZ-C-M208 SENSOR " & dev.Serial & " CH" & k).PadRight(95, "0"c)
                Channels.Add(ch)
            Next
        Next

        ' Two streams on the device's end: one reads the commands, one writes the answers.
        Using input As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
              output As New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            Console.WriteLine("ready " & args(0) & " devices " & String.Join(" ", Devices.Select(Function(dv) dv.Serial)))
            Dim command As New StringBuilder
            Do
                Dim b As Integer = input.ReadByte()
                If b < 0 Then Return 0
                If b <> 13 Then
                    command.Append(ChrW(b))
                    Continue Do
                End If
                Dim text As String = command.ToString().TrimStart(ChrW(10))
                command.Clear()
                Dim reply As String = Answer(text)
                Console.WriteLine(text & " -> " & If(reply, "(silent)"))
                If reply Is Nothing Then Continue Do
                ' The library reads once, shortly after the first byte: the whole answer goes in one write.
                Dim bytes() As Byte = Encoding.ASCII.GetBytes(reply & vbCrLf)
                output.Write(bytes, 0, bytes.Length)
                output.Flush()
            Loop
        End Using
    End Function

    ''' <summary>The answer to one command (without CR LF), or Nothing to stay silent.</summary>
    Function Answer(ByVal command As String) As String
        If Not command Like "[#][0-9][0-9]?*" Then Return "ERROR"
        Dim n As Integer = CInt(command.Substring(1, 2))
        Dim letter As Char = command(3)
        Dim arg As String = command.Substring(4)
        Dim d As Integer = (n + 7) \ 8
        ' No device at this channel: silent, except that N answers 0 so GetNrOfChannels stops at once.
        If n = 0 OrElse d > Devices.Count Then Return If(letter = "N"c, "0", Nothing)
        Dim dev As Device = Devices(d - 1)
        Dim k As Integer = n - 8 * (d - 1)
        Dim ch As Channel = Channels(n - 1)
        Dim unit As Integer = AscW(ch.Unit) - 48
        If Busy.Contains(letter) Then Return "BUSY"

        Select Case letter
            ' Device-level answers (sent to 8d, but any channel of the device gets its device's values)
            Case "N"c
                Return CStr(dev.Serial)
            Case "Y"c
                Return ">" & dev.Name & ";" & dev.Baud & ";" & dev.Keylock & ";" & dev.Modus & ";" & dev.Rotating & ";" &
                       dev.Beeper & ";" & dev.OllSensor & dev.OllOutput & ";" & CStr(dev.Temperature).PadLeft(3)
            Case "D"c
                Return dev.CalData

            ' Channel-level answers
            Case "X"c
                Return ">" & ch.Gain & ";" & ch.Sensitivity & SensitivityUnits(unit).PadRight(7) & ";" & ch.Measurement & ";" &
                       ch.Iepe & ";" & ch.Unit & ";" & ch.Highpass & ";" & ch.Alarm & ";" & ch.Threshold & ";" &
                       ch.LowpassCode & ch.HighpassCode
            Case "V"c
                If ch.Measurement = "0"c Then Return "OFF"
                If ch.Iepe = "1"c AndAlso Shorted.Contains(CStr(n)) Then Return "IEPE SHORT"
                ' Value 0.125 * channel number * 10^gain, bar 10 * local channel + 20 * gain (at most 99).
                Dim gain As Integer = AscW(ch.Gain) - 48
                Dim value As Double = 0.125 * n * 10 ^ gain
                Return (Five(value) & " " & ValueUnits(unit)).PadRight(16) & Math.Min(99, 10 * k + 20 * gain).ToString("00") & "%"
            Case "T"c
                If Not ch.Teds Then Return "TEDS ERROR"
                Return "ROM:" & ch.Rom & vbCrLf & "APP:" & ch.App & vbCrLf & "EEP:" & ch.Eep
            Case "W"c
                If Not ch.Teds Then Return "TEDS ERROR"
                Return ">00042;0123" & k & ";A;07;" & dev.Serial.ToString("000000") & k.ToString("00") & ";" &
                       If(k = 1, "X", "Y") & ";" & n.ToString("0000") & ";" & "ACCEL SENSOR".PadRight(15)
            Case "E"c
                If Not ch.Teds Then Return "TEDS ERROR"
                If arg.Length = 95 Then ch.Eep = arg : Return "OK"
                If arg.Length = 26 Then ch.App = arg : Return "OK"
                Return "ERROR"

            ' Set commands: the state changes first, then OK; an argument out of range gives ERROR.
            Case "G"c
                If Not arg Like "[0-3]" Then Return "ERROR"
                ch.Gain = arg(0)
            Case "S"c
                If arg.Length <> 6 OrElse Not InRange(arg, 0.1, 12000) Then Return "ERROR"
                ch.Sensitivity = arg
            Case "L"c
                If arg.Length <> 5 OrElse Not InRange(arg, 0, 9999) Then Return "ERROR"
                ch.Threshold = arg
            Case "M"c, "I"c, "H"c, "O"c, "P"c, "K"c, "Z"c
                If Not arg Like "[01]" Then Return "ERROR"
                Select Case letter
                    Case "M"c : ch.Measurement = arg(0)
                    Case "I"c
                        ch.Iepe = arg(0)
                        ' Sensor power off resets sensitivity and unit (as the program expects), unless the high-pass code is I.
                        If arg = "0" AndAlso ch.HighpassCode <> "I"c Then ch.Sensitivity = "0.1000" : ch.Unit = "0"c
                    Case "H"c : ch.Highpass = arg(0)
                    Case "O"c : ch.Alarm = arg(0)
                    Case "P"c : dev.Modus = arg(0)
                    Case "K"c : dev.Keylock = arg(0)
                    Case "Z"c : dev.Beeper = arg(0)
                End Select
            Case "U"c
                If Not arg Like "[0-4]" Then Return "ERROR"
                ' A new unit resets the sensitivity (as the program expects).
                ch.Unit = arg(0)
                ch.Sensitivity = "0.1000"
            Case "C"c, "R"c
                If arg <> "" Then Return "ERROR"
                dev.Rotating = If(letter = "R"c, "0"c, ChrW(48 + k))
            Case "J"c
                If Not arg Like "[03-9][03-9]" Then Return "ERROR"
                dev.OllSensor = arg(0)
                dev.OllOutput = arg(1)
            Case "F"c
                If arg.Length < 1 OrElse arg.Length > 20 OrElse Not arg.All(Function(c) c Like "[0-9A-Z ]") Then Return "ERROR"
                dev.Name = arg.PadRight(20)
            Case "B"c
                If Not arg Like "[0-3]" Then Return "ERROR"
                dev.Baud = arg(0)
            Case Else
                Return "ERROR"
        End Select
        Return "OK"
    End Function

    ''' <summary>True if the text is a number from min to max (the device reads a point as the decimal sign).</summary>
    Function InRange(ByVal text As String, ByVal min As Double, ByVal max As Double) As Boolean
        Dim value As Double
        Return Double.TryParse(text, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, value) AndAlso value >= min AndAlso value <= max
    End Function

    ''' <summary>A value in 5 characters, as the library sends thresholds: 0.000, 00.00, 000.0, 0000.</summary>
    Function Five(ByVal value As Double) As String
        If value >= 1000 Then Return value.ToString("0000", CultureInfo.InvariantCulture) & "."
        Return value.ToString(If(value < 10, "0.000", If(value < 100, "00.00", "000.0")), CultureInfo.InvariantCulture)
    End Function
End Module
