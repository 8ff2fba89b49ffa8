' Event handlers on the main form that change settings on an Android device. Each handler builds
' an adb command line and passes it to runCmd.SC, then reports back through runCmd.SnackBar or
' runCmd.Msgbox2. Every command targets the device whose serial is in ConnDevice.Text through adb
' -s, so that box must name the connected device before any handler runs. Sliders preview a scale
' while the mouse moves and send it only on mouse up. The charge checkboxes clear one another,
' which re-enters their own handlers, and the theme button cycles the shared colorNum counter and
' saves the choice to My.Settings.
Imports MaterialSkin
Imports MaterialSkin.Controls
Imports System
Imports System.Net.WebRequestMethods
Imports System.Web
Imports Microsoft.Win32
Imports System.Threading

Partial Public Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' Each checked box adds one pm disable-user call for its package, run one after another in the
    ''' order below. Unchecked boxes send nothing, so a package disabled earlier is not re-enabled
    ''' here. The snackbar appears once, after the last command.
    ''' </summary>
    Private Sub DisableAll_Click(sender As Object, e As EventArgs) Handles DisableAll.Click
        If bk.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.podcasts")
        End If
        If one.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.subscriptions.red")
        End If
        If gb.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.inputmethod.latin")
        End If
        If pay.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.walletnfcrel")
        End If
        If gsf.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.gsf")
        End If
        If ytb.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.youtube.music")
        End If
        If chm.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.android.chrome")
        End If
        If store.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.android.vending")
        End If
        If bt.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.backuptransport")
        End If
        If gms.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.gms")
        End If
        If sousuo.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.googlequicksearchbox")
        End If
        If duo.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.tachyon")
        End If
        If dy.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.videos")
        End If
        If map.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.maps")
        End If
        If xc.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.photos")
        End If
        If dri.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.apps.docs")
        End If
        If yx.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.gm")
        End If
        If yy.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell pm disable-user com.google.android.music")
        End If
        runCmd.SnackBar(Me, "已禁用所选项", 3000)
    End Sub

    ''' <summary>
    ''' In DPI mode the typed number goes straight to wm density. In any other mode, the typed value
    ''' and the current resolution from GetReso are handed to GetDensDPI, and its result becomes the
    ''' density.
    ''' </summary>
    Private Sub ChangeDens_Click(sender As Object, e As EventArgs) Handles ChangeDens.Click
        If DensType.SelectedItem.ToString() = "DPI" Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell wm density " + DensNum.Text)
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell wm density " & GetDensDPI(DensNum.Text, GetReso()))
        End If
        runCmd.SnackBar(Me, "修改完成！", 3000)
        ' GetDens runs on a new thread, so the click handler returns without waiting for the
        ' refreshed density.
        Dim refreshThread As Thread = New Thread(Sub() GetDens())
        refreshThread.Start()
    End Sub

    Private Sub ChangeReso_Click(sender As Object, e As EventArgs) Handles ChangeReso.Click
        ' The two boxes are joined as WIDTHxHEIGHT. For example, 1080 and 2400 send "wm size
        ' 1080x2400".
        runCmd.SC("adb -s " + ConnDevice.Text + " shell wm size " + ResoX.Text + "x" + ResoY.Text)
        runCmd.SnackBar(Me, "修改完成！", 3000)
    End Sub

    Private Sub RestoreDens_Click(sender As Object, e As EventArgs) Handles RestoreDens.Click
        ' "reset" drops the density override so the device goes back to its own value; RestoreReso
        ' does the same for wm size.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell wm density reset")
        runCmd.SnackBar(Me, "已恢复默认", 3000)
    End Sub

    Private Sub RestoreReso_Click(sender As Object, e As EventArgs) Handles RestoreReso.Click
        runCmd.SC("adb -s " + ConnDevice.Text + " shell wm size reset")
        runCmd.SnackBar(Me, "已恢复默认", 3000)
    End Sub

    Private Sub DensType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DensType.SelectedIndexChanged
        ' The hint shows which unit, DPI or the other mode, ChangeDens will read the number as.
        DensNum.Hint = DensType.SelectedItem.ToString()
    End Sub

    ''' <summary>
    ''' The handler builds one comma-separated icon_blacklist from the checkboxes. Each checked box
    ''' adds its icon name with a trailing comma, and an unchecked box adds an empty string.
    ''' </summary>
    Private Sub HideStaIco_Click(sender As Object, e As EventArgs) Handles HideStaIco.Click
        Dim volumeIcon As String
        If CheckButtonZEN.Checked = True Then
            volumeIcon = "volume,"
        Else
            volumeIcon = ""
        End If
        Dim batteryIcon As String
        If CheckButtonBAT.Checked = True Then
            batteryIcon = "battery,"
        Else
            batteryIcon = ""
        End If
        Dim nfcIcon As String
        If nfc.Checked = True Then
            nfcIcon = "nfc,"
        Else
            nfcIcon = ""
        End If
        Dim headsetIcon As String
        If CheckButtonear.Checked = True Then
            headsetIcon = "headset,"
        Else
            headsetIcon = ""
        End If
        Dim castIcon As String
        If CheckButtoncast.Checked = True Then
            castIcon = "cast,"
        Else
            castIcon = ""
        End If
        Dim mobileIcon As String
        If CheckButtonMOBILE.Checked = True Then
            mobileIcon = "mobile,"
        Else
            mobileIcon = ""
        End If
        Dim wifiIcon, clockIcon As String
        If CheckButtontime.Checked = True Then
            clockIcon = "clock,"
        Else
            clockIcon = ""
        End If
        If CheckButtonWLAN.Checked = True Then
            wifiIcon = "wifi,"
        Else
            wifiIcon = ""
        End If
        Dim locationIcon, bluetoothIcon, airplaneIcon, alarmIcon As String
        If CheckButtonALARM.Checked = True Then
            alarmIcon = "alarm_clock,"
        Else
            alarmIcon = ""
        End If
        If CheckButtonAIR.Checked = True Then
            airplaneIcon = "airplane,"
        Else
            airplaneIcon = ""
        End If
        If CheckButtonBT.Checked = True Then
            bluetoothIcon = "bluetooth,"
        Else
            bluetoothIcon = ""
        End If
        If CheckButtonLOC.Checked = True Then
            locationIcon = "location,"
        Else
            locationIcon = ""
        End If
        ' The clock-seconds flag is written on every click, as 1 or 0, so unchecking the box turns
        ' it off again.
        If CheckBox1.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure clock_seconds 1")
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure clock_seconds 0")
        End If
        ' The value is inverted: a checked box writes 0, hiding rotation suggestions, and an
        ' unchecked box writes 1.
        If CheckButtonROT.Checked = True Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure show_rotation_suggestions 0")
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure show_rotation_suggestions 1")
        End If
        ' "rotate,ime," is always blacklisted, and the other names follow in this order, not the
        ' order they were declared. For example, with only battery and wifi checked the value is
        ' "rotate,ime,battery,wifi,". The whole list is rewritten each time, so unchecking a box
        ' unhides its icon.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure icon_blacklist rotate,ime," + volumeIcon + batteryIcon + clockIcon + mobileIcon + wifiIcon + alarmIcon + nfcIcon + headsetIcon + airplaneIcon + bluetoothIcon + locationIcon + castIcon)
        runCmd.SnackBar(Me, "完成", 3000)
    End Sub

    Private Sub IconMargin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IconMargin.SelectedIndexChanged
        ' The " " item matches but does nothing, so choosing it sends no command. Each dp item
        ' writes its number to sysui_rounded_content_padding; for example, "15dp" writes 15.
        Select Case IconMargin.SelectedItem.ToString()
            Case " "
            Case "0"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_rounded_content_padding 0")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "5dp"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_rounded_content_padding 5")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "10dp"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_rounded_content_padding 10")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "15dp"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_rounded_content_padding 15")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "20dp"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_rounded_content_padding 20")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "30dp"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_rounded_content_padding 30")
                runCmd.SnackBar(Me, "完成", 3000)
            ' The default item deletes the key instead of writing a value, so the system falls
            ' back to its own padding.
            Case "默认"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings delete secure sysui_rounded_content_padding")
                runCmd.SnackBar(Me, "完成", 3000)
        End Select
    End Sub

    ''' <summary>
    ''' Four global settings are written in sequence: the HTTP and HTTPS captive-portal check URLs,
    ''' the time zone, and the NTP server. The dialog that follows only advises toggling airplane
    ''' mode while on Wi-Fi to check the result.
    ''' </summary>
    Private Sub Killx_Click(sender As Object, e As EventArgs) Handles Killx.Click
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global captive_portal_http_url ""http://connect.rom.miui.com/generate_204""")
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global captive_portal_https_url ""https://connect.rom.miui.com/generate_204""")
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global time_zone Asia/Shanghai")
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global ntp_server ntp1.aliyun.com")
        runCmd.Msgbox2(Me, "操作完成！", "可在WiFi连接时手动开关飞行模式查看是否生效", "确定", False, "取消")
    End Sub

    Private Sub StaIconNum2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StaIconNum2.SelectedIndexChanged
        ' The chosen item is written to sysui_qqs_count; for example, "5" writes 5. The " " item
        ' sends nothing, and the default item deletes the key.
        Select Case StaIconNum2.SelectedItem.ToString()
            Case " "
            Case "3"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 3")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "4"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 4")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "5"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 5")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "6"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 6")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "7"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 7")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "8"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 8")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "9"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put secure sysui_qqs_count 9")
                runCmd.SnackBar(Me, "完成", 3000)
            Case "默认"
                runCmd.SC("adb -s " + ConnDevice.Text + " shell settings delete secure sysui_qqs_count")
                runCmd.SnackBar(Me, "完成", 3000)
        End Select
    End Sub

    ''' <summary>
    ''' An empty package box applies the rule to every app through "*"; otherwise only the typed
    ''' package is affected.
    ''' </summary>
    Private Sub HideNav_Click(sender As Object, e As EventArgs) Handles HideNav.Click
        ' HideNav, HideSta, HideBoth and ReBoth all write the same policy_control key. Each click
        ' therefore replaces the previous rule instead of adding to it: hiding the navigation bar
        ' and then the status bar leaves only the status rule.
        If pkg.Text = "" Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.navigation=*")
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.navigation=" + pkg.Text)
        End If
        runCmd.SnackBar(Me, "沉浸导航栏", 3000)
    End Sub

    Private Sub HideSta_Click(sender As Object, e As EventArgs) Handles HideSta.Click
        If pkg.Text = "" Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.status=*")
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.status=" + pkg.Text)
        End If
        runCmd.SnackBar(Me, "沉浸状态栏", 3000)
    End Sub

    Private Sub HideBoth_Click(sender As Object, e As EventArgs) Handles HideBoth.Click
        If pkg.Text = "" Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.full=*")
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.full=" + pkg.Text)
        End If
        runCmd.SnackBar(Me, "全部沉浸", 3000)
    End Sub

    Private Sub ReBoth_Click(sender As Object, e As EventArgs) Handles ReBoth.Click
        ' The restore writes immersive.full=null rather than deleting the key, which overwrites
        ' whichever immersive rule was set last.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global policy_control immersive.full=null")
        runCmd.SnackBar(Me, "已恢复", 3000)
    End Sub

    Private Sub SwitchTheme_Click(sender As Object, e As EventArgs) Handles SwitchTheme.Click
        ' colorNum is incremented before the Select, so a counter at 0 picks scheme 1. Each case
        ' applies a scheme, repaints the form, and stores the number in DThemeNum, saving it to
        ' persist.
        colorNum += 1
        Select Case colorNum
            Case 1
                SkinManager.ColorScheme = New ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey200, Accent.LightBlue200, TextShade.WHITE)
                Invalidate()
                My.Settings.DThemeNum = 1
                My.Settings.Save()
            Case 2
                SkinManager.ColorScheme = New ColorScheme(Primary.Teal700, Primary.Teal800, Primary.Teal200, Accent.DeepOrange200, TextShade.WHITE)
                Invalidate()
                My.Settings.DThemeNum = 2
                My.Settings.Save()
            Case 3
                SkinManager.ColorScheme = New ColorScheme(Primary.Indigo500, Primary.Indigo700, Primary.Indigo200, Accent.Pink200, TextShade.WHITE)
                Invalidate()
                My.Settings.DThemeNum = 3
                My.Settings.Save()
            Case 4
                SkinManager.ColorScheme = New ColorScheme(RGB(64, 78, 231), RGB(35, 27, 228), RGB(200, 203, 239), RGB(35, 155, 37), TextShade.WHITE)
                Invalidate()
                My.Settings.DThemeNum = 4
                My.Settings.Save()
            Case 5
                SkinManager.ColorScheme = New ColorScheme(RGB(166, 152, 1), RGB(142, 129, 0), RGB(224, 185, 221), RGB(34, 87, 254), TextShade.WHITE)
                Invalidate()
                My.Settings.DThemeNum = 5
                My.Settings.Save()
        End Select
        ' After scheme 5 the counter returns to 0, so the next click starts again at scheme 1. The
        ' cycle runs 1 through 5.
        If colorNum = 5 Then
            colorNum = 0
        End If
    End Sub

    ''' <summary>
    ''' The charge options act like radio buttons. Checking this one clears the other three, and
    ''' clearing a box that was checked raises its own CheckedChanged. If wireless was on, its
    ''' handler sends "battery reset" first, then this handler sends "set status 1", so the
    ''' simulated state still wins.
    ''' </summary>
    Private Sub SetNoCharge_CheckedChanged(sender As Object, e As EventArgs) Handles SetNoCharge.CheckedChanged
        If SetNoCharge.Checked = True Then
            SetACCharge.Checked = False
            SetWirelessCharge.Checked = False
            SetUSBCharge.Checked = False
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery set status 1")
            runCmd.SnackBar(Me, "模拟非充电", 3000)
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery reset")
            runCmd.SnackBar(Me, "已恢复真实电池信息", 3000)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as SetNoCharge. Clearing SetNoCharge while it is checked runs
    ''' that handler's reset before "set wireless 1" is sent, so only the wireless simulation
    ''' remains.
    ''' </summary>
    Private Sub SetWirelessCharge_CheckedChanged(sender As Object, e As EventArgs) Handles SetWirelessCharge.CheckedChanged
        If SetWirelessCharge.Checked = True Then
            SetACCharge.Checked = False
            SetUSBCharge.Checked = False
            SetNoCharge.Checked = False
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery set wireless 1")
            runCmd.SnackBar(Me, "模拟无线充电", 3000)
        Else
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery reset")
            runCmd.SnackBar(Me, "已恢复真实电池信息", 3000)
        End If
    End Sub

    ''' <summary>
    ''' "battery reset" undoes every dumpsys battery override at once: level, temperature, status
    ''' and wireless.
    ''' </summary>
    Private Sub RestoreBat_Click(sender As Object, e As EventArgs) Handles RestoreBat.Click
        runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery reset")
        runCmd.SnackBar(Me, "已恢复真实电池信息", 3000)
    End Sub

    Private Sub ChangeBatPer_Click(sender As Object, e As EventArgs) Handles ChangeBatPer.Click
        ' Msgbox2 returns a string. The level is sent only when the user confirms with "OK", and
        ' the typed text is passed to adb unchanged.
        If runCmd.Msgbox2(Me, "二次确认", "修改电量为 " + BatPer.Text + "% ?", "确定", True, "取消") = "OK" Then
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery set level " + BatPer.Text)
            runCmd.SnackBar(Me, "已修改电量为 " + BatPer.Text + "%", 3000)
        End If
    End Sub

    Private Sub ChangeBatVol_Click(sender As Object, e As EventArgs) Handles ChangeBatVol.Click
        ' CDbl throws on text that isn't a number. That happens here, before any dialog is shown.
        Dim temperature As Double = CDbl(BatVol.Text)
        If runCmd.Msgbox2(Me, "二次确认", "修改电池温度为 " & temperature & "℃ ?", "确定", True, "取消") = "OK" Then
            ' This check runs only after the user confirms. Values strictly below -273.15 are
            ' refused; -273.15 itself passes.
            If temperature < -273.15 Then
                runCmd.Msgbox2(Me, "?????", "开尔文的棺材板压不住了！", "确定", False, "取消")
                Exit Sub
            End If
            ' dumpsys battery takes temperature in tenths of a degree Celsius, so the value is
            ' multiplied by 10. For example, 36.5 becomes "set temp 365".
            runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery set temp " & temperature * 10)
            runCmd.SnackBar(Me, "已修改温度为 " & temperature & "℃", 3000)
        End If
    End Sub

    Private Sub SysFontSlider_MouseMove(sender As Object, e As EventArgs) Handles SysFontSlider.MouseMove
        ' The slider's integer value is scaled by 0.04; for example, 25 gives 1x and 50 gives 2x.
        ' Moving the mouse only updates this preview label and sends nothing to the device.
        FontSetInfo.Text = "设定倍数：" & SysFontSlider.Value * 0.04 & "x"
    End Sub

    Private Sub SysFontSlider_MouseUp(sender As Object, e As EventArgs) Handles SysFontSlider.MouseUp
        ' The scale is applied to the device only on mouse up, so one drag sends one command. The
        ' same value then updates the "current" label and the snackbar.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put system font_scale " & SysFontSlider.Value * 0.04)
        FontInfo.Text = "当前倍数：" & SysFontSlider.Value * 0.04 & "x"
        runCmd.SnackBar(Me, "设定倍数：" & SysFontSlider.Value * 0.04 & "x", 2000)
    End Sub

    Private Sub WinAnmiSlider_MouseMove(sender As Object, e As EventArgs) Handles WinAnmiSlider.MouseMove
        ' The window, transition and program animation previews use the same 0.04 step as the font
        ' slider. None of the three sends anything until mouse up.
        AniSpeedW.Text = "窗口：" & WinAnmiSlider.Value * 0.04 & "x"
    End Sub

    Private Sub DuraAnmiSlider_MouseMove(sender As Object, e As EventArgs) Handles DuraAnmiSlider.MouseMove
        AniSpeedD.Text = "过渡：" & DuraAnmiSlider.Value * 0.04 & "x"
    End Sub

    Private Sub ProgAnmiSlider_MouseMove(sender As Object, e As EventArgs) Handles ProgAnmiSlider.MouseMove
        AniSpeedP.Text = "程序：" & ProgAnmiSlider.Value * 0.04 & "x"
    End Sub

    Private Sub WinAnmiSlider_MouseUp(sender As Object, e As EventArgs) Handles WinAnmiSlider.MouseUp
        ' This writes window_animation_scale. With the 0.04 step, a slider value of 0 sets 0,
        ' which turns window animations off.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global window_animation_scale " & WinAnmiSlider.Value * 0.04)
        AniSpeedW.Text = "窗口：" & WinAnmiSlider.Value * 0.04 & "x"
        runCmd.SnackBar(Me, "窗口动画倍数：" & WinAnmiSlider.Value * 0.04 & "x", 2000)
    End Sub

    Private Sub DuraAnmiSlider_MouseUp(sender As Object, e As EventArgs) Handles DuraAnmiSlider.MouseUp
        ' This writes transition_animation_scale, using the same 0.04 step as the window slider.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global transition_animation_scale " & DuraAnmiSlider.Value * 0.04)
        AniSpeedD.Text = "过渡：" & DuraAnmiSlider.Value * 0.04 & "x"
        runCmd.SnackBar(Me, "过渡动画倍数：" & DuraAnmiSlider.Value * 0.04 & "x", 2000)
    End Sub

    Private Sub ProgAnmiSlider_MouseUp(sender As Object, e As EventArgs) Handles ProgAnmiSlider.MouseUp
        ' This writes animator_duration_scale. For example, a value of 12 gives 0.48, about twice
        ' as fast as 1x.
        runCmd.SC("adb -s " + ConnDevice.Text + " shell settings put global animator_duration_scale " & ProgAnmiSlider.Value * 0.04)
        AniSpeedP.Text = "程序：" & ProgAnmiSlider.Value * 0.04 & "x"
        runCmd.SnackBar(Me, "程序动画倍数：" & ProgAnmiSlider.Value * 0.04 & "x", 2000)
    End Sub

End Class
