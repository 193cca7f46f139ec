' Imports external charges and refunds against resident accounts and exports a file of resident
' balances. Import runs in three steps. BeforeImport saves one posted group transaction.
' ProcessImportLine turns each CSV line into a bill or refund linked to that transaction and
' records the external transaction ID. AfterImport appends the net total to the transaction's
' comment and assigns it to the billing fund. _BillingFund must be set before any lines are
' processed, through the BillingFund property or FindSaleFund. The recorded interface detail rows
' make re-importing the same transaction ID do nothing.
Imports Microsoft.VisualBasic.FileIO

Imports libDebitCards
Imports libDebitCards.Network
Imports System.Text.RegularExpressions

''' <summary>Class for handling all billing imports and exports of any kind</summary>
Public Class GenericExternalBillingIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Column order of the export, matching the order of the AddExportField calls in Export.
    ''' </summary>
    Private Enum ExportFormat
        InmateID
        FirstName
        MiddleName
        LastName
        Location1
        Location2
        Location3
        Location4
        Balance
    End Enum

    ''' <summary>
    ''' Zero-based column positions in each import line.
    ''' </summary>
    Private Enum ImportFormat
        InmateID
        OrderDate
        TransactionID
        Amount
    End Enum

    '''
    ''' <summary>Format of the imported line</summary>
    ''' <remarks>Residents Import Format:
    '''              0 Resident ID
    '''              1 Order Date
    '''              2 Transaction ID
    '''              3 Amount</remarks>
    Private Structure ImportLine
        '''<summary>The resident ID of the inmate</summary>
        Dim InmateID As String

        '''<summary>Date of the transaction/order</summary>
        Dim OrderDate As Date

        '''<summary>Transaction ID from their system</summary>
        Dim TransactionID As String

        '''<summary>Amount of the transaction. Negative values represent refunds from inmate.</summary>
        Dim Amount As Double
    End Structure

    ''' <summary>List of residents with a billing error.</summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>Combined transaction that will contain each individual account billing.</summary>
    Private _ComboTrans As Transaction
    ''' <summary>Sale fund receiving the billing.</summary>
    Private _BillingFund As FinancialEntity
    ''' <summary>
    ''' Net of all imported amounts in dollars; refunds subtract, so the total can be negative.
    ''' </summary>
    Private _ImportTotal As Double

    ''' <summary>Sale fund receiving the billing.</summary>
    Public Property BillingFund As FinancialEntity
        Get
            Return _BillingFund
        End Get
        Set(value As FinancialEntity)
            _BillingFund = value
        End Set
    End Property

    '''
    ''' <summary>Bill all accounts included in the billing file.</summary>
    ''' <param name="Line">Current file line to be processed.</param>
    ''' <returns>Success/Failure Message</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, LineNumber As Integer) As String
        Dim LineData As ImportLine
        Dim Resident As FinancialEntity

        If Line.Length > 0 Then

            LineData = ParseImportLine(Line)

            Dim ITD As New InterfaceTransactionDetailList
            ITD.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, LineData.TransactionID)
            ' Keeps only records with interface code 14; an existing detail under that code for
            ' this transaction ID marks the line as already imported, and the line is skipped.
            ITD.ActivateFilter("InterfaceCode=" & 14, "", DataViewRowState.CurrentRows)

            If ITD.Count = 0 Then
                'Create Interface Tran record
                Dim NewITD As InterfaceTransactionDetail = ITD.NewInterfaceTransactionDetail
                NewITD.InterfaceTransactionID = LineData.TransactionID
                NewITD.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.GenericBilling

                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID)
                ' An unknown resident aborts the line before the detail row is saved, so the same
                ' line can be imported again later.
                If _Residents.Count = 0 Then
                    Throw New Exception("Could not find resident with ID " & LineData.InmateID)
                Else
                    Resident = _Residents.Item(0)
                    ' Amounts are converted to cents. For example, 12.34 bills 1234 from the
                    ' resident to the fund, and -5.50 bills 550 from the fund back to the
                    ' resident. A zero amount bills nothing but is still recorded below.
                    If LineData.Amount > 0 Then
                        'Charge
                        NewITD.TransactionID = _Residents.Item(0).BillInternal(_ComboTrans, _BillingFund, CLng(LineData.Amount * 100), "Automatic External Billing Received, TransID#" & LineData.TransactionID, _
                            Transaction.BillTypeEnum.SalesFees, Resident.PrimaryBankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, False, False, Nothing, 0)
                    ElseIf LineData.Amount < 0 Then
                        'Refund
                        NewITD.TransactionID = _BillingFund.BillInternal(_ComboTrans, Resident, CLng(LineData.Amount * -100), "Automatic External Billing Received, TransID#" & LineData.TransactionID, _
                            Transaction.BillTypeEnum.SalesFees, Resident.PrimaryBankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                    End If
                    ' Saving the detail row marks this external transaction ID as done.
                    NewITD.DBNew(Nothing)
                    _ImportTotal += LineData.Amount
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Resolves the billing fund from a facility code. The facility's registry setting
    ''' DefaultSaleEntityID gives an entity ID, which is then loaded. Each missing step throws with
    ''' a message naming what was not found.
    ''' </summary>
    Private Sub FindSaleFund(ByVal FacilityID As String)
        Dim Facility As String, Reg As clDatabase.Registry, BillingFundID As Integer, Funds As FinancialEntityList

        Facility = FacilityID.Trim

        'Now find the facility
        Dim FL As New FacilityList
        FL.DBFind(FacilityList.DBFindEnum.ByFacilityCode, Facility, True)
        If FL.Count = 0 Then Throw New Exception("Could not find a facility with the code " & Facility)

        Reg = New clDatabase.Registry(GlobalSettings.Database, GlobalSettings.Site.SiteID, FL.Item(0).FacilityID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)

        ' A missing setting defaults to "0", which is treated as not configured.
        BillingFundID = CInt(Reg.GetSettingDB("DefaultSaleEntityID", "0", GlobalSettings.Database, False, False))
        If BillingFundID = 0 Then
            Throw New Exception("Sale Fund not set for " & FL.Item(0).Name)
        End If

        Funds = New FinancialEntityList
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, BillingFundID)
        If Funds.Count = 0 Then
            Throw New Exception("Could not find sale fund with internal ID " & BillingFundID)
        End If

        _BillingFund = Funds.Item(0)
    End Sub

    '''
    ''' <summary>Pulls a line containing inmate info out into its usable components</summary>
    ''' <param name="Line">Text from the file to be parsed.</param>
    ''' <returns>Structure containing the inmate info</returns>
    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        ' Splits only on commas followed by an even number of double quotes, meaning commas
        ' outside quoted fields, so "$1,234.50" stays one field.
        Dim CsvPattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim Delimiter As New Regex(CsvPattern)
        Dim Lines() As String = Delimiter.Split(Line)
        Dim par As ImportLine
        Dim Amount As String
        Dim Res As Double

        par.InmateID = Lines(ImportFormat.InmateID).Trim(CChar(""""))
        Try
            ' Drops everything from the first dash onward, e.g. "4567-2" becomes "4567".
            If par.InmateID.IndexOf("-") > -1 Then
                par.InmateID = par.InmateID.Substring(0, par.InmateID.IndexOf("-"))
            End If
        Catch ex As Exception
            Throw New Exception("Failed to remove a dash from the Inmate ID")
        End Try
        ' IsDate is tested on the untrimmed field. If it fails, OrderDate keeps Date.MinValue and
        ' the line still imports.
        If IsDate(Lines(ImportFormat.OrderDate)) Then
            par.OrderDate = CDate(Lines(ImportFormat.OrderDate).Trim(CChar("""")))
        End If
        par.TransactionID = Lines(ImportFormat.TransactionID).Trim(CChar(""""))
        ' Dollar signs are removed before parsing. Currency style with the invariant culture
        ' accepts thousands separators and parentheses, so "1,234.50" gives 1234.5 and "(5.00)"
        ' gives -5.
        Amount = Lines(ImportFormat.Amount).Replace("$", "").Trim(CChar(""""))
        If Double.TryParse(Amount, System.Globalization.NumberStyles.Currency, System.Globalization.CultureInfo.InvariantCulture, Res) Then
            par.Amount = Res
        Else
            Throw New Exception("Balance was not numeric.")
        End If

        Return par
    End Function

    '''
    ''' <summary>Create the combo transaction</summary>
    ''' <returns>Success/Failure Message</returns>
    Protected Overrides Function BeforeImport() As String
        ' The group transaction is saved up front so each line's bill can attach to it;
        ' AfterImport then updates the same record.
        _ComboTrans = New Transaction
        _ComboTrans.Type = Transaction.TransactionType.BillGroup
        _ComboTrans.DateWritten = DateNow()
        _ComboTrans.DatePosted = DateNow()
        _ComboTrans.CommentOrig = "External Billing Received " & Date.Now.ToShortDateString & " " & DateNow.ToShortTimeString
        _ComboTrans.IsPosted = True
        _ComboTrans.DBNew(Nothing)
        Return Nothing
    End Function

    '''
    ''' <summary>Export of resident information</summary>
    ''' <param name="Residents">Residents to export</param>
    ''' <remarks></remarks>
    Public Sub Export(ByVal Residents As FinancialEntityList)
        Dim Resident As FinancialEntity

        Me.Delimiter = ","
        ' Rows are written sorted by Location1.
        Residents.ActivateFilter("", "Location1 ASC", DataViewRowState.CurrentRows)
        For Each Resident In Residents
            AddExportField(Resident.ResidentIDString, True)
            AddExportField(Resident.FirstName, True)
            AddExportField(Resident.MiddleName, True)
            AddExportField(Resident.LastName, True)
            AddExportField(Resident.Location1, True)
            AddExportField(Resident.Location2, True)
            AddExportField(Resident.Location3, True)
            AddExportField(Resident.Location4, True)
            ' Balance of the primary account, formatted as money with the dollar sign trimmed off.
            AddExportField(MoneyFormat(Resident.GetPrimaryAccountBalance(Resident.PrimaryBankAccountID)).Trim(CChar("$")), True)
            AddNewLine()
        Next
        ExportFile(Nothing)
    End Sub

    '''
    ''' <summary>Group bill all billed accounts</summary>
    ''' <returns>Success/Failure Message</returns>
    Protected Overrides Function AfterImport() As String
        ' Appends the net total with two decimals, e.g. 12.5 becomes " Total: $12.50", and ties
        ' the transaction to the billing fund.
        _ComboTrans.CommentOrig &= " Total: $" & FormatNumber(_ImportTotal, 2, TriState.True)
        _ComboTrans.PrimaryEntityID = _BillingFund.EntityID
        _ComboTrans.DBUpdate(Nothing)
    End Function
End Class
