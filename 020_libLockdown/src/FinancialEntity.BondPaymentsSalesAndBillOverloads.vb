' Records money movements for a financial entity: kiosk cash applied to active bonds, a full
' payoff of chosen bonds, a tax split for bills, merchandise sales settled through a craft fund,
' and a chain of BillInternal overloads. Each short BillInternal form fills in defaults and
' forwards to a longer one. The tax-aware form runs CalculateTaxAmounts first, then passes the
' subtotal and the tax separately to the 29-argument form. From there, parameters are added in
' turn: cash drawer, amount paid, signature, payment GUID, debt number and a phone-time flag.
' BondPayoff and MerchandiseSale join the shared GlobalSettings.Database transaction, commit only
' after all their writes, and on any exception roll back and rethrow. BondPayoff tracks a
' resident's balance locally while paying bonds in list order.
Partial Public Class FinancialEntity
	Inherits TableBase
	Implements ISecurityItem

	''' <summary>
	''' Applies the kiosk cash in Amount to this entity's active bonds, optionally only those whose
	''' IDs are in BondsToBePay. If the admit-kit options are on and Amount is still positive
	''' afterwards, the remainder goes to IncomingCashAllocation against this entity's outstanding
	''' admit-kit bills. Every payment and the final allocation use ParentTrans as their parent.
	''' </summary>
	Public Sub KioskBondpayment(ParentTrans As Transaction, ByVal BankAccountID As Integer, ByVal Amount As Integer, ByVal Comment As String, ByVal BondsToBePay As List(Of Integer))
		' get a list of active bonds
		' pay off the bonds with the lowest amount first
		' bonds that are failed should be paid off using other collection methods

		' first, get all active bonds
		Dim Bonds As New TransactionList
		' ParentTrans is checked before any database read because every bond payment and the
		' allocation hang off it; without it the call fails before anything is paid.
		If ParentTrans Is Nothing Then
			Throw New BondException("Parent Transaction must be specified for kiosk bond payment.")
		End If

		Bonds.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, EntityID)

		' A Nothing or empty BondsToBePay leaves every active bond eligible. Otherwise the integer
		' IDs are joined into a filter such as TransactionID IN (12,15,40).
		If Not BondsToBePay Is Nothing AndAlso BondsToBePay.Count > 0 Then
			Bonds.ActivateFilter(String.Format("TransactionID IN ({0})", String.Join(",", BondsToBePay)), "", DataViewRowState.CurrentRows)
		End If
		' Sorting by WriteAmount ascending gives the smallest-first order described above, e.g.
		' bonds of 200, 500 and 1000 are visited in that order.
		Bonds.ActivateFilter("", "WriteAmount ASC", DataViewRowState.CurrentRows)

		' Each bond is paid with the current Amount, the kiosk text plus the caller's comment, and
		' today's date as both written and posted date; once Amount is zero or below, the loop
		' stops and the remaining bonds are left untouched.
		For Each ATrans As Transaction In Bonds
			If Amount > 0 Then
				Transaction.BondPayment(ATrans, ParentTrans, Amount, "Bond payment from kiosk." & Environment.NewLine & Comment, DateNow, DateNow, BankAccountID, "")
			Else
				Exit For
			End If
		Next

		' The admit-kit step needs the display option, at least one of the two kits enabled, and
		' money left after the bonds; with Amount at 0 nothing further happens.
		If GlobalSettings.UserOptions.ATMDisplayAdmitKitDebt("") AndAlso (GlobalSettings.UserOptions.AdmitKitEnabled("") OrElse GlobalSettings.UserOptions.SecondAdmitKitEnabled("")) AndAlso Amount > 0 Then
			Dim SecondAdmitKitCount As Integer = 0
			Dim SecondAdmitKitBills As New TransactionList
			Dim AdmitKitCount As Integer = 0
			Dim AdmitKitBills As New TransactionList

			If GlobalSettings.UserOptions.ATMDisplayAdmitKitDebt("") Then
				' A kit counts only when it is enabled and its sale entity ID is above zero;
				' otherwise its list is never loaded and its count stays 0.
				If GlobalSettings.UserOptions.AdmitKitEnabled("") AndAlso GlobalSettings.UserOptions.AdmitKitSaleEntityID("") > 0 Then
					' Loads this entity's active bills, then keeps only those whose SecEntityID is
					' the kit's sale entity, so bills for other sales are not part of the
					' allocation.
					AdmitKitBills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, EntityID)
					AdmitKitBills.ActivateFilter("SecEntityID=" & GlobalSettings.UserOptions.AdmitKitSaleEntityID(""), "", DataViewRowState.CurrentRows)
					AdmitKitCount = AdmitKitBills.Count
				End If
				If GlobalSettings.UserOptions.SecondAdmitKitEnabled("") AndAlso GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID("") > 0 Then
					' Same query, filtered on the second kit's sale entity. If both settings name
					' the same sale entity, each matching bill is counted in both lists and its ID
					' appears twice in the array below.
					SecondAdmitKitBills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, EntityID)
					SecondAdmitKitBills.ActivateFilter("SecEntityID=" & GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID(""), "", DataViewRowState.CurrentRows)
					SecondAdmitKitCount = SecondAdmitKitBills.Count
				End If
			End If

			' VB array bounds are inclusive, so an upper bound of count minus 1 gives exactly one
			' slot per bill; with both counts 0 the bound is -1 and the array is empty. First-kit
			' IDs fill the front and second-kit IDs follow, e.g. 2 and 1 bills use slots 0-1 and
			' then 2.
			Dim bills(SecondAdmitKitCount + AdmitKitCount - 1) As Long
			Dim index As Integer = 0
			For Each abill As Transaction In AdmitKitBills
				bills(index) = abill.TransactionID
				index += 1
			Next
			For Each abill As Transaction In SecondAdmitKitBills
				bills(index) = abill.TransactionID
				index += 1
			Next
			' Whatever Amount is left after the bond loop is offered to these bills under the same
			' parent transaction.
			IncomingCashAllocation(GlobalSettings.Database, Amount, ParentTrans, False, bills, "")
		End If
	End Sub

	''' <summary>
	''' Used to pay of multiple bonds (bond collectors) for the provided resident to be paid out in check
	''' </summary>
	''' <param name="Resident"></param>
	''' <param name="Bonds"></param>
	''' <param name="BankAccountID"></param>
	''' <param name="GUIDReference"></param>
	''' <returns>Returns the transaction group ids of the individual bon payment transactions.</returns>
	''' <remarks></remarks>
	Public Function BondPayoff(ByVal Resident As FinancialEntity, ByVal Bonds As TransactionList, ByVal BankAccountID As Integer, ByVal GUIDReference As String) As Long()
		' make sure each bond belongs to the resident
		For Each Bond As Transaction In Bonds
			' Ownership of every bond is checked before the database transaction is joined, so one
			' bond of another entity rejects the whole payoff with nothing written.
			If Not Bond.PrimaryEntityID = Resident.EntityID Then
				Throw New BondException("One of the bonds does not belong to the provided resident.")
			End If
		Next

		Dim Count As Integer = 0
		Dim success As Boolean
		' New Long(Bonds.Count) sets the upper bound, so there are Bonds.Count + 1 slots. Paid
		' bonds fill from slot 0 in list order, skipped bonds take no slot, and unused trailing
		' slots stay 0.
		Dim output As Long() = New Long(Bonds.Count) {}
		' The balance is read once before the loop and then tracked locally; it is not read again
		' after each payment.
		Dim EntityBalance As Integer = Resident.GetPrimaryAccountBalance(BankAccountID)

		Try
			' Joining the shared database transaction makes the combo record and all bond payments
			' commit or roll back together.
			GlobalSettings.Database.JoinTransaction()

			' LB-2184:  BondPayments will add the salesfees for the bonds all on one transaction
			Dim ComboTransaction As New Transaction
			' The combo record is saved before the loop so it already exists as the parent when
			' each BondPayment is written. An empty GUIDReference leaves its reference unset, and
			' a Nothing GUIDReference throws on .Length inside the Try, which rolls everything
			' back.
			With ComboTransaction
				.Type = Transaction.TransactionType.ComboTransaction
				.CommentOrig = "Bond Payoff"
				If GUIDReference.Length > 0 Then
					.GUIDReference = GUIDReference
				End If
				.DateWritten = DateNow
				.DatePosted = DateNow
				.DBNew(Nothing)
			End With

			' Bonds are taken in the order given, not sorted. Each is paid its outstanding
			' WriteAmount minus ClrAmount only if the running balance covers it; e.g. balance 500
			' with outstanding 300, 400 and 150 pays 300 (200 left), skips 400, then pays 150 (50
			' left).
			For Each Bond As Transaction In Bonds
				' Check account balance for sufficient funds
				If (Bond.WriteAmount - Bond.ClrAmount) > EntityBalance Then
					Continue For
				End If

				' The group ID from BondPayment goes into the next free slot, and the balance
				' drops by the amount just paid so later bonds see only what remains.
				output(Count) = Transaction.BondPayment(Bond, ComboTransaction, (Bond.WriteAmount - Bond.ClrAmount), "Individual Bond Payoff", DateNow, DateNow, BankAccountID, "")
				EntityBalance -= (Bond.WriteAmount - Bond.ClrAmount)
				Count += 1
			Next
			' Commit happens after every affordable bond is paid; a bond that is too large is
			' skipped without raising anything.
			GlobalSettings.Database.CommitTransaction()

		Catch ex As Exception
			' Any failure, including one from the combo insert, undoes the whole payoff and
			' rethrows the original exception unchanged.
			GlobalSettings.Database.RollbackTransaction()
			Throw
		End Try

		Return output
	End Function
	''' <summary>
	''' Splits a bill into a subtotal and a tax figure, both returned through the ByRef arguments.
	''' TaxPercent is a fraction, so 0.08 means 8 percent. With tax outside the price, taxable 1000
	''' and non-taxable 200 at 0.08 give tax 80 and total 1200; the tax is reported separately, not
	''' added to the total. Double results are stored into Integer, so VB rounds them, halves to
	''' even.
	''' </summary>
	Public Shared Sub CalculateTaxAmounts(ByVal TaxableAmount As Integer, ByVal nontaxableamount As Integer, ByVal TaxPercent As Double, ByVal SalesTaxInPrice As Boolean, ByRef TotalAmount As Integer, ByRef TaxToCollect As Integer)
		If TaxableAmount < 0 Or nontaxableamount < 0 Then
			Throw New Exception("Bill amounts cannot be less than zero.")
		End If

		' A rate above 1.0 is refused; exactly 1.0 is still allowed.
		If TaxPercent > 1.0 Then
			Throw New Exception("Tax percentage cannot exceed 1.0")
		End If

		' Zero or any negative rate means no tax, including the -1.0 that the shorter BillInternal
		' overloads pass. The total is then the larger of the two amounts, not their sum: taxable
		' 500 with non-taxable 300 gives 500.
		If TaxPercent <= 0.0 Then
			' taxpercent is zero, sales tax in price setting is irrelevant
			If TaxableAmount > nontaxableamount Then
				' user cannot set subtotal lower than taxable amount if taxpercent is zero
				TotalAmount = TaxableAmount
			Else
				TotalAmount = nontaxableamount
			End If
			TaxToCollect = 0

		ElseIf SalesTaxInPrice = False Then
			' taxpercent > 0 and sales tax is not included in the provided price
			TaxToCollect = TaxableAmount * TaxPercent
			' dtt158 - after taxtocollect calculated add on the non-taxable amount
			' amount should already include non taxable amount
			' total of taxable + nontaxable should be total amount (Subtotal of taxable and non taxable amounts)
			TotalAmount = TaxableAmount + nontaxableamount

		ElseIf SalesTaxInPrice = True Then
			' LB-1155 - If taxpercent  is not zero (checked above), and the sales tax is in the price, extract the sales tax from the price
			' i.e. If 150 is the price, subtract the amount of the price before tax from the price to get the total sales tax
			' the amount does not have to be added to the total as sales tax because the user already has paid it. 
			TaxToCollect = TaxableAmount - TaxableAmount / (1.0 + TaxPercent)
			' Tax is pulled out of a tax-inclusive price. For example, 1100 at 0.10 gives 1100 -
			' 1100/1.1 = 100 tax and a total of 1000 plus the non-taxable part, so TotalAmount is
			' the pre-tax subtotal here too.
			TotalAmount = TaxableAmount - TaxToCollect + nontaxableamount
		Else
			TotalAmount = nontaxableamount
			TaxToCollect = 0
		End If
	End Sub
	''' <summary>
	''' Bill/payment internally for the two.
	''' </summary>
	''' <param name="ParentTrans"></param>
	''' <param name="Amount"></param>
	''' <param name="Comment"></param>
	''' <param name="DateWritten"></param>
	''' <param name="DatePosted"></param>
	''' <param name="Type"></param>
	''' <remarks></remarks>
	Public Function MerchandiseSale(ByVal ParentTrans As Transaction, _
	 ByVal Amount As Integer, _
	 ByVal Comment As String, _
	 ByVal DateWritten As DateTime, _
	 ByVal DatePosted As DateTime, _
	 ByVal Type As MerchandiseSaleTypes, _
	 ByVal SaleEntity As FinancialEntity, _
	 ByVal BankAccountID As Integer, _
	 ByVal GUIDReference As String) As Long

		' Records a sale of this entity's merchandise to SaleEntity. For a resident sale the buyer
		' is billed with the craft fund as payee; for an outside sale a cash receipt is posted on
		' SaleEntity. The craft fund is then billed for the seller's share, payable to Me, net of
		' tax and of a tenth of the pre-tax price.
		Dim ResidentPurchaseTrans As New TransactionList
		Dim SaleTran As Transaction

		Dim fundlist As New FinancialEntityList
		Dim fund As FinancialEntity

		Dim tid As Long = 0

		Dim adjAmount, total, taxcharged As Integer
		Dim tempid As Long = 0


		' A seller cannot be its own buyer. For a resident sale, the buyer cannot be a fund, and
		' the buyer's main resident balance must cover the full Amount. These checks run before
		' any database work.
		If SaleEntity.EntityID = EntityID Then
			Throw New Exception("Residents cannot sell an item to themselves")
		End If
		If Type = MerchandiseSaleTypes.ResidentSale And SaleEntity.EntityGroup = EntityGroupEnum.SiteFund Then
			Throw New Exception("Merchandise cannot be sold to a fund.")
		End If
		If Type = MerchandiseSaleTypes.ResidentSale Then
			If SaleEntity.GetTotalResidentBalance2(ResidentBalanceType.ResidentBalanceTypeEnum.Main) < Amount Then
				Throw New Exception("The resident purchasing the item does not have enough money to make this purchase")
			End If
		End If


		' Create a bill on the Buyers account for the full amount if sold by resident
		' This amount will be paid of through the cash receipt/bill payment functionality
		' Create bills for craft fund and resident
		' Create mdse sale bill on the seller's account in the penny amount
		' If this is a resident sale, then make the payment transfer
		' note, by the time we get here we should be in a sql transaction (this ensures that everything is done or nothing is done)

		' Set fund for craft sales
		fundlist.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.CraftSalesFundID(""))
		' The craft fund is looked up from the CraftSalesFundID setting; only the first match is
		' used, and finding none aborts before anything is written.
		If fundlist.Count = 0 Then
			Throw New Exception("Could not find Craft fund.")
		Else
			fund = fundlist.Item(0)
		End If

		Try
			GlobalSettings.Database.JoinTransaction()
			' An outside sale records the money as cash received on SaleEntity, with the caller's
			' GUID reference on that receipt.
			If Type = MerchandiseSaleTypes.OutsideSale Then
				tid = SaleEntity.CashReceipt(GlobalSettings.Database, ParentTrans, Amount, "Cash receipt for outside purchase of resident merchandise: " & Comment, Transaction.AddTypeEnum.Cash, DateWritten, DatePosted, GUIDReference, 0, 0, True, Nothing, "", 0, Nothing, 0)
				GUIDReference = ""
			Else
				' SaleTran is still Nothing here, so this bill has no parent. TaxPercent -1.0
				' takes the no-tax branch, so the bill total is Amount itself; the tax written to
				' taxcharged is overwritten by the calculation below.
				tid = SaleEntity.BillInternal(SaleTran, fund, 0, Amount, "Payment Transfer for purchase of merchandise from " & Me.Name, Transaction.BillTypeEnum.SalesFeesWithSalesTax, BankAccountID, 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, True, 0, True, False, True, -1.0, taxcharged, True, False, Nothing, 0, 0)
				' DTT182 - Payment transfer adds no fees
				ResidentPurchaseTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, tempid)
			End If
			' LB-903 Calculate tax on outside purchase
			ResidentPurchaseTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, tid)
			' The first row found for the new transaction's ID becomes SaleTran. It is the parent
			' of the fund's bill and also decides the return value.
			If ResidentPurchaseTrans.Count > 0 Then
				SaleTran = ResidentPurchaseTrans.Item(0)
			End If
			' Tax is treated as already included in Amount, at the fund's rate. For example,
			' Amount 1100 at 0.10 gives taxcharged 100; adjAmount is (1100 - 100) * 0.1 = 100, so
			' the fund is billed 1100 - 100 - 100 = 900, payable to Me.
			FinancialEntity.CalculateTaxAmounts(Amount, 0, fund.SalesTaxPercent, True, total, taxcharged)
			' The Double product is stored into Integer and so rounded, e.g. (1004) * 0.1 = 100.4
			' becomes 100.
			adjAmount = (Amount - taxcharged) * 0.1
			' The craft fund is the billed side and Me the payee. This 20-argument form reaches
			' the tax-aware overload with TaxPercent -1.0, so no further tax is added.
			fund.BillInternal(SaleTran, Me, Amount - adjAmount - taxcharged, Comment, Transaction.BillTypeEnum.MerchandiseSale, BankAccountID, 0, DateWritten, DatePosted, "", 0, 0, 0, True, 0, True, True, Nothing, 0, 0)


			' Commit comes only after both bills are written; a failure in either rolls both back
			' and rethrows.
			GlobalSettings.Database.CommitTransaction()
		Catch ex As Exception
			GlobalSettings.Database.RollbackTransaction()
			Throw
		End Try

		' tid is returned only when SaleTran was read back. Otherwise the result is tempid, which
		' this method leaves at 0.
		If Not SaleTran Is Nothing Then
			Return tid
		Else
			Return tempid
		End If

	End Function


	''' <summary>
	''' Sets the _SweepAmountChanged flag directly; nothing else happens here.
	''' </summary>
	Public Sub SetSweepAmountChanged(val As Boolean)
		_SweepAmountChanged = val
	End Sub
	''' <summary>
	''' Unpacks the parameter object into the tax-aware overload. A literal 0 fills the ByRef tax
	''' slot, so the tax computed there is not returned to this caller.
	''' </summary>
	Public Function BillInternal(ParentTrans As Transaction, Parameters As BillInternalParameters) As Long
		With Parameters
			Return BillInternal(ParentTrans, .PayToEntity, .NonTaxableAmount, .TaxableAmount, .Comment, .Type, .BankAccountID, .InvoiceID, .DateWritten, .DatePosted, .GUIDReference, .ReissueNumber, .OrigTransactionID, .CreditOrigTransID, .AttemptCollection, .AutoTransactionID, .FullPayment, .IgnoreNSF, .SalesTaxInPrice, .TaxPercent, 0, .IgnoreMinCommBal, .IsMergeBill, .RestrictionCheck, 0, 0)
		End With
	End Function
	''' <summary>
	''' The short form the imports and conversions call: the bill, its payee, amount, comment, type
	''' and bank account, with the invoice, dates (now when left out) and GUID reference optional; every other
	''' argument takes the BillInternalParameters default.
	''' </summary>
	Public Function BillInternal(Optional ByVal ParentTrans As Transaction = Nothing, Optional ByVal PayToEntity As FinancialEntity = Nothing, Optional ByVal Amount As Long = 0, Optional ByVal Comment As String = "", Optional ByVal Type As Transaction.BillTypeEnum = Transaction.BillTypeEnum.SalesFees, Optional ByVal OverrideBankAccountID As Integer = 0, Optional ByVal InvoiceID As Long = 0, Optional ByVal DateWritten As DateTime = Nothing, Optional ByVal DatePosted As DateTime = Nothing, Optional ByVal GUIDReference As String = "") As Long
		' Amount becomes the non-taxable part of the bill.
		Dim Parameters As New BillInternalParameters With {.PayToEntity = PayToEntity, .NonTaxableAmount = Amount, .Comment = Comment, .Type = Type, .BankAccountID = OverrideBankAccountID, .InvoiceID = InvoiceID, .GUIDReference = GUIDReference}
		' A DateTime compared with Nothing is compared with DateTime.MinValue, so only a real date
		' replaces the default; passing MinValue explicitly counts as left out.
		If DateWritten <> Nothing Then Parameters.DateWritten = DateWritten
		If DatePosted <> Nothing Then Parameters.DatePosted = DatePosted
		Return BillInternal(ParentTrans, Parameters)
	End Function
	''' <summary>
	''' Bills the whole Amount as non-taxable with TaxPercent -1.0, so CalculateTaxAmounts returns a
	''' total of Amount and a tax of 0. A negative Amount fails there with the "less than zero"
	''' exception, and a value beyond the Integer range overflows when narrowed.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.BillTypeEnum, ByVal OverrideBankAccountID As Integer, ByVal InvoiceID As Long, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal CreditOrigTransID As Long, ByVal AttemptCollection As Boolean, ByVal AutoTransactionID As Long, ByVal FullPayment As Boolean, ByVal IgnoreNSF As Boolean, ByVal RCheck As RestrictionCheck, ByVal JobAssignmentID As Integer) As Long
		Return BillInternal(ParentTrans, PayToEntity, Amount, 0, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, False, -1.0, 0, False, False, RCheck, JobAssignmentID, 0)
	End Function

	''' <summary>
	''' Same as the overload above, except that TagID is passed through instead of 0.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.BillTypeEnum, ByVal OverrideBankAccountID As Integer, ByVal InvoiceID As Long, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal CreditOrigTransID As Long, ByVal AttemptCollection As Boolean, ByVal AutoTransactionID As Long, ByVal FullPayment As Boolean, ByVal IgnoreNSF As Boolean, ByVal RCheck As RestrictionCheck, ByVal JobAssignmentID As Integer, ByVal TagID As Integer) As Long
		Return BillInternal(ParentTrans, PayToEntity, Amount, 0, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, False, -1.0, 0, False, False, RCheck, JobAssignmentID, TagID)
	End Function

	''' <summary>
	''' Also passes IgnoreMinCommBal through; everything else matches the two overloads above.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.BillTypeEnum, ByVal OverrideBankAccountID As Integer, ByVal InvoiceID As Long, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal CreditOrigTransID As Long, ByVal AttemptCollection As Boolean, ByVal AutoTransactionID As Long, ByVal FullPayment As Boolean, ByVal IgnoreNSF As Boolean, ByVal IgnoreMinCommBal As Boolean, ByVal RCheck As RestrictionCheck, ByVal JobAssignmentID As Integer, ByVal TagID As Integer) As Long
		Return BillInternal(ParentTrans, PayToEntity, Amount, 0, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, False, -1.0, 0, IgnoreMinCommBal, False, RCheck, JobAssignmentID, TagID)
	End Function

	''' <summary>
	''' SubtotalAmount billed with TaxAmount of tax on top of it (none when left out), no
	''' restriction check, job assignment or tag; the other arguments take the defaults of the
	''' overloads above.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, ByVal SubtotalAmount As Long, ByVal Comment As String, ByVal Type As Transaction.BillTypeEnum, ByVal OverrideBankAccountID As Integer, ByVal InvoiceID As Long, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal CreditOrigTransID As Long, ByVal AttemptCollection As Boolean, ByVal AutoTransactionID As Long, ByVal FullPayment As Boolean, ByVal IgnoreNSF As Boolean, Optional ByVal TaxAmount As Integer = 0) As Long
		' The amounts go straight to the 29-argument form without CalculateTaxAmounts, so
		' TaxAmount is used exactly as given.
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, False, False, False, Nothing, String.Empty, False, Nothing, String.Empty, String.Empty, 0, 0)
	End Function

	''' <summary>
	''' Tax-aware entry point. It splits the taxable and non-taxable amounts through
	''' CalculateTaxAmounts, reports the tax through rTaxCharged, and hands the subtotal and the tax
	''' separately to the 29-argument overload.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, _
	 ByVal NonTaxableAmount As Long, _
	 ByVal TaxableAmount As Long, _
	 ByVal Comment As String, _
	 ByVal Type As Transaction.BillTypeEnum, _
	 ByVal OverrideBankAccountID As Integer, _
	 ByVal InvoiceID As Long, _
	 ByVal DateWritten As DateTime, _
	 ByVal DatePosted As DateTime, _
	 ByVal GUIDReference As String, _
	 ByVal ReissueNumber As Long, _
	 ByVal OrigTransactionID As Long, _
	 ByVal CreditOrigTransID As Long, _
	 ByVal AttemptCollection As Boolean, _
	 ByVal AutoTransactionID As Long, _
	 ByVal FullPayment As Boolean, _
	 ByVal IgnoreNSF As Boolean, _
	 ByVal SalesTaxInPrice As Boolean, _
	 ByVal TaxPercent As Double, _
	 ByRef rTaxCharged As Integer, _
	 ByVal IgnoreMinCommBal As Boolean, _
	 ByVal IsMergeBill As Boolean, _
	 ByVal RCheck As RestrictionCheck, _
 ByVal JobAssignmentID As Integer, ByVal TagID As Integer) As Long

		' Describe below how the Amount is used here and described above in BillInternal? It is the full amount to be charged.
		' TaxableAmount and NonTaxableAmount are the amounts before adding tax here?
		' dtt158 - This describes what LB calls a subtotal amount
		Dim TaxCharged As Integer
		Dim TotalAmount As Integer
		Dim PayPhoneHoursUsed As Boolean = False
		' Holds the taxable amount from before the phone-time deduction, so the deducted part can
		' be added back untaxed.
		Dim ActualTaxableAmount As Integer

		' LB-953 Do not charge sales tax if Time used for phone calls
		If Type = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
			' Phone-time relief applies only to SalesFeesWithSalesTax bills paid to the phone-card
			' fund and charged to a resident, and only when IsFeeEligible approves.
			If PayToEntity.EntityID = GlobalSettings.UserOptions.PhoneCardFund("") Then
				If EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
					If IsFeeEligible(PayToEntity.EntityID, Me) Then
						ActualTaxableAmount = TaxableAmount
						' The configured time fee comes off the taxable amount, floored at 0.
						' Example: taxable 1000, fee 300, rate 0.10 not in price; tax is figured
						' on 700 and comes to 70, then the 300 is added back. A fee of 1200 makes
						' the taxable part 0 and adds back the full 1000.
						TaxableAmount -= GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount("")
						If TaxableAmount < 0 Then
							TaxableAmount = 0
						End If
						PayPhoneHoursUsed = True
					End If
				End If
			End If
		End If

		CalculateTaxAmounts(TaxableAmount, NonTaxableAmount, TaxPercent, SalesTaxInPrice, TotalAmount, TaxCharged)

		If PayPhoneHoursUsed Then
			' Adds back exactly what was removed, so the subtotal is the same as without relief
			' and only the tax is lower.
			TotalAmount = TotalAmount + (ActualTaxableAmount - TaxableAmount)
		End If

        ' TotalAmount goes on as SubtotalAmount and TaxCharged as TaxAmount of the 29-argument
        ' overload, with no bill-payment suppression, no payoff IDs, no fund redirection and empty
        ' depositor fields.
        rTaxCharged = TaxCharged
        'Returns the transaction GroupID that is created
        Return BillInternal(ParentTrans, PayToEntity, TotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxCharged, IgnoreMinCommBal, IsMergeBill, False, Nothing, String.Empty, False, RCheck, String.Empty, String.Empty, JobAssignmentID, TagID)
	End Function

