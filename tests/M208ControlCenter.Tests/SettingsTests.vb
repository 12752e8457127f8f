Imports System.Diagnostics
Imports System.IO
Imports M208ControlCenter.My.Resources
Imports M208ControlCenter.Tests.DialogsTests

''' <summary>Settings dialog, temperature monitoring, settings file and tray icon.</summary>
<Collection("Program")>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>The stand-in's port (stubs/m208-device.sh, 2 devices: 123456 at 25 °C, 234567 at 26 °C).</summary>
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("M208_PORT"), "/dev/ttyS_COM1")

    ''' <summary>The next test, of any class, starts on the settings template again.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(IniFile) Then File.Delete(IniFile)
    End Sub

    Private Shared Function Settings() As M208ControlCenter.frmEinstellungen
        Return Forms.frmEinstellungen
    End Function

    Private Shared Function Nodes() As String()
        ' This reads controls, so each caller runs it inside Ui.
        Return F.tnDevices.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>Starts or stops a further stand-in (stubs/m208-device.sh) on its own port.</summary>
    Private Shared Sub StandIn(ByVal port As String, ByVal ParamArray args() As String)
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        ' The search climbs from the test binaries' folder until it finds the folder that holds
        ' the script. TrimEnd is needed because GetDirectoryName of a path ending in "/" returns
        ' that same directory.
        Do Until File.Exists(Path.Combine(dir, "stubs/m208-device.sh"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        ' UseShellExecute must be False, or the environment variable set below would not be passed
        ' to the script.
        Dim psi As New ProcessStartInfo("bash", "stubs/m208-device.sh " & String.Join(" ", args)) With {.WorkingDirectory = dir, .UseShellExecute = False}
        ' The port goes in through the same variable that Port reads. Each extra device script
        ' therefore serves its own port.
        psi.EnvironmentVariables("M208_PORT") = port
        Using p As Process = Process.Start(psi)
            ' The wait is up to two minutes. The assertion message names the action ("start" or
            ' "stop"), so a failed start can be told from a failed stop.
            Assert.True(p.WaitForExit(120000) AndAlso p.ExitCode = 0, "stubs/m208-device.sh " & args(0))
        End Using
    End Sub

    ''' <summary>A fresh start with the stand-in's port chosen and the devices loaded.</summary>
    Private Shared Sub StartWithDevices()
        FreshStart()
        Ui(Sub() F.SettingsToolStripMenuItem1.PerformClick())
        ' The port must be offered in the list before it can be selected.
        Assert.Contains(Port, Ui(Function() Settings.cbComPort.Items.Cast(Of String).ToArray()))
        Ui(Sub() Settings.cbComPort.SelectedItem = Port)
        Ui(Sub() Settings.btnClose.PerformClick())
        ' Loading must show exactly one message, the found-devices text ending in the count 2.
        Assert.Equal(New String() {"M208 Control Center" & vbLf & Resources.strEncM208 & " 2."}, Dialog(Sub() F.btnLoad.PerformClick()))
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnExitAndReadBackOnTheNextStart()
        StartWithDevices()
        Try
            ' F3 brings up the settings dialog again after it was closed in StartWithDevices.
            Ui(Sub() Press(Keys.F3))
            Ui(Sub()
                   Settings.rbInifile.Checked = True
                   Settings.rbASOn.Checked = True
                   Settings.rbRR15.Checked = True
                   Settings.rbTMON.Checked = True
               End Sub)
            ' Choosing rbRR15 must set the channel updater to 1500 ms at once, not only when the
            ' settings are saved.
            Assert.Equal(1500, Ui(Function() F.tDeviceChannelsUpdater.Interval))
            Assert.True(Ui(Function() F.tTempWatcher.Enabled))
            Reply("OK", "warm")
            ' "warm" is not a number, so the last dialog must carry the invalid-value text.
            Assert.Contains(Resources.strInvalidValueError, Dialog(Sub() Click(Settings.txtULTemp)).Last())
            Reply("OK", "60")
            Reply("OK", "-20")
            Reply("Cancel")
            ' The queued replies are used in order: 60 for the upper limit, −20 for the lower
            ' limit, then Cancel for the lower limit again. After that the limits must read −10
            ' and 50, and the Cancel must leave the lower limit as it was.
            Dialog(Sub()
                       Click(Settings.txtULTemp)
                       Click(Settings.txtLLTemp)
                       Click(Settings.txtLLTemp)
                   End Sub)
            Assert.Equal(New String() {"-10", "50"}, Ui(Function() New String() {Settings.txtLLTemp.Text, Settings.txtULTemp.Text}))
            Ui(Sub() Settings.btnClose.PerformClick())
            ' Selecting the second serial number is what makes [Last Device] read 2 in the file.
            Ui(Sub() F.cbSerNo.SelectedIndex = 1)
            Ui(Sub() F.ExitToolStripMenuItem.PerformClick())
        Finally
            [Stop]()
        End Try
        ' Line ends are made uniform so the expected blocks, written with vbLf, match however the
        ' file was written.
        Dim ini As String = File.ReadAllText(IniFile).Replace(vbCrLf, vbLf)
        ' The device list numbers each device with its serial number, and the channel list's first
        ' entry starts with number 1.
        For Each expected As String In {"[Load Devices]" & vbLf & "True", "[Alarmsound]" & vbLf & "Activity=True", "Refresh rate (ms)=1500",
                                        "ComPort=" & Port & vbLf & "Baudrate=57600",
                                        "Activity=True" & vbLf & "Lower Limit (°C)=-10" & vbLf & "Upper Limit (°C)=50",
                                        "[Last Device]" & vbLf & "2" & vbLf, "[Device List]" & vbLf & "2" & vbLf & "1" & vbTab & "123456", vbLf & "2" & vbTab & "234567", "[Channel List]" & vbLf & "1" & vbTab}
            Assert.Contains(expected, ini)
        Next
        ' This answers the question asked at the next start. The checks below expect the saved
        ' devices and settings to be in effect anyway.
        Reply("No")
        Start()
        Try
            Assert.Contains(Resources.strIniLoad, Dialogs.Last())
            Assert.Equal(New String() {"M208 #123456 ID1", "M208 #234567 ID2"}, Ui(Function() Nodes()))
            Assert.Equal(New String() {Port, "57600", "2"}, Ui(Function() New String() {F.txtComPort.Text, F.txtBaudrate.Text, F.txtNBR.Text}))
            ' Clicking the baud rate field opens the settings dialog, whose controls are read
            ' next.
            Ui(Sub() Click(F.txtBaudrate))
            Assert.Equal(New Object() {True, True, True, True, "-10", "50"},
                         Ui(Function() New Object() {Settings.rbInifile.Checked, Settings.rbASOn.Checked, Settings.rbRR15.Checked, Settings.rbTMON.Checked, Settings.txtLLTemp.Text, Settings.txtULTemp.Text}))
        Finally
            [Stop]()
        End Try
        ' Saved again, the channel list is there once.
        Assert.Equal(2, File.ReadAllText(IniFile).Split(New String() {vbLf & "16" & vbTab & "234567" & vbTab}, StringSplitOptions.None).Length)
    End Sub

    <Fact>
    Public Sub PortAndBaudRateChangesAskFirstThenReloadOrRefresh()
        ' A second device script with serial 345678 runs on a port of its own. Switching to that
        ' port changes the loaded device list from 2 devices to 1.
        Dim port2 As String = Port & "B"
        StandIn(port2, "start", "345678")
        Try
            StartWithDevices()
            Try
                Ui(Sub() Click(F.txtComPort))
                Reply("Yes")
                ' Answering Yes to the port warning must trigger a reload right away, so its
                ' found-devices message follows in the same batch.
                Assert.Equal(New String() {"M208 Control Center" & vbLf & Resources.strComPortChangeWarning, "M208 Control Center" & vbLf & Resources.strEncM208 & " 1."},
                             Dialog(Sub() Settings.cbComPort.SelectedItem = port2))
                Assert.Equal(New String() {"M208 #345678 ID1"}, Ui(Function() Nodes()))
                Reply("Yes")
                Assert.Equal(New String() {"M208 Control Center" & vbLf & Resources.strBaudrateChangeWarning}, Dialog(Sub() Settings.cbBaudrate.SelectedItem = "19200"))
                ' The new baud rate must reach both the main window and the device grid's Baudrate
                ' column.
                Assert.Equal(New String() {port2, "19200", "19200"}, Ui(Function() New String() {F.txtComPort.Text, F.txtBaudrate.Text, CStr(F.dgvDevices.Item("Baudrate", 0).Value)}))
                Reply("No")
                ' After No, only the warning is shown, and the combo box returns to 19200 without
                ' any change.
                Assert.Single(Dialog(Sub() Settings.cbBaudrate.SelectedItem = "115200"))
                Assert.Equal(New String() {"19200", "19200"}, Ui(Function() New String() {CStr(Settings.cbBaudrate.SelectedItem), F.txtBaudrate.Text}))
            Finally
                [Stop]()
            End Try
        Finally
            ' The outer Finally stops the second script even when the program part of the test
            ' fails.
            StandIn(port2, "stop")
        End Try
    End Sub

    <Fact>
    Public Sub TemperatureMonitoringColoursLogsAndShowsTheEventsWhichExitSaves()
        ' This joins the background colour names of the device nodes in node order, for example
        ' "Yellow,Red".
        Dim colours As Func(Of String) = Function() Ui(Function() String.Join(",", F.tnDevices.Nodes.Cast(Of TreeNode).Select(Function(n) n.BackColor.Name)))
        Dim tips As Func(Of String()) = Function() Ui(Function() F.tnDevices.Nodes.Cast(Of TreeNode).Select(Function(n) n.ToolTipText).ToArray())
        Dim log, former As String
        StartWithDevices()
        Try
            ' Before monitoring runs, the events button only reports that there are no events.
            Assert.Equal(New String() {"M208 Control Center" & vbLf & Resources.strNoTempEvents}, Dialog(Sub() F.btnTempEvents.PerformClick()))
            ' The watcher timer is shortened so colour changes appear within the WaitFor time.
            Ui(Sub() F.tTempWatcher.Interval = 100) ' instead of 15 s
            Ui(Sub() Press(Keys.F3))
            Ui(Sub() Settings.rbTMON.Checked = True)
            Reply("OK", "25")
            Dialog(Sub() Click(Settings.txtULTemp))
            ' 123456 at 25 °C is within 3 °C of the upper limit, 234567 at 26 °C above it.
            WaitFor(Function() colours() = "Yellow,Red", "yellow and red")
            Assert.Equal(New String() {String.Format(Resources.strTempWarning, 25, Resources.strhighTempWarn, 25), String.Format(Resources.strTempNOK, 26, Resources.strhighTemp, 25)}, tips())
            Reply("OK", "40")
            Dialog(Sub() Click(Settings.txtULTemp))
            WaitFor(Function() colours() = "LimeGreen,LimeGreen", "green")
            ' With the upper limit at 40, 26 °C is in range again, and the tooltip switches to the
            ' OK text.
            Assert.Equal(String.Format(Resources.strTempOK, 26), tips()(1))
            ' The devices stop answering (their port is gone): each read error is logged.
            Ui(Sub() M208ControlCenter.GlobalerCode.M208.SetComPort(Port & "-gone", 57600))
            ' The last two fields follow the limits in force, now 10 and 40.
            WaitFor(Function() M208ControlCenter.GlobalerCode.strTempProtokoll.Contains(vbTab & "2" & vbTab & "234567" & vbTab & "2" & vbTab & "-" & vbTab & "10" & vbTab & "40"), "a logged read error")
            Ui(Sub() Settings.btnClose.PerformClick())
            Ui(Sub() F.btnTempEvents.PerformClick())
            log = Ui(Function() Application.OpenForms.OfType(Of M208ControlCenter.Versionsanzeige).Single(Function(w) w.Text = F.btnTempEvents.Text).txtVersion.Text)
            ' Only 234567, at 26 °C above the limit of 25, gets an entry with a temperature.
            ' 123456 stayed within the limit, so it has only read-error entries.
            Assert.Contains(vbTab & "2" & vbTab & "234567" & vbTab & "0" & vbTab & "26" & vbTab & "10" & vbTab & "25" & vbCrLf, log)
            Assert.Contains(vbTab & "1" & vbTab & "123456" & vbTab & "2" & vbTab & "-" & vbTab, log)
            Assert.DoesNotContain(vbTab & "123456" & vbTab & "0" & vbTab, log)
            ' Opening the events window must leave its button disabled.
            Assert.False(Ui(Function() F.btnTempEvents.Enabled))
            ' A long run: at 1 MiB characters the log of read errors is saved and starts again.
            Ui(Sub() M208ControlCenter.GlobalerCode.strTempProtokoll &= New String("-"c, 1024 * 1024))
            WaitFor(Function() M208ControlCenter.GlobalerCode.strTempProtokoll.StartsWith("Former Events saved under: "), "the log saved and started again")
            ' The first line of the new log is the notice. Substring(27) skips the 27 characters
            ' of "Former Events saved under: " to leave the path.
            former = M208ControlCenter.GlobalerCode.strTempProtokoll.Split(vbCr)(0)
            ' The path is written with backslashes, so they are turned into slashes to read the
            ' file on this system.
            Dim text As String = File.ReadAllText(Path.Combine(WorkDir, former.Substring(27).Replace("\", "/")))
            Assert.StartsWith(log, text)
            Assert.EndsWith("EOF", text)
        Finally
            [Stop]()
        End Try
        ' On exit the last dialog lists the saved-log text on its second line and the file path on
        ' its third.
        Dim saved As String() = Dialogs.Last().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        Assert.Equal(Resources.strSavedTempLogFile, saved(1))
        ' The exit file starts with the rollover notice, so the log saved on exit follows on from
        ' the one saved earlier.
        Assert.StartsWith(former, File.ReadAllText(Path.Combine(WorkDir, saved(2).Replace("\", "/"))))
    End Sub

    <Fact>
    Public Sub TrayIconClickAsksToBringTheWindowForward()
        ' Xvfb has no window manager: the program's request (_NET_ACTIVE_WINDOW) is read off the root window.
        Dim seen As New System.Text.StringBuilder
        ' xev watches substructure events on the root window. It reports both the About window
        ' being mapped and the program's activation request.
        Dim xev As New Process With {.StartInfo = New ProcessStartInfo("xev", "-root -event substructure") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        ' Output arrives on a reader thread, so appending and reading share a lock on the builder.
        AddHandler xev.OutputDataReceived, Sub(o, e)
                                               SyncLock seen
                                                   seen.AppendLine(e.Data)
                                               End SyncLock
                                           End Sub
        Dim text As Func(Of String) = Function()
                                          SyncLock seen
                                              Return seen.ToString()
                                          End SyncLock
                                      End Function
        FreshStart()
        xev.Start()
        xev.BeginOutputReadLine()
        Try
            ' The pause gives xev time to start watching before any window appears.
            Threading.Thread.Sleep(500)
            Ui(Sub() F.AboutToolStripMenuItem.PerformClick())
            WaitFor(Function() text().Contains("MapNotify"), "About on the screen", 10)
            ' Showing a window alone must not send the activation request. Only the tray click
            ' below may send it.
            Assert.DoesNotContain("_NET_ACTIVE_WINDOW", text())
            Ui(Sub() Click(F.niMain))
            WaitFor(Function() text().Contains("_NET_ACTIVE_WINDOW"), "the request to bring the window forward", 10)
        Finally
            ' xev does not stop by itself, so it is killed even if a wait fails.
            xev.Kill()
            [Stop]()
        End Try
    End Sub
End Class
