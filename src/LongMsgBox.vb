Imports MaterialSkin
Imports MaterialSkin.Controls
Public Class LongMsgBox
    Private Sub WipeApk_Click(sender As Object, e As EventArgs) Handles WipeApk.Click
        Me.Close()
    End Sub

    Private Sub LongMsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Overrides the designer's 312x408 client size; these include the border.
        Me.Width = 250
        Me.Height = 230
    End Sub
End Class
