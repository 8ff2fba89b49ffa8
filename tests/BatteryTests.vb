<Collection("app")>
Public Class BatteryTests
    Private Shared Function Battery() As String
        Return App.Phone("shell dumpsys battery")
    End Function

    <Fact>
    Public Sub BatteryInfoIsShownAndRefreshedWhileThePageIsOpen()
        App.Page(4)
        Dim main = App.Main
        App.WaitFor(Function() main.BatSpec.Text = "电量：85%  电压：4.35V  温度：31.2℃")
        App.WaitFor(Function() main.BatReadInfo.Text.Contains("level: 85"))
        App.Phone("shell dumpsys battery set level 40")
        ' Only five seconds are allowed: the page must poll on its own while open, without being
        ' reopened.
        App.WaitFor(Function() main.BatReadInfo.Text.Contains("level: 40"), 5)
        App.Phone("shell dumpsys battery reset")
        ' An unknown level costs one dialog. The page is reopened so its loaders run again and
        ' show N/A, and the level is then put back to 85.
        App.Ctl("set battery/level unknown")
        App.Answer("确定")
        App.Page(4)
        App.WaitFor(Function() main.BatSpec.Text = "电量：N/A")
        App.Ctl("set battery/level 85")
    End Sub

    <Fact>
    Public Sub ChargingSwitchesClearEachOtherAndRestore()
        App.Page(4)
        App.OnUi(Sub(m) m.SetACCharge.Checked = True)
        Assert.Contains("AC powered: true", Battery())
        App.OnUi(Sub(m) m.SetUSBCharge.Checked = True)
        Assert.False(App.Main.SetACCharge.Checked)
        Assert.Contains("USB powered: true", Battery())
        App.OnUi(Sub(m) m.SetWirelessCharge.Checked = True)
        Assert.False(App.Main.SetUSBCharge.Checked)
        Assert.Contains("Wireless powered: true", Battery())
        App.OnUi(Sub(m) m.SetNoCharge.Checked = True)
        Assert.False(App.Main.SetWirelessCharge.Checked)
        Assert.Contains("status: 1", Battery())
        App.OnUi(Sub(m) m.SetNoCharge.Checked = False)
        Assert.Contains("status: 2", Battery())
        App.Phone("shell dumpsys battery set ac 1")
        App.Click(Function(m) m.RestoreBat)
        Assert.Contains("AC powered: false", Battery())
    End Sub

    <Fact>
    Public Sub SetsLevelAndTemperatureAfterConfirmationButNotBelowAbsoluteZero()
        App.Page(4)
        App.OnUi(Sub(m)
                     m.BatPer.Text = "50"
                     ' BatVol holds a temperature in degrees, which is sent in tenths: 36.5
                     ' becomes 365.
                     m.BatVol.Text = "36.5"
                 End Sub)
        App.Answer("取消")
        App.Click(Function(m) m.ChangeBatPer)
        Assert.Contains("level: 85", Battery())
        App.Answer("确定")
        App.Click(Function(m) m.ChangeBatPer)
        App.Answer("确定")
        App.Click(Function(m) m.ChangeBatVol)
        Assert.Contains("level: 50", Battery())
        Assert.Contains("temperature: 365", Battery())
        ' -300 is below absolute zero (-273.15 °C), so the job refuses after two dialogs and the
        ' temperature stays at 365.
        App.OnUi(Sub(m) m.BatVol.Text = "-300")
        App.Answer("确定", "确定")
        App.Click(Function(m) m.ChangeBatVol)
        Assert.True(App.Shown("开尔文的棺材板压不住了！"))
        Assert.Contains("temperature: 365", Battery())
        App.Phone("shell dumpsys battery reset")
    End Sub

    <Fact>
    Public Sub MonitorSamplesAtTheChosenIntervalUntilStopped()
        App.Page(4)
        App.OnUi(Sub(m) m.SampleBat.SelectedItem = "1s")
        App.Click(Function(m) m.BatStaStart)
        Dim main = App.Main
        Assert.Equal("停止", main.BatStaStart.Text)
        ' The first row is taken at once, at 00:00:00, with level 85 and 31.2 degrees. The wait
        ' for 00:00:02 then shows the 1 s spacing.
        Assert.Matches("^00:00:00 +85 +31.2\r\n", main.batSta.Text)
        App.WaitFor(Function() main.batSta.Text.Contains("00:00:02"))
        Assert.Matches("^00:00:00 .*\r\n00:00:01 .*\r\n00:00:02 ", main.batSta.Text)
        Assert.Equal(1000, main.TimerBat.Interval)
        App.Click(Function(m) m.BatStaStart)
        Assert.Equal("开始", main.BatStaStart.Text)
        Assert.False(main.TimerBat.Enabled)
        ' With USB off, starting the monitor writes a disconnected row instead of values; the last
        ' click stops it again.
        App.Ctl("usb off")
        App.Click(Function(m) m.BatStaStart)
        App.Ctl("usb on")
        Assert.StartsWith("00:00:00      设备已断开  " & vbCrLf, main.batSta.Text)
        App.Click(Function(m) m.BatStaStart)
    End Sub
End Class
