' Stand-in for the outside library Infragistics.Win (namespace Infragistics.Win.Misc), written for
' Song List Generator: UltraLabel with only the members the program's forms use.

Namespace Infragistics.Win.Misc

    ''' <summary>
    ''' A Label that takes its colours, gradient, alignment, font and background picture from an
    ''' Appearance.
    ''' </summary>
    Public Class UltraLabel
        Inherits Label

        Private _appearance As Appearance

        Public Property Appearance As Appearance
            Get
                Return _appearance
            End Get
            Set(value As Appearance)
                _appearance = value
                ApplyAppearance()
            End Set
        End Property

        ''' <summary>When False the text stays on one line and is cut at the edge.</summary>
        Public Property WrapText As Boolean = True

        ''' <summary>Stored only: it would apply to a label picture, which the program never sets.</summary>
        Public Property ImageTransparentColor As Color = Color.Empty

        Private Sub ApplyAppearance()
            If _appearance Is Nothing Then Return
            If Not _appearance.BackColor.IsEmpty Then BackColor = _appearance.BackColor
            If Not _appearance.ForeColor.IsEmpty Then ForeColor = _appearance.ForeColor
            If _appearance.FontData.IsSet Then Font = _appearance.FontData.ApplyTo(Font)
            TextAlign = _appearance.Alignment(TextAlign)
            If _appearance.ImageBackground IsNot Nothing Then
                BackgroundImage = _appearance.ImageBackground
                BackgroundImageLayout = ImageLayout.Stretch
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            If _appearance IsNot Nothing AndAlso BackgroundImage Is Nothing AndAlso
               _appearance.PaintGradient(e.Graphics, ClientRectangle) Then
                Return
            End If
            MyBase.OnPaintBackground(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim flags As TextFormatFlags = TextFormatFlags.NoPrefix
            Select Case TextAlign
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Right
            End Select
            Select Case TextAlign
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                    flags = flags Or TextFormatFlags.VerticalCenter
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Bottom
            End Select
            flags = flags Or If(WrapText, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
            Dim color As Color = If(Enabled, ForeColor, SystemColors.GrayText)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, color, flags)
        End Sub
    End Class

End Namespace
