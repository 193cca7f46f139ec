''' <summary>
''' Writes space-padded fixed-width check rows whose widths come from FFILengths. Export clears the
''' list of written check numbers on each call, so duplicates are suppressed within one run only. It
''' passes each transaction to ExportCheckLine as a parameter, and that method appends the row and
''' flags the detail. The loop and the file write run in the joined database transaction; any
''' exception rolls it back, its message is logged, and it is rethrown. Checks must be assigned
''' first so that detail rows are loaded.
''' </summary>
Public Class PositivePayFirstFloridaIntegrity
    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _ExportedChecks As New ArrayList

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal value As TransactionList)
            _Checks = value
            _Checks.LoadDetailList()
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    ''' <summary>
    ''' Field widths. The marker and the date get their widths from the one-character marker and the
    ''' yyyyMMdd format rather than from padding with these values.
    ''' </summary>
    Private Enum FFILengths
        AccountNumber = 12
        VoidTransactionIndicator = 1
        ItemNumber = 10
        ItemAmount = 11
        IssueDate = 8
        PayeeInfo = 19
    End Enum

    Public Function Export()
        Try
            ' A fresh list per call means a second Export on the same instance writes the checks
            ' again.
            _ExportedChecks = New ArrayList
            Globals.GlobalSettings.Database.JoinTransaction()

            For Each oCheck In Me._Checks
                ExportCheckLine(oCheck)
            Next

            ExportFile()

            Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Globals.GlobalSettings.Log.WriteEntry("First Florida Integrity Positive Pay failure: " & ex.Message)
            LogToLog4Net("First Florida Integrity Positive Pay failure: " & ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw
        End Try
    End Function

    Private Sub ExportCheckLine(ByVal Check As Transaction)
        Dim CheckNumber As Integer = 0
        ' A void's number comes from the first row found for its original transaction.
        If Check.Type = Transaction.TransactionType.CheckVoid Then
            Dim OrigCheck As New TransactionList
            OrigCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Check.OrigTransactionID)
            CheckNumber = OrigCheck(0).CheckNumber
        Else
            CheckNumber = Check.CheckNumber
        End If

        If Not Me._ExportedChecks.Contains(CheckNumber) Then
            Me._ExportedChecks.Add(CheckNumber)

            Dim PayableTo As String

            'Account number, padded to 12 characters
            Dim ftfAccountNumber As String = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Check.BankAccountID).AccountNumber.ToString
            ' Left-aligned and padded with spaces to 12, never cut, so a longer account number
            ' widens the row.
            Me._FileContents.Append(ftfAccountNumber.PadRight(FFILengths.AccountNumber, " "))

            Dim ftfCheckNumber As String = Check.CheckNumber.ToString
            ' Types other than Check and CheckReissue take the number and payee from the original
            ' transaction.
            If Check.Type = Transaction.TransactionType.Check OrElse Check.Type = Transaction.TransactionType.CheckReissue Then
                Me._FileContents.Append(Check.CheckNumber.ToString.PadRight(FFILengths.ItemNumber, " "))
                PayableTo = Check.PayableTo
            Else
                Dim OrigCheck As New TransactionList
                OrigCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Check.OrigTransactionID)
                Me._FileContents.Append(OrigCheck(0).CheckNumber.ToString.PadRight(FFILengths.ItemNumber, " "))
                PayableTo = OrigCheck(0).PayableTo
            End If

            'Marker, shows "V" if the transaction has been voided
            Dim VoidMarker As String = " "
            ' V for a void transaction or a check flagged IsVoided, otherwise a space.
            If Check.IsVoided OrElse Check.Type = Transaction.TransactionType.CheckVoid Then
                VoidMarker = "V"
            End If
            Me._FileContents.Append(VoidMarker)

            'Issue Date, YYYYMMDD
            Me._FileContents.Append(Check.DateWritten.ToString("yyyyMMdd"))

            'Item Amount, padded to 11 characters
            Dim ftfItemAmount As String = Check.WriteAmount.ToString
            ' Left-aligned in 11 columns and not cut; for example, 125.50 becomes 125.50 followed
            ' by five spaces.
            Me._FileContents.Append(ftfItemAmount.PadRight(FFILengths.ItemAmount, " "))

            'Payee Info, at most 19 characters, padded to the right
            Me._FileContents.Append(PayableTo.PadRight(FFILengths.PayeeInfo, " ").Substring(0, FFILengths.PayeeInfo))

            ' When every field fits, a row is 12+10+1+8+11+19 = 61 characters before the CRLF.
            Me._FileContents.Append(vbCrLf)
        End If

        ' Only unflagged transactions get a DBUpdate, so already-exported ones cost no write. This
        ' runs for skipped duplicates as well.
        If Not Check.Detail.IsExported Then
            Check.Detail.IsExported = True
            Check.Detail.DBUpdate()
        End If
    End Sub
End Class
