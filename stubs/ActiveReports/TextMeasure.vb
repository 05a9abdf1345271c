' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: text measurement.

Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' Measures text with the Helvetica metrics of the standard PDF fonts (Arial has the same
    ''' widths), whatever font the control names, so that wrapping and alignment come out the same
    ''' on every machine and match the PDF export exactly. Sizes are in inches.
    ''' </summary>
    Friend Module TextMeasure
        ''' <summary>Line height as a multiple of the font size.</summary>
        Friend Const LineSpacing As Single = 1.15F
        ''' <summary>Distance from the top of a line to its baseline, as a multiple of the font size.</summary>
        Friend Const AscentRatio As Single = 0.905F

        ' Advance widths in 1/1000 em of the characters 32 (space) to 126 (~); any other
        ' character counts as 556, the width of a digit.
        Private ReadOnly RegularWidths As Integer() = {
            278, 278, 355, 556, 556, 889, 667, 191, 333, 333, 389, 584, 278, 333, 278, 278,
            556, 556, 556, 556, 556, 556, 556, 556, 556, 556, 278, 278, 584, 584, 584, 556,
            1015, 667, 667, 722, 722, 667, 611, 778, 722, 278, 500, 667, 556, 833, 722, 778,
            667, 778, 722, 667, 611, 722, 667, 944, 667, 667, 611, 278, 278, 278, 469, 556,
            333, 556, 556, 500, 556, 556, 278, 556, 556, 222, 222, 500, 222, 833, 556, 556,
            556, 556, 333, 500, 278, 556, 500, 722, 500, 500, 500, 334, 260, 334, 584}
        Private ReadOnly BoldWidths As Integer() = {
            278, 333, 474, 556, 556, 889, 722, 238, 333, 333, 389, 584, 278, 333, 278, 278,
            556, 556, 556, 556, 556, 556, 556, 556, 556, 556, 333, 333, 584, 584, 584, 611,
            975, 722, 722, 722, 722, 667, 611, 778, 722, 278, 556, 722, 611, 833, 722, 778,
            667, 778, 722, 667, 611, 722, 667, 944, 667, 667, 611, 333, 278, 333, 584, 556,
            333, 556, 611, 556, 611, 556, 333, 611, 611, 278, 278, 556, 278, 889, 611, 611,
            611, 611, 389, 556, 333, 611, 556, 778, 556, 556, 500, 389, 280, 389, 584}

        ' The Unicode characters of WinAnsi (Windows-1252) codes 128 to 159; 0 where a code is unused.
        Private ReadOnly WinAnsi128 As Integer() = {
            &H20AC, 0, &H201A, &H192, &H201E, &H2026, &H2020, &H2021, &H2C6, &H2030, &H160, &H2039, &H152, 0, &H17D, 0,
            0, &H2018, &H2019, &H201C, &H201D, &H2022, &H2013, &H2014, &H2DC, &H2122, &H161, &H203A, &H153, 0, &H17E, &H178}

        ''' <summary>The character's WinAnsi (Windows-1252) code, used by the PDF and RTF exports, or -1 when it has none.</summary>
        Friend Function WinAnsiCode(ch As Char) As Integer
            Dim code As Integer = AscW(ch)
            If code < 128 OrElse (code >= 160 AndAlso code <= 255) Then Return code
            Dim index As Integer = Array.IndexOf(WinAnsi128, code)
            Return If(index >= 0, 128 + index, -1)
        End Function

        Friend Function SizeInPoints(font As Font) As Single
            If font Is Nothing Then Return 10.0F
            Return font.SizeInPoints
        End Function

        Friend Function IsBold(font As Font) As Boolean
            Return font IsNot Nothing AndAlso font.Bold
        End Function

        Friend Function IsItalic(font As Font) As Boolean
            Return font IsNot Nothing AndAlso font.Italic
        End Function

        Friend Function TextWidth(text As String, font As Font) As Single
            If String.IsNullOrEmpty(text) Then Return 0
            Dim widths As Integer() = If(IsBold(font), BoldWidths, RegularWidths)
            Dim total As Integer = 0
            For Each ch As Char In text
                Dim code As Integer = AscW(ch)
                total += If(code >= 32 AndAlso code <= 126, widths(code - 32), 556)
            Next
            Return total / 1000.0F * SizeInPoints(font) / 72.0F
        End Function

        Friend Function LineHeight(font As Font) As Single
            Return SizeInPoints(font) * LineSpacing / 72.0F
        End Function

        Friend Function Ascent(font As Font) As Single
            Return SizeInPoints(font) * AscentRatio / 72.0F
        End Function

        ''' <summary>
        ''' Splits text into the lines a text control prints in the given width: at line feeds when
        ''' multiLine, wrapped at spaces (or inside a word too long for a line) when wordWrap, and
        ''' otherwise cut to what fits.
        ''' </summary>
        Friend Function BreakLines(text As String, font As Font, width As Single, wordWrap As Boolean, multiLine As Boolean) As List(Of String)
            Dim lines As New List(Of String)
            text = If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            Dim paragraphs As String() = If(multiLine, text.Split(ChrW(10)), {text.Replace(vbLf, " ")})
            For Each paragraph As String In paragraphs
                If wordWrap Then
                    lines.AddRange(Wrap(paragraph, font, width))
                Else
                    lines.Add(Cut(paragraph, font, width))
                End If
            Next
            Return lines
        End Function

        ''' <summary>The longest start of text that fits in width.</summary>
        Private Function Cut(text As String, font As Font, width As Single) As String
            Dim length As Integer = text.Length
            While length > 0 AndAlso TextWidth(text.Substring(0, length), font) > width
                length -= 1
            End While
            Return text.Substring(0, length)
        End Function

        Private Function Wrap(text As String, font As Font, width As Single) As List(Of String)
            Dim lines As New List(Of String)
            Dim line As String = ""
            For Each word As String In text.Split(" "c)
                Dim candidate As String = If(line = "", word, line & " " & word)
                If TextWidth(candidate, font) <= width Then
                    line = candidate
                    Continue For
                End If
                If line <> "" Then lines.Add(line)
                ' A word wider than the whole line is broken wherever it has to be.
                line = word
                While line.Length > 1 AndAlso TextWidth(line, font) > width
                    Dim part As String = Cut(line, font, width)
                    If part = "" Then part = line.Substring(0, 1)
                    lines.Add(part)
                    line = line.Substring(part.Length)
                End While
            Next
            lines.Add(line)
            Return lines
        End Function
    End Module

End Namespace
