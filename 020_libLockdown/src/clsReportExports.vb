' Both classes turn a list of report rows into a spreadsheet and save it to a file. Each keeps its
' own ExcelDocument and a row cursor, _CurrentLine, that every section method writes at and then
' moves down, so the sections must run in the order Export calls them: title, table rows, totals,
' column widths, then save. TransactionsByCategoryExport splits consecutive rows into groups by
' TransactionName, puts a summary line with count and total around each group, and ends with a
' per-type totals grid. VoidCheckListing writes one flat table followed by a single total row. Set
' data, StartDate and EndDate before calling Export.
Imports System.IO
Public Class TransactionsByCategoryExport

    Public Property data As List(Of TransactionsByCategoryReportData)
    Public Property StartDate As Date
    Public Property EndDate As Date
    Private _Document As New ExcelDocument
    ''' <summary>
    ''' Zero-based row where the next section is written; it starts at 0 and is never reset, so a
    ''' second Export call on the same instance would write below the first report in the same
    ''' document.
    ''' </summary>
    Private _CurrentLine As Integer

#Region "Report Params"

    ''' <summary>
    ''' Only changes the first column's header text; AddLine writes ResidentID whatever this is set
    ''' to.
    ''' </summary>
    Public Property UseBookingID As Boolean

#End Region

    ''' <summary>
    ''' A Nothing data list fails at the For Each, while an empty list still produces a titled sheet
    ''' with one empty summary line and zero totals.
    ''' </summary>
    Public Sub Export(ByVal documentName As String)

        AddReportHeader()


        ' Starts as Nothing so the first row opens a group without closing one; VB string
        ' comparison treats Nothing and "" as equal, so leading rows with an empty TransactionName
        ' get no group line or column headers.
        Dim currentTran As String = Nothing
        For Each tran In data
            'If we are the start of a new type of transaction, insert a header and closing footer
            If tran.TransactionName <> currentTran Then
                ' Skips the closing line when the previous group had an empty name, as well as on
                ' the first row.
                If Not String.IsNullOrEmpty(currentTran) Then
                    AddGroupHeaderFooter(currentTran, True)
                End If
                ' Groups form only from consecutive runs, so if data is not ordered by
                ' TransactionName, one name can open several groups, and each of them shows that
                ' name's full count and total.
                currentTran = tran.TransactionName
                AddGroupHeaderFooter(currentTran, False)
                'And add the column headers
                AddTableHeaders()
            End If

            AddLine(tran)
        Next

        ' Writes one more summary line for the last group; with isFooter False no blank row
        ' follows, and on empty data it shows an empty type with a count of 0.
        AddGroupHeaderFooter(currentTran, False)

        AddTotals()

        _Document.UserName = "ReportWriter"
        ' The saved text encoding follows the ANSI code page of the culture the process runs
        ' under, so the same data can be encoded differently on differently configured machines.
        _Document.CodePage = Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage
        ' The widths cover columns 0 to 7 only; extra totals columns written by AddTotals when
        ' there are more than six transaction types keep the document's default width.
        _Document.ColumnWidth(0, 493)
        _Document.ColumnWidth(1, 325)
        _Document.ColumnWidth(2, 99)
        _Document.ColumnWidth(3, 175)
        _Document.ColumnWidth(4, 306)
        _Document.ColumnWidth(5, 91)
        _Document.ColumnWidth(6, 91)
        _Document.ColumnWidth(7, 91)

        ' FileMode.Create overwrites an existing file at this path, and Using closes the stream
        ' even if Save throws.
        Using Output As FileStream = New FileStream(documentName, FileMode.Create)
            _Document.Save(Output)
        End Using

    End Sub

    ''' <summary>
    ''' Writes one detail row into the eight columns labelled by AddTableHeaders, right-aligns the
    ''' date, station and amount columns, and moves the cursor down one row.
    ''' </summary>
    Public Sub AddLine(ByVal transaction As TransactionsByCategoryReportData)
        _Document.Cell(_CurrentLine, 0).Value = transaction.ResidentID.ToString
        _Document.Cell(_CurrentLine, 1).Value = transaction.ResidentName
        _Document.Cell(_CurrentLine, 2).Value = transaction.ResidentLocation
        _Document.Cell(_CurrentLine, 3).Value = transaction.TransactionDate
        _Document.Cell(_CurrentLine, 4).Value = transaction.TransactionComment
        _Document.Cell(_CurrentLine, 5).Value = transaction.StationNumber
        _Document.Cell(_CurrentLine, 6).Value = transaction.OfficerName
        ' MoneyValue is used instead of Value so the amount goes through the document's money
        ' handling rather than being stored as plain text.
        _Document.Cell(_CurrentLine, 7).MoneyValue = transaction.Amount

        _Document.Cell(_CurrentLine, 5).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 3).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 7).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 5).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 6).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)


        _CurrentLine += 1
    End Sub

    ''' <summary>
    ''' IIf returns Object, so the chosen label is assigned as an Object; both branches are plain
    ''' strings.
    ''' </summary>
    Public Sub AddTableHeaders()
        _Document.Cell(_CurrentLine, 0).Value = IIf(UseBookingID, "BOOKING ID", "RESIDENT ID")
        _Document.Cell(_CurrentLine, 1).Value = "NAME"
        _Document.Cell(_CurrentLine, 2).Value = "BLK"
        _Document.Cell(_CurrentLine, 3).Value = "DATE/TIME"
        _Document.Cell(_CurrentLine, 4).Value = "DESCRIPTION"
        _Document.Cell(_CurrentLine, 5).Value = "STN"
        _Document.Cell(_CurrentLine, 6).Value = "OFFICER"
        _Document.Cell(_CurrentLine, 7).Value = "AMT"

        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 2).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 5).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 6).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)


        _CurrentLine += 1
    End Sub

    ''' <summary>
    ''' Header and footer share this layout: type name in column 0, count in column 1, and total in
    ''' column 4. Both figures are recomputed over all of data for that name on every call.
    ''' </summary>
    Public Sub AddGroupHeaderFooter(ByVal headerName As String, ByVal isFooter As Boolean)
        _Document.Cell(_CurrentLine, 0).Value = "Transaction Type: " & headerName
        _Document.Cell(_CurrentLine, 1).Value = "Transaction Count: " & data.Where(Function(F) F.TransactionName = headerName).Count
        _Document.Cell(_CurrentLine, 4).Value = "Transaction Total: " & MoneyFormat(data.Where(Function(F) F.TransactionName = headerName).Sum(Function(F) F.Amount))

        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 12, FontStyle.Bold)
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 12, FontStyle.Bold)
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 12, FontStyle.Bold)

        _Document.Cell(_CurrentLine, 4).Alignment = Alignment.Right

        ' A footer moves the cursor down two rows and a header one: a header at row 4 puts the
        ' column headers at row 5, while a footer at row 9 leaves row 10 blank and starts the next
        ' group header at row 11.
        If isFooter Then
            _CurrentLine += 1
        End If
        _CurrentLine += 1
    End Sub

    ''' <summary>
    ''' Leaves three empty rows below the last detail or summary line before the totals grid.
    ''' </summary>
    Public Sub AddTotals()
        _CurrentLine += 3

        _Document.Cell(_CurrentLine, 0).Value = "Totals"

        ' One column per distinct transaction name, starting at column 1: names go in the first
        ' row, sums in the second and counts in the third.
        Dim types = data.Select(Function(F) F.TransactionName).Distinct.ToList()

        Dim currentCol As Integer = 1
        For Each t In types
            _Document.Cell(_CurrentLine, currentCol).Value = t
            _Document.Cell(_CurrentLine, currentCol).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

            _Document.Cell(_CurrentLine + 1, currentCol).MoneyValue = data.Where(Function(F) F.TransactionName = t).Sum(Function(F) F.Amount)
            _Document.Cell(_CurrentLine + 1, currentCol).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

            _Document.Cell(_CurrentLine + 2, currentCol).Value = data.Where(Function(F) F.TransactionName = t).Count
            _Document.Cell(_CurrentLine + 2, currentCol).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

            currentCol += 1
        Next

        ' With two types the per-type figures fill columns 1 and 2, and the grand total lands in
        ' column 3; this column and the counts do not get the font set on the per-type cells.
        _Document.Cell(_CurrentLine, currentCol).Value = "Totals"
        _Document.Cell(_CurrentLine + 1, currentCol).MoneyValue = data.Sum(Function(F) F.Amount)
        ' The cursor is not moved past the three totals rows, so anything written after AddTotals
        ' would overwrite them.
        _Document.Cell(_CurrentLine + 2, currentCol).Value = data.Count

    End Sub

    ''' <summary>
    ''' The cursor starts at 0, so the title goes in row 1, column 1; adding 3 puts the next section
    ''' at row 4, leaving rows 2 and 3 blank.
    ''' </summary>
    Public Sub AddReportHeader()
        _CurrentLine += 1
        ' The dates use a fixed month/day/year 12-hour pattern, unlike the culture-dependent
        ' ToString used for the detail rows.
        _Document.Cell(_CurrentLine, 1).Value = String.Format("Resident Transactions by Category from {0} to {1}", StartDate.ToString("MM/dd/yyyy hh:mm tt"), EndDate.ToString("MM/dd/yyyy hh:mm tt"))
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 12, FontStyle.Bold)
        _CurrentLine += 3
    End Sub

