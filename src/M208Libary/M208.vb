Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Library for M208 data aquisition unit (alrilia®)
''' </summary>
Public Class M208
    ''' <summary>
    ''' Library version information
    ''' </summary>
    Public Const LibVersion = "1.5"

    ''' <summary>
    ''' The value is sent as the digit after G: 0 gives gain 1 and 3 gives gain 1000.
    ''' </summary>
    Public Enum Gain As Byte
        one = 0
        ten = 1
        hundred = 2
        thousend = 3
    End Enum

    ''' <summary>
    ''' Every on/off command sends this as the digit 1 or 0.
    ''' </summary>
    Public Enum Switch As Byte
        [ON] = 1
        off = 0
    End Enum

    ''' <summary>
    ''' This is sent after U. GetChannelParams reads the same codes 0 to 4 back as V, m/s², N, Pa
    ''' and kPa.
    ''' </summary>
    Public Enum DisplayUnit As Byte
        voltage = 0
        acceleration = 1
        force = 2
        pressure_Pa = 3
        pressure_kPa = 4
    End Enum

    ''' <summary>
    ''' This is sent after P. GetDeviceParams reports 0 as RMS and any other code as PEAK.
    ''' </summary>
    Public Enum DisplayModus As Byte
        RMS = 0
        PEAK = 1
    End Enum

    ''' <summary>
    ''' Every port is opened with 7 data bits, even parity and one stop bit. Only the rate varies.
    ''' </summary>
    Const constStopbits = IO.Ports.StopBits.One
    Const constParity = IO.Ports.Parity.Even
    Const constDatenbits = 7

    'Standards
    Private strComPort As String = "COM1"
    Private intBaudrate As Integer = 19200
    ''' <summary>
    ''' This is the highest valid channel number, inclusive. GetNrOfChannels overwrites it, so every
    ''' channel check depends on whether that call has run.
    ''' </summary>
    Public byMaxChannel As Byte = 8
    ''' <summary>
    ''' This is the wait in milliseconds after the first byte of an answer. It is 0 until SetComPort
    ''' or SetDeviceBaudrate sets it.
    ''' </summary>
    Private intReadtimeout As Integer
    Private dtStarttime As Date
    Private tsDauer As TimeSpan

    'ErrorCodes
    Const conOK As Byte = 0 'Okay
    ''' <summary>
    ''' Every public method except GetComPort returns one of these codes. conInvCH is also returned
    ''' by SetComPort for an unsupported rate. conTOE also stands for a channel whose serial number
    ''' fails the plausibility test.
    ''' </summary>
    Const conError As Byte = 1 'Error
    Const conComErr As Byte = 2 'Comport error
    Const conInvCH As Byte = 3 'Invalid channel number
    Const conTOE As Byte = 4 'Timeout Error
    Const conInvV As Byte = 5 'Invalid value
    Const conTErr As Byte = 6 'TEDS-ERROR
    ''' <summary>
    ''' conBusy is returned whenever the answer contains BUSY.
    ''' </summary>
    Const conBusy As Byte = 7 'Busy
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetComPort()
    ' Objective:        Query the Alrilia M208 ComPort variables
    '
    ' Paramters:        ByRef Baudrate     < integer >     Variable for baudrate
    '                   ByRef ComPort      < string >      Variable for Commport
    'Returnvalue:       none
    '----------------------------------------------------------------------------------------------------
    Public Sub GetComPort(ByRef ComPort As String, ByRef Baudrate As Integer)
        ComPort = strComPort
        Baudrate = intBaudrate
    End Sub
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetMeasurand()
    ' Objective:        Get present value from channel
    '
    ' Paramters:        Channel     < byte (0 - 63) >   Channelnumber
    '                   Value       < string >          Variable for the measured value
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    '                   conInvV     < byte = 5 >        Value not valid
    Public Function GetMeasurand(ByVal Channel As Byte, ByRef Value As String) As Byte
        ' State control coding

        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte 'Function return value
        ' This starts as conTOE, so a call that sees no byte before the wait ends reports a
        ' timeout without any extra branch.
        Dim intCodeState As Byte = conTOE ' State control
        ' The command frame is '#', a two-digit channel, one command letter and a CR. Channel 5
        ' gives "#05V" + CR. Channels from 0 up to byMaxChannel inclusive pass the check above.
        Dim strCode As String ' Code to send
        ' Channel number
        strCode = "#" + Format(Channel, "00") + "V" + vbCr ' Ad suffix of CR

        Try
            ' Each call opens the port and closes it again at End Using. No port stays open
            ' between calls, so each call pays the cost of opening it.
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in Buffer:
                Serialport.Write(strCode)
                ' dtStarttime and tsDauer are fields that every method shares for its answer wait.
                ' Calls on one instance therefore have to run one at a time, never from two
                ' threads at once.
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.2 'Check time and received signal
                    If Serialport.BytesToRead >= 1 Then 'Message recieved

                        ' Once the first byte has arrived, this pause lets the rest of the answer
                        ' reach the buffer before ReadExisting takes whatever is there. SetComPort
                        ' sets the pause from 175 ms at 19200 baud down to 50 ms at 115200. It
                        ' stays 0 until SetComPort or SetDeviceBaudrate has been called, so one of
                        ' them should run before any query.
                        Thread.Sleep(intReadtimeout)
                        Value = Serialport.ReadExisting 'Read message

                        ' A busy device answers with text containing BUSY. The value is cleared so
                        ' that callers never receive the busy text as a measurement.
                        If Value.Contains("BUSY") Then
                            ' measured result is invalid
                            Value = ""
                            intCodeState = conBusy
                            Exit While
                        End If
                        'Measuring valid measurement
                        intCodeState = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
            End Using
            intState = intCodeState

        Catch ex As Exception
            ' Any exception raised while opening, writing or reading the port becomes conComErr.
            intState = conComErr
        End Try
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetChannelParams()
    ' Objective:        Get channel parameters:
    '                       Serial number, Sensor parameters, sensor sensitivity, sensor physical
    '                       dimension
    ' Parameters:       Channel                 < byte = (0 - 63) >   Channelnumber
    '                   ChannelParameters()     < string vector >     Vector for Channelparameters
    '                                           Output description:
    '                                           (0)     Serial number
    '                                           (1)     Sensor Sensitivity
    '                                           (2)     Sensor range
    '                                           (3)     Sensor coupling (0 = DC, 1 = AC)
    '                                           (4)     Input Mode (0 = single ended, 1 = differential)
    '                                           (5)     Sensor type (Physical dimension)
    '                                           (6)     Number of reasonable values for average
    '                                           (7)     Minimum number of valid values for average (7-9)
    '                                           (8)     Alarm threshold(5)
    '                                           (9)     50 or 60 Hz (0 = undefined, 1-9 corresponds to 100 kHz - 300 Hz)
    '                                           (10)    Low Pass/Acceleration filter (0 = Undefined, 1-9 corresponds to 1000 Hz - 3 Hz )
    '                                           (11)    Complete Parameterstring without <cr> <lf>
    '  
    'Returnvalues       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error

    Public Function GetChannelParams(ByVal Channel As Byte, ByRef ChannelParameters As String()) As Byte

        'State control coding

        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim strParameters As String = ""
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'Channelparameters
        strCode = "#" + Format(Channel, "00") + "X" + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in Buffer
                Serialport.Write(strCode)

                ' Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.2
                    If Serialport.BytesToRead >= 1 Then 'AAnswer found

                        Thread.Sleep(intReadtimeout)
                        strParameters = Serialport.ReadExisting

                        If strParameters.Contains("BUSY") Then
                            ' answer is invalid
                            intCodeState = conBusy
                            strParameters = ""
                            Exit While
                        End If
                        intCodeState = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
            End Using

            'Splitting of answer

            If strParameters = "" Then
                ' An empty answer means either a timeout or BUSY, and intCodeState already tells
                ' which. The caller's array is left untouched in that case.
                intState = intCodeState
                GoTo Endsub
            End If


            If ChannelParameters.Length < 12 Then
                ' ReDim (11) creates indices 0 to 11. Because the parameter is ByRef, the caller
                ' receives the new array.
                ReDim ChannelParameters(11)
            End If

            ' The answer has a fixed layout. Index 0 is the leading character, and the fields sit
            ' one separator character apart. It must hold at least 35 characters; otherwise
            ' Substring raises and the call returns conComErr.
            ChannelParameters(0) = strParameters.Substring(1, 1) ' Serial number
            ChannelParameters(1) = strParameters.Substring(3, 6) ' Sensor sensitivity
            ChannelParameters(2) = strParameters.Substring(9, 7) ' Sensor range
            ChannelParameters(3) = strParameters.Substring(17, 1) ' Sensor note (0 = DC, 1=AC)
            ChannelParameters(4) = strParameters.Substring(19, 1) ' Input mode (0 - differential, 1 - single ended)

            'Sensor physical dimension
            Select Case strParameters.Substring(21, 1)
                ' These codes match DisplayUnit: 0 voltage, 1 acceleration, 2 force, 3 Pa, 4 kPa.
                ' Any other code is shown as V.
                Case 0
                    ChannelParameters(5) = "V"
                Case 1
                    ChannelParameters(5) = "m/s²"
                Case 2
                    ChannelParameters(5) = "N"
                Case 3
                    ChannelParameters(5) = "Pa"
                Case 4
                    ChannelParameters(5) = "kPa"
                Case Else
                    ChannelParameters(5) = "V"
            End Select

            ChannelParameters(6) = strParameters.Substring(23, 1) ' Number of reasonable values for average
            ChannelParameters(7) = strParameters.Substring(25, 1) ' Minimum number of valid values for average (7-9)
            ' This field is five characters wide, the same width SetAlarmThreshold sends, for
            ' example "2.567" or "5000.".
            ChannelParameters(8) = strParameters.Substring(27, 5) ' Alarm threshold

            '50/60 Hz filter of the sensor
            Select Case strParameters.Substring(33, 1)
                ' Digits 1 to 9 and then A step down from 100 kHz to 0.1 kHz. S and D are passed
                ' through as the letter itself. "0" and any unknown code read "undefined".
                Case "0"
                    ChannelParameters(9) = "undefined"
                Case "1"
                    ChannelParameters(9) = "100 kHz"
                Case "2"
                    ChannelParameters(9) = "50 kHz"
                Case "3"
                    ChannelParameters(9) = "30 kHz"
                Case "4"
                    ChannelParameters(9) = "10 kHz"
                Case "5"
                    ChannelParameters(9) = "5 kHz"
                Case "6"
                    ChannelParameters(9) = "3 kHz"
                Case "7"
                    ChannelParameters(9) = "1 kHz"
                Case "8"
                    ChannelParameters(9) = "0.5 kHz"
                Case "9"
                    ChannelParameters(9) = "0.3 kHz"
                Case "A"
                    ChannelParameters(9) = "0.1 kHz"
                Case "S"
                    ChannelParameters(9) = "S"
                Case "D"
                    ChannelParameters(9) = "D"
                Case Else
                    ChannelParameters(9) = "undefined"
            End Select

            'Low pass filter of the sensor
            Select Case strParameters.Substring(34, 1)
                Case "0"
                    ChannelParameters(10) = "undefined"
                Case "1"
                    ChannelParameters(10) = "1000 Hz"
                Case "2"
                    ChannelParameters(10) = "500 Hz"
                Case "3"
                    ChannelParameters(10) = "300 Hz"
                Case "4"
                    ChannelParameters(10) = "100 Hz"
                Case "5"
                    ChannelParameters(10) = "50 Hz"
                Case "6"
                    ChannelParameters(10) = "30 Hz"
                Case "7"
                    ChannelParameters(10) = "10 Hz"
                Case "8"
                    ChannelParameters(10) = "5 Hz"
                Case "9"
                    ChannelParameters(10) = "3 Hz"
                Case "I"
                    ChannelParameters(10) = "I"
                Case Else
                    ChannelParameters(10) = "undefined"
            End Select

            ' Slot 11 keeps the whole answer minus CR LF, so callers can parse fields that are not
            ' split out above.
            ChannelParameters(11) = strParameters.Replace(vbCrLf, "") '\r\n entfernen
            intState = intCodeState

        Catch ex As Exception
            intState = conComErr

        End Try

