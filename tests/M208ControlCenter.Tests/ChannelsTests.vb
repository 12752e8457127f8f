Imports System.Data
Imports System.Diagnostics
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports M208Libary
Imports Res = M208ControlCenter.My.Resources.Resources

''' <summary>
''' One program for the channel tests: started as its users start it, the stand-in's port chosen in
''' the Settings dialog, the devices loaded. Channels the tests change go back to the stand-in's
''' defaults at the end.
''' </summary>
Public Class ChannelsProgram
    Implements IDisposable

    Public Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("M208_PORT"), "/dev/ttyS_COM1")
    ''' <summary>A second library instance that reads back what the stand-in holds.</summary>
    Public ReadOnly Device As New M208
    Public ReadOnly Touched As New HashSet(Of Byte)

    Public Sub New()
        Device.SetComPort(Port, 57600)
        Device.GetNrOfChannels(0)
        Start()
        Try
            ' The port is chosen only when the program holds another one; with devices already
            ' listed, a Yes answer is queued first for the dialog the change brings.
            If Ui(Function() M208ControlCenter.GlobalerCode.strComPort) <> Port Then
                If Ui(Function() M208ControlCenter.GlobalerCode.dtDevices.Rows.Count) > 0 Then Reply("Yes")
                Ui(Sub()
                       Dim settings As M208ControlCenter.frmEinstellungen = M208ControlCenter.My.MyProject.Forms.frmEinstellungen
                       settings.Show()
                       settings.cbComPort.SelectedItem = Port
                       settings.btnClose.PerformClick()
                   End Sub)
            End If
            ' Loads only when nothing is listed, so the fixture works whether the program starts
            ' empty or with devices kept from before.
            If Ui(Function() M208ControlCenter.GlobalerCode.dtDevices.Rows.Count) = 0 Then Ui(Sub() F.btnLoad.PerformClick())
            Assert.Equal(Port, Ui(Function() M208ControlCenter.GlobalerCode.strComPort))
            Assert.Equal(16, Ui(Function() M208ControlCenter.GlobalerCode.dtChannels.Rows.Count))
        Catch
            ' A constructor that throws gets no Dispose, so the program is stopped here before the
            ' exception goes on.
            [Stop]()
            Throw
        End Try
    End Sub

    ''' <summary>Puts a channel back to the stand-in's defaults (unit V also resets the sensitivity).</summary>
    Public Sub Reset(ByVal channel As Byte)
        ' Added first, so the channel is reset again at Dispose even if a later step here fails.
        Touched.Add(channel)
        Device.SetMeasurement(channel, M208.Switch.ON)
        Device.SetGain(channel, M208.Gain.one)
        Device.SetIEPE(channel, M208.Switch.off)
        Device.SetChannelDisplayUnit(channel, M208.DisplayUnit.voltage)
        Device.SetHP(channel, M208.Switch.off)
        Device.SetAlarmRelay(channel, M208.Switch.off)
        Device.SetAlarmThreshold(channel, 5)
    End Sub

    ''' <summary>The stand-in's X answer for a channel (without CR LF).</summary>
    Public Function X(ByVal channel As Byte) As String
        Dim params() As String = {}
        ' A nonzero result code fails the test; the raw answer is read by fixed positions: 1 gain,
        ' 3-8 sensitivity, 17 measurement, 19 IEPE, 21 unit, 23 high-pass, 25 alarm, 27-31
        ' threshold.
        Assert.Equal(0, CInt(Device.GetChannelParams(channel, params)))
        Return params(11)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            For Each channel As Byte In Touched
                Reset(channel)
            Next
        Finally
            ' Runs even when a reset throws, so the program never outlives the class.
            [Stop]()
        End Try
    End Sub
End Class

