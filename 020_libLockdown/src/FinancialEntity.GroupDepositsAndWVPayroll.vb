' Posts money received for residents: group cash or ACH receipts split across several residents,
' credit-card gift card deposits, and the split of a deposit or payroll amount into savings,
' medical savings, rent, withholdings and bill payments. The two group receipt methods run inside
' GlobalSettings.Database.JoinTransaction, and any exception rolls that transaction back and is
' rethrown. WVPayrollAllocation and IncomingCashAllocation work in the same order: savings
' transfers first, then rent (payroll only), then the 40% withholding through PayWVWithholding and
' CalculateWVWithholding, and last AttemptBillPayments on what is left. Funds and feature switches
' are read from GlobalSettings.SiteFunds and GlobalSettings.UserOptions.
Imports clDatabase
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports system.Management
Imports System.Data.SqlClient
Imports Microsoft.PointOfService
Imports System.ServiceModel
Imports System.Net.Http
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports Newtonsoft.Json


Partial Public Class FinancialEntity
Inherits TableBase
    Implements ISecurityItem

#Region "Group Deposits"

    ''' <summary>
    ''' Writes one TransactionDetail row under oTransaction. With a template Detail the row is
    ''' copied from it; without one the row is built from the loose parameters. The BookingID rules
    ''' only apply when there is no template.
    ''' </summary>
    Private Shared Sub CreateCashReceiptDetail(ByVal Detail As TransactionDetail, _
                                               ByVal Number As String, _
                                               ByVal Depositor As String, _
                                               ByVal DepositorAddress As String, _
                                               ByVal BankingFee As Integer, _
                                               ByVal oTransaction As Transaction, _
                                               ByVal SecondBankingFee As Integer, _
                                               ByVal Resident As FinancialEntity, _
                                               ByVal GrossAmount As Integer, _
                                               ByVal SubType As Integer)
        ' On the template path, GrossAmount, SubType and BookingID come from Detail, so the
        ' GrossAmount, SubType and Resident parameters have no effect here.
        If Not Detail Is Nothing Then
            Dim oDetailList As New TransactionDetailList
            Dim oNewDetail As TransactionDetail = oDetailList.NewTransactionDetail()

            oNewDetail.TransactionID = oTransaction.TransactionID
            oNewDetail.Qty1Cent = Detail.Qty1Cent
            oNewDetail.Qty5Cent = Detail.Qty5Cent
            oNewDetail.Qty10Cent = Detail.Qty10Cent
            oNewDetail.Qty25Cent = Detail.Qty25Cent
            oNewDetail.Qty50Cent = Detail.Qty50Cent
            oNewDetail.Qty100Cent = Detail.Qty100Cent
            oNewDetail.Qty1 = Detail.Qty1
            oNewDetail.Qty2 = Detail.Qty2
            oNewDetail.Qty5 = Detail.Qty5
            oNewDetail.Qty10 = Detail.Qty10
            oNewDetail.Qty20 = Detail.Qty20
            oNewDetail.Qty50 = Detail.Qty50
            oNewDetail.Qty100 = Detail.Qty100
            oNewDetail.SignatureGuid = Detail.SignatureGuid
            oNewDetail.DepositorName = Depositor
            oNewDetail.DepositorAddress = DepositorAddress
            oNewDetail.BankingFee = BankingFee
            oNewDetail.SecondBankingFee = SecondBankingFee
            oNewDetail.RedirectEntityId = Detail.RedirectEntityId
            oNewDetail.AddItemNumber = Number
            oNewDetail.BookingID = Detail.BookingID
            oNewDetail.GrossAmount = Detail.GrossAmount
            oNewDetail.SubType = Detail.SubType
            oNewDetail.DepositorDOB = Detail.DepositorDOB
            oNewDetail.StateID = Detail.StateID
            oNewDetail.DepositorPhone = Detail.DepositorPhone

            oNewDetail.DBNew()
        Else
            ' On the no-template path there are no coin or note quantities, signature or redirect
            ' entity, so those fields keep their defaults.
            Dim oNewDetail As New TransactionDetail

            oNewDetail.AddItemNumber = Number
            oNewDetail.TransactionID = oTransaction.TransactionID
            oNewDetail.DepositorName = Depositor
            oNewDetail.DepositorAddress = DepositorAddress
            oNewDetail.BankingFee = BankingFee
            oNewDetail.SecondBankingFee = SecondBankingFee
            oNewDetail.GrossAmount = GrossAmount
            oNewDetail.SubType = SubType

            ' A booking ID is enforced only when a Resident is given and both the DisplayBookingID
            ' and RequireBookingID options are on. Otherwise the detail is stamped with BookingID
            ' 0 in the Else branch.
            If Not Resident Is Nothing AndAlso _
                GlobalSettings.UserOptions.DisplayBookingID("") AndAlso _
                GlobalSettings.UserOptions.RequireBookingID("") Then
                ' Entities outside the Resident group, and residents whose BookingID is the
                ' literal "NonResident", fall through with BookingID left unset.
                If Resident.EntityGroup = EntityGroupEnum.Resident AndAlso _
                    Resident.BookingID <> "NonResident" Then
                    ' The value must be numeric and not zero. For example, " 123 " passes and is
                    ' stored trimmed as "123". An empty string, "abc" or "0" raises
                    ' ZeroBookingIDException, which stops the detail from being written.
                    If IsNumeric(Resident.BookingID) AndAlso Resident.BookingID <> 0 Then
                        oNewDetail.BookingID = Resident.BookingID.Trim
                    Else
                        Throw New ZeroBookingIDException(Resident.DisplayName)
                    End If
                End If
            Else
                oNewDetail.BookingID = 0
            End If

            oNewDetail.DBNew()
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that forwards with ParentTrans = Nothing, so the gift card bill is not
    ''' attached to a parent transaction.
    ''' </summary>
    Public Function CreditCardReceipt(ByVal Amount As Integer, _
                            ByVal Comment As String, _
                            ByVal NoBillPayment As Boolean, _
                            ByVal PayOffBillIDs() As Long, _
                            ByVal PayOffGUID As String, _
                            ByVal AllowFundRedirection As Boolean, _
                            ByVal Depositor As String, _
                            ByVal DepositorAddress As String, _
                            ByVal SignatureGuid As Guid, _
                            ByVal GCNumber As String, ByVal DepositorInfo As DepositorDetails, ByVal GUIDREference As String) As Integer

        Return CreditCardReceipt(Amount, Comment, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, Depositor, DepositorAddress, SignatureGuid, GCNumber, Nothing, DepositorInfo, GUIDREference)
    End Function


    ''' <summary>
    ''' Records a credit-card purchase of gift card value. The gift card fund bills this entity for
    ''' Amount as a GiftCardDeposit into the fund's primary bank account. The resulting transaction
    ''' is then linked to the external card number GCNumber. Returns the new transaction ID.
    ''' </summary>
    Public Function CreditCardReceipt(ByVal Amount As Integer, _
                                      ByVal Comment As String, _
                                      ByVal NoBillPayment As Boolean, _
                                      ByVal PayOffBillIDs() As Long, _
                                      ByVal PayOffGUID As String, _
                                      ByVal AllowFundRedirection As Boolean, _
                                      ByVal Depositor As String, _
                                      ByVal DepositorAddress As String, _
                                      ByVal SignatureGuid As Guid, _
                                      ByVal GCNumber As String, _
                                      ByVal ParentTrans As Transaction, ByVal DepositorInfo As DepositorDetails, ByVal GUIDReference As String) As Integer
        Dim giftcard As FinancialEntity
        Dim oList As New FinancialEntityList
        ' The gift card fund is found by the GiftCardEntityID option. If that lookup returns no
        ' rows, the method throws before anything is written.
        oList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.GiftCardEntityID(""))
        If oList.Count > 0 Then
            giftcard = oList(0)
        Else
            Throw New Exception("Missing Gift Card Fund!")
        End If

        Dim SecondBankingFee As Integer = 0
        ' SecondBankingFee is always 0 here. BillInternal's result is converted with CInt, so an
        ' ID outside the Int32 range would raise an OverflowException.
        Dim tran As Integer = CInt(giftcard.BillInternal(ParentTrans, Me, Amount, Comment, Transaction.BillTypeEnum.GiftCardDeposit, giftcard.PrimaryBankAccountID, 0, modMisc.DateNow, modMisc.DateNow(), GUIDReference, 0, 0, 0, True, 0, True, True, 0, False, False, _
          NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, Nothing, Depositor, DepositorAddress, 0, 0, SecondBankingFee, SignatureGuid, String.Empty, 0, String.Empty, False, False, DepositorInfo))

        ' Links the external gift card number to the new transaction with the GiftCardTransaction
        ' interface code. This row is written only after the bill exists, because it needs the
        ' bill's TransactionID.
        Dim itli As New InterfaceTransactionDetailList
        Dim itl As InterfaceTransactionDetail = itli.NewInterfaceTransactionDetail
        itl.InterfaceTransactionID = GCNumber
        itl.TransactionID = tran
        itl.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.GiftCardTransaction
        itl.DBNew()

        Return tran
    End Function

    ''' <summary>
    ''' Older variant without SignatureGuid or ParentTrans. It calls the shorter BillInternal
    ''' overload and passes no second banking fee, signature, or the trailing arguments of the other
    ''' overload, then writes the same interface link.
    ''' </summary>
    Public Function CreditCardReceipt(ByVal Amount As Integer, _
                                      ByVal Comment As String, _
                                      ByVal NoBillPayment As Boolean, _
                                      ByVal PayOffBillIDs() As Long, _
                                      ByVal PayOffGUID As String, _
                                      ByVal AllowFundRedirection As Boolean, _
                                      ByVal Depositor As String, _
                                      ByVal DepositorAddress As String, _
                                      ByVal GCNumber As String, ByVal DepositorInfo As DepositorDetails, ByVal GUIDReference As String) As Integer
        Dim giftcard As FinancialEntity
        Dim oList As New FinancialEntityList
        oList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.GiftCardEntityID(""))
        If oList.Count > 0 Then
            giftcard = oList(0)
        Else
            Throw New Exception("Missing Gift Card Fund!")
        End If

        Dim tran As Integer = CInt(giftcard.BillInternal(Nothing, Me, Amount, Comment, Transaction.BillTypeEnum.GiftCardDeposit, giftcard.PrimaryBankAccountID, 0, modMisc.DateNow, modMisc.DateNow(), GUIDReference, 0, 0, 0, True, 0, True, True, 0, False, False, _
          NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, Nothing, Depositor, DepositorAddress, 0, 0))

        Dim itli As New InterfaceTransactionDetailList
        Dim itl As InterfaceTransactionDetail = itli.NewInterfaceTransactionDetail
        itl.InterfaceTransactionID = GCNumber
        itl.TransactionID = tran
        itl.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.GiftCardTransaction
        itl.DBNew()

        Return tran
    End Function

    ''' <summary>
    ''' Takes one receipt of TotalAmount into RedirectFund and then bills each resident's share
    ''' against it as a ResidentPay bill under that receipt. All of this runs in one joined database
    ''' transaction. Returns the receipt's transaction ID.
    ''' </summary>
    Public Shared Function GroupCashReceiptRedirected(ByVal Residents As FinancialEntityList, _
                                                      ByVal TotalAmount As Integer, _
                                                      ByVal RedirectFund As FinancialEntity, _
                                                      ByVal Amounts As Hashtable, _
                                                      ByVal AddType As Transaction.AddTypeEnum, _
                                                      ByVal Number As String, _
                                                      ByVal Comment As String, _
                                                      ByVal DateWritten As Date, _
                                                      ByVal DatePosted As Date, _
                                                      ByVal GUIDReference As String, _
                                                      ByVal IgnoreDebt As Boolean) As Long

        Dim TransactionID As Integer = 0

        ' An unset Date equals Date.MinValue, so either date left blank falls back to
        ' modMisc.DateNow.
        If DatePosted = Nothing Then
            DatePosted = modMisc.DateNow
        End If

        If DateWritten = Nothing Then
            DateWritten = modMisc.DateNow
        End If

        Try
            ' Everything from here to CommitTransaction is one unit. The Catch rolls back and
            ' rethrows, so a failure on any resident also undoes the fund receipt.
            GlobalSettings.Database.JoinTransaction()
            ' Any AddType other than ACH goes through CashReceipt. The ACH path uses the cash
            ' drawer's bank account and does not receive Number, GUIDReference or IgnoreDebt.
            If Not AddType = Transaction.AddTypeEnum.ACH Then
                TransactionID = RedirectFund.CashReceipt(GlobalSettings.Database, Nothing, _
                                                         TotalAmount, Comment, AddType, _
                                                         DateWritten, DatePosted, _
                                                         GUIDReference, 0, 0, IgnoreDebt, _
                                                         Nothing, "", 0, Nothing, Number, _
                                                         False, 0)
            Else
                TransactionID = RedirectFund.ACHReceipt(GlobalSettings.Database, Nothing, GlobalSettings.CashDrawer.BankAccountID, _
                                                         TotalAmount, Comment, _
                                                         DateWritten, DatePosted, _
                                                         Nothing, "", "", False)
            End If

            ' The receipt is reloaded by ID so that each resident bill can be parented to it and
            ' can reuse its BankAccountID.
            Dim ParentTrans As New TransactionList
            ParentTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)

            Dim ParentTran As Transaction = ParentTrans(0)

            For Each Resident As FinancialEntity In Residents
                ' A Hashtable returns Nothing for a missing key, and CInt(Nothing) is 0. A
                ' resident absent from Amounts is therefore still billed, with an amount of 0.
                Dim Amount As Integer = CInt(Amounts(Resident.EntityID))
                RedirectFund.BillInternal(ParentTran, Resident, Amount, _
                                           "Group Pay: " & Comment, _
                                           Transaction.BillTypeEnum.ResidentPay, _
                                           ParentTran.BankAccountID, 0, DateWritten, _
                                           DatePosted, "", 0, 0, 0, True, 0, True, False, _
                                           Nothing, 0, 0)
            Next
            GlobalSettings.Database.CommitTransaction()

            Return TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Builds a posted MoneyReceiptCombo parent transaction owned by the ReleaseGroupFundEntityID
    ''' fund. It then posts a cash or ACH receipt for each resident with a nonzero amount as a child
    ''' of that parent. Returns the parent's ID.
    ''' </summary>
    Public Shared Function GroupCashReceipt(ByVal Residents As FinancialEntityList, _
                                            ByVal Amounts As Hashtable, _
                                            ByVal AddType As Transaction.AddTypeEnum, _
                                            ByVal Number As String, _
                                            ByVal Comment As String, _
                                            ByVal DateWritten As Date, _
                                            ByVal DatePosted As Date, _
                                            ByVal GUIDReference As String, _
                                            ByVal IgnoreDebt As Boolean) As Long

        ' Blank dates default to DateTime.Now here, not to modMisc.DateNow as in
        ' GroupCashReceiptRedirected.
        If DatePosted = Nothing Then
            DatePosted = DateTime.Now()
        End If

        If DateWritten = Nothing Then
            DateWritten = DateTime.Now
        End If

        Try
            GlobalSettings.Database.JoinTransaction()

            ' The parent has to be saved with DBNew before any child receipt is posted, because
            ' the children need its TransactionID.
            Dim oTransaction As New Transaction
            oTransaction.Type = Transaction.TransactionType.ComboTransaction
            oTransaction.ComboType = Transaction.ComboTypeEnum.MoneyReceiptCombo
            oTransaction.DateWritten = DateWritten
            oTransaction.DatePosted = DatePosted
            oTransaction.IsPosted = True
            oTransaction.CommentOrig = Comment
            oTransaction.PrimaryEntityID = GlobalSettings.UserOptions.ReleaseGroupFundEntityID("")
            ' An empty GUIDReference leaves the parent's GUIDReference unset instead of storing an
            ' empty string.
            If GUIDReference.Length > 0 Then
                oTransaction.GUIDReference = GUIDReference
            End If
            oTransaction.DBNew()

            ' A single detail row carries the shared reference Number for the whole group.
            Dim oDetail As New TransactionDetail

            oDetail.TransactionID = oTransaction.TransactionID
            oDetail.AddItemNumber = Number
            oDetail.DBNew()

            For Each Resident As FinancialEntity In Residents
                ' The comparison is made on the raw Hashtable value. A missing key yields Nothing,
                ' which compares equal to 0, so residents without an entry are skipped, unlike in
                ' GroupCashReceiptRedirected.
                If Amounts(Resident.EntityID) <> 0 Then
                    If Not AddType = Transaction.AddTypeEnum.ACH Then
                        Resident.CashReceipt(GlobalSettings.Database, oTransaction, Amounts(Resident.EntityID), _
                                             Comment, AddType, DateWritten, DatePosted, GUIDReference, 0, 0, IgnoreDebt, Nothing, "", 0, _
                                             Nothing, _
                                             Number, False, 0)
                    Else
                        Resident.ACHReceipt(GlobalSettings.Database, oTransaction, GlobalSettings.CashDrawer.BankAccountID, Amounts(Resident.EntityID), _
                                            Comment, DateWritten, DatePosted, Nothing, "", "", False)
                    End If

                End If
            Next

            ' The commit happens only after every resident has been posted. Any exception before
            ' it goes to RollbackTransaction, and the exception is rethrown to the caller.
            GlobalSettings.Database.CommitTransaction()

            Return oTransaction.TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()

            Throw
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Splits a payroll amount for this resident in this order: savings, medical savings, rent
    ''' (unless BypassRent), the 40% withholding, then bill payments. Each step works on what the
    ''' earlier steps left.
    ''' </summary>
    Public Sub WVPayrollAllocation(ByVal ParentTrans As Transaction, ByVal Amount As Integer, _
                                   ByVal DateWritten As Date, _
                                   ByVal DatePosted As Date, _
                                   ByVal RCheck As RestrictionCheck, _
                                   ByVal BypassRent As Boolean, _
                                   ByVal JobAssignmentID As Integer)
        Dim SavingsAmount As Integer
        Dim MedicalSavingsAmount As Integer
        Dim TotalRentAmount As Integer = 0
        MedicalSavingsAmount = 0


        ' SavingsAmount and MedicalSavingsAmount stay 0 when their features are off, so the later
        ' subtractions are unaffected.
        If SavingsEnabled And GlobalSettings.UserOptions.SavingsAccountsEnabled("") Then
            SavingsAmount = SavingsTransferAmount(Amount)
            If SavingsAmount > 0 Then
                TransferToSavings(GlobalSettings.Database, ParentTrans, SavingsAmount, "Payroll Transfer to Savings", True, DateWritten, DatePosted, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False)
            End If

        End If

        If GlobalSettings.UserOptions.MedicalSavingsEnabled("") Then
            MedicalSavingsAmount = MedicalSavingsTransferAmount(Amount)

            If MedicalSavingsAmount > 0 Then
                TransferToSavings(GlobalSettings.Database, ParentTrans, MedicalSavingsAmount, "Payroll Transfer to Medical Savings", True, DateWritten, DatePosted, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical)
            End If
        End If

        ' All uncleared bills for this entity are loaded once. The same list is then re-filtered
        ' by PayWVRent and PayWVWithholding, and each of those sets its own filter before use.
        Dim UnpaidDebt As New TransactionList
        UnpaidDebt.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)

        If Not BypassRent Then
            ' Rent is figured on the net after both savings transfers. TotalRentAmount stays 0
            ' when BypassRent is set.
            TotalRentAmount = PayWVRent(ParentTrans, Amount - SavingsAmount - MedicalSavingsAmount, DateWritten, DatePosted, UnpaidDebt, RCheck, JobAssignmentID)
        End If

        Dim RemainingWithholding As Integer
        ' For example, Amount 10000 with savings 1000 and medical 0 gives CInt(9000 * 0.4) = 3600.
        ' Rent is not subtracted before this 40%.
        Dim WithholdingAmount As Integer = CInt((Amount - SavingsAmount - MedicalSavingsAmount) * 0.4)
        ' withholding amount is 40% of total amount for deposits.
        ' Get existing withholding amount from unpaid bills

        RemainingWithholding = PayWVWithholding(ParentTrans, WithholdingAmount, UnpaidDebt, DateWritten, DatePosted, GlobalSettings.CashDrawer.BankAccountID)
        Dim Cash As Integer = Amount - SavingsAmount - MedicalSavingsAmount - TotalRentAmount - RemainingWithholding ' If there are still withholding funds, be sure not to bill out cash for those
        Dim WVDebt As Integer
        Dim WVDebtFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WVFilingFeesFundID(""))
        Dim WVDebtAmount As Integer = 500
        ' Continuing the example, if rent took 1800 and withholding paid 3000, then 10000 - 1000 -
        ' 0 - 1800 - 3000 - 500 = 3700 is left for bill payments. A fixed 500 (WVDebtAmount) is
        ' always held back.
        Dim TotalCharged As Integer = Amount - SavingsAmount - MedicalSavingsAmount - TotalRentAmount - RemainingWithholding - WVDebt - WVDebtAmount
        If (TotalCharged > 0) Then
            Dim BillPayID As Integer = 0
            ' Bill payments are skipped entirely unless something is left after the 500 hold-back.
            ' The net after savings is passed as well.
            AttemptBillPayments(ParentTrans, BillPaymentTypeEnum.SpecifiedAmount, GlobalSettings.CashDrawer.BankAccountID, True, True, False, BillPayID, TotalCharged, True, Nothing, Amount - SavingsAmount - MedicalSavingsAmount, 0)
        End If

        ' pay rent first
        ' take out %40 withholdings
    End Sub

    ''' <summary>
    ''' Pays rent out of Amount and returns how much was applied. Returns 0 when the WVRentFundID
    ''' fund is not found.
    ''' </summary>
    Public Function PayWVRent(ByVal ParentTrans As Transaction, _
                              ByVal Amount As Integer, _
                              ByVal DateWritten As Date, dateposted As Date, _
                              ByVal UnpaidDebt As TransactionList, _
                              ByVal RCheck As RestrictionCheck, _
                              ByVal JobAssignmentID As Integer) As Integer
        ' Or pay in percents
        ' Get the highest rent percent of the jobs a person is assigned to

        Dim TotalRentAmount As Integer
        Dim RentFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WVRentFundID(""))

        If Not RentFund Is Nothing Then
            ' potentially pay in a rent bill
            Dim RentAmount As Integer = 0
            Dim oBill As Transaction

            Dim RequestedRentAmount As Integer = 0

            ' Get the highest rent percent - if it's greater than 0,
            ' use that, otherwise charge for the latest bill
            Dim HighestRentPercent As Integer = 0

            ' Looks up the job assignment with JobAssignmentID and takes the highest RentPercent
            ' among the resident worker jobs for its jobs. If there are no matches, the percent
            ' stays 0.
            Dim waj As New JobAssignmentsList
            Dim jal As New ResidentWorkerJobList
            waj.DBFind(True, JobAssignmentsList.DBFindEnum.ByID, JobAssignmentID, 0)
            For Each ja As JobAssignment In waj
                jal.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByJobID, ja.JobID, 0)
                For Each rwj As ResidentWorkerJob In jal
                    If rwj.RentPercent > HighestRentPercent Then
                        HighestRentPercent = CInt(rwj.RentPercent)
                    End If
                Next
            Next

            ' A percent above 0 creates a new rent bill for that share. For example, 9000 at 20%
            ' gives CInt(9000 * (20 / 100)) = 1800. In VB, "/" gives a Double, so 20 / 100 is 0.2
            ' and not 0.
            If HighestRentPercent > 0 Then
                ' if it's over 0, charge a specified %
                RentAmount = CInt(Amount * (HighestRentPercent / 100))

                ' Creates a SalesFees bill for RentFund through BillInternal. The returned ID is
                ' used to reload the bill so it can be paid at once.
                Dim BillNum As Long = BillInternal(ParentTrans, RentFund, RentAmount, _
                                                   "Payroll Rent Deduction", _
                                                   Transaction.BillTypeEnum.SalesFees, _
                                                   GlobalSettings.CashDrawer.BankAccountID, 0, DateWritten, dateposted, "", 0, 0, 0, False, 0, _
                                                   False, False, RCheck, 0, 0)
                Dim TR As New TransactionList
                TR.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillNum)
                ' The bill is paid immediately. The returned total is RequestedRentAmount as
                ' BillPayment leaves it, not RentAmount.
                TR(0).BillPayment(TR(0), TR(0), RentAmount, DateWritten, dateposted, RequestedRentAmount, GlobalSettings.CashDrawer.BankAccountID, False)
                TotalRentAmount = RequestedRentAmount
            Else
                ' Just get the latest rent bill - this section only applies to people
                ' who do not have rent NOT setup as a job assignment

                ' Overriding the RentAmount here - using 500, though ultimately, 
                ' the real rent bill should have ended up in people's orig debt table
                UnpaidDebt.ActivateFilter("SecEntityID = " & RentFund.EntityID, _
                                         "CollectPriority DESC, DateWritten ASC", _
                                         DataViewRowState.CurrentRows)
                ' Without a rent percent, existing rent bills are paid highest CollectPriority
                ' first, then oldest first, up to a fixed cap of 500.
                If UnpaidDebt.Count > 0 Then
                    RentAmount = 500
                    For Each oBill In UnpaidDebt
                        ' The cap is shared across bills. For example, if the first bill takes
                        ' 300, the next is offered 200, and the loop exits once the running total
                        ' reaches 500.
                        If (RentAmount - TotalRentAmount) > 0 Then
                            ' if there are multiple rent bills,
                            ' just bill out whatever is badly needed
                            oBill.BillPayment(oBill, ParentTrans, (RentAmount - TotalRentAmount), DateWritten, dateposted, RequestedRentAmount, GlobalSettings.CashDrawer.BankAccountID, False)
                            TotalRentAmount += RequestedRentAmount
                        Else
                            Exit For
                        End If
                    Next
                Else
                    TotalRentAmount = 0
                End If
            End If
        End If

        ' Stays 0 when the rent fund is missing or no rent bill is outstanding.
        Return TotalRentAmount
    End Function

    ''' <summary>
    ''' On entry, the three ByRef totals hold what is owed to each withholding category. On return
    ''' they hold how much of WithholdingAmount to pay to each. The return value is the share that
    ''' could not be placed anywhere.
    ''' </summary>
    Private Function CalculateWVWithholding(ByVal WithholdingAmount As Integer, ByRef ChildSupportTotal As Integer, _
                                            ByRef RestitutionTotal As Integer, ByRef OtherWithholdingTotal As Integer) As Integer
        Dim TotalChildSupportAmount As Integer
        Dim RestitutionAmount As Integer
        Dim OtherWithholdingAmount As Integer

        ' The amounts owed on entry are kept because the ByRef totals are overwritten below, and
        ' the leftover pass needs the original debts.
        Dim OldChildSupportTotal As Integer = ChildSupportTotal
        Dim OldRestitutionTotal As Integer = RestitutionTotal
        Dim OldOtherWithholdingTotal As Integer = OtherWithholdingTotal

        ' If no child support is owed, 75% of the withholding amount goes to restitution
        ' and the rest to other withholdings. Otherwise child support gets 50%,
        ' restitution 25% and other withholdings the rest.

        If ChildSupportTotal = 0 Then
            ' CInt rounds half to even. For example, WithholdingAmount 6 gives restitution
            ' CInt(4.5) = 4 and other 2. With child support owed, 1000 splits into 500, 250 and
            ' 250.
            RestitutionAmount = CInt(WithholdingAmount * 0.75)
            OtherWithholdingAmount = WithholdingAmount - RestitutionAmount
        Else
            TotalChildSupportAmount = CInt(WithholdingAmount * 0.5)
            RestitutionAmount = CInt(WithholdingAmount * 0.25)
            OtherWithholdingAmount = WithholdingAmount - TotalChildSupportAmount - RestitutionAmount
        End If

        Dim WithholdingRemaining As Integer = 0

        ' Each category's share is capped at what is owed. A share above the debt leaves the total
        ' at the debt and adds the excess to WithholdingRemaining. A share within the debt
        ' replaces the total with the share.
        If TotalChildSupportAmount > ChildSupportTotal Then
            WithholdingRemaining += (TotalChildSupportAmount - ChildSupportTotal)
        Else
            ChildSupportTotal = TotalChildSupportAmount
        End If

        If RestitutionAmount > RestitutionTotal Then
            WithholdingRemaining += (RestitutionAmount - RestitutionTotal)
        Else
            RestitutionTotal = RestitutionAmount
        End If

        If OtherWithholdingAmount > OtherWithholdingTotal Then
            WithholdingRemaining += (OtherWithholdingAmount - OtherWithholdingTotal)
        Else
            OtherWithholdingTotal = OtherWithholdingAmount
        End If

        ' Now, double-check if any money is left over
        ' and apply it to restitution, other withholding and child support,
        ' in that order, up to what is owed on each

        If WithholdingRemaining > 0 Then
            ' The leftover goes first to restitution, up to its remaining debt. For example, with
            ' W 1000, no child support, restitution owed 2000 and other owed 100, the split is 750
            ' and 250. Other is capped at 100, leaving 150 over, and restitution becomes 750 + 150
            ' = 900.
            If OldRestitutionTotal > RestitutionAmount Then
                If (OldRestitutionTotal - RestitutionAmount) > WithholdingRemaining Then
                    RestitutionTotal = RestitutionAmount + WithholdingRemaining
                    WithholdingRemaining = 0
                Else
                    ' apply remaining to restitution
                    RestitutionTotal = RestitutionTotal + (OldRestitutionTotal - RestitutionAmount)
                    WithholdingRemaining = WithholdingRemaining - (OldRestitutionTotal - RestitutionAmount)

                End If

            End If
        End If

        ' Whatever restitution could not absorb goes next to other withholdings, again only up to
        ' what was owed there.
        If WithholdingRemaining > 0 Then
            If OldOtherWithholdingTotal > OtherWithholdingAmount Then
                ' Take some from the leftovers and add to the other withholding total
                If (OldOtherWithholdingTotal - OtherWithholdingAmount) > WithholdingRemaining Then
                    OtherWithholdingTotal = OtherWithholdingAmount + WithholdingRemaining
                    WithholdingRemaining = 0
                Else
                    OtherWithholdingTotal = OtherWithholdingTotal + (OldOtherWithholdingTotal - OtherWithholdingAmount)
                    WithholdingRemaining = WithholdingRemaining - (OldOtherWithholdingTotal - OtherWithholdingAmount)
                End If
            End If
        End If

        ' Child support gets the last of the leftover. When none was owed, both values are 0 and
        ' this block is skipped.
        If WithholdingRemaining > 0 Then
            If OldChildSupportTotal > TotalChildSupportAmount Then
                ' Take some from the leftovers and add to the child support total
                If (OldChildSupportTotal - TotalChildSupportAmount) > WithholdingRemaining Then
                    ChildSupportTotal = TotalChildSupportAmount + WithholdingRemaining
                    WithholdingRemaining = 0
                Else
                    ChildSupportTotal = ChildSupportTotal + (OldChildSupportTotal - TotalChildSupportAmount)
                    WithholdingRemaining = WithholdingRemaining - (OldChildSupportTotal - TotalChildSupportAmount)
                End If
            End If
        End If

        ' For example, with W 1000, nothing owed for child support, restitution owed 600 and other
        ' owed 100, the payments are 600 and 100 and 300 is returned.
        Return WithholdingRemaining
    End Function

    ' Doesn't totally allocate, pays what's there
    ' Takes the total amount and pays the different categories properly
    Public Function PayWVWithholding(ByVal ParentTrans As Transaction, _
                                     ByVal WithholdingAmount As Integer, _
                                     ByVal UnpaidDebt As TransactionList, _
                                     ByVal DateWritten As Date, _
                                     ByVal DatePosted As Date, _
                                     ByVal BankAccountID As Integer) As Integer
        ' Totals the open balance (WriteAmount - ClrAmount) on UnpaidDebt for each of the child
        ' support, restitution and other withholding funds. CalculateWVWithholding then splits
        ' WithholdingAmount across those balances, and each fund's bills are paid evenly up to its
        ' share.
        Dim ChildSupportPayment As Integer
        Dim RestitutionPayment As Integer
        Dim OtherWithholdingPayment As Integer

        Dim ChildSupportFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WVChildSupportFundID(""))
        Dim RestitutionFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WVRestitutionFundID(""))
        Dim OtherWithholdingFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WVOtherWithholdingFundID(""))
        Dim ChildSupportOrig As Integer = 0
        Dim RestitutionOrig As Integer = 0
        Dim OtherWithholdingOrig As Integer = 0

        ' A fund that is not configured keeps its balance at 0, so it receives no share in the
        ' split except through the 50% child-support branch.
        If Not ChildSupportFund Is Nothing Then
            Dim WorkingBill As Transaction
            UnpaidDebt.ActivateFilter("SecEntityID = " & ChildSupportFund.EntityID, "", DataViewRowState.CurrentRows)
            For Each WorkingBill In UnpaidDebt
                ChildSupportOrig += WorkingBill.WriteAmount - WorkingBill.ClrAmount
            Next
        End If

        If Not RestitutionFund Is Nothing Then
            Dim WorkingBill As Transaction
            UnpaidDebt.ActivateFilter("SecEntityID = " & RestitutionFund.EntityID, "", DataViewRowState.CurrentRows)
            For Each WorkingBill In UnpaidDebt
                RestitutionOrig += WorkingBill.WriteAmount - WorkingBill.ClrAmount
            Next
        End If

        If Not OtherWithholdingFund Is Nothing Then
            Dim WorkingBill As Transaction
            UnpaidDebt.ActivateFilter("SecEntityID = " & OtherWithholdingFund.EntityID, "", DataViewRowState.CurrentRows)
            For Each WorkingBill In UnpaidDebt
                OtherWithholdingOrig += WorkingBill.WriteAmount - WorkingBill.ClrAmount
            Next
        End If

        ' The return value is not used here. The ByRef balances now hold the amount to pay to each
        ' fund.
        CalculateWVWithholding(WithholdingAmount, ChildSupportOrig, RestitutionOrig, OtherWithholdingOrig)

        ' Each fund's bills are re-filtered and sorted by CollectPriority DESC, DateWritten ASC
        ' before being paid evenly. A fund with a zero share is skipped.
        If Not ChildSupportFund Is Nothing Then
            If ChildSupportOrig > 0 Then
                UnpaidDebt.ActivateFilter("SecEntityID = " & ChildSupportFund.EntityID, _
                                           "CollectPriority DESC, DateWritten ASC", _
                                           DataViewRowState.CurrentRows)
                UnpaidDebt.PayAllBillsEvenly(ParentTrans, ChildSupportOrig, DateWritten, DatePosted, ChildSupportPayment, BankAccountID)
            End If
        End If

        If Not RestitutionFund Is Nothing Then
            If RestitutionOrig > 0 Then
                UnpaidDebt.ActivateFilter("SecEntityID = " & RestitutionFund.EntityID, _
                                        "CollectPriority DESC, DateWritten ASC", _
                                        DataViewRowState.CurrentRows)
                UnpaidDebt.PayAllBillsEvenly(ParentTrans, RestitutionOrig, DateWritten, DatePosted, RestitutionPayment, BankAccountID)
            End If
        End If

        If Not OtherWithholdingFund Is Nothing Then
            If OtherWithholdingOrig > 0 Then
                UnpaidDebt.ActivateFilter("SecEntityID = " & OtherWithholdingFund.EntityID, _
                                          "CollectPriority DESC, DateWritten ASC", _
                                          DataViewRowState.CurrentRows)
                UnpaidDebt.PayAllBillsEvenly(ParentTrans, OtherWithholdingOrig, DateWritten, DatePosted, OtherWithholdingPayment, BankAccountID)
            End If
        End If

        ' Returns the sum of the three payment figures handed to PayAllBillsEvenly. Any fund that
        ' was skipped contributes 0. Callers subtract this from the cash they still have.
        Return ChildSupportPayment + RestitutionPayment + OtherWithholdingPayment
    End Function

    ''' <summary>
    ''' Overload that passes ByPassSavings = False.
    ''' </summary>
    Public Sub IncomingCashAllocation(ByVal Database As clDatabase.Database, ByVal Amount As Integer, ByVal oTransaction As Transaction, ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal FirstPayoffGUID As String)
        IncomingCashAllocation(Database, Amount, oTransaction, NoBillPayment, PayOffBillIDs, FirstPayoffGUID, False)
    End Sub

    ''' <summary>
    ''' Overload that passes TransferCheck = False.
    ''' </summary>
    Public Sub IncomingCashAllocation(ByVal Database As clDatabase.Database, ByVal Amount As Integer, ByVal oTransaction As Transaction, ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal FirstPayoffGUID As String, ByVal ByPassSavings As Boolean)
        IncomingCashAllocation(Database, Amount, oTransaction, NoBillPayment, PayOffBillIDs, FirstPayoffGUID, ByPassSavings, False)
    End Sub

    ''' <summary>
    ''' Overload that uses modMisc.DateNow for both the deposit dates.
    ''' </summary>
    Public Sub IncomingCashAllocation(ByVal Database As clDatabase.Database, _
                                      ByVal Amount As Integer, _
                                      ByVal oTransaction As Transaction, _
                                      ByVal NoBillPayment As Boolean, _
                                      ByVal PayOffBillIDs() As Long, _
                                      ByVal FirstPayoffGUID As String, _
                                      ByVal ByPassSavings As Boolean, _
                                      ByVal TransferCheck As Boolean)
        IncomingCashAllocation(Database, Amount, oTransaction, NoBillPayment, PayOffBillIDs, FirstPayoffGUID, ByPassSavings, TransferCheck, modMisc.DateNow, modMisc.DateNow)
    End Sub

    ''' <summary>
    ''' Allocates an incoming deposit of Amount for this entity: savings, medical savings, WV
    ''' withholding, then either the listed payoff bills or a general bill payment. NoBillPayment
    ''' skips only the bill-payment step.
    ''' </summary>
    Public Sub IncomingCashAllocation(ByVal Database As clDatabase.Database, _
                                     ByVal Amount As Integer, _
                                     ByVal oTransaction As Transaction, _
                                     ByVal NoBillPayment As Boolean, _
                                     ByVal PayOffBillIDs() As Long, _
                                     ByVal FirstPayoffGUID As String, _
                                     ByVal ByPassSavings As Boolean, _
                                     ByVal TransferCheck As Boolean, _
                                     ByVal DateWritten As Date, _
                                     ByVal DatePosted As Date)
        ' This function generates everything needed for the deposit, bill payment, and 
        ' relevant transactions / transaction details for both the 
        ' officer money receipt AND group deposit process
        Dim SavingsAmount As Long
        Dim MedicalSavingsAmount As Long
        Dim DoSavings As Boolean

        ' Regular savings are taken only on an ordinary deposit: no payoff bills, not bypassed,
        ' not a transfer check, and no transaction or a transaction whose bank account is not
        ' ACHOnly.
        If (PayOffBillIDs Is Nothing OrElse PayOffBillIDs.Length = 0) AndAlso ByPassSavings = False AndAlso TransferCheck = False Then
            DoSavings = oTransaction Is Nothing OrElse Not GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, oTransaction.BankAccountID).ACHOnly
        Else
            DoSavings = False
        End If

        If DoSavings Then
            If GlobalSettings.UserOptions.SavingsAccountsEnabled("") And EntityGroup = EntityGroupEnum.Resident Then
                If GlobalSettings.UserOptions.SavingsPercent("") > 0 Then
                    If SavingsEnabled Then
                        SavingsAmount = SavingsTransferAmount(Amount)
                        If SavingsAmount > 0 Then
                            ' With a transaction, the transfer uses its dates and bank account.
                            ' Without one, it uses the passed dates and the cash drawer's account.
                            TransferToSavings(Database, oTransaction, SavingsAmount, "Transfer to Savings", True, If(oTransaction Is Nothing, DateWritten, oTransaction.DateWritten), If(oTransaction Is Nothing, DatePosted, oTransaction.DatePosted), "", 0, 0, If(oTransaction Is Nothing, GlobalSettings.CashDrawer.BankAccountID, oTransaction.BankAccountID), False)
                        ElseIf SavingsAmount < 0 Then
                            ' A negative computed amount is treated as 0, so it cannot inflate the
                            ' amounts derived from Amount - SavingsAmount below.
                            SavingsAmount = 0
                        End If
                    End If
                End If
            End If
        End If

        ' Medical savings ignore PayOffBillIDs and ByPassSavings, but still require a resident, no
        ' transfer check, a non-ACHOnly account and SavingsEnabled.
        If GlobalSettings.UserOptions.MedicalSavingsEnabled("") And EntityGroup = EntityGroupEnum.Resident AndAlso TransferCheck = False Then
            ' am I ever called from a check?.. not necessarily on the officer screen..
            ' so transfers need to be blocked at a higher level
            If oTransaction Is Nothing OrElse Not GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, oTransaction.BankAccountID).ACHOnly Then
                If GlobalSettings.UserOptions.MedicalSavingsPercent("") > 0 Then
                    If SavingsEnabled Then
                        MedicalSavingsAmount = MedicalSavingsTransferAmount(Amount)
                        If MedicalSavingsAmount > 0 Then
                            TransferToSavings(Database, oTransaction, MedicalSavingsAmount, "Transfer to Medical Savings", True, If(oTransaction Is Nothing, DateWritten, oTransaction.DateWritten), If(oTransaction Is Nothing, DatePosted, oTransaction.DatePosted), "", 0, 0, If(oTransaction Is Nothing, GlobalSettings.CashDrawer.BankAccountID, oTransaction.BankAccountID), False, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical)
                        ElseIf MedicalSavingsAmount < 0 Then
                            MedicalSavingsAmount = 0
                        End If
                    End If
                End If
            End If
        End If

        ' Similar changes for WV bill payment
        Dim RemainingWithholding As Long
        ' DateWritten and DatePosted are for the DEPOSIT... not the bill pays
        If GlobalSettings.UserOptions.WVWithholdingsOnDepositsEnabled("") AndAlso _
            NoBillPayment = False AndAlso TransferCheck = False AndAlso _
            (PayOffBillIDs Is Nothing OrElse PayOffBillIDs.Length = 0) AndAlso _
            EntityGroup = EntityGroupEnum.Resident Then

            ' Code for withholding directly from the deposit
            ' default WV withholding amount is 40% if no specific amounts are set

            Dim WithholdingAmount As Integer = CInt((Amount - SavingsAmount - MedicalSavingsAmount) * 0.4)
            ' withholding amount is 40% of total amount for deposits.
            ' Get existing withholding amount from unpaid bills

            Dim UnpaidDebt As New TransactionList
            ' The withholding path reads oTransaction.BankAccountID, so a transaction must be
            ' supplied whenever this branch runs.
            UnpaidDebt.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)

            ' RemainingWithholding receives the amount PayWVWithholding actually paid. That amount
            ' is subtracted before the general bill payment below.
            RemainingWithholding = PayWVWithholding(oTransaction, WithholdingAmount, UnpaidDebt, DateWritten, DatePosted, oTransaction.BankAccountID)
        End If

        Dim PaAmount As Long

        ' Specified bill ID - pay only a specific bill
        ' Used by cash receipt form and bill payment form
        If Not NoBillPayment Then ' officer money
            ' Explicit payoff bills are paid in the order given. A Bond goes through BondPayment,
            ' and any other type through BillPayment. Both use the current time rather than the
            ' deposit dates.
            If Not PayOffBillIDs Is Nothing AndAlso PayOffBillIDs.Length > 0 Then
                ' officer money, bill payment specific
                If FirstPayoffGUID Is Nothing Then
                    FirstPayoffGUID = String.Empty
                End If

                Dim PayoffBill As New TransactionList
                Dim PayoffTran As Transaction
                Dim BillID As Integer
                ' Each ID is looked up by TransactionByID. The loop stops once Amount is 0 or
                ' below.
                For Each BillID In PayOffBillIDs
                    PayoffBill.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
                    If PayoffBill.Count > 0 Then
                        PayoffTran = PayoffBill(0)
                        If PayoffTran.Type = Transaction.TransactionType.Bond Then
                            Transaction.BondPayment(PayoffTran, oTransaction, Amount, "", modMisc.DateNow, modMisc.DateNow, oTransaction.BankAccountID, FirstPayoffGUID)
                        Else
                            oTransaction.BillPayment(PayoffTran, oTransaction, Amount, modMisc.DateNow, modMisc.DateNow, PaAmount, oTransaction.BankAccountID, False, True)
                        End If
                        If Amount <= 0 Then
                            Exit For
                        End If
                    Else
                        ' Throws ArgumentException when a listed bill ID is not found.
                        Throw New ArgumentException("Cannot find original bill for payment.")
                    End If
                Next
            Else
                ' Do bill payments when there's a specific amount to charge, 
                ' and pay every bill the exact amount.. 
                If GlobalSettings.UserOptions.WVWithholdingsOnDepositsEnabled("") Then
                    ' Charge a default filing fee amount, but realize that the decision on which bills to pay 
                    ' must be up to a person, NOT the computer!

                    Dim ExtraFee As Integer = 500
                    ' For example, Amount 10000, savings 1000, medical 500 and 3400 withheld give
                    ' 10000 - 1000 - 500 - 3400 - 500 = 4600 for bill payments. A result of 0 or
                    ' less skips payment.
                    Dim SpecifiedFeeAmount As Long = Amount - SavingsAmount - MedicalSavingsAmount - RemainingWithholding - ExtraFee
                    Dim PaySpecificFeeAmount As Long = 0
                    If SpecifiedFeeAmount > 0 Then
                        AttemptBillPayments(oTransaction, BillPaymentTypeEnum.SpecifiedAmount, oTransaction.BankAccountID, True, False, False, PaySpecificFeeAmount, SpecifiedFeeAmount, False, Nothing, 0, CInt(Amount - SavingsAmount - MedicalSavingsAmount))
                    End If
                Else
                    ' Without WV withholdings, bill payment gets the savings total and the amount
                    ' left after savings, and no 500 is held back.
                    AttemptBillPayments(oTransaction, BillPaymentTypeEnum.SpecifiedAmount, oTransaction.BankAccountID, True, False, False, MedicalSavingsAmount + SavingsAmount, Amount - SavingsAmount - MedicalSavingsAmount, False)
                End If
            End If
        End If
    End Sub

End Class
