' Stand-in for the Infragistics WinForms controls: the grid's Excel exporter (Infragistics.Win.UltraWinGrid.ExcelExport); NPOI writes the workbook.
Imports NPOI.SS.UserModel

Namespace Global.Infragistics.Win.UltraWinGrid.ExcelExport

    ''' <summary>Writes a grid's visible columns and rows to an .xlsx (or .xls) workbook.</summary>
    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        ''' <summary>
        ''' Unlike the library's exporter, which also writes child bands and raises events such as
        ''' CellExporting as it goes, this stub writes only band 0's visible columns and the grid's
        ''' top-level rows to a single sheet, and raises no events.
        ''' </summary>
        Public Sub Export(grid As UltraGrid, fileName As String)
            Dim book As IWorkbook
            If IO.Path.GetExtension(fileName).Equals(".xls", StringComparison.OrdinalIgnoreCase) Then
                book = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Else
                book = New NPOI.XSSF.UserModel.XSSFWorkbook()
            End If
            Dim sheet As ISheet = book.CreateSheet("Sheet1")
            Dim cols As List(Of UltraGridColumn) = grid.DisplayLayout.Bands(0).Columns.Cast(Of UltraGridColumn)().
                Where(Function(c) Not c.Hidden).
                OrderBy(Function(c) If(c.View IsNot Nothing, c.View.DisplayIndex, c.Header.VisiblePosition)).ToList()

            Dim bold As IFont = book.CreateFont()
            bold.IsBold = True
            Dim headStyle As ICellStyle = book.CreateCellStyle()
            headStyle.SetFont(bold)
            Dim dateStyle As ICellStyle = book.CreateCellStyle()
            dateStyle.DataFormat = book.CreateDataFormat().GetFormat("m/d/yyyy h:mm")

            Dim head As IRow = sheet.CreateRow(0)
            For i As Integer = 0 To cols.Count - 1
                Dim cell As ICell = head.CreateCell(i)
                cell.SetCellValue(cols(i).Header.Caption)
                cell.CellStyle = headStyle
            Next
            Dim r As Integer = 1
            For Each row As UltraGridRow In grid.Rows
                If row.Hidden Then Continue For
                Dim xr As IRow = sheet.CreateRow(r)
                For i As Integer = 0 To cols.Count - 1
                    Dim v As Object = row.Cells(cols(i).Key).Value
                    Dim cell As ICell = xr.CreateCell(i)
                    If v Is Nothing OrElse IsDBNull(v) Then
                        Continue For
                    ElseIf TypeOf v Is Date Then
                        cell.SetCellValue(CDate(v))
                        cell.CellStyle = dateStyle
                    ElseIf TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(v))
                    ElseIf TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                        cell.SetCellValue(Convert.ToDouble(v))
                    Else
                        cell.SetCellValue(row.Cells(cols(i).Key).Text)
                    End If
                Next
                r += 1
            Next
            For i As Integer = 0 To cols.Count - 1
                sheet.SetColumnWidth(i, Math.Min(255, Math.Max(8, cols(i).Width \ 7)) * 256)
            Next
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                book.Write(fs)
            End Using
        End Sub
    End Class
End Namespace
