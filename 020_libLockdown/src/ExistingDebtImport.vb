''' <summary>
''' Reconciles each resident's debt to one site fund against a semicolon-separated file of balances,
''' billing, crediting or reporting the differences. BeforeImport must run first: it claims the
''' global account cache, loads the residents and the fund's bill and payment transactions, creates
''' the combo transaction that every bill and credit joins, and stamps the two report file names.
''' ProcessImportLine handles each data row and records every resident it sees. AfterImport saves
''' the account cache, writes the lower and higher debt reports, and voids the active fund bills of
''' residents with a positive balance who were not seen in the file.
''' </summary>
Public Class ExistingDebtImport
    Inherits libLockdown.TFFileFromString
    Private Enum ExistingDebtFormat
        ID
        OffenderID
        OIDD
        Income
        Outcome
        Balance
        FirstName
        MiddleName
        LastName
        DOB
    End Enum
    Private Structure ExistingDebtLine
        Public OffenderID As String
        Public FileDebt As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public DOB As Date
    End Structure


    ''' <summary>
    ''' Report rows for residents whose balance exceeds the file amount and could not be credited
    ''' automatically; written out in AfterImport.
    ''' </summary>
    Dim _LowerDebts As New System.Text.StringBuilder
    ''' <summary>
    ''' Report rows for residents whose file amount exceeds the balance and who already have active
    ''' payments, so no bill was added.
    ''' </summary>
    Dim _HigherDebts As New System.Text.StringBuilder
    Dim AccountCache As AccountList
    Dim _Residents As New FinancialEntityList
    Dim _OWeToFund As FinancialEntity
    Dim Combo As New Transaction
    Dim _PaymentTransactions As New TransactionList
    Dim _BillTransactions As New TransactionList
    Dim _LowerDebtsFileName As String
    Dim _HigherDebtsFileName As String
    ''' <summary>
    ''' Resident ID strings seen on rows with a positive file debt; any resident missing here has
    ''' their fund bills voided in AfterImport.
    ''' </summary>
    Dim _FoundResidents As New ArrayList
    ''' <summary>
    ''' Must be set before importing, because BeforeImport looks up the fund by this name and
    ''' dereferences the result.
    ''' </summary>
    Public _FundNAme As String
    Protected Overrides Function BeforeImport() As String
        ' Throws if another holder already set the global cache, so only one import holds it at a
        ' time; AfterImport clears it again.
        If GlobalSettings.AccountCache Is Nothing Then
            AccountCache = New AccountList()
            AccountCache.DBFind(True, AccountList.DBFindEnum.All)
            GlobalSettings.AccountCache = AccountCache
        Else
            Throw New System.Exception("AccountCache concurrency error!")
        End If
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        _OWeToFund = GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, _FundNAme)
        ' Loaded once here and narrowed to one resident with ActivateFilter per row, so no query
        ' runs for each line.
        _PaymentTransactions.DBFind(True, TransactionList.DBFindEnum.BillPaymentsAndVoidsInvolvingEntityID, _OWeToFund.EntityID)
        _BillTransactions.DBFind(True, TransactionList.DBFindEnum.BillsAndBillVoidsInvolvingEntityID, _OWeToFund.EntityID)
        ' A single combo transaction is saved up front so every bill and credit made during the
        ' import is grouped under it.
        Combo.DatePosted = Date.Now
        Combo.DateWritten = Date.Now
        Combo.CommentOrig = "Debt Billing"
        Combo.Type = Transaction.TransactionType.ComboTransaction
        Combo.ComboType = Transaction.ComboTypeEnum.DebtTransferCombo
        Combo.PrimaryEntityID = _OWeToFund.EntityID
        Combo.DBNew()
        ' Both names share one timestamp format, for example "LowerDebtAmounts01312024153000.txt",
        ' so each run writes new files in the shared folder.
        _LowerDebtsFileName = System.IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, "LowerDebtAmounts" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")
        _HigherDebtsFileName = System.IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, "HigherDebtAmounts" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")

    End Function
    Protected Overrides Function AfterImport() As String
        ' The cache is released before saving; DBSaveReload is turned off so the update does not
        ' reload the accounts afterwards.
        GlobalSettings.AccountCache = Nothing
        AccountCache.DBSaveReload = False
        AccountCache.DBUpdate()
        ' ExportFile writes the current _FileName and _FileContents, so these are swapped to each
        ' report in turn before each call.
        Me._FileName = _LowerDebtsFileName
        Me._FileContents = _LowerDebts
        ExportFile(Nothing)
        Me._FileName = _HigherDebtsFileName
        Me._FileContents = _HigherDebts
        ExportFile(Nothing)
        Dim TL As TransactionList
        ' Residents with no positive file debt never reach _FoundResidents, so anyone with a
        ' remaining positive balance here has every active fund bill voided.
        For Each FE As FinancialEntity In _Residents
            If Not _FoundResidents.Contains(FE.ResidentIDString) Then
                If FE.GetDebtAccount(_OWeToFund).Balance > 0 Then
                    TL = New TransactionList
                    TL.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPrimaryAndSecEntities, FE.EntityID, _OWeToFund.EntityID, Nothing)
                    For Each bl As Transaction In TL
                        bl.Void(Nothing, "Automatic Debt Void based on TAG Import", False, DateNow, DateNow, , , Nothing)
                    Next
                End If
            End If
        Next
    End Function
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim DebtLine As ExistingDebtLine
        If LineNumber > 1 Then
            DebtLine = ParseExistingDebtLine(Line)
            ' Rows with a zero file debt are ignored entirely, and those residents are then
            ' treated as debt-free in AfterImport.
            If DebtLine.FileDebt > 0 Then
                Dim Resident As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, DebtLine.OffenderID.Trim)
                If Resident Is Nothing Then
                    ' An unknown offender ID gets a new resident, with placeholder names when the
                    ' file leaves them blank.
                    Resident = _Residents.NewEntity
                    Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Resident.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel()
                    Resident.FirstName = DebtLine.FirstName
                    Resident.MiddleName = DebtLine.MiddleName
                    Resident.LastName = DebtLine.LastName
                    Resident.Birthday = DebtLine.DOB
                    Resident.ResidentIDString = DebtLine.OffenderID
                    If Resident.LastName.Trim.Length = 0 Then Resident.LastName = "NOLASTNAME"
                    If Resident.FirstName.Trim.Length = 0 Then Resident.FirstName = "NOFIRSTNAME"
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "Added for Debt Import", False, Date.Now, Date.Now, "", 0, 0, False)
                End If
                Dim i As Integer = 0
                ' The current debt balance, in the same hundredths units as FileDebt.
                i = Resident.GetDebtAccount(_OWeToFund).Balance()
                ' Narrows the payment list to this resident's unvoided payments, which the
                ' new-debt test below relies on.
                _PaymentTransactions.ActivateFilter("IsVoided=0 and (PrimaryEntityID = " & Resident.EntityID & ")")
                _FoundResidents.Add(Resident.ResidentIDString)
                ' Example: balance 500 and file 300 goes to AddLowerResidentDebt; balance 0 and
                ' file 1234 with no active payments bills 1234 as new debt; balance 200 and file
                ' 500 goes to AddHigherResidentDebt; equal amounts change nothing.
                If i > DebtLine.FileDebt Then
                    AddLowerResidentDebt(Resident, DebtLine.FileDebt)
                ElseIf i < DebtLine.FileDebt Then
                    ' it's higher in lockdown than it is in the file. 
                    'It is possible that he made a payment that was not forwarded via EZMar
                    If i = 0 AndAlso DebtLine.FileDebt > 0 AndAlso _PaymentTransactions.Count() = 0 Then
                        AddNewDebt(Resident, DebtLine.FileDebt)
                    Else
                        AddHigherResidentDebt(Resident, DebtLine.FileDebt)
                    End If

                End If
            End If


        End If

    End Function


    Private Function ParseExistingDebtLine(ByVal Line As String) As ExistingDebtLine
        Dim LineSplit() As String
        Dim DebtLine As ExistingDebtLine

        ' Fields are read by the enum's positions, so a row needs at least ten semicolon-separated
        ' fields or indexing throws.
        LineSplit = Line.Split(CChar(";"))
        Try
            ' A missing or differently formatted birth date falls back to 1/1/1900 instead of
            ' failing the row.
            DebtLine.DOB = Date.ParseExact(LineSplit(ExistingDebtFormat.DOB), "M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As System.Exception
            DebtLine.DOB = #1/1/1900#
        End Try
        DebtLine.FirstName = LineSplit(ExistingDebtFormat.FirstName).Trim
        DebtLine.LastName = LineSplit(ExistingDebtFormat.LastName).Trim
        DebtLine.MiddleName = LineSplit(ExistingDebtFormat.MiddleName).Trim
        ' The resident ID comes from the OIDD column, not the OffenderID column.
        DebtLine.OffenderID = LineSplit(ExistingDebtFormat.OIDD).Trim
        If LineSplit(ExistingDebtFormat.Balance).Trim.Length > 0 Then
            ' Dollars become hundredths with the sign dropped: "$12.34" gives "1234" and "-5.00"
            ' gives "500"; a blank field gives "0".
            DebtLine.FileDebt = CStr(CInt(Math.Abs(CDbl(LineSplit(ExistingDebtFormat.Balance).Trim.Replace("$", "")) * 100)))
        Else
            DebtLine.FileDebt = CStr(0)
        End If
        ParseExistingDebtLine = DebtLine


    End Function
    ''' <summary>
    ''' Without active payments, bills only the difference; example: balance 200 and file 500 bills
    ''' 300 under the combo. With payments, the row goes to the higher report.
    ''' </summary>
    Private Function AddHigherResidentDebt(ByVal Resident As FinancialEntity, ByVal FileDebt As Integer)
        _PaymentTransactions.ActivateFilter("IsVoided=0 and (PrimaryEntityID = " & Resident.EntityID & ")")
        If _PaymentTransactions.Count() = 0 Then
            Resident.BillInternal(Combo, _OWeToFund, FileDebt - Resident.GetDebtAccount(_OWeToFund).Balance, "Imported debt addition from TAG", Transaction.BillTypeEnum.SalesFees)
        Else
            ' Row layout: ID; first; middle; last; current balance; file amount; balance minus
            ' file amount.
            _HigherDebts.Append(Resident.ResidentIDString & ";")
            _HigherDebts.Append(Resident.FirstName & ";")
            _HigherDebts.Append(Resident.MiddleName & ";")
            _HigherDebts.Append(Resident.LastName & ";")
            _HigherDebts.Append(MoneyFormatShort(Resident.GetDebtAccount(_OWeToFund).Balance) & ";")
            _HigherDebts.Append(MoneyFormatShort(FileDebt) & ";")
            _HigherDebts.Append(MoneyFormatShort(Resident.GetDebtAccount(_OWeToFund).Balance - FileDebt))
            _HigherDebts.Append(ControlChars.NewLine)
        End If

    End Function
    ''' <summary>
    ''' Without active payments, credits the gap against the first active bill whose unpaid part can
    ''' absorb it; otherwise, or when no bill is big enough, writes a lower report row.
    ''' </summary>
    Private Function AddLowerResidentDebt(ByVal Resident As FinancialEntity, ByVal FileDebt As Integer)
        _PaymentTransactions.ActivateFilter("IsVoided=0 and (PrimaryEntityID = " & Resident.EntityID & ")")
        Dim Voided As Boolean = False
        If _PaymentTransactions.Count() = 0 Then
            Dim BillList As TransactionList = New TransactionList
            BillList.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPrimaryAndSecEntities, Resident.EntityID, _OWeToFund.EntityID, Nothing)
            For Each Bill As Transaction In BillList
                If Not Voided Then
                    ' Example: balance 500 and file 300 give a gap of 200, so a bill with 250
                    ' written and 0 cleared takes a 200 credit; the flag then stops further bills.
                    If Bill.WriteAmount - Bill.ClrAmount >= Math.Abs(FileDebt - Resident.GetDebtAccount(_OWeToFund).Balance) Then
                        Voided = True
                        Bill.BillCredit(Bill, Combo, Math.Abs(FileDebt - Resident.GetDebtAccount(_OWeToFund).Balance), 0, "Automatic TAG Debt Reduction")
                    End If
                End If

            Next
        End If
        If Voided = False Then
            _LowerDebts.Append(Resident.ResidentIDString & ";")
            _LowerDebts.Append(Resident.FirstName & ";")
            _LowerDebts.Append(Resident.MiddleName & ";")
            _LowerDebts.Append(Resident.LastName & ";")
            _LowerDebts.Append(MoneyFormatShort(Resident.GetDebtAccount(_OWeToFund).Balance) & ";")
            _LowerDebts.Append(MoneyFormatShort(FileDebt) & ";")
            _LowerDebts.Append(MoneyFormatShort(Resident.GetDebtAccount(_OWeToFund).Balance - FileDebt))
            _LowerDebts.Append(ControlChars.NewLine)
        End If
    End Function
    ''' <summary>
    ''' Bills the full file amount, used when the resident had a zero balance and no active
    ''' payments.
    ''' </summary>
    Private Function AddNewDebt(ByVal Resident As FinancialEntity, ByVal FileDebt As Integer)
        Resident.BillInternal(Combo, _OWeToFund, FileDebt, "Imported debt from TAG", Transaction.BillTypeEnum.SalesFees)
    End Function
End Class
