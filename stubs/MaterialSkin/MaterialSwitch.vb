' Stands in for MaterialSkin's MaterialSwitch: a plain CheckBox.

Namespace MaterialSkin.Controls

    Public Class MaterialSwitch
        Inherits CheckBox

        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property MouseLocation As Point
        Public Property Ripple As Boolean = True
    End Class

End Namespace
