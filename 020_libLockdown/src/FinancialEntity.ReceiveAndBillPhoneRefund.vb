' Posts a combined receive-and-bill for an account holder, and refunds prepaid phone time across
' several phone-service interfaces. ReceiveAndBill joins a shared database transaction and saves a
' combo transaction header. It attaches a detail row through CreateReceiveAndBillDetail, bills the
' pay-to entity, then records a receipt in the chosen payment method that is linked to that bill;
' it commits only when both IDs are nonzero and rolls everything back otherwise. PhoneTimeRefund
' tries each enabled provider in turn, catching each provider's failure separately so one failure
' does not stop the others, and returns the collected failure text. UpdateCallingRestriction
' recomputes which calling restriction applies to this entity from the configured restriction's
' rules and assignments.
Imports System.Data.SqlClient
Imports libLockdown.Interfaces
Imports libLockdown.Normalizers
Imports libDebitCards


Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region " Overloads "

    ''' <summary>
    ''' Convenience overload that forwards every argument unchanged to the full ReceiveAndBill, with
    ''' an empty AddGUIDReference; only the credit-card receipt path consumes that value.
    ''' </summary>
    Public Function ReceiveAndBill(ByVal Amount As Long, ByVal Comment As String, _
            ByVal AddType As libLockdown.Transaction.AddTypeEnum, _
            ByVal OverrideCashDrawerID As Integer, _
            ByVal Detail As TransactionDetail, _
            ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, _
            ByVal PayToEntity As FinancialEntity, _
            ByVal DateWritten As Date, ByVal DatePosted As Date, _
            ByVal SignatureGUID As Guid, ByVal GCNumber As String, ByVal GUIDReference As String, DepositorInfo As DepositorDetails) As Long

        Return ReceiveAndBill(Amount, Comment, AddType, OverrideCashDrawerID, Detail, Number, Depositor, DepositorAddress, PayToEntity, DateWritten, DatePosted, SignatureGUID, GCNumber, GUIDReference, DepositorInfo, "")

    End Function

