' Holds the financial-interface type codes and the logic that turns a phone-time or purchase
' interface record into its matching TF upload record. It also builds canteen order lines from
' invoice details and defines a row wrapper for interface attempt details. GetUploadType maps a
' source type to its upload type. CreateTFUpload and ImmediateTFUpload copy TransactionID,
' EntityID and FacilityID from the current record into a new FinancialInterface, check
' TFUploadExists, and only then call DBNew, so repeated calls do not insert a second identical
' row. FinancialInterfaceDetail reads and writes every property through _row, so a constructor
' must run before any property is touched.
Imports System.Math
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports clDatabase.Database
Imports Microsoft.VisualBasic.Strings
Imports Newtonsoft.Json.Linq
Imports libDebitCards
Imports libLockdown.BRISANEXCanteenProxy
Imports System.ServiceModel.Description
Imports System.ServiceModel

Partial Public Class FinancialInterface
    Inherits TableBase

    ''' <summary>
    ''' Every member has an explicit value. Values 73 to 77 and 138 to 139 are unused, so the codes
    ''' are not a continuous range. Source types are paired with their upload types only through
    ''' GetUploadType; the numeric values themselves carry no pairing.
    ''' </summary>
    Public Enum FinancialInterfaceTypes
        Unspecified = 0
        CysariaDebitTime = 1
        CysariaDebitTimeTFUpload = 2 'Uploaded to Trust Fund (TF) system
        WebDepositConfirmation = 3
        CysariaDebitRefundTFUpload = 4
        LatticeDebitTime = 5
        RALSAVIADebitTime = 6
        RALSAVIADebitRefund = 7
        RALSAVIADebitTimeTFUpload = 8
        LatticeDebitTimeTFUpload = 9
        LatticeDebitRefundTFUpload = 10
        TFBankingFee1Upload = 11
        TFBankingFee1RefundUpload = 12
        TFCommissionUpload = 13
        TFCommissionRefundUpload = 14
        CTIDebitTime = 15
        CTIDebitRefund = 16
        CTIDebitTimeTFUpload = 17
        DRABEVOPinDebitTime = 18
        DRABEVOPinDebitTimeTFUpload = 19
        DRABEVOPinDebitRefund = 20
        DRABEVOPinDebitRefundTFUpload = 21
        DRABEVOPinInmateCreate = 22
        GTLVACIDebitTime = 23
        GTLVACIRefund = 24
        GTLVACITFUpload = 25
        GTLVACIRefundTFUpload = 26
        GTLVACIInmateCreate = 27
        GTLVACIUpdatePin = 28
        TelmateDebitRefund = 29
        TelmateDebitPurchase = 30
        GTLICMPinDebitTime = 31
        GTLICMPinDebitTimeTFUpload = 32
        GTLICMPinDebitRefund = 33
        GTLICMPinDebitRefundTFUpload = 34
        GTLICMPinInmateCreate = 35
        GTLICMPinDebitTimePinUpdate = 36
        WRDebitCardTFUpload = 37
        WRDebitCardRefundTFUpload = 38
        InfinityDebitTimeTFUpload = 39
        InfinityDebitTime = 40
        InfinityDebitTimeRefundTFUpload = 41
        CalbemexInterfaceTFUpload = 42
        CalbemexInterfaceRefundTFUpload = 43
        CalbemexDebitInterfaceTFUpload = 44
        CalbemexDebitInterfaceRefundTFUpload = 45
        AchSettlementUpload = 46
        AchSettlementUpdateNotify = 47
        RALSAVIADebitTimeRefundTFUpload = 48
        SmartCardLoad = 49
        SmartCardUnload = 50
        TelmateDebitPurchaseTFUpload = 51
        TelmateDebitRefundTFUpload = 52
        RentanexDebit = 53
        RentanexDebitTFUpload = 54
        LANVAVIOPhoneInterfaceDebit = 55
        LANVAVIOPhoneInterfaceDebitTFUpload = 56
        LANVAVIOPhoneInterfaceRefund = 57
        LANVAVIOPhoneInterfaceRefundTFUpload = 58
        ICSPhoneTimeDebit = 59
        ICSPhoneTimeDebitTFUpload = 60
        ICSPhoneTimeRefundTFUpload = 61
        ICSPhoneTimeRefund = 62
        CalbemexDebitInterface = 63
        CalbemexDebitInterfaceRefund = 64
        CTIDebitRefundTFUpload = 65
        CysariaDebitRefund = 66
        RelianceDebitTime = 67
        RelianceDebitTimeTF = 68
        RelianceDebitRefund = 69
        RelianceDebitRefundTF = 70
        RelianceDebitTimeInmateCreate = 71
        RelianceDebitTimeInmateReopen = 72
        InfinityDebitTimeRefund = 78
        EmailBillConfirmation = 79
        CyrelorCommissaryExport = 80
        LatticeDebitRefund = 81
        LatticeDebitTimeRealTime = 82
        LatticeDebitTimeRealTimeTFUpload = 83
        CalbemexServiceDebitTime = 84
        CalbemexServiceDebitTimeTFUpload = 85
        CalbemexServiceDebitRefund = 86
        CalbemexServiceDebitRefundTFUpload = 87
        CalbemexServiceInmateCreate = 88 ' Shouldn't link to the previous two...Separate TF upload.
        LegacyInmateDebitTime = 89
        LegacyInmateDebitTimeTFUpload = 90
        LegacyInmateRefund = 91
        LegacyInmateRefundTFUpload = 92
        GoldPassBillConfirmation = 93
        GoldPassRefundConfirmation = 94
        ZenriVioDebitUpload = 95
        ZenriVioDebitTFUpload = 96
        ZenriVioRefundUpload = 97
        ZenriVioRefundTFUpload = 98
        ZenriVioCreateInmate = 99
        GTLICMPinInmateReopen = 100
        CollectCommissaryCredit = 101
        CalrevelRealTimeConfirmation = 102
        BRISANEXCanteenPurchase = 103
        BRISANEXCanteenRefund = 104
        CytaToCommissaryPurchase = 105
        CytaToCommissaryCredit = 106
        UploadOnsiteInvoiceReference = 107
        UploadOffsiteInvoiceReference = 108
        ClearInvoiceReference = 109
        TFCustomerOrder = 110
        LockdownACHTransactionConfirmation = 111
        RenmerenDebitRefund = 112
        RenmerenDebitRefundTFUpload = 113
        RenmerenDebitTimeRealTime = 114
        RenmerenDebitTimeRealTimeTFUpload = 115
        QuaviLiaPurchase = 116
        QuaviLiaPurchaseTFUpload = 117
        QuaviLiaRefund = 118
        QuaviLiaRefundTFUpload = 119
        BratevioCreditDeposit = 120
        BratevioCommissaryCredit = 121
        UpdateWebPaymentTransaction = 122
        BratevioKioskDeposit = 123
        BratevioPropertyCredit = 124
        DebitTimeVoidTFUpload = 125
        ComAppDebitPurchase = 126
        ComAppDebitPurchaseTFUpload = 127
        ComAppDebitRefund = 128
        ComAppDebitRefundTFUpload = 129
        TALSALIADebitRefund = 130
        TALSALIADebitTimePurchase = 131
        TALSALIADebitRefundUpload = 132
        TALSALIADebitTimePurchaseUpload = 133
        HomeWAVDebitPurchase = 134
        HomeWAVDebitPurchaseTFUpload = 135
        HomeWAVDebitRefund = 136
        HomeWAVDebitRefundTFUpload = 137
        ''' <summary>
        ''' None of the CACTAS, WesternUnion, MoneyGram, ACH, OMS or GoldPassITS types from here
        ''' down have a case in GetUploadType, so passing any of them to it throws.
        ''' </summary>
        CACTASExport_Cash = 140
        CACTASExport_Credit = 141
        CSGDebitTimePurchase = 142
        CSGDebitTimePurchaseUpload = 143
        CSGDebitRefund = 144
        CSGDebitRefundUpload = 145
        SyvedexDebitTimePurchase = 146
        SyvedexDebitTimePurchaseUpload = 147
        SyvedexDebitTimeRefund = 148
        SyvedexDebitTimeRefundUpload = 149
        CACTASExport_Cash_Booking = 150
        EdovoDebitTimePurchase = 151
        EdovoDebitTimePurchaseTFUpload = 152
        EdovoDebitTimeRefund = 153
        EdovoDebitTimeRefundTFUpload = 154
        WesternUnionDepositFee = 155
        WesternUnionDepositFeeRefund = 156
        WesternUnionWebDepositFee = 157
        WesternUnionWebDepositFeeRefund = 158
        MoneyGramV2DepositFee = 159
        MoneyGramV2DepositFeeRefund = 160
        ACHGroupRelease = 161
        ACHGroupReleaseRefund = 162
        OMSATMDeposit = 163
        OMSWebDeposit = 164
        OMSCommissaryPurchase = 165
        OMSCommissaryRefund = 166
        GoldPassITS = 167
        GoldPassITSTFUpload = 168

        '200 - 299 - for MO
        CACTASExport_Cash_MO = 200
        CACTASExport_Cash_Kiosk = 201
        CACTASExport_Credit_Online = 202
        CACTASExport_Credit_Kiosk = 203
    End Enum

    ''' <summary>
    ''' CreateTFUpload acts on Success always and on Duplicate only when its DuplicateSuccess flag
    ''' is set. Error and Overage never produce an upload. GetDemoReturnCase produces only Success,
    ''' Error or Duplicate.
    ''' </summary>
    Private Enum ReturnCases
        Success
        [Error]
        Duplicate
        Overage
    End Enum

    ''' <summary>
    ''' Returns True when any stored record for this transaction already has the upload type that
    ''' GetUploadType maps Me.Type to. If no records are found, the loop does nothing and the result
    ''' stays False.
    ''' </summary>
    Private Function UploadExistsForTransaction(TransID As Integer) As Boolean
        Dim ReturnValue As Boolean = False
        Dim FinInts As FinancialInterfaceList
        FinInts = New FinancialInterfaceList

        'Look to see if they already uploaded the debit time.
        FinInts.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, TransID)
        ' Every record returned is compared. GetUploadType runs only when a record exists, so an
        ' unmapped Me.Type throws here only in that case.
        For Each FinInt As FinancialInterface In FinInts
            If FinInt.Type = GetUploadType(Me.Type) Then
                ReturnValue = True
            End If
        Next

        ' A transaction ID of zero always reports True, even when no record matches, so callers
        ' treat it as already uploaded. The lookup above still runs first.
        If TransID = 0 Then
            ReturnValue = True
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Sets ReturnCase from the transaction's interface phone-time amount instead of calling an
    ''' outside system. An amount of 100 gives Error, 200 gives Duplicate, and any other value such
    ''' as 150 or 0 gives Success.
    ''' </summary>
    Private Sub GetDemoReturnCase(ByRef ReturnCase As ReturnCases, Trans As Transaction)
        Dim Amount As Integer

        Amount = Trans.GetInterfacePhoneTimeAmount
        'Create dummy variables to send back.
        Select Case Amount
            Case 100
                ReturnCase = ReturnCases.[Error]
            Case 200
                ReturnCase = ReturnCases.Duplicate
            Case Else
                ReturnCase = ReturnCases.Success
        End Select
    End Sub

    ''' <summary>
    ''' Reports whether a record matching the candidate upload on transaction, entity, facility and
    ''' type is already stored. It is used as the duplicate guard before DBNew.
    ''' </summary>
    Private Function TFUploadExists(TFUpload As FinancialInterface) As Boolean
        Dim FinIntList As New FinancialInterfaceList
        Dim ReturnValue As Boolean = False

        ' The query narrows only by transaction ID, so the loop below must also compare entity,
        ' facility and type. An empty result leaves the answer False.
        FinIntList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, TFUpload.TransactionID)

        For Each FinInterface As FinancialInterface In FinIntList
            If FinInterface.TransactionID = TFUpload.TransactionID AndAlso _
               FinInterface.EntityID = TFUpload.EntityID AndAlso _
               FinInterface.FacilityID = TFUpload.FacilityID AndAlso _
               FinInterface.Type = TFUpload.Type Then

                ReturnValue = True
            End If
        Next

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Builds and stores one TF upload row for the current record when the call outcome allows it.
    ''' The upload type comes from PhoneTransType, not Me.Type, so a caller can pass a different
    ''' source type.
    ''' </summary>
    Private Sub CreateTFUpload(ReturnCase As ReturnCases, DuplicateSuccess As Boolean, PhoneTransType As FinancialInterfaceTypes)
        Dim TFUpload As FinancialInterface
        Dim DoTFUpload As Boolean = False

        ' For example, Duplicate with DuplicateSuccess False, or any Error or Overage, leaves
        ' DoTFUpload False, and nothing is read or written.
        If ReturnCase = ReturnCases.Success Then
            DoTFUpload = True
        ElseIf ReturnCase = ReturnCases.Duplicate AndAlso DuplicateSuccess Then
            DoTFUpload = True
        End If

        If DoTFUpload Then
            TFUpload = New FinancialInterface
            TFUpload.TransactionID = Me.TransactionID
            TFUpload.EntityID = Me.EntityID
            TFUpload.FacilityID = Me.FacilityID
            ' GetUploadType throws for unmapped types. Because it runs before TFUploadExists and
            ' DBNew, an unmapped type fails with no database write.
            TFUpload.Type = GetUploadType(PhoneTransType)
            ' DBNew runs only when no row with the same transaction, entity, facility and type
            ' exists, which keeps repeated calls from adding copies.
            If Not TFUploadExists(TFUpload) Then
                TFUpload.DBNew()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the upload row straight from Me.Type. It runs only when IsDebitTimeInterface is
    ''' true; AndAlso means DoImmediateTFUpload is not evaluated otherwise.
    ''' </summary>
    Public Sub ImmediateTFUpload()
        ' If we have duplicate debit time request, we won't create this immediate TF upload.
        If Me.IsDebitTimeInterface AndAlso (Me.DoImmediateTFUpload) Then
            Dim TFUpload As FinancialInterface
            TFUpload = New FinancialInterface
            TFUpload.TransactionID = Me.TransactionID
            TFUpload.EntityID = Me.EntityID
            TFUpload.FacilityID = Me.FacilityID
            ' Unlike CreateTFUpload, the type is always derived from the record's own Type. An
            ' unmapped Me.Type therefore throws here.
            TFUpload.Type = GetUploadType(Me.Type)
            ' The same existence check as in CreateTFUpload makes calling this more than once
            ' produce at most one upload row.
            If Not TFUploadExists(TFUpload) Then
                TFUpload.DBNew()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps each source interface type to the type of its TF upload record. For example,
    ''' CTIDebitTime (15) returns CTIDebitTimeTFUpload (17), and RelianceDebitTime (67) returns
    ''' RelianceDebitTimeTF (68). Upload types themselves, Unspecified, and every type without a
    ''' case fall to Case Else. Adding a new source type that needs uploads requires a case here, or
    ''' CreateTFUpload, ImmediateTFUpload and UploadExistsForTransaction will throw for it.
    ''' </summary>
    Public Shared Function GetUploadType(PhoneTransType As FinancialInterfaceTypes) As FinancialInterfaceTypes
        Select Case PhoneTransType
            Case FinancialInterfaceTypes.RentanexDebit
                Return FinancialInterfaceTypes.RentanexDebitTFUpload
            Case FinancialInterfaceTypes.CTIDebitTime
                Return FinancialInterfaceTypes.CTIDebitTimeTFUpload
            Case FinancialInterfaceTypes.CTIDebitRefund
                Return FinancialInterfaceTypes.CTIDebitRefundTFUpload
            Case FinancialInterfaceTypes.GTLICMPinDebitTime
                Return FinancialInterfaceTypes.GTLICMPinDebitTimeTFUpload
            Case FinancialInterfaceTypes.GTLICMPinDebitRefund
                Return FinancialInterfaceTypes.GTLICMPinDebitRefundTFUpload
            Case FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit
                Return FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebitTFUpload
            Case FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefund
                Return FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefundTFUpload
            Case FinancialInterfaceTypes.DRABEVOPinDebitTime
                Return FinancialInterfaceTypes.DRABEVOPinDebitTimeTFUpload
            Case FinancialInterfaceTypes.DRABEVOPinDebitRefund
                Return FinancialInterfaceTypes.DRABEVOPinDebitRefundTFUpload
            Case FinancialInterfaceTypes.GTLVACIDebitTime
                Return FinancialInterfaceTypes.GTLVACITFUpload
            Case FinancialInterfaceTypes.GTLVACIRefund
                Return FinancialInterfaceTypes.GTLVACIRefundTFUpload
            Case FinancialInterfaceTypes.ICSPhoneTimeDebit
                Return FinancialInterfaceTypes.ICSPhoneTimeDebitTFUpload
            Case FinancialInterfaceTypes.ICSPhoneTimeRefund
                Return FinancialInterfaceTypes.ICSPhoneTimeRefundTFUpload
            Case FinancialInterfaceTypes.InfinityDebitTime
                Return FinancialInterfaceTypes.InfinityDebitTimeTFUpload
            Case FinancialInterfaceTypes.InfinityDebitTimeRefund
                Return FinancialInterfaceTypes.InfinityDebitTimeRefundTFUpload
            Case FinancialInterfaceTypes.LatticeDebitTime
                Return FinancialInterfaceTypes.LatticeDebitTimeTFUpload
            Case FinancialInterfaceTypes.LatticeDebitTimeRealTime
                Return FinancialInterfaceTypes.LatticeDebitTimeRealTimeTFUpload
            Case FinancialInterfaceTypes.RenmerenDebitTimeRealTime
                Return FinancialInterfaceTypes.RenmerenDebitTimeRealTimeTFUpload
            Case FinancialInterfaceTypes.RALSAVIADebitTime
                Return FinancialInterfaceTypes.RALSAVIADebitTimeTFUpload
            ' The RALSAVIA refund pairs with RALSAVIADebitTimeRefundTFUpload, value 48.
            Case FinancialInterfaceTypes.RALSAVIADebitRefund
                Return FinancialInterfaceTypes.RALSAVIADebitTimeRefundTFUpload
            Case FinancialInterfaceTypes.CysariaDebitTime
                Return FinancialInterfaceTypes.CysariaDebitTimeTFUpload
            Case FinancialInterfaceTypes.CysariaDebitRefund
                Return FinancialInterfaceTypes.CysariaDebitRefundTFUpload
            Case FinancialInterfaceTypes.CalbemexDebitInterface
                Return FinancialInterfaceTypes.CalbemexDebitInterfaceTFUpload
            Case FinancialInterfaceTypes.CalbemexDebitInterfaceRefund
                Return FinancialInterfaceTypes.CalbemexDebitInterfaceRefundTFUpload
            Case FinancialInterfaceTypes.TelmateDebitPurchase
                Return FinancialInterfaceTypes.TelmateDebitPurchaseTFUpload
            Case FinancialInterfaceTypes.TelmateDebitRefund
                Return FinancialInterfaceTypes.TelmateDebitRefundTFUpload
            Case FinancialInterfaceTypes.RelianceDebitTime
                Return FinancialInterfaceTypes.RelianceDebitTimeTF
            Case FinancialInterfaceTypes.RelianceDebitRefund
                Return FinancialInterfaceTypes.RelianceDebitRefundTF
            Case FinancialInterfaceTypes.LatticeDebitRefund
                Return FinancialInterfaceTypes.LatticeDebitRefundTFUpload
            Case FinancialInterfaceTypes.RenmerenDebitRefund
                Return FinancialInterfaceTypes.RenmerenDebitRefundTFUpload
            Case FinancialInterfaceTypes.CalbemexServiceDebitTime
                Return FinancialInterfaceTypes.CalbemexServiceDebitTimeTFUpload
            Case FinancialInterfaceTypes.CalbemexServiceDebitRefund
                Return FinancialInterfaceTypes.CalbemexServiceDebitRefundTFUpload
            Case FinancialInterfaceTypes.LegacyInmateRefund
                Return FinancialInterfaceTypes.LegacyInmateRefundTFUpload
            Case FinancialInterfaceTypes.LegacyInmateDebitTime
                Return FinancialInterfaceTypes.LegacyInmateDebitTimeTFUpload
            Case FinancialInterfaceTypes.ZenriVioDebitUpload
                Return FinancialInterfaceTypes.ZenriVioDebitTFUpload
            Case FinancialInterfaceTypes.ZenriVioRefundUpload
                Return FinancialInterfaceTypes.ZenriVioRefundTFUpload
            Case FinancialInterfaceTypes.QuaviLiaPurchase
                Return FinancialInterfaceTypes.QuaviLiaPurchaseTFUpload
            Case FinancialInterfaceTypes.QuaviLiaRefund
                Return FinancialInterfaceTypes.QuaviLiaRefundTFUpload
            Case FinancialInterfaceTypes.TALSALIADebitRefund
                Return FinancialInterfaceTypes.TALSALIADebitRefundUpload
            Case FinancialInterfaceTypes.TALSALIADebitTimePurchase
                Return FinancialInterfaceTypes.TALSALIADebitTimePurchaseUpload
            Case FinancialInterfaceTypes.ComAppDebitPurchase
                Return FinancialInterfaceTypes.ComAppDebitPurchaseTFUpload
            Case FinancialInterfaceTypes.ComAppDebitRefund
                Return FinancialInterfaceTypes.ComAppDebitRefundTFUpload
            Case FinancialInterfaceTypes.HomeWAVDebitPurchase
                Return FinancialInterfaceTypes.HomeWAVDebitPurchaseTFUpload
            Case FinancialInterfaceTypes.HomeWAVDebitRefund
                Return FinancialInterfaceTypes.HomeWAVDebitRefundTFUpload
            Case FinancialInterfaceTypes.CSGDebitTimePurchase
                Return FinancialInterfaceTypes.CSGDebitTimePurchaseUpload
            Case FinancialInterfaceTypes.CSGDebitRefund
                Return FinancialInterfaceTypes.CSGDebitRefundUpload
            Case FinancialInterfaceTypes.SyvedexDebitTimePurchase
                Return FinancialInterfaceTypes.SyvedexDebitTimePurchaseUpload
            Case FinancialInterfaceTypes.SyvedexDebitTimeRefund
                Return FinancialInterfaceTypes.SyvedexDebitTimeRefundUpload
            Case FinancialInterfaceTypes.EdovoDebitTimePurchase
                Return FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload
            Case FinancialInterfaceTypes.EdovoDebitTimeRefund
                Return FinancialInterfaceTypes.EdovoDebitTimeRefundTFUpload
            ' Callers do not catch this exception, so it propagates out of CreateTFUpload,
            ' ImmediateTFUpload and UploadExistsForTransaction.
            Case Else
                Throw New NotImplementedException
        End Select
    End Function

    ''' <summary>
    ''' Turns invoice details into the canteen service's Item array and returns the header totals
    ''' through the three ByRef amounts. It loads all needed products with one query and then
    ''' matches each detail in memory.
    ''' </summary>
    Private Function GetBRISANEXCanteenOrderInfo(ByVal InvoiceDetails As InvoiceDetailList, ByRef TaxExemptAmount As Decimal, ByRef TaxAmount As Decimal, ByRef TaxableAmount As Decimal) As Item()
        Dim ProductList As New ProductList
        Dim Products As ArrayList = New ArrayList
        Dim Items As Item
        Dim Inv As Invoice
        Dim InvoiceList As InvoiceList = New InvoiceList
        Dim Prod As Product

        ' The totals are reset first, so values the caller passes in are discarded, and an empty
        ' detail list returns zeros.
        TaxExemptAmount = 0
        TaxAmount = 0
        TaxableAmount = 0

        ' With no details, the product query is skipped and an empty Item array is returned.
        If InvoiceDetails.Count > 0 Then
            ProductList.DBFind(True, ProductList.DBFindEnum.ProductIDList, InvoiceDetails.BuildProductIDList)
            For Each Detail As InvoiceDetail In InvoiceDetails
                Prod = ProductList.Find(ProductList.FindEnum.ByProductID, Detail.ProductID)
                Items = New Item
                ' Descriptions longer than 40 characters are cut to their first 40. A 55-character
                ' description keeps characters 0 to 39.
                If Prod.ShortDescription.Length > 40 Then
                    Items.itemDescription = Prod.ShortDescription.Substring(0, 40)
                Else
                    Items.itemDescription = Prod.ShortDescription
                End If
                Items.quantity = Detail.QtyOrdered
                ' Price and rate are scaled by division. A ResidentPrice of 1999 becomes 19.99,
                ' and a TaxRate of 8250 becomes 0.0825.
                Items.sellingPrice = Detail.ResidentPrice / 100
                Items.taxRate = Detail.TaxRate / 100000
                Items.unitOfMeasure = "EACH"
                Items.upc = Prod.OrderCode

                'for populating vars that go on invoice header
                If Detail.TaxRate = 0 Then
                    ' A zero tax rate puts the line's subtotal in the exempt total, and its
                    ' TaxAmount is not added. Any nonzero rate adds the subtotal to the taxable
                    ' total and the line tax to TaxAmount.
                    TaxExemptAmount += Detail.SubTotalAmount
                Else
                    TaxableAmount += Detail.SubTotalAmount
                    TaxAmount += Detail.TaxAmount
                End If

                Products.Add(Items)
            Next

            ' The totals are summed unscaled and divided by 100 once at the end. Subtotals of 500
            ' at rate 0 and 1000 at rate 8250 with tax 83 give TaxExempt 5, Taxable 10 and Tax
            ' 0.83.
            TaxExemptAmount = TaxExemptAmount / 100
            TaxableAmount = TaxableAmount / 100
            TaxAmount = TaxAmount / 100
        End If
        ' ToArray with GetType(Item) gives a typed array in the same order as the invoice details.
        Return CType(Products.ToArray(GetType(Item)), Item())
    End Function

    Private Sub SendCytaToEmail(Message As String)
        ' do nothing - email disabled, JIRA ticket LOCK 537
    End Sub
End Class

''' <summary>
''' Wraps one row of the FinancialInterfaceDetails table, which records the date, response and
''' success flag of an interface attempt. It also supplies that table's save adapter to TableBase.
''' </summary>
Public Class FinancialInterfaceDetail
    Inherits TableBase

    Public Enum InterfaceCodes
        Unspecified = 0
        ICSPhoneTime = 1
        CalbemexDebitSCP = 2
        LockdownLANDAVELWithDeposit = 3
        LockdownDepositIO = 4
        LockdownWebDeposits = 5
        CalrevelDepositInterface = 6
        ICSKioskInterface = 7
        Odyssey = 8
        ACECashless = 9
        OSSIWithBilling = 10
        OutpayACH = 11
        CommissaryCash = 12
    End Enum

    ''' <summary>
    ''' New rows carry this date in AttemptDate until a real attempt date is assigned.
    ''' </summary>
    Public Const DefaultDate As Date = #1/1/1900#

    Public Property FinancialInterfaceDetailID As Integer
        Get
            Return _row.FinancialInterfaceDetailID
        End Get
        Set(Value As Integer)
            _row.FinancialInterfaceDetailID = Value
        End Set
    End Property

    Public Property FinancialInterfaceID As String
        Get
            Return _row.FinancialInterfaceID
        End Get
        Set(Value As String)
            _row.FinancialInterfaceID = Value
        End Set
    End Property

    Public Property AttemptDate As Date
        Get
            Return _row.AttemptDate
        End Get
        Set(Value As Date)
            _row.AttemptDate = Value
        End Set
    End Property

    Public Property Response As String
        Get
            Return _row.Response
        End Get
        Set(Value As String)
            ' The value passes through TruncateStringForDB with the row and column name, which
            ' fits the response to the Response column before it is stored.
            _row.Response = modMisc.TruncateStringForDB(_row, "Response", Value, False)
        End Set
    End Property

    Public Property Success As Boolean
        Get
            Return _row.Success
        End Get
        Set(Value As Boolean)
            _row.Success = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the typed row that every property reads and writes. Each constructor also points
    ''' _Baserow at the same row.
    ''' </summary>
    Protected _row As clDatabase.dsFinancialInterfaceDetails.FinancialInterfaceDetailsRow

    ''' <summary>
    ''' Creates a private dataset and adds a fresh defaulted row to it. NewPrep and NewPost wrap the
    ''' row setup in the same order in all three constructors.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds = New clDatabase.dsFinancialInterfaceDetails()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without calling NewData, so no defaults are applied and the row is not
    ''' added to any table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsFinancialInterfaceDetails.FinancialInterfaceDetailsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new defaulted row to the caller's dataset, so several details can share one dataset
    ''' and be saved together.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsFinancialInterfaceDetails)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Defaults are assigned before AddFinancialInterfaceDetailsRow, so the row enters the table
    ''' already holding a zero interface ID, DefaultDate, an empty response and Success False.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsFinancialInterfaceDetails)
        _row = ds.FinancialInterfaceDetails.NewFinancialInterfaceDetailsRow
        _Baserow = _row

        _row.FinancialInterfaceID = 0
        _row.AttemptDate = DefaultDate
        _row.Response = String.Empty
        _row.Success = False

        ds.FinancialInterfaceDetails.AddFinancialInterfaceDetailsRow(_row)
    End Sub

    ''' <summary>
    ''' Saving goes through DBSaveHandler with the FinancialInterfaceDetails data adapter taken from
    ''' GlobalSettings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.FinancialInterfaceDetails.DataAdapter, rows)
    End Sub

    Protected Overrides Sub Validate()
    End Sub
End Class
