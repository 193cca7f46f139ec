' Adds a billing overload to the partial FinancialEntity class that needs no depositor details
' from the caller. It forwards every argument to a longer BillInternal overload and returns that
' overload's result unchanged, so all billing logic and its side effects live in the called
' method.
Imports System.Collections.Concurrent

Imports System.ServiceModel

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem




    ''' <summary>
    ''' Callers who have no depositor information use this signature. The return type is Object
    ''' because the called overload's result is handed back as it is.
    ''' </summary>
    Public Function BillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, ByVal SubtotalAmount As Long, ByVal Comment As String, ByVal Type As Transaction.BillTypeEnum, ByVal OverrideBankAccountID As Integer, ByVal InvoiceID As Long, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal CreditOrigTransID As Long, ByVal AttemptCollection As Boolean, ByVal AutoTransactionID As Long, ByVal FullPayment As Boolean, ByVal IgnoreNSF As Boolean, ByVal TaxAmount As Integer, ByVal IgnoreMinCommBal As Boolean, ByVal IsMergeBill As Boolean, ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs As Long(), ByVal PayOffGUID As String, ByVal AllowFundRedirection As Boolean, ByVal RCheck As RestrictionCheck, ByVal GCDepositor As String, ByVal GCDepositorAddress As String, ByVal CashDrawerID As Long, ByVal JobAssignmentID As Integer, ByRef AmountPaid As Integer, ByVal SignatureGuid As Guid, ByVal PaymentGUIDReference As String, ByVal TagID As Integer, ByVal DebtNumber As String, ByVal PhoneTimePurchase As Boolean, ByVal SkipIncomingCashAllocation As Boolean) As Object
        ' The arguments keep their order, and DebtNumber is followed by two literal False values
        ' and a newly constructed DepositorDetails.
        Return BillInternal(ParentTrans, PayToEntity, SubtotalAmount, Comment, Type, OverrideBankAccountID, InvoiceID, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, CreditOrigTransID, AttemptCollection, AutoTransactionID, FullPayment, IgnoreNSF, TaxAmount, IgnoreMinCommBal, IsMergeBill, NoBillPayment, PayOffBillIDs, PayOffGUID, AllowFundRedirection, RCheck, GCDepositor, GCDepositorAddress, CashDrawerID, JobAssignmentID, AmountPaid, SignatureGuid, PaymentGUIDReference, TagID, DebtNumber, False, False, New DepositorDetails())
    End Function
End Class
