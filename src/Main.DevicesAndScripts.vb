' Handles the device and script parts of the main form: refreshing the connected-device list,
' rebooting into special modes, recording the chosen page and loading script files into the
' editor. RefreshDevices parses "adb devices" output into ConnDevice, then starts GetDeviceData on
' a worker thread and queries the model. ConnDevice.Text is the serial that every adb command here
' passes through -s, so a device must be selected before the reboot buttons act on the intended
' phone.
Imports System.ComponentModel
Imports System.Threading
Imports MaterialSkin
Imports MaterialSkin.Controls
Imports System.IO.Ports
Imports System.Media
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports 搞机工具箱.runCmd

Partial Public Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    'Windows 窗体设计器所必需的

    Private Sub RefreshDevices_Click(sender As Object, e As EventArgs) Handles RefreshDevices.Click
        ' With no device, both dialog choices end the whole application through End, so the code
        ' below only runs in adb or other modes.
        If CurrentMode() = "nodevices" Then
            If Msgbox2(Me, "ERROR", "未检测到设备！是否观看连接教程？", "去看教程", True, "退出软件") = "OK" Then
                JumpWeb("https://guide.example/connect-tutorial")
                End
            Else
                End
            End If
        ElseIf CurrentMode() = "adb" Then

            ' Removes the header, the word "device" and line breaks, leaving serials separated by
            ' tabs; "List of devices attached\r\nABC\tdevice\r\n\r\n" becomes "ABC\t".
            Dim devices As String = Replace(Replace(Replace(SC("adb devices"), "List of devices attached", ""), "device", ""), vbCrLf, "")
            ' tabCount is the number of tabs, so two devices give 2. With the last tab trimmed, the
            ' next Split returns that many serials.
            Dim tabCount = UBound(Split(devices, vbTab))

            ' For "ABC\t", tabCount is 1, the trimmed text is "ABC", and Split with limit 1 yields
            ' {"ABC"}.
            Dim DeviceList() As String = Split(devices.TrimEnd(ControlChars.Tab), vbTab, tabCount)
            Me.ConnDevice.DataSource = DeviceList
        Else
        End If
        ' The cross-thread check is turned off before the worker starts, so that thread's access
        ' to form controls is not rejected.
        CheckForIllegalCrossThreadCalls = False
        t = New Thread(AddressOf GetDeviceData)
        t.Start()
        ' Runs on the UI thread while the worker thread is still running, using whichever serial
        ' ConnDevice currently shows.
        ConnText.Text = "设备信息：" & SC("adb -s " & ConnDevice.Text & " shell getprop ro.product.model")
    End Sub
    Private Sub EDLBtn_Click(sender As Object, e As EventArgs) Handles EDLBtn.Click
        If Msgbox2(Me, "二次确认", "进入9008串口模式(非所有机型支持，请勿反馈)", "确定", True, "取消") = "OK" Then
            ' Only runs after the user confirms. The snackbar appears as soon as the command
            ' returns, whether or not the device supports EDL.
            SC("adb -s " & ConnDevice.Text & " reboot edl")
            SnackBar(Me, "已重启并进入EDL模式", 3000)
        Else

        End If
    End Sub
    Private Sub DownBtn_Click(sender As Object, e As EventArgs) Handles DownBtn.Click
        If Msgbox2(Me, "二次确认", "进入Download模式?", "确定", True, "取消") = "OK" Then
            SC("adb -s " & ConnDevice.Text & " reboot download")
            SnackBar(Me, "已重启并进入Download模式", 3000)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Maps a menu label to a page index in defPage. A label that matches no case leaves defPage
    ''' unchanged.
    ''' </summary>
    Private Sub DSPI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DSPI.SelectedIndexChanged
        Select Case DSPI.SelectedItem.ToString()
            Case "主页"
                defPage = 0
            Case "软件管理"
                defPage = 1
            Case "显示设置"
                defPage = 2
            Case "系统界面"
                defPage = 3
            Case "电池管理"
                defPage = 4
            Case "无级调节"
                defPage = 5
            Case "控机脚本"
                defPage = 6
            Case "ADB终端"
                defPage = 7
        End Select
    End Sub


    Private Sub TabPage6_Click(sender As Object, e As EventArgs) Handles TabPage6.Click

    End Sub

    Private Sub FileBat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FileBat.SelectedIndexChanged
        '脚本文件路径
        Dim path As String = Application.StartupPath + "\Script" & "\" & FileBat.FileName
        ' If the read fails, the editor and the save button are disabled again, so the previous
        ' script's text is not saved over the chosen file.
        Try
            '将文件读入 txt文本框中
            BatScript.Text = File.ReadAllText(path)
            ' The editor and the simulation controls are enabled only after the file has been read
            ' successfully.
            BatScript.Enabled = True
            AutoDelay.Enabled = True
            ScriptSimu.Enabled = True
            SysSimu.Enabled = True
            SoftSimu.Enabled = True
            BtnSimu.Enabled = True
            TouchSimu.Enabled = True
            SAR.Enabled = True
            '光标右移
            BatScript.SelectionStart = BatScript.Text.Length
            '滚动到光标
            BatScript.ScrollToCaret()
            '焦点，如果不设置的话在第一次打开文本之后光标还会在listbox中，需要点击一下文本框才会切换到文本框中闪烁
            BatScript.Focus()
        Catch
            BatScript.Enabled = False
            SAR.Enabled = False
            BatScript.Text = "未选择脚本"
        End Try
    End Sub
    Private Sub NewScript_Click(sender As Object, e As EventArgs) Handles NewScript.Click
        ' Opens the script-creation form without waiting for it to close.
        NewScriptFile2Gen.Show()
    End Sub

    Private Sub ReFS_Click(sender As Object, e As EventArgs) Handles ReFS.Click
        FileBat.Refresh()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
