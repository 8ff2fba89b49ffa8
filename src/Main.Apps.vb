' Provides the Android-device actions of the main window by building adb command lines and passing
' them to SC. Every command targets the serial in ConnDevice.Text, and most package actions also
' use the name in pkg.Text. Each handler judges success by searching the returned text for a
' marker word such as "Success", "pushed" or "disabled". It then reports through SnackBar or
' Msgbox2, and some actions append a WriteLog entry to log.txt in the working directory. Most
' package handlers first call GetApkExist and stop with an error dialog when it returns False, and
' the display getters also refresh their labels as they go.
Imports MaterialSkin
Imports MaterialSkin.Controls
Imports Microsoft.Win32
Imports System.IO

Partial Public Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    Function GetDens() As Integer
        Try
            ' The device prints an "Override density" line only when a custom density is set. In
            ' that case the text after that marker is used, and otherwise the "Physical density: "
            ' prefix is stripped. SC is called a second time to get the text it parses.
            If SC("adb -s " + ConnDevice.Text + " shell wm density").Contains("Override density") = True Then
                Dim d = Strings.Split(SC("adb -s " + ConnDevice.Text + " shell wm density"), "Override density: ")
                ' Calls GetReso, so the resolution label is refreshed along with the density
                ' label.
                DensNow.Text = "显示密度(DPI)：" + d(1) + vbNewLine + "最小宽度(dp)：" & GetDensDP(d(1), GetReso())
                Return d(1)
            Else
                Dim d As String = Replace(SC("adb -s " + ConnDevice.Text + " shell wm density"), "Physical density: ", "")
                DensNow.Text = "显示密度(DPI)：" + d + vbNewLine + "最小宽度(dp)：" & GetDensDP(d, GetReso())
                Return d
            End If
        Catch
            ' No Return runs on this path, so the function gives Integer's default of 0.
            DensNow.Text = "显示密度：N/A"
        End Try
    End Function
    Function GetReso() As Integer
        Try
            ' Follows the same override-or-physical choice as GetDens. For "Physical size:
            ' 1080x2400" the label shows "1080x2400", and the split on "x" returns 1080, the
            ' width.
            If SC("adb -s " + ConnDevice.Text + " shell wm size").Contains("Override size") = True Then
                Dim d = Strings.Split(SC("adb -s " + ConnDevice.Text + " shell wm size"), "Override size: ")
                Dim x = Strings.Split(d(1), "x")
                ResoNow.Text = "分辨率：" + d(1)
                Return x(0)
            Else
                Dim d As String = Replace(SC("adb -s " + ConnDevice.Text + " shell wm size"), "Physical size: ", "")
                Dim x = Strings.Split(d, "x")
                ResoNow.Text = "分辨率：" + d
                Return x(0)
            End If
        Catch
            ' On failure the function returns 0, and GetDens then divides by that 0 in GetDensDP.
            ResoNow.Text = "分辨率：N/A"
        End Try
    End Function
    ''' <summary>
    ''' Works out the smallest width in dp as width × 160 ÷ dpi. For example, 1080 × 160 ÷ 440 ≈
    ''' 392.7, which the Integer return rounds to 393.
    ''' </summary>
    Function GetDensDP(ByVal dpi As String, ByVal ResoX As Integer) As Integer
        Return ResoX * 160 / CInt(dpi)
    End Function
    ''' <summary>
    ''' Uses the same formula as GetDensDP, with the second argument as the divisor.
    ''' </summary>
    Function GetDensDPI(ByVal dp As String, ByVal ResoX As Integer) As Integer
        Return ResoX * 160 / CInt(dp)
    End Function
    Function GetApkExist()
        Dim exists As Boolean = True
        ' pm path prints "package:<path>" lines for an installed package and nothing for an
        ' unknown one. Once "package:" and the newlines are removed, only an unknown package
        ' leaves an empty string.
        If Replace(Replace(SC("adb -s " + ConnDevice.Text + " shell pm path " + pkg.Text), "package:", ""), vbNewLine, "") = "" Then
            exists = False
        End If
        Return exists
    End Function
    Private Sub EnablePkg_Click(sender As Object, e As EventArgs) Handles EnablePkg.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            ' The output is not checked, so the snackbar and the log entry follow whatever pm
            ' returns.
            SC("adb -s " + ConnDevice.Text + " shell pm enable " + pkg.Text)
            SnackBar(Me, "已启用 " + pkg.Text, 3000)
            IO.File.AppendAllText("log.txt", WriteLog("启用      ", pkg.Text))
        End If

    End Sub

    Private Sub InsPkg_Click(sender As Object, e As EventArgs) Handles InsPkg.Click
        ' Int() parses the device's API level. Only levels above 33 get the flag that lets apps
        ' with a low target SDK install.
        Dim SDK = Int(SC("adb -s " + ConnDevice.Text + " shell getprop ro.build.version.sdk"))
        Dim allow As String

        If SDK > 33 Then
            allow = " --bypass-low-target-sdk-block "
        Else
            allow = " "
        End If

        OpenFileDialog1.Title = "选择APK"
        OpenFileDialog1.Filter = "Android安装包 | *.apk"
        OpenFileDialog1.RestoreDirectory = False


        ' The button text is set before the dialog opens. Every branch below, cancel included,
        ' restores it.
        InsPkg.Text = "安装中..."

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            For Each filePath As String In OpenFileDialog1.FileNames
                Dim result As String = SC("adb -s " + ConnDevice.Text + " install " & allow & """" & filePath & """")
                ' With allowDowngrade set, the plain install has already run. A second install
                ' with -r (replace) and -d (allow version downgrade) then follows, and result
                ' holds only its result.
                If My.Settings.allowDowngrade = True Then
                    result = SC("adb -s " + ConnDevice.Text + " install " & allow & " -r -d """ & filePath & """")
                End If

                ' Each selected file gets its own success snackbar or failure dialog, so a
                ' multi-file selection can show several.
                If result.Contains("Success") = True Then
                    SnackBar(Me, "安装完成！", 3000)
                    InsPkg.Text = "安装软件"
                Else
                    Msgbox2(Me, "ERROR", filePath + " 安装失败！请检查软件签名与版本号", "确定", False, "取消")
                    InsPkg.Text = "安装软件"
                End If
            Next
        Else
            InsPkg.Text = "安装软件"
        End If
    End Sub

    Private Sub SedFile_Click(sender As Object, e As EventArgs) Handles SedFile.Click
        OpenFileDialog1.Title = "选择文件"
        OpenFileDialog1.Filter = "所有文件| *.*"
        OpenFileDialog1.RestoreDirectory = False

        SedFile.Text = "发送中..."
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            For Each filePath As String In OpenFileDialog1.FileNames

                ' The last path segment is the file name. For example, "C:\a\b.txt" gives "b.txt".
                Dim pathParts = Strings.Split(filePath, IO.Path.DirectorySeparatorChar)
                ' pushFilePath is joined straight to the file name, so it must end with a
                ' separator for the file to land inside that directory.
                Dim pushResult = SC("adb -s " + ConnDevice.Text + " push " + """" + filePath + """ " + """" + My.Settings.pushFilePath + pathParts(UBound(pathParts)) + """")
                ' adb push reports a finished transfer with a line containing "pushed". Any other
                ' output counts as a failure.
                If pushResult.Contains("pushed") Then
                    SnackBar(Me, "发送完成！", 3000)
                    SedFile.Text = "发送文件"
                Else
                    Msgbox2(Me, "ERROR", filePath + " 发送失败！", "确定", False, "取消")
                    SedFile.Text = "发送文件"
                End If
            Next
        Else
            SedFile.Text = "发送文件"
        End If
    End Sub

    Private Sub BanPkg_Click(sender As Object, e As EventArgs) Handles BanPkg.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            ' The action runs only when Msgbox2 returns "OK" from its first button.
            If Msgbox2(Me, "二次确认", "禁用 " + pkg.Text + " ?", "确定", True, "取消") = "OK" Then
                ' pm disable-user prints a line containing "disabled" on success. Any other output
                ' leads to the not-allowed dialog, and nothing is logged.
                If SC("adb -s " + ConnDevice.Text + " shell pm disable-user " + pkg.Text).Contains("disabled") Then
                    SnackBar(Me, "已禁用 " + pkg.Text, 3000)
                    IO.File.AppendAllText("log.txt", WriteLog("禁用      ", pkg.Text))
                Else
                    Msgbox2(Me, "禁用失败！", "系统不允许禁用本软件，这是无解的！", "确定", False, "取消")
                End If
            End If
        End If
    End Sub

    Private Sub WipeApk_Click(sender As Object, e As EventArgs) Handles WipeApk.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            If Msgbox2(Me, "二次确认", "确定要清除" + pkg.Text + "的全部数据吗？", "确定", True, "取消") = "OK" Then
                ' The output of pm clear is not checked, so a confirmed clear always shows the
                ' snackbar and is logged.
                SC("adb -s " + ConnDevice.Text + " shell pm clear " + pkg.Text)
                SnackBar(Me, "已清除 " + pkg.Text + " 数据", 3000)
                IO.File.AppendAllText("log.txt", WriteLog("清除数据", pkg.Text))
            End If
        End If

    End Sub

    Private Sub KeepDataApk_Click(sender As Object, e As EventArgs) Handles KeepDataApk.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            If Msgbox2(Me, "二次确认", "保留数据卸载 " + pkg.Text + " ?", "确定", True, "取消") = "OK" Then
                ' -k keeps the package's data and cache directories while removing the app.
                If SC("adb -s " + ConnDevice.Text + " shell pm uninstall -k " + pkg.Text).Contains("Success") Then
                    SnackBar(Me, "已保留数据卸载 " + pkg.Text, 3000)
                    IO.File.AppendAllText("log.txt", WriteLog("卸载(保留数据)", pkg.Text))
                Else
                    Msgbox2(Me, "ERROR", "卸载 " + pkg.Text + "失败。不支持卸载系统软件！", "确定", True, "取消")
                End If
            End If
        End If
    End Sub

    Private Sub UniApk_Click(sender As Object, e As EventArgs) Handles UniApk.Click
        ' The -3 listing holds third-party packages. Contains matches anywhere in the whole
        ' listing, so the name only has to appear as a substring.
        If SC("adb -s " + ConnDevice.Text + " shell pm list package -3").Contains(pkg.Text) = True Then
            If Msgbox2(Me, "二次确认", "卸载 " + pkg.Text + " ?", "确定", True, "取消") = "OK" Then
                ' This path runs the host-side adb uninstall rather than pm, and a failed
                ' uninstall shows no message.
                If SC("adb -s " + ConnDevice.Text + " uninstall " + pkg.Text).Contains("Success") Then
                    SnackBar(Me, "已卸载 " + pkg.Text, 3000)
                    IO.File.AppendAllText("log.txt", WriteLog("卸载      ", pkg.Text))
                End If
            End If
        ElseIf Msgbox2(Me, "二次确认", "卸载 " + pkg.Text + " ?", "确定", True, "取消") = "OK" Then
            ' A name in neither listing reaches the "does not exist" dialog, but only after the
            ' user has confirmed the uninstall prompt.
            If SC("adb -s " + ConnDevice.Text + " shell pm list package -s").Contains(pkg.Text) = True Then
                If Msgbox2(Me, "检测到 " + pkg.Text + " 为系统软件！", "卸载系统软件可能导致无法开机！建议使用[禁用]功能，效果相同。", "坚持卸载", True, "取消") = "OK" Then
                    If Msgbox2(Me, "警告！", "若无法开机，您可能需要清除手机全部数据，且懂得如何刷机救砖！", "我是老手，已备份数据且有丰富的玩机救砖经验", True, "取消") = "OK" Then
                        ' The button labels are swapped in this dialog. The agreeing choice is the
                        ' second button, so going ahead requires a "Cancel" return.
                        If Msgbox2(Me, "最后一次警告！", "继续则代表您同意承担全部责任，一切后果与作者和软件无关！", "取消", True, "同意，一切后果由我个人承担") = "Cancel" Then
                            ' --user 0 removes the package for user 0 only, and -k keeps its data.
                            ' The system copy is untouched, which is what install-existing in
                            ' ExtApk_MouseWheel relies on.
                            If SC("adb -s " + ConnDevice.Text + " shell pm uninstall -k --user 0 " + pkg.Text).Contains("Success") Then
                                SnackBar(Me, "已卸载系统软件 " + pkg.Text, 3000)
                                IO.File.AppendAllText("log.txt", WriteLog("卸载(系统软件)", pkg.Text))
                            Else
                                Msgbox2(Me, "ERROR", "卸载 " + pkg.Text + " 失败。厂商不允许卸载该软件！", "确定", True, "取消")
                            End If
                        End If
                    End If
                End If
            Else
                Msgbox2(Me, "ERROR", pkg.Text + " 不存在！", "确定", True, "取消")
            End If
        End If
    End Sub

    Private Sub OpenApk_Click(sender As Object, e As EventArgs) Handles OpenApk.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            SC("adb -s " + ConnDevice.Text + " shell monkey -p " + pkg.Text + " -c android.intent.category.LAUNCHER 1 ")
            SnackBar(Me, "已启动 " + pkg.Text, 3000)
            IO.File.AppendAllText("log.txt", WriteLog("运行      ", pkg.Text))
        End If
    End Sub

    Private Sub FCApk_Click(sender As Object, e As EventArgs) Handles FCApk.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            SC("adb -s " + ConnDevice.Text + " shell am force-stop " + pkg.Text)
            SnackBar(Me, "已停止 " + pkg.Text, 3000)
            IO.File.AppendAllText("log.txt", WriteLog("强制停止", pkg.Text))
        End If
    End Sub

    Private Sub ExtApk_Click(sender As Object, e As EventArgs) Handles ExtApk.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            ' An app of split APKs prints one path per line; the first is its base.apk.
            apkPath = Replace(Split(SC("adb -s " + ConnDevice.Text + " shell pm path " + pkg.Text), vbNewLine)(0), "package:", "")
            ' absPath is joined directly to "<pkg>.apk", so it must end with a separator. Only
            ' output containing "failed" counts as a failure.
            If SC("adb -s " + ConnDevice.Text + " pull """ + apkPath + """ " & Chr(34) & absPath & pkg.Text & ".apk" & Chr(34)).Contains("failed") = False Then
                ' The second button, "打开目录", returns "Cancel". It opens the folder with cmd start,
                ' whose empty first quoted argument is the window title, so the path is not taken
                ' as the title.
                If Msgbox2(Me, "完成", "已保存 " + pkg.Text + ".apk 到ApkExt目录下。", "确定", True, "打开目录") = "Cancel" Then
                    Shell("cmd /c start """" """ & absPath & """", AppWinStyle.NormalFocus)
                End If
            Else
                Msgbox2(Me, "提取失败", "该系统禁止提取 " + pkg.Text + " 请使用安卓软件手动提取！", "确定", True, "取消")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scrolling over the extract button reinstalls pkg.Text with install-existing, with no
    ''' existence check first.
    ''' </summary>
    Private Sub ExtApk_MouseWheel(sender As Object, e As EventArgs) Handles ExtApk.MouseWheel

        ' Only output containing "installed for user" produces a message. Any other result is
        ' silent.
        If SC("adb -s " + ConnDevice.Text + " shell cmd package install-existing " + pkg.Text).Contains("installed for user") Then
            Msgbox2(Me, "完成", "已重新安装系统软件 " + pkg.Text, "确定", False, "取消")
        End If
    End Sub

    Private Sub InfoApk_Click(sender As Object, e As EventArgs) Handles InfoApk.Click
        If Not GetApkExist() Then
            Msgbox2(Me, "ERROR", pkg.Text + "不存在，请检查包名！", "确定", True, "取消")
        Else
            ' The box is shown before its text is filled in, and it is filled only once both
            ' dumpsys calls return.
            LongMsgBox.Show()
            ' Only the part of the filtered output before the first "signatures=" is used. Mid(…,
            ' 4) drops its first three characters before the split.
            Dim d = Strings.Split(SC("adb -s " + ConnDevice.Text + " shell dumpsys package " + pkg.Text + " | findstr ""version"""), "signatures=")
            Dim fields = Strings.Split(Mid(d(0), 4), " ")
            Dim lines = Strings.Split(Mid(d(0), 4), vbNewLine)
            Dim cpu As String = Replace(Replace(SC("adb -s " + ConnDevice.Text + " shell dumpsys package " + pkg.Text + " | findstr ""primaryCpuAbi"""), " ", ""), vbNewLine, "")
            ' The message is the second line with its spaces removed, then the second to fourth
            ' space-separated fields, then the ABI line with spaces and newlines removed. Too few
            ' lines or fields ends in an index exception.
            Dim msg As String = Replace(lines(1), " ", "") + vbNewLine + fields(1) + vbNewLine + fields(2) + vbNewLine + fields(3) + cpu

            LongMsgBox.LoadData.Text = msg
        End If
    End Sub

    ''' <summary>
    ''' Both branches set the same 18 check boxes to the master box's state, so each box that
    ''' EnableAll reads follows ChooseAll.
    ''' </summary>
    Private Sub ChooseAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChooseAll.CheckedChanged
        If ChooseAll.Checked = True Then
            gsf.Checked = True
            yy.Checked = True
            dri.Checked = True

            yx.Checked = True
            bt.Checked = True
            map.Checked = True
            duo.Checked = True
            sousuo.Checked = True
            gms.Checked = True
            xc.Checked = True
            dy.Checked = True
            ytb.Checked = True
            chm.Checked = True
            gb.Checked = True
            bk.Checked = True
            pay.Checked = True
            one.Checked = True
            store.Checked = True

        Else
            gsf.Checked = False
            yy.Checked = False
            dri.Checked = False
            yx.Checked = False
            bt.Checked = False
            map.Checked = False
            duo.Checked = False
            sousuo.Checked = False
            gms.Checked = False
            xc.Checked = False
            dy.Checked = False
            store.Checked = False
            ytb.Checked = False
            chm.Checked = False
            gb.Checked = False
            bk.Checked = False
            pay.Checked = False
            one.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each checked box adds one pm enable call for its own fixed package, in the order shown.
    ''' Results are not checked or logged, and the closing snackbar appears even when nothing is
    ''' checked.
    ''' </summary>
    Private Sub EnableAll_Click(sender As Object, e As EventArgs) Handles EnableAll.Click
        If bk.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.podcasts")
        End If
        If one.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.subscriptions.red")
        End If
        If gb.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.inputmethod.latin")
        End If
        If pay.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.walletnfcrel")
        End If
        If gsf.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.gsf")
        End If
        If ytb.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.youtube.music")
        End If
        If chm.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.android.chrome")
        End If
        If store.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.android.vending")
        End If
        If bt.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.backuptransport")
        End If
        If gms.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.gms")
        End If
        If sousuo.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.googlequicksearchbox")
        End If
        If duo.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.tachyon")
        End If
        If dy.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.videos")
        End If
        If map.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.maps")
        End If
        If xc.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.photos")
        End If
        If dri.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.apps.docs")
        End If
        If yx.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.gm")
        End If
        If yy.Checked = True Then
            SC("adb -s " + ConnDevice.Text + " shell pm enable com.google.android.music")
        End If
        ' The snackbar is shown after every enable call has been sent.
        SnackBar(Me, "已启用所选项", 3000)

    End Sub

End Class
