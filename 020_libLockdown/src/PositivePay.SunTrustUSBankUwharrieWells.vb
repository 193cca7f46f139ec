Imports System.IO

''' <summary>
''' Writes one fixed-width line per distinct check number; a void uses its original check's number
''' and payee and carries a V flag.
''' </summary>
Public Class PositivePaySunTrust
    Inherits TFFileFromString

#Region "Class Variables"
    Dim _Checks As TransactionList ' collection of checks to export
    Dim _Check As Transaction ' object to hold one check from the array for processing
    Dim _Entities As New FinancialEntityList
    Dim _Entity As FinancialEntity
    Dim _ExportedChecks As New ArrayList ' This records the check numbers we export to prevent duplicate records
#End Region

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            ' Only the first record seen for a check number is written, so this DatePosted DESC
            ' order decides whether an issue or its void reaches the file when both are in the
            ' list.
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()

        ' The name depends only on the day, so a second export on the same day targets the same
        ' file name.
        FileName = IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, "arp_" + Date.Now.ToString("MMddyyyy") + ".txt")

        Try
            GlobalSettings.Database.JoinTransaction()

            For Each _Check In _Checks
                ExportCheckLine()
            Next

            ' The file is written only after every line is built, so an exception in the loop
            ' writes nothing, and the commit happens only after ExportFile returns.
            ExportFile(Nothing)

            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            ' Rollback comes before logging, and the bare Throw rethrows the original exception
            ' with its stack trace.
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("Sun Trust Positive pay failure: " & ex.ToString)
            LogToLog4Net("Sun Trust Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw

        End Try

    End Function

    ''' <summary>
    ''' Return mthe imported file contents so that the format can be verified
    ''' </summary>
    ''' <param name="line"></param>
    ''' <param name="linenumber"></param>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        ' Each line read is kept with a CRLF so the buffer reproduces the file for checking its
        ' format.
        _FileContents.Append(line & vbCrLf)
    End Function

#Region "Export Functions"

    ''' <summary>
    ''' Each record is 160 characters: 13 account, 10 check number, 10 amount, 6 date, 15 blank
    ''' routing, 1 void flag and 105 payee (80 name plus 25 spaces). The account is cut to its first
    ''' 13 characters, but check number and amount are only padded, so they must fit 10 characters
    ''' to keep the columns fixed.
    ''' </summary>
    Private Sub ExportCheckLine()
        Dim _CheckNumber As Integer = 0

        ' Voids are keyed by their original check's number, so an issue and its void share one
        ' entry in _ExportedChecks. The lookup must return a row; an empty result throws at
        ' _TList(0) and aborts the whole export through the rollback in Export.
        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _TList As New TransactionList
            _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            _CheckNumber = _TList(0).CheckNumber ' This is a void, so lets give just once check for this number
        Else
            _CheckNumber = _Check.CheckNumber
        End If

        If Not _ExportedChecks.Contains(_CheckNumber) Then
            ' The separator goes before each record except the first, so the file has no trailing
            ' line break. Trim makes a buffer holding only whitespace count as empty.
            If _FileContents.ToString.Trim.Length > 0 Then
                _FileContents.Append(vbCrLf)
            End If

            _ExportedChecks.Add(_CheckNumber)


            ' Field 1 - Account number of the check
            _FileContents.Append(GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(13, "0"c).Substring(0, 13))

            ' Fields 2 - and 5- The check number and payable to
            Dim _PayableTo As String
            ' Only Check and CheckReissue use their own number and payee; every other type,
            ' CheckVoid included, reads them from the original transaction.
            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then
                _FileContents.Append(_Check.CheckNumber.ToString.PadLeft(10, "0"c))
                _PayableTo = _Check.PayableTo
            Else
                ' From here on, this is a void
                Dim _TList As New TransactionList
                _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                _FileContents.Append(_TList(0).CheckNumber.ToString.PadLeft(10, "0"c))
                _PayableTo = _TList(0).PayableTo
            End If

            ' Field 3 - The amount of the check
            _FileContents.Append(_Check.WriteAmount.ToString.PadLeft(10, "0"c)) ' The amount of the check without a decimal point

            ' Field 4 - the issue date
            _FileContents.Append(_Check.DateWritten.ToString("MMddyy")) ' 011686 for January 16, 1986

            ' Field 5 - Transit routing number (We always leave this blank)
            _FileContents.Append("".PadLeft(15)) ' Transit routing number needs to be blank

            ' Field 6 - Voided flag
            If _Check.IsVoided OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                _FileContents.Append("V") ' The check is a void (or a reissue voiding the old check)
            Else
                _FileContents.Append(" ") ' The check is not a void
            End If

            ' Field 7 - Payable to
            _FileContents.Append(_PayableTo.PadRight(80).Substring(0, 80).PadRight(105)) ' Payable to name
        End If
    End Sub

#End Region

End Class

''' <summary>
''' Builds a readable report: a header row, one line per distinct check number, a separator line and
''' a total line. It follows the same ordering and duplicate rules as PositivePaySunTrust but never
''' marks checks as exported.
''' </summary>
Public Class PositivePaySunTrustReport
    Inherits TFFileFromString

#Region "Class Variables"
    Dim _Checks As TransactionList ' collection of checks to export
    Dim _Check As Transaction ' object to hold one check from the array for processing
    Dim _Entities As New FinancialEntityList
    Dim _Entity As FinancialEntity
    Dim _ExportedChecks As New ArrayList ' This records the check numbers we export to prevent duplicate records
    Dim _SumOfchecks As Integer = 0
#End Region

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            ' This sort decides which record per check number appears on the report, because only
            ' the first one seen is printed.
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()

        FileName = IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, "arp_" + Date.Now.ToString("MMddyyyy") + "_report.txt")

        Try
            GlobalSettings.Database.JoinTransaction()

            _FileContents.Append("Date         Number      Inmate       Description                        Amount" & vbCrLf)

            For Each _Check In _Checks
                ExportCheckLine()
            Next

            _FileContents.Append(vbCrLf & "===============================================================================" & vbCrLf)
            ' The footer is the run date, 60 spaces, and the total right-aligned in 11 characters.
            _FileContents.Append(Date.Now.ToString("MM/dd/yy") & "".PadRight(60) & MoneyFormat(_SumOfchecks).PadLeft(11) & vbCrLf)

            ExportFile(Nothing)

            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("Sun Trust Positive pay failure: " & ex.ToString)
            LogToLog4Net("Sun Trust Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw

        End Try

    End Function

#Region "Export Functions"

    Private Sub ExportCheckLine()
        Dim _CheckNumber As Integer = 0

        ' The entity lookup runs before the duplicate test, so a missing entity throws even for a
        ' check that would have been skipped.
        Dim _TempEntityList As New FinancialEntityList
        Dim _TempEntity As FinancialEntity

        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _TList As New TransactionList
            _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            _CheckNumber = _TList(0).CheckNumber ' This is a void, so lets give just once check for this number
            _TempEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _TList(0).PrimaryEntityID)
            _TempEntity = _TempEntityList(0)
        Else
            _CheckNumber = _Check.CheckNumber
            _TempEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Check.PrimaryEntityID)
            _TempEntity = _TempEntityList(0)
        End If

        If Not _ExportedChecks.Contains(_CheckNumber) Then
            If _FileContents.ToString.Trim.Length > 0 Then
                _FileContents.Append(vbCrLf)
            End If

            ' The date below pads the format string, not the result, so the five trailing spaces
            ' are copied as literal text and the field is always 13 characters: 8 for MM/dd/yy
            ' plus 5 spaces.
            _ExportedChecks.Add(_CheckNumber)

            ' Field 1 - The issue date of the check

            ' PAYEE LINE 1
            _FileContents.Append(_Check.DateWritten.ToString("MM/dd/yy".PadRight(13)))

            ' Field 2- The check number 
            Dim _PayableTo As String
            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then
                _FileContents.Append(_Check.CheckNumber.ToString.PadRight(12))
                _PayableTo = _Check.PayableTo
            Else
                ' From here on, this is a void
                Dim _TList As New TransactionList
                _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                ' A void shows the original check number with a V suffix, such as 1234V, padded to
                ' 12 characters.
                _FileContents.Append((_TList(0).CheckNumber.ToString + "V").PadRight(12))
                _PayableTo = _TList(0).PayableTo
            End If

            ' PAYEE LINE 2
            ' Field 1 - The DC number
            If _TempEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                ' Only residents get an ID in this 13-character column; everyone else gets spaces.
                _FileContents.Append(_TempEntity.ResidentIDString.PadRight(13).Substring(0, 13))
            Else
                _FileContents.Append("".PadRight(13))
            End If

            ' PAYEE LINE 3
            ' Field 1 - Payable to
            _FileContents.Append(_PayableTo.PadRight(31).Substring(0, 31).PadRight(31))

            ' PAYEE LINE 4
            ' Field 1 - Empty spaces
            'We do not fill anything here (ignore)

            ' PAYEE LINE 5
            ' Field 1 - The amount of the check
            If _Check.Type = Transaction.TransactionType.CheckVoid Then
                ' Voids print as negative amounts and reduce _SumOfchecks, so the footer shows
                ' issues minus voids. Example: 5000 issued and a 1200 void total 3800.
                _FileContents.Append(MoneyFormat(_Check.WriteAmount * -1).ToString.PadLeft(10))
                _SumOfchecks += _Check.WriteAmount * -1
            Else
                _FileContents.Append(MoneyFormat(_Check.WriteAmount).ToString.PadLeft(10))
                _SumOfchecks += _Check.WriteAmount
            End If

        End If

    End Sub