Endsub:
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetDeviceParams()
    ' Objective:        Get device parameter:
    '                   name, baudrate, CT, answertype, alarmrelais, beeper, overloads, temperature
    '
    ' Paramters:        Channel                 < byte = (0 - 63) >     Channelnumber (0 for channel independent informations)
    '                   DeviceParameters()      < string vector>        Vector for parameters
    '                                           Output description:
    '                                           (0)     Device name
    '                                           (1)     BAUDRATE
    '                                           (2)     Channel CT
    '                                           (3)     Answer type (0 = RMS, 1 = PEAK) 
    '                                           (4)     Alarm relais (0 = On, 1 = Off)
    '                                           (5)     Beeper (0 = On, 1 = Off)
    '                                           (6)     Sensor over limit (0 = 10 times, 1 = 100 times, 2 = 1000 times, 3 = Off)
    '                                           (7)     Output over limit (0 = 10 times, 1 = 100 times, 2 = 1000 times, 3 = Off
    '                                           (8)     Temperature in unit temperature range
    'Returnvalues:     conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    '
    Public Function GetDeviceParams(ByVal Channel As Byte, ByRef DeviceParameters() As String) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If
        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strParameters As String = ""
        ' The Y command returns device-wide settings. GetDeviceTemp sends the same command and
        ' keeps only the temperature.
        Dim strCode As String

        'Device parameters
        strCode = "#" + Format(Channel, "00") + "Y" + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in Buffer:
                Serialport.Write(strCode)

                'Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.2
                    If Serialport.BytesToRead >= 1 Then 'Answer found
                        Thread.Sleep(intReadtimeout)
                        strParameters = Serialport.ReadExisting

                        If strParameters.Contains("BUSY") Then
                            ' answer is invalid
                            intCodeState = conBusy
                            strParameters = ""
                            Exit While
                        End If
                        intCodeState = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
            End Using

            ' Splitting of the answer
            If strParameters = "" Then
                intState = intCodeState
                GoTo Endsub
            End If


            ' ReDim (8) gives indices 0 to 8, and the caller receives the new array through ByRef.
            If DeviceParameters.Length < 9 Then ReDim DeviceParameters(8)

            ' The name field is 20 characters, the same limit SetDeviceName enforces. The answer
            ' must reach character 37 for the temperature slice below; otherwise the call returns
            ' conComErr.
            DeviceParameters(0) = strParameters.Substring(1, 20) 'Device name
            ' Baud codes 0 to 3 are the same codes SetDeviceBaudrate sends. An unknown digit falls
            ' back to the rate this instance uses. A non-digit makes CInt raise, and the call
            ' returns conComErr.
            Select Case CInt(strParameters.Substring(22, 1)) 'BAUDRATE
                Case 0
                    DeviceParameters(1) = "19200"
                Case 1
                    DeviceParameters(1) = "38400"
                Case 2
                    DeviceParameters(1) = "57600"
                Case 3
                    DeviceParameters(1) = "115200"
                Case Else
                    DeviceParameters(1) = CStr(intBaudrate)
            End Select

            ' Channel coupling (0 = DC, 1 = AC)
            DeviceParameters(2) = strParameters.Substring(24, 1)
            ' Only "0" means RMS. Every other code is reported as PEAK, matching DisplayModus
            ' where RMS is 0.
            Select Case strParameters.Substring(26, 1)
                Case "0"
                    DeviceParameters(3) = "RMS"
                Case Else
                    DeviceParameters(3) = "PEAK"
            End Select
            ' Only "0" is translated to text. Any other code is handed on as the raw character.
            Select Case strParameters.Substring(28, 1)
                Case "0"
                    DeviceParameters(4) = "ON" 'Relay ON
                Case Else
                    DeviceParameters(4) = strParameters.Substring(28, 1) 'Relay check
            End Select
            DeviceParameters(5) = strParameters.Substring(30, 1) 'Beeper
            DeviceParameters(6) = strParameters.Substring(32, 1) 'Sensor overload limit
            DeviceParameters(7) = strParameters.Substring(33, 1) 'Output overload limit
            ' Code 0 stands for the tenfold limit and is shown as "10". Codes 1 to 3 stay as
            ' digits. SetOverloadLimits maps 10 back to 0 when sending.
            If DeviceParameters(6) = "0" Then DeviceParameters(6) = "10" 'Stellen
            If DeviceParameters(7) = "0" Then DeviceParameters(7) = "10" 'Stellen
            ' Three characters with the spaces removed, so " 25" becomes "25".
            DeviceParameters(8) = strParameters.Substring(35, 3).Replace(" ", "") ' Temperature in unit

            intState = intCodeState

        Catch ex As Exception
            intState = conComErr

        End Try

