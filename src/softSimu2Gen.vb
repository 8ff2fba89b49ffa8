''' <summary>
''' Builds adb command lines from the operation picked in OperateType and the name typed in pkg, and
''' inserts them at the caret of Main.BatScript. SaveOne adds the command, an echo line and, if
''' Main.AutoDelay is checked, a one-second pause, then closes the dialog.
''' </summary>
Public Class softSimu2Gen


    Private Sub SaveOne_Click(sender As Object, e As EventArgs) Handles SaveOne.Click
        ' The item text must match a case exactly; any other item writes nothing and leaves the
        ' dialog open.
        Select Case OperateType.SelectedItem.ToString
            Case "启动软件"
                ' Monkey with the LAUNCHER category and one event opens the app's launcher
                ' activity without naming it.
                Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell monkey -p " & pkg.Text & " -c android.intent.category.LAUNCHER 1" & vbCrLf & "echo 启动活动：" & pkg.Text & vbCrLf & vbCrLf
                If Main.AutoDelay.Checked = True Then
                    ' The second SelectedText lands after the command, since the caret ends past
                    ' the inserted text.
                    Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
                End If
                Me.Close()
            Case "启动活动"
                ' Here pkg needs the package/activity form, which the hint asks for.
                Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell am start -n " & pkg.Text & vbCrLf & "echo 启动活动：" & pkg.Text & vbCrLf & vbCrLf
                If Main.AutoDelay.Checked = True Then
                    Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
                End If
                Me.Close()
            Case "强行停止"
                Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell am force-stop " & pkg.Text & vbCrLf & "echo 强制停止：" & pkg.Text & vbCrLf & vbCrLf
                If Main.AutoDelay.Checked = True Then
                    Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
                End If
                Me.Close()
            Case "卸载软件"
                Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell pm uninstall " & pkg.Text & vbCrLf & "echo 卸载软件：" & pkg.Text & vbCrLf & vbCrLf
                If Main.AutoDelay.Checked = True Then
                    Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
                End If
                Me.Close()
        End Select
    End Sub

    Private Sub OperateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OperateType.SelectedIndexChanged
        If OperateType.SelectedItem.ToString = "启动活动" Then
            pkg.Hint = "包名/活动"
        Else
            pkg.Hint = "包名"
        End If
    End Sub

    Private Sub softSimu2Gen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
