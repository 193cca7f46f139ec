' Imports MoneyGram deposit rows and credits each one to a resident's account. Each line is
' parsed, validated, checked against earlier imports and matched to a resident before a
' transaction is created, and a failed check throws for that line. Depending on
' WesternUnionNewBillingMethod, the deposit is either billed from the fund loaded in BeforeImport
' or booked as an ACH receipt on the resident. Each posted deposit leaves an interface record with
' the LockdownDepositIO code, which blocks a reimport here and lets MoneyGramACHImport find the
' deposit later.
Imports libLockdown.clDatabase
Imports System.Data.SqlClient
Imports System.Timers

Public Class MoneyGramDepositIO
    Inherits TFFileFromString

    Private Structure ImportLine
        Public TransactionID As String
        Public TransactionType As Transaction.AddTypeEnum
        Public BookingID As String
        Public InmateID As String
        Public DepositDate As Date
        Public DepositAmount As Decimal
        Public Comment As String
    End Structure

    Public Enum LockdownDepositFormat
        TransactionID = 0
        TransactionType = 1
        PermanentID = 2
        InmateID = 3
        DepositDate = 4
        DepositAmount = 5
        Comment = 6
    End Enum

    Private _Line As ImportLine
    Private _BillingFund As FinancialEntity

    Public Sub New()

    End Sub

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Fund As FinancialEntity
        Dim LineParams() As String
        Dim ImportLineData As ImportLine
        Dim TransID As Integer

        Dim TDList As New InterfaceTransactionDetailList
        Dim TD As InterfaceTransactionDetail

        Dim FeList As New FinancialEntityList

        ImportLineData = ParseDepositLine(Line, LineNumber)


        ' An empty ID, or one that reads as zero, is rejected because the ID is the key for the
        ' duplicate check below.
        If ImportLineData.TransactionID.Trim.Length < 1 OrElse _
                    (IsNumeric(ImportLineData.TransactionID) AndAlso CDbl(ImportLineData.TransactionID) = 0) Then
            Throw New Exception("Must have a valid transaction ID.")
        End If

        ' Relies on the enum order: only the add types from Cash to HoldMoney are accepted.
        If ImportLineData.TransactionType < Transaction.AddTypeEnum.Cash OrElse ImportLineData.TransactionType > Transaction.AddTypeEnum.HoldMoney Then
            Throw New Exception("Invalid transaction type.")
        End If

        ' A file transaction ID already recorded under LockdownDepositIO means the deposit was
        ' posted before, so it is refused instead of being credited twice.
        TDList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, ImportLineData.TransactionID)
        TDList.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.LockdownDepositIO, "", DataViewRowState.CurrentRows)
        If TDList.Count > 0 Then
            Throw New Exception("This transaction has already been imported.")
        End If

        ' The booking ID is tried first when it is a positive number; when it is not, or when it
        ' finds nothing, the resident ID string is used, and the first match is taken.
        If IsNumeric(ImportLineData.BookingID) AndAlso CDbl(ImportLineData.BookingID) > 0 Then
            FeList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ImportLineData.BookingID.Trim)
        End If

        If FeList.Count < 1 Then
            FeList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLineData.InmateID.Trim)

            If FeList.Count < 1 Then
                Throw New Exception("Entity not found.")
            Else
                Fund = FeList.Item(0)
            End If
        Else
            Fund = FeList.Item(0)
        End If

        If Fund IsNot Nothing Then
            ' Only positive amounts are posted; zero or negative amounts throw.
            If ImportLineData.DepositAmount > 0 Then
                TD = TDList.NewInterfaceTransactionDetail

                ' Amounts are passed in hundredths on both paths, so 25.5 becomes 2550.
                If GlobalSettings.UserOptions.WesternUnionNewBillingMethod Then

                    ' The billing fund bills the resident as a gift card deposit, which needs
                    ' _BillingFund from BeforeImport; on the other path the ACH receipt goes on
                    ' the resident, with the file transaction ID added to its comment.
                    TransID = _BillingFund.BillInternal(Nothing, Fund, ImportLineData.DepositAmount * 100, ImportLineData.Comment, Transaction.BillTypeEnum.GiftCardDeposit, GlobalSettings.CashDrawer.BankAccountID, 0, ImportLineData.DepositDate, ImportLineData.DepositDate, "", 0, 0, 0, True, 0, True, True, Nothing, 0)

                Else

                    TransID = Fund.ACHReceipt(GlobalSettings.Database, Nothing, GlobalSettings.CashDrawer.BankAccountID, ImportLineData.DepositAmount * 100, ImportLineData.Comment & ", Transaction #" & ImportLineData.TransactionID, ImportLineData.DepositDate, ImportLineData.DepositDate, Nothing, "", "", False)

                End If

                ' The interface record ties the new Lockdown transaction to the file transaction
                ' ID, and it is written only after the posting call has returned.
                TD.TransactionID = TransID
                TD.InterfaceTransactionID = ImportLineData.TransactionID
                TD.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.LockdownDepositIO
                TD.DBNew(Nothing)

            Else
                Throw New Exception("Invalid deposit amount.")
            End If

        End If

    End Function

    Protected Overrides Function BeforeImport() As String

        If GlobalSettings.UserOptions.WesternUnionNewBillingMethod Then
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

        RaiseEvent ImportComplete()

    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Columns come from the LockdownDepositFormat positions, and PermanentID fills BookingID. The
    ''' type column is converted to its AddTypeEnum number, and CDate and CDec throw on a bad date
    ''' or amount. Index 6 is read, so a row needs at least seven columns.
    ''' </summary>
    Private Function ParseDepositLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim LineParams() As String

        LineParams = Line.Split(",")

        ParseDepositLine.BookingID = LineParams(MoneyGramDepositIO.LockdownDepositFormat.PermanentID)
        ParseDepositLine.InmateID = LineParams(MoneyGramDepositIO.LockdownDepositFormat.InmateID).Trim
        ParseDepositLine.Comment = LineParams(MoneyGramDepositIO.LockdownDepositFormat.Comment).Trim
        ParseDepositLine.TransactionType = LineParams(MoneyGramDepositIO.LockdownDepositFormat.TransactionType)
        ParseDepositLine.TransactionID = LineParams(MoneyGramDepositIO.LockdownDepositFormat.TransactionID)

        ParseDepositLine.DepositDate = CDate(LineParams(MoneyGramDepositIO.LockdownDepositFormat.DepositDate).Trim)

        ParseDepositLine.DepositAmount = CDec(LineParams(MoneyGramDepositIO.LockdownDepositFormat.DepositAmount))

    End Function
End Class
