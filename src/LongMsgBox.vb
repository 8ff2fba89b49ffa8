Imports MaterialSkin
Imports MaterialSkin.Controls
Public Class LongMsgBox
    Private Sub WipeApk_Click(sender As Object, e As EventArgs) Handles WipeApk.Click
        Me.Close()
    End Sub

    Private Sub LongMsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Overrides the designer's 312x408 client size: the width includes the border, and the
        ' height ends just below the close button.
        Me.Width = 250
        Me.ClientSize = New Size(ClientSize.Width, WipeApk.Bottom + 16)
    End Sub
End Class
