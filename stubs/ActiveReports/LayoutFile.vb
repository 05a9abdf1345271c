' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the layout file reader.

Imports System.Globalization
Imports System.Xml.Linq

Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' Reads a report layout (.rpx) in this stand-in's own plain XML form. Sizes are in inches,
    ''' colours are names or #RRGGBB, and missing attributes keep the defaults:
    ''' <code>
    ''' &lt;Report PrintWidth="7.5" PaperWidth="8.5" PaperHeight="11"
    '''         MarginTop="0.5" MarginBottom="0.5" MarginLeft="0.5" MarginRight="0.5"&gt;
    '''   &lt;PageHeader Name="PageHeader" Height="0.4" BackColor="White" Visible="True"&gt;
    '''     &lt;Label Name="lblTitle" Left="2.5" Top="0" Width="2.5" Height="0.3" Text="Songs"
    '''            Alignment="Center" FontName="Arial" FontSize="12" FontStyle="Bold"
    '''            ForeColor="Black" BackColor="Transparent" WordWrap="False" MultiLine="False" /&gt;
    '''   &lt;/PageHeader&gt;
    '''   &lt;GroupHeader Name="ghArtist" Height="0.2" DataField="Artist" RepeatStyle="OnColumn"&gt;
    '''     &lt;TextBox Name="txtArtist" DataField="Artist" ... /&gt;
    '''     &lt;Line Name="lineArtist" Left="0" Top="0.2" Width="3.5" Height="0" LineColor="Black" LineWeight="1" /&gt;
    '''   &lt;/GroupHeader&gt;
    '''   &lt;Detail Name="Detail" Height="0.18" ColumnCount="2" ColumnSpacing="0.2"&gt;
    '''     &lt;Shape Name="sHider" BackColor="White" LineColor="Transparent" ... /&gt;
    '''   &lt;/Detail&gt;
    '''   &lt;GroupFooter Name="GroupFooter1" Height="0" /&gt;
    '''   &lt;PageFooter Name="PageFooter" Height="0.5"&gt; ... &lt;/PageFooter&gt;
    ''' &lt;/Report&gt;
    ''' </code>
    ''' Sections and their controls are kept in file order. XML comments are allowed anywhere.
    ''' </summary>
    Friend Module LayoutFile

        Friend Sub Load(stream As IO.Stream, report As ActiveReport)
            Dim root As XElement = XDocument.Load(stream).Root
            ' Unlike ActiveReports, whose own .rpx layouts open with an ActiveReportsLayout root
            ' element, this stub accepts only its own Report form, so a layout saved by the real
            ' designer raises FormatException here.
            If root.Name.LocalName <> "Report" Then Throw New FormatException("A report layout starts with <Report>, not <" & root.Name.LocalName & ">.")

            report.PrintWidth = ReadSingle(root, "PrintWidth", report.PrintWidth)
            Dim ps As PageSettings = report.PageSettings
            ps.PaperWidth = ReadSingle(root, "PaperWidth", ps.PaperWidth)
            ps.PaperHeight = ReadSingle(root, "PaperHeight", ps.PaperHeight)
            ps.Margins.Top = ReadSingle(root, "MarginTop", ps.Margins.Top)
            ps.Margins.Bottom = ReadSingle(root, "MarginBottom", ps.Margins.Bottom)
            ps.Margins.Left = ReadSingle(root, "MarginLeft", ps.Margins.Left)
            ps.Margins.Right = ReadSingle(root, "MarginRight", ps.Margins.Right)

            report.Sections.All.Clear()
            For Each element As XElement In root.Elements()
                report.Sections.All.Add(ReadSection(element))
            Next
        End Sub

        Private Function ReadSection(element As XElement) As Section
            Dim section As Section
            Select Case element.Name.LocalName
                Case "PageHeader" : section = New PageHeader
                Case "PageFooter" : section = New PageFooter
                Case "GroupFooter" : section = New GroupFooter
                Case "GroupHeader"
                    Dim group As New GroupHeader
                    group.DataField = ReadString(element, "DataField", group.DataField)
                    group.RepeatStyle = ReadEnum(element, "RepeatStyle", group.RepeatStyle)
                    section = group
                Case "Detail"
                    Dim detail As New Detail
                    detail.ColumnCount = CInt(ReadSingle(element, "ColumnCount", detail.ColumnCount))
                    detail.ColumnSpacing = ReadSingle(element, "ColumnSpacing", detail.ColumnSpacing)
                    section = detail
                Case Else
                    Throw New FormatException("Unknown report section <" & element.Name.LocalName & ">.")
            End Select
            section.Name = ReadString(element, "Name", element.Name.LocalName)
            section.Height = ReadSingle(element, "Height", section.Height)
            section.Visible = ReadBoolean(element, "Visible", section.Visible)
            section.BackColor = ReadColor(element, "BackColor", section.BackColor)

            For Each child As XElement In element.Elements()
                section.Controls.All.Add(ReadControl(child))
            Next
            Return section
        End Function

        Private Function ReadControl(element As XElement) As ReportControl
            Dim control As ReportControl
            Select Case element.Name.LocalName
                Case "Label" : control = New Label
                Case "TextBox"
                    Dim box As New TextBox
                    box.DataField = ReadString(element, "DataField", box.DataField)
                    control = box
                Case "Line"
                    Dim line As New Line
                    line.LineColor = ReadColor(element, "LineColor", line.LineColor)
                    line.LineWeight = ReadSingle(element, "LineWeight", line.LineWeight)
                    control = line
                Case "Shape"
                    Dim shape As New Shape
                    shape.BackColor = ReadColor(element, "BackColor", shape.BackColor)
                    shape.LineColor = ReadColor(element, "LineColor", shape.LineColor)
                    control = shape
                Case Else
                    Throw New FormatException("Unknown report control <" & element.Name.LocalName & ">.")
            End Select
            control.Name = ReadString(element, "Name", "")
            control.Left = ReadSingle(element, "Left", control.Left)
            control.Top = ReadSingle(element, "Top", control.Top)
            control.Width = ReadSingle(element, "Width", control.Width)
            control.Height = ReadSingle(element, "Height", control.Height)
            control.Visible = ReadBoolean(element, "Visible", control.Visible)

            Dim text As TextControl = TryCast(control, TextControl)
            If text IsNot Nothing Then
                text.Text = ReadString(element, "Text", text.Text)
                text.Alignment = ReadEnum(element, "Alignment", text.Alignment)
                text.ForeColor = ReadColor(element, "ForeColor", text.ForeColor)
                text.BackColor = ReadColor(element, "BackColor", text.BackColor)
                text.WordWrap = ReadBoolean(element, "WordWrap", text.WordWrap)
                text.MultiLine = ReadBoolean(element, "MultiLine", text.MultiLine)
                text.Font = New Font(ReadString(element, "FontName", text.Font.Name),
                                     ReadSingle(element, "FontSize", text.Font.SizeInPoints),
                                     ReadEnum(element, "FontStyle", text.Font.Style), GraphicsUnit.Point)
            End If
            Return control
        End Function

        Private Function ReadString(element As XElement, name As String, fallback As String) As String
            Dim attribute As XAttribute = element.Attribute(name)
            Return If(attribute Is Nothing, fallback, attribute.Value)
        End Function

        Private Function ReadSingle(element As XElement, name As String, fallback As Single) As Single
            Dim value As String = ReadString(element, name, Nothing)
            If value Is Nothing Then Return fallback
            Return Single.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture)
        End Function

        Private Function ReadBoolean(element As XElement, name As String, fallback As Boolean) As Boolean
            Dim value As String = ReadString(element, name, Nothing)
            If value Is Nothing Then Return fallback
            Return Boolean.Parse(value)
        End Function

        Private Function ReadColor(element As XElement, name As String, fallback As Color) As Color
            Dim value As String = ReadString(element, name, Nothing)
            If value Is Nothing Then Return fallback
            Return ColorTranslator.FromHtml(value)
        End Function

        ''' <summary>An enum value by name; "Bold, Italic" combines flags.</summary>
        Private Function ReadEnum(Of T As Structure)(element As XElement, name As String, fallback As T) As T
            Dim value As String = ReadString(element, name, Nothing)
            If value Is Nothing Then Return fallback
            Return CType([Enum].Parse(GetType(T), value, True), T)
        End Function

    End Module

End Namespace
