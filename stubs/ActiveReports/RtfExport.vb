' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the RTF export.

Imports System.Linq
Imports System.Text
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports.Export.Rtf

    ''' <summary>
    ''' Writes a document's text as RTF, one paragraph per printed line and a page break after each
    ''' report page. Each page is read as its page header, then its page columns one after the
    ''' other, then its page footer; the pieces of one line are set at tab stops where they stood
    ''' on the page. Boxes, lines and colours are left out.
    ''' </summary>
    Public Class RtfExport
        ''' <summary>Kept for the program; this stand-in writes text only.</summary>
        Public Property EnableShapes As Boolean

        Public Sub Export(doc As Document.Document, fileName As String)
            Dim rtf As New StringBuilder
            rtf.Append("{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fswiss Arial;}}" & vbCrLf)
            If doc.Pages.Count > 0 Then
                rtf.Append("\paperw" & Twips(doc.Pages(0).Width) & "\paperh" & Twips(doc.Pages(0).Height) &
                           "\margl720\margr720\margt720\margb720" & vbCrLf)
            End If

            For p As Integer = 0 To doc.Pages.Count - 1
                If p > 0 Then rtf.Append("\page" & vbCrLf)
                Dim page As Page = doc.Pages(p)
                Dim texts = page.Items.Where(Function(i) i.Kind = PageItemKind.Text AndAlso i.Text <> "")
                ' Page header first, page columns in order, page footer last.
                Dim parts = texts.GroupBy(Function(i) If(i.Column >= 0, i.Column, If(i.Top < page.Height / 2, -1, Integer.MaxValue))).OrderBy(Function(g) g.Key)
                Dim firstPart As Boolean = True
                For Each part In parts
                    If Not firstPart Then rtf.Append("\pard\par" & vbCrLf)
                    firstPart = False
                    Dim partLeft As Single = part.Min(Function(i) i.Left)
                    For Each line As List(Of PageItem) In Lines(part)
                        WriteLine(rtf, line, partLeft)
                    Next
                Next
            Next
            rtf.Append("}" & vbCrLf)
            IO.File.WriteAllText(fileName, rtf.ToString(), Encoding.ASCII)
        End Sub

        ''' <summary>Items that stand at (nearly) the same height, top to bottom, each left to right.</summary>
        Private Shared Function Lines(items As IEnumerable(Of PageItem)) As List(Of List(Of PageItem))
            Dim result As New List(Of List(Of PageItem))
            For Each item As PageItem In items.OrderBy(Function(i) i.Top)
                If result.Count = 0 OrElse item.Top > result(result.Count - 1)(0).Top + 0.03F Then result.Add(New List(Of PageItem))
                result(result.Count - 1).Add(item)
            Next
            For Each line As List(Of PageItem) In result
                line.Sort(Function(a, b) a.TextLeft.CompareTo(b.TextLeft))
            Next
            Return result
        End Function

        ''' <summary>
        ''' One paragraph: each piece at a left tab stop where it starts on the page (relative to
        ''' left), except a first piece that starts at left itself.
        ''' </summary>
        Private Shared Sub WriteLine(rtf As StringBuilder, line As List(Of PageItem), left As Single)
            Dim stops As New List(Of Integer)
            Dim lastStop As Integer = 0
            For i As Integer = 0 To line.Count - 1
                Dim position As Integer = Twips(line(i).TextLeft - left)
                If i = 0 AndAlso position < Twips(0.05F) Then
                    stops.Add(0)
                Else
                    lastStop = Math.Max(position, lastStop + 1)
                    stops.Add(lastStop)
                End If
            Next
            rtf.Append("\pard\plain")
            For Each position As Integer In stops
                If position > 0 Then rtf.Append("\tx").Append(position)
            Next
            rtf.Append(" ")
            For i As Integer = 0 To line.Count - 1
                Dim item As PageItem = line(i)
                If stops(i) > 0 Then rtf.Append("\tab")
                rtf.Append("{\f0\fs").Append(Math.Max(2, CInt(Math.Round(TextMeasure.SizeInPoints(item.Font) * 2))))
                If TextMeasure.IsBold(item.Font) Then rtf.Append("\b")
                If TextMeasure.IsItalic(item.Font) Then rtf.Append("\i")
                rtf.Append(" ").Append(Escape(item.Text)).Append("}")
            Next
            rtf.Append("\par" & vbCrLf)
        End Sub

        Private Shared Function Twips(inches As Single) As Integer
            Return CInt(Math.Round(inches * 1440))
        End Function

        ''' <summary>
        ''' Backslash and braces escaped, tabs and line breaks as spaces, other Windows-1252
        ''' characters as \'hh and the rest as \uN followed by a ? for readers without Unicode.
        ''' </summary>
        Private Shared Function Escape(text As String) As String
            Dim s As New StringBuilder
            For Each ch As Char In text
                Dim code As Integer = AscW(ch)
                If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                    s.Append("\"c).Append(ch)
                ElseIf code < 32 Then
                    s.Append(" "c)
                ElseIf code > 126 AndAlso TextMeasure.WinAnsiCode(ch) > 0 Then
                    s.Append("\'").Append(TextMeasure.WinAnsiCode(ch).ToString("x2"))
                ElseIf code > 126 Then
                    s.Append("\u").Append(If(code > 32767, code - 65536, code)).Append(" ?")
                Else
                    s.Append(ch)
                End If
            Next
            Return s.ToString()
        End Function
    End Class

End Namespace
