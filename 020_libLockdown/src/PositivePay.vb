''' <summary>
''' This exports the released transactions in proper format for the Enterprise Bank
''' </summary>
Public Class PositivePayEnterprise

    Inherits TFFileFromString

#Region "Member Variables"

    ''' <summary>
    ''' _Check is the For Each variable in Export and is read by ExportCheckLine, so ExportCheckLine
    ''' depends on the loop setting it first.
    ''' </summary>
    Private _Check As Transaction
    Private _Checks As TransactionList

    ''' <summary>
    ''' Check numbers already written during this instance's life. A void and its original check
    ''' share a number, so only the first one met in the sort order gets a line.
    ''' </summary>
    Private _ExportedChecks As New ArrayList
    Dim isService as boolean
#End Region

#Region "Properties"

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value

            _Checks.LoadDetailList()

            ' Sorting by DatePosted descending puts a later void ahead of its original issue, so
            ' the "V" line is written and the original "I" line is skipped as a duplicate.
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

#End Region

#Region "Functions"

    Public Function Export(ByVal isService As Boolean)
        ' The name carries only the day, so a second export on the same day targets the same file
        ' name.
        Me.FileName = IO.Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder(""), "Enterprise_Positive_Pay" & Date.Now.ToString("MMddyyyy") & ".txt")
        Me.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "Enterprise_Positive_Pay" & Date.Now.ToString("MMddyyyy") & ".txt")
        Me.isService = isService
        Try

            ' Joining the database transaction ties the IsExported updates made per check to the
            ' file export. An exception rolls them back and is logged but not rethrown.
            GlobalSettings.Database.JoinTransaction()

            For Each _Check In _Checks
                ExportCheckLine()
            Next
            ' The account number always comes from the bank account of the first check in the
            ' sorted list.
            If GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Checks(0).BankAccountID).AccountNumber.ToString().Length > 10 Then
                If Not isService Then
                    MsgBox("Account number was greater than 10 digits and has been truncated.", MsgBoxStyle.OkOnly, "Positive Pay")
                Else
                    EventLogEntry(Me.GetType, "Enterprise Positive Pay export warning: Account number was greater than 10 digits and has been truncated.", EventLogType.Warning)
                End If
            End If
            ' The manual export option selects ExportFile. Otherwise the file is written through
            ' ExportFileIfAllowSharedFolders.
            If GlobalSettings.UserOptions.PositivePayManualExport("") Then

                ExportFile(Nothing)

            Else

                ExportFileIfAllowSharedFolders(Nothing)

            End If


            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("Enterprise Positive pay failure: " & ex.Message)
            LogToLog4Net("Enterprise Positive pay failure: " & ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType))
        End Try

    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String

        ' Each line read back from an existing file is appended to the buffer with a CRLF.
        _FileContents.Append(line & vbCrLf)


    End Function

    Private Sub ExportCheckLine()

        Dim tempCheckNumber As Integer = 0
        Dim tempPayableTo As String = ""


        ' A void takes its check number and payee from the original transaction found through
        ' OrigTransactionID.
        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _CheckList As New TransactionList
            _CheckList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)

            tempCheckNumber = _CheckList(0).CheckNumber
            tempPayableTo = _CheckList(0).PayableTo


        Else

            tempCheckNumber = _Check.CheckNumber
            tempPayableTo = _Check.PayableTo

        End If

        If Not _ExportedChecks.Contains(tempCheckNumber) Then

            _ExportedChecks.Add(tempCheckNumber)

            ' Each record is fixed-width: account 10, check number 10, amount in cents 10, date
            ' 10, payee 60, and type 1, followed by CRLF.
            Dim bankAccountNumber As String = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Checks(0).BankAccountID).AccountNumber.ToString()
            If bankAccountNumber.Length > 10 Then
                bankAccountNumber = bankAccountNumber.Substring(0, 10)
            End If
            ' The account number is left-justified and padded with spaces to 10 characters. Longer
            ' numbers keep their first 10 characters.
            _FileContents.Append(bankAccountNumber.PadRight(10, " "))

            _FileContents.Append(tempCheckNumber.ToString.PadLeft(10, "0"))

            ' An amount of 12345 cents becomes "0000012345". Eleven digits means at least
            ' 10,000,000,000 cents, which is the 100 million in the message, and only the first 10
            ' digits are kept.
            If _Check.WriteAmount.ToString().Length > 10 Then
                If Not isService Then

                    MsgBox("Check Number " & tempCheckNumber.ToString() & "is written for over 100 million and its length did not export correctly.", MsgBoxStyle.OkOnly, "Positive Pay")
                Else
                    EventLogEntry(Me.GetType, "Enterprise Positive Pay export warning: Check Number " & tempCheckNumber.ToString() & "is written for over 100 million and its length did not export correctly.", EventLogType.Warning)
                End If
                _FileContents.Append(_Check.WriteAmount.ToString().Substring(0, 10))
            Else
                _FileContents.Append(_Check.WriteAmount.ToString.PadLeft(10, "0"))
            End If


            _FileContents.Append(_Check.DatePosted.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture))

            If tempPayableTo.Length > 60 Then
                If Not isService Then

                    MsgBox("Payable to has a length greater than 60 characters and did not fit entirely for check " & tempCheckNumber & ".", MsgBoxStyle.OkOnly, "Positive Pay")
                Else
                    EventLogEntry(Me.GetType, "Enterprise Positive Pay export warning: Payable to has a length greater than 60 characters and did not fit entirely for check " & tempCheckNumber & ".", EventLogType.Warning)
                End If
                _FileContents.Append(tempPayableTo.Substring(0, 60))
            Else
                _FileContents.Append(tempPayableTo.PadRight(60, " "))
            End If

            If _Check.Type = Transaction.TransactionType.CheckVoid Then
                _FileContents.Append("V")
            Else
                _FileContents.Append("I")
            End If

            _FileContents.Append(vbCrLf)

        End If

        ' Every check is marked exported, including those skipped as duplicates.
        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region


End Class

''' <summary>
''' This exports the released transactions in proper format for the National Exchange Bank
''' </summary>
Public Class PositivePayNationalExchange

    Inherits TFFileFromString