Endsub:
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetDeviceTemp()
    ' Objective:        Get device temperature only
    '
    '
    ' Paramters:        Channel                 < byte = (0 - 63) >     Channelnumber
    '                   Temperature             < integer>              Variable for temperatur in unit
    'Returnvalues:      conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    '
    Public Function GetDeviceTemp(ByVal Channel As Byte, ByRef Temperature As Integer) As Byte

        ' State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If
        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strParameters As String = ""
        ' This uses the same Y command as GetDeviceParams and reads only the temperature field.
        Dim strCode As String

        ' Device parameters
        strCode = "#" + Format(Channel, "00") + "Y" + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                ' Send message in buffer:
                Serialport.Write(strCode)

                ' Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.2
                    If Serialport.BytesToRead >= 1 Then 'Answer found

                        Thread.Sleep(intReadtimeout)
                        strParameters = Serialport.ReadExisting

                        If strParameters.Contains("BUSY") Then
                            ' answer is invalid
                            intCodeState = conBusy
                            strParameters = ""
                            Exit While
                        End If
                        intCodeState = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
            End Using

            If strParameters = "" Then
                intState = intCodeState
                GoTo Endsub
            End If

            ' This is the same slice as DeviceParameters(8). Non-numeric text makes CInt raise,
            ' and the call returns conComErr. Temperature keeps its old value whenever the answer
            ' is empty.
            Temperature = CInt(strParameters.Substring(35, 3).Replace(" ", "")) 'Temperature
            intState = intCodeState

        Catch ex As Exception
            intState = conComErr
        End Try

Endsub:
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:          GetSerialNumber()
    ' Objective:         Capture of serial number
    ' Parameters:       Channel         < byte = (0 - 63) >     Channelnumber
    '                   Serialnumber    < string>               Variable for serial number
    'Returnvalues:      conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error, channel not available
    '
    Public Function GetSerialNumber(ByVal Channel As Byte, ByRef Serialnumber As String) As Byte
        ' The preset "0" is what the plausibility check sees when nothing arrives. A silent
        ' channel therefore ends as conTOE and never passes.
        Serialnumber = "0"

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return (conInvCH)
        End If

        Dim intState As Byte
        Dim intCodestate As Byte = conTOE
        Dim strCode As String

        'Serial number
        strCode = "#" + Format(Channel, "00") + "N" + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)

                'Sending message in Buffer
                Serialport.Write(strCode)

                'Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1
                    If Serialport.BytesToRead >= 1 Then 'Answer found

                        Thread.Sleep(intReadtimeout)
                        Serialnumber = Serialport.ReadExisting

                        If Serialnumber.Contains("BUSY") Then
                            ' answer is invalid
                            intCodestate = conBusy
                            Serialnumber = ""
                            Exit While
                        End If
                        intCodestate = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
                ' Only whole numbers from 1 to 999999 count as a serial number. Zero, larger
                ' values and non-numeric text all report conTOE; for non-numeric text CInt raises
                ' and the inner Catch handles it. GetNrOfChannels reads this conTOE as "channel
                ' absent". A BUSY answer leaves an empty text and reports conBusy.
                Try


                    'Check for plausibility
                    If CInt(Serialnumber) > 0 And CInt(Serialnumber) <= 999999 Then
                        intState = intCodestate
                        ' Leaving the Using block by GoTo still closes the port before Endsub is
                        ' reached.
                        GoTo Endsub
                    Else
                        ' channel is not equipped with sensor etc.
                        intState = conTOE
                        GoTo Endsub
                    End If

                Catch e As Exception
                    intState = If(intCodestate = conBusy, conBusy, conTOE)
                End Try
            End Using

        Catch ex As Exception
            intState = conComErr
        End Try
