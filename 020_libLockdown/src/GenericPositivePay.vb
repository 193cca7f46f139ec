''' <summary>
''' Writes a positive pay file from check, void and reissue transactions and flags each exported
''' record in the database. A constructor parses the formatter's template and then loads
''' transactions, either all unexported ones for the cash drawer's bank account or those in a date
''' range. Export runs FillDataLines inside a database transaction, so each record becomes one
''' formatted line. It then writes the formatter's header, those lines and its footer. The formatter
''' keeps running totals as lines are formatted, so the lines must be filled before the header and
''' footer are read.
''' </summary>
Public Class GenericPositivePay
    Implements IPositivePay
    Public Property Checks As TransactionList Implements IPositivePay.Checks
        Get
            If Not _Checks.IsFilterActive Then
                ' Sorts by type, then check number in the template's order, then highest reissue
                ' first, so FillDataLines meets records in a fixed order and its check-number
                ' deduplication keeps the first one seen.
                _Checks.ActivateFilter("", "TransactionType ASC, CheckNumber " & _Formatter.CheckOrder & ", ReissueNumber DESC", DataViewRowState.CurrentRows)
            End If
            If _Checks.Details Is Nothing Then _Checks.LoadDetailList()
            Return _Checks
        End Get
        Set(value As TransactionList)
            _Checks = value
        End Set
    End Property
    Private _Checks As New TransactionList
    Private _FileLines As New List(Of String)
    Private _Formatter As New PositivePayFormatter

    Public FileName As String '(Readonly) after export it will contain the file name
    Public Success As Boolean = False 'after export will be true if it was succcessful

    Public Sub New()
        'default empty constructor. this will export all checks/voids/reissues that are not excluded
        _Formatter.ParseTemplateFile()
        ' ParseTemplateFile must run first, because reading Checks activates the sort filter,
        ' which uses the CheckOrder set by the template.
        Me.Checks.DBFind(True, TransactionList.DBFindEnum.AllChecksVoidsReissuesNotExported, Globals.GlobalSettings.CashDrawer.BankAccountID)
    End Sub
    Public Sub New(StartDate As Date, EndDate As Date)
        'this constructor is only for checks/voids/reissues in a range of dates
        _Formatter.ParseTemplateFile()
        Me.Checks.DBFind(True, TransactionList.DBFindEnum.ChecksVoidsReissues, 0, 0, StartDate, EndDate)
    End Sub

    Public Sub Export() Implements IPositivePay.Export
        'collect the needed data
        Try
            If Checks IsNot Nothing AndAlso Checks.Count > 0 Then
                Globals.GlobalSettings.Database.JoinTransaction()
                ' FillDataLines flags records exported through DBUpdate, so those updates are
                ' committed only after the file is fully written, and are rolled back if anything
                ' fails.
                FillDataLines()
                'find the export path
                Dim sExportPath = Globals.GlobalSettings.UserOptions.PositivePayExportFolder("")
                If sExportPath = String.Empty Then
                    ' An empty folder option falls back to C:\Lockdown, which is created if
                    ' missing; FileMode.Create then replaces any file of the same name.
                    If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                    sExportPath = "C:\Lockdown"
                End If
                FileName = IO.Path.Combine(sExportPath, _Formatter.ExportFileName)

                Using fs = New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write)
                Using sw As New IO.StreamWriter(fs)

                ' The header is built after FillDataLines, so any count or total fields in it
                ' already cover every data line.
                Dim headerLine = _Formatter.GetHeaderLine()
                If Not headerLine.Equals(String.Empty) Then sw.WriteLine(headerLine)

                'write the file data lines (the checks)
                For Each fileLine In _FileLines
                    sw.WriteLine(fileLine)
                Next

                Dim footerLine = _Formatter.GetFooterLine()
                If Not footerLine.Equals(String.Empty) Then sw.WriteLine(footerLine)

                sw.Close()
                End Using
                End Using
                Globals.GlobalSettings.Database.CommitTransaction()
                Success = True
            Else
                'there are no checks to be exported
                Success = True
            End If
        Catch ex As Exception
            ' On any failure Success stays False and the error goes to the event log.
            Globals.GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(Me.GetType, "TF Generic positive pay failure: " & ex.ToString, EventLogType.Error)
        End Try
    End Sub

    Public Sub FillDataLines()
        'separate original checks from voids and reissues
        Dim AddedChecks As New ArrayList
        For Each check As Transaction In Checks
            check.LoadDetail()
            If check.Type = Transaction.TransactionType.CheckVoid Then
                'load the original check with void information
                Dim origCheck As New TransactionList
                ' A void is matched to its original check by OrigTransactionID; with no match the
                ' exception reaches Export, which rolls back every update made so far.
                origCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, check.OrigTransactionID)
                If origCheck.Count > 0 Then
                    ' A void with a reissue number keeps its own record as the output line and
                    ' only flags the original as exported; a plain void flags itself and is
                    ' replaced by the original check, whose data forms the line.
                    If check.ReissueNumber > 0 Then
                        origCheck(0).LoadDetail()
                        origCheck(0).Detail.IsExported = True
                        origCheck(0).Detail.DBUpdate()
                    Else
                        If check IsNot Nothing AndAlso check.Detail IsNot Nothing Then
                            If check.Detail.IsExported = False Then
                                check.Detail.IsExported = True
                                check.Detail.DBUpdate()
                            End If
                        End If
                        check = origCheck(0)
                        check.LoadDetail()
                    End If
                Else
                    Throw New Exception("Check " & check.CheckNumber.ToString & " was voided but its original check couldn't be found. Can not export.")
                End If
            End If

            ' Only the first record seen for each check number yields a line; later ones with the
            ' same number are still flagged exported below.
            If Not AddedChecks.Contains(check.CheckNumber) Then
                _FileLines.Add(_Formatter.FormatAsDataLine(check))
                AddedChecks.Add(check.CheckNumber)
            End If

            If check.Detail.IsExported = False Then
                check.Detail.IsExported = True
                check.Detail.DBUpdate()
            End If
        Next
    End Sub
End Class
