''' <summary>
''' Tests the script page (page 6), which lists the .bat files of the Script folder next to the
''' program and loads the chosen one into the editor. The page also creates new scripts, inserts
''' generated command lines at the caret, and saves a script and runs it on the phone. OpenScript
''' writes a file before opening the page, so the list includes it, and then selects it. Generate
''' opens a generator from a main-form button, fills and confirms it on the UI thread, and checks
''' that it closed.
''' </summary>
<Collection("app")>
Public Class ScriptTests
    ''' <summary>
    ''' Dialogs are reached through the program's default form instances, so a test finds a dialog
    ''' only if the button opened that same instance.
    ''' </summary>
    Private Shared ReadOnly Property Forms As 搞机工具箱.My.MyProject.MyForms
        Get
            Return 搞机工具箱.My.MyProject.Forms
        End Get
    End Property
    Private Shared ReadOnly Folder As String = Path.Combine(Application.StartupPath, "Script")

    Private Shared Sub OpenScript(name As String, text As String)
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, name), text)
        App.Page(6)
        App.OnUi(Sub(m) m.FileBat.SelectedItem = name)
    End Sub

    ''' <summary>Opens a generator from its button; the fill presses 确定, which closes it.</summary>
    Private Shared Sub Generate(Of T As Form)(button As Func(Of 搞机工具箱.Main, Button), dialog As Func(Of T), fill As Action(Of T))
        App.Click(button)
        App.OnUi(Sub(m) fill(dialog()))
        Assert.False(App.OnUi(Function(m) Application.OpenForms.OfType(Of T).Any()))
    End Sub

    <Fact>
    Public Sub ListHintsOnFirstVisitListsBatFilesAndLoadsTheChosenOne()
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "demo.bat"), "echo demo")
        File.WriteAllText(Path.Combine(Folder, "notes.txt"), "")
        ' Emptied so the wait below sees only the link opened on this visit.
        File.WriteAllText(App.Opened, "")
        App.Settings.assHelp = False
        ' The answer is queued before the page opens because the hint appears on entry; assHelp
        ' then records that the hint was shown.
        App.Answer("确定")
        App.Page(6)
        Assert.True(App.Shown("初次使用请观看视频教程"))
        Assert.True(App.Settings.assHelp)
        App.WaitFor(Function() File.ReadAllText(App.Opened).Contains("script-helper-video"))
        Dim main = App.Main
        ' Until a script is chosen, the editor holds a placeholder and save-and-run is off.
        ' notes.txt stays out of the list because only .bat files are listed.
        Assert.Equal("未选择脚本", main.BatScript.Text)
        Assert.False(main.SAR.Enabled)
        Assert.Contains("demo.bat", main.FileBat.Items.Cast(Of String))
        Assert.DoesNotContain("notes.txt", main.FileBat.Items.Cast(Of String))
        App.OnUi(Sub(m) m.FileBat.SelectedItem = "demo.bat")
        Assert.Equal("echo demo", main.BatScript.Text)
        Assert.True(main.SAR.Enabled AndAlso main.TouchSimu.Enabled)
        File.WriteAllText(Path.Combine(Folder, "later.bat"), "")
        App.Click(Function(m) m.ReFS)
        Assert.Contains("later.bat", main.FileBat.Items.Cast(Of String))
        ' Refreshing adds the new file but keeps demo.bat selected.
        Assert.Equal("demo.bat", main.FileBat.FileName)
    End Sub

    <Fact>
    Public Sub NewScriptCreatesAnEmptyBatAndRefusesAnEmptyName()
        App.Page(6)
        ' Removed first so the read below checks a file made by this run. The first save, with an
        ' empty name, must only warn.
        File.Delete(Path.Combine(Folder, "fresh.bat"))
        App.Click(Function(m) m.NewScript)
        App.Answer("确定")
        App.OnUi(Sub(m) Forms.NewScriptFile2Gen.SaveOne.PerformClick())
        Assert.True(App.Shown("脚本名称不能为空！"))
        App.OnUi(Sub(m)
                     Forms.NewScriptFile2Gen.ScriptName.Text = "fresh"
                     Forms.NewScriptFile2Gen.SaveOne.PerformClick()
                 End Sub)
        Assert.Equal("", File.ReadAllText(Path.Combine(Folder, "fresh.bat")))
        Assert.Contains("fresh.bat", App.Main.FileBat.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub GeneratorsInsertTheirLinesAtTheCaretWithTheAutoDelay()
        OpenScript("gen.bat", "AB")
        App.OnUi(Sub(m)
                     ' Puts the caret after "A", so each generated block goes between A and B. The
                     ' caret moves past each block, so the next one follows it.
                     m.BatScript.SelectionStart = 1
                     m.AutoDelay.Checked = True
                 End Sub)
        Generate(Function(m) m.SoftSimu, Function() Forms.softSimu2Gen, Sub(d)
                                                                             d.pkg.Text = "com.example.app"
                                                                             d.SaveOne.PerformClick()
                                                                         End Sub)
        Generate(Function(m) m.BtnSimu, Function() Forms.keySimu2Gen, Sub(d)
                                                                           d.KeyType.SelectedItem = "多任务"
                                                                           d.SaveOne.PerformClick()
                                                                       End Sub)
        Generate(Function(m) m.SysSimu, Function() Forms.sysCtl2Gen, Sub(d)
                                                                          d.OperateType.SelectedItem = "Recovery"
                                                                          d.SaveOne.PerformClick()
                                                                      End Sub)
        Generate(Function(m) m.ScriptSimu, Function() Forms.runCtl2Gen, Sub(d)
                                                                             d.Sec.Text = "5"
                                                                             d.SaveOne.PerformClick()
                                                                         End Sub)
        Generate(Function(m) m.TouchSimu, Function() Forms.TouchSimuCtl, Sub(d)
                                                                              d.OperateType.SelectedItem = "滑动"
                                                                              d.X1.Text = "1" : d.Y1.Text = "2" : d.X2.Text = "3" : d.Y2.Text = "4"
                                                                              d.SaveOne.PerformClick()
                                                                          End Sub)
        Dim s = "adb -s " & App.Main.ConnDevice.Text
        ' With the auto delay on, each generated block ends with this one-second wait; the run
        ' generator's five-second block gets none of its own.
        Dim delay = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
        Assert.Equal("A" &
                     s & " shell monkey -p com.example.app -c android.intent.category.LAUNCHER 1" & vbCrLf & "echo 启动活动：com.example.app" & vbCrLf & vbCrLf & delay &
                     s & " shell input keyevent 187" & vbCrLf & "echo 按键：多任务" & vbCrLf & vbCrLf & delay &
                     s & " reboot recovery" & vbCrLf & "echo 系统控制：Recovery" & vbCrLf & vbCrLf & delay &
                     "echo 延时5秒" & vbCrLf & "choice /t 5 /d y /n >nul " & vbCrLf & vbCrLf &
                     s & " shell input swipe 1 2 3 4" & vbCrLf & "echo 滑动：1,2 到 3,4" & vbCrLf & vbCrLf & delay & "B", App.Main.BatScript.Text)
        ' Unchecked again so later tests generate lines without the delay.
        App.OnUi(Sub(m) m.AutoDelay.Checked = False)
    End Sub

    <Fact>
    Public Sub SaveAndRunWritesTheScriptAndRunsItOnThePhone()
        OpenScript("run.bat", "")
        App.Ctl("set keys []")
        App.OnUi(Sub(m) m.BatScript.Text = "@echo off" & vbCrLf & "adb -s " & m.ConnDevice.Text & " shell input keyevent 24" & vbCrLf & "choice /t 1 /d y /n >nul" & vbCrLf & "adb shell input keyevent 25" & vbCrLf)
        App.Click(Function(m) m.SAR)
        ' The file on disk must match the editor. The wait lets the run finish after the click;
        ' keys 24 and 25 must arrive in script order.
        Assert.Equal(App.Main.BatScript.Text, File.ReadAllText(Path.Combine(Folder, "run.bat")))
        App.WaitFor(Function() App.Ctl("get keys").Replace(vbLf, "").Replace(" ", "") = "[24,25]")
    End Sub
End Class
