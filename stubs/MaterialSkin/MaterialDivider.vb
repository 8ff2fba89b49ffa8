' Stands in for MaterialSkin's MaterialDivider: a Control filled with its (translucent) BackColor.

Namespace MaterialSkin.Controls

    Public Class MaterialDivider
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.FromArgb(30, 0, 0, 0)
            Size = New Size(100, 1)
        End Sub

        Public Property Depth As Integer
        Public Property MouseState As MouseState
    End Class

End Namespace