#Region "Member Variables"

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    Private _ExportedChecks As New ArrayList


#End Region

#Region "Properties"


    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value

            _Checks.LoadDetailList()

            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

#End Region

#Region "Functions"

    Public Function Export()

        ' A timestamp down to the second gives each run its own file name.
        Me.FileName = IO.Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder(""), ("NatlExchPosPay_" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt"))
        Me.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", ("NatlExchPosPay_" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt"))
        ' If the file already exists, it is read back through ProcessImportLine, so its lines stay
        ' ahead of the new ones.
        If IO.File.Exists(Me.FileName) Then Me.Import(FileLockParameters.Lock)
        Try
            GlobalSettings.Database.JoinTransaction()


            For Each _Check In _Checks
                ExportCheckLine()
            Next

            ' The full file contents are written to the event log at information level.
            EventLogEntry(Me.GetType, ExportContents, EventLogType.Information)


            If GlobalSettings.UserOptions.PositivePayManualExport("") Then
                ExportFile(Nothing)
            Else
                ExportFileIfAllowSharedFolders(Nothing)
            End If
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("National Exchange Positive pay failure: " & ex.ToString)

            LogToLog4Net("National Exchange Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType))
            ' Unlike the Enterprise export, the failure is rethrown after the rollback.
            Throw
        End Try
    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String

        _FileContents.Append(line & vbCrLf)

    End Function

    Private Sub ExportCheckLine()
        Dim checknumber As Integer = 0
        ' Only non-voided Check and CheckReissue transactions get a line. Voids and other types
        ' are skipped but still marked exported below.
        If Not _Check.IsVoided AndAlso (_Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue) Then
            checknumber = _Check.CheckNumber
            If Not _ExportedChecks.Contains(checknumber) Then

                _ExportedChecks.Add(checknumber)

                _FileContents.Append(" ")
                ' The account is left-padded with zeros to 8 characters and cut to its first 8, so
                ' a 10-digit account keeps its leading 8 digits.
                _FileContents.Append(GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(8, "0").Substring(0, 8))
                _FileContents.Append(" ")
                _FileContents.Append(_Check.CheckNumber.ToString.PadLeft(8, " "))
                _FileContents.Append(" ")
                ' Padding and then cutting gives exactly 30 characters whatever the payee length.
                Dim payableTo As String = _Check.PayableTo.PadRight(30, " ")
                If payableTo.Length > 30 Then
                    payableTo = payableTo.Substring(0, 30)
                End If
                _FileContents.Append(payableTo.PadRight(30, " "))
                _FileContents.Append(" ")
                ' WriteAmount is in cents. For example, 123456 becomes "1,234.56", right-aligned
                ' in 16 characters, with separators taken from the current culture.
                Dim amount As New Decimal(_Check.WriteAmount / 100)
                _FileContents.Append(amount.ToString("#,##0.00").PadLeft(16, " "))
                _FileContents.Append("-   ")
                _FileContents.Append(" ")
                _FileContents.Append(_Check.DateWritten.ToString("MM/dd/yy", System.Globalization.CultureInfo.InvariantCulture))
                _FileContents.Append("                                                     ")
                _FileContents.Append(vbCrLf)

            End If

        End If

        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region

End Class


''' <summary>
''' This exports the released transactions in proper format for the WELSALIXHarris Bank
''' </summary>

Public Class PositivePayWELSALIXHarrisBank

    Inherits TFFileFromString

#Region "Member Variables"

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    Private _ExportedChecks As New ArrayList


#End Region

#Region "Properties"


    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value

            _Checks.LoadDetailList()

            ' Sorting by check number in ascending order fixes the row order of the CSV.
            _Checks.ActivateFilter("", "CheckNumber ASC", DataViewRowState.CurrentRows)
        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' This export uses no database transaction and no shared-folder name, and it always calls
    ''' ExportFile.
    ''' </summary>
    Public Function Export()

        Me.FileName = IO.Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder(""), ("CUSTOM_CHECK_ISSUE" & Date.Now.ToString("MMddyyyy") & ".csv"))

        For Each _Check In _Checks

            ExportCheckLine()

        Next

        ExportFile(Nothing)

    End Function

    Private Sub ExportCheckLine()

        Dim tempCheckNumber As Integer = 0
        Dim tempPayableTo As String = ""


        ' A check number of 0 means the number and payee are taken from the original transaction
        ' found through OrigTransactionID.
        If _Check.CheckNumber = 0 Then

            Dim _CheckList As New TransactionList
            _CheckList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)

            tempCheckNumber = _CheckList(0).CheckNumber
            tempPayableTo = _CheckList(0).PayableTo


        Else

            tempCheckNumber = _Check.CheckNumber
            tempPayableTo = _Check.PayableTo

        End If


        If Not _ExportedChecks.Contains(tempCheckNumber) Then


            _ExportedChecks.Add(tempCheckNumber)

            ' Numbers up to 10 digits are zero-padded to 10 characters. Longer numbers keep their
            ' first 10 digits.
            If tempCheckNumber.ToString().Length > 10 Then
                _FileContents.Append(tempCheckNumber.ToString().Substring(0, 10) & ",")
            Else
                _FileContents.Append(tempCheckNumber.ToString.PadLeft(10, "0") & ",")
            End If
            _FileContents.Append(_Check.DatePosted.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & ",")

            _FileContents.Append(MoneyFormatShort(_Check.WriteAmount) & ",")
            ' Columns are check number, posted date, amount, a 3-digit bank ID, an account number
            ' zero-padded to 10 characters but not shortened, the code VA or IA, and the payee.
            _FileContents.Append(GlobalSettings.UserOptions.WELSALIXBankID("").ToString.PadLeft(3, "0") & ",")
            _FileContents.Append(GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0") & ",")
            ' A check counts as void if it is flagged IsVoided or is itself a CheckVoid
            ' transaction.
            If _Check.IsVoided OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                _FileContents.Append("VA")
            Else
                _FileContents.Append("IA")
            End If

            ' The payee is cut to 128 characters before commas and CRLFs are removed, so the
            ' result can be shorter than 128. Removing commas keeps the CSV columns aligned.
            If tempPayableTo.Length > 128 Then

                _FileContents.Append("," & tempPayableTo.Substring(0, 128).Replace(",", "").Replace(vbCrLf, ""))

            Else

                _FileContents.Append("," & tempPayableTo.Replace(",", "").Replace(vbCrLf, ""))


            End If

            _FileContents.Append(vbCrLf)

        End If

        ' Every check is marked exported, including those skipped as duplicates.
        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region

End Class
