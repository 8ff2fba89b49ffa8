Public Class runCtl2Gen

    Private Sub SaveOne_Click(sender As Object, e As EventArgs) Handles SaveOne.Click
        ' Both items are themselves waits, so AutoDelay adds nothing here.
        Select Case OperateType.SelectedItem.ToString
            Case "等待"
                ' Same form as the AutoDelay lines, with Sec seconds instead of one.
                Main.BatScript.SelectedText = "echo 延时" & Sec.Text & "秒" & vbCrLf & "choice /t " & Sec.Text & " /d y /n >nul " & vbCrLf & vbCrLf
            Case "暂停"
                Main.BatScript.SelectedText = "echo 暂停" & vbCrLf & "pause" & vbCrLf & vbCrLf
            Case Else
                Exit Sub
        End Select
        Me.Close()
    End Sub

    Private Sub OperateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OperateType.SelectedIndexChanged
        Sec.Enabled = OperateType.SelectedItem.ToString = "等待"
    End Sub
End Class