Endsub:
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetTEDSraw()
    ' Objective:        Capture the part-no., manufacturer, version, needed encoded string 
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   Parameters      < string >              Variable for (TEDS-) answerstring
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    '                   conTErr     < byte = 6 >        TEDS error
    Public Function GetTEDSraw(ByVal Channel As Byte, ByRef Parameters As String) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE ' Standard
        Dim strCode As String

        ' Answerstring
        strCode = "#" + Format(Channel, "00") + "T" + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in Buffer
                Serialport.Write(strCode)

                ' Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.2

                    If Serialport.BytesToRead >= 1 Then 'Answer found

                        Thread.Sleep(intReadtimeout)
                        ' There is no BUSY check inside the loop. The raw text is returned as
                        ' received and classified here; without an answer conTOE stays.
                        Parameters = Serialport.ReadExisting

                        ' TEDS ERROR must be tested before ERROR, because any answer that contains the
                        ' first also contains the second.
                        Select Case True
                            Case Parameters.Contains("TEDS ERROR")
                                intCodeState = conTErr ' TEDS error
                            Case Parameters.Contains("ERROR")
                                intCodeState = conError
                            Case Parameters.Contains("BUSY")
                                intCodeState = conBusy
                            Case Else
                                intCodeState = conOK ' no error
                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
                intState = intCodeState
            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetTEDS()
    ' Objective:        Capture the part-no., manufacturer, version etc.
    '
    ' Paramters:        Channel                 < byte = (0 - 63) >     Channelnumber
    '                   TedsParameters()        < string vector >       Vector for TEDS parameters
    '                                           Output description:
    '                                           (0)    Part-Nr
    '                                           (1)    Manufacturer
    '                                           (2)    Version (A, B, C)
    '                                           (3)    Year CC
    '                                           (4)    Week YYMMDD
    '                                           (5)    ALARM RELAY (0 = inactive, 1 = active)
    '                                           (6)    Serial-Nr.
    '                                           (7)    Physical dimension / notice
    'Returnvalues:      conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    '                   conTErr     < byte = 6 >        TEDS error
    Public Function GetTEDS(ByVal Channel As Byte, ByRef TedsParameters() As String) As Byte

        'Zustandsabfrage
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim strParameters As String = ""
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'Answerstring
        strCode = "#" + Format(Channel, "00") + "W" + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in Buffer
                Serialport.Write(strCode)
                'Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.2 'Check time elapsed and signal received
                    If Serialport.BytesToRead >= 1 Then 'Answer found
                        Thread.Sleep(intReadtimeout)
                        strParameters = Serialport.ReadExisting
                        ' Any answer counts as received at this point. Its content is classified
                        ' after the port has been closed.
                        intCodeState = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
            End Using

            'Splitting of answer

            If strParameters = "" Then
                intState = intCodeState
                GoTo Endsub
            End If

            ' The order matters: TEDS ERROR before ERROR, since the shorter text is part of the
            ' longer one.
            Select Case True
                Case strParameters.Contains("TEDS ERROR")
                    intCodeState = conTErr ' TEDS error
                    intState = intCodeState
                Case strParameters.Contains("ERROR")
                    intCodeState = conError
                    intState = intCodeState
                Case strParameters.Contains("BUSY")
                    intCodeState = conBusy
                    intState = intCodeState
                Case Else
                    'Answer is valid
                    If TedsParameters.Length < 8 Then ReDim TedsParameters(7)

                    ' A valid answer uses fixed positions up to character 48. A shorter answer
                    ' makes Substring raise, and the call returns conComErr. A shorter caller
                    ' array is first replaced with indices 0 to 7.
                    TedsParameters(0) = strParameters.Substring(1, 5) ' Part-Nr.
                    TedsParameters(1) = strParameters.Substring(7, 5) ' Manufacturer
                    TedsParameters(2) = strParameters.Substring(13, 1) ' Version (A, B, C) 
                    TedsParameters(3) = strParameters.Substring(15, 2) ' Year CC
                    TedsParameters(4) = strParameters.Substring(18, 8) ' Week YYMMDD
                    TedsParameters(5) = strParameters.Substring(27, 1) 'ALARM RELAY (0 = inactive, 1 = active)
                    TedsParameters(6) = strParameters.Substring(29, 4) ' Serial-No.
                    TedsParameters(7) = strParameters.Substring(34, 15) ' Physical dimension / notice
                    intState = intCodeState
            End Select

        Catch ex As Exception
            intState = conComErr
        End Try

