Imports System.Drawing

<Collection("app")>
Public Class HomeTests
    ''' <summary>
    ''' Renders the whole form into a bitmap and returns the ARGB value of the pixel at (5, 40), so
    ''' themes can be compared by that one colour.
    ''' </summary>
    Friend Shared Function ActionBar(m As 搞机工具箱.Main) As Integer
        Dim shot As New Bitmap(m.Width, m.Height)
        m.DrawToBitmap(shot, New Rectangle(0, 0, m.Width, m.Height))
        Return shot.GetPixel(5, 40).ToArgb()
    End Function

    <Fact>
    Public Sub StartListsTheDeviceAppliesTheSavedThemeAndOpensTheStartPage()
        Dim m = App.Main
        Assert.Equal("PHONE1234", m.ConnDevice.Text.Trim())
        Assert.Equal(7, App.StartPage)
        Assert.Equal(Color.FromArgb(64, 78, 231).ToArgb(), App.StartBar)
    End Sub

    <Fact>
    Public Sub SwitchThemeCyclesFiveSchemesAndSavesTheNumber()
        App.Page(8)
        Dim bars As New List(Of Integer)
        ' Six clicks across a cycle of five: the saved number runs 1, 2, 3, 4, 5 and wraps back to
        ' 1 on the sixth. So the first five bar colours all differ and the sixth equals the first.
        For i = 1 To 6
            App.Click(Function(m) m.SwitchTheme)
            bars.Add(App.OnUi(AddressOf ActionBar))
            Assert.Equal((i - 1) Mod 5 + 1, App.Settings.DThemeNum)
        Next
        Assert.Equal(Color.FromArgb(&H37, &H47, &H4F).ToArgb(), bars(0))
        Assert.Equal(5, bars.Take(5).Distinct().Count())
        Assert.Equal(bars(0), bars(5))
    End Sub

    <Fact>
    Public Sub HomePageShowsTheDeviceInformation()
        ' Cleared first so the wait ends on text written by this visit to the page.
        App.OnUi(Sub(m) m.startuplabel.Text = "")
        App.Page(0)
        Dim main = App.Main
        App.WaitFor(Function() main.startuplabel.Text <> "")
        Assert.Equal("品牌：google", main.brandlabel.Text.Trim())
        Assert.Equal("型号：Pixel 5", main.modelLabel.Text.Trim())
        Assert.Equal("系统：Android 13 (API33)", main.androidLabel.Text)
        Assert.Contains("Qualcomm", main.socLabel.Text)
        Assert.Equal("CPU架构：arm64-v8a", main.archLabel.Text)
        Assert.Equal("电池信息：85%  4.35V  31.2℃", main.batLabel.Text)
        Assert.Equal("分辨率：1080x2400", main.resoLabel.Text.Trim())
        Assert.Equal("显示密度：440", main.densLabel.Text.Trim())
        ' Val reads the first number of /proc/uptime, the seconds since boot. Only days and hours
        ' are compared, because minutes and seconds can move on between the label update and this
        ' read. For example, 90061 seconds gives the prefix 1天1小时.
        Dim up = CInt(Val(App.Phone("shell cat /proc/uptime")))
        Assert.Matches("^已开机：\d+天\d+小时\d+分钟\d+秒$", main.startuplabel.Text)
        Assert.StartsWith("已开机：" & up \ 86400 & "天" & (up Mod 86400) \ 3600 & "小时", main.startuplabel.Text)
    End Sub

    <Fact>
    Public Sub XiaomiPhonesGetTheSafeDebugHintOnce()
        App.Ctl("set props/ro.product.brand Xiaomi")
        App.Settings.miSafeDebug = False
        ' Mark limits Shown to messages after this point, and the queued answer closes the hint.
        Dim mark = App.Mark()
        App.Answer("知道了")
        App.Page(0)
        App.WaitFor(Function() App.Settings.miSafeDebug)
        App.WaitFor(Function() App.Shown("小米手机", mark))
        mark = App.Mark()
        App.Page(0)
        App.WaitFor(Function() App.Main.brandlabel.Text.Contains("Xiaomi"))
        ' After the brand shows, this waits three seconds so a repeated hint would have had time
        ' to appear before the check that none did.
        Threading.Thread.Sleep(3000)
        Assert.False(App.Shown("小米手机", mark))
        ' Puts the brand back for the tests that expect google.
        App.Ctl("set props/ro.product.brand google")
    End Sub

    <Fact>
    Public Sub RefreshRelistsDevicesAndShowsTheModel()
        App.Page(0)
        App.OnUi(Sub(m) m.ConnText.Text = "")
        App.Click(Function(m) m.RefreshDevices)
        Assert.Equal("设备信息：Pixel 5", App.Main.ConnText.Text.Trim())
        Assert.Equal("PHONE1234", App.Main.ConnDevice.Text.Trim())
    End Sub

    <Fact>
    Public Sub NetworkDebuggingConnectsThePhoneOverTcp()
        App.Page(0)
        App.Answer("确定")
        App.OnUi(Sub(m) m.LANDebug.PerformClick())
        App.WaitFor(Function() App.OnUi(Function(m) m.ConnDevice.Items.Count) = 2)
        Assert.Contains("127.0.0.1:5555" & vbTab & "device", App.Phone("devices"))
        Assert.True(App.Shown("连接成功"))
        ' Again from the cable, now with two devices listed.
        Dim mark = App.Mark()
        App.Answer("确定")
        App.OnUi(Sub(m) m.LANDebug.PerformClick())
        App.WaitFor(Function() App.Shown("连接成功", mark))
        ' Disconnecting and refreshing leaves the single cable device that the other tests expect.
        App.Phone("disconnect 127.0.0.1:5555")
        App.Click(Function(m) m.RefreshDevices)
    End Sub

    <Fact>
    Public Sub RebootMenuRebootsEachWayOnlyAfterConfirmation()
        App.Page(0)
        ' Each button maps to the mode the simulated phone reports afterwards. Power on returns
        ' the phone to adb before the next button.
        Dim menu As New Dictionary(Of Func(Of 搞机工具箱.Main, Button), String) From {
            {Function(m) m.FBBtn, "fastboot"}, {Function(m) m.RecBtn, "recovery"}, {Function(m) m.EDLBtn, "edl"},
            {Function(m) m.DownBtn, "download"}, {Function(m) m.PowerBtn, "off"}}
        For Each item In menu
            App.Answer("确定")
            App.Click(item.Key)
            Assert.Equal(item.Value, App.Ctl("get mode"))
            App.Ctl("power on")
        Next
        Dim boot = App.Ctl("get boot_time")
        App.Answer("确定")
        ' A normal reboot shows only as a changed boot time. After it, a cancelled power-off must
        ' leave the phone in adb mode.
        App.Click(Function(m) m.RebootBtn)
        Assert.NotEqual(boot, App.Ctl("get boot_time"))
        App.Answer("取消")
        App.Click(Function(m) m.PowerBtn)
        Assert.Equal("adb", App.Ctl("get mode"))
    End Sub

    <Fact>
    Public Sub KeyButtonsSendTheirKeyCodes()
        App.Page(0)
        App.Ctl("set keys []")
        For Each key In New Func(Of 搞机工具箱.Main, Button)() {
                Function(m) m.HomeBtn, Function(m) m.BackBtn, Function(m) m.MulBtn, Function(m) m.LSBtn,
                Function(m) m.MuteBtn, Function(m) m.VolPBtn, Function(m) m.VolMBtn}
            App.Click(key)
        Next
        ' The Android key codes in click order: home 3, back 4, recent apps 187, power 26, mute
        ' 164, volume up 24, volume down 25. Line feeds and spaces are removed so the layout of
        ' the reply doesn't matter.
        Assert.Equal("[3,4,187,26,164,24,25]", App.Ctl("get keys").Replace(vbLf, "").Replace(" ", ""))
        ' Sets the simulated screen on again after the key presses.
        App.Ctl("set screen_on true")
    End Sub

    <Fact>
    Public Sub ScreenshotIsPulledToThePcAndDeletedFromThePhone()
        App.Page(0)
        App.Settings.PushToPc = True
        App.Settings.PushToPcDel = True
        Dim folder = Path.Combine(Application.StartupPath, "Screenshots")
        Directory.CreateDirectory(folder)
        Dim before = Directory.GetFiles(folder)
        App.Click(Function(m) m.SCBtn)
        ' Single fails unless exactly one new file appeared in the folder after the click.
        Dim shot = Directory.GetFiles(folder).Except(before).Single()
        Assert.EndsWith(".png", shot)
        Assert.DoesNotContain("/sdcard/" & Path.GetFileName(shot), App.Ctl("get files"))
        App.Settings.PushToPc = False
        App.Settings.PushToPcDel = False
    End Sub

    <Fact>
    Public Sub CompactWindowHidesTheSidePanels()
        App.Page(4)
        ' Raises the form's Label36_Click handler by name. The test then shows both side cards
        ' again for later tests.
        App.Raise("Label36_Click", EventArgs.Empty)
        Dim m = App.Main
        Assert.Equal(450, m.Width)
        Assert.False(m.MaterialCard4.Visible)
        Assert.True(App.OnUi(Function(f) f.MaterialCard9.Visible))
        App.OnUi(Sub(f)
                     f.MaterialCard4.Visible = True
                     f.MaterialCard13.Visible = True
                 End Sub)
    End Sub
End Class
