''' <summary>
''' Turns the tap or swipe entered here into adb input lines inserted into Main's batch script, then
''' closes the form.
''' </summary>
Public Class TouchSimuCtl

    Private Sub SaveOne_Click(sender As Object, e As EventArgs) Handles SaveOne.Click
        ' Each action inserts its command, an echo and a blank line at Main's caret; any other
        ' item exits, leaving the form open.
        Select Case OperateType.SelectedItem.ToString
            Case "点击"
                Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell input tap " & X1.Text & " " & Y1.Text & vbCrLf & "echo 点击：" & X1.Text & "," & Y1.Text & vbCrLf & vbCrLf
            Case "滑动"
                Main.BatScript.SelectedText = "adb -s " & Main.ConnDevice.Text & " shell input swipe " & X1.Text & " " & Y1.Text & " " & X2.Text & " " & Y2.Text & vbCrLf & "echo 滑动：" & X1.Text & "," & Y1.Text & " 到 " & X2.Text & "," & Y2.Text & vbCrLf & vbCrLf
            Case Else
                Exit Sub
        End Select
        If Main.AutoDelay.Checked = True Then
            ' The caret now sits after the inserted action, so this 1-second wait follows it.
            Main.BatScript.SelectedText = "echo 延时1秒" & vbCrLf & "choice /t 1 /d y /n >nul " & vbCrLf & vbCrLf
        End If
        Me.Close()
    End Sub

    Private Sub OperateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OperateType.SelectedIndexChanged
        ' A tap uses only X1 Y1.
        X2.Enabled = OperateType.SelectedItem.ToString = "滑动"
        Y2.Enabled = X2.Enabled
    End Sub
End Class
