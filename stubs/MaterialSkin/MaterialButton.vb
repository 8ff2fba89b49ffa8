' Stands in for MaterialSkin's MaterialButton: a Button painted flat in the skin's primary colour, with an optional Icon before the text.

Namespace MaterialSkin.Controls

    Public Class MaterialButton
        Inherits Button

        ''' <summary>
        ''' Each of these enums has a single member, whereas MaterialSkin's versions also offer
        ''' Outlined and Text button types and a Dense density.
        ''' </summary>
        Public Enum MaterialButtonType
            Contained
        End Enum

        Public Enum MaterialButtonDensity
            [Default]
        End Enum

        Public Enum CharacterCasingEnum
            Normal
        End Enum

        Private _icon As Image
        Private pressed As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' Type, Density, CharacterCasing, HighEmphasis, UseAccentColor and NoAccentTextColor are
        ''' stored but never read when painting. As a result, this stub always fills the face with
        ''' the primary colour, unlike MaterialSkin's button, which draws according to Type and
        ''' switches to the accent colour when UseAccentColor is set.
        ''' </summary>
        Public Property Type As MaterialButtonType
        Public Property Density As MaterialButtonDensity
        Public Property CharacterCasing As CharacterCasingEnum
        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property HighEmphasis As Boolean = True
        Public Property UseAccentColor As Boolean
        Public Property NoAccentTextColor As Color

        ''' <summary>Drawn before the text, at most 24 px, in the text colour.</summary>
        Public Property Icon As Image
            Get
                Return _icon
            End Get
            Set(value As Image)
                _icon = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            pressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim scheme = MaterialSkinManager.Instance.ColorScheme
            Dim back As Color = If(Not Enabled, Color.FromArgb(224, 224, 224), If(pressed, scheme.DarkPrimaryColor, scheme.PrimaryColor))
            Dim fore As Color = If(Enabled, scheme.TextColor, Color.FromArgb(150, 150, 150))
            Using b As New SolidBrush(back)
                g.FillRectangle(b, ClientRectangle)
            End Using

            Const flags = TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine
            Dim textSize = TextRenderer.MeasureText(g, Text, Font, Size.Empty, flags)
            Dim iconSize = If(_icon Is Nothing, 0, Math.Min(24, Height - 8))
            Dim gap = If(_icon Is Nothing OrElse Text = "", 0, 8)
            Dim x = Math.Max(4, (Width - iconSize - gap - textSize.Width) \ 2)
            If _icon IsNot Nothing Then
                ' Material icons are one colour on transparency: keep the alpha, paint it in the text colour.
                Dim tint As New Imaging.ColorMatrix(New Single()() {
                    New Single() {0, 0, 0, 0, 0},
                    New Single() {0, 0, 0, 0, 0},
                    New Single() {0, 0, 0, 0, 0},
                    New Single() {0, 0, 0, 1, 0},
                    New Single() {fore.R / 255.0F, fore.G / 255.0F, fore.B / 255.0F, 0, 1}})
                Using attributes As New Imaging.ImageAttributes()
                    attributes.SetColorMatrix(tint)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(_icon, New Rectangle(x, (Height - iconSize) \ 2, iconSize, iconSize),
                                0, 0, _icon.Width, _icon.Height, GraphicsUnit.Pixel, attributes)
                End Using
            End If
            Dim textLeft = x + iconSize + gap
            TextRenderer.DrawText(g, Text, Font, New Rectangle(textLeft, 0, Width - textLeft - 2, Height), fore,
                                  flags Or TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

End Namespace
