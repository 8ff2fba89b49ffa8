' Stands in for MaterialSkin's MaterialSlider: a self-drawn 0-100 slider in the skin's primary colour, dragged with the left mouse button.

Namespace MaterialSkin.Controls

    Public Class MaterialSlider
        Inherits Control

        Private _value As Integer = 50

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Size = New Size(250, 40)
        End Sub

        ''' <summary>0 to 100; other values are clamped.</summary>
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                ' The range is fixed at 0 to 100, and no event is raised when Value changes.
                ' MaterialSkin's slider, by contrast, has settable range limits and reports value
                ' changes through an event.
                _value = Math.Max(0, Math.Min(100, value))
                Invalidate()
            End Set
        End Property

        ''' <summary>Draws the value at the right end when True.</summary>
        Public Property ShowValue As Boolean = True
        Public Property Depth As Integer
        Public Property MouseState As MouseState

        ''' <summary>The track, between the Text caption on the left and the value on the right.</summary>
        Private ReadOnly Property Track As Rectangle
            Get
                Dim left = 10
                If Text <> "" Then left += TextRenderer.MeasureText(Text, Font).Width + 4
                Dim right = Width - 10
                If ShowValue Then right -= TextRenderer.MeasureText("100", Font).Width + 4
                Return New Rectangle(left, Height \ 2 - 1, Math.Max(1, right - left), 2)
            End Get
        End Property

        Private Sub SetFromMouse(x As Integer)
            Dim t = Track
            Value = CInt((x - t.Left) * 100.0 / t.Width)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then SetFromMouse(e.X)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then SetFromMouse(e.X)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim scheme = MaterialSkinManager.Instance.ColorScheme
            Dim t = Track
            Dim thumbX = t.Left + t.Width * _value \ 100
            Dim active As Color = If(Enabled, scheme.PrimaryColor, Color.FromArgb(189, 189, 189))
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Const flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix
            If Text <> "" Then
                TextRenderer.DrawText(g, Text, Font, New Rectangle(0, 0, t.Left, Height), ForeColor, flags Or TextFormatFlags.Left)
            End If
            If ShowValue Then
                TextRenderer.DrawText(g, _value.ToString(), Font, New Rectangle(t.Right + 4, 0, Width - t.Right - 4, Height), ForeColor, flags Or TextFormatFlags.Left)
            End If
            Using b As New SolidBrush(Color.FromArgb(200, 200, 200))
                g.FillRectangle(b, t)
            End Using
            Using b As New SolidBrush(active)
                g.FillRectangle(b, t.Left, t.Top, thumbX - t.Left, t.Height)
                g.FillEllipse(b, thumbX - 7, Height \ 2 - 7, 14, 14)
            End Using
        End Sub
    End Class

End Namespace
