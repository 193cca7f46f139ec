' Handles disbursing money out of a financial entity and releasing groups of residents in one
' database transaction. CashDisbursement checks the amount and the user's rights, picks a cash
' drawer, and runs a funds check through SufficientFundsCheck. It then writes and posts a cash
' disbursement transaction, and for short reissues adds an offsetting loan through
' InsufficentFundLoan. ReleaseGroup refunds phone time and creates a parent release transaction.
' It releases each resident under that parent, then pays the summed main and savings amounts from
' the collection fund as one cash, check or ACH disbursement each. The ReleaseGroup and
' ReleaseResidentOrig overload chains fill defaults before delegating, and every write sits inside
' a join/commit/rollback pair.
Imports libLockdown
Imports libDebitCards.DebitCards
Imports Newtonsoft.Json
Imports libLockdown.GlobalUtilities
Imports libLockdown.Validation
Imports System.Net.Http.Headers

Imports ListRetrieveType = libLockdown.FinancialEntityList.RetrieveTypes

Namespace Global.libLockdown

	Partial Public Class FinancialEntity
		Inherits TableBase
		Implements ISecurityItem

		''' <summary>
		''' Returns True when the entity can cover Amount, and sets AmountShort to the gap when it
		''' cannot. With IgnoreDebt False the limit is GetMaxDisbursement for the bank account,
		''' which is told whether this is a release. With IgnoreDebt True the limit is just the
		''' primary account balance. Example: Amount 5000 against an available 3200 gives False with
		''' AmountShort 1800.
		''' </summary>
		Private Overloads Function SufficientFundsCheck(Amount As Long, IgnoreDebt As Boolean, ReissueNumber As Long, BankAccountID As Integer, ByRef AmountShort As Long, IsRelease As Boolean) As Boolean
			' Reset first so a caller reading AmountShort after a passing check sees zero rather
			' than a stale value.
			AmountShort = 0
			' Accounts are loaded before either balance lookup so both branches read current
			' account data.
			LoadAccounts()
			If IgnoreDebt = False Then
				Dim WithDebt As Long = GetMaxDisbursement(BankAccountID, False, IsRelease)
				If WithDebt < Amount Then
					SufficientFundsCheck = False
					AmountShort = Amount - WithDebt
				Else
					SufficientFundsCheck = True
				End If
			Else
				Dim WithDebt As Long = GetPrimaryAccountBalance(BankAccountID)
				If WithDebt < Amount Then
					SufficientFundsCheck = False
					AmountShort = Amount - WithDebt
				Else
					SufficientFundsCheck = True
				End If
			End If
		End Function

		''' <summary>
		''' Makes a reissued resident disbursement that exceeds the balance net out: site funds bill
		''' a loan to the resident, and the resident bills the same amount back as repayment. Both
		''' bills hang off ParentTrans on the same bank account. Nothing happens unless
		''' ReissueNumber and Amount are positive and the entity is a resident.
		''' </summary>
		Private Function InsufficentFundLoan(Database As clDatabase.Database, ParentTrans As Transaction, BankAccountID As Integer, Amount As Long, Comment As String, DateWritten As Date, DatePosted As Date, GUIDReference As String, ReissueNumber As Long)
			'create a loan from site funds to the resident and a repayment going the other way, the net is disbursement of the funds and net zero effect on the site funds account
			If (ReissueNumber > 0) Then
				If Amount > 0 Then
					If EntityGroup = EntityGroupEnum.Resident Then

						' The lender is the site funds entity whose ID is the configured
						' over/short entity, the same entity CashDisbursement exempts from its
						' funds check.
						Dim SiteFunds As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.OverShortEntityID)
						SiteFunds.BillInternal(ParentTrans, Me, Amount, "LOAN TO COVER INSUFFICIENT FUNDS:" & vbCrLf & Comment, libLockdown.Transaction.BillTypeEnum.Loan, BankAccountID, 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
						' The repayment mirrors the loan amount and bank account, so the site
						' funds balance ends where it started while the resident's shortfall is
						' covered.
						BillInternal(ParentTrans, SiteFunds, Amount, "REPAY LOAN TO COVER INSUFFICIENT FUNDS:" & vbCrLf & Comment, libLockdown.Transaction.BillTypeEnum.LoanRepayment, BankAccountID, 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, False, 0, False, False, Nothing, 0, 0)
					End If
				End If
			End If
			Return Nothing
		End Function
		''' <summary>
		'''  This Function generates a cash disbursement transaction
		''' </summary>
		''' <param name="Amount">The amount of the check or cash disbursement in the smallest possible value such as cents.</param>
		''' <param name="Comment">Comment of what the transaction is for</param>
		''' <param name="IgnoreDebt">Optional, used with transfers to move funds from a resident's savings account even if that puts the resident in debt</param>
		''' <param name="DateWritten">the date the disbursement was given</param>
		''' <param name="DatePosted">The date to post the transaction, so if you cash a check a 01/01/2018 and enter it into the system on 03/01/2018 the date written would be the earlier date and the date posted would be the later date.</param>
		''' <returns>The transactionid</returns>
		Public Function CashDisbursement(Database As clDatabase.Database, MainTransaction As Transaction, Amount As Long, Comment As String, IgnoreDebt As Boolean, DateWritten As Date, DatePosted As Date, Optional GUIDReference As String = "", Optional ReissueNumber As Long = 0, Optional OrigTransactionID As Long = 0, Optional IgnoreNSF As Boolean = False) As Long
			Dim Trans As Transaction
			Dim TransactionID As Long
			Dim AmountShort As Long
			Dim FundOK As Boolean
			' Zero and negative amounts are rejected before any rights check or database work.
			If Not (Amount > 0) Then Throw New Exception("Invalid disbursement amount.")
			' Residents need the cash-disburse right. Other entities need the fund cash-disburse
			' right, or the pre-booking right when this entity is the configured pre-booking fund.
			If Me.EntityGroup = EntityGroupEnum.Resident Then
				If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CashDisburse) Then Throw New SecurityException
			Else
				If Not (GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundCashDisburse) _
						OrElse (Me.EntityID = GlobalSettings.UserOptions.PreBookingFundID AndAlso GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBookingDisburse))) Then
					Throw New SecurityException
				End If
			End If

			Dim CashDrawer As CashDrawer

			' A nonzero configured drawer ID converts to True and selects that drawer; zero falls
			' back to the session's current cash drawer.
			If GlobalSettings.UserOptions.CashDisbursementDrawerID Then
				Dim CashDrawerList As New CashDrawerList
				CashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByID, GlobalSettings.UserOptions.CashDisbursementDrawerID)
				' An empty lookup makes the index fail, so that failure is replaced with a
				' settings message the user can act on.
				Try
					CashDrawer = CashDrawerList(0)
				Catch ex As Exception
					Throw New Exception("Cash disbursement drawer not set or not accessible.  Please check your settings.")
				End Try
			Else
				CashDrawer = GlobalSettings.CashDrawer
			End If

			' The over/short entity is never funds-checked, since it is the account that absorbs
			' shortages.
			If Me.EntityID <> GlobalSettings.UserOptions.OverShortEntityID Then
				' The check is skipped only when the entity allows both a negative balance and
				' negative cash disbursements; either flag alone still runs it.
				If Not (AllowNegativeBalance AndAlso AllowNegativeCashDisbursements) Then
					' A parent transaction of type ResidentRelease makes the check run in release
					' mode. Any other parent, or none, runs it as an ordinary disbursement.
					If Not MainTransaction Is Nothing AndAlso MainTransaction.Type = libLockdown.Transaction.TransactionType.ResidentRelease Then
						FundOK = SufficientFundsCheck(Amount, IgnoreDebt, ReissueNumber, CashDrawer.BankAccountID, AmountShort, True)
					Else
						FundOK = SufficientFundsCheck(Amount, IgnoreDebt, ReissueNumber, CashDrawer.BankAccountID, AmountShort, False)
					End If

					' A failed check throws only for first issues (ReissueNumber below 1) when
					' IgnoreNSF is off. Reissues carry on and are covered by the loan after
					' posting.
					If Not IgnoreNSF Then
						If Not FundOK And ReissueNumber < 1 Then Throw New Exception("Insufficient funds to complete this transaction.")
					End If
				Else
					FundOK = True
				End If
			Else
				FundOK = True
			End If

			Try
				' Joins the caller's database transaction when one is open, so a disbursement made
				' inside ReleaseGroup commits or rolls back with the whole release.
				Database.JoinTransaction()
				Trans = New Transaction
				Trans.PrimaryEntityID = Me.EntityID
				Trans.Type = libLockdown.Transaction.TransactionType.CashDisbursement
				Trans.WriteAmount = Amount
				Trans.ClrAmount = Amount
				Trans.CommentOrig = Comment
				Trans.IsPosted = True
				Trans.ReissueNumber = ReissueNumber
				Trans.OrigTransactionID = OrigTransactionID
				Trans.CashDrawerID = CashDrawer.CashDrawerID
				Trans.BankAccountID = CashDrawer.BankAccountID
				Trans.DateWritten = DateWritten
				Trans.DatePosted = DatePosted
				Dim TGRef As String
				TGRef = GUIDReference
				' An empty reference leaves the transaction's own GUIDReference untouched.
				If TGRef.Length > 0 Then Trans.GUIDReference = TGRef
				If Not (MainTransaction Is Nothing) Then
					'Doing this allows a cash disbursement to be merged with a joint release
					Trans.ParentTransactionID = MainTransaction.TransactionID
				End If

				' The row is created before posting, and the TransactionID read below is taken
				' after both steps.
				Trans.DBNew(Nothing)

				Trans.Post(True)

				' Only a short resident reissue with IgnoreNSF off gets a loan, and its size is
				' AmountShort, not the full Amount. Example: Amount 5000 with 3200 available posts
				' 5000 and loans 1800. The loan uses this transaction as its parent and an empty
				' GUID reference.
				If Not (IgnoreNSF) And Not FundOK And Me.EntityGroup = EntityGroupEnum.Resident And ReissueNumber > 0 Then
					InsufficentFundLoan(Database, Trans, Trans.BankAccountID, AmountShort, Comment, DateWritten, DatePosted, "", ReissueNumber)
				End If

				TransactionID = Trans.TransactionID

				' When booking IDs are required, a resident's disbursement gets a detail row with
				' the trimmed booking ID, except for residents whose booking ID is the literal
				' "NonResident".
				If GlobalSettings.UserOptions.RequireBookingID Then
					If (Me.EntityGroup = EntityGroupEnum.Resident) AndAlso (Me.BookingID <> "NonResident") Then
						Dim TransDetail As New TransactionDetail
						TransDetail.TransactionID = CInt(TransactionID)
						TransDetail.BookingID = Me.BookingID.Trim
						TransDetail.DBUpdate()
					End If
				End If
				Database.CommitTransaction()
			Catch ex As Exception
				' Any failure after joining, including the loan or the detail row, rolls back the
				' disbursement and rethrows the original exception.
				Database.RollbackTransaction()
				Throw
			End Try

			Return TransactionID
		End Function


		''' <summary>
		''' Shortest ReleaseGroup overload; passes empty GUID references and Nothing dates, which
		''' the full overload turns into the current time.
		''' </summary>
		Public Shared Function ReleaseGroup(ByVal Type As ResidentGroupReleaseType, Residents As FinancialEntityList, CollectionFund As FinancialEntity, BankAccountID As Integer, SavingsBankAccountID As Integer, ByVal CheckNumber As Long, SavingsCheckNumber As Long, PayTo As String, PrintCheck As Boolean, Comment As String, ByRef rCheckTransactionID As Long, ByRef rSavingsCheckTransactionID As Long) As Long
			Return ReleaseGroup(Type:=Type, Residents:=Residents, CollectionFund:=CollectionFund, BankAccountID:=BankAccountID,
								   SavingsBankAccountID:=SavingsBankAccountID, CheckNumber:=CheckNumber, SavingsCheckNumber:=SavingsCheckNumber, PayTo:=PayTo,
								   PrintCheck:=PrintCheck, Comment:=Comment, rCheckTransactionID:=rCheckTransactionID, rSavingsCheckTransactionID:=rSavingsCheckTransactionID,
								   GUIDReference:="", CheckGUIDReference:="", DateWritten:=Nothing, DatePosted:=Nothing)
		End Function
		''' <summary>
		''' Adds the GUID and date arguments and turns off transaction detail creation, passing
		''' blank address and identity fields.
		''' </summary>
		Public Shared Function ReleaseGroup(ByVal Type As ResidentGroupReleaseType, Residents As FinancialEntityList, CollectionFund As FinancialEntity, BankAccountID As Integer, SavingsBankAccountID As Integer, ByVal CheckNumber As Long, SavingsCheckNumber As Long, PayTo As String, PrintCheck As Boolean, Comment As String, ByRef rCheckTransactionID As Long, ByRef rSavingsCheckTransactionID As Long,
										GUIDReference As String, CheckGUIDReference As String, DateWritten As Date, DatePosted As Date) As Long
			Return ReleaseGroup(Type:=Type, Residents:=Residents, CollectionFund:=CollectionFund, BankAccountID:=BankAccountID,
								   SavingsBankAccountID:=SavingsBankAccountID, CheckNumber:=CheckNumber, SavingsCheckNumber:=SavingsCheckNumber, PayTo:=PayTo,
								   PrintCheck:=PrintCheck, Comment:=Comment, rCheckTransactionID:=rCheckTransactionID, rSavingsCheckTransactionID:=rSavingsCheckTransactionID,
								   GUIDReference:=GUIDReference, CheckGUIDReference:=CheckGUIDReference, DateWritten:=DateWritten, DatePosted:=DatePosted, CreateTransactionDetail:=False,
									Address:="", City:="", State:="", ZipCode:="", VendorID:="", StateID:="", SocialSecurityNumber:="", InstitutionName:="")
		End Function
		''' <summary>
		''' Forwards the detail and address fields and does not ignore debt.
		''' </summary>
		Public Shared Function ReleaseGroup(ByVal Type As ResidentGroupReleaseType, Residents As FinancialEntityList, CollectionFund As FinancialEntity, BankAccountID As Integer, SavingsBankAccountID As Integer, ByVal CheckNumber As Long, SavingsCheckNumber As Long, PayTo As String, PrintCheck As Boolean, Comment As String, ByRef rCheckTransactionID As Long, ByRef rSavingsCheckTransactionID As Long,
										GUIDReference As String, CheckGUIDReference As String, DateWritten As Date, DatePosted As Date,
										CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String) As Long
			Return ReleaseGroup(Type:=Type, Residents:=Residents, CollectionFund:=CollectionFund, BankAccountID:=BankAccountID,
								   SavingsBankAccountID:=SavingsBankAccountID, CheckNumber:=CheckNumber, SavingsCheckNumber:=SavingsCheckNumber, PayTo:=PayTo,
								   PrintCheck:=PrintCheck, Comment:=Comment, rCheckTransactionID:=rCheckTransactionID, rSavingsCheckTransactionID:=rSavingsCheckTransactionID,
								   GUIDReference:=GUIDReference, CheckGUIDReference:=CheckGUIDReference, DateWritten:=DateWritten, DatePosted:=DatePosted,
								   CreateTransactionDetail:=CreateTransactionDetail, Address:=Address, City:=City, State:=State, ZipCode:=ZipCode, VendorID:=VendorID,
								   StateID:=StateID, SocialSecurityNumber:=SocialSecurityNumber, InstitutionName:=InstitutionName, IgnoreDebt:=False)
		End Function

		''' <summary>
		''' Forwards IgnoreDebt and always runs the phone time refund step.
		''' </summary>
		Public Shared Function ReleaseGroup(ByVal Type As ResidentGroupReleaseType, Residents As FinancialEntityList, CollectionFund As FinancialEntity, BankAccountID As Integer, SavingsBankAccountID As Integer, ByVal CheckNumber As Long, SavingsCheckNumber As Long, PayTo As String, PrintCheck As Boolean, Comment As String, ByRef rCheckTransactionID As Long, ByRef rSavingsCheckTransactionID As Long,
										GUIDReference As String, CheckGUIDReference As String, DateWritten As Date, DatePosted As Date,
										CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String,
										 IgnoreDebt As Boolean) As Long
			Return ReleaseGroup(Type:=Type, Residents:=Residents, CollectionFund:=CollectionFund, BankAccountID:=BankAccountID,
								   SavingsBankAccountID:=SavingsBankAccountID, CheckNumber:=CheckNumber, SavingsCheckNumber:=SavingsCheckNumber, PayTo:=PayTo,
								   PrintCheck:=PrintCheck, Comment:=Comment, rCheckTransactionID:=rCheckTransactionID, rSavingsCheckTransactionID:=rSavingsCheckTransactionID,
								   GUIDReference:=GUIDReference, CheckGUIDReference:=CheckGUIDReference, DateWritten:=DateWritten, DatePosted:=DatePosted,
								   CreateTransactionDetail:=CreateTransactionDetail, Address:=Address, City:=City, State:=State, ZipCode:=ZipCode, VendorID:=VendorID,
								   StateID:=StateID, SocialSecurityNumber:=SocialSecurityNumber, InstitutionName:=InstitutionName, IgnoreDebt:=IgnoreDebt, SkipPhoneTimeRefund:=False)
		End Function


		''' <summary>
		''' Releases every resident in Residents under one ReleaseGroup parent transaction, with the
		''' collection fund as primary entity. The summed main-account amount is paid as one
		''' disbursement of the chosen type, and savings amounts as a second check. Returns the
		''' parent transaction ID; the check or ACH IDs come back through the ByRef arguments.
		''' </summary>
		Public Shared Function ReleaseGroup(ByVal Type As ResidentGroupReleaseType, Residents As FinancialEntityList, CollectionFund As FinancialEntity, BankAccountID As Integer, SavingsBankAccountID As Integer, ByVal CheckNumber As Long, SavingsCheckNumber As Long, PayTo As String, PrintCheck As Boolean, Comment As String, ByRef rCheckTransactionID As Long, ByRef rSavingsCheckTransactionID As Long,
										GUIDReference As String, CheckGUIDReference As String, DateWritten As Date, DatePosted As Date,
										CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String,
										IgnoreDebt As Boolean, SkipPhoneTimeRefund As Boolean) As Long
			' An unset Date equals Nothing, so both dates default to the current time.
			If DatePosted = Nothing Then DatePosted = Date.Now
			If DateWritten = Nothing Then DateWritten = Date.Now

			Dim PayTile As String
			' Refunds phone time for each resident and collects the display names of those whose
			' refund returned an error text. The release stops with one exception listing them
			' all. These refunds run before the database transaction below is joined.
			If Not SkipPhoneTimeRefund Then
				PayTile = System.String.Empty
				For Each myEntity As libLockdown.FinancialEntity In Residents
					Dim sError As System.String = System.String.Empty
					sError = myEntity.PhoneTimeRefund
					If sError <> System.String.Empty Then
						PayTile &= myEntity.DisplayNameID & vbCrLf
					End If
				Next myEntity
				If PayTile <> System.String.Empty Then
					Throw New ArithmeticException("The phone time refund for the following residents failed:" & vbCrLf & PayTile)
				End If
			End If

			' A current drawer that differs from the savings drawer means savings live in a
			' separate bank account. In that setup cash group releases are refused before anything
			' is written.
			If (GlobalSettings.CashDrawer.CashDrawerID <> GlobalSettings.UserOptions.SavingsCashDrawerID) Then
				If (Type = ResidentGroupReleaseType.CashDisburse) Then
					Throw New NotSupportedException("Cash disbursement on release is not supported when resident savings balances are kept in a separate bank account. ")
				End If
			End If

			Try
				GlobalSettings.Database.JoinTransaction()
				Dim MainTransaction As New Transaction

				MainTransaction.Type = libLockdown.Transaction.TransactionType.ReleaseGroup

				MainTransaction.DateWritten = DateWritten
				MainTransaction.DatePosted = DatePosted
				MainTransaction.CommentOrig = Comment

				MainTransaction.PrimaryEntityID = CollectionFund.EntityID

				' In the same separate-account setup, the parent transaction takes the savings
				' drawer's bank account. A missing savings drawer throws inside the Try and is
				' rolled back.
				If Not GlobalSettings.CashDrawer.CashDrawerID = GlobalSettings.UserOptions.SavingsCashDrawerID Then
					Dim SavingsCashDrawerList As New CashDrawerList
					SavingsCashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByID, GlobalSettings.UserOptions.SavingsCashDrawerID)
					If SavingsCashDrawerList.Count = 0 Then Throw New Exception("Could not find savings cash drawer.")

					MainTransaction.BankAccountID = SavingsCashDrawerList(0).BankAccountID
				End If

				If GUIDReference.Length > 0 Then MainTransaction.GUIDReference = GUIDReference

				' The parent row is saved first so its TransactionID exists and can be passed to
				' every resident release and disbursement below.
				MainTransaction.DBNew()
				' Despite its name, ResidentCount sums money, namely each resident's main-account
				' release amount. SavingsCashAmount sums savings amounts and is an Object starting
				' at 0, so its additions are late bound. Example: residents releasing 1200 and 800
				' give ResidentCount 2000 and one 2000 disbursement.
				Dim ResidentCount As Integer, ReleaseAmount As Integer, SavingsReleaseAmount As Integer, SavingsCashAmount As Object = 0
				For Each Resident As FinancialEntity In Residents

					Dim ItemCount As Long = 0, SavingsItemCount As Long = 0
					Dim ReleaseText As String = "", ReleaseText2 As String = Nothing

					Select Case Type

						Case ResidentGroupReleaseType.CheckDisburse
							' Each call fills ReleaseAmount and SavingsReleaseAmount by reference
							' for that resident, and the totals are built from those values right
							' after.
							Resident.ReleaseResidentOrig(libLockdown.FinancialEntity.ResidentReleaseType.GroupReleaseCheck, "", "", 0, 0, False,
							ItemCount, SavingsItemCount, False, DateWritten, DatePosted, "", 0, 0, Nothing, ReleaseAmount, SavingsReleaseAmount, CollectionFund,
							MainTransaction.TransactionID, 0, "", "", CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, "", "", ReleaseText, False, False, IgnoreDebt, False, Nothing, Nothing, ReleaseText2, False, False)
							ResidentCount += ReleaseAmount
							SavingsCashAmount += SavingsReleaseAmount
						Case ResidentGroupReleaseType.CashDisburse

							Resident.ReleaseResidentOrig(libLockdown.FinancialEntity.ResidentReleaseType.GroupReleaseCash, "", "", 0, 0, False,
							SavingsItemCount, ItemCount, False, DateWritten, DatePosted, "", 0, 0, Nothing, ReleaseAmount, SavingsReleaseAmount, CollectionFund, MainTransaction.TransactionID, 0, "", "", CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, "", "", ReleaseText, False, False, IgnoreDebt, False, Nothing, Nothing, ReleaseText2, False, False)
							ResidentCount += ReleaseAmount
							SavingsCashAmount += SavingsReleaseAmount
						Case ResidentGroupReleaseType.ACHDisburse
							Resident.ReleaseResidentOrig(libLockdown.FinancialEntity.ResidentReleaseType.GroupReleaseACH, "", "", 0, 0, False,
							ItemCount, SavingsItemCount, False, DateWritten, DatePosted, "", 0, 0, Nothing, ReleaseAmount, SavingsReleaseAmount, CollectionFund,
							MainTransaction.TransactionID, 0, "", "", CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, "", "", ReleaseText, False, False, IgnoreDebt, False, Nothing, Nothing, ReleaseText2, False, False)
							ResidentCount += ReleaseAmount
							SavingsCashAmount += SavingsReleaseAmount
						' No-disburse releases add nothing to either total, so no disbursement is
						' created for them after the loop.
						Case ResidentGroupReleaseType.NoDisburse
							Resident.ReleaseResidentOrig(libLockdown.FinancialEntity.ResidentReleaseType.GroupReleaseNoDisburse, "", "", 0, 0, False,
							 SavingsItemCount, ItemCount, False, DateWritten, DatePosted, "", 0, 0, Nothing, ReleaseAmount, SavingsReleaseAmount, CollectionFund,
							MainTransaction.TransactionID, 0, "", "", CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, "", "", ReleaseText, False, False, IgnoreDebt, False, Nothing, Nothing, ReleaseText2, False, False)
						' An unknown release type throws inside the Try, rolling back the parent
						' and any resident releases already made.
						Case Else
							Throw New Exception("ReleaseGroup Bad Release Type")
					End Select

				Next

				' No combined payment is made when the main-account total is zero or less, and
				' rCheckTransactionID then keeps the value the caller passed in.
				If ResidentCount > 0 Then

					Select Case Type

						Case ResidentGroupReleaseType.CashDisburse
							' Cash goes through CashDisbursement with this release as parent. That
							' call joins the same database transaction and runs its own funds
							' check on the collection fund.
							rCheckTransactionID = CollectionFund.CashDisbursement(GlobalSettings.Database, MainTransaction, ResidentCount, "Cash Disbursement for Release " & MainTransaction.TransactionID, False, DateWritten, DatePosted, CheckGUIDReference, 0, 0, False)
						Case ResidentGroupReleaseType.CheckDisburse

							' Check releases use CheckNumber and the main BankAccountID, with the
							' release comment and the mailing address passed in.
							rCheckTransactionID = CollectionFund.CheckDisbursement(GlobalSettings.Database, MainTransaction, PayTo, CheckNumber, ResidentCount, Comment, PrintCheck, False, DateWritten, DatePosted, CheckGUIDReference, 0, 0, BankAccountID, False, False, Address, City, State, ZipCode, "", "", "", "", False, libLockdown.Transaction.CheckTypes.StandardCheck)
						Case ResidentGroupReleaseType.ACHDisburse

							' ACH releases debit the collection fund for the total. The new ACH
							' transaction ID is then handed to the parent transaction's ACH group
							' release refund step.
							rCheckTransactionID = CollectionFund.ACHDebit(GlobalSettings.Database, MainTransaction, libLockdown.Transaction.ACHTypes.Disbursement, BankAccountID, ResidentCount, Comment, DateWritten, DatePosted, CheckGUIDReference)
							MainTransaction.ACHGroupReleaseRefundFinancialInterface(CollectionFund.EntityID, rCheckTransactionID, False)


					End Select


				End If
				' Savings totals can be paid only by check, drawn on SavingsBankAccountID with
				' SavingsCheckNumber. Cash and ACH throw here, which rolls back the entire group
				' release, including every resident release.
				If SavingsCashAmount > 0 Then
					Select Case Type
						Case ResidentGroupReleaseType.CashDisburse
							Throw New NotSupportedException("Releaseing by cash is not supported with multiple checking accounts at this time.")

						Case ResidentGroupReleaseType.CheckDisburse
							rSavingsCheckTransactionID = CollectionFund.CheckDisbursement(GlobalSettings.Database, MainTransaction, PayTo, SavingsCheckNumber, SavingsCashAmount, Comment, PrintCheck, False, DateWritten, DatePosted, "", 0, 0, SavingsBankAccountID, False)
						Case ResidentGroupReleaseType.ACHDisburse

							Throw New NotSupportedException("Release using ACH type will only release funds in the main account. If there are any funds in savings accounts they will need to be transferred to the main account before the release can be completed.")
					End Select

				End If
				' One commit covers the parent, every resident release and every disbursement.
				GlobalSettings.Database.CommitTransaction()
				Return MainTransaction.TransactionID
			Catch ex As Exception

				GlobalSettings.Database.RollbackTransaction()
				Throw
			End Try
		End Function


		''' <summary>
		''' Moves the full positive balance of each resident savings account into the main account
		''' through TransferFromSavings. An account moves only when its type's pay-debt setting
		''' equals PayDebtOption. Example: mandatory savings with MandatorySavingsPayDebt True moves
		''' when PayDebtOption is True and is skipped when it is False.
		''' </summary>
		Public Sub ReleaseSavingsTransfer(ByVal Database As clDatabase.Database, ByVal ParentTrans As Transaction, ByVal PayDebtOption As Boolean)
			Dim SavingsAcctList As AccountList                               'These regions are for the Savings account transfers
			Dim aSavingsAcct As Account
			Dim FoundBankAcct As Boolean

			SavingsAcctList = GetAllResidentSavingsAccounts(False)
			' A Nothing list means there is nothing to transfer; accounts with zero or negative
			' balance are skipped inside the loop.
			If Not SavingsAcctList Is Nothing Then
				FoundBankAcct = False
				For Each aSavingsAcct In SavingsAcctList
					' Only the three savings sub-account types below can qualify; any other
					' sub-account key is never transferred.
					If aSavingsAcct.Balance > 0 Then
						'Get Savings account releases based on the Release Options (PayDebtOption)
						If aSavingsAcct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Savings And GlobalSettings.UserOptions.MandatorySavingsPayDebt = PayDebtOption Then
							FoundBankAcct = True
						ElseIf aSavingsAcct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary And GlobalSettings.UserOptions.VoluntarySavingsPayDebt = PayDebtOption Then
							FoundBankAcct = True
						ElseIf aSavingsAcct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical And GlobalSettings.UserOptions.MedicalSavingsPayDebt = PayDebtOption Then
							FoundBankAcct = True
						End If

						If FoundBankAcct = True Then
							' Each transfer uses the parent transaction's dates and the account's
							' own bank account and sub-account key. The flag is cleared so the
							' next account is judged on its own.
							TransferFromSavings(Database, ParentTrans, aSavingsAcct.Balance, "Transfer from Savings", ParentTrans.DateWritten, ParentTrans.DatePosted, 0, 0, 0, aSavingsAcct.BankAccountID, aSavingsAcct.SubAccountKey)
							FoundBankAcct = False
						End If
					End If
				Next
			End If

		End Sub

		''' <summary>
		''' Releases every active property of this entity that belongs to the configured credit card
		''' storage group to ReleaseTo. All of them share one release time and one new GUID, which
		''' ties the releases together as a single group.
		''' </summary>
		Public Sub ReleaseCreditCardProperty(ByVal ReleaseTo As String)                 ' Then Release any credit card tokens to the authorized party
			Dim PropList As New ResidentPropertyList
			Dim aProp As ResidentProperty
			Dim ReleasedOn As Date = modMisc.DateNow
			Dim TransactionGroup As System.Guid = System.Guid.NewGuid

			PropList.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, EntityID)
			For Each aProp In PropList
				If aProp.PropertyGroupID = GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID Then
					aProp.Release(ReleaseTo, ReleasedOn, TransactionGroup)
				End If
			Next
		End Sub

		''' <summary>
		''' Fills unset dates with DateNow before delegating. The savings check number and savings
		''' transaction ID are passed as zero, and the caller gets back only the main check
		''' transaction ID.
		''' </summary>
		Public Function ReleaseResidentOrig(ByVal Type As ResidentReleaseType, Optional ByVal PayTo As String = "", Optional ByVal Comment As String = "", Optional ByVal CheckNumber As Long = 0, Optional ByVal PrintCheck As Boolean = False,
									   Optional ByRef CheckTransactionID As Long = 0, Optional PendingCreditLoan As Boolean = False, Optional DateWritten As Date = Nothing, Optional DatePosted As Date = Nothing,
									   Optional ByVal GUIDReference As String = "", Optional ByVal ReissueNumber As Long = 0, Optional OrigTransactionID As Long = 0, Optional MergeEntity As FinancialEntity = Nothing, Optional RefundAutoPayments As Boolean = False) As Long

			'Calls the new function with all the extra parameters that don't apply for backwards compatibity
			Return ReleaseResidentOrig(Type, PayTo, Comment, CheckNumber, 0, PrintCheck, CheckTransactionID, 0, PendingCreditLoan, If(DateWritten = Nothing, DateNow(), DateWritten), If(DatePosted = Nothing, DateNow(), DatePosted), GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", RefundAutoPayments, False, False)
		End Function

		''' <summary>
		''' Unlike the shorter overload, this one passes DateWritten and DatePosted through
		''' unchanged, so unset dates reach the longer overload as Nothing. SplitCashAmount is
		''' forwarded.
		''' </summary>
		Public Function ReleaseResidentOrig(ByVal Type As ResidentReleaseType, ByVal PayTo As String, ByVal Comment As String, ByVal CheckNumber As Long, ByVal PrintCheck As Boolean,
									   ByRef CheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As Date, DatePosted As Date,
									   ByVal GUIDReference As String, ByVal ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity,
									   ByVal SplitCashAmount As Integer, RefundAutoPayments As Boolean) As Long

			'Calls the new function with all the extra parameters that don't apply for backwards compatibity
			Return ReleaseResidentOrig(Type, PayTo, Comment, CheckNumber, 0, PrintCheck, CheckTransactionID, 0, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, 0, 0, Nothing, 0, SplitCashAmount, "", "", False, "", "", "", "", "", "", "", "", "", "", "", RefundAutoPayments, False, False)
		End Function

		''' <summary>
		''' Forwards the release amounts by reference, along with the collection fund and parent
		''' transaction ID, so callers such as ReleaseGroup get back each resident's main and
		''' savings amounts. The trailing text and address arguments are left blank.
		''' </summary>
		Public Function ReleaseResidentOrig(ByVal Type As ResidentReleaseType, ByVal PayTo As String, ByVal Comment As String, ByVal DrawCheckNumber As Long, ByVal SavingsCheckNumber As Long, ByVal PrintCheck As Boolean,
									   ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As Date, DatePosted As Date,
									   ByVal GUIDReference As String, ByVal ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity,
									   ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer,
									   CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, RefundAutoTransactions As Boolean) As Long

			'Calls the new function with all the extra parameters that don't apply for backwards compatibity
			Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, "", "", False, "", "", "", "", "", "", "", "", "", "", "", RefundAutoTransactions, False, False)
		End Function

	End Class

End Namespace
