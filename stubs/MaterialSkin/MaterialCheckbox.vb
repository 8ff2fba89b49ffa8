' Stands in for MaterialSkin's MaterialCheckbox: a plain CheckBox.

Namespace MaterialSkin.Controls

    Public Class MaterialCheckbox
        Inherits CheckBox

        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property MouseLocation As Point
        Public Property Ripple As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

End Namespace
