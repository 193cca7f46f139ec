' Imports a pipe-delimited billing file line by line, posting charges and credits between
' residents and a configured billing fund. BeforeImport loads active residents into _Residents,
' which each ProcessImportLine call searches, so it must run before any line is processed.
' AfterImport raises ImportComplete. Each line is parsed into an ImportLine, validated, checked
' against earlier imports by ChargeID, given a description, and then posted. The posting and its
' ChargeID record share one database transaction, so a failure rolls back the whole line and
' rethrows.
Option Explicit On
Option Strict On



Public Class CorrectTekBilling
    Inherits TFFileFromString

    ''' <summary>
    ''' Zero-based field positions within a line. ParseCorrecTekImportLine uses these values as
    ''' array indexes, so reordering members changes the expected file layout.
    ''' </summary>
    Public Enum ImportFormatEnum
        AccountID
        LastName
        FirstName
        MiddleName
        Suffix
        ChargeAmount
        ChargeCode
        ChargeDescription
        Units
        ChargeID
    End Enum

    ''' <summary>
    ''' ChargeAmount is held in cents, and Units is 1 when the field is absent or blank.
    ''' </summary>
    Private Structure ImportLine
        Dim AccountID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Suffix As String
        Dim ChargeAmount As Integer
        Dim ChargeCode As String
        Dim ChargeDesc As String
        Dim Units As Integer
        Dim ChargeID As String
    End Structure

    Private _Residents As FinancialEntityList = New FinancialEntityList

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim LineData As ImportLine = ParseCorrecTekImportLine(Line, LineNumber)

        If String.IsNullOrEmpty(LineData.AccountID) Then Throw New ArgumentException("Missing AccountID")
        ' A blank amount parses to 0, so both blank and zero amounts are rejected. Negative
        ' amounts are treated as credits below.
        If LineData.ChargeAmount = 0 Then Throw New ArgumentException("Missing Charge Amount")

        ' The account value is tried first as a resident ID string and then as a booking number.
        Dim Resident As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.AccountID)

        If IsNothing(Resident) Then
            Resident = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, LineData.AccountID)
        End If
        If IsNothing(Resident) Then Throw New Exception("Could not locate resident with ID " & LineData.AccountID)

        Dim Fund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.CorrecTekBillingFundID(""))
        If IsNothing(Fund) OrElse Not Fund.IsActive Then Throw New Exception("Billing fund is not set, or is disabled")
        ' The fund is looked up and checked on every line; it must be active and must allow
        ' negative balances.
        If Not Fund.AllowNegativeBalance Then Throw New Exception("Billing fund does not allow negative balances.")

        ' A line whose ChargeID already has an interface record under this interface code is
        ' rejected. Lines without a ChargeID get no duplicate check.
        If Not String.IsNullOrEmpty(LineData.ChargeID) Then
            Dim InterfaceTransList As New InterfaceTransactionDetailList
            InterfaceTransList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransIDAndCode, LineData.ChargeID, InterfaceTransactionDetail.InterfaceCodes.CorrecTekInterface)
            If InterfaceTransList.Count > 0 Then
                Throw New Exception(String.Format("Transaction with ChargeID {0} has already been imported", LineData.ChargeID))
            End If
        End If

        ' Non-empty parts are joined with "; " in a fixed order, e.g. ChargeID A1, 3 units, code
        ' MED and text Visit give "Charge ID: A1; x3 Units; MED; Visit". A unit count of 1 is left
        ' out.
        Dim Desc As String = String.Empty

        If Not String.IsNullOrEmpty(LineData.ChargeID) Then Desc = String.Format("Charge ID: {0}", LineData.ChargeID)
        If LineData.Units > 1 Then
            If Desc.Length > 0 Then
                Desc = String.Format("{0}; x{1} Units", Desc, LineData.Units)
            Else
                Desc = String.Format("x{0} Units", LineData.Units)
            End If
        End If
        If Not String.IsNullOrEmpty(LineData.ChargeCode) Then
            If Desc.Length > 0 Then
                Desc = String.Format("{0}; {1}", Desc, LineData.ChargeCode)
            Else
                Desc = LineData.ChargeCode
            End If
        End If
        If Not String.IsNullOrEmpty(LineData.ChargeDesc) Then
            If Desc.Length > 0 Then
                Desc = String.Format("{0}; {1}", Desc, LineData.ChargeDesc)
            Else
                Desc = LineData.ChargeDesc
            End If
        End If

        ' When every part is empty, the label depends only on the sign of the amount.
        If String.IsNullOrEmpty(Desc) Then
            Dim txt As String = "Bill"
            If LineData.ChargeAmount < 0 Then
                txt = "Credit"
            End If
            Desc = String.Format("{0} from CorrecTek", txt)
        End If

        Dim TID As Integer
        Try

            GlobalSettings.Database.JoinTransaction()

            TID = 0

            Dim BillAmount As Integer = 0
            Dim CreditAmount As Integer = 0

            ' The absolute amount goes into BillAmount when the fund collects sales tax and into
            ' CreditAmount otherwise, and the other stays 0. For example, -500 with tax collection
            ' gives BillAmount 500 and CreditAmount 0.
            If Fund.CollectSalesTax Then
                If LineData.ChargeAmount > 0 Then
                    BillAmount = LineData.ChargeAmount
                Else
                    BillAmount = LineData.ChargeAmount * -1
                End If
            Else
                If LineData.ChargeAmount > 0 Then
                    CreditAmount = LineData.ChargeAmount
                Else
                    CreditAmount = LineData.ChargeAmount * -1
                End If
            End If

            ' Positive amounts are charged through the resident's BillInternal with the fund as
            ' the other party, passing the fund's sales tax settings.
            If LineData.ChargeAmount > 0 Then
                TID = CType(Resident.BillInternal(Nothing,   'bill the resident
                                Fund,
                                CreditAmount,
                                BillAmount,
                                Desc,
                                Transaction.BillTypeEnum.TFCorrecTekPayment, Resident.PrimaryBankAccountID,
                                0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, False, False,
                                Fund.SalesTaxInPrice, Fund.SalesTaxPercent, 0, False, False, Nothing, 0, 0), Integer)
            Else
                Dim Tax As Integer
                Dim SubTotal As Integer
                ' For credits, CalculateTaxAmounts fills Tax and SubTotal from the two amounts and
                ' the fund's tax settings. Their sum is posted through the fund's BillInternal
                ' with the resident as the other party.
                FinancialEntity.CalculateTaxAmounts(BillAmount, CreditAmount, Fund.SalesTaxPercent, Fund.SalesTaxInPrice, Tax, SubTotal)
                TID = CType(Fund.BillInternal(Nothing,   'credit the fund
                                Resident,
                                Tax + SubTotal,
                                0,
                                Desc,
                                Transaction.BillTypeEnum.TFCorrecTekPayment, Resident.PrimaryBankAccountID,
                                0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, Fund.AllowNegativeBalance,
                                False, -1, 0, False, False, Nothing, 0, 0), Integer)

                ' When SubTotal is positive and the fund names a different tax collection fund, a
                ' SalesTaxXFER of SubTotal is posted from that fund against the billing fund. It
                ' reuses the credit transaction's bank account, invoice, dates and tag. A missing
                ' or inactive tax fund throws and rolls back the credit.
                If SubTotal > 0 AndAlso Fund.TaxCollectionFundID > 0 AndAlso Fund.TaxCollectionFundID <> Fund.EntityID Then
                    Dim tlist As New TransactionList
                    tlist.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TID)
                    Dim CreditTrans As Transaction = tlist(0)

                    Dim TaxFund As FinancialEntity = GlobalSettings.SiteFunds.Find(Fund.TaxCollectionFundID)
                    If IsNothing(TaxFund) OrElse Not TaxFund.IsActive Then Throw New Exception("Sales tax fund is not set, or is disabled")

                    TaxFund.BillInternal(CreditTrans,
                                    Fund,
                                    SubTotal,
                                    "Tax for bill credit " & CType(CreditTrans.TransactionID, String),
                                    Transaction.BillTypeEnum.SalesTaxXFER, CInt(CreditTrans.BankAccountID), CreditTrans.InvoiceID, CreditTrans.DateWritten, CreditTrans.DatePosted,
                                    "", 0, 0, 0, True, 0, True, True, Nothing, 0, CreditTrans.Tag)


                End If

            End If

            ' Recording the ChargeID with the new transaction ID is what the duplicate check finds
            ' on a later import.
            If Not String.IsNullOrEmpty(LineData.ChargeID) Then
                Dim InterfaceTrans As New InterfaceTransactionDetail
                InterfaceTrans.InterfaceTransactionID = LineData.ChargeID
                InterfaceTrans.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.CorrecTekInterface
                InterfaceTrans.TransactionID = TID
                InterfaceTrans.DBNew(Nothing)
            End If

            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            ' Rethrows after the rollback so the caller sees this line's failure.
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Fields up to ChargeDescription must be present or indexing throws, while Units and ChargeID
    ''' may be missing from the end. The amount is read as Double dollars and converted to cents,
    ''' e.g. "12.34" becomes 1234. A non-numeric amount or Units value throws.
    ''' </summary>
    Private Function ParseCorrecTekImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim LineArray As String() = Line.Split("|"c)

        Dim LineData As ImportLine

        LineData.AccountID = LineArray(ImportFormatEnum.AccountID)
        LineData.LastName = LineArray(ImportFormatEnum.LastName)
        LineData.FirstName = LineArray(ImportFormatEnum.FirstName)
        LineData.MiddleName = LineArray(ImportFormatEnum.MiddleName)
        LineData.Suffix = LineArray(ImportFormatEnum.Suffix)
        If Not String.IsNullOrEmpty(LineArray(ImportFormatEnum.ChargeAmount)) Then
            LineData.ChargeAmount = CInt(CType(LineArray(ImportFormatEnum.ChargeAmount), Double) * 100)
        Else
            LineData.ChargeAmount = 0
        End If
        LineData.ChargeCode = LineArray(ImportFormatEnum.ChargeCode)
        LineData.ChargeDesc = LineArray(ImportFormatEnum.ChargeDescription)
        If LineArray.Length > CInt(ImportFormatEnum.Units) AndAlso Not String.IsNullOrEmpty(LineArray(ImportFormatEnum.Units)) Then
            LineData.Units = CInt(LineArray(ImportFormatEnum.Units))
        Else
            LineData.Units = 1
        End If
        If LineArray.Length > CInt(ImportFormatEnum.ChargeID) Then
            LineData.ChargeID = LineArray(ImportFormatEnum.ChargeID)
        Else
            LineData.ChargeID = String.Empty
        End If

        Return LineData

    End Function

    Protected Overrides Function BeforeImport() As String
        ' Only active residents are loaded, so lines for inactive residents fail the lookup.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()

    End Function

    Public Event ImportComplete()

End Class
