Option Explicit On
Imports System.IO

Module GlobalerCode
    ''' <summary>
    ''' Library object for serial communication. LoadIni passes it the port and baud rate, checks
    ''' the channel count through it, and sets its byMaxChannel to eight channels per restored
    ''' device.
    ''' </summary>
    Public M208 As New M208Libary.M208
    ''' <summary>
    ''' Owns the five tables once MakeTables has run.
    ''' </summary>
    Public dsDatensaetze As New DataSet
    ''' <summary>
    ''' Replaced in MakeTables by a table created inside dsDatensaetze. Code that uses these fields
    ''' must run after MakeTables to reach the tables the grids are bound to.
    ''' </summary>
    Public dtDevices As New DataTable("Devices")
    Public dtChannels As New DataTable("Channels")
    Public dtCalData As New DataTable("CalData")
    ''' <summary>
    ''' Holds the INI file one line per row. LoadIni fills it and SaveIni walks it as the template
    ''' for the rewritten file.
    ''' </summary>
    Public dtIniData As New DataTable("IniData")
    ''' <summary>
    ''' Holds one row per device number unlocked by the decrypted product key. DecodeKey fills it
    ''' and clears it whenever the key is rejected.
    ''' </summary>
    Public dtUnlDevices As New DataTable("UnlDevices")
    ''' <summary>
    ''' ShowDevice and Clear set this to False while they fill form controls, and back to True when
    ''' they finish.
    ''' </summary>
    Public bSet As Boolean = False

    Public Const strprogname As String = "M208 Control Center"
    Public strComPort As String
    Public intBaudrate As Integer
    Public strProgrammversion As String = ""
    Public strIniInhalt As String = ""
    Public bIniError As Boolean = False
    ''' <summary>
    ''' ID of the device shown on the main tab, where 0 means none. Clear resets it to 0, SaveIni
    ''' omits the Last Device value when it is 0, and LoadIni restores it before calling ShowDevice.
    ''' </summary>
    Public byDevice As Byte
    ''' <summary>
    ''' Read from the Load Devices section. When False, LoadIni does not offer to restore the saved
    ''' device list at all.
    ''' </summary>
    Public bLoadDevice As Boolean
    ''' <summary>
    ''' Paired with byPkey in Decrypt. Its eight bytes match the 64-bit block size that TripleDES
    ''' requires for its IV.
    ''' </summary>
    Private byiv() As Byte = {165, 11, 168, 126, 69, 78, 20, 219} ' Initialization Vector for Encryption
    ''' <summary>
    ''' Built by DecodeKey from the reference key. Decrypt uses it without checking, so DecodeKey
    ''' must run first.
    ''' </summary>
    Private byPkey() As Byte ' Private Key for Encryption / Decryption
    Public strProductkey As String = ""
    Public strReferencekey As String = ""
    Public strProductversion As String = "Basic"
    ''' <summary>
    ''' Taken from field 2 of the decrypted key. Values 0 to 3 select Basic, Full, TEDS or Logger,
    ''' and any other value is reset to 0 along with both keys.
    ''' </summary>
    Public intProductversion As Integer = 0
    ''' <summary>
    ''' Decrypted product key split on '-'. DecodeKey reads field 2 as the product version, fields 3
    ''' to 10 as unlocked device numbers, and field 11 as the reference key.
    ''' </summary>
    Public strPKeyContent() As String
    Public bAbort As Boolean = False
    Public bAlarmsound As Boolean = False
    Public bTempMoni As Boolean = False
    ''' <summary>
    ''' Upper temperature limit, read from and written to the Temperature Monitoring section as an
    ''' integer after the '='.
    ''' </summary>
    Public intULTemp As Integer
    Public intLLTemp As Integer
    ''' <summary>
    ''' Header line for the temperature log. It is 74 characters including the CR LF, which is why
    ''' SaveTempLogFile treats a length of 75 or less as "no events".
    ''' </summary>
    Public strTempProtokoll As String = "Date" & vbTab & "Time" & vbTab & "Device" & vbTab & "Serial Number" _
        & vbTab & "Error" & vbTab & "T int. [°C]" & vbTab & "T min. [°C]" & vbTab & _
        "T max. [°C]" & vbNewLine


