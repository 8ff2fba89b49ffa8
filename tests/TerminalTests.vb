''' <summary>
''' Tests the terminal page (page 7), whose output starts with a mode line, ADB or FASTBOOT, above
''' the device list. A command typed into the input runs when Enter reaches commandText_KeyDown,
''' which Type raises directly. Open waits for the device list, whose lines hold a tab, so checks
''' start after the page's own output.
''' </summary>
<Collection("app")>
Public Class TerminalTests
    Private Shared Sub Type(command As String)
        App.OnUi(Sub(m) m.commandText.Text = command)
        App.Raise("commandText_KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    Private Shared Sub Open()
        App.Page(7)
        App.WaitFor(Function() App.Main.resultArea.Text.Contains(vbTab))
    End Sub

    <Fact>
    Public Sub ModeLineShowsAdbOrFastbootWithTheDevices()
        App.Page(7)
        Dim main = App.Main
        App.WaitFor(Function() main.resultArea.Text.Contains("PHONE1234" & vbTab & "device"))
        Assert.StartsWith("当前模式：ADB", main.resultArea.Text)
        ' Sends the phone to the bootloader; the call after the checks brings it back to adb for
        ' later tests.
        App.Phone("reboot bootloader")
        App.Page(7)
        App.WaitFor(Function() main.resultArea.Text.Contains("PHONE1234" & vbTab & "fastboot"))
        Assert.StartsWith("当前模式：FASTBOOT", main.resultArea.Text)
        搞机工具箱.runCmd.SC("fastboot reboot")
    End Sub

    <Fact>
    Public Sub RunsTypedAdbCommandsAndClearsAsSet()
        Open()
        App.Settings.clearI = True
        App.Settings.clearO = True
        Type("adb shell getprop ro.product.model")
        Dim main = App.Main
        ' With both clear settings on, the output holds only this command and its reply, and the
        ' input is emptied.
        Assert.Equal("[SED]:" & vbCrLf & "adb shell getprop ro.product.model" & vbCrLf & "[RTN]:" & vbCrLf & "Pixel 5" & vbCrLf & vbCrLf, main.resultArea.Text)
        Assert.Equal("", main.commandText.Text)
        App.Settings.clearI = False
        App.Settings.clearO = False
        ' With both off, the input stays and the earlier reply remains in the output.
        Type("adb shell settings put system font_scale 1.0")
        Assert.Equal("adb shell settings put system font_scale 1.0", main.commandText.Text)
        Assert.Contains("Pixel 5", main.resultArea.Text)
    End Sub

    <Fact>
    Public Sub RefusesBareShellAndNonAdbCommandsAndWarnsOnUser0()
        Open()
        App.OnUi(Sub(m) m.resultArea.Text = "")
        Dim mark = App.Mark()
        App.Answer("确定")
        Type("adb shell")
        Assert.True(App.Shown("shell后的命令为空！", mark))
        Type("rm -rf /")
        Assert.Equal("", App.Main.commandText.Text)
        ' Declining the user-0 uninstall warning runs nothing: the output stays empty and the
        ' package stays installed.
        App.Answer("取消操作")
        Type("adb shell pm uninstall -k --user 0 com.android.vending")
        Assert.True(App.Shown("强制卸载系统软件可导致无法开机！", mark))
        Assert.Equal("", App.Main.resultArea.Text)
        Assert.Equal("true", App.Ctl("get packages/com.android.vending/installed"))
    End Sub
End Class
