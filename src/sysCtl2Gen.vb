''' <summary>
''' Writes one device power step into Main's batch script: the chosen item picks an adb reboot or
''' power-off command for the device named in Main.ConnDevice, and that command goes in at
''' BatScript's caret with an echo line naming the item. Each SelectedText assignment leaves the
''' caret after what it inserted, so when Main.AutoDelay is checked the one-second choice wait lands
''' after the command, and the form then closes.
''' </summary>
Public Class sysCtl2Gen

    Private Sub SaveOne_Click(sender As Object, e As EventArgs) Handles SaveOne.Click
        ' The same adb commands Main's power menu sends; an unmatched item inserts nothing.
        Dim cmd As String
        Select Case OperateType.SelectedItem.ToString
            Case "重启" : cmd = " shell reboot"
            Case "Recovery" : cmd = " reboot recovery"
            Case "Fastboot" : cmd = " reboot bootloader"
            Case "关机" : cmd = " reboot -p"
            Case "EDL" : cmd = " reboot edl"
            Case "Download" : cmd = " reboot download"
            Case Else : Exit Sub
        End Select
        Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & cmd & vbCrLf & "echo 系统控制：" & OperateType.SelectedItem.ToString & vbCrLf & vbCrLf
        If Main.AutoDelay.Checked = True Then
            Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
        End If
        Me.Close()
    End Sub
End Class
