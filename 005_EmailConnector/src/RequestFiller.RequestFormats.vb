' Names the positions of request tokens and implements several request handlers that read them,
' query the data layer and return results through SerializeBase64. A request arrives as a string
' array whose first four slots are the ones CommandPrefix names (Token, Destination, Source,
' Command); most of the per-request enums repeat those four and name the slots from index 4 on.
' The other enums hold result codes, filter choices or a field order. The two cash drawer handlers
' find a drawer by ATM code, sum denomination counts from loaded transaction details, and fill the
' one-table DataSet shape built by GetDataSetForATMDrawerCountTransactions. The remaining handlers
' return a user and groups DataSet, an entity list or dictionary, or a pipe-joined string of
' passcode options.
Imports libLockdown

Partial Public Class RequestFiller

    ''' <summary>
    ''' Slot indexes for a card charge request; the highest index is 7 (IsBondPayment), so a token
    ''' array for this request needs at least eight entries, and indexing past the end throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Enum ChargeResidentCardFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        PaymentTicket = 5
        Amount = 6
        IsBondPayment = 7
    End Enum

    Private Enum CreatePasswordFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        NewPassword = 5
    End Enum

    ''' <summary>
    ''' The first six slot numbers match CreatePasswordFormat, so the two layouts differ only by the
    ''' trailing OldPassword slot at index 6.
    ''' </summary>
    Private Enum CreatePasswordSecureFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        NewPassword = 5
        OldPassword = 6
    End Enum

    Private Enum DeleteItemFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        ProductCode = 5
    End Enum


    Private Enum GetActualBalanceFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetEnableCommissaryFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetPhoneTimeFee
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetTransactionsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        StartingTransaction = 5
    End Enum

    ''' <summary>
    ''' Same slots as GetTransactionsFormat with one extra flag, OnlyDebt, at index 6.
    ''' </summary>
    Private Enum GetTransactionsKioskFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        StartingTransaction = 5
        OnlyDebt = 6

    End Enum

    Private Enum GetResidentGuidFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetRegistrySettingFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        Key = 4
    End Enum

    Private Enum GetTodaysAccessFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
    End Enum

    Private Enum GetATMTransactionProcessingFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentId = 4
    End Enum

    Private Enum GetFacilityFunds
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
    End Enum

    Private Enum GetSpendableBalanceFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    ''' <summary>
    ''' This layout reserves index 5 as Result, so a request built to it carries six slots even
    ''' though only EntityID follows the prefix as input.
    ''' </summary>
    Private Enum GetHousingFeeTotalFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        EntityID = 4
        Result = 5
    End Enum

    Private Enum GetNoFeeDepositAmountFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Result = 5
    End Enum

    Private Enum GetDebtTotalFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Result = 5
    End Enum

    Private Enum GetEntitiesBelowMaxFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        Max = 4
    End Enum

    Private Enum GetClosedAccountIDsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ClosedWithDebt = 4
        ClosedFlagged = 5
    End Enum

    Private Enum GetMenuFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetMenuKioskFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetOrderExistsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetResidentPrivilegeLevelsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        EntityIDs = 4
    End Enum

    ''' <summary>
    ''' Slot 1 is spelled Destinaton here; its value is still 1, so indexing by it reads the same
    ''' slot that Destination reads in the other layouts.
    ''' </summary>
    Private Enum IsVisitorApprovedFormat
        Token = 0
        Destinaton = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        FirstName = 5
        LastName = 6
        Relationship = 7
        DateOfBirth = 8
        InquiryRequest = 9
    End Enum


    Private Enum LoginRequestFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Password = 5
        CardNumber = 6
        CardBalance = 7
    End Enum

    Private Enum OrderItemKioskFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        ProductCode = 5
        Qty = 6
    End Enum

    Private Enum OrderItemFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        ProductCode = 5
        Qty = 6
    End Enum

    Private Enum ProcessUncountedCashTransactionsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
    End Enum


    ''' <summary>
    ''' The whole deposit payload rides in the single Message slot at index 4; its inner fields
    ''' follow the order in RemoteBookingDepositParse.
    ''' </summary>
    Private Enum RemoteBookingDeposit
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        Message = 4
    End Enum

    ''' <summary>
    ''' No explicit values are given, so the fields number from 0 (EntityID) to 18 (ItemGuid) in
    ''' declaration order; CashDrawerID is 14 and sits between Qty100Cent (13) and Qty50Cent (15),
    ''' so moving or inserting a member shifts every later index.
    ''' </summary>
    Private Enum RemoteBookingDepositParse
        EntityID
        StationID
        Qty1
        Qty2
        Qty5
        Qty10
        Qty20
        Qty50
        Qty100
        Qty1Cent
        Qty5Cent
        Qty10Cent
        Qty25Cent
        Qty100Cent
        CashDrawerID
        Qty50Cent
        AddDate
        Processed
        ItemGuid
    End Enum

    Private Enum GetCurrentOrderFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetCurrentOrderKioskFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum OrderPhoneTime
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Amount = 5
    End Enum

    Private Enum OrderPhoneTimeExternal
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Amount = 5
        Guid = 6
    End Enum

    Private Enum LogCallFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        CallStart = 4
        CallEnd = 5
    End Enum

    ''' <summary>
    ''' Implicit values run from Failure = 0 to BadPassword = 4, so an Integer left at its default
    ''' of 0 reads as Failure.
    ''' </summary>
    Private Enum GetUpdatedResidentPINResponse
        Failure
        PasswordChanged
        PasswordCanBeChanged
        PasswordReset
        BadPassword
    End Enum


    Private Enum GetBalancesCommissaryKiosk
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetAccountInfoCommissaryKiosk
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        StartDate = 5
        EndDate = 6
    End Enum


    Private Enum GetDebtsCommissaryKiosk
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Private Enum GetTransactionsCommissaryKiosk
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        StartDate = 5
        EndDate = 6
    End Enum

    Private Enum GetRestrictionsCommissaryKiosk
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    ''' <summary>
    ''' Success = 0, Failure = 1, OldPasswordMismatch = 2; here Success is 0, while in
    ''' GetUpdatedResidentPINResponse the value 0 is Failure.
    ''' </summary>
    Private Enum CreatePasswordSecureResponse
        Success
        Failure
        OldPasswordMismatch
    End Enum

    Private Enum ConfirmEdovoTransactionFormat
        Token = 0
        Destinaton = 1
        Source = 2
        Command = 3
        TransactionID = 4
    End Enum

    Private Enum EmailConnectorFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        GUIDRef = 4
    End Enum

    ''' <summary>
    ''' Ten slots, 0 to 9: after the prefix come two closed-account switches, the ATM maximum
    ''' balance, and the name, ID and Soundex search terms.
    ''' </summary>
    Private Enum ProcessATMResidentSearchFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        LoadClosedWithDebt = 4
        LoadClosedFlagged = 5
        ATMMaxBalanceSetting = 6
        Name = 7
        ID = 8
        Soundex = 9
    End Enum


    Private Enum ProcessChangeResidentPINFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        NewPassword = 5
        JWT = 6
    End Enum

    Private Enum ProcessGetUpdatedResidentPINFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        JWT = 5
    End Enum

    ''' <summary>
    ''' ProcessLoadDrawerCountTransactions parses CountType and CountResponse as Int32;
    ''' CountResponse holds a money count ID or a stash group ID depending on CountType.
    ''' </summary>
    Private Enum ProcessLoadDrawerCountTransactionsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
        CountType = 5
        CountResponse = 6
    End Enum

    Private Enum ProcessSetCashDrawerCountRequestFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
        Value = 5
        UserID = 6
    End Enum

    Private Enum ProcessSetCashDrawerCountResponseFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
        Value = 5
        UserID = 6
    End Enum

    Private Enum ProcessGetCashDrawerCountRequestFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
    End Enum

    Private Enum ProcessGetCashDrawerCountResponseFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
    End Enum

    ''' <summary>
    ''' ProcessGetLockdownuser reads Username at 4 and Password at 5.
    ''' </summary>
    Private Enum ProcessGetLockdownUserFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        Username = 4
        Password = 5
    End Enum

    Private Enum ProcessPendingTransactionCountFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMCode = 4
    End Enum

    Private Enum GetVendLocationFormat
        Token = 0
        Destinaton = 1
        Source = 2
        Command = 3
        MachineGUID = 4
        ResidentGUID = 5
        ForceRefresh = 6
    End Enum

    ''' <summary>
    ''' Declared without an access modifier, which for a type nested in a class gives Public access,
    ''' so unlike the Private layouts above it is visible outside RequestFiller.
    ''' </summary>
    Enum ConfirmLoadCardEnum
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        TransGUID = 4
    End Enum

    Enum ResetCalbemexPINFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Enum CreateCreditsForOrderVerificationFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        InvoiceIDList = 4
        Order = 5

    End Enum

    Enum KioskOrderVerificationFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        InvoiceID = 5
        CreditRequests = 6
    End Enum

    Enum GetLockdownOrdersNeedingVerificationFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
    End Enum


    Enum GetKioskOrderForVerificationFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        InvoiceID = 5
    End Enum


    Enum GetBondTotals
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        BondAmounts = 5
    End Enum

    Enum PayResidentBonds
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Amount = 5
    End Enum

    Private Enum EmailBillFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        Amount = 5
        Comment = 6
        BillGuid = 7

    End Enum

    ''' <summary>
    ''' Success = 0 through SubscriptionAlreadyActive = 3; GoldPassBillResultCodes below shares the
    ''' first three values and has no fourth.
    ''' </summary>
    Enum EmailBillResultCodes
        Success
        Failure
        InsufficientBalance
        SubscriptionAlreadyActive
    End Enum

    Enum GoldPassBillFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        Amount = 5
        Comment = 6
        BillGuid = 7

    End Enum

    Enum GoldPassBillResultCodes
        Success
        Failure
        InsufficientBalance
    End Enum

    Enum GoldPassRefundFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        Amount = 5
        RefundGUID = 6
        BillGUID = 7
    End Enum

    Enum GetEmailBillFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        BillGUID = 4

    End Enum

    Enum CheckEmailRestrictionsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        OrderByPriority = 5

    End Enum

    Enum GetFacilityRestrictionsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so the value 0 has no name and CType(0, OrderTypeEnum).ToString gives
    ''' "0".
    ''' </summary>
    Public Enum OrderTypeEnum
        CommissaryPack = 1
        CollectCommissary = 2
        CommissaryPackCredit = 3
        CollectCommissaryCredit = 4
        CollectCommissaryPack = 5
    End Enum

    Public Enum GTLVACIPurchase
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4

    End Enum

    ''' <summary>
    ''' Eleven slots, 0 to 10; the three ID slots at 8, 9 and 10 follow the IsDebit flag at 7.
    ''' </summary>
    Public Enum CalrevelRealTimeBillFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        Amount = 5
        Comment = 6
        IsDebit = 7
        CalrevelTransactionID = 8
        InternalTransactionGUID = 9
        CalrevelReferenceID = 10
    End Enum

    Public Enum CalrevelRealTimeBillSuccessFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        TransactionGUID = 4
    End Enum

    ''' <summary>
    ''' Implicit values run from SUCCESS = 0 to TRANSACTION_DECLINED = 7.
    ''' </summary>
    Public Enum CalrevelRealTimeResultCodes
        SUCCESS
        SYSTEM_ERROR
        AUTHENTICATION_FAILED
        OFFENDER_NOT_FOUND
        PHOTO_NOT_FOUND
        TRANSACTION_NOT_FOUND
        INSUFFICIENT_FUNDS
        TRANSACTION_DECLINED
    End Enum

    ''' <summary>
    ''' Names the four leading slots that the request layouts in this class repeat at indexes 0 to
    ''' 3.
    ''' </summary>
    Public Enum CommandPrefix
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
    End Enum

    Public Enum GetFeeAmountFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Public Enum GetBasicInmateInformationFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

