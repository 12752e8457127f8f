' Handles the main form's per-device settings: refreshing the device list, locking, display mode,
' key lock, beeper, rotating display or fixed channel, device name, overload limits and
' temperature. Each handler sends one command through the M208 library, treats a 0 return as
' success, and only then copies the new value into the matching dtDevices row (and, for the
' display mode, into dtChannels). The shared bSet flag separates user actions from changes made by
' the code: handlers do nothing while it is False. On a failed command they clear bSet, set the
' controls back to the previous state and set it again, so the revert is not sent to the device.
' Device-wide commands address a device as its number times 8, while a channel is addressed as
' (device number - 1) * 8 plus its 1-based channel number.
Imports M208Libary.M208
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '***************************************************************************************************
    'BEschreibung:      Klick auf Refresh. Liest alle Geräte an neu ein und zeigt Info
    '
    'Parameter:         -
    'Rückgabe:          -
    '***************************************************************************************************
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        'Abfargen ob com-Port Eingestellt
        If strComPort = Nothing Then
            ' Comparing a String with Nothing in VB is also true for an empty string, so a blank
            ' COM port setting counts as unset and the settings form is opened instead of querying
            ' devices.
            MessageBox.Show(My.Resources.strNoComPort, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            frmEinstellungen.Show()
            Exit Sub
        End If
        'Abfargen ob baudrate Eingestellt
        If intBaudrate = Nothing Then
            ' For the Integer baud rate, "= Nothing" means "= 0", so a zero rate counts as unset;
            ' the same resource message as for the missing port is shown.
            MessageBox.Show(My.Resources.strNoComPort, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            frmEinstellungen.Show()
            Exit Sub
        End If

        ' The cursor stays on AppStarting for the whole RefreshDevice call and is restored
        ' afterwards whatever the result.
        Me.Cursor = Cursors.AppStarting
        ' RefreshDevice gets the device number as text from txtNBR together with port and baud
        ' rate; the device is shown again only for a 0 result, and otherwise the display is left
        ' as it was.
        If RefreshDevice(txtNBR.Text, strComPort, intBaudrate) = 0 Then
            'Geräte Anzeigen
            ShowDevice(CInt(txtNBR.Text), True)
        End If
        Me.Cursor = Cursors.Default

    End Sub

    '***************************************************************************************************
    'BEschreibung:      Locken aller Felder
    '
    'Parameter:         Wenn mittels Code gesetzt, dann ignorieren
    'Rückgabe:          -
    '***************************************************************************************************
    Private Sub rbLockall_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLockall.CheckedChanged
        'Prüfen ob Gerätelist leer ist
        If dtDevices.Rows.Count = 0 Then
            ' With no device rows there is nothing to update, so the radio change is ignored.
            Exit Sub
        End If

        ' bSet is False while the code itself changes controls; in that case nothing is sent to
        ' the device.
        If bSet = False Then
            Exit Sub
        End If

        'Bei Lockall, alle Geräte locken
        If rbLockall.Checked = True Then
            'Alle Geräte locken
            LockDevice()

            'Wenn keine Geräte in der Liste sind, Funktion verlassen
            If dtDevices.Rows.Count = 0 Then
                Exit Sub
            End If

            'Taste in der Datatable auf True setzen
            Dim drDevice As DataRow
            ' Column 0 of dtDevices holds the device number; only the row matching txtNBR gets
            ' Lockall set, and Exit Sub ends the handler at the first match. The row is updated
            ' without a return value from LockDevice being checked.
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    drDevice("Lockall") = True
                    Exit Sub
                End If
            Next

        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      UnLocken aller Felder
    '
    'Parameter:         Wenn mittels Code gesetzt, dann ignorieren
    'Rückgabe:          -
    '***************************************************************************************************
    Private Sub rbUnlockall_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUnlockall.CheckedChanged
        'Prüfen ob Gerätelist leer ist
        If dtDevices.Rows.Count = 0 Then
            Exit Sub
        End If

        If bSet = False Then
            Exit Sub
        End If

        'Bei Unlockall, alle Geräte unlocken
        If rbUnlockall.Checked = True Then
            'Alle Geräte unlocken
            UnlockDevice()

            'Wenn keine Geräte in der Liste sind, Funktion verlassen
            If dtDevices.Rows.Count = 0 Then
                Exit Sub
            End If

            'Taste in der Datatable auf False setzen
            Dim drDevice As DataRow
            ' Same lookup as for Lockall: the first row whose column 0 equals the txtNBR number
            ' gets Lockall False.
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    drDevice("Lockall") = False
                    Exit Sub
                End If
            Next
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      RMS Modus aktivieren
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbRMS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRMS.CheckedChanged
        ' Both mode buttons share one radio group, so switching fires this handler and
        ' rbPEAK_CheckedChanged; the Checked test below lets only the newly checked button send a
        ' command.
        If bSet = False Then
            Exit Sub
        End If

        If rbRMS.Checked = True Then
            ' The device address is the number times 8, e.g. device 3 is sent as 24; it fits a
            ' Byte only for device numbers up to 31. Here the number comes from byDevice, not from
            ' txtNBR.
            Dim byNBR As Byte = byDevice * 8
            Dim byReturn As Byte
            byReturn = M208.SetDeviceDisplayModus(byNBR, M208Libary.M208.DisplayModus.RMS)

            ' Only a 0 return counts as success; any other value is passed to ShowFehler.
            If byReturn = 0 Then
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                'Devices-Table updaten
                Dim drDevice As DataRow
                Dim intSerial As Integer
                For Each drDevice In dtDevices.Rows
                    ' The matching device row gets the new mode, and its serial number from column
                    ' 1 is kept so the device's channels can be found in dtChannels.
                    If drDevice(0) = byDevice Then
                        drDevice("DisplayModus") = "RMS"
                        intSerial = drDevice(1)
                        Exit For
                    End If
                Next

                'Channel-Table updaten
                Dim drChannel As DataRow
                Dim i As Integer
                ' Every channel row whose column 1 equals that serial gets the mode in column 10.
                ' If no device row matched, intSerial stays 0 and only channel rows with serial 0
                ' would change.
                For i = 0 To dtChannels.Rows.Count - 1
                    drChannel = dtChannels.Rows(i)
                    If CInt(drChannel(1)) = intSerial Then
                        drChannel(10) = "RMS"
                    End If
                Next
            Else
                ' On failure the opposite button is checked while bSet is False, so the radio
                ' group returns to PEAK without this revert being sent to the device.
                ShowFehler(byReturn)
                bSet = False
                rbPEAK.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Peak Modus aktivieren
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbPEAK_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEAK.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbPEAK.Checked = True Then
            ' Same addressing as in rbRMS_CheckedChanged: byDevice times 8.
            Dim byNBR As Byte = byDevice * 8
            Dim byReturn As Byte
            byReturn = M208.SetDeviceDisplayModus(byNBR, M208Libary.M208.DisplayModus.Peak)

            If byReturn = 0 Then
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                'Devices-Table updaten
                Dim drDevice As DataRow
                Dim intSerial As Integer
                For Each drDevice In dtDevices.Rows
                    ' The mode is stored as the text "PEAK" in both tables, matching the "RMS"
                    ' text written by the other mode handler.
                    If drDevice(0) = byDevice Then
                        drDevice("DisplayModus") = "PEAK"
                        intSerial = drDevice(1)
                        Exit For
                    End If
                Next

                'Channel-Table updaten
                Dim drChannel As DataRow
                Dim i As Integer
                For i = 0 To dtChannels.Rows.Count - 1
                    drChannel = dtChannels.Rows(i)
                    If CInt(drChannel(1)) = intSerial Then
                        drChannel(10) = "PEAK"
                    End If
                Next
            Else
                ' On failure the group falls back to RMS, again with bSet cleared so nothing is
                ' sent.
                ShowFehler(byReturn)
                bSet = False
                rbRMS.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Keylock einschalten
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbKLon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbKLon.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbKLon.Checked = True Then
            'Keylock einschalten
            Dim byNBR As Byte = CByte(txtNBR.Text) * 8
            Dim byReturn As Byte
            ' The address is the txtNBR number times 8; CByte throws an InvalidCastException if
            ' the box is empty or not numeric.
            byReturn = M208.SetKeylock(byNBR, M208Libary.M208.Switch.ON)

            If byReturn = 0 Then
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                'Taste in der Datatable auf True setzen
                Dim drDevice As DataRow
                ' The first row whose column 0 equals the txtNBR number gets Keylock True.
                For Each drDevice In dtDevices.Rows
                    If drDevice(0) = CInt(txtNBR.Text) Then
                        drDevice("Keylock") = True
                        Exit For
                    End If
                Next
            Else
                ' Reverting to the off button with bSet cleared keeps rbKLoff_CheckedChanged from
                ' sending Switch.OFF.
                ShowFehler(byReturn)
                bSet = False
                rbKLoff.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Keylock ausschalten
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbKLoff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbKLoff.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbKLoff.Checked = True Then
            'Keylock auschalten
            Dim byNBR As Byte = CByte(txtNBR.Text) * 8
            Dim byReturn As Byte
            ' Mirror of rbKLon_CheckedChanged with Switch.OFF; on success the Keylock column
            ' becomes False.
            byReturn = M208.SetKeylock(byNBR, M208Libary.M208.Switch.OFF)

            If byReturn = 0 Then
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                'Taste in der Datatable auf False setzen
                Dim drDevice As DataRow
                For Each drDevice In dtDevices.Rows
                    If drDevice(0) = CInt(txtNBR.Text) Then
                        drDevice("Keylock") = False
                        Exit For
                    End If
                Next
            Else
                ' On failure the on button is checked again without a command being sent.
                ShowFehler(byReturn)
                bSet = False
                rbKLon.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Beep an
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbBeepon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBeepon.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbBeepon.Checked = True Then
            'Beep einschalten
            Dim byNBR As Byte = CByte(txtNBR.Text) * 8
            Dim byReturn As Byte
            ' The beeper uses the same device address (txtNBR number times 8) and on/off switch as
            ' the key lock.
            byReturn = M208.SetBeeper(byNBR, M208Libary.M208.Switch.ON)

            If byReturn = 0 Then
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                'Taste in der Datatable auf True setzen
                Dim drDevice As DataRow
                For Each drDevice In dtDevices.Rows
                    If drDevice(0) = CInt(txtNBR.Text) Then
                        drDevice("Beeper") = True
                        Exit For
                    End If
                Next
            Else
                ' The revert to off runs with bSet False, so rbBeepoff_CheckedChanged exits at
                ' once.
                ShowFehler(byReturn)
                bSet = False
                rbBeepoff.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Beep aus
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbBeepoff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBeepoff.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbBeepoff.Checked = True Then
            'Beep auschalten
            Dim byNBR As Byte = CByte(txtNBR.Text) * 8
            Dim byReturn As Byte
            ' Mirror of rbBeepon_CheckedChanged with Switch.OFF; on success the Beeper column
            ' becomes False.
            byReturn = M208.SetBeeper(byNBR, M208Libary.M208.Switch.OFF)

            If byReturn = 0 Then
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                Dim drDevice As DataRow
                For Each drDevice In dtDevices.Rows
                    If drDevice(0) = CInt(txtNBR.Text) Then
                        drDevice("Beeper") = False
                        Exit For
                    End If
                Next
            Else
                ' On failure the on button is checked again without a command being sent.
                ShowFehler(byReturn)
                bSet = False
                rbBeepon.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Auto-Display an
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbADon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbADon.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbADon.Checked = True Then
            'Auto-display einschalten
            Dim byNBR As Byte = CByte(txtNBR.Text) * 8
            Dim byReturn As Byte
            ' SetDisplayRotating takes only the device address and no on/off switch; turning
            ' rotation off is done by showing a fixed channel in rbADoff_CheckedChanged.
            byReturn = M208.SetDisplayRotating(byNBR)

            If byReturn = 0 Then
                ' The channel combo is enabled here once rotation is on, and
                ' rbADoff_CheckedChanged disables it again after a fixed channel is shown.
                cbChNbr.Enabled = True
                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                'Taste in der Datatable auf ON setzen
                Dim drDevice As DataRow
                For Each drDevice In dtDevices.Rows
                    If drDevice(0) = CInt(txtNBR.Text) Then
                        ' While rotating, the RotatingDisplay column holds "ON"; otherwise it
                        ' holds the shown channel number as read back from the device.
                        drDevice("RotatingDisplay") = "ON"
                        Exit For
                    End If
                Next
            Else
                ShowFehler(byReturn)
                bSet = False
                ' On failure the off button is checked with bSet False, so no channel command is
                ' triggered by the revert.
                rbADoff.Checked = True
                bSet = True
                Exit Sub
            End If
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Auto-Display aus
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub rbADoff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbADoff.CheckedChanged
        If bSet = False Then
            Exit Sub
        End If

        If rbADoff.Checked = True Then

            'Auto-displacy ausschalten
            Dim byNBR As Byte = ((CInt(txtNBR.Text) - 1) * 8 + cbChNbr.SelectedIndex + 1)
            Dim byReturn As Byte
            ' This is a channel address, not a device address: e.g. device 2 with combo index 3
            ' gives (2 - 1) * 8 + 3 + 1 = 12, so device 2's channels run from 9 to 16.
            byReturn = M208.ShowChannel(byNBR)
            ' The UI thread is blocked for 1.5 seconds after ShowChannel, before its result is
            ' checked and before the settings are read back; the pause also happens when
            ' ShowChannel failed.
            Threading.Thread.Sleep(1500)

            If byReturn = 0 Then
                cbChNbr.Enabled = False

                'Prüfen ob Gerätelist leer ist
                If dtDevices.Rows.Count = 0 Then
                    Exit Sub
                End If

                ' Only a one-element array is passed in, yet entry 4 is read below, so
                ' GetDeviceParams must hand back at least five entries; when it fails, the error is
                ' shown instead.
                Dim strDeviceSettings(0) As String
                ' The settings are read using the same channel address that was just shown.
                byReturn = M208.GetDeviceParams(byNBR, strDeviceSettings)
                If byReturn <> 0 Then
                    ShowFehler(byReturn)
                    Exit Sub
                End If

                'Angezeigten Kanal in der Datatable setzen
                Dim drDevice As DataRow
                For Each drDevice In dtDevices.Rows
                    If drDevice(0) = CInt(txtNBR.Text) Then
                        ' Entry 4 is taken as the channel now shown: it is stored as text in
                        ' RotatingDisplay and, minus 1, becomes the combo index, e.g. "5" selects
                        ' index 4.
                        drDevice("RotatingDisplay") = strDeviceSettings(4)
                        ' bSet is cleared so that setting the combo does not run
                        ' cbChNbr_SelectedIndexChanged and show the channel a second time.
                        bSet = False
                        cbChNbr.SelectedIndex = CInt(strDeviceSettings(4)) - 1
                        bSet = True
                        Exit For
                    End If
                Next
            Else
                ShowFehler(byReturn)
                bSet = False
                ' On failure the group goes back to rotating display without SetDisplayRotating
                ' being sent again.
                rbADon.Checked = True
                bSet = True
                Exit Sub
            End If
        End If

    End Sub

    '***************************************************************************************************
    'BEschreibung:      Kanalwahl: Auto-Display ausschalten und Kanal anzeigen
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub cbChNbr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbChNbr.SelectedIndexChanged
        ' Checking rbADoff raises its CheckedChanged handler, which shows the selected channel.
        ' The combo is enabled only by rbADon_CheckedChanged, so a user selection normally moves
        ' the radio from on to off.
        If bSet = True Then
            rbADoff.Checked = True
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      CLick auf tnChangeName
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub btnChangeName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeName.Click
        'Inputbox anzeigen

        'Altes Label in Inputbox anzeigen
        Dim strResult As String = InputBox(My.Resources.strChangeName, "M208 Control Center", txtName.Text)

        'Cancel gedrückt
        If strResult = Nothing Then
            ' InputBox returns an empty string on Cancel, and an empty string equals Nothing here,
            ' so Cancel and OK with an empty field both leave the name unchanged.
            Exit Sub
        End If

        'Case Ok
        'Namen ändern 
        Dim byNBR As Byte = CByte(txtNBR.Text) * 8
        Dim byReturn As Byte
        ' The new name is sent unchanged to the device address (txtNBR number times 8).
        byReturn = M208.SetDeviceName(byNBR, strResult)
        If byReturn = 0 Then
            'Prüfen ob Gerätelist leer ist
            If dtDevices.Rows.Count = 0 Then
                Exit Sub
            End If

            'Namen in der Datatable setzen
            Dim drDevice As DataRow
            ' The first row with the txtNBR number gets the new name; after the loop ShowDevice
            ' redraws the device from the table, receiving the txtNBR text converted implicitly.
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    drDevice("Name") = strResult
                    Exit For
                End If
            Next
            'Gerät neu anzeigen
            ShowDevice(txtNBR.Text, True)
        Else
            ' A failed rename only shows the error; the name box keeps its old text.
            ShowFehler(byReturn)
        End If

    End Sub

    '***************************************************************************************************
    'BEschreibung:      CLick auf txtName
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub txtName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Click
        ' Clicking the name box opens the same rename dialog as the button.
        btnChangeName.PerformClick()
    End Sub

    '***************************************************************************************************
    'BEschreibung:      OverLoadLLimit an das Gerät senden, die andere neu einlesen und aktualisieren
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub cbOLSensor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOLSensor.SelectedIndexChanged
        ' Changes made by the code, e.g. the reverts below, must not send limits to the device.
        If bSet = False Then
            Exit Sub
        End If

        'Nothing abfangen
        If cbOLSensor.SelectedItem = Nothing Then
            ' With no sensor limit selected there is nothing to send.
            Exit Sub
        End If

        'OLLSensor gefüllt aber nicht der OLL output
        If cbOLOutput.SelectedItem = Nothing Then
            'bSet auf False setzen
            bSet = False
            'Absicht, dass die index sich um 2-3 unterscheiden in der Combo
            cbOLOutput.SelectedIndex = 0
            'bSet auf True setzten
            bSet = True
        End If

        ' If the output combo had no selection, it has just been set to index 0 (value 3) with
        ' bSet cleared, so its own handler sent nothing; both limits always go out together in one
        ' SetOverloadLimits call.
        Dim byNumber As Byte
        Dim byOLLSensor As Byte
        Dim byOLLOutput As Byte
        Dim byReturn As Byte

        'Index (0-7) ins Gerät (3-10) schreiben
        byOLLSensor = cbOLSensor.SelectedIndex + 3
        '10 entspricht AUS
        If byOLLSensor = 10 Then
            ' Combo indexes 0 to 7 map to device values 3 to 10, and 10 is sent as 0 (off): index
            ' 2 sends 5, index 7 sends 0.
            byOLLSensor = 0
        End If

        ' Same mapping for the output limit: value = index + 3, with 10 sent as 0.
        byOLLOutput = cbOLOutput.SelectedIndex + 3
        '10 entspricht AUS
        If byOLLOutput = 10 Then
            byOLLOutput = 0
        End If

        'Gerätenummer mal 8
        byNumber = CByte(txtNBR.Text) * 8
        ' Both limits go to the device address (txtNBR number times 8) in one call.
        byReturn = M208.SetOverloadLimits(byNumber, byOLLSensor, byOLLOutput)

        If byReturn = 0 Then
            'Prüfen ob Gerätelist leer ist
            If dtDevices.Rows.Count = 0 Then
                Exit Sub
            End If

            'Werte in der Datatable setzen
            Dim drDevice As DataRow
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    ' The table keeps 10 rather than 0 for "off", so that a stored value minus 3
                    ' is always the combo index (10 gives index 7).
                    If byOLLSensor = 0 Then
                        byOLLSensor = 10
                    End If
                    If byOLLOutput = 0 Then
                        byOLLOutput = 10
                    End If
                    drDevice("OLLSensor") = byOLLSensor
                    drDevice("OLLOutput") = byOLLOutput
                    Exit For
                End If
            Next
        Else
            ' On failure the error is shown and both combos are reloaded from the stored row under
            ' bSet False, so these reverts send nothing; e.g. a stored 5 selects index 2.
            ShowFehler(byReturn)
            bSet = False
            'Und wieder aus der Datatable laden
            Dim drDevice As DataRow
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    cbOLSensor.SelectedIndex = CInt(drDevice("OLLSensor")) - 3
                    cbOLOutput.SelectedIndex = CInt(drDevice("OLLOutput")) - 3
                    Exit For
                End If
            Next
            ' bSet is set again only after both combos are restored, so neither restore triggers a
            ' second send.
            bSet = True
            Exit Sub
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      OverLoadLLimit an das Gerät senden, die andere neu einlesen und aktualisieren
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub cbOLOutput_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOLOutput.SelectedIndexChanged
        ' Mirror of cbOLSensor_SelectedIndexChanged: changes made by the code are ignored.
        If bSet = False Then
            Exit Sub
        End If

        'Nothing abfangen
        If cbOLOutput.SelectedItem = Nothing Then
            Exit Sub
        End If

        'OLLOutput gefüllt aber nicht der byOLLSensor
        If cbOLSensor.SelectedItem = Nothing Then
            'bSet auf False setzen
            bSet = False
            'Absicht, dass die index sich um 2-3 unterscheiden in der Combo
            cbOLSensor.SelectedIndex = 0
            'bSet auf True setzten
            bSet = True
        End If

        ' If the sensor combo had no selection, it has just been set to index 0 (value 3) under
        ' bSet False; the call below always carries both limits.
        Dim byNumber As Byte
        Dim byOLLSensor As Byte
        Dim byOLLOutput As Byte
        Dim byReturn As Byte

        'Index (0-7) ins Gerät (3-10) schreiben
        byOLLSensor = cbOLSensor.SelectedIndex + 3
        '10 entspricht AUS
        If byOLLSensor = 10 Then
            ' Index + 3 gives 3 to 10, and 10 means off and is sent as 0.
            byOLLSensor = 0
        End If

        byOLLOutput = cbOLOutput.SelectedIndex + 3
        '10 entspricht AUS
        If byOLLOutput = 10 Then
            byOLLOutput = 0
        End If

        'Gerätenummer mal 8
        byNumber = CByte(txtNBR.Text) * 8
        ' One SetOverloadLimits call with the device address (txtNBR number times 8) and both
        ' values.
        byReturn = M208.SetOverloadLimits(byNumber, byOLLSensor, byOLLOutput)

        If byReturn = 0 Then
            'Prüfen ob Gerätelist leer ist
            If dtDevices.Rows.Count = 0 Then
                Exit Sub
            End If

            'Werte in der Datatable setzen
            Dim drDevice As DataRow
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    ' As in the sensor handler, 0 is stored back as 10 so the table stays in
                    ' combo-index-plus-3 form.
                    If byOLLSensor = 0 Then
                        byOLLSensor = 10
                    End If
                    If byOLLOutput = 0 Then
                        byOLLOutput = 10
                    End If
                    drDevice("OLLSensor") = byOLLSensor
                    drDevice("OLLOutput") = byOLLOutput
                    Exit For
                End If
            Next
        Else
            ' On failure both combos are restored from the table under bSet False, so the restore
            ' does not loop back into either handler.
            ShowFehler(byReturn)
            bSet = False
            'Und wieder aus der Datatable laden
            Dim drDevice As DataRow
            For Each drDevice In dtDevices.Rows
                If drDevice(0) = CInt(txtNBR.Text) Then
                    cbOLSensor.SelectedIndex = CInt(drDevice("OLLSensor")) - 3
                    cbOLOutput.SelectedIndex = CInt(drDevice("OLLOutput")) - 3
                    Exit For
                End If
            Next
            bSet = True
            Exit Sub
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Temperatur aus dem Gerät lesen
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Public Sub txtTemp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemp.Click
        ' Without a device number there is nothing to query.
        If txtNBR.Text = "" Then
            Exit Sub
        End If

        ' Clearing the box runs txtTemp_TextChanged with empty text, which resets the colour
        ' before the new reading arrives.
        txtTemp.Text = ""

        Dim byReturn As Byte
        Dim intTemp As Integer
        ' The device address is byDevice times 8; intTemp is read after the call as the
        ' temperature in degrees.
        byReturn = M208.GetDeviceTemp(CByte(byDevice * 8), intTemp)

        ' On error the box stays empty, so its colour stays reset.
        If Not byReturn = 0 Then
            ShowFehler(byReturn)
        Else
            ' Setting the text with a "°C" suffix runs txtTemp_TextChanged, which parses the
            ' number before "°" and colours the box and the device node.
            txtTemp.Text = intTemp.ToString + "°C"

            'Temperatur in der Datatable setzen
            Dim drDevice As DataRow
            For Each drDevice In dtDevices.Rows
                ' The reading is stored in the row whose column 0 equals byDevice.
                If drDevice(0) = byDevice Then
                    drDevice("Temperature") = intTemp
                    Exit For
                End If
            Next
        End If
    End Sub

    '***************************************************************************************************
    'BEschreibung:      Färben und Gerätebaum aktualisieren
    '
    'Parameter:         
    'Rückgabe:          
    '***************************************************************************************************
    Private Sub txtTemp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemp.TextChanged
        ' An empty box gets the system "Control" colour and no evaluation.
        If txtTemp.Text = Nothing Then
            txtTemp.BackColor = Color.FromName("Control")
            Exit Sub
        End If

        '************Tempeartur auswerten*************
        If bTempMoni = False Then
            ' With temperature monitoring off, the colour from the previous evaluation is left
            ' unchanged.
            Exit Sub
        End If
        '°Zeichen von welchem Gerätestring löschen
        Dim intActualTemp As Integer

        'Braucht kein Try/Parse, da return von FW immer gleiche länge und im gleichen Format
        intActualTemp = txtTemp.Text.Substring(0, txtTemp.Text.IndexOf("°"))

        'Testen ob OLT <10
        If intULTemp - intLLTemp < 10 Then
            ' The number is the text before "°", e.g. "27°C" gives 27. When the allowed band is
            ' narrower than 10 degrees there is no yellow warning: with lower limit 20 and upper
            ' limit 28, 19 and 29 are red and 20 to 28 are green.
            If intActualTemp < intLLTemp Then
                'Msgbox Rot
                txtTemp.BackColor = Color.Red
                ' The tree node key is "ID" followed by byDevice, e.g. "ID3"; the node gets the
                ' same colour as the box plus a formatted message.
                PaintNodeBackground("ID" & byDevice, Color.Red, String.Format(My.Resources.strTempNOK, intActualTemp, My.Resources.strlowTemp, intLLTemp))
            ElseIf intActualTemp > intULTemp Then
                'Msgbox Rot
                txtTemp.BackColor = Color.Red
                PaintNodeBackground("ID" & byDevice, Color.Red, String.Format(My.Resources.strTempNOK, intActualTemp, My.Resources.strhighTemp, intULTemp))
            Else

                'Msgbox OK Grün
                txtTemp.BackColor = Color.LimeGreen
                PaintNodeBackground("ID" & byDevice, Color.LimeGreen, String.Format(My.Resources.strTempOK, intActualTemp))
            End If
        Else
            ' With a band of 10 degrees or more, 3 degrees at each edge are yellow: with limits 20
            ' and 40, below 20 is red, 20 to 23 yellow, 24 to 36 green, 37 to 40 yellow and above
            ' 40 red.
            If intActualTemp < intLLTemp Then
                'Msgbox Rot
                txtTemp.BackColor = Color.Red
                PaintNodeBackground("ID" & byDevice, Color.Red, String.Format(My.Resources.strTempNOK, intActualTemp, My.Resources.strlowTemp, intLLTemp))
            ElseIf intActualTemp <= intLLTemp + 3 Then
                'Msgbox Gelb
                txtTemp.BackColor = Color.Yellow
                ' The low-side warning is checked before the high limit, so a value within 3
                ' degrees of the lower limit is always shown as low-side yellow.
                PaintNodeBackground("ID" & byDevice, Color.Yellow, String.Format(My.Resources.strTempWarning, intActualTemp, My.Resources.strlowTempWarn, intLLTemp))
            ElseIf intActualTemp > intULTemp Then
                'Msgbox Rot
                txtTemp.BackColor = Color.Red
                PaintNodeBackground("ID" & byDevice, Color.Red, String.Format(My.Resources.strTempNOK, intActualTemp, My.Resources.strhighTemp, intULTemp))
            ElseIf intActualTemp >= intULTemp - 3 Then
                'Msgbox Gelb
                txtTemp.BackColor = Color.Yellow
                ' The high-side warning includes the upper limit itself, e.g. 40 with limit 40 is
                ' yellow, not red.
                PaintNodeBackground("ID" & byDevice, Color.Yellow, String.Format(My.Resources.strTempWarning, intActualTemp, My.Resources.strhighTempWarn, intULTemp))
            Else
                'Msgbox OK Grün
                txtTemp.BackColor = Color.LimeGreen
                PaintNodeBackground("ID" & byDevice, Color.LimeGreen, String.Format(My.Resources.strTempOK, intActualTemp))
            End If
        End If

    End Sub

End Class
