Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Logging
Imports System.Threading
Partial Public Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' Asks for confirmation, then converts the seconds typed in LockScrDura to milliseconds for
    ''' the device setting (30 becomes 30000). It then reads the value back so the label shows what
    ''' the device actually stored. The read-back output has its line break removed before dividing
    ''' by 1000, so 30000 is shown as 30 s.
    ''' </summary>
    Private Sub AutoLockScreen_Click(sender As Object, e As EventArgs) Handles AutoLockScreen.Click
        If runCmd.Msgbox2(Me, "二次确认", "修改自动锁屏时间为 " + LockScrDura.Text + "s " + "?", "确定", True, "取消") = "OK" Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put system screen_off_timeout " & LockScrDura.Text * 1000)
            runCmd.SnackBar(Me, "已修改自动锁屏时间为 " + LockScrDura.Text + "s", 3000) '触发SnackBar事件
            LockDuraNow.Text = "当前锁屏时间：" & Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell settings get system screen_off_timeout"), vbCrLf, "") / 1000 & " s"
        End If
    End Sub

    ''' <summary>
    ''' This handler and the six that follow each send one Android key code through
    ''' runCmd.InputKeyevent to the selected device. They then flash a half-second snackbar naming
    ''' the key.
    ''' </summary>
    Private Sub HomeBtn_Click(sender As Object, e As EventArgs) Handles HomeBtn.Click
        runCmd.InputKeyevent("3", ConnDevice.Text)
        runCmd.SnackBar(Me, "主页", 500)
    End Sub

    Private Sub MulBtn_Click(sender As Object, e As EventArgs) Handles MulBtn.Click
        runCmd.InputKeyevent("187", ConnDevice.Text)
        runCmd.SnackBar(Me, "多任务", 500)
    End Sub

    Private Sub BackBtn_Click(sender As Object, e As EventArgs) Handles BackBtn.Click
        runCmd.InputKeyevent("4", ConnDevice.Text)
        runCmd.SnackBar(Me, "返回", 500)
    End Sub

    Private Sub LSBtn_Click(sender As Object, e As EventArgs) Handles LSBtn.Click
        runCmd.InputKeyevent("26", ConnDevice.Text)
        runCmd.SnackBar(Me, "电源", 500)
    End Sub

    Private Sub MuteBtn_Click(sender As Object, e As EventArgs) Handles MuteBtn.Click
        runCmd.InputKeyevent("164", ConnDevice.Text)
        runCmd.SnackBar(Me, "静音", 500)
    End Sub

    Private Sub VolPBtn_Click(sender As Object, e As EventArgs) Handles VolPBtn.Click
        runCmd.InputKeyevent("24", ConnDevice.Text)
        runCmd.SnackBar(Me, "增加音量", 500)
    End Sub

    Private Sub VolMBtn_Click(sender As Object, e As EventArgs) Handles VolMBtn.Click
        runCmd.InputKeyevent("25", ConnDevice.Text)
        runCmd.SnackBar(Me, "减小音量", 500)
    End Sub

    Private Sub SCBtn_Click(sender As Object, e As EventArgs) Handles SCBtn.Click
        ' The timestamp becomes the screenshot file name, so each capture gets its own file unless
        ' two land in the same second.
        Dim nowInfo = DateAndTime.Now.ToString("yyyy-MM-dd_HH-mm-ss")
        runCmd.SC("adb -s " & ConnDevice.Text & " shell /system/bin/screencap -p /sdcard/" & nowInfo & ".png")
        runCmd.SnackBar(Me, "已保存 " + nowInfo + ".png 在手机存储", 3000) '触发SnackBar事件
        ' The pull copies the PNG into a Screenshots folder beside the executable. The quotes
        ' around that path keep it working when the startup path contains spaces.
        If My.Settings.PushToPc = True Then
            runCmd.SC("adb -s " & ConnDevice.Text & " pull /sdcard/" & nowInfo & ".png " & """" & Application.StartupPath & "\Screenshots""")
            runCmd.SnackBar(Me, "已推送 " + nowInfo + ".png 到Screenshots目录", 3000) '触发SnackBar事件
        End If
        ' PushToPc_CheckedChanged clears PushToPcDel whenever pushing is turned off. So the phone
        ' copy is deleted only in a run that also pulled it to the PC.
        If My.Settings.PushToPcDel = True Then
            runCmd.SC("adb -s " & ConnDevice.Text & " shell rm /sdcard/" & nowInfo & ".png")
        End If
    End Sub

    Private Sub RebootBtn_Click(sender As Object, e As EventArgs) Handles RebootBtn.Click
        ' Msgbox2 returns "OK" when the first (confirm) button is chosen. The device is rebooted
        ' only then.
        If runCmd.Msgbox2(Me, "二次确认", "重启?", "确定", True, "取消") = "OK" Then
            runCmd.SC("adb -s " & ConnDevice.Text & " shell reboot")
            runCmd.SnackBar(Me, "已重启", 3000) '触发SnackBar事件
        End If
    End Sub

    Private Sub FBBtn_Click(sender As Object, e As EventArgs) Handles FBBtn.Click
        If runCmd.Msgbox2(Me, "二次确认", "进入Fastboot模式?", "确定", True, "取消") = "OK" Then
            ' Here and in RecBtn_Click the command is "adb reboot" rather than "adb shell", so the
            ' reboot target is passed to adb itself.
            runCmd.SC("adb -s " & ConnDevice.Text & " reboot bootloader")
            runCmd.SnackBar(Me, "已重启并进入Fastboot模式", 3000) '触发SnackBar事件
        End If
    End Sub

    Private Sub RecBtn_Click(sender As Object, e As EventArgs) Handles RecBtn.Click
        If runCmd.Msgbox2(Me, "二次确认", "进入Recovery模式?", "确定", True, "取消") = "OK" Then
            runCmd.SC("adb -s " & ConnDevice.Text & " reboot recovery")
            runCmd.SnackBar(Me, "已重启并进入Recovery模式", 3000) '触发SnackBar事件
        End If
    End Sub

    Private Sub SAR_Click(sender As Object, e As EventArgs) Handles SAR.Click
        ' The editor text is written under the Script folder using FileBat's file name, replacing
        ' any existing file. It is then run in a visible cmd window. Shell returns at once, so the
        ' snackbar appears while the script may still be running.
        Dim FilePath As String = Application.StartupPath & "\Script\" & FileBat.FileName
        System.IO.File.WriteAllText(FilePath, BatScript.Text)
        Shell("cmd /c """ & FilePath & """", AppWinStyle.NormalFocus)
        runCmd.SnackBar(Me, "已启动", 3000) '触发SnackBar事件
    End Sub

    Private Sub PowerBtn_Click(sender As Object, e As EventArgs) Handles PowerBtn.Click
        If runCmd.Msgbox2(Me, "二次确认", "关机?", "确定", True, "取消") = "OK" Then
            runCmd.SC("adb -s " & ConnDevice.Text & " reboot -p")
            runCmd.SnackBar(Me, "已关机", 3000) '触发SnackBar事件
        End If
    End Sub

    ''' <summary>
    ''' These five handlers only show the other control windows. Those windows handle the devices
    ''' themselves.
    ''' </summary>
    Private Sub TouchSimu_Click(sender As Object, e As EventArgs) Handles TouchSimu.Click
        TouchSimuCtl.Show()
    End Sub

    Private Sub ScriptSimu_Click(sender As Object, e As EventArgs) Handles ScriptSimu.Click
        runCtl2Gen.Show()
    End Sub

    Private Sub BtnSimu_Click(sender As Object, e As EventArgs) Handles BtnSimu.Click
        keySimu2Gen.Show()
    End Sub

    Private Sub SysSimu_Click(sender As Object, e As EventArgs) Handles SysSimu.Click
        sysCtl2Gen.Show()
    End Sub

    Private Sub SoftSimu_Click(sender As Object, e As EventArgs) Handles SoftSimu.Click
        softSimu2Gen.Show()
    End Sub

    Private Sub TimerBat_Tick(sender As Object, e As EventArgs) Handles TimerBat.Tick
        ' The elapsed seconds are built up by adding one interval per tick. The counter is reset
        ' in BatStaStart_Click. With a 3000 ms interval, 1242 ticks give 3726 s, shown as
        ' 01:02:06.
        time += TimerBat.Interval / 1000
        Dim span As New TimeSpan(TimeSpan.TicksPerSecond * time)
        Dim elapsed As String = span.Hours.ToString("00") + ":" + span.Minutes.ToString("00") + ":" + span.Seconds.ToString("00")
        Try
            ' findstr with a space-separated string keeps lines containing either word. Splitting
            ' on "temperature:" assumes the level line comes first: part 0 holds "level: N" and
            ' part 1 the temperature in tenths of a degree, so 312 becomes 31.2.
            Dim battery As String = runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr ""temperature: level:""")
            batteryParts = Split(battery, "temperature:")
            Dim level As String = Replace(batteryParts(0), "level:", "")
            Dim temp As String = Math.Round(batteryParts(1) / 10, 2)
            batSta.SelectedText = elapsed & "        " & CInt(level) & "            " & temp & vbCrLf
            batSta.Focus()
            batSta.ScrollToCaret()
        Catch
            batSta.SelectedText = elapsed & "      设备已断开" & "  " & vbCrLf
        End Try
    End Sub

    Private Sub SetUSBCharge_CheckedChanged(sender As Object, e As EventArgs) Handles SetUSBCharge.CheckedChanged
        ' Clearing the other boxes fires their own CheckedChanged handlers synchronously. When
        ' switching from AC to USB, the AC handler's "battery reset" therefore runs before "set
        ' usb 1" below. A box that was already unchecked raises no event.
        If SetUSBCharge.Checked Then
            SetACCharge.Checked = False
            SetWirelessCharge.Checked = False
            SetNoCharge.Checked = False
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery set usb 1")
            runCmd.SnackBar(Me, "模拟USB充电", 3000) '触发SnackBar事件
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery reset")
            runCmd.SnackBar(Me, "已恢复真实电池信息", 3000) '触发SnackBar事件
        End If
    End Sub

    Private Sub SetACCharge_CheckedChanged(sender As Object, e As EventArgs) Handles SetACCharge.CheckedChanged
        ' Mirrors SetUSBCharge_CheckedChanged. Unchecking the USB box first triggers its reset,
        ' and only then is "set ac 1" sent.
        If SetACCharge.Checked Then
            SetWirelessCharge.Checked = False
            SetUSBCharge.Checked = False
            SetNoCharge.Checked = False
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery set ac 1")
            runCmd.SnackBar(Me, "模拟直流充电", 3000) '触发SnackBar事件
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery reset")
            runCmd.SnackBar(Me, "已恢复真实电池信息", 3000) '触发SnackBar事件
        End If
    End Sub

    ''' <summary>
    ''' The checkbox state is written straight into the allowDowngrade setting and persisted
    ''' immediately.
    ''' </summary>
    Private Sub AllowDg_CheckedChanged(sender As Object, e As EventArgs) Handles AllowDg.CheckedChanged
        If AllowDg.Checked Then
            My.Settings.allowDowngrade = True
        Else
            My.Settings.allowDowngrade = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub SavaPath_Click(sender As Object, e As EventArgs) Handles SavaPath.Click
        ' The phone-side path typed by the user is stored as the default push destination and
        ' saved at once.
        My.Settings.pushFilePath = RePathOnPhone.Text
        My.Settings.Save()
    End Sub

    Private Sub SaveDefPage_Click(sender As Object, e As EventArgs) Handles SaveDefPage.Click
        ' defPage is a shared field on the form. Whatever value it holds at click time becomes the
        ' start page saved in settings.
        My.Settings.StartPageIndex = defPage
        My.Settings.Save()
        runCmd.SnackBar(Me, "已设置默认启动页面", 3000) '触发SnackBar事件
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub commandText_KeyDown(Sender As Object, e As KeyEventArgs) Handles commandText.KeyDown
        ' Enter submits the command. Depending on the clearO and clearI settings, the output box
        ' is emptied first and the input box afterwards.
        If e.KeyCode = Keys.Enter Then
            If My.Settings.clearO = True Then
                resultArea.Text = ""
            End If
            If commandText.Text = "adb shell" Then
                runCmd.Msgbox2(Me, "ERROR", "shell后的命令为空！", "确定", False, "取消")
            Else
                If commandText.Text.Contains("--user 0") Then
                    ' The first button here is "cancel operation", so Msgbox2 returning "OK" means
                    ' the user backed out. Only the second button lets the command through.
                    If runCmd.Msgbox2(Me, "警告", "强制卸载系统软件可导致无法开机！", "取消操作", True, "继续卸载") = "OK" Then Exit Sub
                End If
                ' Only text starting with "adb" or "fastboot" (case-sensitive) is run. Anything
                ' else is rejected and the input is cleared.
                If Not (commandText.Text.StartsWith("adb") Or commandText.Text.StartsWith("fastboot")) Then
                    MsgBox("非adb或fastboot命令！", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "错误")
                    commandText.Text = ""
                    Exit Sub
                End If
                ' SelectedText inserts at the caret. resultArea_TextChanged moves the caret to the
                ' end after every change, so each sent/returned pair is appended in order.
                resultArea.SelectedText = "[SED]:" + vbCrLf + commandText.Text + vbCrLf
                resultArea.SelectedText = "[RTN]:" + vbCrLf + runCmd.SC(commandText.Text) + vbCrLf
                commandText.isFocused = True
                If My.Settings.clearI = True Then
                    commandText.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub resultArea_TextChanged(sender As Object, e As EventArgs) Handles resultArea.TextChanged
        ' Keeping the caret at the end makes the next SelectedText write append rather than insert
        ' mid-text. Focus then returns to the command box for the next entry.
        resultArea.SelectionStart = resultArea.Text.Length
        resultArea.ScrollToCaret()
        commandText.Focus()
    End Sub

    Private Sub ClearInput_CheckedChanged(sender As Object, e As EventArgs) Handles ClearInput.CheckedChanged
        ' Read by commandText_KeyDown to decide whether the input box is cleared after each
        ' command.
        If ClearInput.Checked Then
            My.Settings.clearI = True
        Else
            My.Settings.clearI = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub ClearOutput_CheckedChanged(sender As Object, e As EventArgs) Handles ClearOutput.CheckedChanged
        ' Read by commandText_KeyDown to decide whether earlier output is wiped before each
        ' command.
        If ClearOutput.Checked Then
            My.Settings.clearO = True
        Else
            My.Settings.clearO = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' These four handlers each pass one fixed web page to runCmd.JumpWeb.
    ''' </summary>
    Private Sub MaterialButton6_Click(sender As Object, e As EventArgs) Handles MaterialButton6.Click
        runCmd.JumpWeb("https://space.bilibili.com/100000001")
    End Sub

    Private Sub MaterialButton7_Click(sender As Object, e As EventArgs) Handles MaterialButton7.Click
        runCmd.JumpWeb("http://www.coolapk.com/u/100001")
    End Sub

    Private Sub MaterialButton8_Click(sender As Object, e As EventArgs) Handles MaterialButton8.Click
        runCmd.JumpWeb("https://www.toolbox-site.example/")
    End Sub

    Private Sub MaterialButton9_Click(sender As Object, e As EventArgs) Handles MaterialButton9.Click
        runCmd.JumpWeb("https://www.toolbox-site.example/joingroup/")
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub AutoFillPkg_CheckedChanged(sender As Object, e As EventArgs) Handles AutoFillPkg.CheckedChanged
        ' With auto-fill on, the package box is locked because its text is supplied automatically.
        ' Switching to manual unlocks it and clears any filled-in name.
        If AutoFillPkg.Checked Then
            My.Settings.autoFill = True
            pkg.Enabled = False
            pkg.Hint = "软件包名(关闭自动填充可手动输入)"
            My.Settings.Save()
        Else
            pkg.Enabled = True
            My.Settings.autoFill = False
            pkg.Hint = "软件包名"
            My.Settings.Save()
            pkg.Text = ""
        End If
    End Sub

    Private Sub PushToPc_CheckedChanged(sender As Object, e As EventArgs) Handles PushToPc.CheckedChanged
        ' Disabling the push option also disables and clears the delete-after-push option. This
        ' keeps the two settings consistent for SCBtn_Click.
        If PushToPc.Checked Then
            My.Settings.PushToPc = True
            PushToPcDel.Enabled = True
        Else
            My.Settings.PushToPc = False
            PushToPcDel.Enabled = False
            PushToPcDel.Checked = False
            My.Settings.PushToPcDel = False
        End If
    End Sub

    Private Sub PushToPcDel_CheckedChanged(sender As Object, e As EventArgs) Handles PushToPcDel.CheckedChanged
        If PushToPcDel.Checked Then
            My.Settings.PushToPcDel = True
        Else
            My.Settings.PushToPcDel = False
        End If
    End Sub

    Private Sub LogInfo_Click(sender As Object, e As EventArgs) Handles LogInfo.Click
        ' cmd opens log.txt with its associated program. The relative name is resolved against the
        ' process's current directory.
        Shell("cmd /c log.txt")
    End Sub

    Private Sub TabPage10_Click(sender As Object, e As EventArgs) Handles TabPage10.Click

    End Sub

    Private Sub PhbUniApk_Click(sender As Object, e As EventArgs) Handles PhbUniApk.Click
        If Not GetApkExist() Then
            runCmd.Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", False, "取消")
            Exit Sub
        End If
        ' The package must appear in the third-party package list. The check is a substring match
        ' on the whole output.
        If runCmd.SC("adb -s " + ConnDevice.Text + " shell pm list package -3").Contains(pkg.Text) Then
            ' The SDK level picks the transaction index used below. Versions outside 25 to 33 exit
            ' with a message before any service call is made.
            Dim sdkv = Int(runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.build.version.sdk")) '获取版本号
            Dim index As Integer = 0 '建立索引
            Select Case sdkv '通过Select关键字进行多分支判断
                Case Is < 25 '小于25（即小于7.1.2版本）时，脚本输出提示
                    runCmd.Msgbox2(Me, "ERROR", "本功能不支持安卓7.1.2以下的系统", "知道了", True, "取消")
                    Exit Sub
                Case 25 '当版本号是25（即7.1.2）时，索引为145
                    index = 145
                Case 26 '当版本号是26（即8.0.0）时，索引为151
                    index = 151
                Case 27 '当版本号是27（即8.1.0）时，索引为151
                    index = 151
                Case 28 '当版本号是28（即9.0.0）时，索引为152
                    index = 152
                Case 29 '当版本号是29（即10.0.0）时，索引为151
                    index = 151
                Case 30 '当版本号是30（即11.0.0）时，索引为156
                    index = 156
                Case 31 '当版本号是31（即12.0.0）时，索引为136
                    index = 136
                Case 32 '当版本号是32（即12.1.0）时，索引为136
                    index = 136
                Case 33 '当版本号是33（即13.0.0）时，索引为133
                    index = 133
                Case Is > 33 '大于33（即大于13.0.0版本）时，脚本输出提示
                    runCmd.Msgbox2(Me, "ERROR", "本功能不支持安卓13以上的系统", "知道了", True, "取消")
                    Exit Sub
            End Select
            ' The query uses index + 1, and any "1" in the reply is taken to mean uninstall is
            ' currently blocked. On SDK 30, for example, the query uses 157 and the change uses
            ' 156.
            If runCmd.SC("adb -s " + ConnDevice.Text + " shell service call package " & index + 1 & " s16 " & pkg.Text & " i32 0").Contains("1") Then
                Dim uniStatus As String = "已被禁止卸载，是否允许？"
                If runCmd.Msgbox2(Me, "状态", pkg.Text + " " + uniStatus, "允许", True, "取消") = "OK" Then
                    runCmd.SC("adb -s " + ConnDevice.Text + " shell service call package " & index & "  s16  " & pkg.Text & " i32 0 i32 0")
                    runCmd.SnackBar(Me, "已允许卸载 " + pkg.Text, 3000) '触发SnackBar事件
                End If
            Else
                Dim uniStatus As String = "当前可卸载，是否禁止卸载？"
                If runCmd.Msgbox2(Me, "状态", pkg.Text + " " + uniStatus, "禁止", True, "取消") = "OK" Then
                    ' The trailing i32 1 asks to block uninstall (i32 0 in the branch above allows
                    ' it). The query is then repeated to confirm the device accepted the change.
                    runCmd.SC("adb -s " + ConnDevice.Text + " shell service call package " & index & "  s16  " & pkg.Text & " i32 1 i32 0")
                    If runCmd.SC("adb -s " + ConnDevice.Text + " shell service call package " & index + 1 & " s16 " & pkg.Text & " i32 0").Contains("1") Then
                        runCmd.SnackBar(Me, "已禁止卸载 " + pkg.Text, 3000) '触发SnackBar事件
                    Else
                        runCmd.SnackBar(Me, "当前系统不允许此操作，本功能不可用！" + pkg.Text, 3000)
                    End If
                End If
            End If
        Else
            runCmd.Msgbox2(Me, "ERROR", "本功能仅适用于第三方软件！", "确定", False, "取消")
        End If
    End Sub

    Private Sub Label36_Click(sender As Object, e As EventArgs) Handles Label36.Click
        ' Hides the side panels and shrinks the form to the 450-pixel width kept in the shared
        ' formWidth field. The window is then minimized and restored.
        Label14.Visible = False
        MaterialCard4.Visible = False
        MaterialCard13.Visible = False
        Label15.Visible = False
        Label36.Left = 40
        MaterialCard9.Left = 40
        formWidth = 450
        Me.Width = formWidth
        Me.WindowState = FormWindowState.Minimized
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub TabPage4_Click(sender As Object, e As EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub LANDebug_Click(sender As Object, e As EventArgs) Handles LANDebug.Click
        ' The button reads "断开" only when ConnDevice_SelectedIndexChanged found a network serial.
        ' A confirmed disconnect ends the whole application through End.
        If LANDebug.Text = "断开" Then
            If runCmd.SC("adb -s " + ConnDevice.Text + " disconnect " + ConnDevice.Text).Contains("disconnected") Then
                runCmd.Msgbox2(Me, "完成", "已断开 " + ConnDevice.Text + "。请重启软件！", "确定", False, "退出软件")
                End
            End If
            Exit Sub
        End If
        LANDebug.Text = "连接中..."
        ' The connection runs on a worker thread. Start does not wait, so the "connecting" text is
        ' replaced almost immediately.
        Dim LABADB As Threading.Thread = New Threading.Thread(AddressOf RunLABADB)
        LABADB.Start()
        LANDebug.Text = "网络调试"
    End Sub

    Sub RunLABADB()
        ' Runs off the UI thread and touches controls. It relies on
        ' CheckForIllegalCrossThreadCalls being turned off in ConnDevice_SelectedIndexChanged.
        Dim inetLine As String = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell ip addr show to 0.0.0.0/0 scope global | findstr inet"), "/")(0)
        ' A line like "    inet A.B.C.D/24 brd ..." is cut at the first "/", then "inet " and all
        ' spaces are removed, leaving just the address.
        Dim phoneIp As String = Replace(Replace(inetLine, "inet ", ""), " ", "")
        ' adb reports "restarting" when the device switches to TCP on port 5555. That is also the
        ' port "adb connect" uses when none is given.
        If runCmd.SC("adb -s " + ConnDevice.Text + " tcpip 5555").Contains("restarting") Then
            If runCmd.SC("adb connect " + phoneIp).Contains("connected") Then
                runCmd.Msgbox2(Me, "连接成功！", "请在列表内选择网络设备，连接后即可断开数据线！", "确定", False, "确定")
                ' Refreshing the device list lets the new network entry appear for selection.
                RefreshDevices.PerformClick()
            Else
                runCmd.Msgbox2(Me, "连接失败！", "手机与电脑必须处于同一局域网，请检查网络设置！", "确定", False, "确定")
            End If
        End If
    End Sub

    Private Sub ConnText_Click(sender As Object, e As EventArgs) Handles ConnText.Click

    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub BatStaStart_Click(sender As Object, e As EventArgs) Handles BatStaStart.Click
        ' A running click count drives a start/stop toggle.
        batStaClicks = batStaClicks + 1
        ' Choices not listed leave the previous interval in place.
        Select Case SampleBat.SelectedItem.ToString
            Case "1s"
                TimerBat.Interval = 1000
            Case "3s"
                TimerBat.Interval = 3000
            Case "5s"
                TimerBat.Interval = 5000
            Case "10s"
                TimerBat.Interval = 10000
            Case "30s"
                TimerBat.Interval = 30000
            Case "60s"
                TimerBat.Interval = 60000
        End Select
        ' The elapsed counter restarts on every start or stop click.
        time = 0
        ' "/" binds tighter than Mod, so an odd count gives 0.5 and starts sampling, while an even
        ' count gives 0 and stops. For example, clicks 1 and 3 start it, and clicks 2 and 4 stop
        ' it.
        If batStaClicks / 2 Mod 1 <> 0 Then
            batSta.Text = ""
            TimerBat.Enabled = True
            BatStaStart.Icon = My.Resources.stop_circle_outline
            BatStaStart.Text = "停止"
            Try
                ' The first sample is taken immediately as 00:00:00, because the timer's first
                ' tick comes only after one full interval.
                Dim battery As String = runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr ""temperature: level:""")
                batteryParts = Split(battery, "temperature:")
                Dim level As String = Replace(batteryParts(0), "level:", "")
                Dim temp As Double = Math.Round(batteryParts(1) / 10, 2)
                batSta.SelectedText = "00:00:00        " & CInt(level) & "            " & temp & vbCrLf
            Catch
                batSta.SelectedText = "00:00:00      设备已断开" & "  " & vbCrLf
            End Try
        Else
            TimerBat.Enabled = False
            BatStaStart.Icon = My.Resources.play
            BatStaStart.Text = "开始"
        End If
    End Sub

    Private Sub ConnDevice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ConnDevice.SelectedIndexChanged
        ' Turning off cross-thread checks lets GetDeviceData and RunLABADB update controls from
        ' worker threads.
        CheckForIllegalCrossThreadCalls = False
        t = New Threading.Thread(AddressOf GetDeviceData)
        t.Start()
        ' Serials containing ":" or "tcp" are treated as network connections, so the button offers
        ' to disconnect instead of starting network debugging.
        If ConnDevice.Text.Contains(":") Or ConnDevice.Text.Contains("tcp") Then
            LANDebug.Text = "断开"
        Else
            LANDebug.Text = "网络调试"
        End If
        ' The model name is fetched synchronously on the UI thread while GetDeviceData keeps
        ' running on thread t.
        ConnText.Text = "设备信息：" + runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.product.model")
    End Sub
End Class
