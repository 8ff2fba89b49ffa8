' Stands in for MaterialSkin's MaterialMultiLineTextBox: a multi-line RichTextBox with a vertical scroll bar
' (a RichTextBox keeps its caret when it gets the focus, so lines added at the caret stay in order).

Namespace MaterialSkin.Controls

    Public Class MaterialMultiLineTextBox
        Inherits RichTextBox

        Public Sub New()
            Multiline = True
            ScrollBars = RichTextBoxScrollBars.Vertical
        End Sub

        Public Property Depth As Integer
        Public Property MouseState As MouseState
    End Class

End Namespace