#Region "Routinen"
#Region "Initialisieren"

    Public Sub MakeTables()
        Dim dcColumn As New DataColumn()

        'Geräte
        dtDevices = dsDatensaetze.Tables.Add("Devices")

        ' MakeTables must run once before any other routine here. Tables.Add(name) creates a new
        ' table inside dsDatensaetze and rebinds the module field, so the instances created at
        ' declaration are replaced. A second call would throw, because a DataSet rejects duplicate
        ' table names.
        With dtDevices
            ' Column order here is the field order that SaveIni writes and LoadIni reads back by
            ' position. Inserting or reordering a column changes the saved INI layout.
            dcColumn = .Columns.Add("DeviceID", GetType(Integer))
            dcColumn.Caption = "Device-ID"
            .Columns.Add("Serialnumber", GetType(String))
            .Columns.Add("Name", GetType(String))
            .Columns.Add("ComPort", GetType(String))
            .Columns.Add("Baudrate", GetType(String))
            .Columns.Add("DisplayModus", GetType(String))
            .Columns.Add("Keylock", GetType(Boolean))
            .Columns.Add("Beeper", GetType(Boolean))
            .Columns.Add("OLLSensor", GetType(Byte))
            .Columns.Add("OLLOutput", GetType(Byte))
            .Columns.Add("RotatingDisplay", GetType(String))
            ' Holds 48 space-separated correction values, six rows of eight channels, which
            ' ShowDevice splits into dtCalData.
            .Columns.Add("CalData", GetType(String))
            .Columns.Add("Temperature", GetType(Integer))
            .Columns.Add("LockAll", GetType(Boolean))
        End With

        'Kanäle
        dtChannels = dsDatensaetze.Tables.Add("Channels")

        With dtChannels
            .Columns.Add("Channelnumber", GetType(Integer))
            .Columns.Add("Device", GetType(String))
            .Columns.Add("Devicename", GetType(String))
            .Columns.Add("Activ", GetType(Boolean))
            .Columns.Add("Lowpass", GetType(String))
            .Columns.Add("Highpass", GetType(String))
            .Columns.Add("HighpassActiv", GetType(Boolean))
            .Columns.Add("Gain", GetType(Byte))
            .Columns.Add("Sensitivity", GetType(String))
            .Columns.Add("SensitivityUnit", GetType(String))
            .Columns.Add("DisplayModus", GetType(String))
            .Columns.Add("DisplayUnit", GetType(String))
            .Columns.Add("Relais", GetType(Boolean))
            .Columns.Add("Threshold", GetType(String))
            .Columns.Add("IEPE", GetType(Boolean))
            .Columns.Add("TedsMan", GetType(String))
            .Columns.Add("TedsType", GetType(String))
            .Columns.Add("TedsLetter", GetType(String))
            .Columns.Add("TedsVersion", GetType(String))
            .Columns.Add("TedsSerial", GetType(String))
            .Columns.Add("TedsDirection", GetType(String))
            .Columns.Add("TedsMeasNbr", GetType(String))
            .Columns.Add("TedsUser", GetType(String))
            .Columns.Add("TedsRawROM", GetType(String))
            .Columns.Add("TedsRawAPP", GetType(String))
            .Columns.Add("TedsRawEEP", GetType(String))
            ' Its 27 columns correspond index by index to the 27-element ItemArray that LoadIni
            ' builds from each saved channel line.
            .Columns.Add("ChannelParams", GetType(String))
        End With

        'Kalibrierdaten
        dtCalData = dsDatensaetze.Tables.Add("CalData")

        ' ID plus eight channel columns, matching the nine-element ItemArray that ShowDevice
        ' builds for each calibration row.
        With dtCalData
            .Columns.Add("ID", GetType(String))
            .Columns.Add("CH1", GetType(String))
            .Columns.Add("CH2", GetType(String))
            .Columns.Add("CH3", GetType(String))
            .Columns.Add("CH4", GetType(String))
            .Columns.Add("CH5", GetType(String))
            .Columns.Add("CH6", GetType(String))
            .Columns.Add("CH7", GetType(String))
            .Columns.Add("CH8", GetType(String))
        End With

        'INIDaten
        dtIniData = dsDatensaetze.Tables.Add("IniData")

        With dtIniData
            ' Single column, holding the raw text of one INI line per row.
            .Columns.Add("Daten", GetType(String))
        End With

        'All Devices
        dtUnlDevices = dsDatensaetze.Tables.Add("UnlDevices")
        With dtUnlDevices
            ' Unlocked device numbers as integers, one per row.
            .Columns.Add("Devices", GetType(Integer))
        End With

        'Datagridview Devices
        With frmMain.dgvDevices
            .AllowUserToAddRows = False
            ' DataSource is assigned before the column settings because the columns looked up by
            ' name only exist once the grid has generated them from the bound table.
            .DataSource = dtDevices
            .Columns("DeviceID").HeaderText = "ID"
            .Columns("DeviceID").Frozen = True
            .Columns("DeviceID").Width = 30
            .Columns("DeviceID").Visible = True
            .Columns("DeviceID").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("Serialnumber").HeaderText = "Serial Number"
            .Columns("Serialnumber").Frozen = True
            .Columns("Serialnumber").Width = 100
            .Columns("Serialnumber").DividerWidth = 2
            .Columns("Name").HeaderText = "Device Name"
            .Columns("Name").Width = 140
            .Columns("ComPort").HeaderText = "ComPort"
            .Columns("ComPort").Width = 60
            .Columns("Baudrate").HeaderText = "Baudrate"
            .Columns("Baudrate").Width = 60
            .Columns("DisplayModus").HeaderText = "Display" & vbNewLine & "Mode"
            .Columns("DisplayModus").Width = 60
            .Columns("Keylock").HeaderText = "Key" & vbNewLine & "Lock"
            .Columns("Keylock").Width = 60
            .Columns("Beeper").HeaderText = "Beeper"
            .Columns("Beeper").Width = 60
            .Columns("RotatingDisplay").HeaderText = "Alternating" & vbNewLine & "Display"
            .Columns("RotatingDisplay").Width = 70
            .Columns("OLLSensor").HeaderText = "Overload" & vbNewLine & "Limit" & vbNewLine _
            & "Sensor [V]"
            .Columns("OLLSensor").Width = 70
            .Columns("OLLOutput").HeaderText = "Overload" & vbNewLine & "Limit" & vbNewLine _
            & "Output [V]"
            .Columns("OLLOutput").Width = 70
            .Columns("CalData").HeaderText = "Calibration" & vbNewLine & "Data"
            .Columns("CalData").Width = 100
            .Columns("Temperature").HeaderText = "Device" & vbNewLine & "Temperature" _
            & vbNewLine & "[°C]"
            .Columns("Temperature").Width = 75
            .Columns("LockAll").HeaderText = "Lock" & vbNewLine & "All"
            .Columns("LockAll").Width = 60

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        End With

        'Datagridview Chnnels
        With frmMain.dgvChannels
            .AllowUserToAddRows = False
            .DataSource = dtChannels
            .Columns("Channelnumber").HeaderText = "Channel" & vbNewLine & "Number"
            .Columns("Channelnumber").Frozen = True
            .Columns("Channelnumber").DividerWidth = 2
            .Columns("Channelnumber").Width = 60
            .Columns("Device").HeaderText = "Device"
            .Columns("Device").Width = 60
            .Columns("Devicename").HeaderText = "Device Name"
            .Columns("Devicename").Width = 140
            .Columns("Activ").HeaderText = "Active"
            .Columns("Activ").Width = 40
            .Columns("Lowpass").HeaderText = "Lowpass"
            .Columns("Lowpass").Width = 55
            .Columns("Highpass").HeaderText = "Highpass"
            .Columns("Highpass").Width = 55
            .Columns("HighpassActiv").HeaderText = "Highpass" & vbNewLine & "enabled"
            .Columns("HighpassActiv").Width = 60
            .Columns("Gain").HeaderText = "20x" & vbNewLine & "Gain" & vbNewLine & "[dB]"
            .Columns("Gain").Width = 40
            .Columns("Sensitivity").HeaderText = "Sensitivity"
            .Columns("Sensitivity").Width = 55
            .Columns("SensitivityUnit").HeaderText = "Unit"
            .Columns("SensitivityUnit").Width = 55
            .Columns("DisplayModus").HeaderText = "Display" & vbNewLine & "Mode"
            .Columns("DisplayModus").Width = 55
            .Columns("DisplayUnit").HeaderText = "Display" & vbNewLine & "Unit"
            .Columns("DisplayUnit").Width = 55
            .Columns("Relais").HeaderText = "Alarm"
            .Columns("Relais").Width = 55
            .Columns("Threshold").HeaderText = "Alarm" & vbNewLine & "Threshold"
            .Columns("Threshold").Width = 55
            .Columns("IEPE").HeaderText = "IEPE"
            .Columns("IEPE").Width = 35
            .Columns("TedsMan").HeaderText = "TEDS" & vbNewLine & "Manufacturer"
            .Columns("TedsMan").Width = 70
            .Columns("TedsType").HeaderText = "TEDS" & vbNewLine & "Sensor" & vbNewLine _
            & "Type"
            .Columns("TedsType").Width = 60
            .Columns("TedsLetter").HeaderText = "TEDS" & vbNewLine & "Version" & vbNewLine _
            & "Letter"
            .Columns("TedsLetter").Width = 60
            .Columns("TedsVersion").HeaderText = "TEDS" & vbNewLine & "Version" & vbNewLine _
            & "Number"
            .Columns("TedsVersion").Width = 60
            .Columns("TedsSerial").HeaderText = "TEDS" & vbNewLine & "Serial" & vbNewLine _
            & "Number"
            .Columns("TedsSerial").Width = 60
            .Columns("TedsDirection").HeaderText = "TEDS" & vbNewLine & "Measuring" _
            & vbNewLine & "Direction"
            .Columns("TedsDirection").Width = 70
            .Columns("TedsMeasNbr").HeaderText = "TEDS" & vbNewLine & "Measuring" & vbNewLine _
            & "Point"
            .Columns("TedsMeasNbr").Width = 70
            .Columns("TedsUser").HeaderText = "TEDS" & vbNewLine & "User text"
            .Columns("TedsUser").Width = 60
            .Columns("TedsRawROM").HeaderText = "TEDS raw" & vbNewLine & "ROM"
            .Columns("TedsRawROM").Width = 80
            .Columns("TedsRawAPP").HeaderText = "TEDS raw" & vbNewLine & "Application" & _
            vbNewLine & "Register"
            .Columns("TedsRawAPP").Width = 80
            .Columns("TedsRawEEP").HeaderText = "TEDS raw" & vbNewLine & "EEPROM"
            .Columns("TedsRawEEP").Width = 80
            ' Hidden in the grid but still part of dtChannels, so SaveIni writes it and LoadIni
            ' reads it back as field 26.
            .Columns("ChannelParams").Visible = False

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        End With

        'Datagridview Caldata
        With frmMain.dgvCalData
            .AllowUserToAddRows = False
            ' Each of the six calibration rows, from 0 dB to full-scale value, shows one
            ' correction per channel across CH1 to CH8.
            .DataSource = dtCalData
            .Columns("ID").HeaderText = "ID"
            .Columns("ID").Frozen = True
            .Columns("ID").Width = 120
            .Columns("CH1").HeaderText = "CH1"
            .Columns("CH1").Width = 50
            .Columns("CH2").HeaderText = "CH2"
            .Columns("CH2").Width = 50
            .Columns("CH3").HeaderText = "CH3"
            .Columns("CH3").Width = 50
            .Columns("CH4").HeaderText = "CH4"
            .Columns("CH4").Width = 50
            .Columns("CH5").HeaderText = "CH5"
            .Columns("CH5").Width = 50
            .Columns("CH6").HeaderText = "CH6"
            .Columns("CH6").Width = 50
            .Columns("CH7").HeaderText = "CH7"
            .Columns("CH7").Width = 50
            .Columns("CH8").HeaderText = "CH8"
            .Columns("CH8").Width = 50

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        End With

    End Sub