Endsub:
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetCalData
    '
    ' Paramters:        Channel     < byte (0 - 63)>    Channelnumber
    '                   Parameters  < string>           Variable for parameters
    '                                                   Output description: L-T-D
    '                                                       L = Serial number and calibration date
    '                                                       T = Serial number, Ti and ci
    '                                                       Ti = Temperatureintervall 
    '                                                       ci = Polynom-coefficient
    '                                                       D = Serial number and sensor calibration data: 
    '                                                       nn = max. 10 calibration-data points 
    '                                                       Psi = Pressure intervall in % 
    '                                                       Csi = Correction value in % 
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Channel does not exist
    Public Function GetCalData(ByVal Channel As Byte, ByRef Parameters As String) As Byte

        'Zustandsabfrage
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If
        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        strCode = "#" + Format(Channel, "00") + "D" + vbCr

        Try
            Using serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.2
                    If serialport.BytesToRead >= 1 Then 'Answer found
                        Thread.Sleep(intReadtimeout)
                        ' The calibration text is returned unparsed, with its L, T and D blocks
                        ' left for the caller to split.
                        Parameters = serialport.ReadExisting

                        If Parameters.Contains("BUSY") Then
                            intCodeState = conBusy
                            Parameters = ""
                            Exit While
                        End If
                        intCodeState = conOK
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
            End Using
            intState = intCodeState

        Catch ex As Exception
            intState = conComErr
        End Try
        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         GetNrOfChannels()
    ' Objective:        Query the devices number of channels
    '
    ' Paramters:        Channels    < byte >    Variable to store the number of channels
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Channel does not exist
    Public Function GetNrOfChannels(ByRef Channels As Byte) As Byte
        ' The limit is raised to 64 first so that the probes below pass the channel check in
        ' GetSerialNumber. It is set again from the result, 0 when the count fails.
        byMaxChannel = 64

        ' intReturnvalue holds a status code inside the loop and a channel number after it.
        Dim intReturnvalue As Short
        Dim strSerial As String = ""
        Dim intChannels As Integer = 1
        ' Channels are probed in steps of eight (1, 9, 17 and so on up to 57), one probe for each
        ' eight-channel block. The first probe that reports conTOE marks the first block that is
        ' missing.
        Do
            intReturnvalue = GetSerialNumber(intChannels, strSerial)

            Select Case intReturnvalue
                Case conError
                    Channels = 0
                    byMaxChannel = 0
                    Return conError
                Case conComErr
                    Channels = 0
                    byMaxChannel = 0
                    Return conComErr
                ' conTOE also covers a channel that has no sensor or whose serial number fails the
                ' plausibility test. A missing block and an unequipped first channel of a block
                ' therefore read the same.
                Case conTOE
                    intReturnvalue = intChannels
                    Exit Do
                Case conBusy
                    Channels = 0
                    byMaxChannel = 0
                    Return conBusy
            End Select
            intChannels += 8
            If intChannels > 64 Then
                intReturnvalue = intChannels
                Exit Do
            End If
        Loop

        ' Worked example: if channel 17 times out, intReturnvalue is 17 and the device counts 16
        ' channels. If channel 57 still answers, intChannels becomes 65 and the count is 64.
        Channels = intReturnvalue - 1
        byMaxChannel = intReturnvalue - 1
        Return conOK

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetComPort()
    ' Objective:        Set the devices padding parameters
    '
    ' Paramters:        ComPort     < string >          Variable to store Comport value
    '                   Baudrate    < <= integer >      Variable to store Baudrate value
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Invalid value (Baudrate)
    Public Function SetComPort(ByVal ComPort As String, ByRef Baudrate As Integer) As Byte

        ' The port name is stored even when the baud rate is refused.
        strComPort = ComPort

        ' Only the four device rates are accepted. Each one also sets the read delay, which is
        ' shorter at higher rates because the same answer arrives sooner.
        Select Case Baudrate

            Case 19200
                intBaudrate = Baudrate
                intReadtimeout = 175
                Return conOK
            Case 38400
                intBaudrate = Baudrate
                intReadtimeout = 125
                Return conOK
            Case 57600
                intBaudrate = Baudrate
                intReadtimeout = 75
                Return conOK
            Case 115200
                intBaudrate = Baudrate
                intReadtimeout = 50
                Return conOK
        End Select

        ' An unsupported rate falls back to 57600 and writes that rate back into the caller's
        ' Baudrate. conInvCH is returned here as the invalid-value code.
        intBaudrate = 57600
        Baudrate = intBaudrate
        intReadtimeout = 75

        Return conInvCH

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetGain()
    ' Objective:        Set the channels amplifier gain
    '
    ' Paramters:        Channel     < byte = (0 - 63)>  Channelnumber
    '                   Gain        < gain >            The updating amplifier gain
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    Public Function SetGain(ByVal Channel As Byte, ByVal Gain As Gain) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        ' CStr of the enum gives its number, so Gain.hundred on channel 3 sends "#03G2" + CR.
        Dim strCode As String

        'Gain
        strCode = "#" + Format(Channel, "00") + "G" + CStr(Gain) + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Message sent in Buffer:
                Serialport.Write(strCode)

                ' wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then 'Answer detected
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting
                        ' Cases are tried in order, so an answer containing OK counts as success
                        ' even if it also contains ERROR. An unrecognised answer is reported as an
                        ' error, not a timeout.
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK
                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError
                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy
                            Case Else
                                intCodeState = conError 'Other failure
                        End Select
                        Exit While
                    End If

                    tsDauer = Now - dtStarttime

                End While
                ' This stays conTOE when no byte arrived before the wait ended.
                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr
        End Try
        Return intState
    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetSensitivity()
    ' Objective:        Set the channels amplifier sensitivity
    '
    '-Tasks:            Sensor set
    '
    ' Paramters:        Channel                     < byte = (0 - 63)>      Channelnumber
    '                   Sensitivity (p, 052, 050)   < float = " *,****" >   The updating amplifier sensitivity
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeoutfehler
    '                   conInvV     < byte = 5 >        Value not valid
    Public Function SetSensitivity(ByVal Channel As Byte, ByRef Sensitivity As Single) As Byte

        'state control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        'Check if value valid
        If Sensitivity < 0.1 Or Sensitivity > 12000 Then
            ' The range 0.1 to 12000 is checked before formatting, so the Case Else below only
            ' guards.
            Return conInvV
        End If

        Dim intReturnvalue As Byte
        Dim intCodeState As Byte = conTOE 'Standard
        Dim strSensitivity As String = "" 'Checking Sensitivity
        Dim strCode As String

        'Setting up Sensitivity parameters
        Select Case Sensitivity

            ' Each band keeps six characters on the wire, with as many decimals as fit. 0.5 gives
            ' "0.5000", 5.25 gives "05.250", 250 gives "250.00", 500 gives "0500.0" and 5000 gives
            ' "05000.".
            Case Is <= 1.2
                ' Format follows the current culture, so a decimal comma is turned into the point
                ' the device expects.
                strSensitivity = Replace(Format(Sensitivity, "0.0000"), ",", ".")
                ' The caller's value is rebuilt from the transmitted text. Val reads the point as
                ' the decimal sign in every culture.
                Sensitivity = CSng(Val(strSensitivity))

            Case Is <= 12
                strSensitivity = Replace(Format(Sensitivity, "00.000"), ",", ".")
                Sensitivity = CSng(Val(strSensitivity))

            Case Is <= 120
                strSensitivity = Replace(Format(Sensitivity, "000.00"), ",", ".")
                Sensitivity = CSng(Val(strSensitivity))

            Case Is <= 1200
                strSensitivity = Replace(Format(Sensitivity, "0000.0"), ",", ".")
                Sensitivity = CSng(Val(strSensitivity))

            Case Is <= 12000
                ' The trailing point keeps the integer band at six characters like the other
                ' bands.
                strSensitivity = Replace(Format(Sensitivity, "00000"), ",", ".") + "."
                Sensitivity = CSng(Val(strSensitivity))

            Case Else
                Return conInvV

        End Select

        'Transmission message
        strCode = "#" + Format(Channel, "00") + "S" + strSensitivity + vbCr

        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)

                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then 'Answer found

                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer = Serialport.ReadExisting

                        'evaluating answer
                        Select Case True

                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime

                End While

            End Using

            'execute Channelparameters to get the set gain
            Dim strChannel(-1) As String
            ' The read-back runs only after End Using, because GetChannelParams opens the same
            ' port itself. The array starts empty so that GetChannelParams allocates it. The
            ' sensitivity the device stored then replaces the caller's value, when it can be read.
            If GetChannelParams(Channel, strChannel) = conOK Then Sensitivity = CSng(Val(strChannel(1)))
            intReturnvalue = intCodeState

        Catch ex As Exception
            intReturnvalue = conComErr

        End Try
        Return intReturnvalue

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetMeasurement()
    ' Objective:        Set the channels measurement mode: Measurement active or off
    '
    '
    ' Paramters:        Channel     < byte = (0 - 63)>  Channelnumber
    '                   Measuremode < SwitchTyp >       The updating Measurement mode: active or off
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    Public Function SetMeasurement(ByVal Channel As Byte, ByVal Measurement As Switch) As Byte

        'state control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE 'Standard
        Dim strCode As String

        'Transmition message:
        strCode = "#" + Format(Channel, "00") + "M" + CStr(Measurement) + vbCr

        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                ' Sending message in buffer:
                Serialport.Write(strCode)

                ' Wait for answer
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then ' Answer
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluate answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select

                        Exit While 'Next stage

                    End If

                    tsDauer = Now - dtStarttime
                End While

                intState = intCodeState

            End Using

        Catch ex As Exception

            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetIEPE()
    ' Objective:        Set the channels IEPE mode: ON or OFF
    '
    ' Paramters:        Channel     < byte = (0 - 63)>  Channelnumber
    '                   IEPE        < switch >          The updating IEPE mode
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    Public Function SetIEPE(ByVal Channel As Byte, ByVal IEPE As Switch) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'IEPE
        strCode = "#" + Format(Channel, "00") + "I" + CStr(IEPE) + vbCr
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in buffer:
                Serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then 'Answer found
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluating answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try
        Return intState
    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetChannelDisplayUnit()
    ' Objective:        Select type of unit to be used to display measured values
    '-Tasks:            Sensor set or changed at device
    '
    ' Paramters:        Channel                 < byte = (0 - 63) >         Channelnumber
    '                   DisplayUnit             < displayunits >            defined unit variables
    'Returnvalue       conOK                   < byte = 0 >                No error
    '                   conError                < byte = 1 >                Error
    '                   conInvCH                < byte = 3 >                Channel does not exist
    '                   conTOE                  < byte = 4 >                Timeout Error
    Public Function SetChannelDisplayUnit(ByVal Channel As Byte, ByVal DisplayUnit As DisplayUnit) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'Sending message in buffer:
        strCode = "#" + Format(Channel, "00") + "U" + CStr(DisplayUnit) + vbCr
        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)

                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then 'Answer found
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluating answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While

                intState = intCodeState

            End Using
        Catch ex As Exception
            intState = conComErr

        End Try
        Return intState
    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetHP()
    ' Objective:        Set the channels high pass filter
    '
    ' Paramters:        Channel     < byte = (0 - 63)>  Channelnumber
    '                   Highpass    < switch >          The updating High pass filter mode: On or Off
    'Returnvalue:       conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    Public Function SetHP(ByVal Channel As Byte, ByVal Highpass As Switch) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        ' Sending message in buffer:
        strCode = "#" + Format(Channel, "00") + "H" + CStr(Highpass) + vbCr

        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then 'Answer read
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluating answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select
                        Exit While
                    End If

                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         ShowChannel()
    ' Objective:        Display of an input channel
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Invalid channelnumber
    '                   conTOE          < byte = 4 >            Timeout Error
    Public Function ShowChannel(ByVal Channel As Byte) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'send
        strCode = "#" + Format(Channel, "00") + "C" + vbCr
        Try
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)

                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1

                    If Serialport.BytesToRead >= 1 Then 'Answer detected
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluating answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select

                        Exit While
                    End If

                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState 'Next stage
            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetDisplayRotating()
    ' Objective:        Continuous display of channels in ascending order with the rate of approximately one channel per sec
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Invalid channelnumber
    '                   conTOE          < byte = 4 >            Timeout Error

    Public Function SetDisplayRotating(ByVal Channel As Byte) As Byte

        'State control: Threshold set for display
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'Code for sending
        strCode = "#" + Format(Channel, "00") + "R" + vbCr
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                ' Sending message in buffer:
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1


                    If Serialport.BytesToRead >= 1 Then 'Detect Answer
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting
                        'evaluating answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select

                        Exit While
                    End If

                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState 'Next stage

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         WriteTedsEEPROM
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   EEPROMstring    < string >              The whole string (95 characters):         0-100Hz-C-XXXXXXXMANUFACTURER_00000A04XXXXXXXXXXXXXXX
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Invalid channelnumber
    '                   conTOE          < byte = 4 >            Timeout Error
    '                   conInvV         < byte = 5 >            Invalid number of digits has been chosen
    '                   conTErr         < byte = 6 >            TEDS error
    Public Function WriteTedsEEPROM(ByVal Channel As Byte, ByVal EEPROMstring As String) As Byte

        'state control

        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        ' The string must be exactly 95 characters. Anything else returns conInvV before the port
        ' is opened.
        If Not EEPROMstring.Length = 95 Then
            Return conInvV
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        ' sending code
        strCode = "#" + Format(Channel, "00") + "E" + EEPROMstring + vbCr
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 'waiting for answer

                    If Serialport.BytesToRead >= 1 Then ' Answer found
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        ' evaluating answer
                        Select Case True

                            ' OK is tested first, and TEDS ERROR is tested before ERROR because
                            ' the shorter text is contained in the longer one.
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("TEDS ERROR")
                                intCodeState = conTErr ' TEDS error

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError ' other failure

                        End Select

                        Exit While

                    End If

                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         WriteTedsAppl,
    '
    ' Paramters:        Channel         < byte = (0 - 63)>      Channelnumber
    '                   Applstring      < string >              The whole string (26 characters): 00001000250BXXXXXXXXXXCC
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Invalid channelnumber
    '                   conTOE          < byte = 4 >            Timeout Error
    '                   conInvV         < byte = 5 >            Invalid number of digits has been chosen
    '                   conTErr         < byte = 6 >            TEDS error
    Public Function WriteTedsAppl(ByVal Channel As Byte, ByVal Applstring As String) As Byte

        'state control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        ' The string must be exactly 26 characters. It is sent after the E command letter, as in
        ' WriteTedsEEPROM.
        If Not Applstring.Length = 26 Then
            Return conInvV
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        ' The frame is '#', the two-digit channel, E, the 26 characters and a CR.
        Dim strCode As String

        'Send code
        strCode = "#" + Format(Channel, "00") + "E" + Applstring + vbCr

        'open COM - Port
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 'waiting for answer
                    If Serialport.BytesToRead >= 1 Then
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK
                            Case strAnswer.Contains("TEDS ERROR")
                                intCodeState = conTErr ' TEDS error
                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError
                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy
                            Case Else
                                intCodeState = conError ' other failure
                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
                intState = intCodeState
            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:          SetDeviceDisplayModus()
    ' Objective:         Select type of unit to be used for display of peak values
    '
    ' Paramters:        Channel                 < byte = (0..63) >          Channelnumber
    '                   DisplayUnit             < display modus >           defined unit variables
    'Returnvalue:       conOK                   < byte = 0 >                No error
    '                   conError                < byte = 1 >                Error
    '                   conInvCH                < byte = 3 >                Channel does not exist
    '                   conTOE                  < byte = 4 >                Timeout Error
    '
    Public Function SetDeviceDisplayModus(ByVal Channel As Byte, ByVal DisplayUnit As DisplayModus) As Byte

        ' state control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE ' Standard
        Dim strCode As String

        ' Send code
        strCode = "#" + Format(Channel, "00") + "P" + CStr(DisplayUnit) + vbCr

        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 ' Wait for answer

                    If Serialport.BytesToRead >= 1 Then ' Answer detected
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK
                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError
                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy
                            Case Else
                                intCodeState = conError
                        End Select

                        Exit While
                    End If

                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetDeviceBaudrate()
    ' Objective:        Set the devices baudrate
    '
    '-Tasks:            Settings parameter
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   Baudrate        < numeric >             Variable to store new baudrate
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Channel does not exist
    '                   conTOE          < byte = 4 >            Timeout Error

    Public Function SetDeviceBaudrate(ByVal Channel As Byte, ByVal Baudrate As Integer) As Byte

        ' State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intOldBaudrate As Integer = intBaudrate
        Dim intCodeState As Byte
        Dim strCode As String

        ' set baudrate: set the ComPort to the new baudrate
        Select Case Baudrate
            ' Each rate maps to the one-digit code the device expects, 0 to 3, the same codes
            ' GetDeviceParams decodes. An unsupported rate is sent as 57600, code 2.
            Case 19200
                ' intBaudrate takes the new rate here, whatever the device answers. Every later
                ' call opens the port at this rate.
                intBaudrate = Baudrate
                Baudrate = 0
                intReadtimeout = 150
            Case 38400
                intBaudrate = Baudrate
                Baudrate = 1
                intReadtimeout = 100
            Case 57600
                intBaudrate = Baudrate
                Baudrate = 2
                intReadtimeout = 50
            Case 115200
                intBaudrate = Baudrate
                Baudrate = 3
                intReadtimeout = 25
            Case Else
                intBaudrate = 57600
                Baudrate = 2
                intReadtimeout = 50
        End Select

        intCodeState = conTOE 'Standard

        ' For example, 38400 on channel 0 gives "#00B1" + CR.
        strCode = "#" + Format(Channel, "00") + "B" + CStr(Baudrate) + vbCr

        Try

            ' The command goes out at the old rate, because the device keeps listening there until
            ' it has switched.
            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intOldBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1 'waiting for answer

                    If Serialport.BytesToRead >= 1 Then ' Answer found
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        ' evaluate answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK
                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError
                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy
                            Case Else
                                intCodeState = conError

                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
                intState = intCodeState
            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetAlarmRelay()
    ' Objective:        Set the channels alarm relay contact in idle mode: On or off relay conatct
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   Relais          < switchtyp >           The new realycontact mode: Oon or off
    '
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Channel does not exist
    '                   conTOE          < byte = 4 >            Timeout Error
    '
    Public Function SetAlarmRelay(ByVal Channel As Byte, ByVal Relais As Switch) As Byte

        ' State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'code for message to be sent
        strCode = "#" + Format(Channel, "00") + "O" + CStr(Relais) + vbCr
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 'waiting for answer
                    If Serialport.BytesToRead >= 1 Then 'Answer found

                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluate answer
                        Select Case True

                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select
                        Exit While

                    End If

                    tsDauer = Now - dtStarttime

                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetAlarmThreshold()
    ' Objective:        Set the threshold value checked by alarm relay if a threshold overdrive occurs
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   Threshold       < numeric >             Variable for threshold (e.g. 2,567)
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Channel does not exist
    '                   conTOE          < byte = 4 >            Timeout Error
    '                   conInvV         < byte = 5 >            Value not valid

    Public Function SetAlarmThreshold(ByVal channel As Byte, ByRef Threshold As Single) As Byte

        ' State control
        If channel < 0 Or channel > byMaxChannel Then
            Return (conInvCH)
        End If

        'Check range of threshold
        If Threshold < 0 Or Threshold > 9999 Then
            ' The range 0 to 9999 fits the widest band, which is four digits plus a trailing
            ' point.
            Return conInvV
        End If

        Dim intReturnValue As Byte
        Dim intCodeState As Byte = conTOE
        Dim strThreshold As String = ""
        Dim strAnswer As String

        ' Generate threshold for transmition
        Select Case Threshold

            ' Every band yields five characters: 2.567 gives "2.567", 45.5 gives "45.50", 999
            ' gives "999.0" and 5000 gives "5000.". GetChannelParams reads the threshold back as a
            ' five-character field.
            Case Is < 10
                strThreshold = Replace(Format(Threshold, "0.000"), ",", ".")

            Case Is < 100
                strThreshold = Replace(Format(Threshold, "00.00"), ",", ".")

            Case Is < 1000
                strThreshold = Replace(Format(Threshold, "000.0"), ",", ".")

            Case Is < 10000
                strThreshold = Replace(Format(Threshold, "0000"), ",", ".") + "."

            Case Else
                Return conInvV

        End Select

        ' Code for sending full message
        Dim strCode As String = "#" + Format(channel, "00") + "L" + strThreshold + vbCr

        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)

                ' Sending message in Buffer
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 'Wait for answer

                    If Serialport.BytesToRead >= 1 Then 'Answer found

                        Thread.Sleep(intReadtimeout)
                        strAnswer = Serialport.ReadExisting

                        ' evaluating answer
                        Select Case True

                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select

                        Exit While

                    End If

                    tsDauer = Now - dtStarttime

                End While

            End Using

            ' Execute channelparameters to get set threshold
            Dim strChannel(-1) As String
            ' This runs after the port has been closed, because GetChannelParams opens it again.
            ' The threshold the device stored replaces the caller's value, when it can be read.
            If GetChannelParams(channel, strChannel) = conOK Then Threshold = CSng(Val(strChannel(8)))


            intReturnValue = intCodeState

        Catch ex As Exception
            intReturnValue = conComErr

        End Try
        Return intReturnValue

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetKeylock()
    ' Objective:        Set keylock function on device
    '
    ' Paramters:        Channel         < byte = (0 - 63)>      Channelnumber 
    '                   Keylock         < switch >              The new keylock mode
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Channel does not exist
    '                   conTOE          < byte = 4 >            Timeout Error
    Public Function SetKeylock(ByVal Channel As Byte, ByVal Keylock As Switch) As Byte

        ' State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'Code for message to be sent
        strCode = "#" + Format(Channel, "00") + "K" + CStr(Keylock) + vbCr
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1 'Wait for answer
                    If Serialport.BytesToRead >= 1 Then 'Answer detected
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluating answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select

                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
                intState = intCodeState
            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetBeeper()
    ' Objective:        Set beeper mode for error message: activate beeper or turn it off
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   Beeper          < SwitchTyp >           The new beeper mode: On or off
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Channel does not exist
    '                   conTOE          < byte = 4 >            Timeout Error
    Public Function SetBeeper(ByVal Channel As Byte, ByVal Beeper As Switch) As Byte

        'State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        Dim strCode As String

        'Message sending code
        strCode = "#" + Format(Channel, "00") + "Z" + CStr(Beeper) + vbCr
        Try

            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)
                dtStarttime = Now
                tsDauer = Now - dtStarttime
                While tsDauer.Seconds < 0.1
                    If Serialport.BytesToRead >= 1 Then 'Answer detected
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        'evaluation of answer
                        Select Case True
                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select

                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try
        Return intState
    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetOverloadLimits()
    ' Objective:        Set the limits of allowed overloads at the sensor input and at the output.
    '
    ' Paramters:        Channel         < byte = (0 - 63) >         Channelnumber
    '                                   Sensor
    '                                   Output
    '                   byVar           < byte (0, 1, 2, 10) >      current overload status
    ' Returnvalue:      conOK       < byte = 0 >        No error
    '                   conError    < byte = 1 >        Error
    '                   conInvCH    < byte = 3 >        Channel does not exist
    '                   conTOE      < byte = 4 >        Timeout Error
    Public Function SetOverloadLimits(ByVal Channel As Byte, ByRef Sensor As Byte, ByRef Output As Byte) As Byte

        'state control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        If Sensor >= 3 And Sensor <= 10 Or Sensor = 0 Then
            ' A limit of 10 is sent as code 0, the device's code for the tenfold limit. The caller
            ' sees 0 afterwards through ByRef. A caller may also pass that code 0 directly.
            If Sensor = 10 Then Sensor = 0
        Else
            ' reset
            Sensor = 3
        End If

        If Output >= 3 And Output <= 10 Or Output = 0 Then
            If Output = 10 Then Output = 0
        Else
            ' reset
            Output = 3
        End If

        Dim intState As Byte
        Dim intCodeState As Byte = conTOE
        ' Each limit is sent as one digit. Sensor 10 and Output 3 on channel 2 give "#02J03" + CR.
        Dim strCode As String

        'Create message sending code
        strCode = "#" + Format(Channel, "00") + "J" + CStr(Sensor) + CStr(Output) + vbCr

        Try
            Using serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                'Sending message in Buffer:
                serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 'wait for answer string

                    If serialport.BytesToRead >= 1 Then 'Answer detected
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = serialport.ReadExisting

                        'evaluating answer
                        Select Case True

                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError
                        End Select
                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While
                intState = intCodeState
            End Using

        Catch ex As Exception
            intState = conComErr

        End Try

        Return intState

    End Function
    '----------------------------------------------------------------------------------------------------
    ' Function:         SetDeviceName
    ' Objective:        Assignment of a device name only numbers and letters are allowed spaces are permitted
    '                   lower case letters will turned into upper cases
    '
    '-Tasks:           Setting parameter
    '
    ' Paramters:        Channel         < byte = (0 - 63) >     Channelnumber
    '                   Name            < string, max. 20 >     Variable for devicename
    'Returnvalue:       conOK           < byte = 0 >            No error
    '                   conError        < byte = 1 >            Error
    '                   conInvCH        < byte = 3 >            Channel does not exist
    '                   conTOE          < byte = 4 >            Timeout Error


    Public Function SetDeviceName(ByVal Channel As Byte, ByRef Name As String) As Byte

        ' State control
        If Channel < 0 Or Channel > byMaxChannel Then
            Return conInvCH
        End If

        ' 20 characters is the width of the name field that GetDeviceParams reads back.
        If Name.Length > 20 Then Name = Name.Substring(0, 20)

        'Builds up the device name
        Dim intState As Byte
        Dim chrNext As Char
        Dim intCodeState As Byte
        Dim strNext As String = ""
        Dim strCode As String
        ' Only 0-9, A-Z and space reach the device. Lower-case letters are shifted down by 32 to
        ' capitals, and every other character becomes a space, so "Rig-1b" is sent as "RIG 1B".
        ' The length never changes.
        For Count As Integer = 0 To Name.Length - 1 'Name as specified it will be converted to numbers and letters
            chrNext = Name(Count)

            Select Case True

                ' Accepted signs and letters 0..9, A..Z and space
                Case Asc(chrNext) >= 48 And Asc(chrNext) <= 57 'Numbers 0..9
                    strNext = strNext & chrNext

                Case Asc(chrNext) >= 65 And Asc(chrNext) <= 90 'A..Z
                    strNext = strNext & chrNext

                Case Asc(chrNext) >= 97 And Asc(chrNext) <= 122 'Lower case letters will be changed to capital letters
                    strNext = strNext & Chr(Asc(chrNext) - 32)

                Case Asc(chrNext) = 32 'space
                    strNext = strNext & chrNext


                Case Else
                    ' Code, anything else will be changed to a space
                    strNext = strNext & " " ' variable character


            End Select
        Next
        ' The cleaned name is handed back to the caller through ByRef.
        Name = strNext 'full name

        ' Code for sending full name
        strCode = "#" + Format(Channel, "00") + "F" + Name + vbCr

        intCodeState = conTOE ' Standard
        ' Send message to com port

        Try


            Using Serialport As SerialPort = My.Computer.Ports.OpenSerialPort(strComPort, intBaudrate, constParity, constDatenbits, constStopbits)
                Serialport.Write(strCode)

                dtStarttime = Now
                tsDauer = Now - dtStarttime

                While tsDauer.Seconds < 0.1 'wait for answer

                    If Serialport.BytesToRead >= 1 Then ' receipt
                        Thread.Sleep(intReadtimeout)
                        Dim strAnswer As String = Serialport.ReadExisting

                        ' evaluating answer
                        Select Case True

                            Case strAnswer.Contains("OK")
                                intCodeState = conOK

                            Case strAnswer.Contains("ERROR")
                                intCodeState = conError

                            Case strAnswer.Contains("BUSY")
                                intCodeState = conBusy

                            Case Else
                                intCodeState = conError

                        End Select


                        Exit While
                    End If
                    tsDauer = Now - dtStarttime
                End While

                intState = intCodeState

            End Using

        Catch ex As Exception
            intState = conComErr

        End Try
        Return intState
    End Function

End Class
