' Writes a DataTable as an Excel XML spreadsheet with a single worksheet named Account
' Forfeitures. WriteStream wraps the target in a StreamWriter held in a field, then writes the
' header, one fixed-width Column entry per DataColumn, a row of column names, one row per DataRow
' and the footer, in that order. The footer closes the writer and with it the stream. Because the
' writer and table are kept in fields, one instance cannot write two tables at the same time.
Imports System.IO

Public Class XLSWriter
  Private _WriteStream As System.IO.StreamWriter
  Private _DataTable As DataTable

  Public Sub Write(ByVal dataTable As DataTable, ByVal filePath As String)
    ' FileMode.Create truncates an existing file of the same name before writing.
    WriteStream(dataTable, File.Open(filePath, FileMode.Create))
  End Sub

  Public Sub WriteStream(ByVal dataTable As DataTable, ByVal stream As Stream)
    _WriteStream = New System.IO.StreamWriter(stream)
    _DataTable = dataTable

    WriteXLSHeader()
    ' Column elements must come before any Row inside Table, so this call stays ahead of
    ' WriteDataTable; the width 110 is applied to every column.
    WriteColumnWidthToSpreadSheet(110)
    WriteDataTable()
    WriteXLSFooter()
  End Sub
  Private Sub WriteXLSHeader()
    _WriteStream.WriteLine("<?xml version=" & Chr(34) & "1.0" & Chr(34) & "?>")
    _WriteStream.WriteLine("<?mso-application Excel.Sheet?>")
    _WriteStream.WriteLine("<Workbook xmlns=" & Chr(34) & "urn:schemas-microsoft-com:office:spreadsheet" & Chr(34) & " " _
        & "xmlns:ss=" & Chr(34) & "urn:schemas-microsoft-com:office:spreadsheet" & Chr(34) & ">")
    _WriteStream.WriteLine("<Worksheet ss:Name=" & Chr(34) & "Account Forfeitures" _
        & Chr(34) & ">")
    _WriteStream.WriteLine("<Table>")
  End Sub
  Private Sub WriteXLSFooter()
    _WriteStream.WriteLine("</Table>")
    _WriteStream.WriteLine("</Worksheet>")
    _WriteStream.WriteLine("</Workbook>")
    _WriteStream.Close()
  End Sub
  Private Sub WriteColumnWidthToSpreadSheet(ByVal Width)
    Dim Index = 1
    For Each Col As DataColumn In _DataTable.Columns
      _WriteStream.WriteLine("<Column ss:Index=""" & Index & """ ss:AutoFitWidth=""0"" ss:Width=""" & Width & """/>")
      Index += 1
    Next

  End Sub
  Private Sub WriteDataTableHeaders()
    _WriteStream.WriteLine("<Row>")
    For Each col As DataColumn In _DataTable.Columns
      WriteCell(col.ColumnName)
    Next
    _WriteStream.WriteLine("</Row>")
  End Sub

  Private Sub WriteDataTable()
    Dim NumRows As Integer
    Dim NumCols As Integer

    WriteDataTableHeaders()

    NumRows = _DataTable.Rows.Count
    NumCols = _DataTable.Columns.Count

    For i As Integer = 0 To NumRows - 1 ' Write each individual row
      _WriteStream.WriteLine("<Row>")
      For j As Integer = 0 To NumCols - 1   ' Write each cell of the row
        WriteCell(_DataTable.Rows(i)(j))
      Next
      _WriteStream.WriteLine("</Row>")
    Next
  End Sub

  Private Sub WriteCell(ByVal CellValue As Object)
    ' Only Integer and Double cells are typed Number; Decimal, Long and dates fall to the String
    ' branch.
    If CellValue.GetType Is GetType(Integer) OrElse CellValue.GetType Is GetType(Double) Then
      _WriteStream.WriteLine("<Cell><Data ss:Type=" & Chr(34) & "Number" & Chr(34) & ">" & CellValue & "</Data></Cell>")
    Else
      ' SecurityElement.Escape replaces <, >, &, quotes and apostrophes, so cell text cannot break
      ' the XML markup.
      _WriteStream.WriteLine("<Cell><Data ss:Type=" & Chr(34) & "String" & Chr(34) & ">" & System.Security.SecurityElement.Escape("" & CellValue) & "</Data></Cell>")
    End If
  End Sub

End Class
