' Stands in for MaterialSkin's MaterialSkinManager and MouseState: one shared colour scheme, repainting the open MaterialForms when it changes.

Namespace MaterialSkin

    ''' <summary>Look-only mouse state the designer records on controls.</summary>
    Public Enum MouseState
        HOVER
        OUT
    End Enum

    ''' <summary>Holds the colour scheme shared by every MaterialForm.</summary>
    Public Class MaterialSkinManager
        Private Shared ReadOnly _instance As New MaterialSkinManager()
        Private ReadOnly forms As New List(Of Form)
        Private _colorScheme As New ColorScheme(Primary.Indigo500, Primary.Indigo700, Primary.Indigo200, Accent.Pink200, TextShade.WHITE)

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Instance As MaterialSkinManager
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>Setting it repaints every open MaterialForm and its controls.</summary>
        Public Property ColorScheme As ColorScheme
            Get
                Return _colorScheme
            End Get
            Set(value As ColorScheme)
                If value Is Nothing Then Return
                _colorScheme = value
                For Each f In forms.ToArray()
                    Repaint(f)
                Next
            End Set
        End Property

        Private Shared Sub Repaint(c As Control)
            c.Invalidate()
            For Each child As Control In c.Controls
                Repaint(child)
            Next
        End Sub

        Friend Sub AddForm(f As Form)
            If Not forms.Contains(f) Then forms.Add(f)
        End Sub

        Friend Sub RemoveForm(f As Form)
            forms.Remove(f)
        End Sub
    End Class

End Namespace
