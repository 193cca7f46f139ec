' Builds an eleven-column spreadsheet report of abandoned-account forfeitures from the data list
' and saves it to a file. Export drives everything in a fixed order: AddReportHeader,
' AddTableHeaders, one AddLine per record, then AddTotals. Each of these writes at the shared
' _CurrentLine row counter and advances it. Column layout is positional, so the heading cells,
' AddLine cells, totals cells and the ColumnWidth calls in Export must stay aligned by index 0 to
' 10. The data and UseBookingID properties must be set before Export runs.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports libCommonControls

Public Class AbandonedAccountForfeitures

    ''' <summary>
    ''' Workbook that every method writes into for the life of the object, so a second Export on the
    ''' same instance adds to this same document rather than starting a fresh one.
    ''' </summary>
    Private _Document As New ExcelDocument
    ''' <summary>
    ''' Zero-based row cursor shared by all writers. It starts at 0 and nothing resets it, so each
    ''' writer places its cells on the row left by the previous one.
    ''' </summary>
    Private _CurrentLine As Integer

    ''' <summary>
    ''' Writes one record across columns 0 to 10 on the current row and then moves the cursor down
    ''' one. Money columns 2 to 4 use MoneyValue with right alignment so the amounts line up, while
    ''' text columns keep the default alignment.
    ''' </summary>
    Public Sub AddLine(AAF As AbandonedAccountForfeituresData)
        ' Column 0 always holds ResidentID; UseBookingID only changes the heading above it in
        ' AddTableHeaders.
        _Document.Cell(_CurrentLine, 0).Value = AAF.ResidentID.ToString()
        _Document.Cell(_CurrentLine, 0).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 0).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 1).Value = AAF.Name
        _Document.Cell(_CurrentLine, 1).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).MoneyValue = AAF.Balance
        _Document.Cell(_CurrentLine, 2).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 3).MoneyValue = AAF.DebtOwed
        _Document.Cell(_CurrentLine, 3).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 3).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 4).MoneyValue = AAF.ReleaseBalance
        _Document.Cell(_CurrentLine, 4).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 4).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 5).Value = AAF.Address
        _Document.Cell(_CurrentLine, 5).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 6).Value = AAF.City
        _Document.Cell(_CurrentLine, 6).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 7).Value = AAF.State
        _Document.Cell(_CurrentLine, 7).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 8).Value = AAF.Zip
        _Document.Cell(_CurrentLine, 8).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        ' ReleaseDate is written with a plain ToString and no format string, while DateOfBirth
        ' below gets an explicit MM/dd/yyyy.
        _Document.Cell(_CurrentLine, 9).Value = AAF.ReleaseDate.ToString()
        _Document.Cell(_CurrentLine, 9).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 10).Value = AAF.DateOfBirth.ToString("MM/dd/yyyy")
        _Document.Cell(_CurrentLine, 10).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _CurrentLine += 1
    End Sub

    ''' <summary>
    ''' Row trace for two records: the title goes on row 1, the headings on row 4, the data on rows
    ''' 5 and 6, and the totals on row 10. If data was never assigned, the loop below throws before
    ''' anything is saved.
    ''' </summary>
    Public Sub Export(ByVal documentName As String)

        'Report Header
        AddReportHeader()

        'Table Headers
        AddTableHeaders()

        'Table Content
        For Each aaf As AbandonedAccountForfeituresData In data
            ' Runs once per item of data, in list order. With an empty list no data rows are
            ' written, and the totals still show a count of 0 and sums of 0.
            AddLine(aaf)
        Next

        'Report Footer (Totals)
        AddTotals()

        ' CodePage comes from the current culture's ANSI code page, so it varies with the regional
        ' settings of the machine running the export.
        _Document.UserName = "LanlaLin"
        _Document.CodePage = Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage

        ' One width per column index, matching the eleven columns the other methods write; adding
        ' a column means adding a call here as well.
        _Document.ColumnWidth(0, 91)
        _Document.ColumnWidth(1, 150)
        _Document.ColumnWidth(2, 91)
        _Document.ColumnWidth(3, 91)
        _Document.ColumnWidth(4, 140)
        _Document.ColumnWidth(5, 150)
        _Document.ColumnWidth(6, 91)
        _Document.ColumnWidth(7, 50)
        _Document.ColumnWidth(8, 91)
        _Document.ColumnWidth(9, 150)
        _Document.ColumnWidth(10, 120)

        ' FileMode.Create replaces any existing file at documentName, and Using closes the stream
        ' after Save even if Save throws.
        Using ABF As New FileStream(documentName, FileMode.Create)
            _Document.Save(ABF)
        End Using

    End Sub

    ''' <summary>
    ''' Leaves row 0 empty and puts the dated title in column 1 of row 1. It then jumps the cursor
    ''' to row 4, leaving rows 2 and 3 blank above the headings.
    ''' </summary>
    Public Sub AddReportHeader()
        _CurrentLine += 1
        _Document.Cell(_CurrentLine, 1).Value = String.Format("Abandoned Account Forfeitures on {0}", modMisc.DateToday().ToString("MM/dd/yyyy"))
        _Document.Cell(_CurrentLine, 1).Font = New System.Drawing.Font("Times New Roman", 12, FontStyle.Bold)
        _CurrentLine += 3
    End Sub

    ''' <summary>
    ''' Skips ahead three rows from the row after the last record, leaving three blank rows. For
    ''' example, with data ending on row 6 the cursor goes from 7 to 10. The count and the three
    ''' sums come from the whole data list, not from the cells already written.
    ''' </summary>
    Public Sub AddTotals()
        _CurrentLine += 3
        ' The Total label keeps the cell's default font, since no font is assigned to column 0
        ' here.
        _Document.Cell(_CurrentLine, 0).Value = "Total"
        _Document.Cell(_CurrentLine, 1).Value = "Inmate Count: " + data.Count.ToString
        _Document.Cell(_CurrentLine, 1).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).MoneyValue = data.Sum(Function(R) R.Balance)
        _Document.Cell(_CurrentLine, 2).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 2).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 3).MoneyValue = data.Sum(Function(R) R.DebtOwed)
        _Document.Cell(_CurrentLine, 3).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 3).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 4).MoneyValue = data.Sum(Function(R) R.ReleaseBalance)
        _Document.Cell(_CurrentLine, 4).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 4).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Writes the eleven headings in bold underlined type on the current row, which is row 4 when
    ''' this is called right after AddReportHeader. It then advances one row so the first AddLine
    ''' lands directly beneath.
    ''' </summary>
    Public Sub AddTableHeaders()
        ' IIf evaluates both string branches and returns Object; only the label text depends on
        ' UseBookingID.
        _Document.Cell(_CurrentLine, 0).Value = IIf(UseBookingID, "BOOKING ID", "RESIDENT ID")
        _Document.Cell(_CurrentLine, 1).Value = "NAME"
        _Document.Cell(_CurrentLine, 2).Value = "BALANCE"
        _Document.Cell(_CurrentLine, 3).Value = "DEBT OWED"
        _Document.Cell(_CurrentLine, 4).Value = "RELEASE BALANCE"
        _Document.Cell(_CurrentLine, 5).Value = "ADDRESS"
        _Document.Cell(_CurrentLine, 6).Value = "CITY"
        _Document.Cell(_CurrentLine, 7).Value = "STATE"
        _Document.Cell(_CurrentLine, 8).Value = "ZIP"
        _Document.Cell(_CurrentLine, 9).Value = "RELEASE DATE"
        _Document.Cell(_CurrentLine, 10).Value = "DATE OF BIRTH"

        _Document.Cell(_CurrentLine, 0).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 1).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 2).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 3).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 4).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 5).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 6).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 7).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 8).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 9).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 10).Font = New System.Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _CurrentLine += 1
    End Sub

    ''' <summary>
    ''' Records to report. Both the loop in Export and the sums in AddTotals read this list
    ''' directly, so it must be assigned first.
    ''' </summary>
    Public Property data As List(Of AbandonedAccountForfeituresData)
    Public Property UseBookingID As Boolean
End Class
