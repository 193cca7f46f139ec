Imports System.Data.SqlClient

Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Every member has an explicit value, so adding or reordering members never shifts existing
    ''' numbers. Most action kinds are paired with a "Void" member whose value is one higher, for
    ''' example PurchaseOrder 43 and PurchaseOrderVoid 44.
    ''' </summary>
    Public Enum TransactionType
        CustomerInsertNew = 1
        CustomerInfoEdit = 2 'need to capture customername changes for auditing
        CustomerActiveToggle = 3 'need to capture status change (setactive function)
        CustomerNoteAdd = 4
        EmployeeInsertNew = 5
        EmployeeInfoEdit = 6
        EmployeeActiveToggle = 7
        EmployeeCreditAddLimit = 8
        EmployeeCreditAddBalance = 9
        EmployeeDebitAddBalance = 10
        EmployeeUpdateCredLimit = 11
        EmployeeUpdateCredBalance = 12
        EmployeeUpdateDebBalance = 13
        EmployeeLockToggle = 14
        EmployeeSetLockEndDate = 15
        EmployeeCreditHisSaleAdd = 16
        EmployeeCreditHisSaleVoid = 17
        EmployeeDebitHisSaleAdd = 18
        EmployeeDebitHisSaleVoid = 19
        EmployeeCreditOverrideLimit = 20
        EmployeeNoteAdd = 21
        EmployeeHumanResAdd = 22
        VendorInsertNew = 23
        VendorInfoEdit = 24
        VendorActiveToggle = 25
        VendorNoteAdd = 26
        InventoryItemNew = 27
        InventoryItemEdit = 28
        InventoryItemLineItemToggle = 29
        InventoryItemNudge = 30
        InventoryItemNoteAdd = 31
        InventoryItemKitBuild = 32
        InventoryItemKitItemAdd = 33
        InventoryItemKitItemRemove = 34
        InventoryItemPricePointEdit = 35
        InventoryItemNewBarCode = 36
        InventorySaleItem = 37
        InventorySaleItemVoid = 38
        InventoryAdjust = 39
        InventoryAdjustVoid = 40
        InventoryAdjustItem = 41
        InventoryAdjustItemVoid = 42
        PurchaseOrder = 43
        PurchaseOrderVoid = 44
        PurchaseOrderItem = 45
        PurchaseOrderItemVoid = 46
        POReceipt = 47
        POReceiptVoid = 48
        POReceiptItem = 49
        POReceiptItemVoid = 50
        InventoryReceiptItem = 51
        InventoryReceiptItemVoid = 52
        PurchaseOrderCancel = 53
        PurchaseOrderCancelVoid = 54
        PurchaseOrderCancelItem = 55
        PurchaseOrderCancelItemVoid = 56
        InventoryItemLink = 57
        InventoryItemUnLink = 58
        CustomerInvoice = 59
        CustomerInvoiceVoid = 60
        InventoryTransferLocation = 61
        InventoryBackorder = 62
        InventoryBackorderVoid = 63
        InventoryBackorderItem = 64
        InventoryBackorderItemVoid = 65
        InventoryBackorderFill = 66
        InventoryBackorderFillVoid = 67
        InventoryBackorderFillItem = 68
        InventoryBackorderFillItemVoid = 69
        InventoryKitBuild = 70
        InventoryKitBuildVoid = 71
        InventoryAdjustKitItem = 72
        InventoryAdjustKitItemVoid = 73
        EmployeeAddDebitWithoutLimitAdjustment = 74
        EmployeeAddDebitWithoutLimitAdjustmentVoid = 75
        EmployeeResetHistoryDateTime = 76
        EmployeeResetHistoryDateTimeVoid = 77
        GiftCardInsertNew = 78
        GiftCardInfoEdit = 79
        GiftCardActivate = 80
        GiftCardSaleWithShare_A = 81
        GiftCardSaleWithShare_AVoid = 82
        GiftCardSaleWithShare_B = 83
        GiftCardSaleWithShare_BVoid = 84
        GiftCardEmployeeDebit = 85
        GiftCardEmployeeDebitVoid = 86
        GiftCardEmployeeCredit = 87
        GiftCardEmployeeCreditVoid = 88
        GiftCardRedeemDiscrepancy = 89
        GiftCardRedeemDiscrepancyVoid = 90
        GiftCardPendingCredit = 91
        GiftCardPendingCreditVoid = 92
        InventoryBackorderFillBuildKitItem = 93
        InventoryBackorderFillBuildKitItemVoid = 94
        CashDrawerClose = 95
        CashDrawerCloseVoid = 96
        CashDrawerPrintCloseSlipOverrideClosingBalance = 97
        CashDrawerPrintCloseSlipOverrideClosingBalanceVoid = 98
        ''' <summary>
        ''' CustomerImportFromFile, PurgeData and UserLogin have no Void partner, unlike most kinds
        ''' around them.
        ''' </summary>
        CustomerImportFromFile = 99
        InventoryItemUpdateCurrentCostFromReceipts = 100
        InventoryItemUpdateCurrentCostFromReceiptsVoid = 101
        PurgeData = 102
        UserLogin = 103
        CustomerInvoicePayment = 104
        CustomerInvoicePaymentVoid = 105
        CustomerInvoiceDebitPayment = 106
        CustomerInvoiceDebitPaymentVoid = 107
        InventoryAdjustKitItemNew = 108
        InventoryAdjustKitItemNewVoid = 109
        CustomerAutoPayment = 110
        CustomerAutoPaymentVoid = 111
        GiftCardAbandon = 112
        GiftCardAbandonVoid = 113
        TransferPettyCashToEmployeeCredit = 114
        TransferPettyCashToEmployeeCreditVoid = 115
        ''' <summary>
        ''' The numbering jumps from 115 to 121, so no member here uses 116 through 120.
        ''' </summary>
        UnregisterDevices = 121
        UnregisterDevicesVoid = 122

        'POS station register options
        PrintBatchPickupReceipt = 123
        ''' <summary>
        ''' The print and report kinds below have no Void partners.
        ''' </summary>
        PrintDailyTransactionUnderCurrentUser = 124
        PrintEndOfDayDailyTransaction = 125
        PrintCashDrawerBalance = 126
        EmailOrPrintBatchPickupReceipt = 127
        PrintInventoryItemLabels = 128
        PrintLabelsUntether = 129
        PrintLabels = 130
        PrintCashDrawerActivityReportSummary = 131
        PrintCashDrawerActivityReportDetailed = 132
        PrintBatchPickupReceiptUntethered = 133
        PrintBatchPickUp = 134
        PrintSessionTotalsReport = 135
        PrintIncomeTransactionReport = 136
        PrintEndOfDayTransactionByDate = 137
        PrintEndOfDayTransactionByUser = 138
        PrintTimeSheetsByDate = 139
        PrintTimeSheetsByUser = 140
        PrintTimesReportByDate = 141
        PrintTimesReportByEmployee = 142
        PrintTimesReportByEmployeeByLocation = 143
        PrintCheckLastTransactionSummary = 144
        PrintSessionTotalsReportCustomerReference = 145
        ''' <summary>
        ''' The numbering jumps from 145 to 1000, leaving 146 through 999 unused by any member.
        ''' </summary>
        PrintEndOfDayTransactionByDateGrouped = 1000
        PrintEndOfDayTransactionUntethered = 1001
        PrintEndOfDayTransactionByDateByLocation = 1002
        PrintEndOfDayTransactionByUserByLocation = 1003

        'gift cards
        SellNewGiftCard = 1010
        ''' <summary>
        ''' SellNewGiftCard takes 1010, leaving 1004 through 1009 unused, and its void pair takes
        ''' the next value.
        ''' </summary>
        SellNewGiftCardVoid = 1011
    End Enum


    ''' <summary>
    ''' A kind counts as stock-affecting only if it appears in the list below, not because of its
    ''' name. CustomerInvoice is included, while InventoryItemNew, InventoryTransferLocation,
    ''' InventoryAdjustKitItemNew and InventoryItemUpdateCurrentCostFromReceipts are not.
    ''' </summary>
    Public Function IsInventoryTransaction() As Boolean

        Select Case Me.Type
            ' Each kind is listed together with its Void partner, so voiding a stock record is
            ' also treated as a stock record.
            Case TransactionType.CustomerInvoice, _
                 TransactionType.CustomerInvoiceVoid, _
                 TransactionType.InventorySaleItem, _
                 TransactionType.InventorySaleItemVoid, _
                 TransactionType.InventoryAdjust, _
                 TransactionType.InventoryAdjustVoid, _
                 TransactionType.InventoryAdjustItem, _
                 TransactionType.InventoryAdjustItemVoid, _
                 TransactionType.PurchaseOrder, _
                 TransactionType.PurchaseOrderVoid, _
                 TransactionType.PurchaseOrderItem, _
                 TransactionType.PurchaseOrderItemVoid, _
                 TransactionType.POReceipt, _
                 TransactionType.POReceiptVoid, _
                 TransactionType.POReceiptItem, _
                 TransactionType.POReceiptItemVoid, _
                 TransactionType.InventoryReceiptItem, _
                 TransactionType.InventoryReceiptItemVoid, _
                 TransactionType.PurchaseOrderCancel, _
                 TransactionType.PurchaseOrderCancelVoid, _
                 TransactionType.PurchaseOrderCancelItem, _
                 TransactionType.PurchaseOrderCancelItemVoid, _
                 TransactionType.InventoryBackorder, _
                 TransactionType.InventoryBackorderVoid, _
                 TransactionType.InventoryBackorderItem, _
                 TransactionType.InventoryBackorderItemVoid, _
                 TransactionType.InventoryBackorderFill, _
                 TransactionType.InventoryBackorderFillVoid, _
                 TransactionType.InventoryBackorderFillItem, _
                 TransactionType.InventoryBackorderFillItemVoid, _
                 TransactionType.InventoryKitBuild, _
                 TransactionType.InventoryKitBuildVoid, _
                 TransactionType.InventoryAdjustKitItem, _
                 TransactionType.InventoryAdjustKitItemVoid, _
                 TransactionType.InventoryBackorderFillBuildKitItem, _
                 TransactionType.InventoryBackorderFillBuildKitItemVoid
                Return True
            Case Else
                ' Any kind not listed returns False, including members added to the enum later,
                ' until they are added to this list.
                Return False
        End Select

    End Function


    ''' <summary>
    ''' Reposting is on by default. Callers that must not repost the records that follow should use
    ''' the overload that takes PerformReposting.
    ''' </summary>
    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, _
                     ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsCompleteInProgress As Boolean, _
                     ByRef RepostTransactions As TransactionList) As Int64
        Return Me.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, True)
    End Function

    ''' <summary>
    ''' VoidDebitTime defaults to False here.
    ''' </summary>
    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, _
                         ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsCompleteInProgress As Boolean, _
                         ByRef RepostTransactions As TransactionList, ByVal PerformReposting As Boolean) As Object
        Return Me.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, PerformReposting, False)
    End Function

    ''' <summary>
    ''' This overload passes False for one more trailing argument of the full Void overload it
    ''' calls.
    ''' </summary>
    Public Function Void(ByVal ParentVoid As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, _
                         ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal IsCompleteInProgress As Boolean, _
                         ByRef RepostTransactions As TransactionList, ByVal PerformReposting As Boolean, ByVal VoidDebitTime As Boolean) As Int64
        Return Me.Void(ParentVoid, Comment, UseOrigPostDate, DateWritten, DatePosted, GUIDReference, IsCompleteInProgress, RepostTransactions, PerformReposting, VoidDebitTime, False)
    End Function

End Class
