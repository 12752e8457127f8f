' Settings dialog for the serial connection, the device-load source, alarm sound, the channel
' refresh interval and the temperature-monitoring limits. Load copies the shared globals and
' frmMain timer state into the controls while bSet is False, then sets bSet True so the change
' handlers react only to the user. From then on every handler writes straight into the shared
' globals, M208 or frmMain's timers, so changes apply at once and there is no cancel step. Port or
' baud changes with devices loaded ask first, then either clear and reload through frmMain's
' buttons or only refresh. Closing restarts the channel updater and calls frmMain's temperature
' click handler.
Imports System.IO

Public Class frmEinstellungen

    Dim bRestartUpdater As Boolean = False
    Private Sub frmEinstellungen_Load(ByVal sender As System.Object, ByVal e _
    As System.EventArgs) Handles MyBase.Load

        Dim assemblyLocation As String
        Dim assemblyPath As String
        Dim intComAnzahl As Integer

        ' Handlers check bSet before acting, so clearing it here keeps the control assignments
        ' below from being treated as user changes.
        GlobalerCode.bSet = False

        ' The channel updater is paused while this dialog is open. bRestartUpdater records that this
        ' dialog paused it, so FormClosing turns it back on.
        If frmMain.tDeviceChannelsUpdater.Enabled = True Then
            frmMain.tDeviceChannelsUpdater.Enabled = False
            bRestartUpdater = True
        End If

        Try
            intComAnzahl = 0
            ' Only port names containing "COM" are listed and counted; if none are found, an error
            ' is shown and frmMain's load button is disabled. Any exception while enumerating
            ' shows a general error instead.
            For Each strPort As String In My.Computer.Ports.SerialPortNames

                If strPort.Contains("COM") Then
                    cbComPort.Items.Add(strPort)
                    intComAnzahl += 1
                End If
            Next
            If intComAnzahl = 0 Then
                MessageBox.Show(My.Resources.strComNotFoundError, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frmMain.btnLoad.Enabled = False
            End If
        Catch exce As Exception
            MessageBox.Show(My.Resources.strallgError, "M208 Control Center", MessageBoxButtons.OK)
        End Try

        Try
            ' No port stored yet means the first run: the first listed port and 57600 baud become
            ' the defaults and are sent to M208 at once. With an empty list, SelectedIndex = 0
            ' throws ArgumentOutOfRangeException, which derives from ArgumentException and is
            ' caught below.
            If strComPort = Nothing Then
                cbComPort.SelectedIndex = 0
                intBaudrate = 57600
                M208.SetComPort(cbComPort.SelectedItem, intBaudrate)
                strComPort = cbComPort.SelectedItem
                frmMain.txtComPort.Text = strComPort
            Else
                cbComPort.SelectedItem = strComPort
            End If
        Catch ex As ArgumentException
            MessageBox.Show(My.Resources.strComNotFoundError, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frmMain.btnLoad.Enabled = False
        End Try

        ' The list positions are assumed to be 19200, 38400, 57600 and 115200. Any other stored
        ' rate, for example 9600, is replaced by 57600 and index 2 is selected.
        Select Case intBaudrate
            Case 19200
                cbBaudrate.SelectedIndex = 0
            Case 38400
                cbBaudrate.SelectedIndex = 1
            Case 57600
                cbBaudrate.SelectedIndex = 2
            Case 115200
                cbBaudrate.SelectedIndex = 3
            Case Else
                intBaudrate = 57600
                cbBaudrate.SelectedIndex = 2
        End Select

        frmMain.txtBaudrate.Text = intBaudrate

        If bLoadDevice = True Then
            rbInifile.Checked = True
        Else
            rbRS232.Checked = True
        End If

        If bAlarmsound = True Then
            rbASOn.Checked = True
        Else
            rbASOff.Checked = True
        End If

        ' An interval outside the five choices, for example 2500 ms, is reset to 1000 ms and shown
        ' as the first option.
        Select Case frmMain.tDeviceChannelsUpdater.Interval
            Case 1000
                rbRR1.Checked = True
            Case 1500
                rbRR15.Checked = True
            Case 2000
                rbRR2.Checked = True
            Case 3000
                rbRR3.Checked = True
            Case 5000
                rbRR5.Checked = True
            Case Else
                rbRR1.Checked = True
                frmMain.tDeviceChannelsUpdater.Interval = 1000
        End Select

        If bTempMoni = True Then
            rbTMON.Checked = True
        Else
            rbTMOFF.Checked = True
        End If

        txtLLTemp.Text = intLLTemp
        txtULTemp.Text = intULTemp

        ' The help file path is built from the folder of the running executable plus a resource
        ' string.
        assemblyLocation = System.Reflection.Assembly.GetExecutingAssembly.Location
        assemblyPath = Path.GetDirectoryName(assemblyLocation)
        hpEinstellungen.HelpNamespace = assemblyPath & My.Resources.strHelpProvider
        Me.Icon = My.Resources.m208a

        ' Only from here on do selection and check changes update the globals.
        bSet = True

    End Sub

    ''' <summary>
    ''' With no device rows the new rate is applied at once. With rows, the user must confirm. With
    ''' more than one row, the main form moves to its first tab, is cleared and is reloaded at the
    ''' new rate. With exactly one row it only updates the display and refreshes. Declining puts the
    ''' old rate back.
    ''' </summary>
    Private Sub cbBaudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBaudrate.SelectedIndexChanged

        If bSet = True Then

            If dtDevices.Rows.Count <> 0 Then

                Dim dr As DialogResult
                dr = MessageBox.Show(My.Resources.strBaudrateChangeWarning, "M208 Control Center", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If dr = DialogResult.Yes Then

                    ' The selected item is converted implicitly to Integer.
                    intBaudrate = cbBaudrate.SelectedItem
                    M208.SetComPort(strComPort, intBaudrate)

                    If dtDevices.Rows.Count > 1 Then

                        If frmMain.tcFormMain.SelectedIndex <> 0 Then
                            ' Clearing bRestartUpdater means closing this dialog will not re-enable
                            ' the updater timer.
                            bRestartUpdater = False
                            frmMain.tcFormMain.SelectTab(0)
                            frmMain.Refresh()
                        End If

                        ' Clearing runs before the read-back and reload, so the reload starts from
                        ' an empty device list using the settings just passed to M208.
                        frmMain.btnClear.PerformClick()

                        ' Port and rate are read back from M208, so frmMain shows the values M208
                        ' holds before btnLoad reloads.
                        M208.GetComPort(strComPort, intBaudrate)
                        frmMain.txtComPort.Text = strComPort
                        frmMain.txtBaudrate.Text = intBaudrate

                        frmMain.btnLoad.PerformClick()

                    Else

                        frmMain.txtBaudrate.Text = intBaudrate
                        frmMain.btnRefresh.PerformClick()

                    End If

                Else

                    ' bSet is dropped while the old rate is reselected; otherwise the reassignment
                    ' would fire this handler again and repeat the prompt. CStr is used so the
                    ' value matches the list's string items.
                    bSet = False
                    cbBaudrate.SelectedItem = CStr(intBaudrate)
                    bSet = True
                    frmMain.txtBaudrate.Text = intBaudrate

                End If

            Else
                intBaudrate = cbBaudrate.SelectedItem
                M208.SetComPort(strComPort, intBaudrate)
                frmMain.txtBaudrate.Text = intBaudrate
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same flow as the baud handler, but for the port: confirm when devices exist, then clear and
    ''' reload for several rows or refresh for one, and reselect the old port if declined.
    ''' </summary>
    Private Sub cbComPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbComPort.SelectedIndexChanged

        If bSet = True Then

            If dtDevices.Rows.Count <> 0 Then

                Dim dr As DialogResult
                dr = MessageBox.Show(My.Resources.strComPortChangeWarning, "M208 Control Center", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                If dr = DialogResult.Yes Then

                    strComPort = cbComPort.SelectedItem
                    M208.SetComPort(strComPort, intBaudrate)

                    If dtDevices.Rows.Count > 1 Then

                        If frmMain.tcFormMain.SelectedIndex <> 0 Then
                            bRestartUpdater = False
                            frmMain.tcFormMain.SelectTab(0)
                            frmMain.Refresh()
                        End If

                        frmMain.btnClear.PerformClick()

                        M208.GetComPort(strComPort, intBaudrate)
                        frmMain.txtComPort.Text = strComPort
                        frmMain.txtBaudrate.Text = intBaudrate

                        frmMain.btnLoad.PerformClick()

                    Else

                        frmMain.txtComPort.Text = strComPort
                        frmMain.btnRefresh.PerformClick()

                    End If

                Else

                    ' Guarding with bSet stops the reselection of the old port from prompting
                    ' again.
                    bSet = False
                    cbComPort.SelectedItem = strComPort
                    bSet = True
                    frmMain.txtComPort.Text = strComPort

                End If

            Else
                strComPort = cbComPort.SelectedItem
                M208.SetComPort(strComPort, intBaudrate)
                frmMain.txtComPort.Text = strComPort
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each radio handler acts only when its own button becomes checked. Unchecking the partner
    ''' also raises CheckedChanged, and that event is ignored.
    ''' </summary>
    Private Sub rbInifile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbInifile.CheckedChanged
        If bSet = True Then
            If rbInifile.Checked = True Then
                bLoadDevice = True
            End If
        End If
    End Sub

    Private Sub rbRS232_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRS232.CheckedChanged
        If bSet = True Then
            If rbRS232.Checked = True Then
                bLoadDevice = False
            End If
        End If
    End Sub

    Private Sub rbASOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbASOn.CheckedChanged
        If bSet = True Then
            If rbASOn.Checked = True Then
                bAlarmsound = True
            End If
        End If
    End Sub

    Private Sub rbASOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbASOff.CheckedChanged
        If bSet = True Then
            If rbASOff.Checked = True Then
                bAlarmsound = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Intervals are written in milliseconds straight to frmMain's timer. If Load paused the timer,
    ''' the new interval takes effect when FormClosing enables it again.
    ''' </summary>
    Private Sub rbRR1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRR1.CheckedChanged
        If bSet = True Then
            If rbRR1.Checked = True Then
                frmMain.tDeviceChannelsUpdater.Interval = 1000
            End If
        End If
    End Sub

    Private Sub rbRR15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRR15.CheckedChanged
        If bSet = True Then
            If rbRR15.Checked = True Then
                frmMain.tDeviceChannelsUpdater.Interval = 1500
            End If
        End If
    End Sub

    Private Sub rbRR2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRR2.CheckedChanged
        If bSet = True Then
            If rbRR2.Checked = True Then
                frmMain.tDeviceChannelsUpdater.Interval = 2000
            End If
        End If
    End Sub

    Private Sub rbRR3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRR3.CheckedChanged
        If bSet = True Then
            If rbRR3.Checked = True Then
                frmMain.tDeviceChannelsUpdater.Interval = 3000
            End If
        End If
    End Sub

    Private Sub rbRR5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRR5.CheckedChanged
        If bSet = True Then
            If rbRR5.Checked = True Then
                frmMain.tDeviceChannelsUpdater.Interval = 5000
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching monitoring on starts frmMain's temperature watcher immediately, not only when the
    ''' dialog closes.
    ''' </summary>
    Private Sub rbTMON_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTMON.CheckedChanged
        If bSet = True Then
            If rbTMON.Checked = True Then
                bTempMoni = True
                frmMain.tTempWatcher.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning monitoring off stops the watcher and clears its visible marks. The temperature box
    ''' gets the system Control colour back, and device nodes whose name contains "ID" go back to
    ''' white with no tooltip.
    ''' </summary>
    Private Sub rbTMOFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTMOFF.CheckedChanged

        If bSet = True Then
            If rbTMOFF.Checked = True Then

                bTempMoni = False

                frmMain.tTempWatcher.Enabled = False
                frmMain.txtTemp.BackColor = Color.FromName("Control")

                For Each tnDevice As TreeNode In frmMain.tnDevices.Nodes
                    If tnDevice.Name.Contains("ID") Then
                        tnDevice.BackColor = Color.White
                        tnDevice.ToolTipText = ""
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub txtLLTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLLTemp.Click

        Dim strNewLLTemp As String
        Dim exce As Exception

        ' The watcher is paused while the modal input box is open. Every exit path below restarts
        ' it only if monitoring is switched on.
        If frmMain.tTempWatcher.Enabled = True Then
            frmMain.tTempWatcher.Stop()
            frmMain.tTempWatcher.Enabled = False
        End If


        ' InputBox returns an empty string on Cancel or blank input. In VB an empty string equals
        ' Nothing, so both cases leave the limit unchanged.
        strNewLLTemp = InputBox(My.Resources.strNewLowTemp, "M208 Control Center", intLLTemp)

        If strNewLLTemp = Nothing Then
            If rbTMON.Checked = True Then
                frmMain.tTempWatcher.Enabled = True
            End If
            Exit Sub
        End If

        ' Text that cannot be converted to Integer throws before the assignment, so the old limit
        ' is kept and error 5 is shown.
        Try
            intLLTemp = strNewLLTemp
        Catch exce
            ShowFehler(5)
            If rbTMON.Checked = True Then
                frmMain.tTempWatcher.Enabled = True
            End If
            Exit Sub
        End Try

        ' The lower limit is clamped to at least -10 and kept below the upper limit. For example,
        ' with an upper limit of 30, entering 35 stores 29, and entering -20 stores -10.
        If intLLTemp < -10 Then intLLTemp = -10
        If intLLTemp >= intULTemp Then intLLTemp = intULTemp - 1

        txtLLTemp.Text = intLLTemp

        If rbTMON.Checked = True Then
            frmMain.tTempWatcher.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the lower-limit click: pause the watcher, read input, convert, clamp, and restart
    ''' the watcher only if monitoring is on.
    ''' </summary>
    Private Sub txtULTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtULTemp.Click

        Dim strNewULTemp As String
        Dim exce As Exception

        If frmMain.tTempWatcher.Enabled = True Then
            frmMain.tTempWatcher.Stop()
            frmMain.tTempWatcher.Enabled = False
        End If

        strNewULTemp = InputBox(My.Resources.strNewUpTemp, "M208 Control Center", intULTemp)

        If strNewULTemp = Nothing Then
            If rbTMON.Checked = True Then
                frmMain.tTempWatcher.Enabled = True
            End If
            Exit Sub
        End If

        Try
            intULTemp = strNewULTemp
        Catch exce
            ShowFehler(5)
            If rbTMON.Checked = True Then
                frmMain.tTempWatcher.Enabled = True
            End If
            Exit Sub
        End Try

        ' The upper limit is capped at 50 and kept above the lower limit. For example, with a
        ' lower limit of 20, entering 15 stores 21, and entering 80 stores 50.
        If intULTemp > 50 Then intULTemp = 50
        If intULTemp <= intLLTemp Then intULTemp = intLLTemp + 1

        txtULTemp.Text = intULTemp


        If rbTMON.Checked = True Then
            frmMain.tTempWatcher.Enabled = True
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmEinstellungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The updater is re-enabled only if this dialog paused it and no reload cleared
        ' bRestartUpdater.
        If bRestartUpdater = True Then

            frmMain.tDeviceChannelsUpdater.Enabled = True
            bRestartUpdater = False

        End If

        ' frmMain's temperature box click handler is called directly, with Nothing as its event
        ' arguments.
        frmMain.txtTemp_Click(frmMain.txtTemp, Nothing)

    End Sub
End Class
