Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program through its own start (My.Application with the default frmMain) on an STA
''' thread with a message loop, and answers its message and input boxes from the test.
''' </summary>
Public Module Gui
    ''' <summary>The texts of every dialog answered so far (title, then message).</summary>
    Public ReadOnly Dialogs As New List(Of String)
    Private ReadOnly Replies As New Queue(Of String())
    Private Main As Form
    Private UiThread As Thread
    Private Answerer As Thread
    Private Started As Boolean

    ''' <summary>The folder the program runs in; its settings file lands below it.</summary>
    Public WorkDir As String = Path.Combine(Path.GetTempPath(), "m208cc-tests-" & Process.GetCurrentProcess().Id)

    Public ReadOnly Property IniFile As String
        Get
            Return Path.Combine(WorkDir, "C:/Users/Public/Documents/Belvora Radebeul/M208CC/M208CC.ini")
        End Get
    End Property

    ''' <summary>Starts the program as its users do and waits until the main window is loaded.</summary>
    Public Sub Start()
        Directory.CreateDirectory(WorkDir)
        Directory.SetCurrentDirectory(WorkDir)
        Main = Nothing
        If Started Then FreshProcessState()
        Started = True
        If Answerer Is Nothing Then
            Answerer = New Thread(AddressOf AnswerLoop) With {.IsBackground = True}
            Answerer.Start()
        End If
        UiThread = New Thread(Sub() M208ControlCenter.My.MyApplication.Main(New String() {}))
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        WaitFor(Function() FindMain() IsNot Nothing, "the main window")
        ' Under Mono, Invoke runs on the calling thread until frmMain_Load has returned (InvokeRequired is False).
        WaitFor(Function() Main.InvokeRequired AndAlso CBool(Main.Invoke(Function() Main.Visible AndAlso Main.Cursor Is Cursors.Default)), "the end of frmMain_Load")
    End Sub

    ''' <summary>
    ''' A real second start is a new process: the program's module state starts again from its
    ''' declarations, and the new UI thread gets new default forms.
    ''' </summary>
    Private Sub FreshProcessState()
        Dim globals As Type = GetType(M208ControlCenter.GlobalerCode)
        For Each fld As FieldInfo In globals.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If Not fld.IsLiteral Then fld.SetValue(Nothing, If(fld.FieldType.IsValueType, Activator.CreateInstance(fld.FieldType), Nothing))
        Next
        globals.TypeInitializer.Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>Closes the main window (File > Exit) and waits for the program to end.</summary>
    Public Sub [Stop]()
        If UiThread Is Nothing Then Exit Sub
        If UiThread.IsAlive AndAlso Main IsNot Nothing AndAlso Not Main.IsDisposed Then
            Main.BeginInvoke(New MethodInvoker(AddressOf Main.Close))
        End If
        If Not UiThread.Join(30000) Then Throw New TimeoutException("the program did not end")
        UiThread = Nothing
    End Sub

    ''' <summary>True while the program's main window is open.</summary>
    Public ReadOnly Property Running As Boolean
        Get
            Return UiThread IsNot Nothing AndAlso UiThread.IsAlive
        End Get
    End Property

    ''' <summary>Runs code on the program's UI thread, where My.Forms holds its default forms.</summary>
    Public Sub Ui(ByVal action As Action)
        Main.Invoke(action)
    End Sub

    Public Function Ui(Of T)(ByVal func As Func(Of T)) As T
        Return CType(Main.Invoke(func), T)
    End Function

    ''' <summary>The program's default frmMain; use it only inside Ui(...).</summary>
    Public ReadOnly Property F As M208ControlCenter.frmMain
        Get
            Return M208ControlCenter.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' Queues the answers to the next dialogs: a button text ("OK", "Yes", "No", "Cancel"), and for
    ''' an input box the text to type first. A dialog with no queued answer gets "OK".
    ''' </summary>
    Public Sub Reply(ByVal button As String, Optional ByVal input As String = Nothing)
        SyncLock Replies
            Replies.Enqueue(New String() {button, input})
        End SyncLock
    End Sub

    ''' <summary>Runs a UI action and returns the texts of the dialogs it showed.</summary>
    Public Function Dialog(ByVal action As Action) As List(Of String)
        Dim before As Integer
        SyncLock Dialogs
            before = Dialogs.Count
        End SyncLock
        Ui(action)
        Application.DoEvents()
        SyncLock Dialogs
            Return Dialogs.Skip(before).ToList()
        End SyncLock
    End Function

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Integer = 60)
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Try
                If condition() Then Exit Sub
            Catch ex As Exception
            End Try
            If UiThread IsNot Nothing AndAlso Not UiThread.IsAlive AndAlso Main Is Nothing Then
                Throw New InvalidOperationException("the program ended while waiting for " & what & ": " & String.Join(" | ", Dialogs))
            End If
            Thread.Sleep(50)
        Loop While Now < until
        Throw New TimeoutException("waited in vain for " & what & ": " & String.Join(" | ", Dialogs))
    End Sub

    Private Function FindMain() As Form
        For Each frm As Form In OpenForms()
            If TypeOf frm Is M208ControlCenter.frmMain AndAlso frm.IsHandleCreated Then Main = frm
        Next
        Return Main
    End Function

    Private Function OpenForms() As Form()
        Try
            Return Application.OpenForms.Cast(Of Form)().ToArray()
        Catch ex As InvalidOperationException
            Return New Form() {}
        End Try
    End Function

    ''' <summary>Every dialog that is not one of the program's own forms.</summary>
    Private Sub AnswerLoop()
        Do
            Thread.Sleep(50)
            For Each frm As Form In OpenForms()
                If frm.GetType().Assembly Is GetType(M208ControlCenter.frmMain).Assembly Then Continue For
                If Not frm.Visible OrElse frm.Tag Is "answered" Then Continue For
                Try
                    frm.Invoke(Sub() Answer(frm))
                Catch ex As Exception
                End Try
            Next
        Loop
    End Sub

    Private Sub Answer(ByVal frm As Form)
        If Not frm.Visible OrElse frm.Tag Is "answered" Then Exit Sub
        frm.Tag = "answered"
        Dim text As New List(Of String) From {frm.Text}
        For Each fld As FieldInfo In frm.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If fld.FieldType Is GetType(String) AndAlso fld.Name.ToLower().Contains("text") Then text.Add(CStr(fld.GetValue(frm)))
        Next
        Dim controls As List(Of Control) = AllControls(frm)
        For Each ctl As Control In controls
            If TypeOf ctl Is Label OrElse TypeOf ctl Is TextBoxBase Then text.Add(ctl.Text)
        Next
        Dim reply() As String = New String() {"OK", Nothing}
        SyncLock Replies
            If Replies.Count > 0 Then reply = Replies.Dequeue()
        End SyncLock
        SyncLock Dialogs
            Dialogs.Add(String.Join(vbLf, text.Where(Function(s) Not String.IsNullOrEmpty(s))))
        End SyncLock
        If reply(1) IsNot Nothing Then
            For Each box As TextBox In controls.OfType(Of TextBox)()
                If Not box.ReadOnly Then box.Text = reply(1) : Exit For
            Next
        End If
        For Each btn As Button In controls.OfType(Of Button)()
            If String.Equals(btn.Text.Replace("&", ""), reply(0), StringComparison.OrdinalIgnoreCase) Then
                btn.PerformClick()
                Exit Sub
            End If
        Next
        frm.DialogResult = If(reply(0) = "Cancel", DialogResult.Cancel, DialogResult.OK)
        frm.Close()
    End Sub

    ''' <summary>stubs/m208-device.sh with these arguments, for $M208_PORT.</summary>
    Public Sub StandIn(ByVal ParamArray args() As String)
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(dir.FullName, "stubs/m208-device.sh"))
            dir = dir.Parent
        End While
        Using p As Process = Process.Start(New ProcessStartInfo("bash", Path.Combine(dir.FullName, "stubs/m208-device.sh") & " " & String.Join(" ", args)) With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(120000))
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>Restarts the stand-in with one of its faults ($M208_BUSY, $M208_SHORTED) set to this value.</summary>
    Public Sub StandInWith(ByVal fault As String, ByVal value As String)
        Environment.SetEnvironmentVariable(fault, value)
        Try
            StandIn("start")
        Finally
            Environment.SetEnvironmentVariable(fault, Nothing)
        End Try
    End Sub

    Private Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim result As New List(Of Control)
        For Each ctl As Control In parent.Controls
            result.Add(ctl)
            result.AddRange(AllControls(ctl))
        Next
        Return result
    End Function
End Module
