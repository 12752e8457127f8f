Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The program starts through its own start and creates its settings file.</summary>
<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub FirstStartCreatesSettingsAndSecondStartReadsThem()
        ' The work folder is removed so the first start finds no settings file and has to create
        ' one.
        If Directory.Exists(WorkDir) Then Directory.Delete(WorkDir, True)
        Start()
        Try
            Assert.Equal("M208 Control Center - 1.0 - Basic Control", Ui(Function() F.Text))
            Assert.Equal(New String() {"Devices"}, Ui(Function() F.tvDevices.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()))
            Assert.True(Ui(Function() F.niMain.Visible))
            Assert.True(File.Exists(IniFile))
            ' Line ends are made uniform so the section and its value match as two lines.
            Assert.Contains("[Programm Version]" & Environment.NewLine & "1.0", File.ReadAllText(IniFile).Replace(vbCrLf, Environment.NewLine))
        Finally
            [Stop]()
        End Try
        ' The dialog count is taken before the second start. That start reads the existing file
        ' and must show no further dialog.
        Dim shown As Integer = Dialogs.Count
        Start()
        Try
            Assert.Equal("M208 Control Center - 1.0 - Basic Control", Ui(Function() F.Text))
            Assert.Equal(shown, Dialogs.Count)
        Finally
            [Stop]()
        End Try
    End Sub
End Class