''' <summary>The Device Channels tab, the live values, F9-F12 and the Channels grid.</summary>
<Collection("Program")>
Public Class ChannelsTests
    Implements IClassFixture(Of ChannelsProgram)

    Private ReadOnly P As ChannelsProgram

    ''' <summary>
    ''' xUnit passes the one ChannelsProgram shared by every test of this class; the Program
    ''' collection keeps these tests from running alongside the collection's other tests.
    ''' </summary>
    Public Sub New(ByVal program As ChannelsProgram)
        P = program
    End Sub

    ''' <summary>As the user does it: device node, then a channel node (shows the Device Channels tab).</summary>
    Private Sub Open(ByVal device As Integer)
        Ui(Sub()
               ' Root, device and channel nodes are selected in turn, as a user's clicks do;
               ' Nodes(device - 1) ties device 2 to channels 9-16.
               F.tvDevices.SelectedNode = F.tnDevices
               F.tvDevices.SelectedNode = F.tnDevices.Nodes(device - 1)
               F.tvDevices.SelectedNode = F.tnDevices.Nodes(device - 1).Nodes(0)
               F.tDeviceChannelsUpdater.Enabled = False
           End Sub)
        ' Index 1 is the Device Channels tab.
        Assert.Equal(1, Ui(Function() F.tcFormMain.SelectedIndex))
    End Sub

    ''' <summary>Leaves the tab and comes back: the tab change refreshes the channels from the device.</summary>
    Private Sub Revisit()
        Ui(Sub()
               F.tcFormMain.SelectedIndex = 0
               F.tcFormMain.SelectedIndex = 1
               F.tDeviceChannelsUpdater.Enabled = False
           End Sub)
    End Sub

    Private Shared Function Ctl(Of T As Control)(ByVal name As String) As T
        ' Child controls are searched at any depth and the first match is taken; a name with no
        ' match throws.
        Return DirectCast(F.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises a protected On... method, i.e. the control's own event.</summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As Object)
        ' The method is looked up by the exact runtime type of args, so args must have the type
        ' the On... method declares; otherwise mi is Nothing and Invoke fails.
        Dim mi As MethodInfo = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing)
        mi.Invoke(target, New Object() {args})
    End Sub

    Private Shared Function Row(ByVal channel As Integer) As DataRow
        ' Channelnumber is the global channel, 1-16; the first matching row is taken.
        Return M208ControlCenter.GlobalerCode.dtChannels.Select("Channelnumber = " & channel)(0)
    End Function

    Private Shared Function Shown(ByVal dialogs As List(Of String)) As String
        Return String.Join(" | ", dialogs)
    End Function

    <Fact>
    Public Sub ChannelsTabShowsTheDevicesChannelsAndRefreshes()
        ' Channel 10 is device 2's local channel 2, hence the CH2 controls.
        P.Reset(10)
        P.Device.SetChannelDisplayUnit(10, M208.DisplayUnit.acceleration)
        P.Device.SetSensitivity(10, 10)
        P.Device.SetGain(10, M208.Gain.hundred)
        P.Device.SetMeasurement(10, M208.Switch.off)
        ' Switching IEPE on keeps the sensitivity; only switching it off resets it.
        P.Device.SetIEPE(10, M208.Switch.ON)
        P.Device.SetHP(10, M208.Switch.ON)
        P.Device.SetAlarmRelay(10, M208.Switch.ON)
        P.Device.SetAlarmThreshold(10, 2.5F)
        Open(2)
        Ui(Sub()
               Assert.Equal("Channel 10 - CH2", F.gbCh2.Text)
               Assert.Equal("100 Hz - 10 kHz", F.txtFilterCh2.Text)
               Assert.Equal("10.000", F.txtSenCH2.Text)
               ' SensitivityUnits(1) is mV/ms^2, shown split at the slash over two lines.
               Assert.Equal("mV" & vbCrLf & "ms^2", F.lblSUCh2.Text)
               ' Gain hundred is code 2, the 40 dB step.
               Assert.Equal(2, F.cbGainCh2.SelectedIndex)
               Assert.Equal("m/s²", F.cbDUCh2.Text)
               Assert.True(F.cbxHPCh2.Checked)
               Assert.True(F.rbCHOFF2.Checked)
               Assert.True(F.rbIEPEON2.Checked)
               Assert.True(F.rbAlarmOnCh2.Checked)
               Assert.Equal("2.500", F.txtTHCh2.Text)
               Assert.True(F.gbCh2.Enabled)
           End Sub)
        ' Changed behind the program's back, so only the re-read at Revisit can show index 1.
        P.Device.SetGain(10, M208.Gain.ten)
        Revisit()
        Assert.Equal(1, Ui(Function() F.cbGainCh2.SelectedIndex))
        ' Another device's channel node while the tab is shown switches the device.
        Ui(Sub() F.tvDevices.SelectedNode = F.tnDevices.Nodes(0).Nodes(1))
        ' Selecting a device 1 node relabels the group boxes, so CH1 is now channel 01.
        Assert.Equal("Channel 01 - CH1", Ui(Function() F.gbCh1.Text))
    End Sub

    <Theory>
    <InlineData("rbCHOFF4", 0, 17, "0", "Activ", "False")>
    <InlineData("cbGainCh4", 3, 1, "3", "Gain", "3")>
    <InlineData("cbDUCh4", 2, 21, "2", "DisplayUnit", "N")>
    <InlineData("cbxHPCh4", 1, 23, "1", "HighpassActiv", "True")>
    <InlineData("rbIEPEON4", 0, 19, "1", "IEPE", "True")>
    <InlineData("rbAlarmOnCh4", 0, 25, "1", "Relais", "True")>
    Public Sub ChannelSettingIsSentStoredAndShown(ByVal name As String, ByVal value As Integer, ByVal field As Integer, ByVal sent As String, ByVal column As String, ByVal stored As String)
        ' Channel 12 is device 2's local channel 4, matching the ...Ch4 controls in the data.
        P.Reset(12)
        Open(2)
        Dim read As Func(Of Integer) =
            Function()
                Dim c As Control = Ctl(Of Control)(name)
                If TypeOf c Is ComboBox Then Return DirectCast(c, ComboBox).SelectedIndex
                If TypeOf c Is CheckBox Then Return If(DirectCast(c, CheckBox).Checked, 1, 0)
                ' For radio buttons 0 means checked, so value 0 in the data requires the button to
                ' be checked after the revisit.
                Return If(DirectCast(c, RadioButton).Checked, 0, -1)
            End Function
        Dim dialogs As List(Of String) = Dialog(
            Sub()
                Dim c As Control = Ctl(Of Control)(name)
                If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = value
                ' CheckBox has no PerformClick, so its protected OnClick is raised, which toggles
                ' it as a user's click does.
                If TypeOf c Is CheckBox Then Raise(c, "OnClick", EventArgs.Empty)
                If TypeOf c Is RadioButton Then DirectCast(c, RadioButton).PerformClick()
            End Sub)
        Assert.Empty(dialogs)
        ' field is a position in the X answer: cbDUCh4 index 2 must put 2 at position 21 and N in
        ' the table's DisplayUnit column.
        Assert.Equal(sent, P.X(12).Substring(field, 1))
        Assert.Equal(stored, Ui(Function() CStr(Row(12)(column))))
        Revisit()
        Assert.Equal(value, Ui(read))
    End Sub

    <Fact>
    Public Sub ChannelDeviceErrorShowsMessageAndRedrawsTheChannel()
        P.Reset(12)
        Open(2)
        StandIn("stop")
        Try
            Dim dialogs As List(Of String) = Dialog(Sub() F.cbGainCh4.SelectedIndex = 3)
            Assert.Contains(Res.strComPortError, Shown(dialogs))
            ' After the failure the combo shows the channel's gain index 0 again.
            Assert.Equal(0, Ui(Function() F.cbGainCh4.SelectedIndex))
            dialogs = Dialog(Sub() F.rbCHOFF4.PerformClick())
            Assert.Contains(Res.strComPortError, Shown(dialogs))
            Assert.True(Ui(Function() F.rbCHON4.Checked))
        Finally
            StandIn("start")
        End Try
        Assert.Equal("0", P.X(12).Substring(1, 1))
    End Sub

    <Fact>
    Public Sub SensitivityInputRefusesVAndBadEntriesAndSendsTheValue()
        P.Reset(12)
        Open(2)
        Dim click As Action = Sub() Raise(F.txtSenCH4, "OnClick", EventArgs.Empty)
        ' Unit V has no sensitivity, so the click brings only the refusal message.
        Assert.Contains(Res.strChangeSensitivity, Shown(Dialog(click)))
        Ui(Sub() F.cbDUCh4.SelectedIndex = 1)
        Reply("OK", "zehn")
        Dim dialogs As List(Of String) = Dialog(click)
        ' Two dialogs: the input box, then the invalid-value error.
        Assert.Equal(2, dialogs.Count)
        Assert.Contains(Res.strInvalidValueError, dialogs(1))
        Reply("OK", "20000")
        Assert.Contains(Res.strInvalidValueError, Shown(Dialog(click)))
        Assert.Equal("0.1000", P.X(12).Substring(3, 6))
        Reply("OK", "10.5")
        Assert.Single(Dialog(click))
        ' 10.5 is sent as the six characters 10.500, while box and table keep the typed 10.5.
        Assert.Equal("10.500", P.X(12).Substring(3, 6))
        Assert.Equal("10.5", Ui(Function() F.txtSenCH4.Text))
        Assert.Equal("10.5", Ui(Function() CStr(Row(12)("Sensitivity"))))
    End Sub

    <Fact>
    Public Sub ThresholdInputSendsTheValueAndRefusesText()
        P.Reset(12)
        Open(2)
        Dim click As Action = Sub() Raise(F.txtTHCh4, "OnClick", EventArgs.Empty)
        Reply("OK", "2.5")
        Assert.Single(Dialog(click))
        ' 2.5 is sent as the five characters 2.500.
        Assert.Equal("2.500", P.X(12).Substring(27, 5))
        Assert.Equal("2.5", Ui(Function() F.txtTHCh4.Text))
        Assert.Equal("2.5", Ui(Function() CStr(Row(12)("Threshold"))))
        Reply("OK", "hoch")
        Assert.Contains(Res.strInvalidValueError, Shown(Dialog(click)))
        Assert.Equal("2.500", P.X(12).Substring(27, 5))
    End Sub

    ''' <summary>One tick of the refresh timer for local channel n.</summary>
    Private Shared Sub Tick(ByVal n As Byte)
        Ui(Sub()
               ' byCHcount picks the local channel the tick reads; the timer itself stays
               ' disabled.
               F.byCHcount = n
               Raise(F.tDeviceChannelsUpdater, "OnTick", EventArgs.Empty)
           End Sub)
    End Sub

    <Fact>
    Public Sub TimerShowsValueUnitAlarmColourAndSaturation()
        ' Both channels are reset first so earlier tests leave no state behind.
        P.Reset(11)
        P.Reset(12)
        P.Device.SetChannelDisplayUnit(11, M208.DisplayUnit.acceleration)
        P.Device.SetGain(11, M208.Gain.ten)
        P.Device.SetAlarmRelay(11, M208.Switch.ON)
        P.Device.SetMeasurement(12, M208.Switch.off)
        Open(2)
        Tick(3)
        Ui(Sub()
               ' Channel 11 at gain code 1 reads 0.125 * 11 * 10 = 13.75, sent as 13.75 m/s^ and
               ' shown with ², padded to 16 characters; alarm on with threshold 5 below 13.75
               ' gives red.
               Assert.Equal("13.75 m/s²      ", F.txtVCh3.Text)
               Assert.Equal(Color.Red, F.txtVCh3.ForeColor)
               ' Bar: 10 * local channel 3 + 20 * gain 1 = 50.
               Assert.Equal(50, F.sbCh3.Momentanwert)
               Assert.Equal(Res.strSaturation & "50%", F.ttSaturation.GetToolTip(F.sbCh3))
           End Sub)
        Tick(4)
        Ui(Sub()
               Assert.Equal("OFF", F.txtVCh4.Text)
               Assert.Equal(0, F.sbCh4.Momentanwert)
               Assert.Equal(Res.strSaturation & "0%", F.ttSaturation.GetToolTip(F.sbCh4))
               Assert.Equal(Color.DarkRed, F.txtVCh3.ForeColor)
           End Sub)
        P.Device.SetAlarmThreshold(11, 20)
        ' Revisit makes the program read the new threshold 20, above 13.75, so the value turns
        ' green.
        Revisit()
        Tick(3)
        Assert.Equal(Color.LimeGreen, Ui(Function() F.txtVCh3.ForeColor))
        ' a shorted IEPE sensor line stays red while the alarm is on
        StandInWith("M208_SHORTED", "11")
        Try
            P.Device.SetIEPE(11, M208.Switch.ON)
            Tick(3)
            Assert.Equal("! IEPE SHORT !|Red", Ui(Function() F.txtVCh3.Text & "|" & F.txtVCh3.ForeColor.Name))
        Finally
            ' Restarted without the fault for later tests.
            StandIn("start")
        End Try
    End Sub

    <Fact>
    Public Sub F9toF12CopyChannel1ToTheOthers()
        ' Device 1's other channels get the opposite of channel 1's values so every copy shows;
        ' adding them to Touched makes Dispose reset them.
        For channel As Byte = 2 To 8
            P.Touched.Add(channel)
            P.Device.SetMeasurement(channel, M208.Switch.ON)
            P.Device.SetGain(channel, M208.Gain.one)
            P.Device.SetIEPE(channel, M208.Switch.off)
            P.Device.SetAlarmRelay(channel, M208.Switch.off)
        Next
        P.Reset(1)
        P.Device.SetMeasurement(1, M208.Switch.off)
        P.Device.SetGain(1, M208.Gain.hundred)
        P.Device.SetIEPE(1, M208.Switch.ON)
        P.Device.SetAlarmRelay(1, M208.Switch.ON)
        Open(1)
        For Each key As Keys In {Keys.F9, Keys.F10, Keys.F11, Keys.F12}
            ' Each key must act without any dialog.
            Assert.Empty(Dialog(Sub() Raise(F, "OnKeyDown", New KeyEventArgs(key))))
        Next
        For channel As Byte = 2 To 8
            Dim xs As String = P.X(channel)
            ' Positions 17, 1, 19, 25: measurement off, gain code 2, IEPE on, alarm on, as channel
            ' 1 holds.
            Assert.Equal("0 2 1 1", String.Join(" ", xs(17), xs(1), xs(19), xs(25)))
        Next
        Ui(Sub()
               Assert.True(F.rbCHOFF8.Checked)
               Assert.Equal(2, F.cbGainCh8.SelectedIndex)
               Assert.True(F.rbIEPEON8.Checked)
               Assert.True(F.rbAlarmOnCh8.Checked)
           End Sub)
    End Sub

    ''' <summary>A click on the Channels grid (tab 3) at a channel's row; the refresh timer stays off.</summary>
    Private Shared Function GridClick(ByVal channel As Integer, ByVal column As Integer) As List(Of String)
        Return Dialog(Sub()
                          ' Tab index 2 holds the Channels grid.
                          F.tcFormMain.SelectedIndex = 2
                          ' Rows are found by the channel number in column 0, not by position;
                          ' First throws when the channel has no row.
                          Dim r As Integer = F.dgvChannels.Rows.Cast(Of DataGridViewRow).First(Function(gr) CInt(gr.Cells(0).Value) = channel).Index
                          F.dgvChannels.CurrentCell = F.dgvChannels(column, r)
                          Raise(F.dgvChannels, "OnCellClick", New DataGridViewCellEventArgs(column, r))
                          ' Switched off after the click, since the tab change may start it again.
                          F.tDeviceChannelsUpdater.Enabled = False
                      End Sub)
    End Function

    <Theory>
    <InlineData(3, 17, "0")>
    <InlineData(6, 23, "1")>
    <InlineData(12, 25, "1")>
    <InlineData(14, 19, "1")>
    Public Sub GridToggleColumnsSwitchTheChannel(ByVal column As Integer, ByVal field As Integer, ByVal sent As String)
        ' From the reset state each click flips a default: measurement on to off, the others off
        ' to on.
        P.Reset(16)
        Open(2)
        Assert.Empty(GridClick(16, column))
        ' For example column 6 must put 1 at position 23, the high-pass flag.
        Assert.Equal(sent, P.X(16).Substring(field, 1))
        Assert.Equal(sent = "1", Ui(Function() CBool(F.dgvChannels.CurrentRow.Cells(column).Value)))
    End Sub

    <Fact>
    Public Sub GridInputColumnsAskForSensitivityAndThreshold()
        P.Reset(13)
        Open(2)
        ' Column 8 is the sensitivity; under unit V it gives only the refusal message.
        Assert.Contains(Res.strChangeSensitivity, Shown(GridClick(13, 8)))
        P.Device.SetChannelDisplayUnit(13, M208.DisplayUnit.force)
        Open(2)
        Reply("OK", "2")
        Assert.Single(GridClick(13, 8))
        ' 2 goes out as 02.000, six characters.
        Assert.Equal("02.000", P.X(13).Substring(3, 6))
        Reply("OK", "7.5")
        ' Column 13 is the threshold.
        Assert.Single(GridClick(13, 13))
        Assert.Equal("7.500", P.X(13).Substring(27, 5))
        Assert.Equal("7.5", Ui(Function() CStr(Row(13)("Threshold"))))
    End Sub

    <Fact>
    Public Sub GridColumnsLeadToTheirControlsAndDisplayMode()
        P.Reset(13)
        Open(2)
        ' True when the mouse pointer lies inside the control, i.e. the program moved it there.
        Dim pointsAt As Func(Of Control, Boolean) = Function(c) c.RectangleToScreen(c.ClientRectangle).Contains(Cursor.Position)
        GridClick(13, 1)
        Assert.Equal(0, Ui(Function() F.tcFormMain.SelectedIndex))
        GridClick(13, 2)
        Assert.True(Ui(Function() F.tcFormMain.SelectedIndex = 0 AndAlso pointsAt(F.btnChangeName)))
        GridClick(13, 7)
        Assert.True(Ui(Function() F.tcFormMain.SelectedIndex = 1 AndAlso pointsAt(F.cbGainCh5)))
        GridClick(13, 11)
        Assert.True(Ui(Function() F.tcFormMain.SelectedIndex = 1 AndAlso pointsAt(F.cbDUCh5)))
        Dim modus As Func(Of String) = Function()
                                           Dim y() As String = {}
                                           ' Device values are read at 8d, so channel 16 for
                                           ' device 2; element 3 is the display mode.
                                           P.Device.GetDeviceParams(16, y)
                                           Return y(3)
                                       End Function
        ' The cell shows the mode the table holds; a click asks the device for the other one.
        Dim before As String = Ui(Function() CStr(Row(13)("DisplayModus")))
        GridClick(13, 10)
        Assert.Equal(If(before = "RMS", "PEAK", "RMS"), modus())
        ' A second click switches back, leaving the mode as the test found it.
        GridClick(13, 10)
        Assert.Equal(before, modus())
    End Sub

    <Fact>
    Public Sub GridOfALockedDeviceSendsNothing()
        P.Reset(13)
        Ui(Sub()
               F.tvDevices.SelectedNode = F.tnDevices
               F.tvDevices.SelectedNode = F.tnDevices.Nodes(1)
               ' Lock all is set on device 2's node before its channel tab is opened.
               F.rbLockall.PerformClick()
           End Sub)
        Try
            Open(2)
            Assert.False(Ui(Function() F.gbCh5.Enabled))
            ' Column 3 would switch measurement; a locked device gets nothing sent and shows no
            ' dialog.
            Assert.Empty(GridClick(13, 3))
            Assert.Equal(0, Ui(Function() F.tcFormMain.SelectedIndex))
            ' Measurement code still 1.
            Assert.Equal("1", P.X(13).Substring(17, 1))
        Finally
            ' Unlocked in Finally so later tests can change device 2.
            Ui(Sub()
                   F.tvDevices.SelectedNode = F.tnDevices
                   F.tvDevices.SelectedNode = F.tnDevices.Nodes(1)
                   F.rbUnlockall.PerformClick()
               End Sub)
        End Try
    End Sub
End Class
