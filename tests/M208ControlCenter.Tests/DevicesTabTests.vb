Imports System.IO
Imports System.Reflection
Imports M208ControlCenter

''' <summary>Starts the program once for the Devices tab tests and ends it after them.</summary>
Public Class DevicesProgram
    Implements IDisposable

    Public Sub New()
        Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
    End Sub
End Class

''' <summary>
''' The Devices tab of the default frmMain against the device stand-in on $M208_PORT. Every test
''' begins with both stand-in devices (123456, 234567) loaded and device 1 shown.
''' </summary>
<Collection("Program")>
Public Class DevicesTabTests
    Implements IClassFixture(Of DevicesProgram)

    Private ReadOnly Port As String = Environment.GetEnvironmentVariable("M208_PORT")

    Public Sub New(ByVal program As DevicesProgram)
        If Not Running Then Start()
        If Ui(Function() GlobalerCode.strComPort) <> Port Then ChoosePort()
        Assert.Contains("M208 devices found: 2.", Shown(Sub() F.btnLoad.PerformClick()))
    End Sub

    <Fact>
    Public Sub LoadFillsEverythingClearEmptiesIt()
        ' Clear by F7: tables, tree, serial list and port are emptied
        Ui(Sub() F.tvDevices.SelectedNode = F.tnDevices.Nodes(1))
        Key(Keys.F7)
        Assert.Equal("0|0|0|0|0", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.dgvChannels.Rows.Count & "|" & F.dgvCalData.Rows.Count & "|" & F.tnDevices.Nodes.Count & "|" & F.cbSerNo.Items.Count))
        Assert.False(Ui(Function() F.btnClear.Enabled Or F.btnRefresh.Enabled Or F.btnCheckTeds.Enabled Or F.gbKeylock.Enabled))
        Assert.Equal("", Ui(Function() F.txtComPort.Text & F.txtNBR.Text & F.txtName.Text))
        ' the root node loads while the list is empty: without a port it warns and opens Settings
        Assert.Contains("No COM port is set", Shown(Sub() F.tvDevices.SelectedNode = F.tnDevices))
        Assert.True(Ui(Function() M208ControlCenter.My.MyProject.Forms.frmEinstellungen.Visible))
        ChoosePort()
        Assert.Contains("M208 devices found: 2.", Shown(Sub() Key(Keys.F5)))
        Assert.Equal({"123456", "234567"}, Ui(Function() F.cbSerNo.Items.Cast(Of String).ToArray()))
        Assert.Equal({"M208 #123456 ID1", "M208 #234567 ID2"}, Ui(Function() F.tnDevices.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()))
        Assert.Equal("Channel 09 (CH1)|Channel 16 (CH8)", Ui(Function() F.tnDevices.Nodes(1).Nodes(0).Text & "|" & F.tnDevices.Nodes(1).Nodes(7).Text))
        Assert.Equal("2|16|6", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.dgvChannels.Rows.Count & "|" & F.dgvCalData.Rows.Count))
        Assert.Equal("M208 DEVICE 2|RMS|False|True|5|10|ON|26", Ui(Function() Row(1, 2, 5, 6, 7, 8, 9, 10, 12).Trim()))
        Assert.Equal("9|234567|True|0|0.1000|V|False|5.000|False", Ui(Function() Cells(F.dgvChannels, 8, 0, 1, 3, 7, 8, 11, 12, 13, 14)))
        Assert.Equal("Correction value 20dB|+1.100|+1.170", Ui(Function() Cells(F.dgvCalData, 1, 0, 1, 8)))
        Assert.Equal("1|M208 DEVICE 1|123456|25°C|" & Port, Ui(Function() F.txtNBR.Text & "|" & F.txtName.Text.Trim() & "|" & F.cbSerNo.Text & "|" & F.txtTemp.Text & "|" & F.txtComPort.Text))
        Assert.True(Ui(Function() F.btnClear.Enabled And F.btnRefresh.Enabled And F.btnCheckTeds.Enabled And F.gbKeylock.Enabled))
        ' a search while device 1 is still listed reads it again and adds the new device after it
        StandIn("start", "123456")
        Try
            Assert.Contains("M208 devices found: 1.", Shown(Sub() Key(Keys.F5)))
        Finally
            StandIn("start")
        End Try
        Dim search As MethodInfo = GetType(frmMain).GetMethod("SearchDevices", BindingFlags.Instance Or BindingFlags.NonPublic)
        Assert.Contains("M208 devices found: 2.", Shown(Sub() search.Invoke(F, New Object() {Port, GlobalerCode.intBaudrate})))
        Assert.Equal("2|16|2", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.dgvChannels.Rows.Count & "|" & F.tnDevices.Nodes.Count))
        ' Clear by its button
        Ui(Sub() F.btnClear.PerformClick())
        Assert.Equal("0|0|", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.tnDevices.Nodes.Count & "|" & F.txtComPort.Text))
    End Sub

    <Fact>
    Public Sub RefreshRereadsTheDeviceAndDropsAnotherOne()
        ' a change made on the device itself shows after F6
        Ui(Sub() F.cbSerNo.SelectedIndex = 1)
        Assert.Equal(0, Library().SetKeylock(16, M208Libary.M208.Switch.ON))
        Key(Keys.F6)
        Assert.True(Ui(Function() F.txtNBR.Text = "2" And F.rbKLon.Checked And Row(1, 0, 6) = "2|True"))
        ' another device at ID 1: message, its row, channels and node go, the program stays
        StandIn("start", "345678", "234567")
        Try
            Ui(Sub() F.cbSerNo.SelectedIndex = 0)
            Assert.Contains("Another device answers at this ID.", Shown(Sub() F.btnRefresh.PerformClick()))
            Assert.True(Running)
            Assert.Equal("2|234567", Ui(Function() Row(0, 0, 1)))
            Assert.Equal("1|8|9", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.dgvChannels.Rows.Count & "|" & Cells(F.dgvChannels, 0, 0)))
            Assert.Equal({"M208 #234567 ID2"}, Ui(Function() F.tnDevices.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()))
            ' its serial leaves the list and the panel shows the remaining device, which refreshes
            Assert.Equal("234567|2", Ui(Function() String.Join(",", F.cbSerNo.Items.Cast(Of String)) & "|" & F.txtNBR.Text))
            Assert.Equal("", Shown(Sub() F.btnRefresh.PerformClick()))
            ' with no device left, all is cleared
            StandIn("start", "345678", "456789")
            Assert.Contains("Another device answers at this ID.", Shown(Sub() F.btnRefresh.PerformClick()))
            Assert.Equal("0|0|0|", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.tnDevices.Nodes.Count & "|" & F.cbSerNo.Items.Count & "|" & F.txtNBR.Text))
            Assert.True(Running)
        Finally
            StandIn("start")
        End Try
    End Sub

    <Fact>
    Public Sub LoadTedsFillsTheTedsColumns()
        Assert.Contains("TEDS sensors found: 4.", Shown(Sub() Key(Keys.F8)))
        Assert.Equal("00042|01232|A|07|12345602|Y|0002|ACCEL SENSOR|2D12345602000000|00001000250B123456000200CC",
                     Ui(Function() Cells(F.dgvChannels, 1, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24)))
        Assert.Equal("-|-", Ui(Function() Cells(F.dgvChannels, 2, 15) & "|" & Cells(F.dgvChannels, 15, 15)))
        Assert.Equal("0010", Ui(Function() Cells(F.dgvChannels, 9, 21)))
    End Sub

    <Fact>
    Public Sub DeviceSettingsAreSentAndShown()
        Ui(Sub() F.rbPEAK.Checked = True)
        Assert.Equal("PEAK|PEAK|PEAK", Ui(Function() Row(0, 5) & "|" & Cells(F.dgvChannels, 7, 10)) & "|" & Reported(1)(3))
        Ui(Sub() F.rbKLon.Checked = True)
        Ui(Sub() F.rbBeepoff.Checked = True)
        Assert.Equal("True|False|1|0", Ui(Function() Row(0, 6, 7)) & "|" & Reported(1)(2) & "|" & Reported(1)(5))
        ' alternating display stops at the channel picked, and runs again
        Ui(Sub() F.cbChNbr.SelectedIndex = 2)
        Assert.Equal("3|True|False|3", Ui(Function() Row(0, 10) & "|" & F.rbADoff.Checked & "|" & F.cbChNbr.Enabled) & "|" & Reported(1)(4))
        Ui(Sub() F.rbADon.Checked = True)
        Assert.Equal("ON|True|ON", Ui(Function() Row(0, 10) & "|" & F.cbChNbr.Enabled) & "|" & Reported(1)(4))
        ' overload limits: sensor 7, output 3, and back to 5 and 10 ("off" is sent as 0)
        Ui(Sub() F.cbOLSensor.SelectedIndex = 4)
        Ui(Sub() F.cbOLOutput.SelectedIndex = 0)
        Assert.Equal("7|3|7|3", Ui(Function() Row(0, 8, 9)) & "|" & Reported(1)(6) & "|" & Reported(1)(7))
        Ui(Sub() F.cbOLSensor.SelectedIndex = 2)
        Ui(Sub() F.cbOLOutput.SelectedIndex = 7)
        Assert.Equal("5|10|5|10", Ui(Function() Row(0, 8, 9)) & "|" & Reported(1)(6) & "|" & Reported(1)(7))
        ' lock all only locks the controls of this device
        Ui(Sub() F.rbLockall.Checked = True)
        Assert.Equal("True|False|False", Ui(Function() Row(0, 13) & "|" & F.gbDisplayModus.Enabled & "|" & F.btnChangeName.Enabled))
        Ui(Sub() F.rbUnlockall.Checked = True)
        Assert.Equal("False|True", Ui(Function() Row(0, 13) & "|" & F.gbDisplayModus.Enabled))
        Ui(Sub() F.rbRMS.Checked = True)
        Ui(Sub() F.rbKLoff.Checked = True)
        Ui(Sub() F.rbBeepon.Checked = True)
        Assert.Equal("RMS|False|True|RMS|0|1", Ui(Function() Row(0, 5, 6, 7)) & "|" & Reported(1)(3) & "|" & Reported(1)(2) & "|" & Reported(1)(5))
    End Sub

    <Fact>
    Public Sub RenameTakesTheCleanedNameAndCancelOrEmptyKeepIt()
        Reply("OK", "Rig-1b")
        Ui(Sub() F.btnChangeName.PerformClick())
        Assert.Equal("RIG 1B|RIG 1B|RIG 1B", Ui(Function() F.txtName.Text & "|" & Row(0, 2)) & "|" & Reported(1)(0).Trim())
        Reply("Cancel")
        Assert.Contains("Enter the new device name", Shown(Sub() Click(F.txtName)))
        Reply("OK", "")
        Ui(Sub() Click(F.txtName))
        Assert.Equal("RIG 1B|RIG 1B", Ui(Function() F.txtName.Text) & "|" & Reported(1)(0).Trim())
        Reply("OK", "M208 DEVICE 1")
        Ui(Sub() F.btnChangeName.PerformClick())
        Assert.Equal("M208 DEVICE 1", Reported(1)(0).Trim())
    End Sub

    <Fact>
    Public Sub TemperatureIsReadAndColouredByTheLimits()
        Ui(Sub() Click(F.txtTemp))
        Assert.Equal("25°C|25|Control", Ui(Function() F.txtTemp.Text & "|" & Row(0, 12) & "|" & F.txtTemp.BackColor.Name))
        Dim settings As frmEinstellungen = Nothing
        Ui(Sub() F.SettingsToolStripMenuItem1.PerformClick())
        Ui(Sub() settings = M208ControlCenter.My.MyProject.Forms.frmEinstellungen)
        Try
            Ui(Sub() settings.rbTMON.Checked = True)
            Ui(Sub() Click(F.txtTemp))
            Assert.Equal("LimeGreen|LimeGreen", Ui(Function() F.txtTemp.BackColor.Name & "|" & F.tnDevices.Nodes(0).BackColor.Name))
            Reply("OK", "20")
            Ui(Sub() Click(settings.txtULTemp))
            Ui(Sub() Click(F.txtTemp))
            Assert.Equal("Red|Red", Ui(Function() F.txtTemp.BackColor.Name & "|" & F.tnDevices.Nodes(0).BackColor.Name))
        Finally
            Reply("OK", "40")
            Ui(Sub() Click(settings.txtULTemp))
            Ui(Sub() settings.rbTMOFF.Checked = True)
            Ui(Sub() settings.btnClose.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub TheShownDeviceIsPickedByListTreeAndGrid()
        Ui(Sub() F.cbSerNo.SelectedIndex = 1)
        Assert.Equal("2|M208 DEVICE 2|26°C", Ui(Function() F.txtNBR.Text & "|" & F.txtName.Text.Trim() & "|" & F.txtTemp.Text))
        Ui(Sub() F.tvDevices.SelectedNode = F.tnDevices.Nodes(0))
        Assert.Equal("1", Ui(Function() F.txtNBR.Text))
        CellClick(0, 1)
        Assert.Equal("2", Ui(Function() F.txtNBR.Text))
        ' the name cell renames the clicked device (Cancel here)
        Reply("Cancel")
        Assert.Contains("Enter the new device name", Shown(Sub() CellClick(2, 0)))
        Assert.Equal("1|M208 DEVICE 1", Ui(Function() F.txtNBR.Text & "|" & Row(0, 2)))
        ' the toggles show the clicked device and switch it: display mode, key lock, beeper
        CellClick(5, 1)
        CellClick(6, 1)
        CellClick(7, 1)
        Assert.Equal("2|PEAK|True|False|PEAK|1|0", Ui(Function() F.txtNBR.Text & "|" & Row(1, 5, 6, 7)) & "|" & Reported(2)(3) & "|" & Reported(2)(2) & "|" & Reported(2)(5))
        CellClick(5, 1)
        CellClick(6, 1)
        CellClick(7, 1)
        Assert.Equal("RMS|False|True|RMS|0|1", Ui(Function() Row(1, 5, 6, 7)) & "|" & Reported(2)(3) & "|" & Reported(2)(2) & "|" & Reported(2)(5))
        ' the temperature cell reads the device again
        Ui(Sub() GlobalerCode.dtDevices.Rows(0)("Temperature") = 0)
        CellClick(12, 0)
        Assert.Equal("1|25°C|25", Ui(Function() F.txtNBR.Text & "|" & F.txtTemp.Text & "|" & Row(0, 12)))
        ' lock all: the shown device by its buttons, another one only in the table
        CellClick(13, 0)
        Assert.Equal("True|True|False", Ui(Function() Row(0, 13) & "|" & F.rbLockall.Checked & "|" & F.gbKeylock.Enabled))
        CellClick(13, 1)
        Assert.Equal("1|True", Ui(Function() F.txtNBR.Text & "|" & Row(1, 13)))
    End Sub

    <Fact>
    Public Sub DeviceErrorsShowTheirMessageAndRollBack()
        ' busy when the settings are read back after the shown channel changed: 7, the window stays
        StandInWith("M208_BUSY", "Y")
        Try
            Assert.Contains("The M208 is busy. Please try again.", Shown(Sub() F.cbChNbr.SelectedIndex = 2))
            Assert.True(Running)
            Ui(Sub() F.cbChNbr.SelectedIndex = 0)
            StandIn("stop")
            ' port gone: 2, and every control goes back to what the device had
            Dim errors As String = Shown(Sub()
                                            F.rbPEAK.Checked = True
                                            F.rbKLon.Checked = True
                                            F.rbBeepoff.Checked = True
                                            F.cbOLSensor.SelectedIndex = 0
                                            Reply("OK", "NEW")
                                            F.btnChangeName.PerformClick()
                                        End Sub)
            Assert.Equal(5, Split(errors, "COM port error: the port cannot be opened.").Length - 1)
            Assert.Equal("RMS|False|True|5|M208 DEVICE 1", Ui(Function() Row(0, 5, 6, 7, 8, 2).Trim()))
            Assert.True(Ui(Function() F.rbRMS.Checked And F.rbKLoff.Checked And F.rbBeepon.Checked And F.cbOLSensor.SelectedIndex = 2))
            ' device 2 gone: no answer, 4; with one device found, device 2 is an invalid channel, 3
            StandIn("start", "123456")
            Ui(Sub() F.cbSerNo.SelectedIndex = 1)
            Assert.Contains("The M208 does not answer (timeout).", Shown(Sub() F.rbADoff.Checked = True))
            Assert.True(Ui(Function() F.rbADon.Checked And F.cbChNbr.Enabled))
            Ui(Sub() F.cbSerNo.SelectedIndex = 0)
            Key(Keys.F6)
            Ui(Sub() F.cbSerNo.SelectedIndex = 1)
            Assert.Contains("Invalid channel number.", Shown(Sub() Click(F.txtTemp)))
            ' Load with no device answering: "not found", and the old list is cleared
            StandIn("stop")
            Assert.Contains("No M208 found.", Shown(Sub() Key(Keys.F5)))
            Assert.Equal("0|0", Ui(Function() F.dgvDevices.Rows.Count & "|" & F.tnDevices.Nodes.Count))
        Finally
            StandIn("start")
        End Try
        ' the other codes have their own messages
        Dim messages As String = Shown(Sub()
                                           For code As Byte = 1 To 8
                                               GlobalerCode.ShowFehler(code)
                                           Next
                                       End Sub)
        For Each text As String In {"An error occurred.", "Invalid value.", "TEDS error.", "The M208 is busy. Please try again."}
            Assert.Contains(text, messages)
        Next
        Assert.Equal(8, Split(messages, "M208 Control Center").Length - 1)
    End Sub

    ' ---- helpers ----

    ''' <summary>Chooses the stand-in's port in the Settings dialog, as the user does.</summary>
    Private Sub ChoosePort()
        Ui(Sub() F.SettingsToolStripMenuItem1.PerformClick())
        Ui(Sub()
               M208ControlCenter.My.MyProject.Forms.frmEinstellungen.cbComPort.SelectedItem = Port
               M208ControlCenter.My.MyProject.Forms.frmEinstellungen.btnClose.PerformClick()
           End Sub)
    End Sub

    Private Function Shown(ByVal action As Action) As String
        Return String.Join(" | ", Dialog(action))
    End Function

    ''' <summary>Cells of grid row r, joined by "|" (only inside Ui).</summary>
    Private Function Cells(ByVal grid As DataGridView, ByVal r As Integer, ByVal ParamArray columns() As Integer) As String
        Return String.Join("|", From c In columns Select CStr(grid(c, r).Value).Trim())
    End Function

    Private Function Row(ByVal r As Integer, ByVal ParamArray columns() As Integer) As String
        Return Cells(F.dgvDevices, r, columns)
    End Function

    ''' <summary>Raises a protected On... method, as the control does on a user's click or key.</summary>
    Private Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Private Sub Click(ByVal ctl As Control)
        Raise(ctl, "OnClick", EventArgs.Empty)
    End Sub

    Private Sub Key(ByVal k As Keys)
        Ui(Sub() Raise(F, "OnKeyDown", New KeyEventArgs(k)))
    End Sub

    Private Sub CellClick(ByVal col As Integer, ByVal r As Integer)
        Ui(Sub()
               F.dgvDevices.CurrentCell = F.dgvDevices(col, r)
               Raise(F.dgvDevices, "OnCellClick", New DataGridViewCellEventArgs(col, r))
           End Sub)
    End Sub

    ''' <summary>A second library on the same port, to read what the stand-in now holds.</summary>
    Private Function Library() As M208Libary.M208
        Dim m208 As New M208Libary.M208 With {.byMaxChannel = 64}
        m208.SetComPort(Port, 57600)
        Return m208
    End Function

    Private Function Reported(ByVal d As Integer) As String()
        Dim values() As String = {}
        Assert.Equal(0, Library().GetDeviceParams(CByte(8 * d), values))
        Return values
    End Function
End Class
