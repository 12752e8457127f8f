Imports System.IO
Imports M208Libary
Imports System.Reflection
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The AppStarting cursor is reset to Default only at the end of a successful load.
            Cursor = Cursors.AppStarting
            'Set Icon of program and Display it in Notifytray
            With niMain
                ' The tray icon becomes visible before the splash screen so it is present during
                ' startup.
                .Icon = My.Resources.m208a
                .Text = "M208 Control Center"
                .Visible = True
            End With
            frmHello.Show()
            ' Lets the splash screen and tray icon paint before the blocking work that follows.
            ' Without it they stay blank until loading ends.
            Application.DoEvents()
            'Show Hello screen
            Threading.Thread.Sleep(500)
            'Indication of the programmversion and product version of the m208lib
            'Getting extracted from the Resources.Version of the m208lib
            Dim Pos As Integer = My.Resources.Version.IndexOf("[")
            ' Takes the text between the first "[" and the first "]" of the version resource. For
            ' example, "M[4.1]" gives Pos = 1 and "]" at 5, so Substring(2, 3) returns "4.1". If
            ' "]" is missing, the length goes negative and the exception ends startup through the
            ' Catch below.
            GlobalerCode.strProgrammversion = My.Resources.Version.Substring(Pos + 1, My.Resources.Version.IndexOf("]") - Pos - 1)
            'Write the Text of this form including Programmversion and Product Version
            Text = "M208 Control Center" & " - " & GlobalerCode.strProgrammversion & " - " & GlobalerCode.strProductversion & " Control"
            Icon = My.Resources.m208a
            'Creating the Settings.ini at first startup
            GlobalerCode.MakeTables()
            'Set Values and addapt
            tnDevices.Text = My.Resources.strDevice
            ' The node's Name serves as its key in the TreeNodeCollection, so it matches the text
            ' for lookups.
            tnDevices.Name = My.Resources.strDevice
            'Add a new Node to the Treeview tvDevices
            tvDevices.Nodes.Add(tnDevices)
            'Enable the SatuartionBar
            ProcessControls(Controls)
            'Select Command to LockAll at Startup
            rbLockall.Select()
            'Load a Defined Maximum Channel On the Box
            cbChNbr.SelectedIndex = 0
            'Switch off the program Messages and Settings changes
            GlobalerCode.bSet = False
            'Loaded the old Settings Ini File - can be selected W98 Compatible or pure XP Settings
            GlobalerCode.ClearChannels(Me.tpDeviceChannels.Controls)
            ' The saved settings are loaded while bSet is False, so the control changes the load
            ' makes are not treated as user changes. bSet must be switched back on only after this
            ' block.
            If GlobalerCode.LoadIni Then
                ' The Load button's handler does the actual loading, so startup and a manual load
                ' follow the same path.
                Me.btnLoad.PerformClick()
            End If
            'Switch on the program Messages and Settings changes
            GlobalerCode.bSet = True
            'Add Help Path to the Help Provider
            Dim strAssemblyLocation = Assembly.GetExecutingAssembly.Location
            Dim strPath = Path.GetDirectoryName(strAssemblyLocation)
            ' GetDirectoryName returns the folder without a trailing separator, so the resource
            ' string has to supply the leading one.
            hpMain.HelpNamespace = strPath & My.Resources.strHelpProvider
            'Closing the HelloScreen
            frmHello.pbHello.Value = frmHello.pbHello.Maximum
            frmHello.Refresh()
            Threading.Thread.Sleep(500)
            frmHello.Close()
            ' The temperature timer starts only after tables, devices and settings are ready. If
            ' anything above throws, it stays off.
            tTempWatcher.Enabled = True
            Refresh()
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Any startup failure, including the version parsing and the ini load, ends here and
            ' closes this form.
            MessageBox.Show(My.Resources.strGlobalError & vbNewLine & ex.Message, "M208 Control Center", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Closing the Form and exit Program
            Close()
        End Try
    End Sub
End Class
