' Partial form class that routes the main window's menu items, function keys, device-tree and
' serial-number selections, and tab changes either to other forms or to the form's own buttons,
' loaders and display routines. The handlers share form state: bSet gates the selection handlers,
' byDevice holds the current device number, dtDevices and dtChannels hold the loaded tables, and
' tDeviceChannelsUpdater is started or stopped as tabs change. Several handlers switch tabs with
' SelectTab, which runs tcFormMain_SelectedIndexChanged, so byDevice must be set before the
' switch. Handlers wrapped in Try show a global error message and then close the form, which runs
' frmMain_FormClosing to save the INI file and the temperature log.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click
        ' Shows the project's default frmEinstellungen instance without blocking, so the main form
        ' stays usable while settings are open.
        My.Forms.frmEinstellungen.Show()
    End Sub

    Private Sub ProductKeyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductKeyToolStripMenuItem1.Click
        My.Forms.frmProgrammlizenz.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Try
            ' The help path is the directory of the running assembly joined to a resource string
            ' by plain concatenation, with no separator added, so the resource value must supply
            ' its own leading separator.
            Dim strPath As String = System.Reflection.Assembly.GetExecutingAssembly().Location
            Dim strAppPath = System.IO.Path.GetDirectoryName(strPath)

            ' Process.Start hands the built path to the shell, so the file opens in whatever
            ' program is associated with its type.
            Process.Start(strAppPath & My.Resources.strHelpProvider)
        Catch ex As Exception
            ' Any failure, such as a missing help file, ends the whole session, because Me.Close
            ' runs the closing handler below.
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub M208ManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M208ManualToolStripMenuItem.Click
        Try
            Dim strPath As String = System.Reflection.Assembly.GetExecutingAssembly().Location
            Dim strAppPath = System.IO.Path.GetDirectoryName(strPath)

            ' Builds the manual path the same way as help and F2 do: assembly directory plus
            ' resource string.
            Process.Start(strAppPath & My.Resources.strManual)
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        My.Forms.frmAbout.Show()
    End Sub

    Private Sub VersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionToolStripMenuItem.Click
        ' Uses the default Versionsanzeige instance, unlike btnTempEvents, which creates its own
        ' separate instance of the same form.
        My.Forms.Versionsanzeige.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing goes through frmMain_FormClosing, so exiting from the menu also saves the INI
        ' file and the log.
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ' Also reached from F7 through btnClear.PerformClick, which shares this error
            ' handling.
            GlobalerCode.Clear()
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub btnTempEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempEvents.Click
        Try
            ' A log of 75 characters or fewer counts as having no events: length 75 shows the
            ' information box, while length 76 opens the viewer.
            If strTempProtokoll.Length <= 75 Then
                MessageBox.Show(My.Resources.strNoTempEvents, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Disabling the button stops further clicks from opening more viewer windows.
                btnTempEvents.Enabled = False
                ' A new instance is created so the log viewer is independent of the default
                ' version window; its width, title and text are set here, and the title and text
                ' are set after Show.
                Dim msg As New Versionsanzeige
                msg.Width = 550
                msg.Show()
                msg.Text = btnTempEvents.Text
                msg.txtVersion.Text = strTempProtokoll
            End If
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub tvDevices_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDevices.AfterSelect
        Try
            ' Selection changes are ignored while bSet is False.
            If Not bSet Then Exit Sub
            Dim strText As String = tvDevices.SelectedNode.Text
            ' The first character of the node text picks the branch; empty text makes Substring
            ' throw, which lands in the catch and closes the form.
            Select Case strText.Substring(0, 1)
                Case "D"    ' Device
                    tpDevice.Show()
                    ' Selecting a device or group node with no devices loaded yet triggers the
                    ' load button, just as if the user had clicked it.
                    If dtDevices.Rows.Count = 0 Then btnLoad.PerformClick()
                Case "G"    ' Group
                    tpDevice.Show()
                    If dtDevices.Rows.Count = 0 Then btnLoad.PerformClick()
                Case "M"    ' UL Modul
                    tpDevice.Show()
                    tvDevices.SelectedNode.Expand()
                    ' The serial number is read from characters 6 to 11 of the node text, so the
                    ' text needs at least 12 characters with digits there; for example, "012345"
                    ' in that position gives 12345.
                    Dim intSerNo As Integer = CInt(strText.Substring(6, 6))
                    Dim row As DataRow
                    ' Linear search that turns the serial number into the matching row's DeviceID
                    ' and stops at the first match.
                    For iRow As Integer = 0 To dtDevices.Rows.Count - 1
                        row = dtDevices.Rows(iRow)
                        If row.Item("Serialnumber") = intSerNo Then
                            intSerNo = CInt(row.Item("DeviceID"))
                            Exit For
                        End If
                    Next iRow
                    ' CByte needs a value from 0 to 255; if no row matched, the raw serial number
                    ' is converted instead, and any value above 255 throws into the catch.
                    ShowDevice(CByte(intSerNo), True)
                Case "C"    ' Channel Node of the Device TreeNode on the Device-TreeView
                    ' The device number is the last character of the parent node's Name, so only a
                    ' single digit from 0 to 9 can be read; a Name ending in "3" gives device 3.
                    Dim strDeviceNode As String = tvDevices.SelectedNode.Parent.Name
                    Dim bytDevice As Byte = CByte(strDeviceNode.Substring(strDeviceNode.Length - 1))
                    ' byDevice is assigned before SelectTab because the tab-change handler
                    ' immediately refreshes and shows the channels of byDevice.
                    If tcFormMain.SelectedIndex <> 1 Then
                        byDevice = bytDevice
                        tcFormMain.SelectTab(1)
                    Else
                        ' When the Channels tab is already open, the channels are reloaded only if
                        ' a different device was chosen, which avoids redundant refreshes.
                        If bytDevice <> byDevice Then
                            byDevice = bytDevice
                            RefreshChannels(byDevice)
                            ShowChannels(byDevice)
                        End If
                    End If
                ' Handled exactly like "C", for channel nodes that sit under the Connections
                ' branch instead.
                Case "K"    ' Channel Node of the Connections-TreeNode on the Device-TreeView
                    Dim strDeviceNode As String = tvDevices.SelectedNode.Parent.Name
                    Dim bytDevice As Byte = CByte(strDeviceNode.Substring(strDeviceNode.Length - 1))
                    If tcFormMain.SelectedIndex <> 1 Then
                        byDevice = bytDevice
                        tcFormMain.SelectTab(1)
                    Else
                        If bytDevice <> byDevice Then
                            byDevice = bytDevice
                            RefreshChannels(byDevice)
                            ShowChannels(byDevice)
                        End If
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub cbSerNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSerNo.SelectedIndexChanged
        Try
            If Not bSet Then Exit Sub
            ' The chosen combo item is taken as a serial number and translated to a DeviceID by
            ' the same search as the "M" tree case.
            Dim intSerNo As Integer = CInt(cbSerNo.SelectedItem)
            Dim row As DataRow
            For iRow As Integer = 0 To dtDevices.Rows.Count - 1
                row = dtDevices.Rows(iRow)
                If row.Item("Serialnumber") = intSerNo Then
                    intSerNo = CInt(row.Item("DeviceID"))
                    Exit For
                End If
            Next iRow
            ShowDevice(CByte(intSerNo), True)
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub tcFormMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcFormMain.SelectedIndexChanged
        Try
            ' Repaints the form before the possibly slow device or channel loading below.
            Me.Refresh()
            Select Case tcFormMain.SelectedIndex
                Case 0  ' Devices
                    ' Leaving for the Devices tab stops the channel updater timer, then redraws
                    ' the current device.
                    tDeviceChannelsUpdater.Stop()
                    tDeviceChannelsUpdater.Enabled = False
                    ShowDevice(byDevice, True)
                Case 1  ' Channels
                    ' Channels are refreshed first so the row count checked below reflects
                    ' byDevice; the updater timer runs only when there are channels to update.
                    RefreshChannels(byDevice)
                    ShowChannels(byDevice)
                    If dtChannels.Rows.Count = 0 Then
                        tDeviceChannelsUpdater.Enabled = False
                    Else
                        tDeviceChannelsUpdater.Enabled = True
                    End If
                Case 2
                    tDeviceChannelsUpdater.Stop()
                    tDeviceChannelsUpdater.Enabled = False
                Case 3
                    tDeviceChannelsUpdater.Stop()
                    tDeviceChannelsUpdater.Enabled = False
                ' All other tabs stop the channel updater timer.
                Case Else
                    tDeviceChannelsUpdater.Stop()
                    tDeviceChannelsUpdater.Enabled = False
            End Select
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the COM port and baud rate boxes, so clicking either one opens the settings form.
    ''' </summary>
    Private Sub txtComPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComPort.Click, txtBaudrate.Click
        My.Forms.frmEinstellungen.Show()
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2    ' Open Manual
                    ' F2 builds the manual path the same way as the manual menu item.
                    Dim strPath As String = System.Reflection.Assembly.GetExecutingAssembly().Location
                    Dim strAppPath = System.IO.Path.GetDirectoryName(strPath)

                    Process.Start(strAppPath & My.Resources.strManual)
                Case Keys.F3    ' Open Settings
                    My.Forms.frmEinstellungen.Show()
                Case Keys.F4    ' Open Productkey window
                    My.Forms.frmProgrammlizenz.Show()
                Case Keys.F5    ' Load Devices
                    ' F5 to F8 first switch to the Devices tab and repaint, then click the button
                    ' only if it is enabled, so each shortcut obeys the same enabled state as the
                    ' button itself.
                    If tcFormMain.SelectedIndex <> 0 Then tcFormMain.SelectTab(0)
                    Me.Refresh()
                    If btnLoad.Enabled Then btnLoad.PerformClick()
                Case Keys.F6    ' Refresh Devices
                    If tcFormMain.SelectedIndex <> 0 Then tcFormMain.SelectTab(0)
                    Me.Refresh()
                    If btnRefresh.Enabled Then btnRefresh.PerformClick()
                Case Keys.F7    ' Clear all "hardware struktures"
                    If tcFormMain.SelectedIndex <> 0 Then tcFormMain.SelectTab(0)
                    Me.Refresh()
                    If btnClear.Enabled Then btnClear.PerformClick()
                Case Keys.F8    ' Check ALL TEDS
                    If tcFormMain.SelectedIndex <> 0 Then tcFormMain.SelectTab(0)
                    Me.Refresh()
                    If btnCheckTeds.Enabled Then btnCheckTeds.PerformClick()
                Case Keys.F9    ' Change ALL Channel Enabling
                    If tcFormMain.SelectedIndex <> 1 Then tcFormMain.SelectTab(1)
                    Me.Refresh()
                    ' F9 takes channel 1 as the template: if it is on, channels 2 to 8 are
                    ' switched on, otherwise any that are on are switched off; nothing changes
                    ' while channel 1's control is disabled.
                    If Not rbCHON1.Enabled Then Exit Sub
                    If rbCHON1.Checked Then
                        ' PerformClick is used instead of setting Checked so each radio button's
                        ' own click handling runs exactly as it would for a user click.
                        If Not rbCHON2.Checked Then rbCHON2.PerformClick()
                        If Not rbCHON3.Checked Then rbCHON3.PerformClick()
                        If Not rbCHON4.Checked Then rbCHON4.PerformClick()
                        If Not rbCHON5.Checked Then rbCHON5.PerformClick()
                        If Not rbCHON6.Checked Then rbCHON6.PerformClick()
                        If Not rbCHON7.Checked Then rbCHON7.PerformClick()
                        If Not rbCHON8.Checked Then rbCHON8.PerformClick()
                    Else
                        If rbCHON2.Checked Then rbCHOFF2.PerformClick()
                        If rbCHON3.Checked Then rbCHOFF3.PerformClick()
                        If rbCHON4.Checked Then rbCHOFF4.PerformClick()
                        If rbCHON5.Checked Then rbCHOFF5.PerformClick()
                        If rbCHON6.Checked Then rbCHOFF6.PerformClick()
                        If rbCHON7.Checked Then rbCHOFF7.PerformClick()
                        If rbCHON8.Checked Then rbCHOFF8.PerformClick()
                    End If
                Case Keys.F10   ' Change ALL GAINS
                    If tcFormMain.SelectedIndex <> 1 Then tcFormMain.SelectTab(1)
                    Me.Refresh()
                    If Not cbGainCh1.Enabled Then Exit Sub
                    ' F10 copies channel 1's gain selection to channels 2 to 8 through
                    ' SelectedItem, which raises each combo box's change event whenever the value
                    ' differs.
                    cbGainCh2.SelectedItem = cbGainCh1.SelectedItem
                    cbGainCh3.SelectedItem = cbGainCh1.SelectedItem
                    cbGainCh4.SelectedItem = cbGainCh1.SelectedItem
                    cbGainCh5.SelectedItem = cbGainCh1.SelectedItem
                    cbGainCh6.SelectedItem = cbGainCh1.SelectedItem
                    cbGainCh7.SelectedItem = cbGainCh1.SelectedItem
                    cbGainCh8.SelectedItem = cbGainCh1.SelectedItem
                Case Keys.F11   'Change ALL IEPE
                    If tcFormMain.SelectedIndex <> 1 Then tcFormMain.SelectTab(1)
                    Me.Refresh()
                    If Not rbIEPEON1.Enabled Then Exit Sub
                    ' F11 applies the same template rule to IEPE: channel 1's on or off state is
                    ' copied to channels 2 to 8 by clicking their buttons.
                    If rbIEPEON1.Checked Then
                        If Not rbIEPEON2.Checked Then rbIEPEON2.PerformClick()
                        If Not rbIEPEON3.Checked Then rbIEPEON3.PerformClick()
                        If Not rbIEPEON4.Checked Then rbIEPEON4.PerformClick()
                        If Not rbIEPEON5.Checked Then rbIEPEON5.PerformClick()
                        If Not rbIEPEON6.Checked Then rbIEPEON6.PerformClick()
                        If Not rbIEPEON7.Checked Then rbIEPEON7.PerformClick()
                        If Not rbIEPEON8.Checked Then rbIEPEON8.PerformClick()
                    Else
                        If rbIEPEON2.Checked Then rbIEPEOFF2.PerformClick()
                        If rbIEPEON3.Checked Then rbIEPEOFF3.PerformClick()
                        If rbIEPEON4.Checked Then rbIEPEOFF4.PerformClick()
                        If rbIEPEON5.Checked Then rbIEPEOFF5.PerformClick()
                        If rbIEPEON6.Checked Then rbIEPEOFF6.PerformClick()
                        If rbIEPEON7.Checked Then rbIEPEOFF7.PerformClick()
                        If rbIEPEON8.Checked Then rbIEPEOFF8.PerformClick()
                    End If
                Case Keys.F12   ' Change ALL ALARMs
                    If tcFormMain.SelectedIndex <> 1 Then tcFormMain.SelectTab(1)
                    Me.Refresh()
                    If Not rbAlarmOnCh1.Enabled Then Exit Sub
                    ' F12 applies the same template rule to the alarm buttons of channels 2 to 8.
                    If rbAlarmOnCh1.Checked Then
                        If Not rbAlarmOnCh2.Checked Then rbAlarmOnCh2.PerformClick()
                        If Not rbAlarmOnCh3.Checked Then rbAlarmOnCh3.PerformClick()
                        If Not rbAlarmOnCh4.Checked Then rbAlarmOnCh4.PerformClick()
                        If Not rbAlarmOnCh5.Checked Then rbAlarmOnCh5.PerformClick()
                        If Not rbAlarmOnCh6.Checked Then rbAlarmOnCh6.PerformClick()
                        If Not rbAlarmOnCh7.Checked Then rbAlarmOnCh7.PerformClick()
                        If Not rbAlarmOnCh8.Checked Then rbAlarmOnCh8.PerformClick()
                    Else
                        If rbAlarmOnCh2.Checked Then rbAlarmOffCh2.PerformClick()
                        If rbAlarmOnCh3.Checked Then rbAlarmOffCh3.PerformClick()
                        If rbAlarmOnCh4.Checked Then rbAlarmOffCh4.PerformClick()
                        If rbAlarmOnCh5.Checked Then rbAlarmOffCh5.PerformClick()
                        If rbAlarmOnCh6.Checked Then rbAlarmOffCh6.PerformClick()
                        If rbAlarmOnCh7.Checked Then rbAlarmOffCh7.PerformClick()
                        If rbAlarmOnCh8.Checked Then rbAlarmOffCh8.PerformClick()
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(My.Resources.strGlobalError & vbCrLf & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub

    Private Sub niMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles niMain.Click
        ' Clicking the tray icon brings the main form to the foreground.
        Me.Activate()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The temperature watcher timer is stopped first so it cannot fire while the form is
        ' shutting down.
        tTempWatcher.Enabled = False
        ' After an INI error, neither the INI file nor the log is saved; only the tray icon is
        ' hidden.
        If bIniError Then
            niMain.Visible = False
        Else
            ' The INI file is saved before the temperature log is written.
            SaveIni()
            Dim strLogFile As String
            strLogFile = SaveTempLogFile()
            ' A return value of "EMPTY" suppresses the message; any other return value is shown to
            ' the user as the saved log file's location.
            If strLogFile <> "EMPTY" Then MessageBox.Show(My.Resources.strSavedTempLogFile & vbCrLf & strLogFile, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Hiding the tray icon keeps it from staying visible in the notification area after
            ' the form has closed.
            niMain.Visible = False
        End If
    End Sub

End Class
