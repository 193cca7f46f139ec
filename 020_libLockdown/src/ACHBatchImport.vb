''' <summary>
''' Imports one ACH deposit batch in the form LockdownAchTransaction.TranslateObjectToStream writes
''' it (the IndACH files hold the same form): a header line with the amount in cents, the facility
''' name and code, the batch date, whether the amount credits (0) or debits (1) the facility's
''' account, the ACH type and the batch's reference GUID, then its detail lines. The batch is posted
''' on the cash drawer's bank account as one ACH receipt or ACH debit of the fund its type belongs
''' to: gift card settlements to the gift card fund, phone time debits to the phone card fund, the
''' others to the default sale fund. A batch whose reference is already on record throws
''' DuplicateACHException.
''' </summary>
Public Class ACHBatchImport
    Inherits TFFileFromString

    Private Enum HeaderFields
        Amount = 0
        FacilityName = 1
        FacilityCode = 2
        ACHBatchDate = 6
        Version = 9
        DebitCredit = 10
        ACHType = 11
        IsFacilityImported = 12
        GUIDRef = 13
    End Enum

    Private _Header() As String
    Private _Details As New List(Of String)

    Public Property ACHBatchDate As Date

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If Line.Trim.Length = 0 Then Return ""
        If _Header Is Nothing Then
            _Header = Line.Split(","c)
        Else
            _Details.Add(Line)
        End If
        Return ""
    End Function

    Protected Overrides Function AfterImport() As String
        If _Header Is Nothing OrElse _Header.Length <= HeaderFields.GUIDRef Then Throw New ACHImportException("The ACH batch has no complete header line.")
        Dim Amount As Long = Math.Abs(CLng(_Header(HeaderFields.Amount)))
        ACHBatchDate = CDate(_Header(HeaderFields.ACHBatchDate))
        Dim GUIDRef As String = _Header(HeaderFields.GUIDRef).Trim
        Dim Type As LockdownAchTransaction.ACHTypes = CType(CInt(_Header(HeaderFields.ACHType)), LockdownAchTransaction.ACHTypes)

        Dim Done As New TransactionList
        Done.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, GUIDRef)
        If Done.Count > 0 Then Throw New DuplicateACHException(GUIDRef)

        Dim FundID As Long
        Select Case Type
            Case LockdownAchTransaction.ACHTypes.GiftCardSettlement : FundID = GlobalSettings.UserOptions.GiftCardEntityID
            Case LockdownAchTransaction.ACHTypes.PhoneTimeDebit : FundID = GlobalSettings.UserOptions.PhoneCardFund
            Case Else : FundID = GlobalSettings.UserOptions.DefaultSaleEntityID
        End Select
        Dim Fund As FinancialEntity = GlobalSettings.SiteFunds.Find(FundID)
        If Fund Is Nothing Then Throw New ACHImportException("The fund for " & Type.ToString & " ACH batches is not set.")

        Dim Comment As String = "ACH " & Type.ToString & " " & _Header(HeaderFields.FacilityName).Trim & " " & ACHBatchDate.ToShortDateString
        Dim Bank As Integer = GlobalSettings.CashDrawer.BankAccountID
        If Amount = 0 Then Return ""
        If _Header(HeaderFields.DebitCredit).Trim = "1" Then
            Dim DebitType As Transaction.ACHTypes
            Select Case Type
                Case LockdownAchTransaction.ACHTypes.PhoneTimeDebit : DebitType = Transaction.ACHTypes.PhoneACH
                Case LockdownAchTransaction.ACHTypes.GiftCardSettlement : DebitType = Transaction.ACHTypes.SettlementACH
                Case LockdownAchTransaction.ACHTypes.Email : DebitType = Transaction.ACHTypes.EmailACH
                Case Else : DebitType = Transaction.ACHTypes.Partner
            End Select
            Fund.ACHDebit(GlobalSettings.Database, Nothing, DebitType, Bank, Amount, Comment, ACHBatchDate, DateNow, GUIDRef)
        Else
            Dim ReceiptType As Transaction.ACHReceiptTypes = If(Type = LockdownAchTransaction.ACHTypes.GiftCardSettlement, Transaction.ACHReceiptTypes.achrGiftCard, Transaction.ACHReceiptTypes.AchReceipt)
            Fund.ACHReceipt(GlobalSettings.Database, Nothing, Bank, Amount, Comment, ReceiptType, ACHBatchDate, DateNow, New Long() {}, "", GUIDRef, False)
        End If
        Return ""
    End Function
End Class
