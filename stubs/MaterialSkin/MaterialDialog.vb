' Stands in for MaterialSkin's MaterialDialog: a modal Form with a title, a text and an OK button (and a Cancel button if asked), sized to its contents.

Namespace MaterialSkin.Controls

    Public Class MaterialDialog
        Inherits Form

        ''' <summary>ShowDialog returns OK from the OK button and Cancel from the cancel button (shown only if showCancel).</summary>
        Public Sub New(owner As Form, title As String, text As String, okText As String, showCancel As Boolean, cancelText As String)
            Const pad = 24, maxTextWidth = 520, maxTextHeight = 420
            Me.Text = title
            Font = New Font(If(owner IsNot Nothing, owner.Font, Control.DefaultFont).FontFamily, 10.0F)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = If(owner IsNot Nothing, FormStartPosition.CenterParent, FormStartPosition.CenterScreen)
            BackColor = Color.White

            Dim titleLabel As New Label With {.Text = title, .Font = New Font(Font.FontFamily, 13.0F, FontStyle.Bold), .UseMnemonic = False}
            Dim titleSize = TextRenderer.MeasureText(If(title, ""), titleLabel.Font, New Size(maxTextWidth, 0), TextFormatFlags.WordBreak)
            Dim textLabel As New Label With {.Text = text, .UseMnemonic = False}
            Dim textSize = TextRenderer.MeasureText(If(text, ""), Font, New Size(maxTextWidth, 0), TextFormatFlags.WordBreak)
            textLabel.Size = New Size(textSize.Width + 8, textSize.Height + 4)
            ' Long text scrolls inside a panel instead of making the dialog taller than the screen.
            Dim textPanel As New Panel With {.AutoScroll = True}
            textPanel.Controls.Add(textLabel)
            textPanel.Size = New Size(textLabel.Width + If(textLabel.Height > maxTextHeight, SystemInformation.VerticalScrollBarWidth, 0),
                                      Math.Min(textLabel.Height, maxTextHeight))

            Dim ok As New MaterialButton With {.Text = okText, .DialogResult = DialogResult.OK}
            Dim cancel As New MaterialButton With {.Text = cancelText, .DialogResult = DialogResult.Cancel, .Visible = showCancel}
            For Each b In {ok, cancel}
                b.Size = New Size(Math.Max(88, TextRenderer.MeasureText(If(b.Text, ""), Font).Width + 32), 36)
            Next
            Dim buttonsWidth = ok.Width + If(showCancel, cancel.Width + 8, 0)

            Dim width = Math.Max(280, Math.Max(buttonsWidth, Math.Max(titleSize.Width + 8, textPanel.Width)))
            Dim y = pad
            If Not String.IsNullOrEmpty(title) Then
                titleLabel.SetBounds(pad, y, width, titleSize.Height + 4)
                y += titleLabel.Height + 12
            End If
            textPanel.Location = New Point(pad, y)
            y += textPanel.Height + pad
            ok.Location = New Point(pad + width - ok.Width, y)
            cancel.Location = New Point(ok.Left - 8 - cancel.Width, y)
            ClientSize = New Size(width + 2 * pad, y + ok.Height + 16)

            Controls.AddRange(New Control() {titleLabel, textPanel, cancel, ok})
            AcceptButton = ok
            ActiveControl = ok
            If showCancel Then CancelButton = cancel
        End Sub
    End Class

End Namespace
