' Stand-in for the outside library Infragistics.Win (namespace Infragistics.Win), written for
' Song List Generator. It holds only the members the program's forms use: the Appearance
' settings the designers fill in and the enums they name.
Imports System.Drawing.Drawing2D

Namespace Infragistics.Win

    ' Enum members are only the ones the forms name. Where it matters, the value 0 is kept free
    ' to mean "not set", so an untouched property leaves the control's own look alone.

    Public Enum Alpha
        Transparent = 1
    End Enum

    Public Enum DefaultableBoolean
        [False] = 1
    End Enum

    Public Enum DropDownStyle
        DropDown = 1
        DropDownList = 2
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        OfficeXP = 1
    End Enum

    Public Enum GradientStyle
        Vertical = 1
    End Enum

    Public Enum HAlign
        Left = 1
    End Enum

    Public Enum VAlign
        Middle = 2
    End Enum

    ' The forms set this only as a number (CType(3, ...)); VB needs one named member.
    Public Enum ImageBackgroundOrigin
        [Default] = 0
    End Enum

    ' The forms set this only as a number (CType(2, ...)); VB needs one named member.
    Public Enum ImageBackgroundStyle
        [Default] = 0
    End Enum

    Public Enum UIElementBorderStyle
        None = 1
    End Enum

    ''' <summary>Font settings of an Appearance. Empty values mean "keep the control's font".</summary>
    Public Class FontData
        Public Property BoldAsString As String = ""
        Public Property Name As String = ""
        Public Property SizeInPoints As Single = 0

        ''' <summary>The control's font changed by whatever is set here.</summary>
        Friend Function ApplyTo(baseFont As Font) As Font
            Dim familyName As String = If(String.IsNullOrEmpty(Name), baseFont.FontFamily.Name, Name)
            Dim size As Single = If(SizeInPoints > 0, SizeInPoints, baseFont.SizeInPoints)
            Dim style As FontStyle = baseFont.Style
            If String.Equals(BoldAsString, "True", StringComparison.OrdinalIgnoreCase) Then
                style = style Or FontStyle.Bold
            ElseIf String.Equals(BoldAsString, "False", StringComparison.OrdinalIgnoreCase) Then
                style = style And Not FontStyle.Bold
            End If
            Return New Font(familyName, size, style, GraphicsUnit.Point)
        End Function

        Friend ReadOnly Property IsSet As Boolean
            Get
                Return Not String.IsNullOrEmpty(Name) OrElse SizeInPoints > 0 OrElse Not String.IsNullOrEmpty(BoldAsString)
            End Get
        End Property
    End Class

    ''' <summary>A bag of look settings that a control or a part of the grid takes over.</summary>
    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property TextHAlign As HAlign
        Public Property TextVAlign As VAlign
        Public Property AlphaLevel As Short
        Public Property ImageAlpha As Alpha
        Public Property ImageBackground As Image
        Public Property ImageBackgroundAlpha As Alpha
        Public Property ImageBackgroundOrigin As ImageBackgroundOrigin
        Public Property ImageBackgroundStyle As ImageBackgroundStyle
        Public Property ThemedElementAlpha As Alpha
        Public ReadOnly Property FontData As New FontData()

        ''' <summary>Text alignment for the set H/V alignments; unset parts keep those of current.</summary>
        Friend Function Alignment(current As ContentAlignment) As ContentAlignment
            Dim column As Integer  ' 0 left, 1 centre, 2 right
            Dim row As Integer     ' 0 top, 1 middle, 2 bottom
            Select Case current
                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft : column = 0
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : column = 1
                Case Else : column = 2
            End Select
            Select Case current
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight : row = 0
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight : row = 1
                Case Else : row = 2
            End Select
            If TextHAlign = HAlign.Left Then column = 0
            If TextVAlign = VAlign.Middle Then row = 1
            Dim table As ContentAlignment(,) = {
                {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight},
                {ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight},
                {ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}}
            Return table(row, column)
        End Function

        ''' <summary>Fills bounds with the back colour, or the vertical gradient when one is set.</summary>
        Friend Function PaintGradient(g As Graphics, bounds As Rectangle) As Boolean
            If BackGradientStyle <> GradientStyle.Vertical OrElse BackColor.IsEmpty OrElse BackColor2.IsEmpty Then Return False
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return True
            Using brush As New LinearGradientBrush(bounds, BackColor, BackColor2, LinearGradientMode.Vertical)
                g.FillRectangle(brush, bounds)
            End Using
            Return True
        End Function
    End Class

End Namespace
