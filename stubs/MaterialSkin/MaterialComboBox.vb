' Stands in for MaterialSkin's MaterialComboBox: an owner-drawn drop-down list whose edit area shows the Hint as a small caption with the chosen item.

Namespace MaterialSkin.Controls

    Public Class MaterialComboBox
        Inherits ComboBox

        Private _hint As String = ""
        Private _startIndex As Integer = -1

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawVariable
            DropDownStyle = ComboBoxStyle.DropDownList
            ItemHeight = 43
        End Sub

        ''' <summary>Caption drawn at the top of the edit area, always visible.</summary>
        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Item selected once the items exist (now, when the control is created, or when DataSource is set).</summary>
        Public Property StartIndex As Integer
            Get
                Return _startIndex
            End Get
            Set(value As Integer)
                _startIndex = value
                ApplyStartIndex()
            End Set
        End Property

        ''' <summary>
        ''' UseAccent and UseTallSize are stored only. Here the focused hint is always drawn in the
        ''' primary colour and the height never changes, whereas MaterialSkin's combo box uses the
        ''' accent colour when UseAccent is set and switches between a tall and a short size with
        ''' UseTallSize.
        ''' </summary>
        Public Property AutoResize As Boolean
        Public Property UseAccent As Boolean
        Public Property UseTallSize As Boolean
        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Private Sub ApplyStartIndex()
            If _startIndex >= 0 AndAlso _startIndex < Items.Count Then SelectedIndex = _startIndex
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If SelectedIndex < 0 Then ApplyStartIndex()
        End Sub

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            ApplyStartIndex()
        End Sub

        Protected Overrides Sub OnMeasureItem(e As MeasureItemEventArgs)
            MyBase.OnMeasureItem(e)
            e.ItemHeight = Font.Height + 8
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim g = e.Graphics
            Dim itemText = If(e.Index >= 0 AndAlso e.Index < Items.Count, GetItemText(Items(e.Index)), "")
            Const flags = TextFormatFlags.Left Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            If (e.State And DrawItemState.ComboBoxEdit) <> 0 Then
                ' The edit area: the hint as a small caption above the chosen item, or before it where
                ' the area is one line high (Mono sizes it from the font, not from ItemHeight).
                Dim hintColor As Color = If(Focused, MaterialSkinManager.Instance.ColorScheme.PrimaryColor, Color.FromArgb(117, 117, 117))
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, e.Bounds)
                End Using
                Using hintFont As New Font(Font.FontFamily, 8.0F)
                    Dim area As New Rectangle(e.Bounds.X + 4, e.Bounds.Y, e.Bounds.Width - 8, e.Bounds.Height)
                    Dim textRect As Rectangle
                    If area.Height >= hintFont.Height + Font.Height Then
                        Dim hintRect As New Rectangle(area.X, area.Y + 1, area.Width, hintFont.Height)
                        TextRenderer.DrawText(g, _hint, hintFont, hintRect, hintColor, flags)
                        textRect = Rectangle.FromLTRB(area.X, hintRect.Bottom, area.Right, area.Bottom)
                    Else
                        Dim hintWidth = If(_hint = "", 0, TextRenderer.MeasureText(g, _hint, hintFont, Size.Empty, flags).Width + 4)
                        TextRenderer.DrawText(g, _hint, hintFont, New Rectangle(area.X, area.Y, hintWidth, area.Height), hintColor, flags Or TextFormatFlags.VerticalCenter)
                        textRect = Rectangle.FromLTRB(area.X + hintWidth, area.Y, area.Right, area.Bottom)
                    End If
                    TextRenderer.DrawText(g, itemText, Font, textRect, ForeColor, flags Or TextFormatFlags.VerticalCenter)
                End Using
            Else
                e.DrawBackground()
                Dim fore = If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, ForeColor)
                Dim textRect As New Rectangle(e.Bounds.X + 4, e.Bounds.Y, e.Bounds.Width - 8, e.Bounds.Height)
                TextRenderer.DrawText(g, itemText, Font, textRect, fore, flags Or TextFormatFlags.VerticalCenter)
            End If
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace
