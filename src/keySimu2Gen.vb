''' <summary>
''' Inserts one adb keyevent line for the chosen key into Main's batch script, optionally followed
''' by a 1-second wait, then closes.
''' </summary>
Public Class keySimu2Gen

    Private Sub SaveOne_Click(sender As Object, e As EventArgs) Handles SaveOne.Click
        ' Key codes are the ones Main's key buttons send; an unmatched item inserts nothing.
        Dim code As String
        Select Case KeyType.SelectedItem.ToString
            Case "主页" : code = "3"
            Case "返回" : code = "4"
            Case "多任务" : code = "187"
            Case "电源" : code = "26"
            Case "增加音量" : code = "24"
            Case "减小音量" : code = "25"
            Case "静音" : code = "164"
            Case Else : Exit Sub
        End Select
        ' The echo repeats the menu caption, not the numeric code.
        Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell input keyevent " & code & vbCrLf & "echo 按键：" & KeyType.SelectedItem.ToString & vbCrLf & vbCrLf
        If Main.AutoDelay.Checked = True Then
            ' choice times out after 1 second with its default answer, so the script pauses
            ' without a prompt.
            Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
        End If
        Me.Close()
    End Sub
End Class
