' Shows and edits the per-channel settings of the selected device, with eight channels per device.
' RefreshChannels reads each channel's parameters from the device through M208.GetChannelParams
' into dtChannels. SetChannels copies one dtChannels row into the controls whose names end in that
' channel's index. Each event handler returns at once unless bSet is true; otherwise it turns its
' control's name and byDevice into a global channel number and sends the change to the device. On
' success the handler mirrors the change into the dtChannels row whose column 0 equals that
' channel; on failure it shows the error code and calls ShowChannel. txtVChX_Click instead polls
' the live reading and colours it against the channel's threshold.
Imports System.Threading
Imports M208Libary.M208
Imports System.IO
Imports System.Reflection
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setzt die Channelparameter des Devices in Channel Datatable 
    ''' </summary>
    Private Sub SetChannels(ByVal Data As DataRow, ByVal CIndex As Integer, ByVal SEIndex As Integer, ByVal ctrls As Control.ControlCollection, ByVal lock As Boolean)

        ' Each control is matched with String.Contains on its name, so the test is a substring
        ' match; a name holding the pattern plus more characters also matches.
        Dim ctrl1 As Control
        Dim chkHighpass As CheckBox
        Dim cbGain As ComboBox
        Dim gbChannel As GroupBox
        Dim ctName As String
        Dim lbSU As Label
        Dim rbButton As RadioButton
        Dim txtBox As TextBox
        ' A control is handled before its children, and the recursive call at the end of the loop
        ' body descends into every child collection, so controls nested in panels or group boxes
        ' are reached too.
        For Each ctrl1 In ctrls


            ctName = ctrl1.Name


            ' Select Case True runs only the first Case whose test is true, so a control matching
            ' several patterns gets only the first handling, and an unmatched control is just
            ' recursed into.
            Select Case True

                Case ctName.Contains("gbCh" & SEIndex.ToString)

                    gbChannel = CType(ctrl1, GroupBox)
                    'GroupBox
                    gbChannel.Text = My.Resources.strChannel & " " & Format(CIndex, "00") & " - CH" & SEIndex.ToString


                    ' Disabling the group box also disables every control inside it, so lock makes
                    ' the whole channel read-only.
                    If lock Then
                        gbChannel.Enabled = False
                    Else
                        gbChannel.Enabled = True
                    End If

                Case ctName.Contains("txtFilterCh" & SEIndex.ToString)

                    txtBox = CType(ctrl1, TextBox)

                    ' Column 4 holds a filter code; "S" and "D" map to localized integrator names,
                    ' and any other code is shown as column 5 followed by " - " and the code.
                    Select Case Data(4).ToString

                        Case "S"

                            txtBox.Text = My.Resources.strSingleIntegrator


                        Case "D"

                            txtBox.Text = My.Resources.strDoubleIntegrator

                        Case Else

                            txtBox.Text = Data(5).ToString & " - " & Data(4).ToString


                    End Select

                Case ctName.Contains("txtVCh" & SEIndex.ToString)

                    txtBox = CType(ctrl1, TextBox)

                    If txtBox.Text = "-" Then
                        txtBox.Text = "-"
                    Else
                        txtBox.Text = txtBox.Text
                    End If

                Case ctName.Contains("cbxHPCh" & SEIndex.ToString)

                    chkHighpass = CType(ctrl1, CheckBox)

                    ' Column 6 is the high-pass flag, filled from property 6 in RefreshChannels
                    ' and by cbxHPChX_CheckStateChanged.
                    chkHighpass.Checked = CBool(Data(6))


                Case ctName.Contains("cbGainCh" & SEIndex.ToString)

                    cbGain = CType(ctrl1, ComboBox)

                    ' Column 7 is the gain index stored as the combo's SelectedIndex by
                    ' cbGainChX_SelectedIndexChanged, so the value round-trips directly.
                    cbGain.SelectedIndex = CInt(Data(7))

                Case ctName.Contains("cbDUCh" & SEIndex.ToString)

                    cbGain = CType(ctrl1, ComboBox)
                    ' Display-unit strings map to combo indexes 0–4 in the same order
                    ' cbDUCHX_SelectedIndexChanged writes them; any other string leaves the
                    ' selection unchanged.
                    Select Case True

                        Case (Data(11) = "V")

                            cbGain.SelectedIndex = 0

                        Case (Data(11) = "m/s²")

                            cbGain.SelectedIndex = 1

                        Case (Data(11) = "N")

                            cbGain.SelectedIndex = 2

                        Case (Data(11) = "Pa")

                            cbGain.SelectedIndex = 3

                        Case (Data(11) = "kPa")

                            cbGain.SelectedIndex = 4

                    End Select

                Case ctName.Contains("txtSenCH" & SEIndex.ToString)

                    txtBox = CType(ctrl1, TextBox)
                    txtBox.Text = CStr(Data(8))

                Case ctName.Contains("lblSUCh" & SEIndex.ToString)

                    lbSU = CType(ctrl1, Label)
                    ' Each "/" becomes a line break, so "mV/N" shows as "mV" above "N".
                    lbSU.Text = Replace(CStr(Data(9)), "/", vbCrLf)


                ' The ON and OFF buttons get opposite values from column 3, so exactly one of the
                ' pair ends up checked; the IEPE pair uses column 14 and the alarm pair column 12
                ' the same way.
                Case ctName.Contains("rbCHON" & SEIndex.ToString)

                    rbButton = CType(ctrl1, RadioButton)
                    If Data.Item(3) = True Then
                        rbButton.Checked = True
                    Else
                        rbButton.Checked = False
                    End If
                Case ctName.Contains("rbCHOFF" & SEIndex.ToString)

                    rbButton = CType(ctrl1, RadioButton)
                    If Data.Item(3) = True Then
                        rbButton.Checked = False
                    Else
                        rbButton.Checked = True
                    End If

                Case ctName.Contains("rbIEPEON" & SEIndex.ToString)

                    rbButton = CType(ctrl1, RadioButton)
                    If Data.Item(14) = True Then
                        rbButton.Checked = True
                    Else
                        rbButton.Checked = False
                    End If

                Case ctName.Contains("rbIEPEOFF" & SEIndex.ToString)

                    rbButton = CType(ctrl1, RadioButton)
                    If Data.Item(14) = True Then
                        rbButton.Checked = False
                    Else
                        rbButton.Checked = True
                    End If


                Case ctName.Contains("rbAlarmOnCh" & SEIndex.ToString)

                    rbButton = CType(ctrl1, RadioButton)
                    If Data.Item(12) = True Then
                        rbButton.Checked = True
                    Else
                        rbButton.Checked = False
                    End If


                Case ctName.Contains("rbAlarmOffCh" & SEIndex.ToString)

                    rbButton = CType(ctrl1, RadioButton)
                    If Data.Item(12) = True Then
                        rbButton.Checked = False
                    Else
                        rbButton.Checked = True
                    End If

                Case ctName.Contains("txtTHCh" & SEIndex.ToString)

                    txtBox = CType(ctrl1, TextBox)
                    ' Column 13 is the threshold text, shown as stored; txtVChX_Click parses the
                    ' same value for its limit check.
                    txtBox.Text = Data.Item(13)

            End Select

            ' The recursion runs for every control, matched or not, so the whole tree under ctrls
            ' is visited.
            SetChannels(Data, CIndex, SEIndex, ctrl1.Controls, [lock])

        Next
    End Sub

    ''' <summary>
    ''' Device n owns global channels 8n-7 through 8n. Each channel is fetched from the device and
    ''' copied into its dtChannels row, and the progress bar shows the local index while this runs.
    ''' </summary>
    Public Sub RefreshChannels(ByVal Devicenumber As Byte)
        ' Without any rows there is nothing to update, so the device is not queried at all.
        If dtChannels.Rows.Count = 0 Then Exit Sub

        Cursor = Cursors.AppStarting 'Cursor auf warten setzen
        ' The bar maximum is 8 because the value set below is the channel's local index, 1 to 8.
        tspbAction.Maximum = 8 'Anzahl an Channels für Progressbar Maximum setzen


        Dim strChannelProperties() As String = {}
        Dim byError As Byte
        ' E.g. Devicenumber 2 gives start 9 and stop 16.
        Dim startChannel As Byte = (8 * Devicenumber) - 7
        Dim StopChannel As Byte = Devicenumber * 8

        ' Channel Daten aktualisieren 
        For Channel As Byte = startChannel To StopChannel

            'Channel Parameter holen
            byError = M208.GetChannelParams(Channel, strChannelProperties)
            ' Any nonzero code aborts the whole refresh after resetting the bar and cursor;
            ' channels already processed keep their new values.
            If byError Then
                tspbAction.Value = 0
                Cursor = Cursors.Default
                ShowFehler(byError)
                Exit Sub
            End If

            ' Linear search for the row whose column 0 is the channel; the Exit For below stops at
            ' the first match.
            For Each r As DataRow In dtChannels.Rows

                If r(0) = Channel Then

                    ' Only rows whose column 26 differs from strChannelProperties(11) are rewritten,
                    ' so an unchanged value there keeps the stored settings as they are.
                    If r(26) <> strChannelProperties(11) Then

                        ' Property order differs from column order: 0→7 gain, 1→8 sensitivity, 2→9
                        ' sensitivity unit, 3→3 on/off, 4→14 IEPE, 5→11 display unit, 6→6
                        ' high-pass, 7→12 alarm, 8→13 threshold, 9→4, 10→5, 11→26. The flags
                        ' arrive as strings and are converted to Boolean, which throws if a string
                        ' is not a Boolean literal.
                        r(7) = strChannelProperties(0)
                        r(8) = strChannelProperties(1)
                        r(9) = strChannelProperties(2)
                        r(3) = CType(strChannelProperties(3), Boolean)
                        r(14) = CType(strChannelProperties(4), Boolean)
                        r(11) = strChannelProperties(5)
                        r(12) = CType(strChannelProperties(7), Boolean)
                        r(13) = strChannelProperties(8)
                        r(4) = strChannelProperties(9)
                        r(5) = strChannelProperties(10)
                        r(6) = CType(strChannelProperties(6), Boolean)
                        r(26) = strChannelProperties(11)

                    End If

                    ' E.g. device 2, channel 11 gives 11 - 8 = 3.
                    tspbAction.Value = Channel - ((Devicenumber - 1) * 8)


                    Exit For
                End If

            Next

        Next

        tspbAction.Value = 0 'setzt Balken auf Null

        Cursor = Cursors.Default 'Cursor auf default setzen

    End Sub

    ''' <summary>
    ''' Reads the current measurand of the clicked value box's channel and shows it, updates the
    ''' channel's saturation bar, and, when the alarm flag is set, colours the text against the
    ''' threshold.
    ''' </summary>
    Private Sub txtVChX_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' nicht änderbar + dezimengrenzung
        If Not bSet Then Exit Sub

        Dim Channel As Byte
        Dim datarow As DataRow
        Dim intRow As Integer
        Dim textbox As TextBox
        Dim strMeasurand As String
        Dim bAlarm As Boolean
        Dim sngThreshold As Single
        Dim bytError As Byte
        Dim strPath As String
        Dim strAssemblyLocation As String
        Dim byLocalChannel As Byte
        Dim intSaturation As Integer
        ' strPath aktuelle exe-Datei
        strAssemblyLocation = Reflection.Assembly.GetExecutingAssembly.Location
        strPath = IO.Path.GetDirectoryName(strAssemblyLocation)
        'string initilisieren
        strMeasurand = ""
        textbox = DirectCast(sender, TextBox)

        ' Only the last character of the name is the channel digit, e.g. "txtVCh3" gives 3; with
        ' byDevice 2 the global channel becomes 8 × 1 + 3 = 11.
        Channel = CType(textbox.Name.Substring(textbox.Name.Length - 1, 1), Byte)
        ' The local 1–8 index is kept for SetSaturationBar, which addresses bars per visible
        ' channel, while Channel becomes global.
        byLocalChannel = Channel
        Channel = CByte(8 * (byDevice - 1) + Channel)

        'messwert auslesen
        bytError = M208.GetMeasurand(Channel, strMeasurand)
        ' Any exception while parsing or cutting the reply, such as a reply too short for
        ' Substring, ends in the Catch, which shows "WAIT..." instead.
        Try


            If bytError = 0 Then

                ' modifierung französisch
                Select Case True

                    ' Status words are tested in this order before the reply is treated as a
                    ' number; each status sets a fixed bar value of 0 or 100.
                    Case strMeasurand.Contains("OFF") ' ausgeschaltet
                        textbox.Text = "OFF"
                        SetSaturationBar(byLocalChannel, 0)
                    Case strMeasurand.Contains("OVERLOAD") ' überlast

                        textbox.Text = "OVERLOAD"
                        SetSaturationBar(byLocalChannel, 100)

                    Case strMeasurand.Contains("IEPE SHORT") ' kurzschluss
                        textbox.Text = "! IEPE SHORT !" 'im Textfeld Anzeigen
                        textbox.ForeColor = Color.Red 'im Textfeld den Text in Rot
                        SetSaturationBar(byLocalChannel, 0)

                    Case Else
                        'valid measured values

                        strMeasurand = Replace(Replace(strMeasurand.Replace("^", "²"), vbCrLf, ""), "@", "µ") 'ändere in channelfenster die ^ Zeichen in ² Zeichen

                        ' After the replacements, the two characters just before the last one are
                        ' read as the saturation percentage, e.g. a reply ending in "37" plus one
                        ' more character gives 37; the display keeps the first 16 characters.
                        intSaturation = CInt(strMeasurand.Substring(strMeasurand.Length - 3, 2))
                        textbox.Text = strMeasurand.Substring(0, 16)


                        If intSaturation < 5 Then
                            SetSaturationBar(byLocalChannel, 5)
                        Else
                            SetSaturationBar(byLocalChannel, intSaturation)
                        End If


                End Select

                ' update devicefenster p1 und p2 
                For intRow = 0 To dtDevices.Rows.Count - 1

                    ' The current device's row gets RotatingDisplay "ON"; the loop exits only when
                    ' it changed the value, so if it was already "ON" the remaining rows are still
                    ' scanned.
                    datarow = dtDevices.Rows(intRow)
                    If datarow(0) = byDevice Then
                        If datarow("RotatingDisplay") <> "ON" Then
                            datarow("RotatingDisplay") = "ON"
                            Exit For
                        End If
                    End If
                Next

                'übergabe der werte in channelfenster

                For intRow = 0 To dtChannels.Rows.Count - 1

                    ' If no row matches, bAlarm stays False and no colouring happens.
                    datarow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then

                        bAlarm = CBool(datarow(12)) 'wertheit wird y-achse begrenzt?
                        ' CSng parses with the current culture; replacing "." with "," makes a
                        ' stored "2.5" read as 2,5 where a comma is the decimal separator.
                        sngThreshold = CSng(Replace(CStr(datarow(13)), ".", ",")) 'y-achse begrenzung
                        Exit For
                    End If

                Next

                'kleinere Werte als 5 sollen als 5 angezeit werden um die besser in Anwendung zu demonstrieren

                If bAlarm Then

                    ' With the limit enabled, an overload sounds the alarm and turns the text red
                    ' without a numeric check. An OFF or IEPE SHORT reply skips the check.
                    If strMeasurand.Contains("OVERLOAD") Then
                        If bAlarmsound Then My.Computer.Audio.Play(strPath + My.Resources.strSirene) ' alarmsound
                        textbox.ForeColor = Color.Red ' Rot
                        Exit Sub
                    ElseIf strMeasurand.Contains("OFF") Or strMeasurand.Contains("IEPE SHORT") Then
                        Exit Sub

                    End If

                    ' The first five characters are taken as the number, e.g. "12.34 m/s²" gives
                    ' "12.34", then "12,34"; a parse failure leaves 0.
                    Dim meas As Single
                    Try
                        meas = CSng(Replace(strMeasurand.Substring(0, 5), ".", ","))
                    Catch ex As Exception
                        meas = 0
                    End Try


                    ' Below the threshold is green; equal or above turns red and plays the sound
                    ' if bAlarmsound is set. A failed parse (0) is green for any positive
                    ' threshold.
                    If meas < sngThreshold Then 'grenze checken

                        textbox.ForeColor = Color.LimeGreen 'grün
                    Else
                        If bAlarmsound Then My.Computer.Audio.Play(strPath + My.Resources.strSirene) 'in grenzen alarm
                        textbox.ForeColor = Color.Red 'Rot


                    End If


                End If
            Else

                ' The updater timer is stopped before the error is shown and re-enabled only for
                ' code 7, so any other error leaves periodic updates off.
                If tDeviceChannelsUpdater.Enabled Then tDeviceChannelsUpdater.Enabled = False
                ShowFehler(bytError)
                If bytError = 7 Then tDeviceChannelsUpdater.Enabled = True

            End If
        Catch ex As Exception
            textbox.Text = "WAIT..."
        End Try


    End Sub

    ''' <summary>
    ''' Sends the chosen display-unit index to the device. On success it writes the matching
    ''' sensitivity unit (column 9) and display unit (column 11), resets sensitivity (column 8) to
    ''' "0.1000", and redraws the channel; on failure ShowChannel restores the controls from the
    ''' table.
    ''' </summary>
    Private Sub cbDUCHX_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If bSet = False Then Exit Sub

        Dim combo As ComboBox = DirectCast(sender, ComboBox)
        Dim Channel As Byte = CType(combo.Name.Substring(combo.Name.Length - 1, 1), Byte)
        Channel = CByte(8 * (byDevice - 1) + Channel)
        Dim bytError As Byte = M208.SetChannelDisplayUnit(Channel, CByte(combo.SelectedIndex))

        If bytError = 0 Then

            Dim intRow As Integer

            For intRow = 0 To dtChannels.Rows.Count - 1
                Dim datarow As DataRow = dtChannels.Rows(intRow)
                If datarow(0) = Channel Then

                    ' Index 0 ("V") clears the sensitivity unit; these pairs are the same ones
                    ' SetChannels maps back to combo indexes.
                    Select Case combo.SelectedIndex

                        Case 0

                            datarow(9) = ""
                            datarow(11) = "V"


                        Case 1

                            datarow(9) = "mV/ms^2"
                            datarow(11) = "m/s²"


                        Case 2

                            datarow(9) = "mV/N"
                            datarow(11) = "N"


                        Case 3

                            datarow(9) = "mV/Pa"
                            datarow(11) = "Pa"


                        Case 4

                            datarow(9) = "mV/kPa"
                            datarow(11) = "kPa"
                    End Select
                    ' The reset applies to any index, so an index outside 0–4 changes only column
                    ' 8.
                    datarow(8) = "0.1000"
                    Exit For

                End If

            Next
            ShowChannel(Channel)

        Else

            ShowFehler(bytError)
            ShowChannel(Channel)

        End If


    End Sub

    ''' <summary>
    ''' Sends the gain index cast to Gain and stores it as a byte in column 7. On success there is
    ''' no redraw because the combo already shows the value; on failure ShowChannel resets it from
    ''' the table.
    ''' </summary>
    Private Sub cbGainChX_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If bSet = False Then Exit Sub

        Dim combo As ComboBox = DirectCast(sender, ComboBox)

        Dim Channel As Byte = CType(combo.Name.Substring(combo.Name.Length - 1, 1), Byte)
        Channel = CByte(8 * (byDevice - 1) + Channel)
        Dim bytError As Byte = M208.SetGain(Channel, CType(CByte(combo.SelectedIndex), Gain))

        If bytError = 0 Then

            Dim intRow As Integer
            For intRow = 0 To dtChannels.Rows.Count - 1

                Dim datarow As DataRow = dtChannels.Rows(intRow)

                If datarow(0) = Channel Then
                    datarow(7) = CByte(combo.SelectedIndex)
                    Exit For
                End If

            Next
        Else
            ShowFehler(bytError)
            ShowChannel(Channel)
        End If


    End Sub

    ''' <summary>
    ''' Column 6 follows the checkbox's Checked state only after the device accepts SetHP; a failed
    ''' call restores the old state through ShowChannel.
    ''' </summary>
    Private Sub cbxHPChX_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If bSet = False Then Exit Sub
        Dim checkbox As CheckBox = DirectCast(sender, CheckBox)
        Dim Channel As Byte = CType(checkbox.Name.Substring(checkbox.Name.Length - 1, 1), Byte)
        Channel = CByte(8 * (byDevice - 1) + Channel)
        Dim bytError As Byte
        If checkbox.Checked Then

            bytError = M208.SetHP(Channel, Switch.ON)
        Else
            bytError = M208.SetHP(Channel, Switch.OFF)
        End If

        If bytError = 0 Then

            Dim intRow As Integer
            For intRow = 0 To dtChannels.Rows.Count - 1

                Dim datarow As DataRow = dtChannels.Rows(intRow)

                If datarow(0) = Channel Then
                    datarow(6) = checkbox.Checked
                    Exit For
                End If

            Next

        Else
            ShowFehler(bytError)
            ShowChannel(Channel)

        End If

    End Sub

    ''' <summary>
    ''' Lets the user type a new sensitivity for the clicked box's channel, sends it to the device,
    ''' and on success stores it in the box and in column 8 with "." as the separator.
    ''' </summary>
    Private Sub txtSenCHX_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' keine Änderung möglich

        If Not bSet Then Exit Sub

        Dim textbox As TextBox = DirectCast(sender, TextBox)

        Dim Channel As Byte = CType(textbox.Name.Substring(textbox.Name.Length - 1, 1), Byte)
        Channel = CByte(8 * (byDevice - 1) + Channel)

        Dim datarow As DataRow
        Dim intRow As Integer

        For intRow = 0 To dtChannels.Rows.Count - 1

            datarow = dtChannels.Rows(intRow)
            If datarow(0) = Channel Then

                ' With display unit "V" the sensitivity cannot be edited; the message is shown and
                ' nothing is sent.
                If datarow(11) = "V" Then
                    MessageBox.Show(My.Resources.strChangeSensitivity, "M208 Control Center", MessageBoxButtons.OK)
                    Exit Sub
                End If

                Exit For

            End If

        Next

        Dim strSensitivity As String
        strSensitivity = InputBox(My.Resources.strNewSensitivity, "M208 Control Center", textbox.Text)


        ' InputBox returns an empty string both for Cancel and for an empty entry, so both leave
        ' everything unchanged.
        If strSensitivity = "" Then Exit Sub
        ' preparing the . value of sensitive value to be calculatet
        strSensitivity = strSensitivity.Replace(".", ",")

        Dim Sensitive As Single
        Try
            Sensitive = CSng(strSensitivity)
        Catch ex As Exception
            ' Unparsable input is reported with error code 5 and not sent to the device.
            ShowFehler(5)
            Exit Sub
        End Try

        Dim Bytefehler As Byte
        Bytefehler = M208.SetSensitivity(Channel, Sensitive)

        If Bytefehler = 0 Then
            ' The value is written back with "." so the table keeps one format, e.g. typed "10.5"
            ' becomes 10,5 and is stored as "10.5" under a comma culture.
            textbox.Text = Sensitive.ToString.Replace(",", ".")

            For intRow = 0 To dtChannels.Rows.Count - 1
                datarow = dtChannels.Rows(intRow)
                If datarow(0) = Channel Then
                    datarow(8) = Sensitive.ToString.Replace(",", ".")

                    Exit For
                End If
            Next
        Else
            ShowFehler(Bytefehler)
            ShowChannel(Channel)

        End If

    End Sub

    ''' <summary>
    ''' In a radio pair both buttons raise CheckedChanged when the choice moves; acting only when
    ''' Checked means one device call per switch, and CHOFFX_CheckedChanged handles the other side.
    ''' </summary>
    Private Sub CHONX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not bSet Then Exit Sub
        Dim radio As RadioButton = DirectCast(sender, RadioButton)


        If radio.Checked Then

            Dim Channel As Byte = CType(radio.Name.Substring(radio.Name.Length - 1, 1), Byte)
            Channel = CByte(8 * (byDevice - 1) + Channel)
            ' On success column 3, which drives the ON/OFF pair in SetChannels, becomes True; on
            ' failure ShowChannel puts the radios back to the stored state.
            Dim bytError As Byte = M208.SetMeasurement(Channel, Switch.ON)


            If bytError = 0 Then

                Dim intRow As Integer

                For intRow = 0 To dtChannels.Rows.Count - 1

                    Dim datarow As DataRow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then


                        datarow(3) = True


                        Exit For

                    End If

                Next

            Else

                ShowFehler(bytError)
                ShowChannel(Channel)

            End If

        End If


    End Sub


    Private Sub CHOFFX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not bSet Then Exit Sub

        Dim radio As RadioButton = DirectCast(sender, RadioButton)
        If radio.Checked Then
            Dim Channel As Byte = CType(radio.Name.Substring(radio.Name.Length - 1, 1), Byte)
            Channel = CByte(8 * (byDevice - 1) + Channel)

            ' Mirror of CHONX_CheckedChanged: switches measurement off and stores False in column
            ' 3 only after the device accepts it.
            Dim bytError As Byte = M208.SetMeasurement(Channel, Switch.OFF)


            If bytError = 0 Then


                Dim intRow As Integer
                For intRow = 0 To dtChannels.Rows.Count - 1

                    Dim datarow As DataRow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then


                        datarow(3) = False


                        Exit For

                    End If

                Next

            Else

                ShowFehler(bytError)
                ShowChannel(Channel)


            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches IEPE on and records True in column 14 only after the device accepts it; a failure
    ''' redraws the channel from the table.
    ''' </summary>
    Private Sub IEPEONX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not bSet Then Exit Sub


        Dim radio As RadioButton = DirectCast(sender, RadioButton)

        If radio.Checked Then

            Dim Channel As Byte = CType(radio.Name.Substring(radio.Name.Length - 1, 1), Byte)
            Channel = CByte(8 * (byDevice - 1) + Channel)

            Dim bytError As Byte = M208.SetIEPE(Channel, Switch.ON)

            If bytError = 0 Then

                Dim intRow As Integer

                For intRow = 0 To dtChannels.Rows.Count - 1

                    Dim datarow As DataRow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then

                        datarow(14) = True

                        Exit For

                    End If

                Next
            Else

                ShowFehler(bytError)
                ShowChannel(Channel)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Switches IEPE off; the channel is redrawn afterwards in both outcomes.
    ''' </summary>
    Private Sub IEPEOFFX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not bSet Then Exit Sub

        Dim radio As RadioButton = DirectCast(sender, RadioButton)

        If radio.Checked Then

            Dim Channel As Byte = CType(radio.Name.Substring(radio.Name.Length - 1, 1), Byte)
            Channel = CByte(8 * (byDevice - 1) + Channel)

            Dim Bytefehler As Byte = M208.SetIEPE(Channel, Switch.OFF)

            If Bytefehler = 0 Then

                Dim intRow As Integer

                For intRow = 0 To dtChannels.Rows.Count - 1

                    Dim datarow As DataRow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then

                        ' Unless column 5 is "I", sensitivity, sensitivity unit and display unit
                        ' are reset to the same values cbDUCHX_SelectedIndexChanged writes for
                        ' index 0.
                        If datarow(5) <> "I" Then
                            datarow(8) = "0.1000"
                            datarow(9) = ""
                            datarow(11) = "V"
                        End If

                        datarow(14) = False

                        Exit For

                    End If

                Next
                ShowChannel(Channel)
            Else

                ShowFehler(Bytefehler)
                ShowChannel(Channel)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Column 12 set here is the flag txtVChX_Click reads as bAlarm to decide whether to check the
    ''' threshold and play the sound.
    ''' </summary>
    Private Sub rbAlarmOnChX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not bSet Then Exit Sub

        Dim radio As RadioButton = DirectCast(sender, RadioButton)

        If radio.Checked Then

            Dim Channel As Byte = CType(radio.Name.Substring(radio.Name.Length - 1, 1), Byte)
            Channel = CByte(8 * (byDevice - 1) + Channel)

            Dim bytError As Byte = M208.SetAlarmRelay(Channel, Switch.ON)

            If bytError = 0 Then

                Dim intRow As Integer

                For intRow = 0 To dtChannels.Rows.Count - 1

                    Dim datarow As DataRow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then

                        datarow(12) = True


                        Exit For

                    End If

                Next

            Else

                ShowFehler(bytError)
                ShowChannel(Channel)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of rbAlarmOnChX_CheckedChanged: clears column 12 after the relay is switched off,
    ''' which also turns off threshold colouring in txtVChX_Click.
    ''' </summary>
    Private Sub rbAlarmOffChX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not bSet Then Exit Sub

        Dim radio As RadioButton = DirectCast(sender, RadioButton)

        If radio.Checked Then

            Dim Channel As Byte = CType(radio.Name.Substring(radio.Name.Length - 1, 1), Byte)

            Channel = CByte(8 * (byDevice - 1) + Channel)

            Dim bytError As Byte = M208.SetAlarmRelay(Channel, Switch.OFF)


            If bytError = 0 Then

                Dim intRow As Integer

                For intRow = 0 To dtChannels.Rows.Count - 1

                    Dim datarow As DataRow = dtChannels.Rows(intRow)

                    If datarow(0) = Channel Then

                        datarow(12) = False


                        Exit For

                    End If

                Next

            Else

                ShowFehler(bytError)
                ShowChannel(Channel)


            End If


        End If
    End Sub


End Class
