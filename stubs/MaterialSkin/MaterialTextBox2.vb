' Stands in for MaterialSkin's MaterialTextBox2: a filled field that draws its Hint as a small caption above an inner borderless TextBox.

Namespace MaterialSkin.Controls

    Public Class MaterialTextBox2
        Inherits Control

        Private Shared ReadOnly FieldColor As Color = Color.FromArgb(242, 242, 242)
        Private ReadOnly box As New TextBox()
        Private _hint As String = ""
        Private hintFont As Font
        Private boxFont As Font

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True)
            box.BorderStyle = BorderStyle.None
            box.BackColor = FieldColor
            AddHandler box.TextChanged, Sub(s, e) OnTextChanged(e)
            AddHandler box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler box.GotFocus, Sub(s, e) Invalidate()
            AddHandler box.LostFocus, Sub(s, e) Invalidate()
            Controls.Add(box)
            Size = New Size(250, 48)
        End Sub

        ''' <summary>Caption drawn above the text, always visible.</summary>
        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>True while the text box has the focus; setting True gives it the focus.</summary>
        Public Property isFocused As Boolean
            Get
                Return box.Focused
            End Get
            Set(value As Boolean)
                If value Then box.Focus()
            End Set
        End Property

        ''' <summary>
        ''' In this stub, LeadingIcon, TrailingIcon, PrefixSuffixText, UseTallSize, LeaveOnEnterKey
        ''' and AnimateReadOnly are only stored. Nothing here reads them, so they never change
        ''' drawing, layout or key handling. In MaterialSkin they show icons, side text and a taller
        ''' field, and change Enter and read-only behaviour.
        ''' </summary>
        Public Property AnimateReadOnly As Boolean
        Public Property LeadingIcon As Image
        Public Property TrailingIcon As Image
        Public Property PrefixSuffixText As String
        Public Property LeaveOnEnterKey As Boolean
        Public Property UseTallSize As Boolean
        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Public Overrides Property Text As String
            Get
                Return box.Text
            End Get
            Set(value As String)
                box.Text = value
            End Set
        End Property

        Public Property AutoCompleteMode As AutoCompleteMode
            Get
                Return box.AutoCompleteMode
            End Get
            Set(value As AutoCompleteMode)
                box.AutoCompleteMode = value
            End Set
        End Property

        Public Property AutoCompleteSource As AutoCompleteSource
            Get
                Return box.AutoCompleteSource
            End Get
            Set(value As AutoCompleteSource)
                box.AutoCompleteSource = value
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return box.CharacterCasing
            End Get
            Set(value As CharacterCasing)
                box.CharacterCasing = value
            End Set
        End Property

        Public Property HideSelection As Boolean
            Get
                Return box.HideSelection
            End Get
            Set(value As Boolean)
                box.HideSelection = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return box.MaxLength
            End Get
            Set(value As Integer)
                box.MaxLength = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return box.PasswordChar
            End Get
            Set(value As Char)
                box.PasswordChar = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return box.ReadOnly
            End Get
            Set(value As Boolean)
                box.ReadOnly = value
            End Set
        End Property

        Public Property SelectedText As String
            Get
                Return box.SelectedText
            End Get
            Set(value As String)
                box.SelectedText = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return box.SelectionLength
            End Get
            Set(value As Integer)
                box.SelectionLength = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return box.SelectionStart
            End Get
            Set(value As Integer)
                box.SelectionStart = value
            End Set
        End Property

        Public Property ShortcutsEnabled As Boolean
            Get
                Return box.ShortcutsEnabled
            End Get
            Set(value As Boolean)
                box.ShortcutsEnabled = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return box.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                box.TextAlign = value
            End Set
        End Property

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return box.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                box.UseSystemPasswordChar = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            box.Focus()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            box.Focus()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            FitBox()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FitBox()
        End Sub

        ''' <summary>Hint caption on top; the text box below it, its font shrunk if the field is too low for it.</summary>
        Private Sub FitBox()
            hintFont?.Dispose()
            hintFont = New Font(Font.FontFamily, 8.0F)
            Dim top = hintFont.Height + 2
            Dim room = Math.Max(8, Height - top - 3)
            Dim fitting = If(Font.Height <= room, Font, New Font(Font.FontFamily, Font.Size * room / Font.Height))
            box.Font = fitting
            boxFont?.Dispose()
            boxFont = If(fitting Is Font, Nothing, fitting)
            box.SetBounds(8, top + Math.Max(0, (room - box.Height) \ 2), Math.Max(8, Width - 16), box.Height)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim scheme = MaterialSkinManager.Instance.ColorScheme
            Dim accent As Color = If(box.Focused, scheme.PrimaryColor, Color.FromArgb(117, 117, 117))
            Using b As New SolidBrush(FieldColor)
                g.FillRectangle(b, ClientRectangle)
            End Using
            If hintFont IsNot Nothing Then
                TextRenderer.DrawText(g, _hint, hintFont, New Rectangle(8, 2, Width - 16, hintFont.Height), accent,
                                      TextFormatFlags.Left Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
            End If
            Dim lineHeight = If(box.Focused, 2, 1)
            Using b As New SolidBrush(accent)
                g.FillRectangle(b, 0, Height - lineHeight, Width, lineHeight)
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                hintFont?.Dispose()
                boxFont?.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
