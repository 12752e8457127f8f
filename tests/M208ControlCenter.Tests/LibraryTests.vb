Imports M208Libary

''' <summary>
''' The public calls of class M208 against the device stand-in (stubs/m208-device.sh, default
''' devices 123456 and 234567). Every test puts back what it changed on the stand-in.
''' </summary>
<Collection("Program")>
Public Class LibraryTests
    Private ReadOnly Port As String = If(Environment.GetEnvironmentVariable("M208_PORT"), "/dev/ttyS_COM1")
    Private ReadOnly Dev As New M208

    ''' <summary>As a caller starts: open the port, then count the channels (sets byMaxChannel).</summary>
    Public Sub New()
        Ok(Dev.SetComPort(Port, 57600))
        ' The count is written to a throwaway Byte; the call is needed only because it sets
        ' byMaxChannel, which later channel checks depend on (ErrorCodes shows channel 17 rejected
        ' with 3 at a count of 16).
        Ok(Dev.GetNrOfChannels(New Byte))
    End Sub

    Private Shared Sub Ok(ByVal result As Byte)
        ' Every library call returns a Byte status where 0 means success; it is widened with CInt
        ' so that Assert.Equal compares two Integers.
        Assert.Equal(0, CInt(result))
    End Sub

    Private Function Channel(ByVal n As Byte) As String()
        ' The array starts empty and is passed ByRef, so the library supplies one of the returned
        ' length; CallerArraysOfTheReturnedLengthAreFilled checks the same for arrays of other
        ' sizes.
        Dim x(-1) As String
        Ok(Dev.GetChannelParams(n, x))
        Return x
    End Function

    Private Function Device(ByVal n As Byte) As String()
        Dim y(-1) As String
        Ok(Dev.GetDeviceParams(n, y))
        Return y
    End Function

    <Fact>
    Public Sub ChannelCountAndSerialNumbers()
        Dim channels As Byte
        Ok(Dev.GetNrOfChannels(channels))
        Assert.Equal(16, CInt(channels))
        Assert.Equal(16, CInt(Dev.byMaxChannel))
        Dim serial As String = ""
        For Each c As Byte In New Byte() {1, 8}
            Ok(Dev.GetSerialNumber(c, serial))
            ' Channels 1 and 8 both report the first device's serial and channel 16 the second's,
            ' so the 16 channels are spread over two devices; Device(11) below also names the
            ' second device.
            Assert.Equal(123456, CInt(serial))
        Next
        Ok(Dev.GetSerialNumber(16, serial))
        Assert.Equal(234567, CInt(serial))
    End Sub

    <Fact>
    Public Sub DeviceParamsAndTemperature()
        ' The device name comes back padded to 20 characters; "M208 DEVICE 1" is 13 characters
        ' followed by 7 spaces.
        Assert.Equal({"M208 DEVICE 1       ", "19200", "0", "RMS", "ON", "1", "5", "10", "25"}, Device(8))
        Assert.Equal("M208 DEVICE 2       ", Device(11)(0))
        Dim temperature As Integer
        Ok(Dev.GetDeviceTemp(16, temperature))
        Assert.Equal(26, temperature)
    End Sub

    <Fact>
    Public Sub ChannelParamsAndChannelSettingsReadBack()
        ' Channel fields by index: 0 gain code, 1 sensitivity, 2 sensitivity unit, 3 measurement,
        ' 4 IEPE, 5 display unit, 6 HP, 7 alarm relay, 8 alarm threshold. The indexes follow from
        ' the setters checked against them below.
        Assert.Equal({"0", "0.1000", "       ", "1", "0", "V", "0", "0", "5.000", "10 kHz", "100 Hz"}, Channel(3).Take(11))
        Try
            Ok(Dev.SetGain(3, M208.Gain.hundred))
            Ok(Dev.SetChannelDisplayUnit(3, M208.DisplayUnit.acceleration))
            Assert.Equal({"2", "mV/ms^2", "m/s²"}, {Channel(3)(0), Channel(3)(2), Channel(3)(5)})
            ' Sensitivity is echoed as six characters with the decimal point moving to fit: 5.25
            ' gives "05.250" and 5000 gives "05000.". The ByRef argument keeps its value, as the
            ' second assert shows.
            For Each band In {Tuple.Create(0.5F, "0.5000"), Tuple.Create(5.25F, "05.250"), Tuple.Create(100.0F, "100.00"), Tuple.Create(500.0F, "0500.0"), Tuple.Create(5000.0F, "05000.")}
                Dim sensitivity As Single = band.Item1
                Ok(Dev.SetSensitivity(3, sensitivity))
                Assert.Equal(band.Item2, Channel(3)(1))
                Assert.Equal(band.Item1, sensitivity)
            Next
            ' The threshold is echoed as five characters: 45.5 gives "45.50" and 5000 gives
            ' "5000.".
            For Each band In {Tuple.Create(2.567F, "2.567"), Tuple.Create(45.5F, "45.50"), Tuple.Create(999.0F, "999.0"), Tuple.Create(5000.0F, "5000.")}
                Dim threshold As Single = band.Item1
                Ok(Dev.SetAlarmThreshold(3, threshold))
                Assert.Equal(band.Item2, Channel(3)(8))
                Assert.Equal(band.Item1, threshold)
            Next
            ' the same values come back under a culture with the point as decimal sign
            Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' Under en-US the same setters must succeed and leave the ByRef values unchanged.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Try
                Dim sensitivity As Single = 0.5F, threshold As Single = 2.567F
                Ok(Dev.SetSensitivity(3, sensitivity))
                Ok(Dev.SetAlarmThreshold(3, threshold))
                Assert.Equal({0.5F, 2.567F}, {sensitivity, threshold})
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            Ok(Dev.SetMeasurement(3, M208.Switch.off))
            Ok(Dev.SetIEPE(3, M208.Switch.ON))
            Ok(Dev.SetHP(3, M208.Switch.ON))
            Ok(Dev.SetAlarmRelay(3, M208.Switch.ON))
            Assert.Equal({"0", "1", "1", "1"}, {Channel(3)(3), Channel(3)(4), Channel(3)(6), Channel(3)(7)})
        Finally
            Ok(Dev.SetGain(3, M208.Gain.one))
            Ok(Dev.SetMeasurement(3, M208.Switch.ON))
            Ok(Dev.SetIEPE(3, M208.Switch.off))
            Ok(Dev.SetHP(3, M208.Switch.off))
            Ok(Dev.SetAlarmRelay(3, M208.Switch.off))
            Ok(Dev.SetChannelDisplayUnit(3, M208.DisplayUnit.voltage))
            Ok(Dev.SetSensitivity(3, 0.1F))
            Ok(Dev.SetAlarmThreshold(3, 5.0F))
        End Try
        Assert.Equal(">0;0.1000       ;1;0;0;0;0;5.000;44", Channel(3)(11))
    End Sub

    <Fact>
    Public Sub DeviceSettingsReadBack()
        Try
            Ok(Dev.SetDeviceDisplayModus(8, M208.DisplayModus.PEAK))
            Ok(Dev.SetKeylock(8, M208.Switch.ON))
            Ok(Dev.SetBeeper(8, M208.Switch.off))
            Ok(Dev.ShowChannel(3))
            ' a sensor limit outside 3-10 is reset to 3; an output limit of 10 is sent as 0
            Dim sensor As Byte = 1, output As Byte = 10
            ' Sensor limit 1 is outside 3 to 10, so it comes back as 3; output 10 comes back ByRef
            ' as 0, yet the device still reports "10" at index 7.
            Ok(Dev.SetOverloadLimits(8, sensor, output))
            Assert.Equal("3|0", sensor & "|" & output)
            Dim name As String = "rig-1b"
            Ok(Dev.SetDeviceName(8, name))
            ' The name is upper-cased and "-" becomes a space, written back through the ByRef
            ' argument.
            Assert.Equal("RIG 1B", name)
            Assert.Equal({"RIG 1B              ", "19200", "1", "PEAK", "3", "0", "3", "10", "25"}, Device(8))
            ' ShowChannel(3) puts "3" into field 4, and channel 3 sits on the same device as
            ' channel 8. SetDisplayRotating below sets that field back to "ON".
            Assert.Equal("3", Device(3)(4))
            Ok(Dev.SetDisplayRotating(8))
            Assert.Equal("ON", Device(8)(4))
        Finally
            Ok(Dev.SetDeviceDisplayModus(8, M208.DisplayModus.RMS))
            Ok(Dev.SetKeylock(8, M208.Switch.off))
            Ok(Dev.SetBeeper(8, M208.Switch.ON))
            Ok(Dev.SetDisplayRotating(8))
            Ok(Dev.SetOverloadLimits(8, 5, 10))
            Ok(Dev.SetDeviceName(8, "M208 DEVICE 1"))
        End Try
        Assert.Equal("M208 DEVICE 1       ", Device(8)(0))
    End Sub

    <Fact>
    Public Sub CallerArraysOfTheReturnedLengthAreFilled()
        ' The sizes differ from the returned lengths on purpose: c holds 11 elements but a channel
        ' reply has at least 12, d holds 8 and device params have 9, t holds 7 and TEDS has 8.
        Dim c(10) As String, d(7) As String, t(6) As String, teds(-1) As String
        Ok(Dev.GetChannelParams(3, c))
        Ok(Dev.GetDeviceParams(8, d))
        Ok(Dev.GetTEDS(1, t))
        Ok(Dev.GetTEDS(1, teds))
        Assert.Equal(Channel(3), c)
        Assert.Equal(Device(8), d)
        Assert.Equal(teds, t)
    End Sub

    <Fact>
    Public Sub MeasurandValidAndOff()
        Dim value As String = ""
        Ok(Dev.GetMeasurand(5, value))
        ' The pattern expects 5 digits or points, " V", nine spaces, two digits, "%" and CRLF.
        Assert.Matches("^[0-9.]{5} V {9}[0-9]{2}%\r\n$", value)
        Try
            Ok(Dev.SetMeasurement(5, M208.Switch.off))
            Ok(Dev.GetMeasurand(5, value))
            Assert.Equal("OFF" & vbCrLf, value)
        Finally
            Ok(Dev.SetMeasurement(5, M208.Switch.ON))
        End Try
    End Sub

    <Fact>
    Public Sub TedsReadAndWrite()
        Dim raw As String = "", teds(-1) As String
        Ok(Dev.GetTEDS(1, teds))
        Assert.Equal({"00042", "01231", "A", "07", "12345601", "X", "0001", "ACCEL SENSOR   "}, teds)
        ' The raw read, the parsed read and the application write all return 6 on channel 3, while
        ' the same calls succeed on channels 1 and 2.
        Assert.Equal(6, CInt(Dev.GetTEDSraw(3, raw)))
        Assert.Equal(6, CInt(Dev.GetTEDS(3, teds)))
        Assert.Equal(6, CInt(Dev.WriteTedsAppl(3, New String("0"c, 26))))
        Ok(Dev.GetTEDSraw(2, raw))
        Dim lines() As String = Split(raw, vbCrLf)
        Assert.Equal({"ROM:", "APP:", "EEP:"}, lines.Take(3).Select(Function(l) l.Substring(0, 4)))
        ' The APP and EEP contents after their 4-character prefixes are saved so the Finally block
        ' can write them back.
        Dim app As String = lines(1).Substring(4), eep As String = lines(2).Substring(4)
        Try
            Ok(Dev.WriteTedsAppl(2, "00001000250B1111111111CC00"))
            Ok(Dev.WriteTedsEEPROM(2, New String("7"c, 95)))
            Ok(Dev.GetTEDSraw(2, raw))
            ' Both writes show up in the raw read, and the ROM line stays as it was.
            Assert.Equal({lines(0), "APP:00001000250B1111111111CC00", "EEP:" & New String("7"c, 95)}, Split(raw, vbCrLf).Take(3))
        Finally
            Ok(Dev.WriteTedsAppl(2, app))
            Ok(Dev.WriteTedsEEPROM(2, eep))
        End Try
    End Sub

    <Fact>
    Public Sub CalibrationData()
        Dim cal1 As String = "", cal2 As String = ""
        Ok(Dev.GetCalData(8, cal1))
        Ok(Dev.GetCalData(16, cal2))
        ' After the CRLFs are removed, the calibration text splits on spaces into 48 fields; the
        ' two devices must answer differently.
        Assert.Equal(48, Split(cal1.Replace(vbCrLf, ""), " ").Length)
        Assert.NotEqual(cal1, cal2)
    End Sub

    <Fact>
    Public Sub BaudRate()
        Try
            Ok(Dev.SetDeviceBaudrate(16, 38400))
            Assert.Equal("38400", Device(16)(1))
            Dim com As String = "", baud As Integer
            ' GetComPort reports 38400, so the library also moves its own port to the rate it set
            ' on the device.
            Dev.GetComPort(com, baud)
            Assert.Equal(38400, baud)
        Finally
            Ok(Dev.SetDeviceBaudrate(16, 19200))
        End Try
        Assert.Equal("19200", Device(16)(1))
    End Sub

    <Fact>
    Public Sub ErrorCodes()
        Dim x(-1) As String, serial As String = ""
        ' 3: a channel beyond the channels counted; an unknown rate in SetComPort
        Assert.Equal(3, CInt(Dev.GetChannelParams(17, x)))
        Dim baud As Integer = 9600
        Assert.Equal(3, CInt(Dev.SetComPort(Port, baud)))
        ' The unknown rate 9600 is refused, and the ByRef rate comes back as 57600.
        Assert.Equal(57600, baud)
        ' 5: values the library refuses before sending
        Assert.Equal(5, CInt(Dev.SetSensitivity(3, 0.05F)))
        Assert.Equal(5, CInt(Dev.SetAlarmThreshold(3, 10000.0F)))
        Assert.Equal(5, CInt(Dev.WriteTedsEEPROM(1, "0123")))
        ' 1: a value the device answers with ERROR (gain code 7)
        Assert.Equal(1, CInt(Dev.SetGain(3, CType(7, M208.Gain))))
        Assert.Equal("0", Channel(3)(0))
        ' 4: no device behind channel 17
        Dev.byMaxChannel = 24
        Assert.Equal(4, CInt(Dev.GetChannelParams(17, x)))
        Assert.Equal(4, CInt(Dev.GetSerialNumber(17, serial)))
        Assert.Equal(4, CInt(Dev.GetTEDSraw(17, serial)))
        ' 2: a port that can't be opened
        Ok(Dev.SetComPort("/dev/ttyS_COM_missing", 57600))
        Assert.Equal(2, CInt(Dev.GetChannelParams(1, x)))
        ' 7: a busy device, also while the channels are counted
        Ok(Dev.SetComPort(Port, 57600))
        StandInWith("M208_BUSY", "N")
        Try
            Assert.Equal(7, CInt(Dev.GetSerialNumber(8, serial)))
            Dim channels As Byte = 16
            Assert.Equal(7, CInt(Dev.GetNrOfChannels(channels)))
            ' A busy device during the count returns 7 and sets the ByRef count to 0.
            Assert.Equal(0, CInt(channels))
        Finally
            StandIn("start")
        End Try
    End Sub
End Class