#End Region

End Class

Public Class PositivePayUSBank
    Inherits TFFileFromString

#Region "Class Variables"
    Protected TotalAmount As Long = 0
    Protected _Checks As TransactionList ' collection of checks to export
    Protected _Check As Transaction ' object to hold one check from the array for processing
    Protected _Entities As New FinancialEntityList
    Protected _Entity As FinancialEntity
    Protected _ExportedChecks As New ArrayList ' This records the check numbers we export to prevent duplicate records

#End Region

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            ' Details are loaded here because ExportCheckLine sets and saves Detail.IsExported for
            ' each check.
            _Checks.LoadDetailList()
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()

        ' Note: The file name is generated by US Bank typically
        ' This name is partly determined by the password setting in the software.

        Try
            GlobalSettings.Database.JoinTransaction()

            For Each _Check In _Checks
                ExportCheckLine()
            Next

            ' A manual export, or an empty export folder setting, uses plain ExportFile; otherwise
            ' the file goes through ExportFileIfAllowSharedFolders.
            If GlobalSettings.UserOptions.PositivePayManualExport("") OrElse GlobalSettings.UserOptions.PositivePayExportFolder("") = String.Empty Then
                ExportFile(Nothing)
            Else
                ExportFileIfAllowSharedFolders(Nothing)
            End If
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            GlobalSettings.Database.RollbackTransaction()
            ' Only ex.Message is logged here, so these entries hold no stack trace; the bare Throw
            ' still passes the full exception to the caller.
            GlobalSettings.Log.WriteEntry("US Bank Positive pay failure: " & ex.Message)
            LogToLog4Net("US Bank Positive pay failure: " & ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw

        End Try

    End Function

    ''' <summary>
    ''' Return mthe imported file contents so that the format can be verified
    ''' </summary>
    ''' <param name="line"></param>
    ''' <param name="linenumber"></param>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        _FileContents.Append(line & vbCrLf)
    End Function

#Region "Export Functions"

    ''' <summary>
    ''' Writes one 124-character fixed-width record: 12 account, 10 check number, 12 amount, 8 date,
    ''' 2 record type (IS issue, CN cancel), 40 payee and 40 filler, then CRLF.
    ''' </summary>
    Protected Overridable Sub ExportCheckLine()
        Dim _CheckNumber As Integer = 0

        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _TList As New TransactionList
            _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            _CheckNumber = _TList(0).CheckNumber ' This is a void, so lets give just once check for this number
        Else
            _CheckNumber = _Check.CheckNumber
        End If

        If Not _ExportedChecks.Contains(_CheckNumber) Then
            _ExportedChecks.Add(_CheckNumber)

            Dim _AccountNumber As String = String.Empty
            Dim _CheckNumberString As String = String.Empty
            Dim _Amount As String = String.Empty
            Dim _DateWritten As String = String.Empty
            Dim _RecordType As String = String.Empty
            Dim _PayableTo As String = String.Empty
            Dim _Filler As String = String.Empty

            ' PadLeft never shortens a string, so the length checks below are what reject an
            ' account, check number or amount too long for its 12-, 10- or 12-character column.
            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then ' this is an issuance record
                _AccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(12, "0"c)
                _CheckNumberString = _Check.CheckNumber.ToString.PadLeft(10, "0"c)
                _Amount = _Check.WriteAmount.ToString.PadLeft(12, "0"c)
                _DateWritten = _Check.DateWritten.ToString("MMddyyyy")
                _RecordType = "IS"
                _PayableTo = _Check.PayableTo.PadRight(40).Substring(0, 40)
                _Filler = String.Empty.PadRight(40).Substring(0, 40)
            Else ' This is a void
                Dim _TList As New TransactionList
                _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                _AccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _TList(0).BankAccountID).AccountNumber.ToString.PadLeft(12, "0"c)
                _CheckNumberString = _TList(0).CheckNumber.ToString.PadLeft(10, "0"c)
                _Amount = _TList(0).WriteAmount.ToString.PadLeft(12, "0"c)
                ' A cancellation record takes the account, number, amount and payee from the
                ' original check, but it stamps today's date rather than the date the check was
                ' written.
                _DateWritten = Date.Now.ToString("MMddyyyy")
                _RecordType = "CN"
                _PayableTo = _TList(0).PayableTo.PadRight(40).Substring(0, 40)
                _Filler = String.Empty.PadRight(40).Substring(0, 40)
            End If
            ' Some error checking
            If _AccountNumber.Length > 12 Then
                Throw New Exception("Account number is greater than 12 digits.")
            End If
            If _CheckNumberString.Length > 10 Then
                Throw New Exception("Check number is greater than 10 digits.")
            End If
            If _Amount.Length > 12 Then
                Throw New Exception("Amount is greater than 12 digits.")
            End If

            _FileContents.Append(_AccountNumber)
            _FileContents.Append(_CheckNumberString)
            _FileContents.Append(_Amount)
            _FileContents.Append(_DateWritten)
            _FileContents.Append(_RecordType)
            _FileContents.Append(_PayableTo)
            _FileContents.Append(_Filler)
            _FileContents.Append(vbCrLf)

        End If

        ' If the user prints out a copy of the export file, and we aren't supposed to get any more doco,
        ' then lets assume the user press the Print Doco button.
        _Check.Detail.IsExported = True
        ' This update and the flag set just above run for every check visited, including checks
        ' skipped as duplicates, so all of them are marked exported.
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region

End Class

Public Class PositivePayUSBankCSV
    Inherits PositivePayUSBank

    Public Sub New()
        Me.Delimiter = ","
    End Sub

#Region "Export Functions"

    ''' <summary>
    ''' Uses the same fields and length limits as the fixed-width version, but trimmed and
    ''' comma-separated with no padding. The empty filler leaves a trailing comma on every line.
    ''' </summary>
    Protected Overrides Sub ExportCheckLine()
        Dim _CheckNumber As Integer = 0

        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _TList As New TransactionList
            _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            _CheckNumber = _TList(0).CheckNumber ' This is a void, so lets give just once check for this number
        Else
            _CheckNumber = _Check.CheckNumber
        End If

        If Not _ExportedChecks.Contains(_CheckNumber) Then
            _ExportedChecks.Add(_CheckNumber)

            Dim _AccountNumber As String = String.Empty
            Dim _CheckNumberString As String = String.Empty
            Dim _Amount As String = String.Empty
            Dim _DateWritten As String = String.Empty
            Dim _RecordType As String = String.Empty
            Dim _PayableTo As String = String.Empty
            Dim _Filler As String = String.Empty

            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then ' this is an issuance record
                _AccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.Trim
                _CheckNumberString = _Check.CheckNumber.ToString.Trim
                _Amount = _Check.WriteAmount.ToString.Trim
                _DateWritten = _Check.DateWritten.ToString("MMddyyyy")
                _RecordType = "IS"
                ' Commas are removed from the payee because fields are not quoted. The name is cut
                ' to 40 characters and then trimmed.
                _PayableTo = _Check.PayableTo.Replace(Me.Delimiter, "").PadRight(40).Substring(0, 40).Trim
                _Filler = String.Empty
            Else ' This is a void
                Dim _TList As New TransactionList
                _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                _AccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _TList(0).BankAccountID).AccountNumber.ToString.Trim
                _CheckNumberString = _TList(0).CheckNumber.ToString.Trim
                _Amount = _TList(0).WriteAmount.ToString.Trim
                _DateWritten = Date.Now.ToString("MMddyyyy")
                _RecordType = "CN"
                _PayableTo = _TList(0).PayableTo.Replace(Me.Delimiter, "").PadRight(40).Substring(0, 40).Trim
                _Filler = String.Empty
            End If
            ' Some error checking
            If _AccountNumber.Length > 12 Then
                Throw New Exception("Account number is greater than 12 digits.")
            End If
            If _CheckNumberString.Length > 10 Then
                Throw New Exception("Check number is greater than 10 digits.")
            End If
            If _Amount.Length > 12 Then
                Throw New Exception("Amount is greater than 12 digits.")
            End If

            _FileContents.Append(_AccountNumber)
            _FileContents.Append(Me.Delimiter)
            _FileContents.Append(_CheckNumberString)
            _FileContents.Append(Me.Delimiter)
            _FileContents.Append(_Amount)
            _FileContents.Append(Me.Delimiter)
            _FileContents.Append(_DateWritten)
            _FileContents.Append(Me.Delimiter)
            _FileContents.Append(_RecordType)
            _FileContents.Append(Me.Delimiter)
            _FileContents.Append(_PayableTo)
            _FileContents.Append(Me.Delimiter)
            _FileContents.Append(_Filler)
            _FileContents.Append(vbCrLf)

        End If

        ' If the user prints out a copy of the export file, and we aren't supposed to get any more doco,
        ' then lets assume the user press the Print Doco button.
        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region

End Class

''' <summary>
''' Writes 80-character fixed-width lines whose columns match UwharrieLengths.
''' </summary>
Public Class PositivePayUwharrieBank
    Inherits TFFileFromString
#Region "Class Variables"
    Dim TotalAmount As Double = 0
    Dim _Checks As TransactionList ' collection of checks to export
    Dim _Check As Transaction ' object to hold one check from the array for processing
    Dim _Entities As New FinancialEntityList
    Dim _Entity As FinancialEntity
    Dim _ExportedChecks As New ArrayList ' This records the check numbers we export to prevent duplicate records

    ''' <summary>
    ''' Each Start equals the previous Start plus its Length. For example, Amount_Start is 31 = 29 +
    ''' 2, and the void flag ends at 80.
    ''' </summary>
    Private Enum UwharrieLengths
        AccountNumber_Start = 0
        AccountNumber_Length = 10
        Serial_Start = 10
        Serial_Length = 6
        Spaces1_Start = 16
        Spaces1_Length = 7
        IssueDate_Start = 23
        IssueDate_Length = 6
        Spaces2_Start = 29
        Spaces2_Length = 2
        Amount_Start = 31
        Amount_Length = 10
        Spaces3_Start = 41
        Spaces3_Length = 2
        CheckNumber_Start = 43
        CheckNumber_Length = 10
        Spaces4_Start = 53
        Spaces4_Length = 14
        Spaces5_Start = 67
        Spaces5_Length = 12
        Void_Start = 79
        Void_Length = 1
    End Enum
#End Region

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

    Public Function Export()

        Dim _BankAccountNumber As String = GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString.PadLeft(4, "0"c)

        Try
            GlobalSettings.Database.JoinTransaction()

            For Each _Check In _Checks
                ExportCheckLine()
            Next

            If GlobalSettings.UserOptions.PositivePayManualExport("") OrElse GlobalSettings.UserOptions.PositivePayExportFolder("") = String.Empty Then
                ExportFile(Nothing)
            Else
                ExportFileIfAllowSharedFolders(Nothing)
            End If
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("FNBPA Positive pay failure: " & ex.ToString)
            LogToLog4Net("FNBPA Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw

        End Try

    End Function

#Region "Export Functions"

    Private Sub ExportCheckLine()
        Dim _CheckNumber As Integer = 0

        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _TList As New TransactionList
            _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            _CheckNumber = _TList(0).CheckNumber ' This is a void, so lets give just once check for this number
        Else
            _CheckNumber = _Check.CheckNumber
        End If

        If Not _ExportedChecks.Contains(_CheckNumber) Then
            ' Unlike the check number, the amount below is taken from the record itself, so a void
            ' line carries the void's own WriteAmount rather than the original check's.
            _ExportedChecks.Add(_CheckNumber)

            ' Field 1 - Account number of the check
            _FileContents.Append(GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0"c))

            ' Field 2 - Serial number always zero
            _FileContents.Append(String.Empty.ToString.PadLeft(6, "0"c))

            ' Field 3 - spaces
            _FileContents.Append(String.Empty.PadLeft(7, " "c))

            ' Field 4 - The date of the check in the form MMDDYY
            _FileContents.Append(_Check.DateWritten.ToString("MMddyy"))

            ' Field 5 - space after date
            _FileContents.Append(String.Empty.PadLeft(2, " "c))

            ' Field 6 - the amount in pennies with no decimal
            _FileContents.Append(_Check.WriteAmount.ToString.PadLeft(10, "0"c))

            ' Field 7 - the space between the amount and the check number
            _FileContents.Append(String.Empty.PadLeft(2, " "c))

            ' Field 8 - the check number
            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then ' this is an issuance record
                _FileContents.Append(_Check.CheckNumber.ToString().PadLeft(10, "0"c))
            Else ' This is a void
                Dim _TList As New TransactionList
                _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                _FileContents.Append(_TList(0).CheckNumber.ToString().PadLeft(10, "0"c))

            End If

            ' Field 9 - 14 spaces
            _FileContents.Append(String.Empty.PadLeft(14, " "c))

            ' Field 10 - 12 spaces
            _FileContents.Append(String.Empty.PadLeft(12, " "c))

            ' Field 11 - is void character
            If _Check.IsVoided OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                _FileContents.Append("V") ' The check is a void (or a reissue voiding the old check)
            Else
                _FileContents.Append(String.Empty.PadLeft(1, " "c)) ' The check is not a void
            End If

            _FileContents.Append(vbCrLf)

        End If


        ' We set the export flag at this point. But since we collect checks for the date range we're
        ' exporting, the export may have been broken into pieces. So not all of the checks in the 
        ' check list will necessarily be marked as exported.

        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region

End Class

''' <summary>
''' Writes a header line, one detail line per distinct check number, and a footer with the count and
''' total of the lines written.
''' </summary>
Public Class PositivePayWellsGarderio
    Inherits TFFileFromString
#Region "Class Variables"
    Dim TotalAmount As Long = 0
    Dim _Checks As TransactionList ' collection of checks to export
    Dim _Check As Transaction ' object to hold one check from the array for processing
    Dim _Entities As New FinancialEntityList
    Dim _Entity As FinancialEntity
    Dim _ExportedChecks As New ArrayList ' This records the check numbers we export to prevent duplicate records
#End Region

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

    Public Function Export()

        Try
            GlobalSettings.Database.JoinTransaction()

            ExportHeaderLine()

            For Each _Check In _Checks
                ExportCheckLine()
            Next

            ExportFooterLine()

            If GlobalSettings.UserOptions.PositivePayManualExport("") OrElse GlobalSettings.UserOptions.PositivePayExportFolder("") = String.Empty Then
                ExportFile(Nothing)
            Else
                ExportFileIfAllowSharedFolders(Nothing)
            End If
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("Wells Garderio Positive pay failure: " & ex.Message)
            LogToLog4Net("Wells Garderio Positive pay failure: " & ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw

        End Try

    End Function

    ''' <summary>
    ''' Return the imported file contents so that the format can be verified
    ''' </summary>
    ''' <param name="line"></param>
    ''' <param name="linenumber"></param>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        _FileContents.Append(line & vbCrLf)
    End Function

#Region "Export Functions"
    ''' <summary>
    ''' Header, detail and footer records are all 165 characters: 3+5+15+1+141 here,
    ''' 10+6+15+3+10+121 per check, and 1+14+7+3+13+127 in the footer.
    ''' </summary>
    Private Sub ExportHeaderLine()
        ' This is the header line for the file
        _FileContents.Append("*03") ' Cols 1-3, always *03
        Dim _BankID As String = GlobalSettings.UserOptions.PositivePayWellsGarderioBankID("")
        If _BankID.Length > 5 Then
            Throw New Exception("Wells Garderio Positive Pay Bank ID is too long. Max length 5 digits.")
        End If
        If Not IsNumeric(_BankID) Then
            Throw New Exception("Wells Garderio Positive Pay Bank ID must be a number.")
        End If
        ' IsNumeric is tested first so CInt cannot fail on text. Together these checks allow IDs
        ' from 1 to 99999, and any failure throws inside Export's Try before ExportFile runs.
        If CInt(_BankID) < 1 Then
            Throw New Exception("Wells Garderio Positive Pay Bank ID must be greater than zero. This must be set in the registry table.")
        End If

        _FileContents.Append(_BankID.PadLeft(5, "0"c)) ' Cols 4-8 are your wells Bank ID (obtained from Wells)
        ' The header always carries the trust fund account, while each detail line carries the
        ' account of its own check.
        _FileContents.Append(GlobalSettings.BankAccountTrustFund.AccountNumber.ToString.PadLeft(15, "0"c)) ' Cols 9-23 Your bank account number with Wells
        _FileContents.Append("0") ' Col 24 always 0
        _FileContents.Append(String.Empty.PadLeft(141)) ' Fill with spaces
        _FileContents.Append(vbCrLf)
    End Sub

    ''' <summary>
    ''' Unlike the header and detail lines, the footer is not followed by CRLF, so it is the last
    ''' text in the file.
    ''' </summary>
    Private Sub ExportFooterLine()
        ' This is the footer line with the total for the batch
        _FileContents.Append("&") ' Col 1 always &
        _FileContents.Append(String.Empty.PadLeft(14)) ' Cols 2-15 Empty spaces (the detail export file has a value here)
        ' The count covers every distinct check number written, voids included, while TotalAmount
        ' holds only non-void amounts. Example: checks of 1000 and 2500 plus a voided check of 400
        ' give a count of 0000003 and a total of 0000000003500.
        _FileContents.Append(_ExportedChecks.Count.ToString.PadLeft(7, "0"c)) ' Cols 16-22 Total count of checks
        _FileContents.Append(String.Empty.PadLeft(3)) ' Fill with spaces
        _FileContents.Append(TotalAmount.ToString.PadLeft(13, "0"c)) ' Cols 26-38 Total amount
        _FileContents.Append(String.Empty.PadLeft(127)) ' Fill with spaces
    End Sub

    Private Sub ExportCheckLine()
        Dim _CheckNumber As Integer = 0

        If _Check.Type = Transaction.TransactionType.CheckVoid Then

            Dim _TList As New TransactionList
            _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            _CheckNumber = _TList(0).CheckNumber ' This is a void, so lets give just once check for this number
        Else
            _CheckNumber = _Check.CheckNumber
        End If

        If Not _ExportedChecks.Contains(_CheckNumber) Then
            _ExportedChecks.Add(_CheckNumber)

            ' Field 1 - Check number
            Dim _PayableTo As String

            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then ' this is an issuance record
                _FileContents.Append(_Check.CheckNumber.ToString.PadLeft(10, "0"c))
                _PayableTo = _Check.PayableTo
            Else ' This is a void
                Dim _TList As New TransactionList
                _TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                _FileContents.Append(_TList(0).CheckNumber.ToString.PadLeft(10, "0"c))
                _PayableTo = _TList(0).PayableTo
            End If

            ' Field 2 - 7 The date the check was issued
            _FileContents.Append(_Check.DateWritten.ToString("MMddyy"))

            ' Field 3 - 15 Bank account
            _FileContents.Append(GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(15, "0"c))

            ' A check marked voided gets code 370 and a zero amount even when the record itself is
            ' an issue, and it adds nothing to TotalAmount.
            If _Check.IsVoided OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                ' Field 4 - 19 The transaction code for a void transaction
                _FileContents.Append("370")

                ' Field 5 - Amount of a void transaction 
                _FileContents.Append(String.Empty.PadLeft(10, "0"c))
            Else
                ' Field 4 - 19 The transaction code
                _FileContents.Append("320")

                ' Field 5 - 35 - Amount of the check (adds up for total at the end)
                _FileContents.Append(_Check.WriteAmount.ToString.PadLeft(10, "0"c))
                TotalAmount += _Check.WriteAmount
            End If

            ' Field 6 - Payable to name
            _FileContents.Append(_PayableTo.PadRight(120).Substring(0, 120).PadRight(121))

            _FileContents.Append(vbCrLf)

        End If


        ' We set the export flag at this point. But since we collect checks for the date range we're
        ' exporting, the export may have been broken into pieces. So not all of the checks in the 
        ' check list will necessarily be marked as exported.

        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate(Nothing)

    End Sub

#End Region

End Class
