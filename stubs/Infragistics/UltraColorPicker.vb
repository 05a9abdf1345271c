' Stand-in for the outside library Infragistics.Win (namespace Infragistics.Win.UltraWinEditors),
' written for Song List Generator: UltraColorPicker with only the members the program's forms use.

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>
    ''' Shows a colour swatch, its name and a "..." button; a click (or Space, Enter, F4) opens a
    ''' ColorDialog to pick another colour.
    ''' ColorChanged is raised whenever Color changes, except while the designer code sets it up.
    ''' </summary>
    Public Class UltraColorPicker
        Inherits Control
        Implements ISupportInitialize

        Private _color As Color = Color.Empty
        Private _borderStyle As UIElementBorderStyle
        Private _initializing As Boolean

        Public Event ColorChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
        End Sub

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                If value = _color Then Return
                _color = value
                MyBase.Text = ColorText(value)
                Invalidate()
                If Not _initializing Then RaiseEvent ColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The colour's name. Setting a colour name ("Red", "#FF8000", "10, 20, 30") sets Color.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Dim parsed As Color
                If TryParse(value, parsed) Then Color = parsed
                Invalidate()
            End Set
        End Property

        ''' <summary>None draws no frame around the control.</summary>
        Public Property BorderStyle As UIElementBorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As UIElementBorderStyle)
                _borderStyle = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
        End Sub

        ''' <summary>
        ''' This stub opens the standard Windows ColorDialog to pick a colour, whereas Infragistics
        ''' drops down its own colour palette under the control.
        ''' </summary>
        Private Sub PickColor()
            Using dialog As New ColorDialog With {.Color = _color, .FullOpen = True}
                If dialog.ShowDialog(FindForm()) = DialogResult.OK Then Color = dialog.Color
            End Using
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Focus()
            PickColor()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Space OrElse e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.F4 Then PickColor()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim button As New Rectangle(Width - Height - 4, 0, Height + 4, Height)
            Dim swatch As New Rectangle(2, 2, Math.Max(1, Height * 3 \ 2), Math.Max(1, Height - 5))
            Using brush As New SolidBrush(If(_color.IsEmpty, BackColor, _color))
                e.Graphics.FillRectangle(brush, swatch)
            End Using
            e.Graphics.DrawRectangle(SystemPens.ControlDark, swatch)
            Dim textArea As New Rectangle(swatch.Right + 4, 0, Math.Max(0, button.Left - swatch.Right - 4), Height)
            TextRenderer.DrawText(e.Graphics, Text, Font, textArea, ForeColor,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            ControlPaint.DrawButton(e.Graphics, button, ButtonState.Normal)
            TextRenderer.DrawText(e.Graphics, "...", Font, button, SystemColors.ControlText,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
            If Focused Then ControlPaint.DrawFocusRectangle(e.Graphics, textArea)
            If _borderStyle <> UIElementBorderStyle.None Then
                e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            End If
        End Sub

        ''' <summary>"Red" for named colours, else "R, G, B" (with alpha first when not opaque).</summary>
        Private Shared Function ColorText(value As Color) As String
            If value.IsEmpty Then Return ""
            If value.IsNamedColor Then Return value.Name
            If value.A = 255 Then Return String.Format("{0}, {1}, {2}", value.R, value.G, value.B)
            Return String.Format("{0}, {1}, {2}, {3}", value.A, value.R, value.G, value.B)
        End Function

        Private Shared Function TryParse(text As String, ByRef result As Color) As Boolean
            If String.IsNullOrWhiteSpace(text) Then Return False
            Try
                result = CType(TypeDescriptor.GetConverter(GetType(Color)).ConvertFromInvariantString(text), Color)
                Return Not result.IsEmpty
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

End Namespace
