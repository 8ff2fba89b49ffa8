' Stands in for MaterialSkin's MaterialForm: a normal Form that paints a primary-coloured action bar with its title at the top of the client area.

Namespace MaterialSkin.Controls

    Public Class MaterialForm
        Inherits Form

        ''' <summary>
        ''' Only two of MaterialSkin's form styles exist here; the library also offers other action
        ''' bar heights and a standard style.
        ''' </summary>
        Public Enum FormStyles
            ActionBar_None
            ActionBar_48
        End Enum

        Private _formStyle As FormStyles = FormStyles.ActionBar_None

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            Padding = New Padding(0, BarHeight, 0, 0)
        End Sub

        Public ReadOnly Property SkinManager As MaterialSkinManager
            Get
                Return MaterialSkinManager.Instance
            End Get
        End Property

        ''' <summary>ActionBar_48 paints a 64 px bar, ActionBar_None a 24 px one; setting it moves Padding.Top below the bar.</summary>
        Public Property FormStyle As FormStyles
            Get
                Return _formStyle
            End Get
            Set(value As FormStyles)
                _formStyle = value
                Padding = New Padding(Padding.Left, BarHeight, Padding.Right, Padding.Bottom)
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Sizable and the Drawer properties are stored only. The window keeps the system frame and
        ''' stays resizable, and no navigation drawer is built from DrawerTabControl, whereas
        ''' MaterialSkin's form draws its own frame, honours Sizable and shows a drawer listing the
        ''' tab control's pages.
        ''' </summary>
        Public Property Sizable As Boolean = True
        Public Property DrawerAutoHide As Boolean
        Public Property DrawerHighlightWithAccent As Boolean
        Public Property DrawerIndicatorWidth As Integer
        Public Property DrawerIsOpen As Boolean
        Public Property DrawerShowIconsWhenHidden As Boolean
        Public Property DrawerTabControl As MaterialTabControl
        Public Property DrawerWidth As Integer

        Private ReadOnly Property BarHeight As Integer
            Get
                Return If(_formStyle = FormStyles.ActionBar_48, 64, 24)
            End Get
        End Property

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            SkinManager.AddForm(Me)
        End Sub

        Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
            SkinManager.RemoveForm(Me)
            MyBase.OnHandleDestroyed(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim scheme = SkinManager.ColorScheme
            Dim titleTop As Integer = 0
            If _formStyle = FormStyles.ActionBar_48 Then
                ' A 24 px status strip in the dark primary colour above the 40 px action bar.
                Using b As New SolidBrush(scheme.DarkPrimaryColor)
                    e.Graphics.FillRectangle(b, 0, 0, ClientSize.Width, 24)
                End Using
                titleTop = 24
            End If
            Dim bar As New Rectangle(0, titleTop, ClientSize.Width, BarHeight - titleTop)
            Using b As New SolidBrush(scheme.PrimaryColor)
                e.Graphics.FillRectangle(b, bar)
            End Using
            Dim titleSize As Single = If(_formStyle = FormStyles.ActionBar_48, 14.0F, 9.0F)
            Dim indent As Integer = If(_formStyle = FormStyles.ActionBar_48, 16, 8)
            Using f As New Font(Font.FontFamily, titleSize, FontStyle.Bold)
                bar.X += indent
                bar.Width -= indent
                TextRenderer.DrawText(e.Graphics, Text, f, bar, scheme.TextColor,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            End Using
        End Sub
    End Class

End Namespace
