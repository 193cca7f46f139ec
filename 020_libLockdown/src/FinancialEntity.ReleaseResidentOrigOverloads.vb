' Provides a chain of ReleaseResidentOrig overloads that each fill in defaults for the parameters
' a caller leaves out and pass everything on to the next longer signature, so every call ends in
' one call with 43 arguments. Calls always move from shorter to longer forms: the 22-, 32- and
' 35-parameter forms each call the 37-parameter form, which then steps through the 38-, 40-, 41-
' and 42-parameter forms. No overload keeps state or does more than supply defaults. The ByRef
' transaction IDs and release amounts are passed by reference at every step, so values written at
' the end of the chain reach the first caller. The two shortest forms return Long by applying CLng
' to the Object result, while the rest return that Object unchanged.
Partial Public Class FinancialEntity
	Inherits TableBase
	Implements ISecurityItem

#Region "Old Resident Release functions"
	''' <summary>
	''' Shortest entry point, taking only the 22 core release parameters; the identity, address and
	''' option parameters it lacks are supplied as locals below.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String) As Long
		' Every address and identity value starts as an empty string, so a release made through
		' this form carries no payee address, vendor, state ID, SSN or institution details.
		Dim Address As String = ""
		Dim City As String = ""
		Dim State As String = ""
		Dim ZipCode As String = ""
		Dim VendorID As String = ""
		Dim StateID As String = ""
		Dim SocialSecurityNumber As String = ""
		Dim InstitutionName As String = ""
		Dim Address2 As String = ""
		Dim PhoneNumber As String = ""
		' CardNumberStr is passed ByRef further down, but because it is a local, anything written
		' to it is dropped when this method returns.
		Dim CardNumberStr As String = ""

		' Both switches default to False, so this form neither refunds automatic transactions nor
		' asks for transaction detail.
		Dim RefundAutoTrans As Boolean = False
		Dim CreateTransDetail As Boolean = False

		' The two trailing False values are CloseOnly and NoDebtCollection in the 37-parameter
		' form. CLng turns the Object result into this form's Long; under Visual Basic conversion
		' rules, a Nothing result becomes 0.
		Return CLng(ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumberStr, RefundAutoTrans, False, False))
	End Function
	''' <summary>
	''' Adds the address, identity and transaction-detail parameters but still not Address2,
	''' PhoneNumber or the card number, which are defaulted below.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, RefundAutoPayments As Boolean) As Long
		Dim Address2 As String = ""
		Dim PhoneNumber As String = ""
		' The card number is a local here as well, so a caller of this form cannot receive any
		' card value written further down the chain.
		Dim CardNumber As String = ""

		' Same hand-off and CLng conversion as the 22-parameter form. The only difference is that
		' the caller's own address, identity, detail and refund values are passed on instead of
		' blanks and False.
		Return CLng(ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAutoPayments, False, False))
	End Function
	''' <summary>
	''' First form whose CardNumber is ByRef from the caller, so a value written at the end of the
	''' chain reaches the caller; unlike the two shorter forms, it returns the Object result without
	''' conversion.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, Address2 As String, PhoneNumber As String, ByRef CardNumber As String, RefundAutoTransactions As Boolean) As Object

		' CloseOnly and NoDebtCollection are both passed as False, matching the two shorter forms.
		Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAutoTransactions, False, False)
	End Function

	''' <summary>
	''' The form that the three shorter ones all call; it adds CloseOnly and NoDebtCollection and
	''' defaults only UnitTestTrans.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, Address2 As String, PhoneNumber As String, ByRef CardNumber As String, RefundAUtoTransactions As Boolean, CloseOnly As Boolean, NoDebtCollection As Boolean) As Object
		' UnitTestTrans is always False on this path, so only callers of the longer forms can set
		' it.
		Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAUtoTransactions, CloseOnly, NoDebtCollection, False)
	End Function

	''' <summary>
	''' Adds UnitTestTrans; the two byte arrays used by the next form are supplied as Nothing.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, Address2 As String, PhoneNumber As String, ByRef CardNumber As String, RefundAUtoTransactions As Boolean, CloseOnly As Boolean, NoDebtCollection As Boolean, UnitTestTrans As Boolean) As Object
		' Passing Nothing for both EncryptedTrack1 and KSN means no encrypted track data or key
		' serial number travels with a release started from this or any shorter form.
		Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAUtoTransactions, CloseOnly, NoDebtCollection, UnitTestTrans, Nothing, Nothing)
	End Function

	''' <summary>
	''' Adds the EncryptedTrack1 and KSN byte arrays but gives the caller no way to receive error
	''' text.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, Address2 As String, PhoneNumber As String, ByRef CardNumber As String, RefundAUtoTransactions As Boolean, CloseOnly As Boolean, NoDebtCollection As Boolean, UnitTestTrans As Boolean, EncryptedTrack1 As Byte(), KSN As Byte()) As Object
		' Starts the error holder at Nothing; because it is a local passed ByRef, any error text
		' written further down is discarded when this form returns.
		Dim ErrorsStr As String = Nothing

		' Passes the caller's byte arrays through unchanged, so the arrays are shared with every
		' later form rather than copied here.
		Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAUtoTransactions, CloseOnly, NoDebtCollection, UnitTestTrans, EncryptedTrack1, KSN, ErrorsStr)
	End Function

	''' <summary>
	''' First form that exposes Errors ByRef, so error text written later in the chain reaches the
	''' caller; a caller who needs that text must use this form or the next one.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, Address2 As String, PhoneNumber As String, ByRef CardNumber As String, RefundAUtoTransactions As Boolean, CloseOnly As Boolean, NoDebtCollection As Boolean, UnitTestTrans As Boolean, EncryptedTrack1 As Byte(), KSN As Byte(), ByRef Errors As String) As Object
		' The phone time refund attempt is on by default, so every shorter form also makes the
		' attempt and only the 42-parameter form can turn it off.
		Dim AttemptPhoneTimeRefund As Boolean = True

		Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAUtoTransactions, CloseOnly, NoDebtCollection, UnitTestTrans, EncryptedTrack1, KSN, Errors, AttemptPhoneTimeRefund)
	End Function

	''' <summary>
	''' Longest form in this group; it accepts AttemptPhoneTimeRefund directly and fixes only the
	''' last trailing Boolean.
	''' </summary>
	Public Function ReleaseResidentOrig(Type As ResidentReleaseType, PayTo As String, Comment As String, DrawCheckNumber As Long, SavingsCheckNumber As Long, PrintCheck As Boolean, ByRef CheckTransactionID As Long, ByRef SavingsCheckTransactionID As Long, PendingCreditLoan As Boolean, DateWritten As DateTime, DatePosted As DateTime, GUIDReference As String, ReissueNumber As Long, OrigTransactionID As Long, MergeEntity As FinancialEntity, ByRef rReleaseAmount As Integer, ByRef rSavingsReleaseAmount As Integer, CollectionFund As FinancialEntity, ParentTrans As Integer, SplitCashAmount As Integer, CashDisburseGUID As String, CheckDisburseGUID As String, CreateTransactionDetail As Boolean, Address As String, City As String, State As String, ZipCode As String, VendorID As String, StateID As String, SocialSecurityNumber As String, InstitutionName As String, Address2 As String, PhoneNumber As String, ByRef CardNumber As String, RefundAUtoTransactions As Boolean, CloseOnly As Boolean, NoDebtCollection As Boolean, UnitTestTrans As Boolean, EncryptedTrack1 As Byte(), KSN As Byte(), ByRef Errors As String, AttemptPhoneTimeRefund As Boolean) As Object
		' Forwards all 42 values plus a trailing True to the ReleaseResidentOrig overload with one
		' more Boolean parameter. Because of this, every path through this group passes True in
		' that last position, whatever the caller started with.
		Return ReleaseResidentOrig(Type, PayTo, Comment, DrawCheckNumber, SavingsCheckNumber, PrintCheck, CheckTransactionID, SavingsCheckTransactionID, PendingCreditLoan, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, MergeEntity, rReleaseAmount, rSavingsReleaseAmount, CollectionFund, ParentTrans, SplitCashAmount, CashDisburseGUID, CheckDisburseGUID, CreateTransactionDetail, Address, City, State, ZipCode, VendorID, StateID, SocialSecurityNumber, InstitutionName, Address2, PhoneNumber, CardNumber, RefundAUtoTransactions, CloseOnly, NoDebtCollection, UnitTestTrans, EncryptedTrack1, KSN, Errors, AttemptPhoneTimeRefund, True)
	End Function

#End Region

End Class
