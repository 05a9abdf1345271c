' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the HTML export.

Imports System.Globalization
Imports System.Linq
Imports System.Net
Imports System.Text
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports.Export.Html

    ''' <summary>
    ''' Writes a document as one HTML page: the title, then each report page as a white box with
    ''' its text, boxes and lines placed where they stand on the paper.
    ''' </summary>
    Public Class HtmlExport
        ''' <summary>True shows each page at full paper size; False crops it to what is printed on it.</summary>
        Public Property IncludePageMargins As Boolean = True
        Public Property Title As String = ""

        Public Sub Export(doc As Document.Document, fileName As String)
            Dim html As New StringBuilder
            html.Append("<!DOCTYPE html>" & vbLf & "<html>" & vbLf & "<head>" & vbLf & "<meta charset=""utf-8"">" & vbLf)
            html.Append("<title>" & WebUtility.HtmlEncode(Title) & "</title>" & vbLf)
            html.Append("<style>" & vbLf &
                        "body { background: #808080; margin: 0; padding: 0.25in; font-family: Arial, Helvetica, sans-serif; }" & vbLf &
                        "h1 { color: white; font-size: 14pt; text-align: center; }" & vbLf &
                        ".page { position: relative; background: white; margin: 0 auto 0.25in auto; overflow: hidden; }" & vbLf &
                        ".page div { position: absolute; box-sizing: border-box; white-space: pre; overflow: hidden; }" & vbLf &
                        "</style>" & vbLf & "</head>" & vbLf & "<body>" & vbLf)
            html.Append("<h1>" & WebUtility.HtmlEncode(Title) & "</h1>" & vbLf)

            For Each page As Page In doc.Pages
                Dim left As Single = 0, top As Single = 0, width As Single = page.Width, height As Single = page.Height
                If Not IncludePageMargins AndAlso page.Items.Count > 0 Then
                    left = page.Items.Min(Function(i) Math.Min(i.Left, i.Left + i.Width))
                    top = page.Items.Min(Function(i) Math.Min(i.Top, i.Top + i.Height))
                    width = page.Items.Max(Function(i) Math.Max(i.Left, i.Left + i.Width)) - left
                    height = page.Items.Max(Function(i) Math.Max(i.Top, i.Top + i.Height)) - top
                End If
                html.Append("<div class=""page"" style=""width:" & Inches(width) & ";height:" & Inches(height) & """>" & vbLf)
                For Each item As PageItem In page.Items
                    html.Append(ItemHtml(item, left, top))
                Next
                html.Append("</div>" & vbLf)
            Next
            html.Append("</body>" & vbLf & "</html>" & vbLf)
            IO.File.WriteAllText(fileName, html.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>One absolutely placed div, offset by the page's cropped-off left and top.</summary>
        Private Shared Function ItemHtml(item As PageItem, left As Single, top As Single) As String
            Dim style As New StringBuilder
            style.Append("left:" & Inches(item.Left - left) & ";top:" & Inches(item.Top - top) & ";")
            Select Case item.Kind
                Case PageItemKind.Box
                    style.Append("width:" & Inches(item.Width) & ";height:" & Inches(item.Height) & ";")
                    If item.BackColor.A > 0 Then style.Append("background:" & Css(item.BackColor) & ";")
                    If item.ForeColor.A > 0 Then style.Append("border:0.75pt solid " & Css(item.ForeColor) & ";")
                    Return "<div style=""" & style.ToString() & """></div>" & vbLf
                Case PageItemKind.Line
                    ' Only straight across or straight down; a slanted line is left out.
                    If item.ForeColor.A = 0 OrElse (item.Width <> 0 AndAlso item.Height <> 0) Then Return ""
                    Dim weight As String = Num(item.LineWeight) & "pt solid " & Css(item.ForeColor)
                    If item.Height = 0 Then
                        style.Append("width:" & Inches(item.Width) & ";height:0;border-top:" & weight & ";")
                    Else
                        style.Append("width:0;height:" & Inches(item.Height) & ";border-left:" & weight & ";")
                    End If
                    Return "<div style=""" & style.ToString() & """></div>" & vbLf
                Case Else
                    ' The name the report asked for; Mono's Font.Name gives the font it substituted.
                    Dim fontName As String = If(item.Font Is Nothing, "Arial", If(item.Font.OriginalFontName, item.Font.Name)).Replace("'", "").Replace("""", "")
                    style.Append("width:" & Inches(item.Width) & ";height:" & Inches(item.Height) & ";line-height:" & Inches(item.Height) & ";")
                    style.Append("font-family:'" & fontName & "',Arial,Helvetica,sans-serif;font-size:" & Num(TextMeasure.SizeInPoints(item.Font)) & "pt;")
                    If TextMeasure.IsBold(item.Font) Then style.Append("font-weight:bold;")
                    If TextMeasure.IsItalic(item.Font) Then style.Append("font-style:italic;")
                    If item.ForeColor.A > 0 Then style.Append("color:" & Css(item.ForeColor) & ";")
                    style.Append("text-align:" & item.Alignment.ToString().ToLowerInvariant() & ";")
                    Return "<div style=""" & WebUtility.HtmlEncode(style.ToString()) & """>" & WebUtility.HtmlEncode(item.Text) & "</div>" & vbLf
            End Select
        End Function

        Private Shared Function Num(value As Single) As String
            Return value.ToString("0.###", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Inches(value As Single) As String
            Return Num(value) & "in"
        End Function

        Private Shared Function Css(c As Color) As String
            Return "#" & c.R.ToString("x2") & c.G.ToString("x2") & c.B.ToString("x2")
        End Function
    End Class

End Namespace
