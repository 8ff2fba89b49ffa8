Public Class NewScriptFile2Gen

    Private Sub SaveOne_Click(sender As Object, e As EventArgs) Handles SaveOne.Click
        If ScriptName.Text.Trim = "" Then
            runCmd.Msgbox2(Me, "ERROR", "脚本名称不能为空！", "确定", False, "取消")
            Exit Sub
        End If
        IO.Directory.CreateDirectory(Application.StartupPath + "\Script")
        ' AppendAllText creates the file empty but leaves an existing script of that name intact.
        IO.File.AppendAllText(Application.StartupPath + "\Script" & "\" & ScriptName.Text & ".bat", "")
        Main.FileBat.Refresh()
        Me.Close()
    End Sub
End Class
