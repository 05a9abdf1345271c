' Stand-in for the outside library Infragistics.Win (namespace
' Infragistics.Win.UltraWinGrid.ExcelExport), written for Song List Generator: the grid's Excel
' exporter with only the members the program uses. It writes .xls files through NPOI.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Enum FileLimitBehaviour
        TruncateData = 1
    End Enum

    ''' <summary>Writes what a grid shows into an Excel 97-2003 (.xls) workbook.</summary>
    Public Class UltraGridExcelExporter
        Inherits Component

        ' Limits of one .xls worksheet.
        Private Const MaxSheetRows As Integer = 65536
        Private Const MaxSheetColumns As Integer = 256
        Private Const MaxCellText As Integer = 32767

        ''' <summary>TruncateData: rows and columns past the sheet's limits are left out. Otherwise
        ''' such a grid is refused with an exception.</summary>
        Public Property FileLimitBehaviour As FileLimitBehaviour

        ''' <summary>
        ''' Writes fileName: one sheet whose first row holds the visible columns' captions, in their
        ''' on-screen order, followed by one row per grid row with those columns' values.
        ''' </summary>
        Public Sub Export(grid As UltraGrid, fileName As String)
            Dim columns As New List(Of DataGridViewColumn)
            For Each column As DataGridViewColumn In grid.Columns
                If column.Visible Then columns.Add(column)
            Next
            columns.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

            Dim rowCount As Integer = grid.Rows.Count
            If rowCount + 1 > MaxSheetRows OrElse columns.Count > MaxSheetColumns Then
                If FileLimitBehaviour <> FileLimitBehaviour.TruncateData Then
                    Throw New InvalidOperationException("The grid is larger than one Excel worksheet.")
                End If
                rowCount = Math.Min(rowCount, MaxSheetRows - 1)
                If columns.Count > MaxSheetColumns Then columns.RemoveRange(MaxSheetColumns, columns.Count - MaxSheetColumns)
            End If

            Dim book As New HSSFWorkbook()
            Dim sheet As ISheet = book.CreateSheet("Sheet1")

            Dim headerFont As IFont = book.CreateFont()
            headerFont.Boldweight = CShort(FontBoldWeight.Bold)
            Dim headerStyle As ICellStyle = book.CreateCellStyle()
            headerStyle.SetFont(headerFont)
            Dim dateStyle As ICellStyle = book.CreateCellStyle()
            dateStyle.DataFormat = book.CreateDataFormat().GetFormat("yyyy-mm-dd hh:mm:ss")

            Dim widths(columns.Count - 1) As Integer
            Dim header As IRow = sheet.CreateRow(0)
            For c As Integer = 0 To columns.Count - 1
                Dim cell As ICell = header.CreateCell(c)
                cell.SetCellValue(columns(c).HeaderText)
                cell.CellStyle = headerStyle
                widths(c) = columns(c).HeaderText.Length
            Next

            For r As Integer = 0 To rowCount - 1
                Dim gridRow As DataGridViewRow = grid.Rows(r)
                Dim sheetRow As IRow = sheet.CreateRow(r + 1)
                For c As Integer = 0 To columns.Count - 1
                    Dim value As Object = gridRow.Cells(columns(c).Index).Value
                    Dim length As Integer = WriteValue(sheetRow, c, value, dateStyle)
                    widths(c) = Math.Max(widths(c), length)
                Next
            Next

            For c As Integer = 0 To columns.Count - 1
                ' Width is in 1/256 of a character; Excel allows at most 255 characters.
                sheet.SetColumnWidth(c, Math.Min(255, widths(c) + 2) * 256)
            Next

            Using stream As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                book.Write(stream)
            End Using
        End Sub

        ''' <summary>Puts value into cell column of row, keeping numbers, dates and booleans as such.
        ''' Returns the length of the text shown, for the column width.</summary>
        Private Shared Function WriteValue(row As IRow, column As Integer, value As Object, dateStyle As ICellStyle) As Integer
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0
            Dim cell As ICell = row.CreateCell(column)
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32,
                     TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double,
                     TypeCode.Decimal
                    cell.SetCellValue(Convert.ToDouble(value))
                Case TypeCode.Boolean
                    cell.SetCellValue(CBool(value))
                Case TypeCode.DateTime
                    cell.SetCellValue(CDate(value))
                    cell.CellStyle = dateStyle
                    Return 19
                Case Else
                    Dim text As String = value.ToString()
                    If text.Length > MaxCellText Then text = text.Substring(0, MaxCellText)
                    cell.SetCellValue(text)
                    Return text.Length
            End Select
            Return value.ToString().Length
        End Function
    End Class

End Namespace
