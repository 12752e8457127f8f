' Searches one serial port for M208 boards and fills the device table, the channel table, the
' device tree and the serial number list from what each board reports. SearchDevices does this for
' every board found, and RefreshDevice re-reads one board by its ID. btnload_Click checks the port
' settings, clears earlier results, runs the search and shows device 1 when it succeeds. Board i
' is addressed through its last channel, i*8, and owns channels 8i-7 to 8i, so its rows, tree node
' and progress values all follow from that ID. Each search calls SetComPort before any other M208
' query.
Option Explicit On

Imports System
Imports System.ComponentModel

Imports System.Threading
Imports System.Resources
Imports M208Libary
Imports System.Data
Imports SaturationBar


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sucht die M208 an der angegebenen ComPort und Baudrate
    ''' </summary>
    ''' <param name="Comport">Name der Comport, am Format "COM#"</param>
    ''' <param name="Baudrate">Baudrate, wie im Handbuch angegeben</param>
    ''' <returns>Errorcode</returns>
    Private Function SearchDevices(ByVal Comport As String, ByVal Baudrate As Integer) As Byte

        ' Returns 0 when every device was read, 1 when no device answered or reading failed (the
        ' message is already shown), or the non-zero code from GetSerialNumber, which the caller
        ' passes to ShowFehler.
        Dim shNrChannels As Short
        Dim byerror As Byte
        Dim strCalData As String
        ' GetDeviceParams fills this array, and indexes 0 to 8 are copied into the device row, so
        ' a reply with fewer fields raises an exception that the Catch handles.
        Dim strDeviceProperties() As String
        ' GetChannelParams fills this array, and indexes 0 to 11 are used for every channel row.
        Dim strChannelProperties() As String
        ' This is the channel count divided by 8, so it is both the loop bound and the number
        ' shown in the closing message.
        Dim intNrDevices As Integer

        Try

            ' Every later M208 call in this method goes to the port and baud rate set here.
            M208.SetComPort(Comport, Baudrate)
            M208.GetNrOfChannels(shNrChannels)
            ' A zero channel count is treated as no board on this port. Nothing else is read.
            If shNrChannels = 0 Then

                ' Kein M208 auf COM gefunden
                MessageBox.Show(My.Resources.strM208notfound, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Datensätze zurücksetzen
                If dtDevices.Rows.Count <> 0 Then
                    ' The Clear button's own handler removes the results of an earlier search, so
                    ' the tables do not keep boards that no longer answer.
                    btnClear.PerformClick()
                End If
                ' The message has already been shown, so the caller takes 1 and shows nothing
                ' more.
                Return 1

            End If

            ' These start as one-element arrays. The Get...Params calls must hand back the longer
            ' arrays that the rows below index.
            ReDim strDeviceProperties(0)
            ReDim strChannelProperties(0)

            Dim drDevice As DataRow
            Dim i As Integer
            Dim j As Integer
            Dim n As Integer
            Dim strSerial As String
            Dim drChannel As DataRow
            Dim intIndex As Integer
            Dim bFound As Boolean

            strSerial = ""
            strCalData = ""

            ' The / operator divides as floating point and CInt rounds half to even. 16 channels
            ' give 2 devices, 12 give CInt(1.5) = 2, and 20 give CInt(2.5) = 2.
            intNrDevices = CInt(shNrChannels / 8)

            ' Einstellungen für die Statusleiste
            tspbAction.Maximum = shNrChannels

            ' The splash bar is set up only while that form is open. It counts channels, like the
            ' status bar.
            If frmHello.Visible Then
                frmHello.pbHello.Maximum = shNrChannels
                frmHello.pbHello.Visible = True
                frmHello.lblWait.Visible = True
                frmHello.Refresh()
            End If

            ' Board i is asked through address i*8, for example 8 for ID 1 and 16 for ID 2. From
            ' ID 32 on, 256 no longer fits CByte and raises OverflowException, which the Catch
            ' handles.
            For i = 1 To intNrDevices
                ' Flag, falls M208 Sensoren bereits in Datenbank abgelegt sind.
                bFound = False

                ' Gerät Eigenschaften auslesen
                byerror = M208.GetSerialNumber(CByte(i * 8), strSerial)
                ' A Byte used as a condition is True for any nonzero value. That code goes
                ' straight back to btnload_Click, which passes it to ShowFehler, and the boards
                ' before this one stay in the tables.
                If byerror Then
                    Return byerror
                End If

                ' Suche alle Boards nach der Seriennummer
                If dtDevices.Rows.Count <> 0 Then
                    ' Both sides are converted with CInt, so the stored "000042" and a read "42"
                    ' count as the same board.
                    For j = 0 To dtDevices.Rows.Count - 1
                        drDevice = dtDevices.Rows(j)
                        ' Wenn Sensor bereits in Datenbank angelegt ist
                        If CInt(drDevice("Serialnumber")) = CInt(strSerial) Then

                            ' The tree node is found by its Name, which is built the same way
                            ' below. Serial 42 at ID 2 gives "M208 #000042 ID2".
                            bFound = True

                            ' Alte Werte des Geräts löschen
                            dtDevices.Rows(j).Delete()

                            ' Geräte-TreeNode löschen
                            tnDevices.Nodes("M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)).Remove()

                            ' Alle Werte der Kanäle vom Gerät löschen
                            For n = (8 * i) - 7 To (8 * i)
                                ' This stops after the first row with channel number n, so each of
                                ' the board's eight numbers removes at most one row.
                                For intIndex = 0 To dtChannels.Rows.Count - 1

                                    drChannel = dtChannels.Rows(intIndex)
                                    ' Wenn Kanal bereits in Datenbank angelegt ist, 
                                    ' alte Werte dieses Geräts löschen
                                    If drChannel("Channelnumber") = n Then
                                        dtChannels.Rows(intIndex).Delete()
                                        Exit For
                                    End If

                                Next intIndex
                            Next n

                            ' NEUE WERTE EINSETZEN
                            ' M208 Eigenschaften auslesen
                            M208.GetDeviceParams(CByte(i * 8), strDeviceProperties)

                            ' M208 Kalibrierungsdaten auslesen
                            M208.GetCalData(CByte(i * 8), strCalData)
                            ' The line breaks are removed so the calibration data is stored in the
                            ' row as a single line.
                            strCalData = strCalData.Replace(vbCrLf, "")

                            drDevice = dtDevices.NewRow
                            ' The values must follow the column order of dtDevices. The ID i comes
                            ' first, then the serial padded to six digits, the port and baud rate
                            ' actually used, and a final False.
                            drDevice.ItemArray = New Object() {i, Format(CInt(strSerial), "000000"), _
                                                        strDeviceProperties(0), _
                                                        Comport, Baudrate, _
                                                        strDeviceProperties(3), CBool(strDeviceProperties(2)), _
                                                        CBool(strDeviceProperties(5)), _
                                                        strDeviceProperties(6), strDeviceProperties(7), _
                                                        strDeviceProperties(4), _
                                                        strCalData, CInt(strDeviceProperties(8)), False}

                            ' The row is added again at the end of the table rather than updated
                            ' in place. The old row was deleted above.
                            dtDevices.Rows.Add(drDevice)

                            Dim tnParent As New TreeNode
                            tnParent.Name = "M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)
                            ' Name and Text are the same string. The Remove call above and the one
                            ' in RefreshDevice find the node by Name.
                            tnParent.Text = "M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)

                            tnDevices.Nodes.Add(tnParent)

                            ' The padded serial goes into the serial number list, which
                            ' RefreshDevice later removes by the same text.
                            cbSerNo.Items.Add(Format(CInt(strSerial), "000000"))

                            ' This is the channel position on the board, 1 to 8, while n is the
                            ' number across all boards.
                            Dim intChannel As Integer = 1
                            ' Alle Kanäle auslesen,
                            ' ChannelID = BoardNr * 8 - Kanalnummer
                            For n = (8 * i) - 7 To (8 * i)

                                ' Kanal Eigenschaften auslesen
                                M208.GetChannelParams(CByte(n), strChannelProperties)

                                ' Kanal in Datenbank eintragen
                                drChannel = dtChannels.NewRow
                                ' Eleven "-" entries fill the columns between the read properties
                                ' and the last one. The value order must match the dtChannels
                                ' columns.
                                drChannel.ItemArray = New Object() {n, _
                                    Format(CInt(strSerial), "000000"), _
                                    strDeviceProperties(0), _
                                    CBool(strChannelProperties(3)), strChannelProperties(9), _
                                    strChannelProperties(10), CBool(strChannelProperties(6)), _
                                    strChannelProperties(0), strChannelProperties(1), strChannelProperties(2), _
                                    strDeviceProperties(3), _
                                    strChannelProperties(5), _
                                    CBool(strChannelProperties(7)), _
                                    strChannelProperties(8), _
                                    CBool(strChannelProperties(4)), _
                                    "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", _
                                    strChannelProperties(11)}

                                dtChannels.Rows.Add(drChannel)

                                ' Kanal im Gerätebaum eintragen
                                tnParent.Nodes.Add( _
                                    My.Resources.strChannel & " " & Format(n, "00") & " (CH" & CStr(intChannel) & ")", _
                                    My.Resources.strChannel & " " & Format(n, "00") & " (CH" & CStr(intChannel) & ")")
                                ' For ID 2 the labels run from "… 09 (CH1)" to "… 16 (CH8)".
                                intChannel += 1
                                ' The status bar takes the absolute channel number. Its maximum is
                                ' the total channel count, so 16 means the second of two boards is
                                ' done.
                                tspbAction.Value = n
                                tspbAction.ProgressBar.Refresh()

                            Next n

                            ' This leaves the scan once the matching board has been rewritten, so
                            ' the row just added is not matched again.
                            Exit For

                        End If
                    Next j

                    ' Boards die noch nicht in Datenbank bestehen eintragen.
                    If Not bFound Then

                        ' M208 Eigenschaften auslesen
                        M208.GetDeviceParams(CByte(i * 8), strDeviceProperties)

                        ' M208 Kalibrierungsdaten auslesen
                        M208.GetCalData(CByte(i * 8), strCalData)
                        strCalData = strCalData.Replace(vbCrLf, "")

                        drDevice = dtDevices.NewRow
                        ' This branch runs when the table has rows but none with this serial. It
                        ' writes the same row layout as above.
                        drDevice.ItemArray = New Object() {i, Format(CInt(strSerial), "000000"), _
                                                    strDeviceProperties(0), _
                                                    Comport, Baudrate, _
                                                    strDeviceProperties(3), CBool(strDeviceProperties(2)), _
                                                    CBool(strDeviceProperties(5)), _
                                                    strDeviceProperties(6), strDeviceProperties(7), _
                                                    strDeviceProperties(4), _
                                                    strCalData, CInt(strDeviceProperties(8)), False}

                        dtDevices.Rows.Add(drDevice)

                        Dim tnParent As New TreeNode
                        ' The name pattern matches the one used for removal, so a later search or
                        ' refresh can find this node.
                        tnParent.Name = "M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)
                        tnParent.Text = "M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)

                        tnDevices.Nodes.Add(tnParent)

                        cbSerNo.Items.Add(Format(CInt(strSerial), "000000"))

                        Dim intChannel As Integer = 1
                        ' Alle Kanäle auslesen,
                        ' ChannelID = BoardNr * 8 - Kanalnummer
                        For n = (8 * i) - 7 To (8 * i)

                            ' Kanal Eigenschaften auslesen
                            M208.GetChannelParams(CByte(n), strChannelProperties)

                            ' Kanal in Datenbank eintragen
                            drChannel = dtChannels.NewRow
                            drChannel.ItemArray = New Object() {n, _
                                Format(CInt(strSerial), "000000"), _
                                strDeviceProperties(0), _
                                CBool(strChannelProperties(3)), strChannelProperties(9), _
                                strChannelProperties(10), CBool(strChannelProperties(6)), _
                                strChannelProperties(0), strChannelProperties(1), strChannelProperties(2), _
                                strDeviceProperties(3), _
                                strChannelProperties(5), _
                                CBool(strChannelProperties(7)), _
                                strChannelProperties(8), _
                                CBool(strChannelProperties(4)), _
                                "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", _
                                strChannelProperties(11)}

                            dtChannels.Rows.Add(drChannel)

                            ' Kanal im Gerätebaum eintragen
                            tnParent.Nodes.Add( _
                                My.Resources.strChannel & " " & Format(n, "00") & " (CH" & CStr(intChannel) & ")", _
                                My.Resources.strChannel & " " & Format(n, "00") & " (CH" & CStr(intChannel) & ")")
                            intChannel += 1
                            ' Unlike the branch for an empty table, this branch does not move the
                            ' splash bar.
                            tspbAction.Value = n
                            tspbAction.ProgressBar.Refresh()

                        Next n

                    End If

                Else

                    ' M208 Eigenschaften auslesen
                    M208.GetDeviceParams(CByte(i * 8), strDeviceProperties)

                    ' M208 Kalibrierungsdaten auslesen
                    M208.GetCalData(CByte(i * 8), strCalData)
                    strCalData = strCalData.Replace(vbCrLf, "")

                    drDevice = dtDevices.NewRow
                    ' This branch runs when the table was empty before this board, as on a first
                    ' search. It writes the same row layout.
                    drDevice.ItemArray = New Object() {i, Format(CInt(strSerial), "000000"), _
                                                strDeviceProperties(0), _
                                                Comport, Baudrate, _
                                                strDeviceProperties(3), CBool(strDeviceProperties(2)), _
                                                CBool(strDeviceProperties(5)), _
                                                strDeviceProperties(6), strDeviceProperties(7), _
                                                strDeviceProperties(4), _
                                                strCalData, CInt(strDeviceProperties(8)), False}

                    dtDevices.Rows.Add(drDevice)

                    Dim tnParent As New TreeNode
                    tnParent.Name = "M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)
                    tnParent.Text = "M208 #" & Format(CInt(strSerial), "000000") & " ID" & CStr(i)

                    tnDevices.Nodes.Add(tnParent)

                    cbSerNo.Items.Add(Format(CInt(strSerial), "000000"))

                    Dim intChannel As Integer = 1
                    ' Alle Kanäle auslesen,
                    ' ChannelID = BoardNr * 8 - Kanalnummer
                    For n = (8 * i) - 7 To (8 * i)

                        ' Kanal Eigenschaften auslesen
                        M208.GetChannelParams(CByte(n), strChannelProperties)

                        ' Kanal in Datenbank eintragen
                        drChannel = dtChannels.NewRow
                        drChannel.ItemArray = New Object() {n, _
                            Format(CInt(strSerial), "000000"), _
                            strDeviceProperties(0), _
                            CBool(strChannelProperties(3)), strChannelProperties(9), _
                            strChannelProperties(10), CBool(strChannelProperties(6)), _
                            strChannelProperties(0), strChannelProperties(1), strChannelProperties(2), _
                            strDeviceProperties(3), _
                            strChannelProperties(5), _
                            CBool(strChannelProperties(7)), _
                            strChannelProperties(8), _
                            CBool(strChannelProperties(4)), _
                            "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", _
                            strChannelProperties(11)}

                        dtChannels.Rows.Add(drChannel)

                        ' Kanal im Gerätebaum eintragen
                        tnParent.Nodes.Add( _
                            My.Resources.strChannel & " " & Format(n, "00") & " (CH" & CStr(intChannel) & ")", _
                            My.Resources.strChannel & " " & Format(n, "00") & " (CH" & CStr(intChannel) & ")")
                        intChannel += 1
                        ' Only this branch advances the splash progress bar, so it moves only
                        ' while the tables were empty when the loop reached a board.
                        If frmHello.Visible Then
                            frmHello.pbHello.Value = n
                            frmHello.Refresh()
                        End If
                        tspbAction.Value = n
                        tspbAction.ProgressBar.Refresh()
                    Next n

                End If

            Next i

            ' The buttons are enabled only after every board has been read. btnload_Click checks
            ' btnClear.Enabled to decide whether to clear old results.
            btnClear.Enabled = True
            btnRefresh.Enabled = True
            btnCheckTeds.Enabled = True

            tnDevices.Expand()

            ' Anzahl der gefundenen Boards
            MessageBox.Show(My.Resources.strEncM208 & " " & CStr(intNrDevices) & ".", "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The bar is reset after the message box closes.
            tspbAction.Value = 0

        Catch ex As Exception
            ' Any exception from port access, conversion or indexing ends up here and closes the
            ' main form. The message is shown, so 1 is returned.
            MessageBox.Show(My.Resources.strGlobalError & vbNewLine & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any failure closes the main form, even one from a single malformed reply.
            Me.Close()
            Return 1

        End Try


    End Function

    ''' <summary>
    ''' Liest ein Gerät an der angegebenen ComPort/Baudrate neu aus
    ''' </summary>
    ''' <param name="Device">Gerätenummer (ID) des Geräts</param>
    ''' <param name="ComPort">Comport die auch gerade beim Anzeigen genutzt wurde</param>
    ''' <param name="Baudrate">Baudrate die auch beim Anzeigen genutzt wurde</param>
    ''' <returns>Errorcode</returns>
    Public Function RefreshDevice(ByVal Device As Byte, ByVal ComPort As String, ByVal Baudrate As Integer) As Byte

        ' Reads the device with this ID again. Returns 0 when its serial is still in the table and
        ' 1 when a different device now answers at this ID, in which case its rows are removed, or
        ' when its serial or its data cannot be read.
        Dim shNrChannels As Short

        ' Any exception, including a CByte overflow or a missing row, ends in the Catch, which
        ' closes the form.
        Try
            M208.SetComPort(ComPort, Baudrate)
            M208.GetNrOfChannels(shNrChannels)
            ' As in SearchDevices, zero channels clears all results, not only this device.
            If shNrChannels = 0 Then
                ' Kein M208 auf dieser COM gefunden
                MessageBox.Show(My.Resources.strM208notfound, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Dataset zurücksetzen
                If dtDevices.Rows.Count <> 0 Then
                    btnClear.PerformClick()
                End If
                Return 1
            End If

            Dim strDeviceProperties() As String
            Dim strChannelProperties() As String
            Dim drDevice As System.Data.DataRow
            Dim n As Integer
            Dim bFound As Boolean
            Dim strSerial As String
            Dim byError As Byte
            Dim strCalData As String
            Dim drChannel As DataRow
            Dim intIndex As Integer

            ReDim strDeviceProperties(0)
            ReDim strChannelProperties(0)
            ' bFound stays False unless a stored row has the serial just read. With an empty table
            ' the search block is skipped, and the method ends returning 0, the default for Byte.
            bFound = False
            strSerial = ""
            strCalData = ""

            ' Only one board is re-read, so the bar counts its eight channels.
            tspbAction.Maximum = 8

            ' The board is reached through its last channel, Device*8. ID 3 is asked at 24.
            byError = M208.GetSerialNumber(CByte(Device * 8), strSerial)
            If byError Then
                Dim dlgResult As DialogResult = MessageBox.Show(My.Resources.strOtherDevice, "M208 Control Center", _
                    MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)

                ' Retry clicks the refresh button again instead of looping here. 1 is still
                ' returned for this attempt.
                If dlgResult = Windows.Forms.DialogResult.Retry Then
                    btnRefresh.PerformClick()
                End If
                Return 1
            End If

            ' Suche alle Boards nach der Seriennummer
            If dtDevices.Rows.Count <> 0 Then
                ' The serial decides whether the board is the same one. The ID alone is not
                ' enough, since another board may now answer at this address.
                For i = 0 To dtDevices.Rows.Count - 1
                    drDevice = dtDevices.Rows(i)
                    ' Wenn Sensor bereits in Datenbank angelegt ist
                    If CInt(drDevice("Serialnumber")) = CInt(strSerial) Then
                        ' The tree node and the serial list entry stay as they are, because the
                        ' serial and the ID are unchanged.
                        bFound = True

                        ' Alte Werte des Geräts löschen
                        dtDevices.Rows(i).Delete()

                        ' Alle Werte der Kanäle vom Gerät löschen
                        For n = (8 * Device) - 7 To (8 * Device)
                            For intIndex = 0 To dtChannels.Rows.Count - 1

                                drChannel = dtChannels.Rows(intIndex)
                                ' Wenn Kanal bereits in Datenbank angelegt ist, 
                                ' alte Werte dieses Geräts löschen
                                If drChannel("Channelnumber") = n Then
                                    dtChannels.Rows(intIndex).Delete()
                                    Exit For
                                End If

                            Next intIndex
                        Next n

                        ' NEUE WERTE EINSETZEN
                        ' M208 Eigenschaften auslesen
                        M208.GetDeviceParams(CByte(Device * 8), strDeviceProperties)

                        ' M208 Kalibrierungsdaten auslesen
                        M208.GetCalData(CByte(Device * 8), strCalData)
                        strCalData = strCalData.Replace(vbCrLf, "")

                        drDevice = dtDevices.NewRow
                        drDevice.ItemArray = New Object() {Device, Format(CInt(strSerial), "000000"), _
                                                    strDeviceProperties(0), _
                                                    ComPort, Baudrate, _
                                                    strDeviceProperties(3), CBool(strDeviceProperties(2)), _
                                                    CBool(strDeviceProperties(5)), _
                                                    strDeviceProperties(6), strDeviceProperties(7), _
                                                    strDeviceProperties(4), _
                                                    strCalData, CInt(strDeviceProperties(8)), False}

                        ' The re-added row joins the end of the table. Sorting the grid by column
                        ' 0 puts it back in ID order.
                        dtDevices.Rows.Add(drDevice)
                        ' Alle Kanäle auslesen,
                        ' ChannelID = BoardNr * 8 - Kanalnummer
                        ' Reihenfolge = Kanal Nummer

                        dgvDevices.Sort(dgvDevices.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                        dgvDevices.Refresh()

                        For n = (8 * Device) - 7 To (8 * Device)

                            ' Kanal Eigenschaften auslesen
                            M208.GetChannelParams(CByte(n), strChannelProperties)

                            ' Kanal in Datenbank eintragen
                            drChannel = dtChannels.NewRow
                            drChannel.ItemArray = New Object() {n, _
                                Format(CInt(strSerial), "000000"), _
                                strDeviceProperties(0), _
                                CBool(strChannelProperties(3)), strChannelProperties(9), _
                                strChannelProperties(10), CBool(strChannelProperties(6)), _
                                strChannelProperties(0), strChannelProperties(1), strChannelProperties(2), _
                                strDeviceProperties(3), _
                                strChannelProperties(5), _
                                CBool(strChannelProperties(7)), _
                                strChannelProperties(8), _
                                CBool(strChannelProperties(4)), _
                                "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", _
                                strChannelProperties(11)}

                            dtChannels.Rows.Add(drChannel)
                            ' The bar is increased rather than set to n, because n here runs from
                            ' 8*Device-7, which can exceed the maximum of 8.
                            tspbAction.Value += 1
                            tspbAction.ProgressBar.Refresh()

                        Next n

                        ' The channel grid is sorted the same way, so the eight re-added rows go
                        ' back to their places.
                        dgvChannels.Sort(dgvChannels.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

                        Exit For

                    End If

                Next i
                ' This blocks the UI thread for one second, so the full bar stays visible before
                ' it is reset.
                Thread.Sleep(1000)
                tspbAction.Value = 0
                ' 0 is returned only when the stored serial matched and the board was read again.
                If bFound Then
                    Return 0
                End If

                MessageBox.Show(My.Resources.strOtherDevice, "M208 Control Center", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ' Geräte-TreeNode löschen; its serial also leaves the serial number list
                strSerial = dtDevices.Select("DeviceID = " & Device)(0)("Serialnumber")
                ' The stored serial is already padded to six digits, so it matches the node name
                ' built at search time.
                tnDevices.Nodes("M208 #" & strSerial & " ID" & CStr(byDevice)).Remove()
                ' The serial list entry is the same padded text, so Remove finds it.
                cbSerNo.Items.Remove(strSerial)

                'Datensätze zurücksetzen

                For i = 0 To dtDevices.Rows.Count - 1
                    ' This scan matches the row by its ID, not by serial, because the serial now
                    ' read belongs to another board.
                    drDevice = dtDevices.Rows(i)
                    ' Wenn Sensor in Datenbank angelegt ist
                    If CInt(drDevice("DeviceID")) = Device Then
                        dtDevices.Rows(i).Delete()
                        ' Alle Kanäle von Gerät aus Datenbank löschen
                        For n = (8 * Device) - 7 To (8 * Device)
                            For o = 0 To dtChannels.Rows.Count - 1

                                drChannel = dtChannels.Rows(o)
                                ' Wenn Kanal in Datenbank angelegt ist
                                If drChannel("Channelnumber") = n Then
                                    dtChannels.Rows(o).Delete()
                                    Exit For
                                End If

                            Next o
                        Next n
                        ' One board has one row with this ID, so the scan ends once it is removed.
                        Exit For
                    End If
                Next i
                ' The panel moves to the first device still listed; with none left, all is cleared.
                If dtDevices.Rows.Count = 0 Then
                    ' If no boards are left, the Clear button resets the whole view.
                    btnClear.PerformClick()
                Else
                    ShowDevice(dtDevices.Rows(0)("DeviceID"), True)
                End If
                ' 1 tells the caller that the board it asked for is gone.
                Return 1

            End If

        Catch ex As Exception
            ' As in SearchDevices, an exception shows the message, closes the main form and
            ' returns 1.
            MessageBox.Show(My.Resources.strGlobalError & vbNewLine & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Return 1

        End Try

    End Function


    ''' <summary>
    ''' The Load button starts a full search with the saved port settings. It reports the result
    ''' through ShowFehler or the device view.
    ''' </summary>
    Private Sub btnload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        ' Comparing a String with Nothing by = is also True for "", so an empty port name leads to
        ' the settings form.
        If strComPort = Nothing Then
            MessageBox.Show(My.Resources.strNoComPort, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            frmEinstellungen.Show()
            Exit Sub
        End If

        ' A baud rate of 0 is treated as not set, and the settings form opens in the same way.
        If intBaudrate = 0 Then
            MessageBox.Show(My.Resources.strNoComPort, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            frmEinstellungen.Show()
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting

        ' btnClear is enabled only after a successful search, so earlier results are cleared only
        ' when there are some.
        If btnClear.Enabled Then
            btnClear.PerformClick()

            ' letzte ComPort/Baudrate auslesen
            M208.GetComPort(strComPort, intBaudrate)
            ' After clearing, the port and baud rate are taken from what GetComPort reports and
            ' shown in the text boxes.
            txtComPort.Text = strComPort
            txtBaudrate.Text = CStr(intBaudrate)
        End If


        Dim byres As Byte
        ' SearchDevices returns 0 on success, 1 when it has already shown its own message, and any
        ' other value as a code from GetSerialNumber.
        byres = SearchDevices(strComPort, intBaudrate)

        If byres = 0 Then
            ' Device 1 is shown because every search numbers its boards from 1.
            UnlockDevice()
            ShowDevice(1, True)
        ElseIf Not byres = 1 Then
            ' Only codes other than 0 and 1 reach ShowFehler, so no failure shows two messages.
            ShowFehler(byres)
        End If

        ' The cursor is reset on every path past the checks, including when SearchDevices has
        ' closed the form.
        Me.Cursor = Cursors.Default

    End Sub

End Class
