' Stands in for MaterialSkin's MaterialSnackBar: a small borderless dark toast near the bottom of its owner that closes itself after a while.

Namespace MaterialSkin.Controls

    Public Class MaterialSnackBar
        Inherits Form

        Private ReadOnly closeTimer As New Timer()

        ''' <summary>Shows text for durationMs milliseconds once Show is called.</summary>
        Public Sub New(text As String, durationMs As Integer)
            Me.Text = text
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            BackColor = Color.FromArgb(50, 50, 50)
            ForeColor = Color.White
            DoubleBuffered = True
            closeTimer.Interval = Math.Max(1, durationMs)
            AddHandler closeTimer.Tick, Sub(s, e) Close()
        End Sub

        ''' <summary>Shows the bar centred near the bottom of owner (of the screen if owner is Nothing) and starts the timer.</summary>
        Public Overloads Sub Show(owner As Form)
            Dim area = If(owner IsNot Nothing, owner.Bounds, Screen.PrimaryScreen.WorkingArea)
            Font = New Font(If(owner IsNot Nothing, owner.Font, Control.DefaultFont).FontFamily, 10.0F)
            Dim textSize = TextRenderer.MeasureText(If(Text, ""), Font, New Size(560, 0), TextFormatFlags.WordBreak)
            ClientSize = New Size(Math.Max(240, textSize.Width + 48), textSize.Height + 28)
            Location = New Point(area.Left + (area.Width - Width) \ 2, area.Bottom - Height - 24)
            MyBase.Show(owner)
            closeTimer.Start()
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.WordBreak Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            closeTimer.Dispose()
            MyBase.OnFormClosed(e)
        End Sub
    End Class

End Namespace
