Public Class SettlementAchImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Field positions on a line: transaction ID first, then amount.
    ''' </summary>
    Private Enum SettlementAchFormat
        TransactionID
        Amount
    End Enum
    Private Structure ImportInfo
        Dim TransactionID As Integer
        Dim Amount As Integer
    End Structure

    ''' <summary>
    ''' Each line reports one ACH settlement received: the settlement transaction's ID and the amount
    ''' in cents. It is received as FinancialEntity.ReceiveSettlement receives a settlement (check
    ''' number 0 for ACH). A settlement that already has a receipt is a duplicate. A header line is
    ''' skipped.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Fields() As String = Line.Replace("""", "").Split(","c)
        If LineNumber = 1 AndAlso Not IsNumeric(Fields(SettlementAchFormat.TransactionID)) Then Return ""
        Dim Info As ImportInfo
        Info.TransactionID = CInt(Fields(SettlementAchFormat.TransactionID))
        Info.Amount = CInt(Fields(SettlementAchFormat.Amount))

        Dim Settlements As New TransactionList
        Settlements.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Info.TransactionID)
        If Settlements.Count = 0 OrElse Settlements(0).Type <> Transaction.TransactionType.Settlement Then
            Throw New ACHImportException("Settlement transaction " & Info.TransactionID & " not found.")
        End If
        Dim Receipts As New TransactionList
        Receipts.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, Info.TransactionID)
        For Each Receipt As Transaction In Receipts
            If Receipt.Type = Transaction.TransactionType.SettlementReceipt AndAlso Not Receipt.IsVoided Then Throw New DuplicateACHException(Info.TransactionID.ToString)
        Next
        FinancialEntity.ReceiveSettlement(0, Info.Amount / 100D, Info.TransactionID)
        Return ""
    End Function
End Class
