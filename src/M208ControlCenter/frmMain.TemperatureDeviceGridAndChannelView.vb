' Monitors device temperatures on a timer, keeps the device grid, tree and channel controls in
' step with the dtDevices and dtChannels tables, and wires channel controls to shared handlers.
' Each tick reads every device's temperature through M208.GetDeviceTemp, colours its tree node
' through PaintNodeBackground, updates the Temperature column, and appends out-of-range readings
' and read errors to the in-memory log strTempProtokoll. A grid click finds the clicked device's
' row, shows that device if txtNBR holds another number, then acts on the clicked column.
' ShowChannels and ShowChannel copy channel rows into the tpDeviceChannels controls through
' SetChannels, with bSet held False during the copy.
Imports System.Windows.Forms.VisualStyles

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Timer"

    Private Sub tTempWatcher_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tTempWatcher.Tick
        ' Nothing is polled while monitoring is off or no device is listed.
        If bTempMoni = False Then Exit Sub
        If dtDevices.Rows.Count = 0 Then Exit Sub

        Dim rowDevice As DataRow
        Dim bytStatus As Byte
        Dim iTemp As Integer
        Dim dt As Date
        Dim strFilename As String

        For i As Integer = 0 To dtDevices.Rows.Count - 1
            rowDevice = dtDevices.Rows(i)

            ' The device number from column 0 is multiplied by 8 before it is passed. iTemp
            ' receives the reading and is only used when the returned status is 0.
            bytStatus = M208.GetDeviceTemp(rowDevice(0) * 8, iTemp)
            dt = Now

            ' A nonzero status is logged with "-" in the temperature column. The tree node,
            ' txtTemp and the Temperature cell keep their previous values.
            If bytStatus <> 0 Then
                ' Each log line follows the columns of the header written at rotation: date, time,
                ' device, column 1 of the row, status, temperature, lower limit and upper limit,
                ' separated by tabs.
                strTempProtokoll = strTempProtokoll & Format(dt, "dd.MM.yyyy" & vbTab & "HH:mm:ss") & vbTab & _
                                   rowDevice(0) & vbTab & _
                                   rowDevice(1) & vbTab & _
                                   bytStatus & vbTab & _
                                   "-" & vbTab & _
                                   intLLTemp.ToString() & vbTab & _
                                   intULTemp.ToString() & vbCrLf
            Else
                ' A band narrower than 10 degrees gets no yellow warning zone, so a reading is
                ' only red or green. For example, limits 20 and 28 give red below 20 or above 28
                ' and green from 20 to 28.
                If intULTemp - intLLTemp < 10 Then
                    If iTemp < intLLTemp Then
                        strTempProtokoll = strTempProtokoll & Format(dt, "dd.MM.yyyy" & vbTab & "HH:mm:ss") & vbTab & _
                                               rowDevice(0) & vbTab & _
                                               rowDevice(1) & vbTab & _
                                               bytStatus & vbTab & _
                                               iTemp.ToString() & vbTab & _
                                               intLLTemp.ToString() & vbTab & _
                                               intULTemp.ToString() & vbCrLf
                        PaintNodeBackground("ID" & rowDevice(0), Color.Red, String.Format(My.Resources.strTempNOK, iTemp, My.Resources.strlowTemp, intLLTemp))
                    ElseIf iTemp > intULTemp Then
                        strTempProtokoll = strTempProtokoll & Format(dt, "dd.MM.yyyy" & vbTab & "HH:mm:ss") & vbTab & _
                                               rowDevice(0) & vbTab & _
                                               rowDevice(1) & vbTab & _
                                               bytStatus & vbTab & _
                                               iTemp.ToString() & vbTab & _
                                               intLLTemp.ToString() & vbTab & _
                                               intULTemp.ToString() & vbCrLf
                        PaintNodeBackground("ID" & rowDevice(0), Color.Red, String.Format(My.Resources.strTempNOK, iTemp, My.Resources.strhighTemp, intULTemp))
                    Else
                        PaintNodeBackground("ID" & rowDevice(0), Color.LimeGreen, String.Format(My.Resources.strTempOK, iTemp))
                    End If
                Else
                    ' With a band of at least 10, the 3-degree warning zones at each end cannot
                    ' overlap, and Select Case True takes the first true case. Example with limits
                    ' 10 and 40: 9 is red and logged, 12 is yellow (at most 13), 25 is green, 38
                    ' is yellow (at least 37) and 41 is red and logged.
                    Select Case True
                        Case iTemp < intLLTemp
                            strTempProtokoll = strTempProtokoll & Format(dt, "dd.MM.yyyy" & vbTab & "HH:mm:ss") & vbTab & _
                                               rowDevice(0) & vbTab & _
                                               rowDevice(1) & vbTab & _
                                               bytStatus & vbTab & _
                                               iTemp.ToString() & vbTab & _
                                               intLLTemp.ToString() & vbTab & _
                                               intULTemp.ToString() & vbCrLf
                            PaintNodeBackground("ID" & rowDevice(0), Color.Red, String.Format(My.Resources.strTempNOK, iTemp, My.Resources.strlowTemp, intLLTemp))
                        ' This case is reached only when iTemp is at least intLLTemp, so the low
                        ' warning covers intLLTemp through intLLTemp + 3. Warnings only colour the
                        ' node and are not logged.
                        Case iTemp <= intLLTemp + 3
                            PaintNodeBackground("ID" & rowDevice(0), Color.Yellow, String.Format(My.Resources.strTempWarning, iTemp, My.Resources.strlowTempWarn, intLLTemp))
                        Case iTemp > intULTemp
                            strTempProtokoll = strTempProtokoll & Format(dt, "dd.MM.yyyy" & vbTab & "HH:mm:ss") & vbTab & _
                                               rowDevice(0) & vbTab & _
                                               rowDevice(1) & vbTab & _
                                               bytStatus & vbTab & _
                                               iTemp.ToString() & vbTab & _
                                               intLLTemp.ToString() & vbTab & _
                                               intULTemp.ToString() & vbCrLf
                            PaintNodeBackground("ID" & rowDevice(0), Color.Red, String.Format(My.Resources.strTempNOK, iTemp, My.Resources.strhighTemp, intULTemp))
                        Case iTemp >= intULTemp - 3
                            PaintNodeBackground("ID" & rowDevice(0), Color.Yellow, String.Format(My.Resources.strTempWarning, iTemp, My.Resources.strhighTempWarn, intULTemp))
                        Case Else
                            PaintNodeBackground("ID" & rowDevice(0), Color.LimeGreen, String.Format(My.Resources.strTempOK, iTemp))
                    End Select
                End If

                ' Only the currently selected device, byDevice, shows its reading in txtTemp.
                If rowDevice(0) = byDevice Then
                    txtTemp.Text = iTemp & "°C"
                End If

                ' Only successful reads reach the grid's Temperature cell.
                rowDevice("Temperature") = iTemp
            End If
            ' Rotation happens at 1024*1024 = 1,048,576 characters, for read errors as well. The
            ' old text ends with "EOF" and is saved. The new log starts with the saved file name
            ' and a fresh header row.
            If strTempProtokoll.Length >= 1024 * 1024 Then
                strTempProtokoll &= "EOF"
                ' SaveTempLogFile writes the log and returns the name that is quoted in the new
                ' log's first line.
                strFilename = SaveTempLogFile()
                strTempProtokoll = "Former Events saved under: " & strFilename & vbCrLf
                strTempProtokoll &= "Date" & vbTab & "Time" & vbTab & "Device" & vbTab & "Serial Number" & vbTab & "Error" & vbTab & "T int. [°C]" & vbTab & "T min. [°C]" & vbTab & "T max. [°C]" & vbCrLf
            End If
        Next
    End Sub

    ''' <summary>
    ''' Colours the first node in tnDevices.Nodes whose Name contains Searchstring and sets its
    ''' tooltip, then stops. Only that collection is searched, not child nodes. If no node matches,
    ''' the tree is left unchanged.
    ''' </summary>
    Private Sub PaintNodeBackground(ByVal Searchstring As String, ByVal Color As Color, ByVal Tooltip As String)
        Dim n As TreeNode
        For Each n In tnDevices.Nodes
            If n.Name.Contains(Searchstring) Then
                n.BackColor = Color
                n.ToolTipText = Tooltip
                Exit For
            End If
        Next
    End Sub

#End Region

#Region "Datagrid-Actions"

    ''' <summary>
    ''' The clicked cell is taken from dgvDevices.CurrentCell rather than from the event arguments.
    ''' </summary>
    Private Sub dgvDevices_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDevices.CellClick
        If dtDevices.Rows.Count = 0 Then Exit Sub
        Dim RowIndex As Integer = dgvDevices.CurrentCell.RowIndex
        Dim ColIndex As Integer = dgvDevices.CurrentCell.ColumnIndex
        ' A row index equal to the table's row count lies past the last device row and is ignored.
        If RowIndex = dtDevices.Rows.Count Then Exit Sub

        Dim rowDevices As DataRow = dtDevices.NewRow
        Dim iDevice As Integer = dgvDevices.Item(0, RowIndex).Value

        ' Linear search for the table row whose column 0 equals the device number in the clicked
        ' row's first cell.
        For i As Integer = 0 To dtDevices.Rows.Count - 1
            rowDevices = dtDevices.Rows(i)
            If rowDevices(0) = iDevice Then Exit For
        Next

        ' Columns 5, 6 and 7 toggle a setting by checking the radio button for the opposite of the
        ' stored value. For example, a stored DisplayModus of "RMS" checks rbPEAK. The device is
        ' shown first when txtNBR holds another number, so the radio buttons belong to the clicked
        ' device.
        Select Case ColIndex
            Case 2
                ' The name change acts on the device that is shown, so ShowDevice runs first when
                ' the clicked device differs from txtNBR.
                If iDevice = CInt(txtNBR.Text) Then
                    btnChangeName.PerformClick()
                Else
                    ShowDevice(iDevice, True)
                    btnChangeName.PerformClick()
                End If
            Case 5
                If iDevice <> CInt(txtNBR.Text) Then ShowDevice(iDevice, True)

                If rowDevices("DisplayModus") = "RMS" Then
                    rbPEAK.Checked = True
                Else
                    rbRMS.Checked = True
                End If
            Case 6
                If iDevice <> CInt(txtNBR.Text) Then ShowDevice(iDevice, True)

                If rowDevices("Keylock") = True Then
                    rbKLoff.Checked = True
                Else
                    rbKLon.Checked = True
                End If
            Case 7
                If iDevice <> CInt(txtNBR.Text) Then ShowDevice(iDevice, True)

                If rowDevices("Beeper") = True Then
                    rbBeepoff.Checked = True
                Else
                    rbBeepon.Checked = True
                End If
            ' Runs txtTemp's click handler for the clicked device.
            Case 12
                If iDevice <> CInt(txtNBR.Text) Then ShowDevice(iDevice, True)

                txtTemp_Click(txtTemp, Nothing)
            Case 13
                ' For a device other than the one shown, LockAll is flipped in the data row only,
                ' and the device is not shown. For the shown device, the radio buttons are toggled
                ' instead.
                If iDevice <> CInt(txtNBR.Text) Then
                    If rowDevices("LockAll") = True Then
                        rowDevices("LockAll") = False
                    Else
                        rowDevices("Lockall") = True
                    End If
                Else
                    If rbLockall.Checked Then
                        rbUnlockall.Checked = True
                    Else
                        rbLockall.Checked = True
                    End If
                End If
            Case Else
                ShowDevice(iDevice, True)
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Walks the whole control tree depth first, recursing into every control's Controls collection
    ''' so that controls inside containers are reached. Each name is tested against the cases in
    ''' order, and only the first case whose text it contains applies. A matched control that is not
    ''' of the declared type makes the assignment throw. AddHandler adds another subscription on
    ''' each call, so running this twice over the same controls makes each handler fire twice.
    ''' </summary>
    Private Sub ProcessControls(ByVal ctrls As System.Windows.Forms.Control.ControlCollection)
        Dim ctrl As Control
        Dim name As String

        For Each ctrl In ctrls

            name = ctrl.Name

            Select Case True
                ' Filter and value text boxes get the Control system colour only when visual
                ' styles are unsupported or switched off by the user. Otherwise their back colour
                ' is left unchanged.
                Case name.Contains("txtFilterCh")
                    Dim txt As TextBox = ctrl
                    ' Change background color of TextBox to the current SystemColor
                    If VisualStyleInformation.IsSupportedByOS() = True Then
                        If VisualStyleInformation.IsEnabledByUser() = False Then
                            txt.BackColor = Color.FromName("Control")
                        End If
                    Else
                        txt.BackColor = Color.FromName("Control")
                    End If
                Case name.Contains("txtVCh")
                    Dim txt As TextBox = ctrl
                    ' Change background color of TextBox to the current SystemColor
                    If VisualStyleInformation.IsSupportedByOS() = True Then
                        If VisualStyleInformation.IsEnabledByUser() = False Then
                            txt.BackColor = Color.FromName("Control")
                        End If
                    Else
                        txt.BackColor = Color.FromName("Control")
                    End If
                Case name.Contains("cbGainCh")
                    Dim cb As ComboBox = ctrl
                    ' One handler serves the matching control of every channel, and the control
                    ' arrives as sender.
                    AddHandler cb.SelectedIndexChanged, AddressOf cbGainChX_SelectedIndexChanged
                Case name.Contains("cbxHPCh")
                    Dim cb As CheckBox = ctrl
                    AddHandler cb.CheckStateChanged, AddressOf cbxHPChX_CheckStateChanged
                Case name.Contains("cbDUCh")
                    Dim cb As ComboBox = ctrl
                    AddHandler cb.SelectedIndexChanged, AddressOf cbDUCHX_SelectedIndexChanged
                Case name.Contains("txtSenCH")
                    Dim txt As TextBox = ctrl
                    AddHandler txt.Click, AddressOf txtSenCHX_Click
                Case name.Contains("rbCHON")
                    Dim rb As RadioButton = ctrl
                    AddHandler rb.CheckedChanged, AddressOf CHONX_CheckedChanged
                Case name.Contains("rbCHOFF")
                    Dim rb As RadioButton = ctrl
                    AddHandler rb.CheckedChanged, AddressOf CHOFFX_CheckedChanged
                Case name.Contains("rbIEPEON")
                    Dim rb As RadioButton = ctrl
                    AddHandler rb.CheckedChanged, AddressOf IEPEONX_CheckedChanged
                Case name.Contains("rbIEPEOFF")
                    Dim rb As RadioButton = ctrl
                    AddHandler rb.CheckedChanged, AddressOf IEPEOFFX_CheckedChanged
                Case name.Contains("rbAlarmOnCh")
                    Dim rb As RadioButton = ctrl
                    AddHandler rb.CheckedChanged, AddressOf rbAlarmOnChX_CheckedChanged
                Case name.Contains("rbAlarmOffCh")
                    Dim rb As RadioButton = ctrl
                    AddHandler rb.CheckedChanged, AddressOf rbAlarmOffChX_CheckedChanged
                Case name.Contains("txtTHCh")
                    Dim txt As TextBox = ctrl
                    AddHandler txt.Click, AddressOf txtTHChX_Click
            End Select
            ProcessControls(ctrl.Controls)
        Next
    End Sub

#Region "Public Functions"

    ''' <summary>
    ''' Shows the eight channels of Device on tab page 1 of tcFormMain. Channel rows are matched on
    ''' column 0, which holds the global channel number. Device 2 covers channels 9 to 16, and
    ''' channel 11 becomes local channel 3. A channel number missing from dtChannels is skipped.
    ''' </summary>
    Public Sub ShowChannels(ByVal Device As Byte)
        If dtDevices.Rows.Count = 0 Then Exit Sub
        If dtChannels.Rows.Count = 0 Then Exit Sub
        If tcFormMain.SelectedIndex <> 1 Then tcFormMain.SelectedIndex = 1

        Dim rowChannels As DataRow
        Dim rowDevice As DataRow
        Dim iLocalCh As Integer
        Dim bLockAll As Boolean

        ' bSet stays False while SetChannels writes the controls and becomes True after the last
        ' channel.
        bSet = False

        For i As Integer = 0 To dtDevices.Rows.Count - 1
            rowDevice = dtDevices.Rows(i)
            If rowDevice(0) = byDevice Then
                ' The LockAll value in column 13 is taken from the row of byDevice and passed to
                ' SetChannels for every channel.
                bLockAll = rowDevice(13)
                Exit For
            End If
        Next

        ' Device 1 gives j = 1 to 8, and Device 3 gives j = 17 to 24. Each channel is searched
        ' across all rows of dtChannels.
        For j As Integer = (Device - 1) * 8 + 1 To Device * 8
            For ii As Integer = 0 To dtChannels.Rows.Count - 1
                rowChannels = dtChannels.Rows(ii)
                If rowChannels(0) = j Then
                    iLocalCh = j - 8 * (Device - 1)
                    SetChannels(rowChannels, j, iLocalCh, tpDeviceChannels.Controls, bLockAll)
                    Exit For
                End If
            Next
        Next

        bSet = True
        tpChannels.Refresh()
    End Sub

    ''' <summary>
    ''' Refreshes a single channel given its global number, without switching tabs. The local number
    ''' is derived from byDevice: channel 19 with byDevice 3 gives 19 - 16 = 3.
    ''' </summary>
    Private Sub ShowChannel(ByVal ChNr As Byte)
        If dtDevices.Rows.Count = 0 Then Exit Sub
        If dtChannels.Rows.Count = 0 Then Exit Sub

        Dim rowChannels As DataRow
        Dim rowDevice As DataRow
        Dim iLocalCh As Integer
        Dim bLockAll As Boolean

        bSet = False

        For i As Integer = 0 To dtDevices.Rows.Count - 1
            rowDevice = dtDevices.Rows(i)
            If rowDevice(0) = byDevice Then
                bLockAll = rowDevice(13)
                Exit For
            End If
        Next

        ' Only the first row whose column 0 equals ChNr is applied. If no row matches, the
        ' controls keep their values, but bSet is still set True.
        For j As Integer = 0 To dtChannels.Rows.Count - 1
            rowChannels = dtChannels.Rows(j)
            If rowChannels(0) = ChNr Then
                iLocalCh = ChNr - 8 * (byDevice - 1)
                SetChannels(rowChannels, ChNr, iLocalCh, tpDeviceChannels.Controls, bLockAll)
                Exit For
            End If
        Next

        bSet = True
        tpChannels.Refresh()
    End Sub

#End Region
End Class