#Region " ** BillInternal ** "

	' The entity that this method is called from (Me) is the entity that is billed
	' Adjust for Minimim Balance.
	' set Type to adjust Transaction.Type
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
	ByVal PayToEntity As FinancialEntity, _
	ByVal SubtotalAmount As Long, _
	ByVal Comment As String, _
	ByVal Type As Transaction.BillTypeEnum, _
	ByVal OverrideBankAccountID As Integer, _
	ByVal InvoiceID As Long, _
	ByVal DateWritten As DateTime, _
	ByVal DatePosted As DateTime, _
	ByVal GUIDReference As String, _
	ByVal ReissueNumber As Long, _
	ByVal OrigTransactionID As Long, _
	ByVal CreditOrigTransID As Long, _
	ByVal AttemptCollection As Boolean, _
	ByVal AutoTransactionID As Long, _
	ByVal FullPayment As Boolean, _
	ByVal IgnoreNSF As Boolean, _
	ByVal TaxAmount As Integer, _
	ByVal IgnoreMinCommBal As Boolean, _
	ByVal IsMergeBill As Boolean, _
	ByVal NoBillPayment As Boolean, _
	ByVal PayOffBillIDs As Long(), _
	ByVal PayOffGUID As String, _
	ByVal AllowFundRedirection As Boolean, _
	ByVal RCheck As RestrictionCheck, _
	ByVal GCDepositor As String, _
	ByVal GCDepositorAddress As String, _
	ByVal JobAssignmentID As Integer, ByVal TagID As Integer) As Long
		'Returns the transaction GroupID that is created
		' added jobassignmentid to identify which job a particular commisary charge is associated with
		' 4.4.0
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, 0, JobAssignmentID, TagID)
	End Function
	''' <summary>
	''' Adds CashDrawerID and forwards with a 0 AmountPaid and an empty signature Guid. The 0 fills
	''' a ByRef slot, so any amount paid written back there does not reach this caller.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
	ByVal PayToEntity As FinancialEntity, _
	ByVal SubtotalAmount As Long, _
	ByVal Comment As String, _
	ByVal Type As Transaction.BillTypeEnum, _
	ByVal OverrideBankAccountID As Integer, _
	ByVal InvoiceID As Long, _
	ByVal DateWritten As DateTime, _
	ByVal DatePosted As DateTime, _
	ByVal GUIDReference As String, _
	ByVal ReissueNumber As Long, _
	ByVal OrigTransactionID As Long, _
	ByVal CreditOrigTransID As Long, _
	ByVal AttemptCollection As Boolean, _
	ByVal AutoTransactionID As Long, _
	ByVal FullPayment As Boolean, _
	ByVal IgnoreNSF As Boolean, _
	ByVal TaxAmount As Integer, _
	ByVal IgnoreMinCommBal As Boolean, _
	ByVal IsMergeBill As Boolean, _
	ByVal NoBillPayment As Boolean, _
	ByVal PayOffBillIDs As Long(), _
	ByVal PayOffGUID As String, _
	ByVal AllowFundRedirection As Boolean, _
	ByVal RCheck As RestrictionCheck, _
	ByVal GCDepositor As String, _
	ByVal GCDepositorAddress As String, _
	ByVal CashDrawerID As Long, _
	ByVal JobAssignmentID As Integer, ByVal TagID As Integer) As Long
		'Returns the transaction GroupID that is created
		' added jobassignmentid to identify which job a particular commisary charge is associated with
		' 4.4.0
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, 0, Guid.Empty, TagID)
	End Function

	''' <summary>
	''' Adds SignatureGuid and forwards with CashDrawerID 0 to the overload below.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
	ByVal PayToEntity As FinancialEntity, _
	ByVal SubtotalAmount As Long, _
	ByVal Comment As String, _
	ByVal Type As Transaction.BillTypeEnum, _
	ByVal OverrideBankAccountID As Integer, _
	ByVal InvoiceID As Long, _
	ByVal DateWritten As DateTime, _
	ByVal DatePosted As DateTime, _
	ByVal GUIDReference As String, _
	ByVal ReissueNumber As Long, _
	ByVal OrigTransactionID As Long, _
	ByVal CreditOrigTransID As Long, _
	ByVal AttemptCollection As Boolean, _
	ByVal AutoTransactionID As Long, _
	ByVal FullPayment As Boolean, _
	ByVal IgnoreNSF As Boolean, _
	ByVal TaxAmount As Integer, _
	ByVal IgnoreMinCommBal As Boolean, _
	ByVal IsMergeBill As Boolean, _
	ByVal NoBillPayment As Boolean, _
	ByVal PayOffBillIDs As Long(), _
	ByVal PayOffGUID As String, _
	ByVal AllowFundRedirection As Boolean, _
	ByVal RCheck As RestrictionCheck, _
	ByVal GCDepositor As String, _
	ByVal GCDepositorAddress As String, _
	ByVal JobAssignmentID As Integer, _
	ByVal SignatureGuid As Guid, ByVal TagID As Integer) As Long
		'Returns the transaction GroupID that is created
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, 0, JobAssignmentID, SignatureGuid, TagID)
	End Function

	''' <summary>
	''' Takes both the cash drawer and the signature. The literal 0 in the ByRef AmountPaid slot
	''' means the amount paid is not reported back from here.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
