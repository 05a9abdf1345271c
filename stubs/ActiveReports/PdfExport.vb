' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the PDF export.

Imports System.Globalization
Imports System.Text
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports.Export.Pdf

    ''' <summary>
    ''' Writes a document as a small PDF 1.4 file: one PDF page per report page, at the report's
    ''' paper size, with the text in the standard Helvetica fonts (regular, bold, oblique, bold
    ''' oblique; WinAnsi encoding) and boxes and lines as filled or stroked paths.
    ''' </summary>
    Public Class PdfExport
        ''' <summary>Kept for the program; this stand-in writes no bookmarks.</summary>
        Public Property ExportBookmarks As Boolean

        ' Objects 1 and 2 are the catalog and the page tree, 3 to 6 the fonts, then each page
        ' takes two: its page object and its content stream.
        Private Shared ReadOnly FontNames As String() = {"Helvetica", "Helvetica-Bold", "Helvetica-Oblique", "Helvetica-BoldOblique"}
        Private Const FirstPageObject As Integer = 7

        Public Sub Export(doc As Document.Document, fileName As String)
            Dim objects As New List(Of String)
            Dim pageCount As Integer = doc.Pages.Count

            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Dim kids As New StringBuilder
            For p As Integer = 0 To pageCount - 1
                kids.Append(FirstPageObject + 2 * p).Append(" 0 R ")
            Next
            objects.Add("<< /Type /Pages /Kids [ " & kids.ToString() & "] /Count " & pageCount & " >>")
            For Each name As String In FontNames
                objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /" & name & " /Encoding /WinAnsiEncoding >>")
            Next
            For p As Integer = 0 To pageCount - 1
                Dim page As Page = doc.Pages(p)
                Dim content As String = PageContent(page)
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(page.Width * 72) & " " & Num(page.Height * 72) & "]" &
                            " /Resources << /Font << /F1 3 0 R /F2 4 0 R /F3 5 0 R /F4 6 0 R >> >>" &
                            " /Contents " & (FirstPageObject + 2 * p + 1) & " 0 R >>")
                ' The content is plain ASCII (other bytes are written as octal escapes), so its
                ' length in characters is its length in bytes.
                objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content & vbLf & "endstream")
            Next

            ' Everything written is ASCII apart from the binary-marker comment, so offsets are
            ' counted in bytes as the file is built.
            Using file As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim offset As Long = 0
                Dim write As Action(Of String) =
                    Sub(s As String)
                        Dim bytes As Byte() = Encoding.ASCII.GetBytes(s)
                        file.Write(bytes, 0, bytes.Length)
                        offset += bytes.Length
                    End Sub
                write("%PDF-1.4" & vbLf)
                Dim marker As Byte() = {AscW("%"), &HE2, &HE3, &HCF, &HD3, 10}
                file.Write(marker, 0, marker.Length)
                offset += marker.Length

                Dim offsets As New List(Of Long)
                For i As Integer = 0 To objects.Count - 1
                    offsets.Add(offset)
                    write((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next

                Dim xrefOffset As Long = offset
                Dim xref As New StringBuilder
                xref.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf)
                xref.Append("0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    xref.Append(o.ToString("D10")).Append(" 00000 n " & vbLf)
                Next
                xref.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf)
                xref.Append("startxref" & vbLf & xrefOffset & vbLf & "%%EOF" & vbLf)
                write(xref.ToString())
            End Using
        End Sub

        ''' <summary>The page's drawing operators; PDF measures in points from the bottom-left corner.</summary>
        Private Function PageContent(page As Page) As String
            Dim ops As New StringBuilder
            Dim bottom As Single = page.Height
            For Each item As PageItem In page.Items
                Select Case item.Kind
                    Case PageItemKind.Box
                        Dim rect As String = Num(item.Left * 72) & " " & Num((bottom - item.Top - item.Height) * 72) & " " &
                                             Num(item.Width * 72) & " " & Num(item.Height * 72) & " re"
                        If item.BackColor.A > 0 Then ops.Append(Rgb(item.BackColor) & " rg " & rect & " f" & vbLf)
                        If item.ForeColor.A > 0 Then ops.Append(Rgb(item.ForeColor) & " RG 0.75 w " & rect & " S" & vbLf)
                    Case PageItemKind.Line
                        If item.ForeColor.A = 0 Then Continue For
                        ops.Append(Rgb(item.ForeColor) & " RG " & Num(item.LineWeight) & " w " &
                                   Num(item.Left * 72) & " " & Num((bottom - item.Top) * 72) & " m " &
                                   Num((item.Left + item.Width) * 72) & " " & Num((bottom - item.Top - item.Height) * 72) & " l S" & vbLf)
                    Case PageItemKind.Text
                        If item.Text = "" OrElse item.ForeColor.A = 0 Then Continue For
                        Dim font As Integer = 1 + If(TextMeasure.IsBold(item.Font), 1, 0) + If(TextMeasure.IsItalic(item.Font), 2, 0)
                        Dim baseline As Single = item.Top + TextMeasure.Ascent(item.Font)
                        ops.Append("BT /F" & font & " " & Num(TextMeasure.SizeInPoints(item.Font)) & " Tf " & Rgb(item.ForeColor) & " rg " &
                                   Num(item.TextLeft * 72) & " " & Num((bottom - baseline) * 72) & " Td " & PdfString(item.Text) & " Tj ET" & vbLf)
                End Select
            Next
            Return ops.ToString()
        End Function

        Private Shared Function Num(value As Single) As String
            Return value.ToString("0.###", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Rgb(c As Color) As String
            Return Num(c.R / 255.0F) & " " & Num(c.G / 255.0F) & " " & Num(c.B / 255.0F)
        End Function

        ''' <summary>
        ''' A PDF literal string in WinAnsi encoding: backslash and parentheses escaped, bytes
        ''' outside printable ASCII as octal escapes, and characters WinAnsi lacks as '?'.
        ''' </summary>
        Private Shared Function PdfString(text As String) As String
            Dim s As New StringBuilder("(")
            For Each ch As Char In text
                Dim code As Integer = TextMeasure.WinAnsiCode(ch)
                If code < 0 Then code = AscW("?"c)
                If ch = "\"c OrElse ch = "("c OrElse ch = ")"c Then
                    s.Append("\"c).Append(ch)
                ElseIf code < 32 OrElse code > 126 Then
                    s.Append("\"c).Append(Convert.ToString(code, 8).PadLeft(3, "0"c))
                Else
                    s.Append(ChrW(code))
                End If
            Next
            Return s.Append(")"c).ToString()
        End Function
    End Class

End Namespace
