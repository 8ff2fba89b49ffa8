Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program's main form once, on a UI thread of its own as My.Application does, in a
''' working folder holding the adb placeholders and Connector.cmd, against a fresh phone stand-in.
''' Every dialog the program opens is answered with the next queued caption ("file:PATH" picks
''' that file in a file dialog).
''' </summary>
Public Class App
    Public Shared ReadOnly Folder As String = Path.GetDirectoryName(GetType(App).Assembly.Location)
    Public Shared ReadOnly PhoneState As String = Path.Combine(Folder, "phone.json")
    ''' <summary>What the Windows shell stand-in was asked to open.</summary>
    Public Shared ReadOnly Opened As String = Path.Combine(Folder, "opened.txt")
    Friend Shared ReadOnly Property Settings As 搞机工具箱.My.MySettings
        Get
            Return If(Main Is Nothing, Nothing, 搞机工具箱.My.MySettings.Default)
        End Get
    End Property
    Private Shared ReadOnly Answers As New Queue(Of String)
    ''' <summary>Title and text of every dialog shown, oldest first.</summary>
    Public Shared ReadOnly Seen As New List(Of String)
    Private Shared form As 搞机工具箱.Main
    Private Shared ui As Thread
    ''' <summary>The page and the action bar's colour as the program started.</summary>
    Public Shared StartPage, StartBar As Integer
    ''' <summary>Set when the tests that share the program have all run.</summary>
    Public Shared Finished As Boolean

    Public Shared ReadOnly Property Main As 搞机工具箱.Main
        Get
            If form Is Nothing Then Start()
            Return form
        End Get
    End Property

    Private Shared Sub Start()
        ' The program's End exits the whole run with code 0 before the summary; such a run fails.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not Finished Then Environment.FailFast("the program ended the test run")
        Environment.SetEnvironmentVariable("PHONE_STATE", PhoneState)
        Environment.SetEnvironmentVariable("CMD_OPEN_LOG", Opened)
        File.Delete(PhoneState)
        For Each name In {"adb.exe", "AdbWinApi.dll", "AdbWinUsbApi.dll"}
            File.WriteAllText(Path.Combine(Folder, name), "")
        Next
        Directory.SetCurrentDirectory(Folder)
        ForgetSavedSettings()
        With 搞机工具箱.My.MySettings.Default
            .Reset()
            .DThemeNum = 4
            .StartPageIndex = 7
            .miSafeDebug = True
            .assHelp = True
            .autoFill = False
        End With
        Dim ready As New ManualResetEvent(False)
        ui = New Thread(Sub()
                         form = 搞机工具箱.My.MyProject.Forms.Main
                         AddHandler form.Shown, Sub()
                                                    StartPage = form.MaterialTabControl1.SelectedIndex
                                                    StartBar = HomeTests.ActionBar(form)
                                                    ready.Set()
                                                End Sub
                         Dim timer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                         AddHandler timer.Tick, AddressOf AnswerDialogs
                         Application.Run(form)
                     End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Leaves the program idle on 关于, its pages' polling done, and closes its window, so that
    ''' nothing of it is at work when the run ends: Mono's exit can hang on a thread busy in runCmd.
    ''' </summary>
    Public Shared Sub Close()
        If form Is Nothing Then Return
        Page(9)
        Thread.Sleep(3000)
        OnUi(Sub(m) m.Close())
        ui.Join(10000)
    End Sub

    ''' <summary>
    ''' Deletes this test process's own user.config, as a new user has none. Mono's Reset keeps
    ''' what an earlier run saved there.
    ''' </summary>
    Public Shared Sub ForgetSavedSettings()
        Dim root = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If Not Directory.Exists(root) Then Return
        For Each config In Directory.GetFiles(root, "user.config", SearchOption.AllDirectories)
            If Path.GetFileName(Path.GetDirectoryName(config)).StartsWith(AppDomain.CurrentDomain.FriendlyName & "_") Then File.Delete(config)
        Next
    End Sub

    Private Shared Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
            Dim controls = All(dialog).ToList()
            SyncLock Seen
                Seen.Add(dialog.Text & " " & String.Join(" ", controls.OfType(Of Label).Select(Function(l) l.Text)))
            End SyncLock
            Dim caption = ""
            SyncLock Answers
                If Answers.Count > 0 Then caption = Answers.Dequeue()
            End SyncLock
            If caption.StartsWith("file:") Then
                controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = caption.Substring(5)
                caption = "Open"
            End If
            Dim button = controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = caption)
            If button Is Nothing Then dialog.Close() Else button.PerformClick()
        Next
    End Sub

    Private Shared Iterator Function All(parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandChild In All(child)
                Yield grandChild
            Next
        Next
    End Function

    ''' <summary>Queues the captions of the buttons to click in the next dialogs.</summary>
    Public Shared Sub Answer(ParamArray captions As String())
        SyncLock Answers
            For Each caption In captions
                Answers.Enqueue(caption)
            Next
        End SyncLock
    End Sub

    ''' <summary>Whether a dialog shown since the mark held the text.</summary>
    Public Shared Function Shown(text As String, Optional since As Integer = 0) As Boolean
        SyncLock Seen
            Return Seen.Skip(since).Any(Function(s) s.Contains(text))
        End SyncLock
    End Function

    Public Shared Function Mark() As Integer
        SyncLock Seen
            Return Seen.Count
        End SyncLock
    End Function

    ''' <summary>Runs on the UI thread and returns when done, dialogs answered.</summary>
    Public Shared Sub OnUi(action As Action(Of 搞机工具箱.Main))
        Main.Invoke(Sub() action(form))
    End Sub

    Public Shared Function OnUi(Of T)(getter As Func(Of 搞机工具箱.Main, T)) As T
        Return Main.Invoke(Function() getter(form))
    End Function

    ''' <summary>Opens a page afresh, so that its loaders run.</summary>
    Public Shared Sub Page(index As Integer)
        OnUi(Sub(m)
                 m.MaterialTabControl1.SelectedIndex = If(index = 9, 8, 9)
                 m.MaterialTabControl1.SelectedIndex = index
             End Sub)
    End Sub

    ''' <summary>Clicks, and checks that the dialogs it opened took every queued answer.</summary>
    Public Shared Sub Click(button As Func(Of 搞机工具箱.Main, Button))
        OnUi(Sub(m) button(m).PerformClick())
        Dim left As Integer
        SyncLock Answers
            left = Answers.Count
            Answers.Clear()
        End SyncLock
        Assert.True(left = 0, "a dialog did not come")
    End Sub

    ''' <summary>Raises a private handler of Main, such as one bound to a mouse or key event.</summary>
    Public Shared Sub Raise(handler As String, e As EventArgs)
        OnUi(Sub(m) GetType(搞机工具箱.Main).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {m, e}))
    End Sub

    ''' <summary>Polls the condition on the UI thread, where the program's controls are read.</summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim deadline = Now.AddSeconds(seconds)
        Do Until OnUi(Function(m) condition())
            Assert.True(Now < deadline, "timed out")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>A phone command through the program's own runCmd, for what an action left behind.</summary>
    Public Shared Function Phone(command As String) As String
        If form Is Nothing Then Start()
        Return 搞机工具箱.runCmd.SC("adb " & command).Trim()
    End Function

    ''' <summary>Reads or sets the phone stand-in's state: "get mode", "set props/ro.product.brand Xiaomi".</summary>
    Public Shared Function Ctl(command As String) As String
        If form Is Nothing Then Start()
        Return 搞机工具箱.runCmd.SC("phonectl " & command).Trim().Trim(""""c)
    End Function
End Class

<CollectionDefinition("app", DisableParallelization:=True)>
Public Class AppCollection
    Implements ICollectionFixture(Of AppCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        App.Finished = True
        App.Close()
    End Sub
End Class
