''' <summary>
''' Transfers between a resident's balance and his virtual debit card (the balance transfer
''' dialog for card libraries other than Caldenex). Amounts are cents, as the dialog's amount box holds them.
''' </summary>
Partial Public Class FinancialEntity

    ''' <summary>
    ''' Moves Cents of the resident's balance onto his virtual card: billed payable to the
    ''' debit agency fund and collected at once, then loaded on the card by the card service (not in demo mode). A failed
    ''' load throws and rolls the bill back. Returns the bill's transaction ID.
    ''' </summary>
    Public Function MoveMoneyToVirtualCard(ByVal Cents As Long) As Long
        If Cents <= 0 Then Throw New ArgumentException("Amount must be greater than zero")
        Dim AgencyFund As FinancialEntity = DebitAgencyFund()
        Dim TransactionID As Long
        Try
            GlobalSettings.Database.JoinTransaction()
            ' The dialog's limit is the balance on the cash drawer's bank account, so the money is taken from there.
            TransactionID = BillInternal(Nothing, AgencyFund, Cents, "Virtual card load", Transaction.BillTypeEnum.WRAchTransfer, GlobalSettings.CashDrawer.BankAccountID, 0, DateNow(), DateNow(), "",
                                         0, 0, 0, True, 0, True, False, Nothing, 0)
            If Not GlobalSettings.UserOptions.DebitDemoMode Then
                Dim LoadID As String = libDebitCards.ModGeneral.LoadVirtualDebitCardless(libDebitCards.ModGeneral.DebitLibrary.SecureDebit, GlobalSettings.UserOptions.CreditCardSiteCode,
                                            GUIDRef.ToString, CStr(Cents), libDebitCards.ModGeneral.CardStatus.ACTIVE, GlobalSettings.UserOptions.TransysaVirtualANI,
                                            GlobalSettings.UserOptions.TransysaVirtualAgentNumber, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.DebitCode,
                                            WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds()))
                If LoadID = "" Then Throw New Exception("Loading funds to the virtual card failed.")
            End If
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Return TransactionID
    End Function

    ''' <summary>
    ''' Moves Cents from the resident's virtual card back to his balance on BankAccountID:
    ''' the card service debits the card (not in demo mode), then the debit agency fund bills the
    ''' amount payable to the resident, collected at once. Returns the payment's transaction ID.
    ''' </summary>
    Public Function MoveMoneyFromVirtualCard(ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, ByVal Cents As Long) As Long
        If Cents <= 0 Then Throw New ArgumentException("Amount must be greater than zero")
        Dim AgencyFund As FinancialEntity = DebitAgencyFund()
        Dim TransactionID As Long
        Try
            GlobalSettings.Database.JoinTransaction()
            If Not GlobalSettings.UserOptions.DebitDemoMode Then
                Dim LV As libDebitCards.SecureDebitCards.DebitCreditLoadVirtualResponse = libDebitCards.ModGeneral.DebitCreditTrustVirtual(GlobalSettings.UserOptions.CreditCardSiteCode, Cents, GUIDRef,
                                            GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber,
                                            WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds()))
                If LV Is Nothing OrElse Not LV.Success Then Throw New Exception("Unloading funds from the virtual card failed.")
            End If
            TransactionID = AgencyFund.BillInternal(Nothing, Me, Cents, "Virtual card unload", Transaction.BillTypeEnum.WRAchTransfer, BankAccountID, 0, DateNow(), DateNow(), "",
                                                    0, 0, 0, True, 0, True, IgnoreNSF, Nothing, 0)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Return TransactionID
    End Function

    Private Shared Function DebitAgencyFund() As FinancialEntity
        If GlobalSettings.UserOptions.DebitAgencyFundID = 0 Then Throw New Exception("Debit Agency Fund must be set for card loads.")
        Dim Funds As New FinancialEntityList
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebitAgencyFundID)
        If Funds.Count = 0 Then Throw New Exception("Could not find debit agency fund.")
        Return Funds.Item(0)
    End Function

End Class
