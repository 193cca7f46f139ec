' Builds a check-listing spreadsheet from the data list and writes it to a file. Export drives the
' whole sequence: a title row, a row of column headers, one row per CheckListingData item and a
' totals row, then the document settings, the column widths and the save. All the writing methods
' share the _CurrentLine cursor, and each one moves it forward, so they must run in that order or
' their rows will overlap. Columns 0 to 9 mean the same thing in every row.
Imports System.Drawing

Public Class CheckListing
    Public Property data() As List(Of CheckListingData)
    Public Property UseBookingID As Boolean
    Public Property StartDate() As Date
    Public Property EndDate() As Date
    Private _Document As New ExcelDocument
    ''' <summary>
    ''' Row cursor, starting at 0. Each Add method writes at the cursor and then moves it forward.
    ''' </summary>
    Private _CurrentLine As Integer

    Public Sub Export(ByVal documentName As String)
        Me.AddReportHeader()
        Me.AddTableHeaders()
        ' data must be set before Export is called, because a Nothing list makes this loop throw.
        ' An empty list still produces the headers and a zero total.
        For Each CLD In data
            Me.AddLine(CLD)
        Next
        AddTotals()
        _Document.UserName = "LanlaLin"
        ' The code page comes from the current culture's ANSI code page, so it depends on the
        ' machine that runs the export.
        _Document.CodePage = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage
        _Document.ColumnWidth(0, 150)
        _Document.ColumnWidth(1, 91)
        _Document.ColumnWidth(2, 91)
        _Document.ColumnWidth(3, 91)
        _Document.ColumnWidth(4, 91)
        _Document.ColumnWidth(5, 100)
        _Document.ColumnWidth(6, 150)
        _Document.ColumnWidth(7, 150)
        _Document.ColumnWidth(8, 91)
        _Document.ColumnWidth(9, 91)
        ' FileMode.Create overwrites any existing file at documentName.
        Using FS As New System.IO.FileStream(documentName, IO.FileMode.Create)
            _Document.Save(FS)
            FS.Close()
        End Using
    End Sub

    Public Sub AddReportHeader()
        ' Starting from 0, the title lands on row 1, column 1. Adding 3 afterwards leaves rows 2
        ' and 3 empty and puts the table headers on row 4.
        _CurrentLine += 1
        _Document.Cell(_CurrentLine, 1).Value = String.Format("Check Listing  from {0} to {1}", Me.StartDate.ToString("MM/dd/yyyy hh:mm tt"), Me.EndDate.ToString("MM/dd/yyyy hh:mm tt"))
        _Document.Cell(_CurrentLine, 1).Font = New Font("Times New Roman", 12, FontStyle.Bold)
        _CurrentLine += 3
    End Sub

    Public Sub AddTableHeaders()
        _Document.Cell(_CurrentLine, 0).Value = "DATE/TIME"
        _Document.Cell(_CurrentLine, 1).Value = "Check#"
        ' IIf evaluates both captions and returns an Object, which is stored as the cell value.
        _Document.Cell(_CurrentLine, 2).Value = IIf(Me.UseBookingID, "BOOKING ID", "RESIDENT ID")
        _Document.Cell(_CurrentLine, 3).Value = "LAST NAME"
        _Document.Cell(_CurrentLine, 4).Value = "FIRST NAME"
        _Document.Cell(_CurrentLine, 5).Value = "MIDDLE NAME"
        _Document.Cell(_CurrentLine, 6).Value = "PAY TO"
        _Document.Cell(_CurrentLine, 7).Value = "COMMENT"
        _Document.Cell(_CurrentLine, 8).Value = "AMOUNT"
        _Document.Cell(_CurrentLine, 9).Value = "VOID"

        _Document.Cell(_CurrentLine, 0).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 1).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 2).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 3).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 4).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 5).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 6).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 7).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 8).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 9).Font = New Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _CurrentLine += 1
    End Sub

    Public Sub AddLine(ByVal CLD As CheckListingData)
        ' The timestamp is stored as text, so the automatic date format that CellInfo applies to
        ' Date values does not take effect here.
        _Document.Cell(_CurrentLine, 0).Value = CLD.DateTime.ToString
        _Document.Cell(_CurrentLine, 0).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 1).Value = CLD.CheckNumber
        _Document.Cell(_CurrentLine, 1).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).Value = CLD.ResidentID.ToString
        _Document.Cell(_CurrentLine, 2).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 3).Value = CLD.ResidentLastName
        _Document.Cell(_CurrentLine, 3).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 4).Value = CLD.ResidentFirstName
        _Document.Cell(_CurrentLine, 4).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 5).Value = CLD.ResidentMiddleName
        _Document.Cell(_CurrentLine, 5).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 6).Value = CLD.PayTo
        _Document.Cell(_CurrentLine, 6).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 7).Value = CLD.Comment
        _Document.Cell(_CurrentLine, 7).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        ' MoneyValue scales the amount by 1/100 and also applies the currency format.
        _Document.Cell(_CurrentLine, 8).MoneyValue = CLD.Amount
        _Document.Cell(_CurrentLine, 8).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 8).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 9).Value = CLD.Void
        _Document.Cell(_CurrentLine, 9).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        _CurrentLine += 1
    End Sub

    Public Sub AddTotals()
        ' Leaves two blank rows after the last data row. With two items on rows 5 and 6 the cursor
        ' is at 7, so the totals go on row 10.
        _CurrentLine += 3
        _Document.Cell(_CurrentLine, 0).Value = "Total"
        _Document.Cell(_CurrentLine, 3).Value = "Number of Checks: " & data.Count.ToString
        _Document.Cell(_CurrentLine, 3).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
        ' Sums every Amount in data and passes the result through MoneyValue, so the total gets
        ' the same scaling and format as each line's amount cell.
        _Document.Cell(_CurrentLine, 8).MoneyValue = Aggregate R As CheckListingData In data
                              Into Sum(R.Amount)
        _Document.Cell(_CurrentLine, 8).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 8).Font = New Font("Times New Roman", 9.8, FontStyle.Regular)
    End Sub
End Class
