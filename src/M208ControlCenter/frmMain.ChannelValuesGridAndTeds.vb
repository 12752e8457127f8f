' Handles the channel side of the main form: editing a channel's alarm threshold, moving a
' highlight across the channel value boxes on a timer, turning clicks in the channel grid into
' per-channel actions, and reading TEDS data for every channel into the channels table. Channels
' use a global number, 8*(device-1)+local, which dtChannels keeps in column 0 and passes to the
' M208 calls. The grid handler reuses the form's event handlers by giving them new controls whose
' names end in the local channel number. The cursor helpers share bAbort, which the grid handler
' clears before each search. An M208 status of 0 means success, and any other status is passed to
' ShowFehler.
Imports M208Libary

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless bSet is True. It reads the channel from the last character of the
    ''' sender's name, so only single-digit local channels work. The grid handler calls it with a
    ''' new, unshown TextBox.
    ''' </summary>
    Private Sub txtTHChX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bSet = True Then

            Dim tbClick As TextBox = CType(sender, TextBox)
            Dim byChannel As Byte = CType(tbClick.Name.Substring(tbClick.Name.Length - 1, 1), Byte)
            ' For example, txtTHCh3 while byDevice is 2 gives 8*1+3 = 11.
            byChannel = CType(8 * (byDevice - 1) + byChannel, Byte)
            Dim strNeueSchwelle As String = InputBox(My.Resources.strNewAlarm, "M208 Control Center", tbClick.Text)

            ' If the dialog is cancelled or left empty, InputBox returns an empty string, which VB
            ' treats as equal to Nothing, so the method exits without a change.
            If strNeueSchwelle = Nothing Then Exit Sub

            ' The input is given a comma decimal separator before conversion and shown again with
            ' a point.
            strNeueSchwelle = strNeueSchwelle.Replace(".", ",")
            Dim fNeueSchwelle As Single

            Try
                fNeueSchwelle = CType(strNeueSchwelle, Single)
            Catch ex As Exception
                ' Text that does not convert shows error 5 and sends nothing to M208.
                ShowFehler(5)
                Exit Sub
            End Try

            Dim byStatus As Byte = M208.SetAlarmThreshold(byChannel, fNeueSchwelle)

            ' The text box and the table are updated only after M208 reports success, so both
            ' always show the threshold the library accepted.
            If byStatus = 0 Then
                tbClick.Text = fNeueSchwelle.ToString.Replace(",", ".")

                Dim datarow As DataRow

                ' Finds the row by global channel number in column 0. Column 13 holds the
                ' threshold as text with a point.
                For i As Integer = 0 To dtChannels.Rows.Count - 1 Step 1
                    datarow = dtChannels.Rows(i)
                    If datarow.Item(0) = byChannel Then
                        datarow.Item(13) = fNeueSchwelle.ToString.Replace(",", ".")
                        Exit For
                    End If
                Next
            Else
                ShowFehler(byStatus)
                ShowChannel(byChannel)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each tick highlights one channel and then moves byCHcount on by one, wrapping from 8 back to
    ''' 1, so the eight channels are visited in turn.
    ''' </summary>
    Private Sub tDeviceChannelsUpdater_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDeviceChannelsUpdater.Tick

        SetChannelValue(byCHcount, tpDeviceChannels.Controls)

        If byCHcount = 8 Then
            byCHcount = 1
        Else
            byCHcount = CType(byCHcount + 1, Byte)
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree recursively. The text box named exactly "txtVCh" plus the index turns
    ''' black and its click handler runs. Every other txtVCh box is dimmed: black to gray, red to
    ''' dark red, lime green to dark green. Boxes that are already dimmed, and colours not listed,
    ''' stay as they are.
    ''' </summary>
    Private Sub SetChannelValue(ByVal SEindex As Byte, ByVal ctrls As Control.ControlCollection)

        Dim strControlname As String
        Dim tbShowValue As TextBox
        Dim earg As System.EventArgs

        For Each ctrl As Control In ctrls

            strControlname = ctrl.Name

            Select Case True

                Case strControlname.Contains("txtVCh")
                    tbShowValue = CType(ctrl, TextBox)
                    earg = EventArgs.Empty

                    If strControlname = "txtVCh" & SEindex Then

                        tbShowValue.ForeColor = Color.Black
                        Me.txtVChX_Click(ctrl, earg)
                    Else
                        Select Case tbShowValue.ForeColor
                            Case Is = Color.Black
                                tbShowValue.ForeColor = Color.Gray

                            Case Is = Color.Gray
                                tbShowValue.ForeColor = Color.Gray

                            Case Is = Color.Red
                                tbShowValue.ForeColor = Color.DarkRed

                            Case Is = Color.LimeGreen
                                tbShowValue.ForeColor = Color.DarkGreen

                            Case Is = Color.DarkRed
                                tbShowValue.ForeColor = Color.DarkRed

                            Case Is = Color.DarkGreen
                                tbShowValue.ForeColor = Color.DarkGreen
                        End Select
                    End If
            End Select

            ' Recurses into every control, not only matches, so nested containers on the tab page
            ' are searched.
            SetChannelValue(SEindex, ctrl.Controls)
        Next

    End Sub
    Private Sub dgvChannels_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvChannels.CellClick

        If dtChannels.Rows.Count = 0 Then Exit Sub

        ' The position comes from CurrentCell, not from e. A row index equal to the table's row
        ' count is the grid's new-row line.
        Dim intRow As Integer = dgvChannels.CurrentCell.RowIndex
        Dim intColumn As Integer = dgvChannels.CurrentCell.ColumnIndex

        ' A row index equal to the table's row count is the grid's empty new-row line, which has
        ' no channel.
        If intRow = dtChannels.Rows.Count Then Exit Sub

        Dim rowChannel As DataRow = dtChannels.NewRow
        Dim rbSender As RadioButton
        Dim earg As System.EventArgs
        ' The global channel ID comes from column 0 of the clicked grid row and is then looked up
        ' in dtChannels.
        Dim intCHID As Integer = CType(dgvChannels.Item(0, intRow).Value, Integer)

        For i As Integer = 0 To dtChannels.Rows.Count - 1 Step 1

            rowChannel = dtChannels.Rows(i)

            If rowChannel.Item(0) = intCHID Then Exit For
        Next

        ' Clears the flag so that MouseToControlPoint can move the pointer again during this
        ' click.
        bAbort = False

        ' Device number from the global ID, for example ID 11 gives Truncate(10/8)+1 = 2.
        byDevice = Math.Truncate((intCHID - 1) / 8) + 1

        Dim rowDevice As DataRow = dtDevices.NewRow

        For i As Integer = 0 To dtDevices.Rows.Count - 1 Step 1

            rowDevice = dtDevices.Rows(i)

            If rowDevice.Item(0) = byDevice Then Exit For
        Next

        ' When column 13 of the device row is True, no channel action runs. The first tab is
        ' shown, the pointer is placed on rbUnlockall, and the method stops.
        If rowDevice.Item(13) = True Then

            tcFormMain.SelectedTab = tcFormMain.TabPages(0)

            ' PointToScreen of the control's own Location, minus that Location, gives the
            ' control's top-left corner in screen coordinates. The offsets that follow are
            ' measured from there.
            Dim pointMouse As Point = rbUnlockall.PointToScreen(rbUnlockall.Location)

            pointMouse -= rbUnlockall.Location

            pointMouse.X += 6
            pointMouse.Y += rbUnlockall.Height / 2
            Cursor.Position = pointMouse
            Exit Sub
        End If

        ' Local channel inside the device, for example ID 11 on device 2 gives 11-8 = 3.
        Dim intCh As Integer = intCHID - (8 * (byDevice - 1))

        ' A checked dummy radio button whose name is set per case, so the reused handlers see a
        ' checked sender with the right channel suffix.
        rbSender = New RadioButton
        rbSender.Checked = True
        earg = Nothing

        ' The clicked column selects the action. Columns not listed here do nothing.
        Select Case True
            Case intColumn = 1
                tcFormMain.SelectedTab = tcFormMain.TabPages(0)

            Case intColumn = 2
                tcFormMain.SelectedTab = tcFormMain.TabPages(0)
                Dim pointMouse As Point = btnChangeName.PointToScreen(btnChangeName.Location)

                pointMouse -= btnChangeName.Location
                pointMouse.X += btnChangeName.Width / 2
                pointMouse.Y += btnChangeName.Height / 2
                Cursor.Position = pointMouse

            Case intColumn = 3
                ' Calls the handler for the opposite of the state stored in the table, so each
                ' click toggles the state.
                If rowChannel.Item(intColumn) = True Then
                    rbSender.Name = "rbCHOFF" & intCh
                    Call CHOFFX_CheckedChanged(rbSender, earg)
                Else
                    rbSender.Name = "rbCHON" & intCh
                    Call CHONX_CheckedChanged(rbSender, earg)
                End If

            Case intColumn = 6

                Dim byCh As Byte
                Dim byStatus As Byte

                byCh = CType(rowChannel.Item(0), Byte)

                ' Toggles through SetHP directly. Column 6 changes only when the status is 0.
                If rowChannel.Item(6) = True Then

                    byStatus = M208.SetHP(byCh, M208.Switch.OFF)

                    If byStatus = 0 Then
                        rowChannel.Item(6) = False
                    Else
                        ShowFehler(byStatus)
                    End If
                Else
                    byStatus = M208.SetHP(byCh, M208.Switch.ON)

                    If byStatus = 0 Then
                        rowChannel.Item(6) = True
                    Else
                        ShowFehler(byStatus)
                    End If
                End If

            Case intColumn = 7
                tcFormMain.SelectedTab = tcFormMain.TabPages(1)
                ' Relies on bAbort having been cleared above, otherwise the pointer would not
                ' move.
                MouseToControlPoint("cbGainCh" & intCh.ToString, tpDeviceChannels.Controls)

            Case intColumn = 8
                Dim txtSender As New TextBox
                txtSender.Name = "txtSenCH" & intCh.ToString
                Call txtSenCHX_Click(txtSender, earg)

            Case intColumn = 10
                Call ShowDevice(byDevice, False)

                ' Shows the device first, then checks the mode that is not stored, so the click
                ' switches between RMS and PEAK.
                If rowChannel.Item(intColumn) = "RMS" Then
                    rbPEAK.Checked = True
                Else
                    rbRMS.Checked = True
                End If

            Case intColumn = 11
                tcFormMain.SelectedTab = tcFormMain.TabPages(1)
                MouseToControlPoint("cbDUCh" & intCh.ToString, tpDeviceChannels.Controls)

            Case intColumn = 12
                If rowChannel.Item(intColumn) = True Then
                    rbSender.Name = "rbAlarmOffCh" & intCh
                    Call rbAlarmOffChX_CheckedChanged(rbSender, earg)
                Else
                    rbSender.Name = "rbAlarmOnCh" & intCh
                    Call rbAlarmOnChX_CheckedChanged(rbSender, earg)
                End If

            Case intColumn = 13
                Dim txtSender As New TextBox
                txtSender.Name = "txtTHCh" & intCh
                ' Reuses the threshold editor, which acts only while bSet is True.
                Call txtTHChX_Click(txtSender, earg)

            Case intColumn = 14
                If rowChannel.Item(intColumn) = True Then
                    rbSender.Name = "rbIEPEOFF" & intCh
                    Call IEPEOFFX_CheckedChanged(rbSender, earg)
                Else
                    rbSender.Name = "rbIEPEON" & intCh
                    Call IEPEONX_CheckedChanged(rbSender, earg)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Depth-first search by control name. The first match places the pointer 8 pixels in from its
    ''' right edge at half its height. bAbort is then set, so every later call, including the rest
    ''' of the outer recursion, returns at once.
    ''' </summary>
    Private Sub MouseToControlPoint(ByVal Controlname As String, ByVal ctrls As Control.ControlCollection)

        If bAbort Then Exit Sub

        Dim strControlname As String
        Dim point As Point

        For Each ctrl As Control In ctrls

            strControlname = ctrl.Name

            If strControlname = Controlname Then

                point = ctrl.PointToScreen(ctrl.Location)
                point -= ctrl.Location
                point.X += ctrl.Width - 8
                point.Y += ctrl.Height / 2
                Cursor.Position = point
                bAbort = True
                Exit Sub
            End If

            MouseToControlPoint(Controlname, ctrl.Controls)
        Next

    End Sub
    ''' <summary>
    ''' Reads TEDS for every row in dtChannels, shows a progress bar, then reports how many channels
    ''' returned TEDS data.
    ''' </summary>
    Private Sub btnCheckTeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckTeds.Click

        If dtChannels.Rows.Count = 0 Then Exit Sub

        Me.Cursor = Cursors.AppStarting

        Dim bystatus As Byte
        Dim bych As Byte
        Dim TEDSsensor() As String = New String() {}
        Dim TEDSsensorRAW As String = ""
        Dim TEDSsensorSplit() As String = New String() {}
        Dim byTEDScount As Byte = 0

        tspbAction.Maximum = dtChannels.Rows.Count

        For Each rowChannel As DataRow In dtChannels.Rows

            bych = CType(rowChannel.Item(0), Byte)
            ' GetTEDS is tried only if the raw read succeeded, so bystatus holds the first
            ' failure.
            bystatus = M208.GetTEDSraw(bych, TEDSsensorRAW)
            If bystatus = 0 Then bystatus = M208.GetTEDS(bych, TEDSsensor)

            If bystatus = 0 Then

                Dim ChannelParams() As String = New String() {}

                ' The eight structured TEDS fields go to columns 15 to 22 in order.
                rowChannel.Item(15) = TEDSsensor(0)
                rowChannel.Item(16) = TEDSsensor(1)
                rowChannel.Item(17) = TEDSsensor(2)
                rowChannel.Item(18) = TEDSsensor(3)
                rowChannel.Item(19) = TEDSsensor(4)
                rowChannel.Item(20) = TEDSsensor(5)
                rowChannel.Item(21) = TEDSsensor(6)
                rowChannel.Item(22) = TEDSsensor(7)

                TEDSsensorSplit = TEDSsensorRAW.Split(vbCrLf)

                ' Drops a fixed prefix of 4 characters from the first raw line and 5 from each of
                ' the next two.
                rowChannel.Item(23) = TEDSsensorSplit(0).Substring(4)
                rowChannel.Item(24) = TEDSsensorSplit(1).Substring(5)
                rowChannel.Item(25) = TEDSsensorSplit(2).Substring(5)

                ' The status from GetChannelParams is ignored. Elements 1, 2, 5 and 11 go to
                ' columns 8, 9, 11 and 26.
                Call M208.GetChannelParams(bych, ChannelParams)
                rowChannel.Item(8) = ChannelParams(1)
                rowChannel.Item(9) = ChannelParams(2)
                rowChannel.Item(11) = ChannelParams(5)
                rowChannel.Item(26) = ChannelParams(11)

                ' Counts only channels where both TEDS reads succeeded. The count is a Byte.
                byTEDScount = CType(byTEDScount + 1, Byte)

            Else
                ' Status 6 from either TEDS read is passed over silently. Any other failure is
                ' shown, and the loop moves on to the next channel.
                If bystatus <> 6 Then
                    ShowFehler(bystatus)
                End If
            End If

            tspbAction.Value += 1
            tspbAction.ProgressBar.Refresh()
        Next

        MessageBox.Show(My.Resources.strTEDSfound & " " & byTEDScount & ".", "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Cursor = Cursors.Default
        ' The progress bar is reset after the summary box is closed, so it is ready for the next
        ' run.
        tspbAction.Value = 0
    End Sub

End Class