#Region "Secure Password"
    Public Enum CheckIndigentEmailsFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
    End Enum

    Public Enum GetAllActiveResidentBalancesFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
    End Enum

    ''' <summary>
    ''' All = 0, Allowance = 1, Family_Web_Packs = 2, Credits = 3; PostingsByInvoiceNumberFormat and
    ''' PostingsByGUIDListFormat each carry a slot named OrderFilterType at index 7.
    ''' </summary>
    Public Enum OrderFilterTypeEnum
        All
        Allowance
        Family_Web_Packs
        Credits
    End Enum

    Enum DebitTimeMaxReachedEnum
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Amount = 5
    End Enum

    Public Enum PostingsByInvoiceNumberFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        InvoiceNumber = 4
        StartDate = 5
        EndDate = 6
        OrderFilterType = 7
    End Enum

    ''' <summary>
    ''' Slot 5 is named OrderType, matching the OrderTypeEnum name, whose values start at 1.
    ''' </summary>
    Public Enum PostingByGUIDFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        PostingGUID = 4
        OrderType = 5
    End Enum

    Public Enum PostingsByGUIDListFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        GUIDList = 4
        StartDate = 5
        EndDate = 6
        OrderFilterType = 7
    End Enum

#End Region

    ''' <summary>
    ''' Sums every uncounted cash transaction on the drawer tied to the request's ATM code into one
    ''' row, so money that was never attached to a count is reported as a single total.
    ''' </summary>
    Private Function ProcessUncountedCashTransactions(ByVal sTokens As String()) As String
        'CREDEV-1886 - Need to handle entering balances found for older counts if another count has happened
        'in between reporting balance info in the old web UI.

        'So if a balance is reported on TodaysTransactions, but given to us by a customer, and we have now
        'enter their balance into the new app, we will check for missed balance info by seeing missing
        'fundamentalsource transactions for cash drawers maintained in Lockdown.

        Dim dsQueued As New DataSet

        Dim oCashDrawerList As New CashDrawerList
        ' The lookup can return several drawers; only the first, oCashDrawerList(0), is used
        ' below.
        oCashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByATMCode, sTokens(ProcessUncountedCashTransactionsFormat.ATMCode))

        If oCashDrawerList.Count > 0 Then
            Dim oMoneyCounts As New TransactionList
            oMoneyCounts.DBFind(True, TransactionList.DBFindEnum.UncountedCashByDrawer, oCashDrawerList(0).CashDrawerID)

            ' Details must be loaded before the loop because the loop reads the per-denomination
            ' Qty fields from each Detail.
            oMoneyCounts.LoadDetailList()

            Dim iQty1 As Integer = 0
            Dim iQty2 As Integer = 0
            Dim iQty5 As Integer = 0
            Dim iQty10 As Integer = 0
            Dim iQty20 As Integer = 0
            Dim iQty50 As Integer = 0
            Dim iQty100 As Integer = 0

            ' iTotal decides whether a row is emitted at all; iDummyId is never changed, so
            ' TransactionID is written as 0.
            Dim iTotal As Integer = 0
            Dim iDummyId As Integer = 0

            ' DatePosted gets this fixed date because the row combines several transactions and
            ' has no posting date of its own.
            Dim datDummy As New DateTime(1900, 1, 1)


            For Each oMoneyCount As Transaction In oMoneyCounts
                iQty1 += oMoneyCount.Detail.Qty1
                iQty2 += oMoneyCount.Detail.Qty2
                iQty5 += oMoneyCount.Detail.Qty5
                iQty10 += oMoneyCount.Detail.Qty10
                iQty20 += oMoneyCount.Detail.Qty20
                iQty50 += oMoneyCount.Detail.Qty50
                iQty100 += oMoneyCount.Detail.Qty100

                iTotal += oMoneyCount.ClrAmount
            Next

            ' Only a positive total adds a row; with no transactions, or a total of zero or less,
            ' dsQueued stays the DataSet from its declaration, which has no tables. Example: two
            ' uncounted transactions with ClrAmount 40 and 60 and Qty20 of 2 and 3 give one row
            ' with ClrAmount 100 and Qty20 5.
            If iTotal > 0 Then
                ' Replaces the empty set with the shared shape so that the named columns written
                ' below exist; assigning to a column missing from the table throws
                ' ArgumentException.
                dsQueued = GetDataSetForATMDrawerCountTransactions()
                Dim dr As DataRow = dsQueued.Tables("Transactions").NewRow
                dr("TransactionID") = iDummyId
                dr("ClrAmount") = iTotal
                dr("DatePosted") = datDummy
                dr("Qty1") = iQty1
                dr("Qty2") = iQty2
                dr("Qty5") = iQty5
                dr("Qty10") = iQty10
                dr("Qty20") = iQty20
                dr("Qty50") = iQty50
                dr("Qty100") = iQty100
                dsQueued.Tables("Transactions").Rows.Add(dr)
            End If

        End If

        ' When no drawer matches, the serialized set has no Transactions table, unlike
        ' ProcessLoadDrawerCountTransactions, which builds that table before its lookup.
        Return SerializeBase64(dsQueued)

    End Function

    ''' <summary>
    ''' Builds the single Transactions table used by both drawer handlers. The columns are created
    ''' without a DataType, so they default to String and every number or date assigned to them is
    ''' stored as text.
    ''' </summary>
    Private Function GetDataSetForATMDrawerCountTransactions() As DataSet
        Dim ds As New DataSet

        ds.Tables.Add(New DataTable("Transactions"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("TransactionID"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("ClrAmount"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("DatePosted"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty1"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty2"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty5"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty10"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty20"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty50"))
        ds.Tables("Transactions").Columns.Add(New DataColumn("Qty100"))

        Return ds
    End Function

    ''' <summary>
    ''' Reports one totals row for a given money count or stash on the drawer tied to the ATM code.
    ''' The returned set always has the Transactions table, with no rows when no drawer matches.
    ''' </summary>
    Private Function ProcessLoadDrawerCountTransactions(ByVal sTokens As String()) As String


        Dim dsTransactions As DataSet = GetDataSetForATMDrawerCountTransactions()

        Dim oCashDrawerList As New CashDrawerList
        oCashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByATMCode, sTokens(ProcessLoadDrawerCountTransactionsFormat.ATMCode))

        If oCashDrawerList.Count > 0 Then

            ' The CountType token is converted to Int32 and then to the enum; non-numeric text
            ' throws InvalidCastException, and a number with no named member falls through to Case
            ' Else.
            Dim eCountType As Transaction.TransactionCountTypes = CType(sTokens(ProcessLoadDrawerCountTransactionsFormat.CountType), Int32)
            Dim iCountResponse As Integer = CType(sTokens(ProcessLoadDrawerCountTransactionsFormat.CountResponse), Int32)
            Dim oCountTransactions As New TransactionList

            ' The row is created before the Select so that each branch can set its own DatePosted;
            ' it is added to the table only after the totals are filled.
            Dim dr As DataRow = dsTransactions.Tables("Transactions").NewRow

            Select Case eCountType
                Case Transaction.TransactionCountTypes.Count
                    Dim toList As New TransactionList
                    ' Confirms the count exists and takes its DateCleared as the row date; a
                    ' missing ID raises an exception instead of returning an empty row.
                    toList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, iCountResponse)
                    If toList.Count < 1 Then Throw New Exception("Money Count with ID " & iCountResponse & " not found")
                    dr("DatePosted") = toList(0).DateCleared
                    oCountTransactions.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, iCountResponse)
                Case Transaction.TransactionCountTypes.Stash
                    Dim tgList As New TransactionGroupList
                    ' For a stash, the row date comes from the transaction group's DateCreated.
                    tgList.DBFind(TransactionGroupList.DBFindEnum.ByTransactionGroupID, iCountResponse)
                    If tgList.Count < 1 Then Throw New Exception("Stash with ID " & iCountResponse & " not found")
                    dr("DatePosted") = tgList(0).DateCreated
                    ' Stash transactions use the same ByMoneyCountID lookup as counts, but with
                    ' the ID negated: stash 42 reads transactions with money count ID -42, while
                    ' count 42 reads those with 42.
                    oCountTransactions.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, iCountResponse * -1)
                Case Else
                    ' Any other count type throws NotImplementedException carrying the type's
                    ' name.
                    Throw New NotImplementedException(eCountType.ToString)
            End Select

            ' Details are loaded before summing because the loop reads the Qty fields from each
            ' Detail.
            oCountTransactions.LoadDetailList()

            ' TransactionID echoes the requested ID as given, positive in both branches, even
            ' though stash transactions were looked up with the negated value.
            dr("TransactionID") = iCountResponse

            ' These totals are Long, while ProcessUncountedCashTransactions sums into Integer.
            Dim iTotal As Long = 0
            Dim iQty1 As Long = 0
            Dim iQty2 As Long = 0
            Dim iQty5 As Long = 0
            Dim iQty10 As Long = 0
            Dim iQty20 As Long = 0
            Dim iQty50 As Long = 0
            Dim iQty100 As Long = 0

            For Each oMoneyCount As Transaction In oCountTransactions
                iTotal += oMoneyCount.ClrAmount
                iQty1 += oMoneyCount.Detail.Qty1
                iQty2 += oMoneyCount.Detail.Qty2
                iQty5 += oMoneyCount.Detail.Qty5
                iQty10 += oMoneyCount.Detail.Qty10
                iQty20 += oMoneyCount.Detail.Qty20
                iQty50 += oMoneyCount.Detail.Qty50
                iQty100 += oMoneyCount.Detail.Qty100
            Next
            ' When no transactions match, the row is still added, with zero totals and the date
            ' found by the lookup above.
            dr("ClrAmount") = iTotal
            dr("Qty1") = iQty1
            dr("Qty2") = iQty2
            dr("Qty5") = iQty5
            dr("Qty10") = iQty10
            dr("Qty20") = iQty20
            dr("Qty50") = iQty50
            dr("Qty100") = iQty100

            dsTransactions.Tables("Transactions").Rows.Add(dr)

        End If

        Return SerializeBase64(dsTransactions)

    End Function

    ''' <summary>
    ''' Returns User and Groups tables when the ATM login name is found and the password matches;
    ''' every other outcome serializes a DataSet with no tables.
    ''' </summary>
    Private Function ProcessGetLockdownuser(ByVal sTokens As String()) As String

        'CREDEV-1682
        Dim sUsername As String = sTokens(ProcessGetLockdownUserFormat.Username)
        ' Only the password is trimmed and upper-cased below, so " abc " and "ABC" are checked
        ' alike; the username goes to the lookup unchanged.
        Dim sPassword As String = sTokens(ProcessGetLockdownUserFormat.Password)

        Dim dsUser As New DataSet

        Dim oUserList As New UserList
        oUserList.DBFind(UserList.DBFindEnum.ATMLogin, sUsername)

        ' Only the first user returned by the ATMLogin lookup is checked.
        If oUserList.Count > 0 Then
            Dim oUser As User
            oUser = oUserList(0)

            If Not oUser Is Nothing Then
                If oUser.IsPasswordMatch(sPassword.Trim.ToUpper) Then

                    'found a matching user...
                    dsUser.Tables.Add(New DataTable("User"))
                    ' The Groups table is created even when no groups are found, so a successful
                    ' login always yields both tables, though Groups may hold no rows.
                    dsUser.Tables.Add(New DataTable("Groups"))

                    dsUser.Tables("User").Columns.Add(New DataColumn("ID"))
                    dsUser.Tables("User").Columns.Add(New DataColumn("SecToken1"))
                    dsUser.Tables("User").Columns.Add(New DataColumn("SecToken2"))

                    dsUser.Tables("Groups").Columns.Add(New DataColumn("GroupID"))
                    dsUser.Tables("Groups").Columns.Add(New DataColumn("SecToken1"))
                    dsUser.Tables("Groups").Columns.Add(New DataColumn("SecToken2"))

                    ' The User table holds exactly one row: the matched user's ID and its two
                    ' security tokens.
                    Dim drowUser As DataRow = dsUser.Tables("User").NewRow
                    drowUser("ID") = oUser.UserID
                    drowUser("SecToken1") = oUser.SecurityToken1
                    drowUser("SecToken2") = oUser.SecurityToken2
                    dsUser.Tables("User").Rows.Add(drowUser)

                    Dim oUserList2 As New UserList
                    ' Each record returned by the ActiveGroupsAssignedToUser lookup supplies one Groups row, with
                    ' its UserID stored as GroupID.
                    oUserList2.DBFind(UserList.DBFindEnum.ActiveGroupsAssignedToUser, oUser.UserID)

                    Dim drowGroup As DataRow
                    For Each oUserGroup As User In oUserList2
                        drowGroup = dsUser.Tables("Groups").NewRow
                        drowGroup("GroupID") = oUserGroup.UserID
                        drowGroup("SecToken1") = oUserGroup.SecurityToken1
                        drowGroup("SecToken2") = oUserGroup.SecurityToken2
                        dsUser.Tables("Groups").Rows.Add(drowGroup)
                    Next

                Else
                    'pasword mismatch
                    dsUser = New DataSet
                End If
            Else
                'user is nothing
                dsUser = New DataSet
            End If

        Else
            'no matching users

        End If

        ' A password mismatch, a null user and an unknown username all serialize to the same empty
        ' DataSet.
        Return SerializeBase64(dsUser)

    End Function

    ''' <summary>
    ''' Returns EntityID mapped to privilege level as a serialized dictionary. The EntityIDs token
    ''' is passed whole to the EntityIDList lookup. When nothing matches, the dictionary is empty.
    ''' </summary>
    Private Function ProcessGetResidentPrivilegeLevels(ByVal sTokens As String()) As String

        Dim list As New FinancialEntityList
        list.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, sTokens(GetResidentPrivilegeLevelsFormat.EntityIDs))

        Dim out As New Dictionary(Of String, String)

        For Each entity As FinancialEntity In list
            ' A repeated EntityID keeps its first privilege level; later duplicates are skipped
            ' rather than letting Dictionary.Add throw ArgumentException.
            If Not out.ContainsKey(entity.EntityID) Then
                out.Add(entity.EntityID, CType(entity.PrivilegeLevel, String))
            End If
        Next

        Return SerializeBase64(out)

    End Function

    ''' <summary>
    ''' Returns the EntityIDs of residents whose balance is below a threshold sent in hundredths,
    ''' serialized as a list of strings.
    ''' </summary>
    Private Function ProcessGetEntitiesBelowMax(ByVal sTokens As String()) As String

        Dim list As New FinancialEntityList
        ' The Max token is divided by 100, so "2500" queries balances below 25; CDbl parses using
        ' the current culture and throws InvalidCastException on non-numeric text.
        list.DBFind(True, FinancialEntityList.DBFindEnum.ResidentsWithBalanceBelow, (CDbl(sTokens(GetEntitiesBelowMaxFormat.Max)) / 100))

        ' When nothing matches, an empty list is serialized.
        Dim out As New List(Of String)

        For Each entity As FinancialEntity In list
            out.Add(entity.EntityID)
        Next

        Return SerializeBase64(out)

    End Function

    ''' <summary>
    ''' The request tokens are not read here; the restriction ID used for the lookup comes from
    ''' GlobalSettings.UserOptions.ATMFlagRestrictionID.
    ''' </summary>
    Private Function ProcessGetFlaggedResidents(ByVal sTokens As String()) As String

        Dim list As New FinancialEntityList
        list.DBFind(False, FinancialEntityList.DBFindEnum.WithRestrictionIDManAssigned, GlobalSettings.UserOptions.ATMFlagRestrictionID)

        Dim out As New List(Of String)

        For Each entity As FinancialEntity In list
            out.Add(entity.EntityID)
        Next

        Return SerializeBase64(out)

    End Function

    ''' <summary>
    ''' Null or empty input becomes 0; whitespace or other non-numeric text still throws
    ''' FormatException, and values outside the Int32 range throw OverflowException.
    ''' </summary>
    Private Function ConvertToInteger(ByVal value As String) As Integer

        If String.IsNullOrEmpty(value) Then value = "0"  'bug fix 20221216
        Return Convert.ToInt32(value)

    End Function

    ''' <summary>
    ''' Returns five fields joined by | in this fixed order: canChange, PasscodeLength,
    ''' MinimumPasscode, RequireSecurePasscode, resetCalbemexPin. Booleans print as True or False,
    ''' for example True|6|4|False|True. Readers split the string by position, so the order must not
    ''' change.
    ''' </summary>
    Private Function ProcessGetResidentPinOptions(ByVal sTokens As String()) As String

        ' TrimEnd below converts delim with CChar, which keeps only its first character, so the
        ' delimiter has to stay one character long.
        Dim delim As String = "|"
        Dim sb As New Text.StringBuilder

        'can they change it at all?
        Dim canChange As Boolean = True
        ' Both flags keep these defaults, canChange True and resetCalbemexPin False, unless a
        ' branch below changes them.
        Dim resetCalbemexPin As Boolean = False

        ' When residents may not change passcodes, the interface settings below are ignored and
        ' resetCalbemexPin stays False.
        If GlobalSettings.UserOptions.PhoneAllowResidentsChangePasscode = False Then
            canChange = False
        Else
            'if they have Calbemex set on the web UI Do Not Reset Pin then maybe they can't reset

            If GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled OrElse GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                ' With Calbemex enabled, changing is allowed only when the PIN reset option is on,
                ' and in that case the Calbemex PIN is flagged for reset as well.
                If GlobalSettings.UserOptions.PhoneCalbemexPINResetOption Then
                    resetCalbemexPin = True
                    canChange = True
                Else
                    canChange = False
                End If
            ElseIf GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled Then
                ' Under this interface, changing is blocked only when the PIN source flag is True;
                ' otherwise canChange keeps its default True and resetCalbemexPin stays False,
                ' giving for example True|6|4|False|False.
                If GlobalSettings.UserOptions.GTLVACIGetPinsFromDRABEVO = True Then
                    canChange = False
                End If
            End If

        End If


        ' Each field is written with a trailing delim, and a Boolean formats as "True" or "False".
        sb.Append(String.Format("{0}{1}", canChange, delim))
        sb.Append(String.Format("{0}{1}", GlobalSettings.UserOptions.PasscodeLength, delim))
        sb.Append(String.Format("{0}{1}", GlobalSettings.UserOptions.MinimumPasscode, delim))
        sb.Append(String.Format("{0}{1}", GlobalSettings.UserOptions.RequireSecurePasscode, delim))
        sb.Append(String.Format("{0}{1}", resetCalbemexPin, delim))

        ' Only the pipe after the last field is removed: that field is a Boolean and is never
        ' empty, so TrimEnd cannot cut into data, and "True|6|4|False|False|" becomes
        ' "True|6|4|False|False".
        Return sb.ToString.TrimEnd(CChar(delim))

    End Function

End Class