End Class

Public Class VoidCheckListing

    Public Property data As List(Of VoidCheckListingData)
    Public Property UseBookingID As Boolean
    Public Property StartDate As Date
    Public Property EndDate As Date

    Private _Document As New ExcelDocument
    Private _CurrentLine As Integer

#Region "Public Functions"

    ''' <summary>
    ''' Layout is title at row 1, column headers at row 4, one detail row per item from row 5, then
    ''' the total row; unlike the category report there is no grouping.
    ''' </summary>
    Public Sub Export(ByVal documentName As String)
        AddReportHeader()
        AddTableHeaders()
        'Add lines here
        For Each VoidCheck In data

            AddLine(VoidCheck)
        Next

        AddTotals()

        _Document.UserName = "ReportWriter"
        ' The encoding depends on the current culture's ANSI code page, as in the category export.
        _Document.CodePage = Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage
        ' Twelve widths cover columns 0 to 11, matching the twelve headers written by
        ' AddTableHeaders.
        _Document.ColumnWidth(0, 150)
        _Document.ColumnWidth(1, 91)
        _Document.ColumnWidth(2, 91)
        _Document.ColumnWidth(3, 91)
        _Document.ColumnWidth(4, 91)
        _Document.ColumnWidth(5, 100)
        _Document.ColumnWidth(6, 150)
        _Document.ColumnWidth(7, 150)
        _Document.ColumnWidth(8, 91)
        _Document.ColumnWidth(9, 150)
        _Document.ColumnWidth(10, 150)
        _Document.ColumnWidth(11, 150)


        ' Overwrites any existing file at documentName.
        Using Output As FileStream = New FileStream(documentName, FileMode.Create)
            _Document.Save(Output)
        End Using
    End Sub

