' Reconciles a MoneyGram ACH settlement file against deposits already posted in Lockdown and ties
' them to one funding receipt. ProcessImportLine checks each data row against the interface
' records written by MoneyGramDepositIO, loads the matching transaction into _DepositTransactions
' and adds the row amount to _ACHTotal in hundredths. AfterImport then books one ACH receipt on
' the billing fund found in BeforeImport, stamps each collected transaction with it, and rejects
' the file when the sums differ. Each failed check mails a warning to support before throwing.
Imports libLockdown.clDatabase
Imports System.IO
Imports System.Data.SqlClient
Imports System.Timers

Public Class MoneyGramACHImport
    Inherits TFFileFromString


    Private Enum ACHImportFormat
        TransactionID = 0
        InmateID = 1
        InmateName = 2
        DepositDate = 3
        Amount = 4
        Type = 5
        ReferenceNumber = 6
    End Enum

    Private Structure ImportLine
        Public InmateID As String
        Public InmateName As String
        Public DepositDate As Date
        Public Amount As Integer
        Public Type As String
        Public TransactionID As String
    End Structure

    Public Sub New()

    End Sub

    Private _BillingFund As FinancialEntity

    ''' <summary>
    ''' Running total of the file amounts in hundredths, compared in AfterImport with the sum of the
    ''' matched transactions.
    ''' </summary>
    Private _ACHTotal As Integer
    Private _DepositTransactions As New TransactionList

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Fund As FinancialEntity
        Dim LineParams() As String
        Dim ImportLineData As ImportLine

        Dim TDList As New InterfaceTransactionDetailList
        Dim TD As InterfaceTransactionDetail

        ' Rows numbered below 2 are skipped, and so are rows that start with a comma, whose
        ' transaction ID column is empty.
        If LineNumber >= 2 Then

            ImportLineData = ParseDepositLine(Line, LineNumber)

            If Not Line.StartsWith(",") Then
                ' An empty ID, or one that reads as zero such as 0 or 0.00, is rejected.
                If ImportLineData.TransactionID.Trim.Length < 1 OrElse _
                            (IsNumeric(ImportLineData.TransactionID) AndAlso CDbl(ImportLineData.TransactionID) = 0) Then
                    Throw New Exception("Must have a valid transaction ID.")
                End If

                ' Only interface records with the LockdownDepositIO code count, which are the ones
                ' MoneyGramDepositIO writes; finding none means the deposit never reached
                ' Lockdown.
                TDList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, ImportLineData.TransactionID)
                TDList.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.LockdownDepositIO, "", DataViewRowState.CurrentRows)

                If TDList.Count = 0 Then
                    EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, "MoneyGram Warning for " & GlobalSettings.Site.Name, "Transaction in ACH file " & _FileName & " is missing in Lockdown.  File Transaction ID: " & ImportLineData.TransactionID, False, "")
                    Throw New Exception("Transaction in ACH file " & _FileName & " is missing in Lockdown.  File Transaction ID: " & ImportLineData.TransactionID)
                End If

                _DepositTransactions.DBFind(False, TransactionList.DBFindEnum.TransactionByID, TDList.Item(0).TransactionID)
                If _DepositTransactions.Count = 1 Then
                    _DepositTransactions.LoadDetailList()
                End If

                Dim t As Transaction = _DepositTransactions.Find(TDList.Item(0).TransactionID)

                ' A non-zero AchFundingTransID means an earlier ACH file already claimed this
                ' deposit, so it cannot be settled twice.
                If t.Detail.AchFundingTransID <> 0 Then
                    EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, "MoneyGram Warning for " & GlobalSettings.Site.Name, "Transaction in ACH file " & _FileName & " has already been imported with another ACH.  File Transaction ID: " & ImportLineData.TransactionID, False, "")
                    Throw New Exception("Transaction in ACH file " & _FileName & " has already been imported with another ACH.  File Transaction ID: " & ImportLineData.TransactionID)
                End If

                _ACHTotal += ImportLineData.Amount

            End If

        End If


    End Function

    Protected Overrides Function BeforeImport() As String

        If GlobalSettings.UserOptions.WesternUnionNewBillingMethod Then
            ' The billing fund is looked up first among the cached site funds and then in the
            ' database by entity ID; it is set only when WesternUnionNewBillingMethod is on.
            _BillingFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.MoneyGramBillingFundID)
            If _BillingFund Is Nothing Then
                Dim businessEntities As New FinancialEntityList
                businessEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.MoneyGramBillingFundID)
                If businessEntities.Count > 0 Then
                    _BillingFund = businessEntities.Item(0)
                Else
                    Throw New Exception("No Billing Fund specified for Western Union interface.")
                End If
            End If
        End If

    End Function

    Protected Overrides Function AfterImport() As String
        ' One receipt for the whole file total is booked on the billing fund, so this relies on
        ' BeforeImport having set _BillingFund.
        Dim FundingTransactionGroup As Object = _BillingFund.ACHReceipt(GlobalSettings.Database, Nothing, GlobalSettings.CashDrawer.BankAccountID, _ACHTotal, "ACH automatically imported on " & DateNow.ToString, _
                                DateNow, DateNow, Nothing, "", "", False)
        Dim TransactionCount As Integer
        _DepositTransactions.LoadDetailList()
        ' Every collected transaction is linked to that receipt and saved while its WriteAmount is
        ' summed; for example, rows of $10.00 and $5.25 give _ACHTotal 1525, and the transactions
        ' must also sum to 1525.
        For Each t As Transaction In _DepositTransactions
            TransactionCount += t.WriteAmount
            If t.Detail IsNot Nothing Then
                t.Detail.AchFundingTransID = FundingTransactionGroup
                t.Detail.DBUpdate(Nothing)
            Else
                Throw New Exception("Transaction detail not loaded")
            End If
        Next

        If TransactionCount <> _ACHTotal Then
            EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, "MoneyGram Warning for " & GlobalSettings.Site.Name, "ACH total for ach file " & _FileName & " did not match the transactions provided.  File: " & _ACHTotal & " Lockdown Transactions:  " & TransactionCount, False, "")
            Throw New Exception("ACH total for ach file " & _FileName & " did not match the transactions provided.  File: " & _ACHTotal & " Lockdown Transactions:  " & TransactionCount)
        End If

        ' Raised only when none of the checks above has thrown.
        RaiseEvent ImportComplete()

    End Function

    Public Event ImportComplete()

    Private Function ParseDepositLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim LineParams() As String

        LineParams = Line.Split(",")

        ' The highest column read is index 5, so a row with fewer than six columns fails here with
        ' an index error.
        ParseDepositLine.InmateID = LineParams(ACHImportFormat.InmateID)
        ParseDepositLine.InmateName = LineParams(ACHImportFormat.InmateName)
        Try
            ' A date that does not parse is ignored and leaves DepositDate at its default.
            ParseDepositLine.DepositDate = Date.Parse(LineParams(ACHImportFormat.DepositDate))
        Catch ex As Exception

        End Try
        ' Dollar signs are trimmed from both ends and the value is scaled to hundredths, so $12.50
        ' becomes 12.50 and then 1250.
        ParseDepositLine.Amount = LineParams(ACHImportFormat.Amount).Trim("$") * 100
        ParseDepositLine.Type = LineParams(ACHImportFormat.Type)
        ParseDepositLine.TransactionID = LineParams(ACHImportFormat.TransactionID)

    End Function
End Class
