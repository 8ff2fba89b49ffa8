Imports MaterialSkin.Controls

Public Module runCmd

    ''' <summary>
    ''' Runs one command line through cmd.exe without a window and returns all that it printed,
    ''' errors included.
    ''' </summary>
    Public Function SC(ByVal cmd As String) As String
        Dim p As New Process()
        p.StartInfo.FileName = "cmd.exe"
        p.StartInfo.Arguments = "/c " & cmd
        p.StartInfo.UseShellExecute = False
        p.StartInfo.CreateNoWindow = True
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.RedirectStandardError = True
        p.Start()
        Dim err = p.StandardError.ReadToEndAsync()
        Dim out As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return out & err.Result
    End Function

    ''' <summary>
    ''' "adb" when adb lists a device, else "fastboot" when fastboot lists one, else "nodevices".
    ''' </summary>
    Public Function CurrentMode() As String
        If SC("adb devices").Contains(vbTab & "device") Then
            Return "adb"
        ElseIf SC("fastboot devices").Contains(vbTab & "fastboot") Then
            Return "fastboot"
        End If
        Return "nodevices"
    End Function

    ''' <summary>
    ''' A modal dialog with the given captions; returns "OK" or "Cancel". Called from worker
    ''' threads too, so it is shown on the owner's thread.
    ''' </summary>
    Public Function Msgbox2(ByVal owner As Form, ByVal title As String, ByVal text As String, ByVal okText As String, ByVal showCancel As Boolean, ByVal cancelText As String) As String
        If owner IsNot Nothing AndAlso owner.InvokeRequired Then
            Return owner.Invoke(New Func(Of String)(Function() Msgbox2(owner, title, text, okText, showCancel, cancelText)))
        End If
        Using dialog As New MaterialDialog(owner, title, text, okText, showCancel, cancelText)
            If dialog.ShowDialog(owner) = DialogResult.OK Then
                Return "OK"
            End If
            Return "Cancel"
        End Using
    End Function

    Public Sub SnackBar(ByVal owner As Form, ByVal text As String, ByVal durationMs As Integer)
        If owner.InvokeRequired Then
            owner.Invoke(New Action(Sub() SnackBar(owner, text, durationMs)))
            Return
        End If
        Dim bar As New MaterialSnackBar(text, durationMs)
        bar.Show(owner)
    End Sub

    ''' <summary>
    ''' Opens the address in the default browser through the Windows shell.
    ''' </summary>
    Public Sub JumpWeb(ByVal url As String)
        Shell("cmd /c start " & url)
    End Sub

    ''' <summary>
    ''' The device's foreground package (True) or activity (False), read from the focused window,
    ''' e.g. "mCurrentFocus=Window{1f2e u0 com.android.launcher3/.Launcher}".
    ''' </summary>
    Public Function GetPkg(ByVal package As Boolean, ByVal serial As String) As String
        Dim focus As String = Split(SC("adb -s " & serial & " shell dumpsys window | findstr mCurrentFocus"), "}")(0)
        If Not focus.Contains("/") Then
            Return ""
        End If
        Dim names() As String = Split(Mid(focus, InStrRev(focus, " ") + 1), "/")
        If package Then
            Return names(0)
        End If
        Return names(1)
    End Function

    ''' <summary>
    ''' An uptime in seconds as days, hours, minutes and seconds.
    ''' </summary>
    Public Function GetTime(ByVal seconds As Integer) As String
        Return seconds \ 86400 & "天" & (seconds Mod 86400) \ 3600 & "小时" & (seconds Mod 3600) \ 60 & "分钟" & seconds Mod 60 & "秒"
    End Function

    ''' <summary>
    ''' One line of log.txt: date and time, the action, the package.
    ''' </summary>
    Public Function WriteLog(ByVal action As String, ByVal pkg As String) As String
        Return DateAndTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "    " & action & "    " & pkg & vbCrLf
    End Function

    Public Sub InputKeyevent(ByVal code As String, ByVal serial As String)
        SC("adb -s " & serial & " shell input keyevent " & code)
    End Sub

End Module
