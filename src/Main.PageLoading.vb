' Handles the main window's startup and tab switching for a MaterialSkin form that controls an
' Android device through adb commands. On load it checks for the adb files and the connector
' script, and handles the no-device case by starting a wireless connector or opening a guide page,
' then quitting. With a device connected, it fills the device list from "adb devices", applies a
' saved color scheme and opens the saved start tab. Each tab switch starts worker threads that run
' adb queries through runCmd.SC and write the results straight into labels and sliders, which
' works because cross-thread checks are switched off first. The script and battery pages poll
' until another tab is selected, and first-run prompts are remembered in My.Settings.
Imports MaterialSkin
Imports System.Threading

Partial Public Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' Folder under the program's startup directory, with a trailing backslash so file names can be
    ''' appended directly.
    ''' </summary>
    Dim absPath As String = Application.StartupPath + "\ApkExt\"
    ''' <summary>
    ''' Copied from settings once, when the form instance is created; the script page reads
    ''' My.Settings.autoFill directly instead of this field.
    ''' </summary>
    Dim autoFill As Boolean = My.Settings.autoFill
    Dim colorNum As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the startup steps in order: required files, window size, connection mode, theme, start
    ''' tab; both failure paths end the process before the theme is applied.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '设置位置，不铺满屏幕
        Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        ' Puts the top-left corner at 30% and 25% of the primary screen, e.g. 1920x1080 gives
        ' (576, 270); Point receives the products converted to Integer.
        Me.Location = New Point(screenWidth * 0.3, screenHeight * 0.25)
        ' Dir with a bare file name looks in the current working directory and returns an empty
        ' string when the file is absent; VB Or evaluates all four checks.
        If Dir("AdbWinApi.dll") = "" Or Dir("adb.exe") = "" Or Dir("AdbWinUsbApi.dll") = "" Or Dir("Connector.cmd") = "" Then
            runCmd.Msgbox2(Me, "ERROR", "运行组件缺失！请完整解压后再运行！", "退出软件", False, "取消")
            End
        End If
        '设置主题
        TabPage1.BackColor = Color.WhiteSmoke
        TabPage2.BackColor = Color.WhiteSmoke
        TabPage3.BackColor = Color.WhiteSmoke
        TabPage4.BackColor = Color.WhiteSmoke
        TabPage5.BackColor = Color.WhiteSmoke
        TabPage6.BackColor = Color.WhiteSmoke
        TabPage7.BackColor = Color.WhiteSmoke
        TabPage8.BackColor = Color.WhiteSmoke
        TabPage9.BackColor = Color.WhiteSmoke
        TabPage10.BackColor = Color.WhiteSmoke
        ' Kept in formWidth so Main_Activated can restore the same width each time the window is
        ' activated.
        formWidth = 960
        Me.Height = 580
        Me.Width = formWidth
        ' Only "nodevices" and "adb" are handled here; any other mode skips device listing and
        ' continues with the theme.
        If runCmd.CurrentMode() = "nodevices" Then
            If runCmd.Msgbox2(Me, "ERROR", "未检测到有线连接！是否尝试无线连接？", "无线连接", True, "有线连接教程") = "OK" Then
                ' The connector script runs in its own console and the program quits, so the user
                ' starts it again once connected.
                Shell("cmd /k Connector.cmd", AppWinStyle.NormalFocus)
                End
            Else
                runCmd.JumpWeb("https://guide.example/wired-connection")
                End
            End If
        ElseIf runCmd.CurrentMode() = "adb" Then
            ' A device name with a colon or "tcp" is treated as a network connection, so the
            ' button becomes a disconnect action.
            If ConnDevice.Text.Contains(":") Or ConnDevice.Text.Contains("tcp") Then
                LANDebug.Text = "断开"
            Else
                LANDebug.Text = "网络调试"
            End If
            Dim devices As String
            ' Strips the header, every "device" word and every line break, leaving serials each
            ' followed by a tab; e.g. devices ABC and DEF give "ABC<tab>DEF<tab>", and UBound of
            ' its tab split is 2.
            devices = Replace(Replace(Replace(runCmd.SC("adb devices"), "List of devices attached", ""), "device", ""), vbCrLf, "")
            Dim tabCount = UBound(Split(devices, vbTab))
            ' The last tab is trimmed first, so the split gives exactly that many serials.
            Dim deviceList = Split(devices.TrimEnd(ControlChars.Tab), vbTab, tabCount)
            ConnDevice.DataSource = deviceList
        End If
        ' Values other than 1 to 5 keep the skin manager's current scheme; Invalidate repaints the
        ' form in the new colors.
        Select Case My.Settings.DThemeNum
            Case 1
                Me.SkinManager.ColorScheme = New ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey200, Accent.LightBlue200, TextShade.WHITE)
                Me.Invalidate()
            Case 2
                Me.SkinManager.ColorScheme = New ColorScheme(Primary.Teal700, Primary.Teal800, Primary.Teal200, Accent.DeepOrange200, TextShade.WHITE)
                Me.Invalidate()
            Case 3
                Me.SkinManager.ColorScheme = New ColorScheme(Primary.Indigo500, Primary.Indigo700, Primary.Indigo200, Accent.Pink200, TextShade.WHITE)
                Me.Invalidate()
            Case 4
                Me.SkinManager.ColorScheme = New ColorScheme(RGB(64, 78, 231), RGB(35, 27, 228), RGB(200, 203, 239), RGB(35, 155, 37), TextShade.WHITE)
                Me.Invalidate()
            Case 5
                Me.SkinManager.ColorScheme = New ColorScheme(RGB(166, 152, 1), RGB(142, 129, 0), RGB(224, 185, 221), RGB(34, 87, 254), TextShade.WHITE)
                Me.Invalidate()
        End Select
        ' Setting SelectedIndex to the value it already has raises no SelectedIndexChanged, so
        ' page 0 starts its loader here, while other start pages get theirs from the change
        ' handler.
        defPage = My.Settings.StartPageIndex
        DSPI.StartIndex = defPage
        ' Lets the worker threads started here and in the tab handler set control properties
        ' without marshalling to the UI thread.
        CheckForIllegalCrossThreadCalls = False
        MaterialTabControl1.SelectedIndex = defPage
        If defPage = 0 Then
            ' Kept in the field t; this thread is not marked as background.
            t = New Thread(New ThreadStart(AddressOf GetDeviceData))
            t.Start()
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the fixed height and the width saved in formWidth whenever the form gains focus.
    ''' </summary>
    Private Sub Main_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.Height = 580
        Me.Width = formWidth
    End Sub

    'Tabcontrol控件菜单改变事件
    Private Sub MaterialTabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MaterialTabControl1.SelectedIndexChanged
        'TabPage跳转判断
        Select Case MaterialTabControl1.SelectedIndex
            ' Most pages load their data on worker threads so slow adb calls do not freeze the
            ' window; page 3 runs its single adb check on the UI thread.
            Case = 0
                CheckForIllegalCrossThreadCalls = False
                t = New Thread(New ThreadStart(AddressOf GetDeviceData))
                t.Start()
            Case = 1
                '脚本
                Dim t As Thread
                ' Marked as background so ReadAct's polling loop cannot keep the process alive
                ' after the window closes; the loop itself stops once another tab is selected.
                t = New Thread(New ThreadStart(AddressOf ReadAct))
                t.IsBackground = True
                t.Start()
                ' With auto-fill on, the package box is locked because ReadAct overwrites it every
                ' second.
                If My.Settings.autoFill = True Then
                    AutoFillPkg.Checked = True
                    pkg.Enabled = False
                Else
                    AutoFillPkg.Checked = False
                    pkg.Enabled = True
                End If
            Case = 2 '显示
                Dim t As Thread
                t = New Thread(Sub()
                                   GetDens()
                               End Sub)
                t.Start()
                Dim t2 As Thread
                t2 = New Thread(Sub()
                                    GetReso()
                                End Sub)
                t2.Start()
            Case = 3 '开发设置
                Try
                    ' Int throws on non-numeric output, such as error text, and the empty Catch
                    ' skips the warning; only API levels above 28 show it.
                    If Int(runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.build.version.sdk")) > 28 Then
                        runCmd.Msgbox2(Me, "警告", "检测到你的系统大于Android 10，部分功能无效属正常现象，无需反馈！", "确定", False, "取消")
                    End If
                Catch ex As Exception
                End Try
            Case = 4 '电池
                Dim t As Thread
                ' The polling thread is background; GetBatSpecInfo runs once on a foreground
                ' thread.
                t = New Thread(New ThreadStart(AddressOf GetBatInfo))
                t.IsBackground = True
                t.Start()
                Dim t2 As Thread
                t2 = New Thread(New ThreadStart(AddressOf GetBatSpecInfo))
                t2.Start()
            Case = 5 '移动性
                Dim t As Thread
                t = New Thread(New ThreadStart(AddressOf GetFontInfo))
                t.Start()

                Dim t2 As Thread
                t2 = New Thread(New ThreadStart(AddressOf GetAniSpeed))
                t2.Start()
            Case = 6
                batStaClicks = 0
                ' The tutorial prompt and page open only once; the flag is saved immediately so
                ' later visits skip it.
                If My.Settings.assHelp = False Then
                    runCmd.Msgbox2(Me, "提示", "初次使用请观看视频教程", "确定", False, "取消")
                    runCmd.JumpWeb("https://guide.example/script-helper-video")
                    My.Settings.assHelp = True
                    My.Settings.Save()
                End If
                ' Lists only .bat files from the Script folder beside the program.
                FileBat.Path = Application.StartupPath + "\Script"
                FileBat.Pattern = "*.bat"
                FileBat.Refresh()
                ' The script controls stay disabled and the label reads "no script selected" until
                ' a file is picked.
                BatScript.Enabled = False
                AutoDelay.Enabled = False
                ScriptSimu.Enabled = False
                SysSimu.Enabled = False
                SoftSimu.Enabled = False
                BtnSimu.Enabled = False
                TouchSimu.Enabled = False
                SAR.Enabled = False
                BatScript.Text = "未选择脚本"
            Case = 8
                ' This page only copies saved settings into its controls and makes no adb call.
                AllowDg.Checked = My.Settings.allowDowngrade
                RePathOnPhone.Text = My.Settings.pushFilePath
                ClearInput.Checked = My.Settings.clearI
                ClearOutput.Checked = My.Settings.clearO
                PushToPc.Checked = My.Settings.PushToPc
                PushToPcDel.Checked = My.Settings.PushToPcDel
            Case = 7 '进入刷机页面
                ' Cleared first so the text appended by SetADBPara starts at the top.
                resultArea.Text = ""
                Dim t As Thread '自动获得state
                t = New Thread(New ThreadStart(AddressOf SetADBPara))
                t.Start()
        End Select
    End Sub

    ''' <summary>
    ''' Assigning SelectedText inserts at the caret, so after resultArea is cleared each assignment
    ''' appends after the previous one. Any mode other than "adb" is labelled fastboot and lists
    ''' devices with the fastboot tool.
    ''' </summary>
    Sub SetADBPara()
        If runCmd.CurrentMode() = "adb" Then
            resultArea.SelectedText = "当前模式：ADB" + vbCrLf
            resultArea.SelectedText = runCmd.SC("adb -s " + ConnDevice.Text + " devices")
        Else
            resultArea.SelectedText = "当前模式：FASTBOOT" + vbCrLf
            resultArea.SelectedText = runCmd.SC("fastboot devices")
        End If
    End Sub

    ''' <summary>
    ''' Reads the font scale and the screen-off timeout; a parse failure in either value, including
    ''' the timeout, shows the font error message.
    ''' </summary>
    Sub GetFontInfo()
        Dim fontScale As Double
        Try
            fontScale = CDbl(runCmd.SC("adb -s " + ConnDevice.Text + " shell settings get system font_scale"))
            ' The slider works in steps of 0.04x, so 1.0 maps to 25 and 1.2 to 30; the Double is
            ' converted to the slider's Integer with VB rounding.
            SysFontSlider.Value = fontScale / 0.04
            FontInfo.Text = "当前倍数：" + CStr(fontScale) + "x"
            FontSetInfo.Text = "设定倍数：" + CStr(fontScale) + "x"
            ' The timeout setting is in milliseconds, so 30000 shows as "30 s".
            LockDuraNow.Text = "当前锁屏时间：" + CStr((CDbl(Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell settings get system screen_off_timeout"), vbCrLf, "")) / 1000)) + " s"
        Catch ex As Exception
            runCmd.Msgbox2(Me, "ERROR", "无法获取字体大小！", "确定", False, "取消")
        End Try
    End Sub

    ''' <summary>
    ''' If any of the three scales is not numeric, CDbl throws, all three labels show "unset", and
    ''' the sliders keep their old values.
    ''' </summary>
    Sub GetAniSpeed()
        Try
            Dim w = CDbl(Replace(runCmd.SC("adb -s " + ConnDevice.Text + " -s " + ConnDevice.Text + " shell settings get global window_animation_scale"), vbCrLf, ""))
            Dim d = CDbl(Replace(runCmd.SC("adb -s " + ConnDevice.Text + " -s " + ConnDevice.Text + " shell settings get global transition_animation_scale"), vbCrLf, ""))
            Dim p = CDbl(Replace(runCmd.SC("adb -s " + ConnDevice.Text + " -s " + ConnDevice.Text + " shell settings get global animator_duration_scale"), vbCrLf, ""))

            AniSpeedW.Text = "窗口：" + CStr(w) + "x"
            AniSpeedD.Text = "过渡：" + CStr(d) + "x"
            AniSpeedP.Text = "程序：" + CStr(p) + "x"

            ' Uses the same 0.04 step as the font slider; 0.5 gives 12.5, which VB rounds to even,
            ' 12.
            WinAnmiSlider.Value = w / 0.04
            DuraAnmiSlider.Value = d / 0.04
            ProgAnmiSlider.Value = p / 0.04
        Catch ex As Exception
            AniSpeedW.Text = "窗口：未设置"
            AniSpeedD.Text = "过渡：未设置"
            AniSpeedP.Text = "程序：未设置"
        End Try
    End Sub

    ''' <summary>
    ''' n is reset to 0 on every pass, so the n condition always holds; the loop ends only when page
    ''' 1 is no longer selected, checked after each sleep and refresh.
    ''' </summary>
    Sub ReadAct()
        Dim n = 0
        Do
            Thread.Sleep(1000)
            ' The two GetPkg calls differ only in the Boolean flag; the first result goes to pkg2
            ' and, with auto-fill checked, into the package box.
            pkg2.Text = runCmd.GetPkg(True, ConnDevice.Text)
            act.Text = runCmd.GetPkg(False, ConnDevice.Text)
            '自动填入app包名
            If AutoFillPkg.Checked = True Then
                pkg.Text = pkg2.Text
            End If
            n = 0
        Loop While n <= 1 And MaterialTabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Refreshes the raw battery dump every two seconds; the tab check follows each refresh, so the
    ''' loop exits right after the first refresh that finds another tab selected.
    ''' </summary>
    Sub GetBatInfo()
        Dim n = 0
        Do
            BatReadInfo.Text = runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery")
            n = 0
            If MaterialTabControl1.SelectedIndex <> 4 Then
                Exit Do
            End If
            Thread.Sleep(2000)
        Loop While n <= 1
    End Sub

    ''' <summary>
    ''' Builds one summary from three filtered battery queries; any missing field or failed
    ''' conversion goes to the Catch.
    ''' </summary>
    Sub GetBatSpecInfo()
        Try
            ' Takes the text after the first colon, e.g. "  level: 85" gives 85.
            Dim level As Double = CInt(Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr level"), ":")(1))
            Dim voltageLines = runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr voltage")
            Dim voltageParts = Split(voltageLines, "voltage: ")
            Dim voltage As String
            ' With both lines present, splitting on "voltage: " gives e.g. "  Max charging ",
            ' "5000000…", "4321…", so element 2 is the battery voltage; 4321 / 1000 shows as 4.321
            ' V.
            If voltageLines.Contains("Max charging voltage:") Then
                ' The division converts the text to a number, and the result is stored back as a
                ' String.
                voltage = Replace(voltageParts(2), "voltage:", "") / 1000
            Else
                voltage = Replace(voltageParts(1), "voltage:", "") / 1000
            End If
            ' Temperature is reported in tenths of a degree, so "temperature: 305" gives 30.5℃.
            Dim temp As Double = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr temp"), "temperature:")(1) / 10
            BatSpec.Text = "电量：" + CStr(level) + "%  电压：" + CStr(voltage) + "V" + "  温度：" + CStr(temp) + "℃"
        Catch ex As Exception
            ' When battery details cannot be read, the summary shows N/A after this message.
            runCmd.Msgbox2(Me, "ERROR", "无法获取电池信息！", "确定", False, "取消")
            BatSpec.Text = "电量：N/A"
        End Try
    End Sub

    ''' <summary>
    ''' Fills the overview page with one adb query per label. Fields that may be absent or
    ''' unparsable each get their own Try, so a failure shows N/A only on that label. Unguarded
    ''' queries show whatever text the command returned.
    ''' </summary>
    Sub GetDeviceData()
        If ConnDevice.Text.Contains(":") Or ConnDevice.Text.Contains("tcp") Then
            LANDebug.Text = "断开"
        Else
            LANDebug.Text = "网络调试"
        End If

        brandlabel.Text = "品牌：" & runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.product.brand")
        modelLabel.Text = "型号：" & runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.product.model")
        serialLabel.Text = "主板id：" & runCmd.SC("adb -s " + ConnDevice.Text + " shell cat /sys/devices/soc0/serial_number")
        odmLabel.Text = "代号：" & runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.product.odm.name")
        ' Line breaks become a space after the release and are removed from the API level, e.g.
        ' "Android 13 (API33)".
        androidLabel.Text = "系统：" & "Android " & Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.build.version.release"), vbCrLf, " ") + "(API" + Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.build.version.sdk"), vbCrLf, "") + ")"
        buildLabel.Text = "编译版本：" & Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.odm.build.version.incremental"), vbCrLf, " ")
        Try '以免不兼容
            ' Kernels without a Hardware line give a single element, so parts(1) throws and N/A is
            ' shown.
            parts = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell cat /proc/cpuinfo | findstr Hardware"), ":")
            socLabel.Text = "平台：" & parts(1)
        Catch ex As Exception
            socLabel.Text = "平台：N/A"
        End Try
        Try
            Dim linux As String = Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell uname -r"), vbCrLf, "")
            linuxLabel.Text = "内核版本：" & linux
        Catch ex As Exception
            linuxLabel.Text = "内核版本：N/A"
        End Try
        archLabel.Text = "CPU架构：" + Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.product.cpu.abi"), vbCrLf, "")
        Try
            ' Uses the same parsing as GetBatSpecInfo, except the level is kept as an Integer.
            parts = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr level"), ":")
            Dim level As Integer = CInt(parts(1))

            Dim voltageLines = runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr voltage")
            Dim voltageParts = Split(voltageLines, "voltage: ")
            Dim voltage As String
            If voltageLines.Contains("Max charging voltage:") Then
                voltage = Replace(voltageParts(2), "voltage:", "") / 1000
            Else
                voltage = Replace(voltageParts(1), "voltage:", "") / 1000
            End If

            parts = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell dumpsys battery | findstr temp"), "temperature:")
            Dim temp As Double = parts(1) / 10
            batLabel.Text = "电池信息：" + CStr(level) + "%  " + CStr(voltage) + "V" + "  " + CStr(temp) + "℃"
        Catch ex As Exception
            batLabel.Text = "电池信息：N/A"
        End Try
        Try
            ' When an override is active, the text after "Override size: " is shown, e.g. physical
            ' 1080x2400 with override 720x1600 shows 720x1600; otherwise the physical prefix is
            ' stripped.
            If runCmd.SC("adb -s " + ConnDevice.Text + " shell wm size").Contains("Override size") Then
                Dim reso As String() = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell wm size"), "Override size: ")
                resoLabel.Text = "分辨率：" + reso(1)
            Else
                resoLabel.Text = "分辨率：" & Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell wm size"), "Physical size: ", "")
            End If
        Catch ex As Exception
            resoLabel.Text = "分辨率：N/A"
        End Try
        Try
            ' Follows the same rule for density: an override value is shown instead of the
            ' physical one.
            If runCmd.SC("adb -s " + ConnDevice.Text + " shell wm density").Contains("Override density") Then
                Dim dens As String() = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell wm density"), "Override density: ")
                densLabel.Text = "显示密度：" + dens(1)
            Else
                densLabel.Text = "显示密度：" & Replace(runCmd.SC("adb -s " + ConnDevice.Text + " shell wm density"), "Physical density: ", "")
            End If
        Catch ex As Exception
            densLabel.Text = "显示密度：N/A"
        End Try
        Try
            ' The first field of /proc/uptime is seconds since boot with a fraction; CInt rounds
            ' it, e.g. "12345.67" becomes 12346, before GetTime formats it.
            Dim startup As String() = Split(runCmd.SC("adb -s " + ConnDevice.Text + " shell cat /proc/uptime"), " ")
            startuplabel.Text = "已开机：" & runCmd.GetTime(CInt(startup(0)))
        Catch ex As Exception
            startuplabel.Text = "已开机：N/A"
        End Try

        ' The flag is saved as True after the first check whatever the brand, so the hint for
        ' these brands appears at most once per settings store.
        If My.Settings.miSafeDebug = False Then
            Dim brand As String = runCmd.SC("adb -s " + ConnDevice.Text + " shell getprop ro.product.brand")
            If brand.Contains("Redmi") Or brand.Contains("Xiaomi") Or brand.Contains("BlackShark") Then
                runCmd.Msgbox2(Me, "提示", "检测到你在使用小米手机，还需打开USB调试（安全设置），USB安装，才可使用本软件全部功能！", "知道了", False, "取消")
            End If
            My.Settings.miSafeDebug = True
            My.Settings.Save()
        End If
    End Sub

End Class