#End Region

    ''' <summary>
    ''' Returns the ID of the new combo transaction. The bill call and the receipt call are both
    ''' handed the same combo transaction object. Any failure rolls back and rethrows, so a returned
    ''' value means the commit call was reached after both legs produced nonzero IDs.
    ''' </summary>
    Public Function ReceiveAndBill(ByVal Amount As Long, ByVal Comment As String, _
            ByVal AddType As libLockdown.Transaction.AddTypeEnum, _
            ByVal OverrideCashDrawerID As Integer, _
            ByVal Detail As TransactionDetail, _
            ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, _
            ByVal PayToEntity As FinancialEntity, _
            ByVal DateWritten As Date, ByVal DatePosted As Date, _
            ByVal SignatureGUID As Guid, ByVal GCNumber As String, ByVal GUIDReference As String, DepositorInfo As DepositorDetails, AddGUIDReference As String) As Long

        '* RECEIVE AND BILL
        ' #1 BILL DEPOSITOR
        ' #2 RECEIVE FUNDS USING SPECIFIED PAYMENT METHOD

        Dim CashDrawers As New CashDrawerList
        ' Stays 0 when OverrideCashDrawerID matches no cash drawer, and that 0 is then passed to
        ' BillInternal as the bank account.
        Dim BankAccountID As Integer = 0
        ' Both IDs start at 0, and 0 is the failure marker checked after each leg; a leg that
        ' returns 0 aborts the whole operation.
        Dim BillTransactionID As Long = 0
        Dim ReceiptTransactionID As Long = 0
        
        ' Declared before the Try so its TransactionID can still be returned after the Try ends.
        Dim ComboTransaction As New Transaction

        Try
            ' WE ARE EXPECTING A TWO STEP PROCEESS TO HAPPEN TOGETHER AND
            ' STILL HAVE THE ABILITY TO UNDO CHANGES THAT HAPPEN DURING THE 1ST 
            GlobalSettings.Database.JoinTransaction()

            ' The feature check runs after joining the transaction, so this throw also goes
            ' through the Catch and its rollback.
            If Not GlobalSettings.UserOptions.ReceiveAndBillEnabled Then
                Throw New Exception("RECEIVE AND BILL FEATURE NOT ENABLED")
            End If

            ' GET ACCOUNT ID
            CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, OverrideCashDrawerID)
            ' Only the first matching drawer is read.
            If CashDrawers.Count > 0 Then
                BankAccountID = CashDrawers(0).BankAccountID
            End If

            ' GUIDReference must not be Nothing, because its Length is read; a null value throws
            ' and rolls back. An empty string leaves the header's own GUIDReference untouched.
            If GUIDReference.Length > 0 Then
                ComboTransaction.GUIDReference = GUIDReference
            End If

            ' BUILD COMBO TRANSACTION FOR BILL
            ComboTransaction.Type = Transaction.TransactionType.ComboTransaction
            ComboTransaction.ComboType = Transaction.ComboTypeEnum.ReceiveAndBill
            ComboTransaction.DateWritten = DateWritten
            ' DatePosted fills both the cleared and posted dates, so only DateWritten can differ
            ' from them.
            ComboTransaction.DateCleared = DatePosted
            ComboTransaction.DatePosted = DatePosted
            ComboTransaction.CommentOrig = Comment

            ' BILL ENTITY                       = PAY TO ENTITY
            ComboTransaction.PrimaryEntityID = PayToEntity.EntityID
            ' RECEIVE AND BILL ENTITY           = BILL FROM ENTITY
            ComboTransaction.SecEntityID = EntityID
            ' Both amount fields take the same Amount; no fee or tax adjustment is made on the
            ' header itself.
            ComboTransaction.ClrAmount = Amount
            ComboTransaction.WriteAmount = Amount
            ' The header is saved first because the detail row reads its TransactionID, and the
            ' bill and receipt calls receive this saved object.
            ComboTransaction.DBNew()

            ' ADD BILL DETAIL TO COMBO TRANSACTION
            CreateReceiveAndBillDetail(Detail, Number, Depositor, DepositorAddress, 0, ComboTransaction, 0, Me, SignatureGUID, DepositorInfo)

            ' CHECK TO SEE IF BILL ENTITY IS REQUIRED TO COLLECT SALES TAX
            If PayToEntity.CollectSalesTax Then
                '* BECAUSE THE BILL ENTITY IS REQUIRED TO PAY SALES TAX, BILL WITH SALES FEES INCLUDED AS A SECONDARY LINE TO THE BILL
                BillTransactionID = BillInternal(ComboTransaction, PayToEntity, 0, Amount, Comment, Transaction.BillTypeEnum.SalesFees, BankAccountID, 0, DateWritten, DatePosted, "", 0, 0, 0, False, 0, False, True, PayToEntity.SalesTaxInPrice, PayToEntity.SalesTaxPercent, 0, False, False, Nothing, 0, 0)
            Else
                ' Without sales-tax collection the bill uses the shorter BillInternal overload;
                ' the taxed branch above also passes the entity's SalesTaxInPrice and
                ' SalesTaxPercent. Both branches bill under the SalesFees type against the same
                ' BankAccountID.
                BillTransactionID = BillInternal(ComboTransaction, PayToEntity, Amount, Comment, Transaction.BillTypeEnum.SalesFees, BankAccountID, 0, DateWritten, DatePosted, "", 0, 0, 0, False, 0, False, True, Nothing, 0, 0)
            End If

            ' A zero bill ID means BillInternal did not create a bill; throwing here rolls back
            ' the header and detail already saved.
            If BillTransactionID = 0 Then
                Throw New Exception("The bill was not created successfully.")
            End If


            '************************************************************************
            ' RECORD RECEIPT

            Select Case AddType

                ' Cash, check and money-order receipts share CashReceipt and pass the override
                ' drawer and the denomination Detail. Every receipt path gets the bill ID in a
                ' one-element array, which links the payment to the bill just created.
                Case Transaction.AddTypeEnum.Cash, Transaction.AddTypeEnum.Check, Transaction.AddTypeEnum.MoneyOrder

                    ReceiptTransactionID = CashReceipt(GlobalSettings.Database, ComboTransaction, Amount, Comment, AddType, DateWritten, DatePosted, "", 0, 0, False, New Long() {BillTransactionID}, "", OverrideCashDrawerID, Detail, Number, False, False, Depositor, DepositorAddress, False, 0, True, False, 0, "", False, False, BondPaymentActivity.NotPayingBonds)

                Case Transaction.AddTypeEnum.CreditCard
                    ' The credit-card path is the only receipt that receives SignatureGUID,
                    ' GCNumber, DepositorInfo and AddGUIDReference.
                    ReceiptTransactionID = CreditCardReceipt(Amount, Comment, False, New Long() {BillTransactionID}, "", True, Depositor, DepositorAddress, SignatureGUID, GCNumber, ComboTransaction, DepositorInfo, AddGUIDReference)

                    ' SEE IF WE ARE PAYING FROM A BANK ACCOUNT
                Case Transaction.AddTypeEnum.ACH
                    ' The ACH receipt takes its bank account from the current
                    ' GlobalSettings.CashDrawer, not from the BankAccountID looked up for
                    ' OverrideCashDrawerID.
                    ReceiptTransactionID = ACHReceipt(GlobalSettings.Database, ComboTransaction, GlobalSettings.CashDrawer.BankAccountID, Amount, Comment, DateWritten, DatePosted, New Long() {BillTransactionID}, "", "", False)

                Case Else
                    ' Any other AddType throws after the bill has already been created, so the
                    ' bill is rolled back with everything else.
                    Throw New Exception("There was a problem processing the Receive & Bill transactions.")

            End Select

            ' Each receipt function signals failure with a 0 ID, like the bill check above.
            If ReceiptTransactionID = 0 Then
                Throw New Exception("The receipt was not processed successfully.")
            End If

            ' Commit is reached only after both legs returned nonzero IDs; nothing is committed
            ' piece by piece.
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' Every failure in the Try, including the feature check and the zero-ID checks, rolls
            ' back the whole joined transaction before the exception reaches the caller.
            GlobalSettings.Database.RollbackTransaction()
            Throw ex
        End Try

        ' Reached only when the Try completes, because the Catch always rethrows.
        Return ComboTransaction.TransactionID()

    End Function

    ''' <summary>
    ''' Writes one TransactionDetail row attached to the already-saved header. When the screen
    ''' supplied a Detail, its denomination counts and its own phone, ZIP, booking and signature
    ''' values are copied. Otherwise a minimal row is built from the parameters and DepositorInfo,
    ''' and the booking ID is derived from Resident. ReceiveAndBill passes 0 for both banking fees
    ''' and itself as Resident.
    ''' </summary>
    Private Shared Sub CreateReceiveAndBillDetail(ByVal Detail As TransactionDetail, _
            ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, _
            ByVal BankingFee As Integer, ByVal oTransaction As Transaction, ByVal SecondBankingFee As Integer, ByVal Resident As FinancialEntity, ByVal SignatureGUID As Guid, DepositorInfo As DepositorDetails)

        ' In this branch DepositorInfo and the SignatureGUID parameter are not read; the signature
        ' comes from Detail instead.
        If Not Detail Is Nothing Then
            ' DETAIL WAS ENTERED WITHIN THE RECEIPT SCREEN
            Dim DetailList As New TransactionDetailList()
            ' The passed Detail is only read from; a separate new row carries the copied values.
            Dim newDetail As TransactionDetail = DetailList.NewTransactionDetail
            newDetail.TransactionID = oTransaction.TransactionID()
            ' The quantity fields hold counts per denomination, from one cent up to one hundred,
            ' copied field for field.
            newDetail.Qty1Cent = Detail.Qty1Cent
            newDetail.Qty5Cent = Detail.Qty5Cent
            newDetail.Qty10Cent = Detail.Qty10Cent
            newDetail.Qty25Cent = Detail.Qty25Cent
            newDetail.Qty50Cent = Detail.Qty50Cent
            newDetail.Qty100Cent = Detail.Qty100Cent
            newDetail.Qty1 = Detail.Qty1
            newDetail.Qty2 = Detail.Qty2
            newDetail.Qty5 = Detail.Qty5
            newDetail.Qty10 = Detail.Qty10
            newDetail.Qty20 = Detail.Qty20
            newDetail.Qty50 = Detail.Qty50
            newDetail.Qty100 = Detail.Qty100
            newDetail.SignatureGuid = Detail.SignatureGuid

            newDetail.DepositorName = Depositor
            newDetail.DepositorAddress = DepositorAddress
            newDetail.BankingFee = BankingFee
            newDetail.SecondBankingFee = SecondBankingFee
            newDetail.RedirectEntityId = Detail.RedirectEntityId
            newDetail.AddItemNumber = Number
            newDetail.BookingID = Detail.BookingID
            newDetail.DepositorPhone = Detail.DepositorPhone
            newDetail.DepositorZip = Detail.DepositorZip

            ' Saved last so every copied field, including the header's TransactionID, is set
            ' before the row is written.
            newDetail.DBNew()

        Else
            ' AT A MINIMUM WE WANT TO CREATE A TRANSACTION DETAIL FOR THIS CONNECTION TO BILL TYPE
            ' SUCH AS GC SALES, UNDERPINNING TO OTHER REPORTS, DEPOSITOR ETC
            Dim xactDetail As New TransactionDetail
            xactDetail.AddItemNumber = Number
            xactDetail.TransactionID = oTransaction.TransactionID()
            xactDetail.DepositorName = Depositor
            xactDetail.DepositorAddress = DepositorAddress
            xactDetail.BankingFee = BankingFee
            xactDetail.SecondBankingFee = SecondBankingFee
            ' SignatureGUID is stored in its string form.
            xactDetail.SignatureGuid = SignatureGUID.ToString
            ' DepositorInfo must not be Nothing in this branch, because its PhoneNumber and ZIP
            ' are read directly.
            xactDetail.DepositorPhone = DepositorInfo.PhoneNumber
            xactDetail.DepositorZip = DepositorInfo.ZIP

            ' CHECK TO SEE IF BOOKING ID IS DISPLAYED AND REQUIRED
            If Not Resident Is Nothing AndAlso GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                ' A booking ID is recorded only when Resident is set, both booking options are on,
                ' and the entity is in the resident group. Example: BookingID " 1234 " gives CDbl
                ' 1234, which is nonzero, so "1234" is stored after Trim.
                If Resident.EntityGroup = EntityGroupEnum.Resident Then
                    ' "NonResident" skips the numeric check and leaves BookingID at its default,
                    ' as does any entity outside the resident group.
                    If Resident.BookingID <> "NonResident" Then
                        ' BookingID must be numeric text. CDbl throws on anything else, and a
                        ' value of 0 raises ZeroBookingIDException; either one aborts the calling
                        ' receive-and-bill through its rollback.
                        If CDbl(Resident.BookingID) <> 0 Then
                            xactDetail.BookingID = Resident.BookingID.Trim
                        Else
                            Throw New ZeroBookingIDException(Resident.DisplayName)
                        End If
                    End If
                End If
            Else
                ' USE NON RESIDENT
                xactDetail.BookingID = 0
            End If

            xactDetail.DBNew()
        End If

    End Sub

    ''' <summary>
    ''' Recomputes this entity's calling restriction from the single restriction named in
    ''' UserOptions.CallingRestrictionID; when that ID is 0 or less, nothing is changed. The
    ''' restriction applies if any auto-assign rule matches this entity or an active manual
    ''' assignment exists for it. Otherwise it is cleared with SetCallingRestriction(Nothing).
    ''' </summary>
    Private Sub UpdateCallingRestriction()
        If GlobalSettings.UserOptions.CallingRestrictionID > 0 Then
            Dim CallingRestriction As Restriction = Nothing
            Dim CallingRestrictions As New RestrictionList()
            Dim CallingRestrictionRules As New RestrictionRuleList()
            Dim CallingRestrictionAssignments As New RestrictionAssignmentList()
            Dim bCallingMatch As Boolean = False

            ' Find our restriction
            CallingRestrictions.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.CallingRestrictionID)
            ' Only the first restriction returned for the ID is used.
            If Not CallingRestrictions Is Nothing AndAlso CallingRestrictions.Count > 0 Then
                CallingRestriction = CallingRestrictions(0)
            End If

            ' An inactive restriction loads neither rules nor assignments, so both lists stay
            ' empty, no match is possible, and the restriction is cleared below.
            If Not CallingRestriction Is Nothing AndAlso CallingRestriction.IsActive Then
                ' Obtain rules if the restriction is auto-assign
                If CallingRestriction.IsAutoAssign Then CallingRestrictionRules.DBFind(True, RestrictionRuleList.DBFindEnum.ByRestrictionID, CallingRestriction.RestrictionID)

                ' Obtain assignments if the restriction is manually assigned
                If CallingRestriction.IsManualAssign Then CallingRestrictionAssignments.DBFind(True, RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, CallingRestriction.RestrictionID, EntityID)
            End If

            ' Ensure we have a restriction
            If Not CallingRestriction Is Nothing Then
                ' Check to see if our resident qualifies for auto-assigned setting
                For Each oRestrictionRule As RestrictionRule In CallingRestrictionRules
                    ' The first matching rule is enough; the remaining rules are not evaluated.
                    If oRestrictionRule.IsMatch(Me) Then
                        bCallingMatch = True
                        Exit For
                    End If
                Next
                ' Check to see if we qualify for manual assignments if needed
                If Not bCallingMatch Then
                    ' Manual assignments are consulted only when no rule matched, and any active
                    ' assignment for this restriction and entity counts.
                    If CallingRestrictionAssignments.Count > 0 Then bCallingMatch = True
                End If

                ' Set our restriction
                If bCallingMatch Then
                    SetCallingRestriction(CallingRestriction)
                Else
                    SetCallingRestriction(Nothing)
                End If
            Else
                ' Not Found
                SetCallingRestriction(Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Asks each enabled phone-time provider to refund this entity and returns the failure text.
    ''' The result is an empty string when every attempted refund succeeded or no provider is
    ''' enabled. Each provider has its own Try, so a failure is recorded and the next provider still
    ''' runs. Messages are appended with no separator, so several failures form one continuous
    ''' string.
    ''' </summary>
    Public Function PhoneTimeRefund() As String
        Dim errString As String = String.Empty

        Try
            ' Most blocks require both the refunds-allowed and purchases-allowed options plus the
            ' provider's own flag; this first one runs when any one of three interface flags is
            ' set.
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso (GlobalSettings.UserOptions.CysaRiaInterfaceEnabled OrElse GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled OrElse GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled) Then
                Dim bSuccess As Boolean = CysariaDebitTime.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            ' The first eight provider messages add a note that the account was left open for
            ' review; the later ones end at the reason.
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            ' This provider does not check the purchases-allowed option; it needs its own two
            ' flags instead.
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.EnableLatticePhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneLatticeDebitTimeEnabled Then
                Dim bSuccess As Boolean = LatticeDebitRealtimeTimeIO.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            ' Gated only by the refunds option and this provider's flag.
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled Then
                Dim bSuccess As Boolean = RenmerenDebitTimeRealTimeIO.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.DRABEVOPinServiceEnabled Then
                Dim bSuccess As Boolean = DRABEVOPinServicePhoneTime.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                Dim bSuccess As Boolean = CalbemexWebInterface.GetRefund(Me, True)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.GTLICMPinServiceEnabled Then
                Dim bSuccess As Boolean = GTLICMPinServicePhoneTime.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled Then
                ' This provider needs a site number first: the info lookup must return Success,
                ' and its SiteNumber is passed to the refund. Failure is reported only when the
                ' lookup is not Success.
                Dim response As GTLVACIPhoneTime.GetInmateInfoResponse = GTLVACIPhoneTime.GetInmateInfo(Me)
                If response.GetInmateInfoResult = GTLVACIPhoneTime.GTLVACICompletionCodes.Success Then
                    GTLVACIPhoneTime.GetRefund(Me, response.SiteNumber)
                Else
                    Throw New Exception("Could not obtain inmate information from DRABEVO SYMERIA")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try
        Try
            ' Runs only when the signed-in user is the station's service user, compared
            ' case-insensitively by upper-casing both names; for example, "svc" and "SVC" match. A
            ' False result means the cashout amount was not obtained.
            If GlobalSettings.UserOptions.ICSEnforcerEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.CurrentUser.UserName.ToUpper = GlobalSettings.StationConfig.ServiceUserName.ToUpper Then
                Dim bSuccess As Boolean = ICSEnforcerIO.ProcessICSCashout(Me)
                If Not bSuccess Then Throw New Exception("Did not obtain refund amount in time from ICS")
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & ".  Account left open for manual user review."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.InfinityDebitResidentEnabled Then
                Dim bSuccess As Boolean = InfinityDebit.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & "."
        End Try


        Try
            ' Requires only the refunds option and this provider's flag, not the purchases option.
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.LegacyInmatePhonesEnabled Then
                Dim bSuccess As Boolean = LegacyInmatePhones.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for : " & Me.DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.ICSWebServiceEnabled Then
                Dim bSuccess As Boolean = ICSPhoneTimeWS.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            ' Checks only its provider flag and the purchases option; the refunds-allowed option
            ' is not consulted. Several later blocks behave the same way.
            If GlobalSettings.UserOptions.TelmateDebitTimeTransfersEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim bSuccess As Boolean = TelmateInterface.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim bSuccess As Boolean = HomeWAVInterface.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & Me.DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds Then
                Dim bDebitInquiry As New RALSAVIADebitTime()
                ' A refund record is created only when the inquiry returns more than zero; a zero
                ' or negative result skips this provider without any message.
                If bDebitInquiry.DebitInquiry(Me) > 0 Then
                    Dim oFinInt As New FinancialInterface
                    Try
                        ' The FinancialInterface record is saved and processed inside its own
                        ' joined transaction. Any failure rolls it back and rethrows to the outer
                        ' Catch, which appends the message.
                        GlobalSettings.Database.JoinTransaction()
                        ' Only the RALSAVIA refund turns off the immediate upload. The CTI path below
                        ' leaves it at its default.
                        oFinInt.DoImmediateTFUpload = False
                        oFinInt.Type = FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitRefund
                        oFinInt.EntityID = Me.EntityID
                        oFinInt.DBNew()
                        oFinInt.ProcessTransaction(False, True)
                        GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        GlobalSettings.Database.RollbackTransaction()
                        Throw
                    End Try
                    ' IsComplete is checked after the commit, so an incomplete refund keeps its
                    ' committed record and only adds a failure message.
                    If Not oFinInt.IsComplete Then
                        Throw New Exception("RALSAVIA refund did not complete.")
                    End If
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try
        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim bSuccess As Boolean = SyvedexDebitService.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try
        Try
            If GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim bSuccess As Boolean = ICMVPhoneTime.RefundPhoneTime(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                ' Success requires an exact response-code match; any other code counts as failure.
                Dim ResponseCode As TALSALIADebitTimeProxy.TALSALIAResponseCodes = TALSALIAPhoneInterface.RefundPhoneDebitTime(Me)
                If ResponseCode <> libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes.Success Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            ' CTI follows the same inquiry-then-record pattern as RALSAVIA, but without the
            ' PhoneAllowPhoneTimeRefunds check.
            If GlobalSettings.UserOptions.CTIDebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim bDebitInquiry As New CTIPhoneInterface
                If bDebitInquiry.DebitInquiry(Me) > 0 Then
                    Dim oFinInt As New FinancialInterface
                    Try
                        GlobalSettings.Database.JoinTransaction()
                        oFinInt.Type = FinancialInterface.FinancialInterfaceTypes.CTIDebitRefund
                        oFinInt.EntityID = Me.EntityID
                        oFinInt.DBNew()
                        oFinInt.ProcessTransaction(False, True)
                        GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        GlobalSettings.Database.RollbackTransaction()
                        Throw
                    End Try
                    If Not oFinInt.IsComplete Then
                        Throw New Exception("CTI refund did not complete.")
                    End If
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.ReliancePhoneTimeEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim debitTransfer As New RelianceDebitTime()
                debitTransfer.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                debitTransfer.VendorID = GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                ' Reliance signs in with the Cysaria web service user ID and key, not with settings
                ' of its own.
                debitTransfer.WsUserName = GlobalSettings.UserOptions.CysariaWSUserID
                debitTransfer.WsPassword = GlobalSettings.UserOptions.CysariaWSUserKey
                debitTransfer.WsEndpoint = GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                debitTransfer.UsePhoneOrderID = GlobalSettings.UserOptions.UsePhoneOrderID
                debitTransfer.WsCertificateName = GlobalSettings.UserOptions.RelianceCertificateName

                ' Only a Failure response counts as failure; any other response from DeleteInmate
                ' is accepted.
                If debitTransfer.DeleteInmate(Me, 0) = RelianceDebitTime.CustomerUpdateResponses.Failure Then
                    Throw New Exception("Reliance refund did not complete.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try
        Try
            If GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds Then
                Dim bSuccess As Boolean = TurnkeyInterface.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds Then
                Dim ComApp As New ComAppWebInterface
                ' The endpoint and site code are set on the instance before GetRefund is called.
                ComApp.ComAppServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                ComApp.ExportSiteCode = GlobalSettings.UserOptions.ExportSiteCode
                Dim bSuccess As Boolean = ComApp.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try

        Try
            If GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso GlobalSettings.UserOptions.CSGDebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases Then
                Dim csgInterface As New CSGPhoneInterface
                Dim bSuccess As Boolean = csgInterface.GetRefund(Me)
                If Not bSuccess Then
                    Throw New Exception("Phone Time refund did not succeed.")
                End If
            End If
        Catch ex As Exception
            errString &= "Refund of phone time failed for: " & DisplayNameID & " because: " & ex.Message & "."
        End Try

        ' An empty string means no enabled provider reported a failure.
        Return errString
    End Function


End Class
