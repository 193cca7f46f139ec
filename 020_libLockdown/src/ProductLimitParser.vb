' Reads comma-separated product limit rows and merges rows that share an order code into a list of
' limits held in _ProductHash. Once the import is done, it writes one readable summary line per
' order code. ProcessImportLine is called for each input line and relies on ParseImportLine to
' split the row into typed fields. AfterImport runs once all rows are in, sorts the order codes
' and builds the export text. Quantities and amounts of -1 are treated as carrying no limit.
Imports System.Text.RegularExpressions
Public Class ProductLimitParser
    Inherits TFFileFromString

    Private _ExportFileContents As New Text.StringBuilder
    Private _ProductHash As New Hashtable
    ''' <summary>
    ''' Holds one parsed row; the quantity fields stay as text and are converted to numbers when
    ''' compared with ProductLimit fields.
    ''' </summary>
    Private Structure ImportLineInfo
        Dim OrderCode As String
        Dim ShortDescription As String
        Dim QtySingle As String
        Dim QtyPeriod As String
        Dim AmountSingle As Long
        Dim AmountPeriod As Long
        Dim PeriodLength As Long
        Dim PeriodType As String
        Dim LimitType As Integer
    End Structure
    ''' <summary>
    ''' Column positions in the split row; column 2 is not read, and a row with fewer than twelve
    ''' fields makes the index lookup fail.
    ''' </summary>
    Private Enum DepositFormat

        ProductID = 0
        RestrictionID = 1
        OrderCode = 3
        ShortDescription = 4
        QtySingle = 5
        QtyPeriod = 6
        AmountSingle = 7
        AmountPeriod = 8
        Period = 9
        Period2 = 10
        LimitType = 11
    End Enum

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        ' Rows numbered up to 2 are taken as header rows and skipped, as are blank lines.
        If LineNumber > 2 Then
            If Line.Trim.Length > 0 Then
                Dim bAdded As Boolean
                Dim ProductLimits As New ArrayList
                Dim ImportInfo As ImportLineInfo = ParseImportLine(Line)


                ' Each order code keeps one list across calls; the first row for a code always
                ' adds a limit because its list starts empty, so every stored list has at least
                ' one entry.
                If _ProductHash.Contains(ImportInfo.OrderCode) Then
                    ProductLimits = _ProductHash(ImportInfo.OrderCode)
                End If

                For Each pl As ProductLimit In ProductLimits

                    ' A limit with the same period and a period amount counts as a match: its
                    ' period quantity is lowered to the imported one unless that is -1, and no new
                    ' limit is added.
                    If pl.PeriodLength = ImportInfo.PeriodLength AndAlso pl.PeriodType = ImportInfo.PeriodType AndAlso pl.AmountPeriod <> -1 Then
                        If pl.QtyPeriod > ImportInfo.QtyPeriod AndAlso ImportInfo.QtyPeriod > -1 Then
                            pl.QtyPeriod = ImportInfo.QtyPeriod
                        End If

                        bAdded = True

                    End If
                    ' Keeps the smallest positive per-order quantity: existing 10 and imported 5
                    ' gives 5; existing 0 and imported 3 gives 3; existing 4 and imported 8 copies
                    ' 4 back into the row so a limit added below inherits it.
                    If pl.QtySingle > ImportInfo.QtySingle AndAlso ImportInfo.QtySingle > 0 Then
                        pl.QtySingle = CLng(ImportInfo.QtySingle)
                    ElseIf pl.QtySingle <= 0 AndAlso ImportInfo.QtySingle > -1 Then
                        pl.QtySingle = ImportInfo.QtySingle
                    ElseIf pl.QtySingle < ImportInfo.QtySingle AndAlso pl.QtySingle > -1 Then
                        ImportInfo.QtySingle = pl.QtySingle
                    End If

                Next
                If Not bAdded Then

                    ' Without a match, a new limit is added only when the row carries a period
                    ' quantity or an amount, or when the code has no limits yet.
                    If ImportInfo.QtyPeriod > -1 OrElse ImportInfo.AmountSingle > -1 OrElse ImportInfo.AmountPeriod > -1 OrElse ProductLimits.Count = 0 Then
                        Dim pl As New ProductLimit
                        pl.AmountPeriod = CLng(ImportInfo.AmountPeriod)
                        pl.AmountSingle = CLng(ImportInfo.AmountSingle)
                        pl.QtySingle = CLng(ImportInfo.QtySingle)
                        pl.QtyPeriod = CLng(ImportInfo.QtyPeriod)
                        pl.PeriodType = ImportInfo.PeriodType
                        pl.PeriodLength = CLng(ImportInfo.PeriodLength)
                        pl.ShortDescription = ImportInfo.ShortDescription
                        ProductLimits.Add(pl)

                    End If


                End If
                ' Stores the list under the order code, adding the key on its first row.
                If _ProductHash.Contains(ImportInfo.OrderCode) Then
                    _ProductHash(ImportInfo.OrderCode) = ProductLimits
                Else
                    _ProductHash.Add(ImportInfo.OrderCode, ProductLimits)
                End If


            End If
        End If

    End Function

    Private Class ProductLimit
        Public QtySingle As Long
        Public QtyPeriod As Long
        Public PeriodLength As Long
        Public PeriodType As String
        Public AmountSingle As Long
        Public AmountPeriod As Long
        Public ShortDescription As String

    End Class
    Protected Overrides Function AfterImport() As String

        Dim bSingleMatched As Boolean
        Dim ExportLine As String = ""

        ' Keys are copied and sorted so output lines come out in order-code order.
        Dim keys((_ProductHash.Keys.Count) - 1) As String
        _ProductHash.Keys.CopyTo(keys, 0)
        Array.Sort(keys)
        For Each Key As String In keys
            Dim ProductLimits As New ArrayList
            ProductLimits = _ProductHash(Key)
            ExportLine = ""
            bSingleMatched = False
            For Each pl As ProductLimit In ProductLimits
                ' The description comes from the first limit of the code.
                If ExportLine.Trim.Length = 0 Then
                    ExportLine = Key & " " & pl.ShortDescription & ", "
                End If

                ' Only the first non-negative per-order quantity is written, even when several
                ' limits carry one.
                If pl.QtySingle > -1 AndAlso Not bSingleMatched Then
                    bSingleMatched = True
                    ExportLine = ExportLine & pl.QtySingle & " per order, "
                End If

                If pl.QtyPeriod > -1 Then
                    ExportLine = ExportLine & pl.QtyPeriod & " per " & pl.PeriodLength & " " & pl.PeriodType & ", "
                End If
                If pl.AmountSingle > -1 Then
                    ExportLine = ExportLine + " can be restricted if order exceeds " & MoneyFormat(pl.AmountSingle) & ", "
                End If
                If pl.AmountPeriod > -1 Then
                    ExportLine = ExportLine + " restricted if order exceeds " & MoneyFormat(pl.AmountPeriod) & " for the past " & pl.PeriodLength & " " & pl.PeriodType & ", "
                End If

            Next
            ' Each order code yields one line ending in CRLF, with its trailing comma left in
            ' place.
            _ExportFileContents.Append(ExportLine + vbCrLf)
        Next
        ' The summary replaces the file contents and is written under the input file name with
        ' _output appended.
        _FileName &= "_output"
        _FileContents = _ExportFileContents
        ExportFile(Nothing)

    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLineInfo

        'split quoted import line, return its fields
        Dim pattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As New System.Text.RegularExpressions.Regex(pattern)
        Dim ImortLineArray() As String = r.Split(Line)

        ' Spaces and quotes are stripped; numeric fields convert implicitly, so non-numeric text
        ' in the amount, period length or limit type columns raises a conversion error.
        ParseImportLine.OrderCode = ImortLineArray(DepositFormat.OrderCode).Trim.Trim(""""c)
        ParseImportLine.ShortDescription = ImortLineArray(DepositFormat.ShortDescription).Trim.Trim(""""c)
        ParseImportLine.AmountPeriod = ImortLineArray(DepositFormat.AmountPeriod).Trim.Trim(""""c)
        ParseImportLine.AmountSingle = ImortLineArray(DepositFormat.AmountSingle).Trim.Trim(""""c)
        ParseImportLine.QtyPeriod = ImortLineArray(DepositFormat.QtyPeriod).Trim.Trim(""""c)
        ParseImportLine.QtySingle = ImortLineArray(DepositFormat.QtySingle).Trim.Trim(""""c)
        ParseImportLine.PeriodLength = ImortLineArray(DepositFormat.Period).Trim.Trim(""""c)
        ParseImportLine.PeriodType = ImortLineArray(DepositFormat.Period2).Trim.Trim(""""c)
        ParseImportLine.LimitType = ImortLineArray(DepositFormat.LimitType).Trim.Trim(""""c)
    End Function

End Class
