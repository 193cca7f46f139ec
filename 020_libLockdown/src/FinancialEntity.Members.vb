Partial Public Class FinancialEntity

    ''' <summary>
    ''' True when a bill from Resident to PayToEntityID carries the phone-time fee: the payee is
    ''' the phone card fund, the payer is a resident and a fee amount is set.
    ''' </summary>
    Public Shared Function IsFeeEligible(ByVal PayToEntityID As Long, ByVal Resident As FinancialEntity) As Boolean
        If Resident Is Nothing OrElse Resident.EntityGroup <> EntityGroupEnum.Resident Then Return False
        If PayToEntityID <= 0 OrElse PayToEntityID <> GlobalSettings.UserOptions.PhoneCardFund("") Then Return False
        Return GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount("") > 0
    End Function

    ''' <summary>
    ''' Saves the detail row of bill T: tax, gift card depositor, signature, debt number, the
    ''' redirect account, the booking ID of BookingEntity (0 when Nothing or not booked), the
    ''' depositor's details and, for a fee-eligible phone-time bill with the fee charged, the fee
    ''' as banking fee. A merge bill takes the depositor of its parent when it has none.
    ''' </summary>
    Private Sub SaveBillDetail(ByVal TaxAmount As Integer, ByVal GCDepositor As String, ByVal GCDepositorAddress As String, ByVal T As Transaction,
                               ByVal SignatureGuid As Guid, ByVal PayToEntity As FinancialEntity, ByVal DebtNumber As String, ByVal IsRedirect As Boolean,
                               ByVal RedirectAccount As FinancialEntity, ByVal BookingEntity As FinancialEntity, ByVal ParentTrans As Transaction,
                               ByVal IsMergeBill As Boolean, ByVal DepositorInfo As DepositorDetails)
        Dim D As New TransactionDetail
        D.TransactionID = CInt(T.TransactionID)
        D.TaxAmount = TaxAmount
        D.DepositorName = If(GCDepositor, "")
        D.DepositorAddress = If(GCDepositorAddress, "")
        If IsMergeBill AndAlso D.DepositorName.Length = 0 AndAlso ParentTrans IsNot Nothing AndAlso ParentTrans.Detail IsNot Nothing Then
            D.DepositorName = ParentTrans.Detail.DepositorName
            D.DepositorAddress = ParentTrans.Detail.DepositorAddress
        End If
        If SignatureGuid <> Guid.Empty Then D.SignatureGuid = SignatureGuid.ToString
        D.DebtNumber = If(DebtNumber, "")
        If IsRedirect AndAlso RedirectAccount IsNot Nothing Then D.RedirectEntityId = CInt(RedirectAccount.EntityID)
        If BookingEntity IsNot Nothing AndAlso BookingEntity.BookingID <> "NonResident" Then
            D.BookingID = BookingEntity.BookingID.Trim
        Else
            D.BookingID = "0"
        End If
        If DepositorInfo IsNot Nothing Then
            D.DepositorPhone = DepositorInfo.PhoneNumber
            D.DepositorZip = DepositorInfo.ZIP
            D.DepositorDOB = DepositorInfo.DOB
            If DepositorInfo.SSN.Length > 0 Then D.SocialSecurityNumber = DepositorInfo.SSN
            If DepositorInfo.DLNumber.Length > 0 Then D.StateID = DepositorInfo.DLNumber
        End If
        If PayToEntity IsNot Nothing AndAlso GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee AndAlso IsFeeEligible(PayToEntity.EntityID, Me) Then
            D.BankingFee = GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount
        End If
        D.DBNew()
    End Sub

    ''' <summary>
    ''' Pays up to Amount on Bill from this entity's money, first in BankAccountID, then in every
    ''' other site bank account that holds a balance for it. Returns the amount paid; NSFDictionary,
    ''' when given, receives the amount paid from each bank account by bank account ID.
    ''' </summary>
    Public Function PayBillFromAllBankAccounts(ByVal Bill As Transaction, ByVal MainTransaction As Transaction, ByVal Amount As Integer, ByVal BankAccountID As Integer,
                                               ByVal IgnoreMinCommBal As Boolean, ByVal GUIDReference As String,
                                               Optional ByVal NSFDictionary As System.Collections.Hashtable = Nothing, Optional ByVal PayToEntity As FinancialEntity = Nothing) As Integer
        Dim TotalPaid As Integer = 0
        Dim AccountIDs As New List(Of Integer)
        AccountIDs.Add(BankAccountID)
        For Each Account As BankAccount In GlobalSettings.BankAccountsAll
            If Not AccountIDs.Contains(CInt(Account.BankAccountID)) Then AccountIDs.Add(CInt(Account.BankAccountID))
        Next
        For Each AccountID As Integer In AccountIDs
            If TotalPaid >= Amount Then Exit For
            Dim Available As Integer = GetPrimaryAccountBalance(AccountID)
            If Available <= 0 Then Continue For
            Dim MaxAmount As Long = Math.Min(Amount - TotalPaid, Available)
            Dim Paid As Long = 0
            Bill.BillPayment(Bill, MainTransaction, MaxAmount, DateNow(), DateNow(), Paid, AccountID, False, IgnoreMinCommBal, If(GUIDReference, ""), Me, PayToEntity)
            If Paid > 0 Then
                TotalPaid += CInt(Paid)
                If NSFDictionary IsNot Nothing Then NSFDictionary(AccountID) = CInt(Paid) + If(NSFDictionary.ContainsKey(AccountID), CInt(NSFDictionary(AccountID)), 0)
            End If
        Next
        Return TotalPaid
    End Function

    ''' <summary>
    ''' Creates the unposted work release ACH transfer (a WRAch combo transaction with its detail
    ''' row) that moves Amount of this entity's money out of BankAccountID; RunWRAchFundsTransfer
    ''' posts it. Returns the transaction ID.
    ''' </summary>
    Public Function CreateWRAchFundsTransfer(ByVal BankAccountID As Integer, ByVal Amount As Long, ByVal DateWritten As Date) As Long
        If Amount <= 0 Then Throw New System.ArgumentException("Amount must be greater than zero")
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim T As Transaction = GlobalSettings.TransactionFactory.NewTransaction
            T.PrimaryEntityID = EntityID
            T.Type = Transaction.TransactionType.ComboTransaction
            T.ComboType = Transaction.ComboTypeEnum.WRAch
            T.WriteAmount = Amount
            T.BankAccountID = BankAccountID
            T.CommentOrig = "Work Release ACH Transfer"
            T.IsPosted = False
            T.IsCleared = False
            T.DateWritten = DateWritten
            T.DatePosted = DateWritten
            T.DBNew()
            Dim D As New TransactionDetail
            D.TransactionID = CInt(T.TransactionID)
            D.DBNew()
            GlobalSettings.Database.CommitTransaction()
            Return T.TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Gives a resident the primary and savings bank accounts of the first active restriction with
    ''' bank accounts that applies to the resident (by its auto-assign rules or an active manual
    ''' assignment). Accounts the restriction leaves at 0 stay as they are.
    ''' </summary>
    Private Sub ChangeBankAccountsByRestriction()
        If EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Dim Restrictions As New RestrictionList
        Restrictions.dbfind(RestrictionList.DBFindEnum.ActiveWithBankAccountIDSpecified)
        For Each R As Restriction In Restrictions
            Dim Match As Boolean = False
            If R.IsAutoAssign Then
                Dim Rules As New RestrictionRuleList
                Rules.DBFind(True, RestrictionRuleList.DBFindEnum.ByRestrictionID, R.RestrictionID)
                For Each Rule As RestrictionRule In Rules
                    If Rule.IsMatch(Me) Then Match = True : Exit For
                Next
            End If
            If Not Match AndAlso R.IsManualAssign AndAlso Not IsNew Then
                Dim Assignments As New RestrictionAssignmentList
                Assignments.DBFind(True, RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, R.RestrictionID, EntityID)
                Match = Assignments.Count > 0
            End If
            If Match Then
                If R.PrimaryBankAccountID > 0 Then PrimaryBankAccountID = R.PrimaryBankAccountID
                If R.PrimarySavingsBankAccountID > 0 Then PrimarySavingsBankAccountID = R.PrimarySavingsBankAccountID
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' A new, unsaved assignment of this resident to the worker job at the pay grade in the facility,
    ''' assigned now by the current user; the caller completes and saves it.
    ''' </summary>
    Public Function CreateJobAssignment(ByVal Job As ResidentWorkerJob, ByVal PayGrade As JobPayGrade, ByVal FacilityID As Integer) As JobAssignment
        Dim JA As New JobAssignment
        JA.EntityID = CInt(EntityID)
        JA.JobID = Job.ResidentWorkerJobID
        If PayGrade IsNot Nothing Then JA.JobPayGradeID = PayGrade.PayGradeID
        JA.FacilityID = FacilityID
        JA.DateAssigned = DateNow()
        If GlobalSettings.CurrentUser IsNot Nothing Then JA.AssignUserID = CInt(GlobalSettings.CurrentUser.UserID)
        Return JA
    End Function
    ''' <summary>
    ''' Bills every resident of Residents Amount to PayToEntity under one group bill transaction, in one
    ''' database transaction: a resident whose bill fails rolls the whole group back. Returns the group
    ''' bill's transaction ID; the residents' bills are its children.
    ''' </summary>
    Public Shared Function GroupBillInternal(ByVal ParentTrans As Transaction, ByVal PayToEntity As FinancialEntity, ByVal Amount As Long, ByVal Comment As String,
                                             ByVal BankAccountID As Integer, ByVal Residents As FinancialEntityList, ByVal DateWritten As Date, ByVal DatePosted As Date,
                                             ByVal GUIDReference As String, ByVal TagID As Integer) As Long
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim Group As New Transaction
            With Group
                .Type = Transaction.TransactionType.BillGroup
                .PrimaryEntityID = PayToEntity.EntityID
                .WriteAmount = Amount * Residents.Count
                .CommentOrig = Comment
                .BankAccountID = BankAccountID
                .DateWritten = DateWritten
                .DatePosted = DatePosted
                .IsPosted = True
                If GUIDReference IsNot Nothing AndAlso GUIDReference.Length > 0 Then .GUIDReference = GUIDReference
                If ParentTrans IsNot Nothing Then .ParentTransactionID = ParentTrans.TransactionID
                .DBNew(Nothing)
            End With
            For Each Resident As FinancialEntity In Residents
                Resident.BillInternal(Group, PayToEntity, Amount, Comment, Transaction.BillTypeEnum.SalesFees, BankAccountID, 0, DateWritten, DatePosted, If(GUIDReference, ""),
                                      0, 0, 0, True, 0, False, False, Nothing, 0, TagID)
            Next
            GlobalSettings.Database.CommitTransaction()
            Return Group.TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function
End Class
