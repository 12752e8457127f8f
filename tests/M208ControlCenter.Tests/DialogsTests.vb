Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports M208ControlCenter.My.Resources

''' <summary>Help, manual, About, version window and licence dialog.</summary>
<Collection("Program")>
Public Class DialogsTests

    ''' <summary>The program's default forms (use only inside Ui).</summary>
    Friend Shared Function Forms() As M208ControlCenter.My.MyProject.MyForms
        ' My.Forms keeps its default instances per thread, so this is only the program's set of
        ' forms when it is called inside Ui on the program's UI thread; each restart in Start runs
        ' a new UI thread with new default forms.
        Return M208ControlCenter.My.MyProject.Forms
    End Function

    ''' <summary>A click on a control that has no PerformClick (label, text box).</summary>
    Friend Shared Sub Click(ByVal ctl As Object)
        ' Labels and text boxes lack PerformClick, so the protected OnClick(EventArgs) is found by
        ' its exact signature and invoked with EventArgs.Empty, which raises the control's Click
        ' handlers as a user's click would.
        ctl.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {GetType(EventArgs)}, Nothing).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>A key pressed on the main window (KeyPreview).</summary>
    Friend Shared Sub Press(ByVal key As Keys)
        ' OnKeyDown is protected on Control, so it is invoked by reflection on the main form; F is
        ' a default form, so this must run inside Ui, as the licence test does.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(F, New Object() {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Starts the program on the settings file's template.</summary>
    Friend Shared Sub FreshStart()
        ' Without the settings file the program builds a new one from its template, and Start
        ' resets the program's module state, so each test begins from the same settings.
        If File.Exists(IniFile) Then File.Delete(IniFile)
        Start()
    End Sub

    <Fact>
    Public Sub HelpAndManualHandShippedFilesToTheSystem()
        ' Mono opens no document (mono-notes.md): Process.Start says "Access denied" for a file that
        ' exists ("Cannot find the specified file" otherwise); the handler shows that and closes.
        Dim exeDir As String = Path.GetDirectoryName(GetType(M208ControlCenter.frmMain).Assembly.Location)
        ' The paths are joined with &, not Path.Combine, so these resource strings must begin with
        ' a path separator for the files to be found.
        Assert.True(File.Exists(exeDir & Resources.strManual))
        ' The menu items are fetched through lambdas because FreshStart creates new default forms
        ' on each pass; an item taken before the restart would belong to the closed window.
        For Each item As Func(Of ToolStripMenuItem) In New Func(Of ToolStripMenuItem)() {Function() F.HelpToolStripMenuItem, Function() F.M208ManualToolStripMenuItem}
            FreshStart()
            Try
                Dim helpFile As String = Ui(Function() F.hpMain.HelpNamespace)
                Assert.Equal(exeDir & Resources.strHelpProvider, helpFile)
                Assert.True(File.Exists(helpFile))
                ' Dialog returns only the texts of dialogs answered during this click, and Single
                ' fails unless exactly one message box appeared.
                Dim shown As List(Of String) = Dialog(Sub() item().PerformClick())
                Assert.Contains("Access denied", shown.Single())
                ' The handler shows its message and then closes the program, so the UI thread has
                ' to end before Stop, which then only joins it.
                WaitFor(Function() Not Running, "the window to close")
            Finally
                [Stop]()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub AboutShowsTitleVersionCopyrightLicenceAndOpensVersionAndLicence()
        FreshStart()
        Try
            Ui(Sub() F.AboutToolStripMenuItem.PerformClick())
            Assert.Equal(New String() {"About M208ControlCenter", "Copyright © Belvora Radebeul", "Version: 1.0.0.0", "Software license: Basic"},
                         Ui(Function() New String() {Forms.frmAbout.Text, Forms.frmAbout.LabelCopyright.Text, Forms.frmAbout.LabelVersion.Text, Forms.frmAbout.lblLizenz.Text}))
            ' Clicking the version label opens the version window and clicking the licence label
            ' opens the licence window, each checked through its Visible flag.
            Ui(Sub() Click(Forms.frmAbout.LabelVersion))
            Assert.True(Ui(Function() Forms.Versionsanzeige.Visible))
            Ui(Sub() Click(Forms.frmAbout.lblLizenz))
            Assert.True(Ui(Function() Forms.frmProgrammlizenz.Visible))
        Finally
            [Stop]()
        End Try
    End Sub

    <Fact>
    Public Sub VersionWindowShowsTheVersionHistory()
        FreshStart()
        Try
            Ui(Sub() F.VersionToolStripMenuItem.PerformClick())
            Assert.Equal("Version history M208 Control Center", Ui(Function() Forms.Versionsanzeige.Text))
            Dim text As String = Ui(Function() Forms.Versionsanzeige.txtVersion.Text)
            Assert.StartsWith("Aktuelle Programmversion:" & vbCrLf & "1.0" & vbCrLf, text)
            Assert.Contains("[1.0] First release", text)
        Finally
            [Stop]()
        End Try
    End Sub

    <Fact>
    Public Sub LicenceShowsBasicAndAWrongKeyFileKeepsBasic()
        Dim keyFile As String = Path.Combine(WorkDir, "KEYA_1234567.mlf")
        FreshStart()
        Try
            Ui(Sub() F.ProductKeyToolStripMenuItem1.PerformClick())
            Ui(Sub() Forms.frmProgrammlizenz.btnClose.PerformClick())
            ' The licence window is opened from the menu and closed, and F4 is then pressed on the
            ' main window before its labels are read.
            Ui(Sub() Press(Keys.F4))
            Assert.Equal(New String() {"Software license: Basic", "Any Device"}, Ui(Function() New String() {Forms.frmProgrammlizenz.lblProductversion.Text, Forms.frmProgrammlizenz.lblAD.Text}))
            File.WriteAllText(keyFile, "this is not a licence key")
            ' The file picker is not waited on: its FileOk is raised with the chosen file, as the
            ' program receives it.
            Dim shown As List(Of String) = Dialog(Sub()
                                                      Dim lic As M208ControlCenter.frmProgrammlizenz = Forms.frmProgrammlizenz
                                                      lic.ofdProductKey.FileName = keyFile
                                                      ' The private FileOk handler is called directly,
                                                      ' with the picker as sender and a new
                                                      ' CancelEventArgs. Running it inside Dialog captures
                                                      ' the load-error message box.
                                                      lic.GetType().GetMethod("ofdProductKey_FileOk", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lic, New Object() {lic.ofdProductKey, New CancelEventArgs()})
                                                  End Sub)
            Assert.Contains(Resources.strKeyLoadError, shown.Single())
            ' A rejected key file leaves the licence labels and the main window's title on Basic.
            Assert.Equal(New String() {"Software license: Basic", "Any Device", "M208 Control Center - 1.0 - Basic Control"},
                         Ui(Function() New String() {Forms.frmProgrammlizenz.lblProductversion.Text, Forms.frmProgrammlizenz.lblAD.Text, F.Text}))
        Finally
            [Stop]()
        End Try
    End Sub
End Class
