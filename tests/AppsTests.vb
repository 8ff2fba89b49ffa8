<Collection("app")>
Public Class AppsTests
    ''' <summary>
    ''' Reopening page 1 runs its loaders first; the package name is typed only after that.
    ''' </summary>
    Private Shared Sub OpenWith(package As String)
        App.Page(1)
        App.OnUi(Sub(m) m.pkg.Text = package)
    End Sub

    ''' <summary>
    ''' log.txt lies in App.Folder, which App made the working folder, and its last line is the
    ''' latest job. A missing file throws from ReadAllLines, and an empty one throws from Last.
    ''' </summary>
    Private Shared Function LastLog() As String
        Return File.ReadAllLines(Path.Combine(App.Folder, "log.txt")).Last()
    End Function

    Private Shared Function Package(name As String, key As String) As String
        Return App.Ctl("get packages/" & name & "/" & key)
    End Function

    <Fact>
    Public Sub ForegroundAppIsWatchedAndAutoFilled()
        App.Phone("shell monkey -p com.example.app -c android.intent.category.LAUNCHER 1")
        App.Page(1)
        ' pkg2 is emptied so that the wait below can pass only once the watcher has filled it in.
        ' Checking AutoFillPkg is what starts that filling.
        App.OnUi(Sub(m)
                     m.pkg2.Text = ""
                     m.AutoFillPkg.Checked = True
                 End Sub)
        Dim main = App.Main
        Dim activity = Package("com.example.app", "activity")
        App.WaitFor(Function() main.pkg2.Text = "com.example.app" AndAlso main.act.Text = activity AndAlso main.pkg.Text = "com.example.app")
        ' The checkbox is saved straight into Settings.autoFill. App starts the program with it
        ' False, and the test turns it back off for the tests that follow.
        Assert.True(App.Settings.autoFill)
        App.OnUi(Sub(m) m.AutoFillPkg.Checked = False)
        Assert.False(App.Settings.autoFill)
    End Sub

    <Fact>
    Public Sub DisableAfterConfirmationAndEnableAreLogged()
        OpenWith("com.example.app")
        App.Answer("确定")
        App.Click(Function(m) m.BanPkg)
        Assert.Equal("disabled-user", Package("com.example.app", "enabled"))
        Assert.Matches("禁用 +com.example.app$", LastLog())
        ' Enabling is clicked with nothing queued; App closes any dialog it shows unanswered, and
        ' the result is judged by the state and the log.
        App.Click(Function(m) m.EnablePkg)
        Assert.Equal("enabled", Package("com.example.app", "enabled"))
        ' The full line is a date and time stamp, spaces, the action word, spaces, and then the
        ' package at the end. The disable check above only anchors the end.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d +启用 +com.example.app$", LastLog())
    End Sub

    <Fact>
    Public Sub EveryPackageJobReportsAMissingPackage()
        OpenWith("com.example.missing")
        For Each button In New Func(Of 搞机工具箱.Main, Button)() {
                Function(m) m.EnablePkg, Function(m) m.BanPkg, Function(m) m.WipeApk, Function(m) m.KeepDataApk,
                Function(m) m.OpenApk, Function(m) m.FCApk, Function(m) m.ExtApk, Function(m) m.InfoApk, Function(m) m.PhbUniApk}
            ' Every button shows the same text for a missing package, so a mark is taken before
            ' each click. Shown then looks only at dialogs from this button.
            Dim mark = App.Mark()
            App.Answer("确定")
            App.Click(button)
            Assert.True(App.Shown("com.example.missing不存在，请检查包名！", mark))
        Next
        ' Uninstall is the exception: it takes two 确定 answers and words its message differently,
        ' with a space and no request to check the name.
        App.Answer("确定", "确定")
        App.Click(Function(m) m.UniApk)
        Assert.True(App.Shown("com.example.missing 不存在！"))
    End Sub

    <Fact>
    Public Sub ClearDataAndBothUninstalls()
        OpenWith("com.example.app")
        App.Answer("确定")
        App.Click(Function(m) m.WipeApk)
        Assert.Matches("清除数据 +com.example.app$", LastLog())
        OpenWith("com.example.notes")
        App.Answer("确定")
        App.Click(Function(m) m.KeepDataApk)
        ' The keep-data uninstall is proved by the package leaving the third-party package list,
        ' and by its log entry.
        Assert.DoesNotContain("com.example.notes", App.Phone("shell pm list package -3"))
        Assert.Matches("卸载\(保留数据\) +com.example.notes$", LastLog())
        OpenWith("com.example.game")
        App.Answer("确定")
        App.Click(Function(m) m.UniApk)
        Assert.DoesNotContain("com.example.game", App.Phone("shell pm list package -3"))
    End Sub

    <Fact>
    Public Sub SystemAppIsUninstalledOnlyAfterThreeWarningsAndComesBackByWheel()
        OpenWith("com.android.chrome")
        ' A system app asks for a confirmation and then three warnings in this order. Answering
        ' the last one with 取消 must leave the app installed, which the next line checks.
        App.Answer("确定", "坚持卸载", "我是老手，已备份数据且有丰富的玩机救砖经验", "取消")
        App.Click(Function(m) m.UniApk)
        Assert.Equal("true", Package("com.android.chrome", "installed"))
        App.Answer("确定", "坚持卸载", "我是老手，已备份数据且有丰富的玩机救砖经验", "同意，一切后果由我个人承担")
        App.Click(Function(m) m.UniApk)
        Assert.Equal("false", Package("com.android.chrome", "installed"))
        Assert.Matches("卸载\(系统软件\) +com.android.chrome$", LastLog())
        App.Answer("确定")
        ' The reinstall has no button of its own here. The private wheel handler of ExtApk is
        ' raised by reflection with one downward notch (delta -120). Raise does not check that the
        ' queued 确定 was taken, so the result is judged by installed and by the dialog text.
        App.Raise("ExtApk_MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
        Assert.Equal("true", Package("com.android.chrome", "installed"))
        Assert.True(App.Shown("已重新安装系统软件 com.android.chrome"))
    End Sub

    <Fact>
    Public Sub OpenAndForceStop()
        OpenWith("com.example.app")
        App.Click(Function(m) m.OpenApk)
        ' The program's own GetPkg must now report the package just opened.
        Assert.Equal("com.example.app", 搞机工具箱.runCmd.GetPkg(True, "PHONE1234"))
        App.Click(Function(m) m.FCApk)
        Assert.DoesNotContain("com.example.app", App.Ctl("get running"))
        Assert.Matches("强制停止 +com.example.app$", LastLog())
    End Sub

    <Fact>
    Public Sub ExtractApkIntoApkExtAndOfferTheFolder()
        OpenWith("com.example.app")
        ' The APK is expected under StartupPath\ApkExt, named after the package. The folder is
        ' made and any old file deleted, so its existence proves that this click extracted it.
        Dim apk = Path.Combine(Application.StartupPath, "ApkExt", "com.example.app.apk")
        Directory.CreateDirectory(Path.GetDirectoryName(apk))
        File.Delete(apk)
        File.WriteAllText(App.Opened, "")
        App.Answer("打开目录")
        App.Click(Function(m) m.ExtApk)
        Assert.True(File.Exists(apk))
        App.WaitFor(Function() File.ReadAllText(App.Opened).Contains("ApkExt"))
        ' An app of split APKs: pm path prints base.apk and then each split.
        File.Delete(apk)
        ' With one split set, the job opens a dialog answered 确定 instead of offering the folder,
        ' and must still write the base APK under the same name.
        Process.Start(New ProcessStartInfo("phonectl", "set packages/com.example.app/splits '[""/data/app/com.example.app-1/split_config.arm64_v8a.apk""]'") With {.UseShellExecute = False}).WaitForExit()
        App.Answer("确定")
        App.Click(Function(m) m.ExtApk)
        App.Ctl("set packages/com.example.app/splits []")
        Assert.True(File.Exists(apk))
    End Sub

    <Fact>
    Public Sub AppInfoShowsVersionsSdksAndAbi()
        OpenWith("com.example.app")
        App.Click(Function(m) m.InfoApk)
        ' LongMsgBox is the form's default instance. Its text is read before the box is closed, so
        ' the comparison happens after cleanup.
        Dim info = App.OnUi(Function(m) 搞机工具箱.My.MyProject.Forms.LongMsgBox.LoadData.Text)
        ' The close button fits in the box.
        Assert.True(App.OnUi(Function(m) 搞机工具箱.My.MyProject.Forms.LongMsgBox.ClientRectangle.Contains(搞机工具箱.My.MyProject.Forms.LongMsgBox.WipeApk.Bounds)))
        App.OnUi(Sub(m) 搞机工具箱.My.MyProject.Forms.LongMsgBox.Close())
        Assert.Equal("versionName=1.2.0" & vbCrLf & "versionCode=120" & vbCrLf & "minSdk=21" & vbCrLf & "targetSdk=33" & vbCrLf & "primaryCpuAbi=arm64-v8a", info)
    End Sub

    <Fact>
    Public Sub InstallApksAndSendAFile()
        App.Page(1)
        Dim apk = Path.Combine(App.Folder, "com.example.fresh.apk")
        File.WriteAllText(apk, "apk")
        ' A "file:" answer types the path into the open dialog's editable combo box and presses
        ' Open.
        App.Answer("file:" & apk)
        App.Click(Function(m) m.InsPkg)
        Assert.Contains("package:com.example.fresh", App.Phone("shell pm list package -3"))
        ' The button's caption must be back to its resting text once the job is done.
        Assert.Equal("安装软件", App.Main.InsPkg.Text)
        Dim sent = Path.Combine(App.Folder, "notes to send.txt")
        File.WriteAllText(sent, "hello")
        App.Answer("file:" & sent)
        App.Click(Function(m) m.SedFile)
        ' The name has spaces, and it must arrive whole under /sdcard.
        Assert.Contains("/sdcard/notes to send.txt", App.Ctl("get files"))
        Assert.Equal("发送文件", App.Main.SedFile.Text)
    End Sub

    <Fact>
    Public Sub BlockAndAllowUninstall()
        OpenWith("com.example.app")
        App.Answer("禁止")
        App.Click(Function(m) m.PhbUniApk)
        Assert.Equal("true", Package("com.example.app", "blocked"))
        App.Answer("允许")
        App.Click(Function(m) m.PhbUniApk)
        Assert.Equal("false", Package("com.example.app", "blocked"))
    End Sub

    <Fact>
    Public Sub BlockUninstallUsesTheApiIndexAndRefusesOtherSystemsAndSystemApps()
        OpenWith("com.example.app")
        ' SDK 30 is inside the supported range, so blocking and allowing work normally.
        App.Ctl("set props/ro.build.version.sdk 30")
        App.Answer("禁止")
        App.Click(Function(m) m.PhbUniApk)
        Assert.Equal("true", Package("com.example.app", "blocked"))
        App.Answer("允许")
        App.Click(Function(m) m.PhbUniApk)
        ' Each entry is "sdk|message". For "24|…", the SDK is set to 24, the refusal 知道了 is
        ' queued, and the message after the bar must be shown.
        For Each refusal In {"24|本功能不支持安卓7.1.2以下的系统", "34|本功能不支持安卓13以上的系统"}
            App.Ctl("set props/ro.build.version.sdk " & refusal.Split("|"c)(0))
            Dim mark = App.Mark()
            App.Answer("知道了")
            App.Click(Function(m) m.PhbUniApk)
            Assert.True(App.Shown(refusal.Split("|"c)(1), mark))
        Next
        App.Ctl("set props/ro.build.version.sdk 33")
        ' A system app is refused whatever the SDK. The last check proves that none of the refused
        ' clicks blocked com.example.app.
        App.OnUi(Sub(m) m.pkg.Text = "com.android.vending")
        App.Answer("确定")
        App.Click(Function(m) m.PhbUniApk)
        Assert.True(App.Shown("本功能仅适用于第三方软件！"))
        Assert.Equal("false", Package("com.example.app", "blocked"))
    End Sub

    <Fact>
    Public Sub OperationLogOpensLogTxt()
        App.Page(1)
        File.WriteAllText(App.Opened, "")
        App.Click(Function(m) m.LogInfo)
        App.WaitFor(Function() File.ReadAllText(App.Opened).Contains("log.txt"))
    End Sub

    <Fact>
    Public Sub GoogleAppsAreDisabledAndEnabledAsChecked()
        App.Page(1)
        App.OnUi(Sub(m) m.ChooseAll.Checked = True)
        ' Checking ChooseAll must check the individual app boxes; three of them are sampled here.
        Assert.True(App.OnUi(Function(m) m.gms.Checked AndAlso m.store.Checked AndAlso m.yy.Checked))
        App.Click(Function(m) m.DisableAll)
        For Each name In {"com.google.android.gms", "com.android.vending", "com.google.android.music", "com.google.android.apps.podcasts", "com.android.chrome"}
            Assert.Equal("disabled-user", Package(name, "enabled"))
        Next
        App.OnUi(Sub(m) m.ChooseAll.Checked = False)
        Assert.False(App.OnUi(Function(m) m.gms.Checked OrElse m.store.Checked))
        ' With only gms checked, EnableAll must enable gms alone and leave the store disabled.
        App.OnUi(Sub(m) m.gms.Checked = True)
        App.Click(Function(m) m.EnableAll)
        Assert.Equal("enabled", Package("com.google.android.gms", "enabled"))
        Assert.Equal("disabled-user", Package("com.android.vending", "enabled"))
        ' Everything is enabled again and unchecked, so later tests find the Google apps enabled
        ' and no boxes set.
        App.OnUi(Sub(m) m.ChooseAll.Checked = True)
        App.Click(Function(m) m.EnableAll)
        App.OnUi(Sub(m) m.ChooseAll.Checked = False)
    End Sub
End Class