#End Region

#Region "Ini Datei"

    ''' <summary>
    ''' Rewrites the INI file from the template lines held in dtIniData. Comments, blank lines and
    ''' section headers are copied in order, and each header is followed by the current value of its
    ''' setting. Any other line, such as an old value loaded from the previous file, matches no Case
    ''' and is not written. That is how stale values are replaced. On failure a message is shown and
    ''' the file may be left partly written.
    ''' </summary>
    Public Sub SaveIni()
        Dim dataRow As DataRow
        Dim strLine As String
        Dim sw As StreamWriter
        Dim intRow As Integer
        Dim strRow As String
        Dim intDevice, intChannelColumn As Integer
        Dim intDeviceColumn As Integer
        Dim drChannel As DataRow

        Try
            ' The second argument False overwrites the file rather than appending, so the file
            ' ends up with only what this loop writes.
            sw = New StreamWriter("C:\Users\Public\Documents\Belvora Radebeul\M208CC\M208CC.ini", False, System.Text.Encoding.UTF8)

            'INI-Datei durchgehen
            For intRow = 0 To dtIniData.Rows.Count - 1
                dataRow = dtIniData.Rows(intRow)
                ' Select Case True runs the first Case whose condition is True, so the order of
                ' the checks decides which one handles a line.
                strLine = CStr(dataRow(0))

                Select Case True
                    'Hinzufügen von Daten
                    Case strLine.StartsWith(";") : sw.WriteLine(strLine)
                    ' Blank lines are kept so the section layout matches the template that LoadIni
                    ' expects when it reads by offset from each header.
                    Case strLine = "" : sw.WriteLine(strLine)
                    ' The program version is written directly after its header. LoadIni compares
                    ' that line with strProgrammversion and discards the file on a mismatch.
                    Case strLine.Contains("[Programm Version]") : sw.WriteLine(strLine) : _
                        sw.WriteLine(strProgrammversion)
                    Case strLine.Contains("[Product Key]")
                        sw.WriteLine(strLine)
                        ' An empty key is left out, so the next line after the header is blank.
                        ' LoadIni then skips the key instead of reading an empty one.
                        If strProductkey <> "" Then sw.WriteLine(strProductkey)
                    Case strLine.Contains("[Reference Key]") : sw.WriteLine(strLine)
                        If strReferencekey <> "" Then sw.WriteLine(strReferencekey)
                    ' Booleans are written as "True" or "False", which CBool in LoadIni turns back
                    ' into the value.
                    Case strLine.Contains("[Load Devices]") : sw.WriteLine(strLine) : _
                        sw.WriteLine(bLoadDevice)
                    Case strLine.Contains("[Alarmsound]") : sw.WriteLine(strLine) : _
                        sw.WriteLine("Activity=" & bAlarmsound)
                    Case strLine.Contains("[Refresh rate]") : sw.WriteLine(strLine) : _
                        sw.WriteLine("Refresh rate (ms)=" & frmMain.tDeviceChannelsUpdater.Interval)
                    ' The port and baud rate go on the two lines after the header, each after an
                    ' '='. LoadIni reads them from those exact offsets.
                    Case strLine.Contains("[ComPort]") : sw.WriteLine(strLine) : _
                        sw.WriteLine("ComPort=" & strComPort) : sw.WriteLine("Baudrate=" & intBaudrate.ToString)
                    Case strLine.Contains("[Temperature Monitoring]") : sw.WriteLine(strLine)
                        sw.WriteLine("Activity=" & bTempMoni)
                        sw.WriteLine("Lower Limit (°C)=" & intLLTemp)
                        sw.WriteLine("Upper Limit (°C)=" & intULTemp)
                    Case strLine.Contains("[Last Device]") : sw.WriteLine(strLine)
                        ' A device number of 0 is not written. LoadIni then finds an empty line
                        ' after the header and leaves byDevice unchanged.
                        If byDevice <> 0 Then sw.WriteLine(byDevice.ToString)
                    Case strLine.Contains("[Device List]")
                        sw.WriteLine(strLine)
                        ' The device count is written before the rows. LoadIni reads that count
                        ' line to know how many device lines follow and to size byMaxChannel.
                        If dtDevices.Rows.Count <> 0 Then
                            sw.WriteLine(dtDevices.Rows.Count) 'Daten von Geräten
                            strRow = ""

                            For intDevice = 0 To (dtDevices.Rows.Count - 1)
                                For intDeviceColumn = 0 To (frmMain.dgvDevices.Columns.Count - 1)
                                    If intDeviceColumn = 0 Then
                                        strRow = CStr(dtDevices.Rows(intDevice)(intDeviceColumn))
                                    Else
                                        ' Fields are joined with tabs, and any CR LF inside a
                                        ' value is removed so that each device stays on one INI
                                        ' line. For example, ID 1, serial 42 and name "Rig" start
                                        ' as "1<TAB>42<TAB>Rig".
                                        strRow = Replace(strRow & vbTab & dtDevices.Rows(intDevice)(intDeviceColumn), vbNewLine, "")
                                    End If
                                Next

                                sw.WriteLine(strRow)
                                strRow = ""
                            Next
                        End If

                    Case strLine.Contains("[Channel List]")
                        sw.WriteLine(strLine)
                        ' Channel rows are written only when devices exist. Unlike the device list
                        ' there is no count line, so LoadIni reads byMaxChannel rows starting
                        ' directly after this header.
                        If dtDevices.Rows.Count <> 0 Then

                            'Daten von Kanälen
                            strRow = ""

                            For Each drChannel In dtChannels.Rows
                                For intChannelColumn = 0 To (dtChannels.Columns.Count - 1)
                                    If intChannelColumn = 0 Then
                                        strRow = CStr(drChannel(intChannelColumn))
                                    Else
                                        ' The same tab join and CR LF removal is used as for
                                        ' devices, across all 27 dtChannels columns in table
                                        ' order.
                                        strRow = Replace(strRow & vbTab & drChannel(intChannelColumn), vbNewLine, "")
                                    End If
                                Next

                                sw.WriteLine(strRow)
                                strRow = ""
                            Next
                        End If

                    Case strLine.Contains("[Device Sets]") : sw.WriteLine(strLine)
                End Select

            Next

            ' The writer is closed only on the success path. The Catch below shows the error and
            ' returns without closing it.
            sw.Close()

        Catch ex As Exception
            ' Any I/O or conversion error ends the save with a generic message followed by the
            ' exception text.
            MessageBox.Show(My.Resources.strGlobalError & vbNewLine & ex.Message, _
                strprogname, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try
    End Sub

#End Region

#Region "Devices"

    ''' <summary>
    ''' Finds the dtDevices row whose first column equals Devicenumber and copies its settings into
    ''' the main tab controls. It also rebuilds dtCalData from that row's calibration string and
    ''' enables or disables the editing groups from LockAll. When Show is True it switches to the
    ''' first tab. Any exception shows an error and closes the main form.
    ''' </summary>
    Public Sub ShowDevice(ByVal Devicenumber As Byte, ByVal Show As Boolean)
        Dim dataRow As DataRow
        Dim intRow As Integer
        Dim strCalData() As String
        Dim drNew As DataRow
        Dim strCalpoint As String
        Dim intCalPointRow As Integer

        'Gerätedisplay anzeigen
        Try
            ' With no devices it returns before byDevice is touched, so the previous selection is
            ' kept.
            If dtDevices.Rows.Count = 0 Then Return
            ' byDevice is updated before the search, so it changes even when no row matches. In
            ' that case the controls keep their old contents.
            byDevice = Devicenumber

            For intRow = 0 To (dtDevices.Rows.Count - 1)
                dataRow = dtDevices.Rows(intRow)

                ' Column 0 is DeviceID, an Integer, compared with the Byte argument through the
                ' language's implicit conversion.
                If dataRow(0) = Devicenumber Then
                    ' Lowered while the controls are being filled and raised again only after the
                    ' calibration rows are built.
                    bSet = False

                    frmMain.txtNBR.Text = CStr(dataRow(0))
                    frmMain.txtName.Text = CStr(dataRow("Name"))
                    frmMain.cbSerNo.Text = CStr(dataRow("Serialnumber"))
                    If dataRow("Displaymodus") = "RMS" Then
                        frmMain.rbRMS.Checked = True
                    Else : frmMain.rbPEAK.Checked = True
                    End If

                    If dataRow("Keylock") = True Then
                        frmMain.rbKLon.Checked = True
                    Else : frmMain.rbKLoff.Checked = True
                    End If

                    If dataRow("Beeper") = True Then
                        frmMain.rbBeepon.Checked = True
                    Else : frmMain.rbBeepoff.Checked = True
                    End If

                    ' This column holds either "ON" or a channel number as text. For example, "3"
                    ' selects index 2 of cbChNbr. Text that is neither makes CInt throw, which
                    ' lands in the Catch and closes the form.
                    If dataRow("RotatingDisplay") = "ON" Then
                        frmMain.rbADon.Checked = True : frmMain.cbChNbr.Enabled = True
                    Else : frmMain.rbADoff.Checked = True
                        frmMain.cbChNbr.SelectedIndex = CInt(dataRow("RotatingDisplay")) - 1
                        frmMain.cbChNbr.Enabled = False
                    End If

                    ' A locked device also greys out its editing groups through LockDevice.
                    ' Otherwise UnlockDevice re-enables them, so switching devices never leaves
                    ' another device's lock state on screen.
                    If dataRow("LockAll") = True Then 'Gerät gesperrt
                        frmMain.rbLockall.Checked = True
                        LockDevice()
                    Else : frmMain.rbUnlockall.Checked = True
                        UnlockDevice()
                    End If

                    ' Stored limits are offset by 3 to get the list index. For example, a stored 5
                    ' selects index 2, so both combo lists must begin with the value 3.
                    frmMain.cbOLSensor.SelectedIndex = CInt(dataRow("OLLSensor")) - 3
                    frmMain.cbOLOutput.SelectedIndex = CInt(dataRow("OLLOutput")) - 3
                    frmMain.txtTemp.Text = dataRow("Temperature").ToString & "°C"

                    'Kalibrierdaten einlesen
                    dtCalData.Clear()
                    ' The string must hold at least 48 values. Row r reads elements 8r to 8r+7, so
                    ' the 40 dB row (r = 2) uses elements 16 to 23, and a shorter string throws
                    ' into the Catch.
                    strCalData = Split(CStr(dataRow("CalData")), " ")
                    For intCalPointRow = 0 To 5
                        drNew = dtCalData.NewRow

                        Select Case intCalPointRow
                            Case 0 : strCalpoint = "Correction value 0dB"
                            Case 1 : strCalpoint = "Correction value 20dB"
                            Case 2 : strCalpoint = "Correction value 40dB"
                            Case 3 : strCalpoint = "Correction value 60dB"
                            Case 4 : strCalpoint = "Correction value zero point"
                            Case 5 : strCalpoint = "Correction value final value"
                            Case Else : bSet = True : Return
                        End Select

                        ' The first cell is the row label and the next eight are the per-channel
                        ' corrections, in the order of the CH1 to CH8 columns.
                        drNew.ItemArray = New Object() {strCalpoint, strCalData(8 * intCalPointRow), _
                                           strCalData(8 * intCalPointRow + 1), _
                                           strCalData(8 * intCalPointRow + 2), _
                                           strCalData(8 * intCalPointRow + 3), _
                                           strCalData(8 * intCalPointRow + 4), _
                                           strCalData(8 * intCalPointRow + 5), _
                                           strCalData(8 * intCalPointRow + 6), _
                                           strCalData(8 * intCalPointRow + 7)}

                        dtCalData.Rows.Add(drNew)
                    Next

                    ' Exit For stops the search at the first matching ID, so duplicate IDs show
                    ' only the first row.
                    bSet = True
                    Exit For

                End If

            Next

            ' This runs whether or not a row matched, so the first tab is selected even when the
            ' number was not found.
            If Show = True Then frmMain.tcFormMain.SelectTab(0)

        Catch ex As Exception
            ' Any failure while filling the controls, such as a missing calibration value or a bad
            ' stored number, closes the main form after the message.
            MessageBox.Show(My.Resources.strGlobalError & vbNewLine & ex.Message, _
                strprogname, MessageBoxButtons.OK, MessageBoxIcon.Error)
            frmMain.Close()
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Enables every per-device editing group. It is the exact counterpart of LockDevice, and both
    ''' must list the same controls.
    ''' </summary>
    Public Sub UnlockDevice()
        frmMain.gbAlternatingDisplay.Enabled = True
        frmMain.gbBeeper.Enabled = True
        frmMain.gbCalData.Enabled = True
        frmMain.gbDisplayModus.Enabled = True
        frmMain.gbKeylock.Enabled = True
        frmMain.btnChangeName.Enabled = True
        frmMain.gbOverloadlimits.Enabled = True
    End Sub

    ''' <summary>
    ''' Disables the same controls that UnlockDevice enables. Clear and ShowDevice use it to block
    ''' editing for locked devices or when no device is loaded.
    ''' </summary>
    Public Sub LockDevice()
        frmMain.gbAlternatingDisplay.Enabled = False
        frmMain.gbBeeper.Enabled = False
        frmMain.gbCalData.Enabled = False
        frmMain.gbDisplayModus.Enabled = False
        frmMain.gbKeylock.Enabled = False
        frmMain.btnChangeName.Enabled = False
        frmMain.gbOverloadlimits.Enabled = False
    End Sub

    ''' <summary>
    ''' Maps a status code from the device library to a message box. Code 0 means success and shows
    ''' nothing. Codes 1 to 6 add a common hint line, and unknown codes fall back to the general
    ''' error text.
    ''' </summary>
    Public Sub ShowFehler(ByVal Fehler As Byte)
        Select Case Fehler
            Case 0 : Return
            Case 1 : MessageBox.Show(My.Resources.strallgError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 2 : MessageBox.Show(My.Resources.strComPortError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 3 : MessageBox.Show(My.Resources.strInvalidChannelError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 4 : MessageBox.Show(My.Resources.strTimeoutError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 5 : MessageBox.Show(My.Resources.strInvalidValueError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 6 : MessageBox.Show(My.Resources.strTedsError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Code 7 shows the busy message without the hint line.
            Case 7 : MessageBox.Show(My.Resources.strBusyError, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' In a single-line If, both colon-separated calls are conditional. The channel
                ' table is refreshed and redrawn for byDevice only when the second tab is showing.
                If frmMain.tcFormMain.SelectedIndex = 1 Then frmMain.RefreshChannels(byDevice) : frmMain.ShowChannels(byDevice)                  'Kanäle anzeigen
            Case Else : MessageBox.Show(My.Resources.strallgError & vbNewLine & _
                    My.Resources.strErrorhinweis, strprogname, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

    End Sub

    ''' <summary>
    ''' Returns the program to a no-device state. It empties the device, channel and calibration
    ''' tables, the tree, the channel controls and the serial-number list. It then locks the editing
    ''' groups, disables device buttons, zeroes all eight saturation bars and forgets the COM
    ''' settings.
    ''' </summary>
    Public Sub Clear()
        Dim intChannel As Byte

        dtDevices.Clear()
        dtChannels.Clear()
        dtCalData.Clear()
        ' Held False while controls are reset and set True again once the main reset is done.
        bSet = False

        'Treeview bereinigen
        frmMain.tnDevices.Nodes.Clear()
        'Delete old Channels on Maindisplay ("Master-Control")
        ClearChannels(frmMain.tpDeviceChannels.Controls)

        frmMain.cbSerNo.Items.Clear()
        frmMain.cbSerNo.Text = ""
        frmMain.cbChNbr.Text = ""
        frmMain.txtNBR.Text = ""
        frmMain.txtName.Text = ""
        LockDevice()

        frmMain.btnClear.Enabled = False
        frmMain.btnCheckTeds.Enabled = False
        frmMain.btnRefresh.Enabled = False

        ' Zero marks "no device", so a later SaveIni writes no Last Device value.
        byDevice = 0
        bSet = True

        ' Channels are numbered 1 to 8, matching the cases handled by SetSaturationBar.
        For intChannel = 1 To 8
            SetSaturationBar(intChannel, 0)
        Next

        ' Assigning Nothing to the Integer sets it to 0.
        strComPort = Nothing
        intBaudrate = Nothing
        frmMain.txtComPort.Text = ""
        frmMain.txtBaudrate.Text = ""
        frmMain.txtTemp.Text = ""

    End Sub

    ''' <summary>
    ''' Walks a control tree recursively and resets every channel widget, recognised by a fragment
    ''' of its Name, to its neutral state. Matching is case-sensitive, and the first matching Case
    ''' wins. The matched control is cast to the type its fragment implies, so a control whose name
    ''' contains a fragment but has another type would make CType throw.
    ''' </summary>
    Public Sub ClearChannels(ByVal ctrls As Control.ControlCollection)
        Dim s As String
        Dim grpBox As GroupBox
        Dim Lbl As Label
        Dim rdbutton As RadioButton
        Dim txtBox As TextBox
        Dim ctrl As Control
        Dim cbo As ComboBox
        Dim chBox As CheckBox


        ' Loop through each control in the page
        For Each ctrl In ctrls
            ' Name is used for matching because the channel widgets are told apart by naming
            ' convention rather than by type.
            s = ctrl.Name

            Select Case True

                Case s.Contains("gbCh")
                    grpBox = CType(ctrl, GroupBox)

                    With grpBox
                        .Text = My.Resources.strChannel
                        .Enabled = False
                    End With

                Case s.Contains("txtFilterCh")
                    txtBox = CType(ctrl, TextBox)

                    With txtBox
                        .Text = "undefined - undefined"

                    End With

                Case s.Contains("txtVCh")
                    txtBox = CType(ctrl, TextBox)

                    With txtBox

                        .Text = " - "

                    End With

                Case s.Contains("cbDUCh") 'ComboBox

                    cbo = CType(ctrl, ComboBox)

                    With cbo
                        .SelectedIndex = 0
                    End With

                Case s.Contains("txtAGCh")
                    txtBox = CType(ctrl, TextBox)

                    With txtBox
                        .Text = "-"
                    End With

                ' Matches only the exact casing "txtSenCH", because String.Contains compares
                ' case-sensitively.
                Case s.Contains("txtSenCH")
                    txtBox = CType(ctrl, TextBox)

                    With txtBox
                        .Text = ""
                    End With

                Case s.Contains("lblSUCh")
                    Lbl = CType(ctrl, Label)

                    With Lbl
                        .Text = ""
                    End With

                Case s.Contains("cbxHPCh")
                    chBox = CType(ctrl, CheckBox)

                    With chBox
                        .Checked = False
                    End With

                Case s.Contains("cbGainCh") 'ComboBox

                    cbo = CType(ctrl, ComboBox)

                    With cbo
                        .SelectedIndex = 0
                    End With

                Case s.Contains("rbCHOFF") 'OFF
                    rdbutton = CType(ctrl, RadioButton)

                    With rdbutton
                        .Checked = True
                    End With

                Case s.Contains("rbIEPEOFF") 'OFF
                    rdbutton = CType(ctrl, RadioButton)

                    With rdbutton
                        .Checked = True
                    End With

                Case s.Contains("rbAlarmOffCh") 'OFF
                    rdbutton = CType(ctrl, RadioButton)

                    With rdbutton
                        .Checked = True
                    End With

                Case s.Contains("txtTHCh")
                    txtBox = CType(ctrl, TextBox)

                    With txtBox
                        .Text = ""
                    End With

            End Select

            ' Recursion happens for every control, including matched ones, so widgets nested
            ' inside the channel group boxes are reached.
            ClearChannels(ctrl.Controls)

        Next ctrl


    End Sub

    ''' <summary>
    ''' Sets saturation bar 1 to 8 to Value and updates its tooltip. Any other index matches no Case
    ''' and is ignored.
    ''' </summary>
    Public Sub SetSaturationBar(ByVal SEIndex As Byte, ByVal Value As Integer)
        Select Case SEIndex
            Case 1
                frmMain.sbCh1.Momentanwert = Value
                ' Value is a percentage. For example, 42 gives a tooltip of the saturation text
                ' followed by "42%".
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh1, My.Resources.strSaturation & CStr(Value) & "%")
            Case 2
                frmMain.sbCh2.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh2, My.Resources.strSaturation & CStr(Value) & "%")
            Case 3
                frmMain.sbCh3.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh3, My.Resources.strSaturation & CStr(Value) & "%")
            Case 4
                frmMain.sbCh4.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh4, My.Resources.strSaturation & CStr(Value) & "%")
            Case 5
                frmMain.sbCh5.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh5, My.Resources.strSaturation & CStr(Value) & "%")
            Case 6
                frmMain.sbCh6.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh6, My.Resources.strSaturation & CStr(Value) & "%")
            Case 7
                frmMain.sbCh7.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh7, My.Resources.strSaturation & CStr(Value) & "%")
            Case 8
                frmMain.sbCh8.Momentanwert = Value
                frmMain.ttSaturation.SetToolTip(frmMain.sbCh8, My.Resources.strSaturation & CStr(Value) & "%")
        End Select

    End Sub

#End Region

#Region "Protection"

    ''' <summary>
    ''' Ensures the INI file exists, creating it from the INIText resource when missing, then loads
    ''' every line into dtIniData and walks it section by section. Each section reads the lines
    ''' after its header by fixed offset. Several branches advance the loop counter themselves to
    ''' skip the lines they consumed. After the walk the stored keys are decoded. It returns True
    ''' only when the saved device list was not restored. Any failure deletes the file, sets
    ''' bIniError, closes the main form and returns False.
    ''' </summary>
    Public Function LoadIni() As Boolean
        ' The FileInfo is kept so that the error paths can delete the same file.
        Dim fi As New FileInfo(Path.GetFullPath("C:\Users\Public\Documents\Belvora Radebeul\M208CC\M208CC.ini"))
        Dim dataRow As DataRow
        Dim strLine As String
        Dim sr As StreamReader
        Dim intRow, intRows As Integer
        Dim fs As FileStream
        Dim sw As StreamWriter
        Dim intChannel As Integer
        Dim dResult As DialogResult
        Dim strInfo() As String
        Dim drNew As DataRow
        Dim byResult As Byte
        Dim byChannels As Byte
        Dim tndevice As TreeNode
        Dim intDevices As Integer
        Dim intCurCH As Integer
        Dim intChNbr As Integer


        'INI überprüfen und ggf. anlegen
        If fi.Exists = False Then
            ' Missing folders are created first. The new file is then filled with the template
            ' text, so the walk below always finds the expected headers.
            fi.Directory.Create()
            fs = File.Create("C:\Users\Public\Documents\Belvora Radebeul\M208CC\M208CC.ini")
            fs.Close()
            sw = New StreamWriter("C:\Users\Public\Documents\Belvora Radebeul\M208CC\M208CC.ini", False, System.Text.Encoding.UTF8)
            sw.Write(My.Resources.INIText)
            sw.Flush()
            sw.Close()

        End If

        'Datei öffnen
        sr = New StreamReader("C:\Users\Public\Documents\Belvora Radebeul\M208CC\M208CC.ini")
        intRow = 0

        'Datei lesen
        Do
            ' ReadLine returns Nothing at end of file. Blank lines come back as empty strings and
            ' are kept as rows, which preserves the offsets between a header and its values.
            strLine = sr.ReadLine
            If IsNothing(strLine) Then Exit Do
            dataRow = dtIniData.NewRow
            dataRow.ItemArray = New Object() {strLine}
            dtIniData.Rows.Add(dataRow)
            intRow += 1

        Loop

        'Datei schließen
        sr.Close()
        ' Errors while reading the file above are not caught here. Only the parsing walk below is
        ' inside this Try.
        Try

            'INI-Datei durchgehen
            For intChannel = 0 To (dtIniData.Rows.Count - 1)
                dataRow = dtIniData.Rows(intChannel)
                strLine = CStr(dataRow(0))

                Select Case True
                    'Hinzufügen von Daten

                    Case strLine.Contains("[Programm Version]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine <> strProgrammversion Then
                            ' A version line that differs from strProgrammversion discards the
                            ' whole file. It is deleted, bIniError is set and the main form is
                            ' closed, and the next start recreates the file from the template.
                            MessageBox.Show(My.Resources.strNewIni, strprogname, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                            fi.Delete()

                            bIniError = True
                            frmMain.Close()
                        End If

                    ' Each section reads the line after its header. A header on the last line
                    ' makes Rows(i + 1) throw, which the Catch handles as a corrupt file.
                    Case strLine.Contains("[Product Key]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine = "" Then
                            ' For an empty value, adding 2 plus the For step makes the walk resume
                            ' three lines after the header.
                            intChannel = intChannel + 2
                        Else
                            ' Embedded CR LF pairs are removed so that Split in DecodeKey sees a
                            ' single line of space-separated numbers.
                            strProductkey = strLine.Replace(vbNewLine, "")
                        End If

                    Case strLine.Contains("[Reference Key]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine = "" Then
                            intChannel = intChannel + 2
                        Else
                            strReferencekey = strLine
                        End If

                    Case strLine.Contains("[Load Devices]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        ' Reads the bare "True" or "False" that SaveIni writes. Any other text
                        ' makes CBool throw into the Catch.
                        bLoadDevice = CBool(strLine)


                    Case strLine.Contains("[Alarmsound]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        ' The flag is the text after the first '='. For example, "Activity=False"
                        ' gives False.
                        bAlarmsound = CBool(strLine.Substring(strLine.IndexOf("=") + 1))


                    Case strLine.Contains("[Refresh rate]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        strLine = strLine.Substring(strLine.IndexOf("=") + 1)

                        ' Only 1000, 1500, 2000, 3000 and 5000 ms are accepted. Any other number,
                        ' such as 2500, falls back to 1000, and text that is not numeric throws
                        ' into the Catch.
                        Select Case CInt(strLine)
                            Case 1000
                                frmMain.tDeviceChannelsUpdater.Interval = 1000
                            Case 1500
                                frmMain.tDeviceChannelsUpdater.Interval = 1500
                            Case 2000
                                frmMain.tDeviceChannelsUpdater.Interval = 2000
                            Case 3000
                                frmMain.tDeviceChannelsUpdater.Interval = 3000
                            Case 5000
                                frmMain.tDeviceChannelsUpdater.Interval = 5000
                            Case Else : frmMain.tDeviceChannelsUpdater.Interval = 1000
                        End Select


                    Case strLine.Contains("[ComPort]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine = "" Then
                            ' An empty line after the header leaves strComPort and the baud rate
                            ' unset, and the library's port is not configured.
                            intChannel = intChannel + 2
                        Else
                            ' IndexOf returns -1 when there is no '=', so Substring(0) keeps the
                            ' whole line. "COM3" and "ComPort=COM3" both give "COM3".
                            strComPort = strLine.Substring(strLine.IndexOf("=") + 1)
                            frmMain.txtComPort.Text = strComPort

                            dataRow = dtIniData.Rows(intChannel + 2)
                            strLine = CStr(dataRow(0))
                            strLine = strLine.Substring(strLine.IndexOf("=") + 1)

                            ' Every branch passes the port and rate to the library, so M208 is
                            ' configured even when the baud rate text is not recognised.
                            Select Case strLine
                                Case "19200" : intBaudrate = 19200
                                    M208.SetComPort(strComPort, intBaudrate)
                                    frmMain.txtBaudrate.Text = CStr(intBaudrate)
                                Case "38400" : intBaudrate = 38400
                                    M208.SetComPort(strComPort, intBaudrate)
                                    frmMain.txtBaudrate.Text = CStr(intBaudrate)
                                Case "57600" : intBaudrate = 57600
                                    M208.SetComPort(strComPort, intBaudrate)
                                    frmMain.txtBaudrate.Text = CStr(intBaudrate)
                                Case "115200" : intBaudrate = 115200
                                    M208.SetComPort(strComPort, intBaudrate)
                                    frmMain.txtBaudrate.Text = CStr(intBaudrate)
                                ' An unrecognised rate, such as "9600", is replaced by 57600 and
                                ' shown as such.
                                Case Else : intBaudrate = 57600
                                    M208.SetComPort(strComPort, intBaudrate)
                                    frmMain.txtBaudrate.Text = CStr(intBaudrate)
                            End Select


                            ' Adding 4 plus the For step resumes the walk five lines after the
                            ' header.
                            intChannel = intChannel + 4
                        End If


                    Case strLine.Contains("[Temperature Monitoring]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        ' The three lines after the header hold the activity flag, the lower limit
                        ' and the upper limit, each after an '='.
                        bTempMoni = CBool(strLine.Substring(strLine.IndexOf("=") + 1))

                        dataRow = dtIniData.Rows(intChannel + 2)
                        strLine = CStr(dataRow(0))
                        intLLTemp = CInt(strLine.Substring(strLine.IndexOf("=") + 1))

                        dataRow = dtIniData.Rows(intChannel + 3)
                        strLine = CStr(dataRow(0))
                        intULTemp = CInt(strLine.Substring(strLine.IndexOf("=") + 1))

                        ' The walk resumes on the fourth line after the header, just past the
                        ' upper limit.
                        intChannel = intChannel + 3

                    Case strLine.Contains("[Last Device]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine = "" Then
                            ' An empty value leaves byDevice at its current value, which is 0
                            ' unless it was already set.
                            intChannel = intChannel + 2
                        Else
                            ' CByte throws for text that is not numeric or for values above 255,
                            ' ending the load through the Catch.
                            byDevice = CByte(strLine)

                            intChannel = intChannel + 3
                        End If


                    Case strLine.Contains("[Device List]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine = "" Then
                            ' An empty count line means no devices were saved. dResult then stays
                            ' DialogResult.None, so the Channel List branch may still read channel
                            ' rows.
                            intChannel = intChannel + 2
                        Else

                            ' When bLoadDevice is False the question is skipped and treated as
                            ' Yes, which leaves the saved devices unloaded. When True the user is
                            ' asked, with No as the default button, and only a No restores the
                            ' list.
                            If bLoadDevice = False Then
                                dResult = DialogResult.Yes
                            Else : dResult = MessageBox.Show(My.Resources.strIniLoad, strprogname, _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            End If

                            If dResult = DialogResult.No Then
                                ' The count line that SaveIni writes directly after the header.
                                intDevices = CInt(strLine)

                                'Anzahl an Geräten überprüfen
                                byResult = M208.GetNrOfChannels(byChannels)
                                ' When the library reports an error or zero channels, Exit For
                                ' leaves the whole INI walk. Later sections are skipped, but
                                ' DecodeKey still runs after the loop.
                                If byResult <> 0 Or byChannels = 0 Then _
                                    MessageBox.Show(My.Resources.strM208notfound, strprogname, MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information) : Exit For

                                ' Eight channels per saved device. For example, 2 devices give 16,
                                ' which the Channel List branch uses as its row count. More than
                                ' 31 devices overflow CByte and throw into the Catch.
                                M208.byMaxChannel = CByte(8 * intDevices)

                                'Geräte einlesen
                                For intRows = 1 To intDevices
                                    ' Device k sits at header + 1 + k, because header + 1 holds
                                    ' the count. The first device is therefore at header + 2.
                                    dataRow = dtIniData.Rows(intChannel + 1 + intRows)
                                    strLine = CStr(dataRow(0))
                                    strInfo = Split(strLine, vbTab)

                                    drNew = dtDevices.NewRow
                                    ' Fields are converted to the dtDevices column types in column
                                    ' order: ID and temperature as Integer, keylock, beeper and
                                    ' LockAll as Boolean, and both overload limits as Byte.
                                    drNew.ItemArray = New Object() {CInt(strInfo(0)), strInfo(1), strInfo(2), _
                                                      strInfo(3), strInfo(4), strInfo(5), _
                                                      CBool(strInfo(6)), CBool(strInfo(7)), _
                                                      CByte(strInfo(8)), CByte(strInfo(9)), _
                                                      strInfo(10), strInfo(11), CInt(strInfo(12)), CBool(strInfo(13))}

                                    dtDevices.Rows.Add(drNew)

                                    'Treeview - Gerät einfügen
                                    tndevice = New TreeNode
                                    ' The serial must be numeric to be zero-padded. A serial of 42
                                    ' as device 1 gives "M208 #000042 ID1". The ID shown is the
                                    ' line's position in the list, not the stored DeviceID.
                                    tndevice.Name = "M208 #" & Format(CInt(strInfo(1)), "000000") & " ID" & intRows
                                    tndevice.Text = "M208 #" & Format(CInt(strInfo(1)), "000000") & " ID" & intRows
                                    frmMain.tnDevices.Nodes.Add(tndevice)
                                    intCurCH = 1
                                    ' Channel numbers run on across devices. Device 2 gets overall
                                    ' channels 09 to 16, labelled CH1 to CH8 within the device.
                                    For intChNbr = (8 * intRows - 7) To (8 * intRows)
                                        tndevice.Nodes.Add(My.Resources.strChannel & " " & Format(intChNbr, "00") & " (CH" & intCurCH & ")", My.Resources.strChannel & " " & Format(intChNbr, "00") & " (CH" & intCurCH & ")")
                                        intCurCH += 1
                                    Next

                                    'Combobox Seriennummer (Geräte) füllen
                                    frmMain.cbSerNo.Items.Add(Format(CInt(strInfo(1)), "000000"))

                                    frmMain.btnRefresh.Enabled = True ' Button aktivieren
                                    frmMain.btnClear.Enabled = True
                                    frmMain.btnCheckTeds.Enabled = True

                                Next

                                'Erste Gerät anzeigen
                                ShowDevice(byDevice, True)

                                ' With n devices, the walk resumes at header + 3 + n. It skips the
                                ' count line, the n device lines and the line after them.
                                intChannel = intChannel + 2 + intDevices

                            End If
                        End If

                    Case strLine.Contains("[Channel List]")
                        dataRow = dtIniData.Rows(intChannel + 1)
                        strLine = CStr(dataRow(0))
                        'Fehler bei Lesen von INI-Datei
                        If strLine = "" Then
                            ' Channel rows are read unless the answer was Yes. The Yes answer,
                            ' whether asked or implied, is the case where devices were not
                            ' restored.
                            intChannel = intChannel + 2

                        ElseIf dResult <> DialogResult.Yes Then


                            'Kanäle einlesen
                            For intRows = 1 To M208.byMaxChannel
                                ' Rows start directly after the header because SaveIni writes no
                                ' count for channels. With byMaxChannel 16, lines header + 1 to
                                ' header + 16 are read.
                                dataRow = dtIniData.Rows(intChannel + intRows)
                                strLine = CStr(dataRow(0))
                                strInfo = Split(strLine, vbTab)

                                drNew = dtChannels.NewRow
                                ' Every saved channel line must have at least 27 tab-separated
                                ' fields. Activ, HighpassActiv and Relais are converted with
                                ' CBool, and the rest are passed in column order.
                                drNew.ItemArray = New Object() {CInt(strInfo(0)), strInfo(1), strInfo(2), _
                                                  CBool(strInfo(3)), strInfo(4), strInfo(5), _
                                                  CBool(strInfo(6)), strInfo(7), strInfo(8), strInfo(9), _
                                                  strInfo(10), strInfo(11), CBool(strInfo(12)), strInfo(13), _
                                                   strInfo(14), strInfo(15), strInfo(16), strInfo(17), strInfo(18), strInfo(19), strInfo(20), _
                                                    strInfo(21), strInfo(22), strInfo(23), strInfo(24), strInfo(25), strInfo(26)}

                                dtChannels.Rows.Add(drNew)

                            Next

                            ' Together with the For step, the walk resumes on the line after the
                            ' last channel row.
                            intChannel = intChannel + M208.byMaxChannel
                        End If
                    Case strLine.Contains("[Device Sets]")


                End Select

            Next

            ' The stored product and reference keys are decoded only after the whole walk, so both
            ' have been read wherever their sections appear. Keys that fail to decode are cleared
            ' inside DecodeKey.
            DecodeKey(strProductkey, strReferencekey)

            ' True means the device list was not restored, either because loading was off or
            ' because the user answered Yes. Otherwise the result is False.
            If dResult = DialogResult.Yes Then Return True Else Return False

        Catch ex As Exception
            ' Any parsing error, such as a missing line, a failed conversion or an out-of-range
            ' index, discards the file. Leaving the function this way returns the default False.
            MessageBox.Show(My.Resources.strIniError, strprogname, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            fi.Delete()

            bIniError = True

            frmMain.Close()

            Exit Function
        End Try



    End Function

    ''' <summary>
    ''' Validates and unpacks the product key. A 24-byte TripleDES key is derived from the reference
    ''' key. The space-separated byte values of the product key are decrypted and the result is
    ''' split on '-'. The copy of the reference key in field 11 must equal RefKey. On success it
    ''' sets the product version, the window title and the unlocked device list, then returns True.
    ''' On an empty RefKey, a mismatch or any exception it clears the keys and returns False.
    ''' </summary>
    Public Function DecodeKey(ByVal Key As String, ByVal RefKey As String) As Boolean
        Dim byCryptdate() As Byte
        Dim intIndex As Integer
        Dim chrKey As Char
        Dim strKey As String
        Dim strDecryptKey As String
        Dim strCryptKey() As String
        Dim strChar As String
        Dim drNew As DataRow
        Dim intUnlDevice As Integer


        '''''''''''''''''''''''''''''
        'Key entschlüsseln
        '''''''''''''''''''''''''''''


        Try
            ' An empty reference key skips decryption entirely and resets the product to Basic
            ' with no unlocked devices.
            If RefKey <> "" Then
                ' The reference key repeated three times plus its first three characters gives 3n
                ' + 3 characters. TripleDES accepts 16- or 24-byte keys, so only a 7-character
                ' reference key works, giving 7 × 3 + 3 = 24. Other lengths make CreateDecryptor
                ' fail inside Decrypt.
                strKey = RefKey & RefKey & RefKey & RefKey.Substring(0, 3)

                'Private Key erstellen
                ReDim byPkey(strKey.Length - 1)
                intIndex = 0
                For Each chrKey In strKey
                    ' Each character's code becomes one key byte, so the key bytes are exactly the
                    ' reference key's characters.
                    byPkey(intIndex) = CByte(Asc(chrKey))
                    intIndex = intIndex + 1
                Next chrKey

                'Encrypted Product Key in Byte umwandeln
                strCryptKey = Split(Key, " ")
                ' Sized for one element fewer than Split returns. A key written with a trailing
                ' space, such as "12 34 ", splits into three parts including an empty one, and
                ' gives a two-byte array.
                ReDim byCryptdate(strCryptKey.Length() - 2)
                intIndex = 0

                For Each strChar In strCryptKey
                    ' The empty part after a trailing space ends the conversion.
                    If strChar = "" Then Exit For
                    ' Each part must be a decimal value from 0 to 255, otherwise CByte throws into
                    ' the outer Catch.
                    byCryptdate(intIndex) = CByte(strChar)
                    intIndex = intIndex + 1
                Next strChar

                'Key entschlüsseln
                strDecryptKey = Decrypt(byCryptdate)

                'Key-Info entschlüsseln
                strPKeyContent = strDecryptKey.Split("-"c)

                ' Both sides must be numeric. If Decrypt returned "ERROR", splitting it gives a
                ' single field, so reading field 11 throws and reaches the Catch, which shows the
                ' same message.
                If CInt(RefKey) <> CInt(strPKeyContent(11)) Then
                    MessageBox.Show(My.Resources.strKeyLoadError, strprogname, MessageBoxButtons.OK)
                    intProductversion = 0
                    strReferencekey = ""
                    strProductkey = ""
                    Array.Clear(strPKeyContent, 0, strPKeyContent.Length - 1)

                    dtUnlDevices.Clear()

                    Return False

                End If

                'Key- und Referenzkey hinzufügen
                strReferencekey = RefKey

                'Freigeschaltete Elemente deklarieren
                intProductversion = CInt(strPKeyContent(2))

                ' The version number selects the product name shown in the window title. An
                ' unknown number falls back to Basic and also drops both keys.
                Select Case intProductversion
                    Case 0 : strProductversion = "Basic"
                        frmMain.Text = "M208 Control Center" & " - " & strProgrammversion & " - " & strProductversion & " Control"
                    Case 1 : strProductversion = "Full"
                        frmMain.Text = "M208 Control Center" & " - " & strProgrammversion & " - " & strProductversion & " Control"
                    Case 2 : strProductversion = "TEDS"
                        frmMain.Text = "M208 Control Center" & " - " & strProgrammversion & " - " & strProductversion & " Control"
                    Case 3 : strProductversion = "Logger"
                        frmMain.Text = "M208 Control Center" & " - " & strProgrammversion & " - " & strProductversion & " Control"
                    Case Else : strProductversion = "Basic"
                        frmMain.Text = "M208 Control Center" & " - " & strProgrammversion & " - " & strProductversion & " Control"
                        strProductkey = "" : strReferencekey = "" : intProductversion = 0
                End Select

                'Freigeschaltete Geräte deklarieren
                For intUnlDevice = 1 To 8
                    ' Fields 3 to 10 list up to eight unlocked device numbers, and the first 0
                    ' ends the list. For example, fields 3 to 5 holding 12, 34 and 0 add two rows.
                    If CInt(strPKeyContent(2 + intUnlDevice)) = 0 Then Exit For
                    drNew = dtUnlDevices.NewRow
                    drNew.ItemArray = New Object() {CInt(strPKeyContent(2 + intUnlDevice))}
                    dtUnlDevices.Rows.Add(drNew)
                Next

                ' Rows are added without clearing dtUnlDevices first, so any earlier rows stay in
                ' the table.
                Return True

            Else
                ' The empty-reference path clears the same state as the failure paths, so every
                ' False result leaves the product at Basic.
                strProductkey = "" : strReferencekey = "" : intProductversion = 0
                dtUnlDevices.Clear()
                Try
                    ' The Catch ignores the null-reference exception that occurs when no key has
                    ' ever been decoded and strPKeyContent is Nothing.
                    Array.Clear(strPKeyContent, 0, strPKeyContent.Length - 1)
                Catch ex As System.NullReferenceException
                End Try


                Return False

            End If

        Catch ex As Exception

            ' Conversion, index and decryption failures all end here, with the same reset as a
            ' reference-key mismatch.
            MessageBox.Show(My.Resources.strKeyLoadError, strprogname, MessageBoxButtons.OK)
            strProductkey = "" : strReferencekey = "" : intProductversion = 0
            dtUnlDevices.Clear()
            Try
                Array.Clear(strPKeyContent, 0, strPKeyContent.Length - 1)
            Catch exNull As System.NullReferenceException
            End Try

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Decrypts the byte array with TripleDES using byPkey and byiv, and returns the plaintext as
    ''' UTF-8 text. Any failure, such as a wrong key length or invalid padding, returns the literal
    ''' "ERROR" instead of throwing.
    ''' </summary>
    Private Function Decrypt(ByVal inputInBytes() As Byte) As String
        Dim TDESDoFinal() As Byte
        Dim UTF8Conv As New System.Text.UTF8Encoding
        Dim TDESProvider As Security.Cryptography.TripleDESCryptoServiceProvider
        Dim objTDESDecryptor As Security.Cryptography.ICryptoTransform
        Dim objMemoryStream As IO.MemoryStream
        Dim objCryptoStream As Security.Cryptography.CryptoStream
        Dim intLength As Integer

        Try

            TDESProvider = New Security.Cryptography.TripleDESCryptoServiceProvider
            ' Uses the provider's defaults of CBC mode and PKCS7 padding, so the ciphertext must
            ' have been produced with the same settings.
            objTDESDecryptor = TDESProvider.CreateDecryptor(byPkey, byiv)
            objMemoryStream = New IO.MemoryStream()
            ' In Write mode the ciphertext is pushed through the decryptor, and the plaintext
            ' collects in objMemoryStream.
            objCryptoStream = New Security.Cryptography.CryptoStream(objMemoryStream, objTDESDecryptor, Security.Cryptography.CryptoStreamMode.Write)

            objCryptoStream.Write(inputInBytes, 0, inputInBytes.Length)

            ' FlushFinalBlock processes the last block and strips the padding. Without it the tail
            ' of the plaintext would be missing, and a padding error would only show up on Close.
            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Position = 0
            ' The upper bound is the length minus one because ReDim takes an upper bound, not a
            ' count. For 24 plaintext bytes, ReDim (23) gives 24 elements.
            intLength = CInt(objMemoryStream.Length - 1)

            ReDim TDESDoFinal(intLength)
            objMemoryStream.Read(TDESDoFinal, 0, CInt(objMemoryStream.Length))
            objCryptoStream.Close()

            Dim utf8ConvBack As New System.Text.UTF8Encoding
            ' The bytes are read as UTF-8, and DecodeKey then splits the resulting text on '-'.
            Decrypt = utf8ConvBack.GetString(TDESDoFinal)

        Catch ex As Exception
            ' Callers receive this sentinel instead of an exception. In DecodeKey it leads to a
            ' failed field-11 lookup.
            Decrypt = "ERROR"
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Writes the collected temperature log to a new file named with the current date and time, and
    ''' returns its full path. It returns "EMPTY" when only the header is present and "ERROR" when
    ''' writing fails, so callers must check for these two strings before using the result as a
    ''' path.
    ''' </summary>
    Public Function SaveTempLogFile() As String
        Dim strFilename As String
        Dim sw As StreamWriter

        ' The header alone is 74 characters, so a length of 75 or less means no event lines have
        ' been appended.
        If strTempProtokoll.Length <= 75 Then Return "EMPTY"

        Try

            ' The timestamp is day, month and year, then hours, minutes and seconds. Two saves
            ' within the same second get the same name, and the second overwrites the first.
            strFilename = "C:\Users\Public\Documents\Belvora Radebeul\M208CC\M208TempEvents" & Format(Now, "ddMMyyyy-HHmmss") & ".txt"
            sw = New StreamWriter(strFilename, False, System.Text.Encoding.UTF8)
            sw.Write(strTempProtokoll)
            sw.Close()
            Return strFilename

        Catch ex As Exception
            ' Any I/O failure is reported only through this return value. No message is shown
            ' here.
            Return "ERROR"
        End Try

    End Function

#End Region

End Module
