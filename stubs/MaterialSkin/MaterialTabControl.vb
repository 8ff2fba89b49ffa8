' Stands in for MaterialSkin's MaterialTabControl: a plain TabControl that keeps its own tab headers.

Namespace MaterialSkin.Controls

    Public Class MaterialTabControl
        Inherits TabControl

        Public Property Depth As Integer
        Public Property MouseState As MouseState
    End Class

End Namespace