ByVal PayToEntity As FinancialEntity, _
ByVal SubtotalAmount As Long, _
ByVal Comment As String, _
ByVal Type As Transaction.BillTypeEnum, _
ByVal OverrideBankAccountID As Integer, _
ByVal InvoiceID As Long, _
ByVal DateWritten As DateTime, _
ByVal DatePosted As DateTime, _
ByVal GUIDReference As String, _
ByVal ReissueNumber As Long, _
ByVal OrigTransactionID As Long, _
ByVal CreditOrigTransID As Long, _
ByVal AttemptCollection As Boolean, _
ByVal AutoTransactionID As Long, _
ByVal FullPayment As Boolean, _
ByVal IgnoreNSF As Boolean, _
ByVal TaxAmount As Integer, _
ByVal IgnoreMinCommBal As Boolean, _
ByVal IsMergeBill As Boolean, _
ByVal NoBillPayment As Boolean, _
ByVal PayOffBillIDs As Long(), _
ByVal PayOffGUID As String, _
ByVal AllowFundRedirection As Boolean, _
ByVal RCheck As RestrictionCheck, _
ByVal GCDepositor As String, _
ByVal GCDepositorAddress As String, _
ByVal CashDrawerID As Long, _
ByVal JobAssignmentID As Integer, _
ByVal SignatureGuid As Guid, _
ByVal TagID As Integer) As Long
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, 0, SignatureGuid, TagID)
	End Function

	''' <summary>
	''' AmountPaid is passed by reference down the chain, so whatever the deeper overloads store in
	''' it reaches this caller; the payment GUID reference goes on empty.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
ByVal PayToEntity As FinancialEntity, _
ByVal SubtotalAmount As Long, _
ByVal Comment As String, _
ByVal Type As Transaction.BillTypeEnum, _
ByVal OverrideBankAccountID As Integer, _
ByVal InvoiceID As Long, _
ByVal DateWritten As DateTime, _
ByVal DatePosted As DateTime, _
ByVal GUIDReference As String, _
ByVal ReissueNumber As Long, _
ByVal OrigTransactionID As Long, _
ByVal CreditOrigTransID As Long, _
ByVal AttemptCollection As Boolean, _
ByVal AutoTransactionID As Long, _
ByVal FullPayment As Boolean, _
ByVal IgnoreNSF As Boolean, _
ByVal TaxAmount As Integer, _
ByVal IgnoreMinCommBal As Boolean, _
ByVal IsMergeBill As Boolean, _
ByVal NoBillPayment As Boolean, _
ByVal PayOffBillIDs As Long(), _
ByVal PayOffGUID As String, _
ByVal AllowFundRedirection As Boolean, _
ByVal RCheck As RestrictionCheck, _
ByVal GCDepositor As String, _
ByVal GCDepositorAddress As String, _
ByVal CashDrawerID As Long, _
ByVal JobAssignmentID As Integer, _
ByRef AmountPaid As Integer, _
ByVal SignatureGuid As Guid, _
ByVal TagID As Integer) As Long
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, AmountPaid, SignatureGuid, "", TagID)
	End Function

	''' <summary>
	''' Forwards to the overload that takes DebtNumber, passing it empty.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
ByVal PayToEntity As FinancialEntity, _
ByVal SubtotalAmount As Long, _
ByVal Comment As String, _
ByVal Type As Transaction.BillTypeEnum, _
ByVal OverrideBankAccountID As Integer, _
ByVal InvoiceID As Long, _
ByVal DateWritten As DateTime, _
ByVal DatePosted As DateTime, _
ByVal GUIDReference As String, _
ByVal ReissueNumber As Long, _
ByVal OrigTransactionID As Long, _
ByVal CreditOrigTransID As Long, _
ByVal AttemptCollection As Boolean, _
ByVal AutoTransactionID As Long, _
ByVal FullPayment As Boolean, _
ByVal IgnoreNSF As Boolean, _
ByVal TaxAmount As Integer, _
ByVal IgnoreMinCommBal As Boolean, _
ByVal IsMergeBill As Boolean, _
ByVal NoBillPayment As Boolean, _
ByVal PayOffBillIDs As Long(), _
ByVal PayOffGUID As String, _
ByVal AllowFundRedirection As Boolean, _
ByVal RCheck As RestrictionCheck, _
ByVal GCDepositor As String, _
ByVal GCDepositorAddress As String, _
ByVal CashDrawerID As Long, _
ByVal JobAssignmentID As Integer, _
ByRef AmountPaid As Integer, _
ByVal SignatureGuid As Guid, _
ByVal PaymentGUIDReference As String, _
ByVal TagID As Integer) As Long
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, AmountPaid, SignatureGuid, "", TagID, "")
	End Function

	''' <summary>
	''' Adds DebtNumber and forwards with PhoneTimePurchase set to False.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
ByVal PayToEntity As FinancialEntity, _
ByVal SubtotalAmount As Long, _
ByVal Comment As String, _
ByVal Type As Transaction.BillTypeEnum, _
ByVal OverrideBankAccountID As Integer, _
ByVal InvoiceID As Long, _
ByVal DateWritten As DateTime, _
ByVal DatePosted As DateTime, _
ByVal GUIDReference As String, _
ByVal ReissueNumber As Long, _
ByVal OrigTransactionID As Long, _
ByVal CreditOrigTransID As Long, _
ByVal AttemptCollection As Boolean, _
ByVal AutoTransactionID As Long, _
ByVal FullPayment As Boolean, _
ByVal IgnoreNSF As Boolean, _
ByVal TaxAmount As Integer, _
ByVal IgnoreMinCommBal As Boolean, _
ByVal IsMergeBill As Boolean, _
ByVal NoBillPayment As Boolean, _
ByVal PayOffBillIDs As Long(), _
ByVal PayOffGUID As String, _
ByVal AllowFundRedirection As Boolean, _
ByVal RCheck As RestrictionCheck, _
ByVal GCDepositor As String, _
ByVal GCDepositorAddress As String, _
ByVal CashDrawerID As Long, _
ByVal JobAssignmentID As Integer, _
ByRef AmountPaid As Integer, _
ByVal SignatureGuid As Guid, _
ByVal PaymentGUIDReference As String, _
ByVal TagID As Integer, _
ByVal DebtNumber As String) As Long
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, AmountPaid, SignatureGuid, PaymentGUIDReference, TagID, DebtNumber, False)
	End Function

	''' <summary>
	''' Returns Object rather than Long; the Long-returning overloads above convert that Object back
	''' on return. It forwards with one further flag set to False.
	''' </summary>
	Public Function BillInternal(ByVal ParentTrans As Transaction, _
ByVal PayToEntity As FinancialEntity, _
ByVal SubtotalAmount As Long, _
ByVal Comment As String, _
ByVal Type As Transaction.BillTypeEnum, _
ByVal OverrideBankAccountID As Integer, _
ByVal InvoiceID As Long, _
ByVal DateWritten As DateTime, _
ByVal DatePosted As DateTime, _
ByVal GUIDReference As String, _
ByVal ReissueNumber As Long, _
ByVal OrigTransactionID As Long, _
ByVal CreditOrigTransID As Long, _
ByVal AttemptCollection As Boolean, _
ByVal AutoTransactionID As Long, _
ByVal FullPayment As Boolean, _
ByVal IgnoreNSF As Boolean, _
ByVal TaxAmount As Integer, _
ByVal IgnoreMinCommBal As Boolean, _
ByVal IsMergeBill As Boolean, _
ByVal NoBillPayment As Boolean, _
ByVal PayOffBillIDs As Long(), _
ByVal PayOffGUID As String, _
ByVal AllowFundRedirection As Boolean, _
ByVal RCheck As RestrictionCheck, _
ByVal GCDepositor As String, _
ByVal GCDepositorAddress As String, _
ByVal CashDrawerID As Long, _
ByVal JobAssignmentID As Integer, _
ByRef AmountPaid As Integer, _
ByVal SignatureGuid As Guid, _
ByVal PaymentGUIDReference As String, _
ByVal TagID As Integer, _
ByVal DebtNumber As String, _
ByVal PhoneTimePurchase As Boolean) As Object
		Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, AmountPaid, SignatureGuid, PaymentGUIDReference, TagID, DebtNumber, False, False)
	End Function

#End Region

End Class