#End Region

#Region "Report Sections"

    Public Sub AddReportHeader()
        _CurrentLine += 1
        _Document.Cell(_CurrentLine, 1).Value = String.Format("Voided Check Listing  from {0} to {1}", StartDate.ToString("MM/dd/yyyy hh:mm tt"), EndDate.ToString("MM/dd/yyyy hh:mm tt"))
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 12, FontStyle.Bold)
        _CurrentLine += 3
    End Sub

    Public Sub AddTableHeaders()
        _Document.Cell(_CurrentLine, 0).Value = "DATE/TIME"
        _Document.Cell(_CurrentLine, 1).Value = "Check#"
        _Document.Cell(_CurrentLine, 2).Value = IIf(UseBookingID, "BOOKING ID", "RESIDENT ID")
        _Document.Cell(_CurrentLine, 3).Value = "LAST NAME"
        _Document.Cell(_CurrentLine, 4).Value = "FIRST NAME"
        _Document.Cell(_CurrentLine, 5).Value = "MIDDLE NAME"
        _Document.Cell(_CurrentLine, 6).Value = "PAY TO"
        _Document.Cell(_CurrentLine, 7).Value = "COMMENT"
        _Document.Cell(_CurrentLine, 8).Value = "AMOUNT"
        _Document.Cell(_CurrentLine, 9).Value = "DATE TIME VOIDED"
        _Document.Cell(_CurrentLine, 10).Value = "VOIDED BY"
        _Document.Cell(_CurrentLine, 11).Value = "COMMENT"

        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 2).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 5).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 6).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 8).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 9).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 10).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _Document.Cell(_CurrentLine, 11).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Bold Or FontStyle.Underline)
        _CurrentLine += 1
    End Sub

    Public Sub AddLine(ByVal VCLD As VoidCheckListingData)

        ' DateTime.ToString with no format follows the current culture, so this text can differ
        ' from the fixed format in the title.
        _Document.Cell(_CurrentLine, 0).Value = VCLD.DateTime.ToString
        _Document.Cell(_CurrentLine, 0).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 1).Value = VCLD.CheckNumber
        _Document.Cell(_CurrentLine, 1).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 2).Value = VCLD.ResidentID.ToString
        _Document.Cell(_CurrentLine, 2).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 2).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 3).Value = VCLD.ResidentLastName
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 4).Value = VCLD.ResidentFirstName
        _Document.Cell(_CurrentLine, 4).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 5).Value = VCLD.ResidentMiddleName
        _Document.Cell(_CurrentLine, 5).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 6).Value = VCLD.PayTo
        _Document.Cell(_CurrentLine, 6).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 7).Value = VCLD.Comment
        _Document.Cell(_CurrentLine, 7).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        ' The amount stays in column 8 so that AddTotals can put the sum directly beneath the
        ' AMOUNT header.
        _Document.Cell(_CurrentLine, 8).MoneyValue = VCLD.Amount
        _Document.Cell(_CurrentLine, 8).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
        _Document.Cell(_CurrentLine, 8).Alignment = Alignment.Right

        _Document.Cell(_CurrentLine, 9).Value = VCLD.VoidedDateTime.ToString
        _Document.Cell(_CurrentLine, 9).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 10).Value = VCLD.VoidedBy
        _Document.Cell(_CurrentLine, 10).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 11).Value = VCLD.VoidComment
        _Document.Cell(_CurrentLine, 11).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _CurrentLine += 1
    End Sub
    Public Sub AddTotals()
        ' The last detail row is at cursor minus 1, so adding 3 leaves three empty rows before the
        ' total row.
        _CurrentLine += 3
        _Document.Cell(_CurrentLine, 0).Value = "Total"

        ' The check count shares a row with the amount sum and sits under the LAST NAME column;
        ' with empty data both show zero.
        _Document.Cell(_CurrentLine, 3).Value = "Number of Checks: " & data.Count.ToString
        _Document.Cell(_CurrentLine, 3).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)

        _Document.Cell(_CurrentLine, 8).MoneyValue = data.Sum(Function(R) R.Amount)
        _Document.Cell(_CurrentLine, 8).Alignment = Alignment.Right
        _Document.Cell(_CurrentLine, 8).Font = New Drawing.Font("Times New Roman", 9.8, FontStyle.Regular)
    End Sub

#End Region
End Class
