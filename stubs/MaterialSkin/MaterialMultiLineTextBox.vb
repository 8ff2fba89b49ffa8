' Stands in for MaterialSkin's MaterialMultiLineTextBox: a multi-line TextBox with a vertical scroll bar.

Namespace MaterialSkin.Controls

    Public Class MaterialMultiLineTextBox
        Inherits TextBox

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Public Property Depth As Integer
        Public Property MouseState As MouseState
    End Class

End Namespace
