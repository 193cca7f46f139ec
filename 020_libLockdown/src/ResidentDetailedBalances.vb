''' <summary>
''' Builds a one-sheet spreadsheet report of resident balances from the data list and writes it to a
''' file. Export drives everything in a fixed order: a dated title, a row of column headings, one
''' row per resident, and a totals row with summed money columns. The shared _CurrentLine counter
''' carries the row position from step to step, so each step starts where the previous one stopped.
''' Column widths and document settings are applied after the cells are filled, and the file is
''' written last. The data property must be set before Export is called.
''' </summary>
Public Class ResidentDetailedBalances
    Public Property data As List(Of ResidentDetailedBalancesData)
    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property UseBookingID As Boolean
    ''' <summary>
    ''' One workbook per instance; nothing in the class clears it, so a second Export on the same
    ''' instance adds rows to the same document.
    ''' </summary>
    Dim _Document As New ExcelDocument
    ''' <summary>
    ''' Starts at 0 and only ever increases. Each Add step reads it as the row to write and advances
    ''' it past the rows it used.
    ''' </summary>
    Dim _CurrentLine As Integer
    Public Sub Export(documentName As String)
        ' The order of these calls matters because each one relies on the row where the previous
        ' call left _CurrentLine.
        AddReportHeader()
        AddTableHeaders()
        ' Rows follow the order of the data list; nothing here sorts or filters it.
        For Each Resident In data
            AddLine(Resident)
        Next
        AddTotals()
        _Document.UserName = "LanlaLin"
        ' Uses the ANSI code page of the current culture, so the encoding depends on the machine's
        ' regional settings.
        _Document.CodePage = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage

        ' Columns 1 and 2 (last and first name) get 150 and the rest get 91. The indexes match the
        ' column numbers used in the Add methods.
        _Document.ColumnWidth(0, 91)
        _Document.ColumnWidth(1, 150)
        _Document.ColumnWidth(2, 150)
        _Document.ColumnWidth(3, 91)
        _Document.ColumnWidth(4, 91)
        _Document.ColumnWidth(5, 91)
        _Document.ColumnWidth(6, 91)
        _Document.ColumnWidth(7, 91)
        _Document.ColumnWidth(8, 91)
        _Document.ColumnWidth(9, 91)
        _Document.ColumnWidth(10, 91)
        _Document.ColumnWidth(11, 91)

        ' FileMode.Create replaces any existing file with this name. Using closes the stream once
        ' Save returns.
        Using DocumentStream = New System.IO.FileStream(documentName, System.IO.FileMode.Create)
            _Document.Save(DocumentStream)
        End Using
    End Sub
    Sub AddReportHeader()

        ' Moves from row 0 to row 1, so the title sits on row 1 in column 1, the last-name column.
        _CurrentLine += 1
        ' The title shows only EndDate in month/day/year form.
        _Document.Cell(_CurrentLine, 1).Value = String.Format("Resident Detailed Balances on {0}", EndDate.ToString("MM/dd/yyyy"))
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 12, Drawing.FontStyle.Bold)

        ' Skips to row 4, which leaves rows 2 and 3 empty between the title and the headings.
        _CurrentLine += 3

    End Sub
    Sub AddTableHeaders()
        ' Only the heading text changes with UseBookingID. The cells below it are always filled
        ' from ResidentID.
        _Document.Cell(_CurrentLine, 0).Value = IIf(UseBookingID = True, "BOOKING ID", "RESIDENT ID")
        _Document.Cell(_CurrentLine, 1).Value = "LAST NAME"
        _Document.Cell(_CurrentLine, 2).Value = "FIRST NAME"
        _Document.Cell(_CurrentLine, 3).Value = "LOC1"
        _Document.Cell(_CurrentLine, 4).Value = "LOC2"
        _Document.Cell(_CurrentLine, 5).Value = "LOC3"
        _Document.Cell(_CurrentLine, 6).Value = "LOC4"
        _Document.Cell(_CurrentLine, 7).Value = "BALANCE"
        _Document.Cell(_CurrentLine, 8).Value = "HELD"
        _Document.Cell(_CurrentLine, 9).Value = "SPEND BAL"
        _Document.Cell(_CurrentLine, 10).Value = "DEBT"
        _Document.Cell(_CurrentLine, 11).Value = "ACTIVE"

        ' Every heading cell gets the same bold, underlined 9.8 pt font; only the column index
        ' changes.
        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 2).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 5).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 6).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 8).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 9).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 10).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
        _Document.Cell(_CurrentLine, 11).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)

        ' Data rows begin on the row after the headings, which is row 5 when the title step ran
        ' first.
        _CurrentLine += 1
    End Sub
    Sub AddLine(Resident As ResidentDetailedBalancesData)
        ' The ID is written as text and right-aligned so it lines up like the money columns.
        _Document.Cell(_CurrentLine, 0).Value = Resident.ResidentID.ToString()
        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 0).Alignment = Alignment.Right


        _Document.Cell(_CurrentLine, 1).Value = Resident.LastName
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        _Document.Cell(_CurrentLine, 2).Value = Resident.FirstName
        _Document.Cell(_CurrentLine, 2).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        _Document.Cell(_CurrentLine, 3).Value = Resident.Loc1
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        _Document.Cell(_CurrentLine, 4).Value = Resident.Loc2
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        _Document.Cell(_CurrentLine, 5).Value = Resident.Loc3
        _Document.Cell(_CurrentLine, 5).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        _Document.Cell(_CurrentLine, 6).Value = Resident.Loc4
        _Document.Cell(_CurrentLine, 6).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        ' Columns 7 to 10 use MoneyValue instead of Value and are right-aligned. The totals row
        ' uses the same columns.
        _Document.Cell(_CurrentLine, 7).MoneyValue = Resident.Balance
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 7).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 8).MoneyValue = Resident.Held
        _Document.Cell(_CurrentLine, 8).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 8).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 9).MoneyValue = Resident.SpendBal
        _Document.Cell(_CurrentLine, 9).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 9).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 10).MoneyValue = Resident.Debt
        _Document.Cell(_CurrentLine, 10).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 10).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 11).Value = Resident.Active
        _Document.Cell(_CurrentLine, 11).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        ' After the last resident, _CurrentLine points to the first empty row below the table.
        _CurrentLine += 1

    End Sub
    Sub AddTotals()
        ' Leaves three empty rows below the table. For example, with two residents on rows 5 and
        ' 6, the counter is 7 and the totals go on row 10. With an empty list the totals go on row
        ' 8.
        _CurrentLine += 3
        _Document.Cell(_CurrentLine, 0).Value = "Total"
        ' The count is the number of entries in data, which equals the number of rows written,
        ' since AddLine runs once for each entry.
        _Document.Cell(_CurrentLine, 1).Value = "Inmate Count: " & data.Count.ToString
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        ' Each total is a LINQ Sum over the whole list, not a running figure from AddLine. An
        ' empty list gives 0.
        _Document.Cell(_CurrentLine, 7).MoneyValue = data.Sum(Function(R) R.Balance)
        _Document.Cell(_CurrentLine, 7).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)

        _Document.Cell(_CurrentLine, 8).MoneyValue = data.Sum(Function(R) R.Held)
        _Document.Cell(_CurrentLine, 8).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 8).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 9).MoneyValue = data.Sum(Function(R) R.SpendBal)
        _Document.Cell(_CurrentLine, 9).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
        _Document.Cell(_CurrentLine, 9).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 10).MoneyValue = data.Sum(Function(R) R.Debt)
        _Document.Cell(_CurrentLine, 10).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 10).Font = New Drawing.Font("Times New Roman", 9.8, Drawing.FontStyle.Regular)
    End Sub
End Class
