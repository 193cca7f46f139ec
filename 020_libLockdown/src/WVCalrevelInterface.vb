Imports clDatabase

''' <summary>
''' Posts commissary lines keyed by KCN transaction number. A number already on record is skipped,
''' so a file can be re-imported without double posting.
''' </summary>
Public Class WVCalrevelInterface
    Inherits TFFileFromString

    Enum CalrevelSales
        InmateID = 0
        EntityID
        KCNTransNum
        TransactionType
        Amount
        Description
    End Enum

    Private Structure ImportLine
        Dim InmateID As Integer
        Dim EntityID As Integer
        Dim KCNTransactionNumber As String
        Dim TransactionType As WVTransType
        Dim Amount As Long
        Dim Description As String
    End Structure

    Enum WVTransType
        Purchase
        Refund
        Deposit
        Withdrawal
    End Enum

    ''' <summary>
    ''' The fund that purchases are billed to and refunds are billed from; when it is not set, the
    ''' site's default sale fund.
    ''' </summary>
    Public Property BillingFund As FinancialEntity

    Private Function SaleFund() As FinancialEntity
        If BillingFund IsNot Nothing Then Return BillingFund
        Return GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID)
    End Function

    ''' <summary>
    ''' Writes the residents to FileName, one line each in the import's field form: the resident ID
    ''' and entity ID that the vendor's lines carry back, then the name and whether the resident is
    ''' active, each in double quotes and separated by commas.
    ''' </summary>
    Public Sub Export(ByVal Residents As FinancialEntityList)
        For Each Resident As FinancialEntity In Residents
            _FileContents.Append(String.Join(",", New String() {Quote(Resident.ResidentIDString), Quote(Resident.EntityID.ToString), Quote(Resident.LastName), Quote(Resident.FirstName), Quote(Resident.MiddleName), Quote(If(Resident.IsActive, "T", "F"))}))
            _FileContents.Append(vbCrLf)
        Next
        ExportFile()
    End Sub

    Private Shared Function Quote(ByVal Value As String) As String
        Return """" & If(Value, "").Replace("""", "'") & """"
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim db As Database = GlobalSettings.Database
        Dim TrUndo As TransactionList
        Dim Res As FinancialEntityList
        Dim Resident As FinancialEntity
        Dim ImportLine As ImportLine
        Dim DefaultReturnFund As FinancialEntity

        ImportLine = ParseWVImportLine(Line, LineNumber)
        ' Begin to business of checking if we already have a record of this transaction
        TrUndo = New TransactionList
        ' Every posting below stores the KCN number as its reference, which is what this lookup
        ' finds.
        TrUndo.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, ImportLine.KCNTransactionNumber)

        If TrUndo.Count = 0 Then
            Res = New FinancialEntityList
            ' The resident is found by the EntityID column. InmateID is parsed but not used.
            Res.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ImportLine.EntityID)

            If Res.Count > 0 Then
                Resident = Res(0)

                ' Type codes follow WVTransType order: 0 purchase, 1 refund, 2 deposit, 3
                ' withdrawal. Any other code posts nothing.
                If ImportLine.TransactionType = WVTransType.Deposit Then
                    Resident.CashReceipt(db, Nothing, ImportLine.Amount, ImportLine.Description, Transaction.AddTypeEnum.Cash, DateNow, DateNow, ImportLine.KCNTransactionNumber)
                ElseIf ImportLine.TransactionType = WVTransType.Purchase Then
                    DefaultReturnFund = SaleFund()
                    Resident.BillInternal(Nothing, DefaultReturnFund, ImportLine.Amount, ImportLine.Description, Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, ImportLine.KCNTransactionNumber)
                ElseIf ImportLine.TransactionType = WVTransType.Refund Then
                    DefaultReturnFund = SaleFund()

                    ' The refund is billed from the sale fund to the resident, so the amount is
                    ' made positive whatever its sign in the file.
                    ImportLine.Amount = Math.Abs(ImportLine.Amount)
                    DefaultReturnFund.BillInternal(Nothing, Resident, ImportLine.Amount, ImportLine.Description, Transaction.BillTypeEnum.SalesFees, GlobalSettings.CashDrawer.BankAccountID, 0, DateNow, DateNow, ImportLine.KCNTransactionNumber)
                ElseIf ImportLine.TransactionType = WVTransType.Withdrawal Then
                    ' From IBM Sheet - Deposit / Withdrawal rarely encountered with no policy change, thus, no handling requirement during while implementing project
                    Resident.CashDisbursement(db, Nothing, ImportLine.Amount, ImportLine.Description, True, DateNow, DateNow, ImportLine.KCNTransactionNumber)
                End If
            Else
                ' An unknown entity throws instead of being skipped.
                Throw New Exception("Resident not found!")
            End If
        End If
    End Function

    Private Function ParseWVImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim ImportLine As ImportLine
        Dim split() As String
        ' Splits on commas outside double quotes: a comma counts only when an even number of
        ' quotes follows it. For example, 1,"A,B",3 gives three fields.
        Dim pattern As String = ",(?=(?:[^\x22]*\x22[^\x22]*\x22)*(?![^\x22]*\x22))"

        Dim regexSplitter As New System.Text.RegularExpressions.Regex(pattern)
        split = regexSplitter.Split(Line)

        ' Dollars become cents, so "12.5" gives 1250.
        ImportLine.Amount = CLng(CDbl(split(CalrevelSales.Amount).Trim(New Char() {CChar(""""c)})) * 100)
        ImportLine.Description = split(CalrevelSales.Description).Trim(New Char() {CChar(""""c)})
        ImportLine.EntityID = CInt(split(CalrevelSales.EntityID).Trim(New Char() {CChar(""""c)}))
        ImportLine.InmateID = CInt(split(CalrevelSales.InmateID).Trim(New Char() {CChar(""""c)}))
        ImportLine.KCNTransactionNumber = split(CalrevelSales.KCNTransNum).Trim(New Char() {CChar(""""c)})
        ImportLine.TransactionType = CType(CInt(split(CalrevelSales.TransactionType).Trim(New Char() {CChar(""""c)})), WVTransType)

        Return ImportLine
    End Function

    Protected Overrides Function BeforeImport() As String
    End Function
End Class
