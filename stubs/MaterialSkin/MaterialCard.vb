' Stands in for MaterialSkin's MaterialCard: a white Panel with padding and a thin grey border.

Namespace MaterialSkin.Controls

    Public Class MaterialCard
        Inherits Panel

        Public Sub New()
            BackColor = Color.White
            Padding = New Padding(14)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(Color.FromArgb(220, 220, 220))
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub
    End Class

End Namespace
