''' <summary>
''' Tests page 3, whose controls write Android system settings; each result is read back with
''' `settings get` through Setting. Enter queues a 确定 for the warning the page may show on opening,
''' then opens it. So any further dialog in a test needs its own queued answer.
''' </summary>
<Collection("app")>
Public Class SystemUiTests
    Private Shared Function Setting(table As String, key As String) As String
        Return App.Phone("shell settings get " & table & " " & key)
    End Function

    Private Shared Sub Enter()
        App.Answer("确定")
        App.Page(3)
    End Sub

    <Fact>
    Public Sub WarnsOnEnteringOnlyAboveApi28()
        Dim mark = App.Mark()
        Enter()
        Assert.True(App.Shown("检测到你的系统大于Android 10", mark))
        ' The API level is 28 only while the page opens and is restored before the check, so later
        ' tests see 33 again. The half-second sleep lets a warning appear before the check that
        ' none did.
        App.Ctl("set props/ro.build.version.sdk 28")
        mark = App.Mark()
        App.Page(3)
        App.Ctl("set props/ro.build.version.sdk 33")
        Threading.Thread.Sleep(500)
        Assert.False(App.Shown("检测到你的系统大于Android 10", mark))
    End Sub

    <Fact>
    Public Sub HidesTheCheckedStatusBarIconsAndSetsSecondsAndRotation()
        Enter()
        App.OnUi(Sub(m)
                     m.CheckButtonBAT.Checked = True
                     m.CheckButtonWLAN.Checked = True
                     m.CheckButtonLOC.Checked = True
                     m.CheckBox1.Checked = True
                     m.CheckButtonROT.Checked = True
                 End Sub)
        App.Click(Function(m) m.HideStaIco)
        ' The list always starts with rotate,ime, and adds the checked icons. Checking rotation
        ' writes 0 to rotation suggestions; unchecking everything leaves only rotate,ime, and
        ' writes 1.
        Assert.Equal("rotate,ime,battery,wifi,location,", Setting("secure", "icon_blacklist"))
        Assert.Equal("1", Setting("secure", "clock_seconds"))
        Assert.Equal("0", Setting("secure", "show_rotation_suggestions"))
        App.OnUi(Sub(m)
                     m.CheckButtonBAT.Checked = False
                     m.CheckButtonWLAN.Checked = False
                     m.CheckButtonLOC.Checked = False
                     m.CheckBox1.Checked = False
                     m.CheckButtonROT.Checked = False
                 End Sub)
        App.Click(Function(m) m.HideStaIco)
        Assert.Equal("rotate,ime,", Setting("secure", "icon_blacklist"))
        Assert.Equal("1", Setting("secure", "show_rotation_suggestions"))
    End Sub

    <Fact>
    Public Sub IconMarginAndQuickTileCountPresets()
        Enter()
        App.OnUi(Sub(m) m.IconMargin.SelectedItem = "10dp")
        Assert.Equal("10", Setting("secure", "sysui_rounded_content_padding"))
        App.OnUi(Sub(m) m.IconMargin.SelectedItem = "默认")
        ' 默认 removes the setting, so reading it back prints null.
        Assert.Equal("null", Setting("secure", "sysui_rounded_content_padding"))
        App.OnUi(Sub(m) m.StaIconNum2.SelectedItem = "5")
        Assert.Equal("5", Setting("secure", "sysui_qqs_count"))
        App.OnUi(Sub(m) m.StaIconNum2.SelectedItem = "默认")
        Assert.Equal("null", Setting("secure", "sysui_qqs_count"))
    End Sub

    <Fact>
    Public Sub CaptivePortalAndNtpFix()
        Enter()
        ' A second answer for the confirmation this button asks for, after the one Enter used up.
        App.Answer("确定")
        App.Click(Function(m) m.Killx)
        Assert.Equal("https://connect.rom.miui.com/generate_204", Setting("global", "captive_portal_https_url"))
        Assert.Equal("http://connect.rom.miui.com/generate_204", Setting("global", "captive_portal_http_url"))
        Assert.Equal("Asia/Shanghai", Setting("global", "time_zone"))
        Assert.Equal("ntp1.aliyun.com", Setting("global", "ntp_server"))
    End Sub

    <Fact>
    Public Sub ImmersiveModesForAllAppsOrThePackage()
        Enter()
        ' An empty package name applies the mode to all apps, written as *.
        App.OnUi(Sub(m) m.pkg.Text = "")
        App.Click(Function(m) m.HideNav)
        Assert.Equal("immersive.navigation=*", Setting("global", "policy_control"))
        App.OnUi(Sub(m) m.pkg.Text = "com.example.app")
        App.Click(Function(m) m.HideSta)
        Assert.Equal("immersive.status=com.example.app", Setting("global", "policy_control"))
        App.Click(Function(m) m.HideBoth)
        Assert.Equal("immersive.full=com.example.app", Setting("global", "policy_control"))
        App.Click(Function(m) m.ReBoth)
        Assert.Equal("immersive.full=null", Setting("global", "policy_control"))
    End Sub
End Class
