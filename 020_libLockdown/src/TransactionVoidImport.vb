' Voids the transactions listed in a semicolon-separated file, collecting every void of one run
' under a single combo transaction. BeforeImport must create and save that combo before any line
' is processed, since each void and each follow-up bill payment is attached to it. Each line's
' first field is a transaction ID; every matching transaction not already voided is voided, and if
' its cleared amount was positive, that amount is offered back to its primary entity as bill
' payments.
Imports clDatabase

Public Class TransactionVoidImport
    Inherits TFFileFromString

    Dim _Transactions As New libLockdown.TransactionList
    Private _BillPaymentCombo As Transaction

    Protected Overrides Function BeforeImport() As String
        _BillPaymentCombo = _Transactions.NewTransaction
        _BillPaymentCombo.Type = Transaction.TransactionType.ComboTransaction
        _BillPaymentCombo.ComboType = Transaction.ComboTypeEnum.DebtTransferCombo
        _BillPaymentCombo.CommentOrig = "Voided Transactions"
        _BillPaymentCombo.DatePosted = DateNow()
        _BillPaymentCombo.DateWritten = DateNow()
        _BillPaymentCombo.DBNew(Nothing)
        Return Nothing
    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal LineNumber As Integer) As String
        Dim db As Database = GlobalSettings.Database
        Dim FinancialEntity As FinancialEntity
        Dim Foo As FinancialEntity
        Dim Entities As New FinancialEntityList

        Dim ImportLine As ImportLine = ParseImportLine(line)
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ImportLine.TransactionID.Trim)
        Dim TransactionCursor As Transaction

        For Each TransactionCursor In Transactions
            If TransactionCursor.IsVoided = False Then
                ' The cleared amount is read before Void is called and drives the bill-payment
                ' attempt below; zero or negative amounts trigger none.
                Dim VoidQty As Integer = TransactionCursor.ClrAmount
                Dim VoidRemainder As Integer = 0


                TransactionCursor.Void(_BillPaymentCombo, "Automatic Void by Void Import")
                If VoidQty > 0 Then
                    Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, TransactionCursor.PrimaryEntityID)

                    ' Only the first entity found for the transaction's primary entity ID is used,
                    ' and the transaction's bank account ID is converted to Integer for the
                    ' payment call.
                    Entities.Item(0).AttemptBillPayments(_BillPaymentCombo, FinancialEntity.BillPaymentTypeEnum.MainBalance, CType(TransactionCursor.BankAccountID, Integer), False, False, False, VoidRemainder, VoidQty, False)
                End If

            End If
        Next

        Return Nothing
    End Function

#Region "parsers"

#Region "Resident Renumber"

    Enum ResidentRenumberFormat
        TransactionID
    End Enum
    Public Structure ImportLine
        Public TransactionID As String

    End Structure

#End Region

#End Region

    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        Dim ImportLine As New ImportLine
        Dim LineParts As String() = Line.Split(";")
        ImportLine.TransactionID = LineParts(ResidentRenumberFormat.TransactionID)
        Return ImportLine
    End Function


End Class
