' Builds semicolon-separated export files of resident accounts and debit purchases for the
' Calbemex SCP interface. It also imports comma-separated refund lines that credit matched
' residents. Every export first copies _NameOfFile into FileName through BeforeExport, fills
' FileContents and then calls the inherited ExportFile. On import, ProcessImportLine handles each
' line: it parses the line with ParseImportLine, finds the resident, books the refund once per
' reference and logs it. Lines whose resident is not found collect in _FailedRefunds until
' ExportUnknownRefunds writes them out.
Imports libClassLibrary

Public Class CalbemexDebitSCPInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Field positions in a four-field refund line; ParseImportLine moves the last two down by one
    ''' when a line has only three fields.
    ''' </summary>
    Public Enum DebitRefund
        AccountNumber
        Name
        RefundAmount
        TransactionReference
    End Enum

    Public Enum ExportTypes
        Normal
        Roster
    End Enum

    ''' <summary>
    ''' Copied into FileName by BeforeExport, so it must be set before any export call.
    ''' </summary>
    Public _NameOfFile As String
    ''' <summary>
    ''' Read only by the parameterless ExportDebitPurchase, which does nothing while this is zero or
    ''' negative, so it must be set before that call.
    ''' </summary>
    Public _InvoiceID As Int64 = 0
    ''' <summary>
    ''' Controls the First Call Free column: the header gets it for any value other than "N", while
    ''' each row carries the value only when this is exactly "Y".
    ''' </summary>
    Public FirstCallFreeFieldPresent As String = "N"

    ''' <summary>
    ''' Raw import lines whose resident could not be found, each followed by CRLF, kept across the
    ''' lines of an import for ExportUnknownRefunds.
    ''' </summary>
    Private _FailedRefunds As New System.Text.StringBuilder()

    ''' <summary>
    ''' RefundAmount holds the parsed amount multiplied by 100 as text, or "0" when the amount could
    ''' not be converted.
    ''' </summary>
    Public Structure ImportLine
        Dim AccountNumber As String
        Dim RefundAmount As String
        Dim TransactionReference As String
    End Structure

    Public Sub BeforeExport()

        Me.FileName = Me._NameOfFile

    End Sub

    ''' <summary>
    ''' Runs a Normal export through the three-argument overload.
    ''' </summary>
    Public Function Export(ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList) As Boolean

        Return Me.Export(Resident, Residents, ExportTypes.Normal)

    End Function

    ''' <summary>
    ''' Writes a header plus one row per resident and returns True. Roster exports read their own
    ''' option settings, and only the Normal first-call-free value is trimmed.
    ''' </summary>
    Public Function Export(ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList, ByVal ExportType As ExportTypes) As Boolean

        Dim addLocations As Boolean

        Dim appendPhoneOrderID As Boolean

        Dim firstCallFree As String
        If ExportType = ExportTypes.Normal Then
            addLocations = GlobalSettings.UserOptions.CalbemexSCPExportLocations
            appendPhoneOrderID = GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID
            firstCallFree = GlobalSettings.UserOptions.CalbemexSCPFirstCallFree.Trim
        Else
            addLocations = GlobalSettings.UserOptions.CalbemexRosterExportAppendLocations
            appendPhoneOrderID = GlobalSettings.UserOptions.CalbemexRosterExportAppendPhoneOrderID
            firstCallFree = GlobalSettings.UserOptions.CalbemexRosterExportFirstCallFree
        End If

        BeforeExport()

        Dim sb As New System.Text.StringBuilder
        Dim findList As New FinancialEntityList
        sb.Append("Site Code;Last Name;First Name;Middle Name;Account Number;PIN")


        If Me.FirstCallFreeFieldPresent <> "N" Then
            sb.Append(";First Call Free")
        End If

        If (addLocations = True) Then
            sb.Append(";Location1;Location2;Location3;Location4")
        End If
        sb.Append(vbCrLf)

        ' With no single resident, every current row of Residents is copied in; otherwise the file
        ' holds just the given resident.
        If (Resident Is Nothing) Then
            Residents.CopyInto(findList.BaseDataset, "", DataViewRowState.CurrentRows)
        Else
            findList.AddRow(Resident.DataRow)
        End If

        ' Each row follows the header's column order; a non-blank ExportSiteCode option fills the
        ' Site Code column for every row, otherwise the resident's Location1 does.
        For Each fin As FinancialEntity In findList

            'Site Code
            If (GlobalSettings.UserOptions.ExportSiteCode.Trim.Length > 0) Then
                sb.Append(GlobalSettings.UserOptions.ExportSiteCode & ";")
            Else
                sb.Append(fin.Location1 & ";")
            End If

            sb.Append(fin.LastName & ";")
            sb.Append(fin.FirstName & ";")
            sb.Append(fin.MiddleName & ";")
            sb.Append(fin.ResidentIDString & ";")
            ' With appendPhoneOrderID, the PIN is PhoneOrderID followed by the password
            ' left-padded with zeros to four characters, e.g. order ID 12 and password 57 give
            ' 120057.
            If (appendPhoneOrderID = True) Then
                sb.Append(fin.PhoneOrderID & fin.PhonePassword.ToString.PadLeft(4, "0"c))
            Else
                sb.Append(fin.PhonePassword)
            End If
            If (Me.FirstCallFreeFieldPresent = "Y") Then
                sb.Append(";" & firstCallFree)
            End If

            If (addLocations = True) Then
                sb.Append(";" & fin.Location1 & ";" & fin.Location2 & ";" & fin.Location3 &
                          ";" & fin.Location4)
            End If

            sb.Append(vbCrLf)
        Next

        Me.FileContents = sb.ToString
        Call Me.ExportFile()
        Return True

    End Function

    ''' <summary>
    ''' Writes a one-row file for a single transaction: the primary entity's account, the interface
    ''' phone-time amount formatted by MoneyFormatShort, the names and the transaction ID as
    ''' reference. The row has no trailing CRLF, and findList(0) requires the primary entity to be
    ''' found.
    ''' </summary>
    Public Function ExportDebitPurchase(ByVal Transaction As Transaction)

        Call BeforeExport()

        Dim tmpAmount As Integer = 0
        Dim sb As New System.Text.StringBuilder
        Dim findList As New FinancialEntityList
        Dim tdList As New TransactionDetailList

        sb.Append("Account Number;Debit Amount;Last Name;First Name;Middle Name;" &
            "Transaction Reference" & vbCrLf)

        findList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Transaction.PrimaryEntityID)
        tdList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID,
                      Transaction.TransactionID)

        tmpAmount = Transaction.GetInterfacePhoneTimeAmount

        sb.Append(findList(0).ResidentIDString & ";")
        sb.Append(MoneyFormatShort(tmpAmount) & ";")
        sb.Append(findList(0).LastName & ";")
        sb.Append(findList(0).FirstName & ";")
        sb.Append(findList(0).MiddleName & ";")
        sb.Append(Transaction.TransactionID)

        Me.FileContents = sb.ToString
        Call Me.ExportFile()

    End Function

    ''' <summary>
    ''' Writes one row per resident with orders on invoice _InvoiceID, using that resident's
    ''' filtered order total as the debit amount; the file is written only if at least one row was
    ''' added.
    ''' </summary>
    Public Function ExportDebitPurchase()

        Call BeforeExport()

        Dim sb As New System.Text.StringBuilder
        Dim findList As New FinancialEntityList
        Dim invDetailList As InvoiceDetailList
        Dim fin As FinancialEntity
        Dim entList As FinancialEntityList
        Dim tList As TransactionList
        Dim invList As InvoiceList
        Dim totAmount As Int64
        Dim shipAmount As Int64
        Dim taxAmount As Int64
        Dim feeAmount As Int64
        Dim purchaseAmount As Int64
        Dim addedTransaction As Boolean


        If (_InvoiceID > 0) Then
            invDetailList = New InvoiceDetailList
            entList = New FinancialEntityList
            tList = New TransactionList
            invList = New InvoiceList
            addedTransaction = False
            invList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceID)
            entList.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, _InvoiceID)

            invDetailList.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, _InvoiceID)

            sb.Append("Account Number;Debit Amount;Last Name;First Name;Middle Name;" &
            "Transaction Reference" & vbCrLf)

            For Each fin In entList
                invDetailList.ActivateFilter("OrderEntityID = " & fin.EntityID)

                ' Totals cover only this resident's detail lines whose ProductOrderCode is 0 or
                ' one of the CalbemexSCPPhoneCardItemFilter codes; that option is pasted into the
                ' filter text, so it must be a comma-separated code list.
                Call invDetailList.GetTotals("OrderEntityID = " & fin.EntityID & " AND ProductOrderCode IN (0," & GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter & ")", 0,
                            totAmount, shipAmount, taxAmount, feeAmount, True, False)

                ' The transaction list is reloaded on every pass: the invoice's transaction, then
                ' it and its child transactions, filtered to this resident, so tList(0) becomes
                ' the row's reference.
                Call tList.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, _InvoiceID)
                Call tList.DBFind(True, TransactionList.DBFindEnum.CurrentAndChildTransactions, tList(0).TransactionID)
                tList.ActivateFilter("PrimaryEntityID = " & fin.EntityID)

                ' Residents whose filtered total is zero or less get no row.
                If totAmount > 0 Then
                    addedTransaction = True
                    purchaseAmount = totAmount
                    sb.Append(fin.ResidentIDString & ";")
                    sb.Append(MoneyFormatShort(purchaseAmount) & ";")
                    sb.Append(fin.LastName & ";")
                    sb.Append(fin.FirstName & ";")
                    sb.Append(fin.MiddleName & ";")
                    sb.Append(tList(0).TransactionID)
                    sb.Append(vbCrLf)
                End If

            Next


            If addedTransaction Then
                Me.FileContents = sb.ToString
                Call Me.ExportFile()
            End If

        End If

    End Function

    ''' <summary>
    ''' Writes the stored unmatched lines unchanged, or nothing when none were collected. It does
    ''' not call BeforeExport, so the target is whatever FileName is set at that point.
    ''' </summary>
    Public Sub ExportUnknownRefunds()

        If _FailedRefunds.ToString <> String.Empty Then
            Me.FileContents = _FailedRefunds.ToString
            Call ExportFile()
        End If

    End Sub

    ''' <summary>
    ''' Books one refund line. The resident is first looked up by account number with dashes
    ''' removed; the GenericWithDeposit interface adds further lookups before the line is treated as
    ''' unmatched.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim invDet As InterfaceTransactionDetail
        Dim importData As ImportLine
        Dim fin As FinancialEntity
        Dim fund As FinancialEntity
        Dim tPhoneTime As Integer
        Dim tTax As Integer
        Dim importRefunds As InterfaceTransactionDetailList
        Dim description As String


        importData = Me.ParseImportLine(Line)
        Dim findList As New FinancialEntityList
        Call findList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, importData.AccountNumber.Replace("-", ""))

        Select Case GlobalSettings.UserOptions.CurrentLANDAVELInterface

            Case Interfaces.GenericWithDeposit

                ' Fallback order, e.g. for "00-1234": booking ID "00-1234", then "001234", then
                ' "1234", then resident ID "1234"; each step runs only when the previous one found
                ' nothing.
                If findList.Count = 0 Then
                    Call findList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, importData.AccountNumber.Trim)

                    If findList.Count = 0 Then
                        Call findList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, importData.AccountNumber.Replace("-", ""))

                        If findList.Count = 0 Then
                            Call findList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, importData.AccountNumber.Replace("-", "").TrimStart("0"c))
                            If findList.Count = 0 Then
                                Call findList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, importData.AccountNumber.Replace("-", "").TrimStart("0"c))
                            End If
                        End If
                    End If
                End If

        End Select

        If findList.Count > 0 Then

            ' The first match is used when several residents share the number.
            fin = findList(0)

            fund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)

            importRefunds = New InterfaceTransactionDetailList

            ' Lines with an empty reference, a "-1" reference or a "0" amount are skipped without
            ' any record.
            If importData.TransactionReference.Length > 0 AndAlso importData.TransactionReference <> "-1" AndAlso importData.RefundAmount <> "0" Then

                Call importRefunds.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, importData.TransactionReference)
                Call importRefunds.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.CalbemexDebitSCP)

                ' A reference already stored under the CalbemexDebitSCP code is never credited
                ' again.
                If importRefunds.Count = 0 Then
                    invDet = importRefunds.NewInterfaceTransactionDetail
                    invDet.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.CalbemexDebitSCP
                    invDet.InterfaceTransactionID = importData.TransactionReference

                    description = "Imported Transaction, Reference#" & importData.TransactionReference
                    ' When the phone card fund collects sales tax, CalculateTaxAmounts splits the
                    ' refund into phone time and tax; otherwise the whole amount is phone time and
                    ' tTax stays 0.
                    If fund.CollectSalesTax Then
                        Call FinancialEntity.CalculateTaxAmounts(CInt(importData.RefundAmount), 0, fund.SalesTaxPercent, False, tPhoneTime, tTax)
                        description &= " Phone Time: " & tPhoneTime & " Tax: " & tTax
                    Else
                        tPhoneTime = CInt(importData.RefundAmount)
                    End If

                    If tPhoneTime + tTax > 0 Then

                        ' One BillInternal call on the phone card fund covers phone time plus tax,
                        ' and its transaction ID is kept on the detail row.
                        invDet.TransactionID = fund.BillInternal(Nothing, fin, tPhoneTime + tTax, description, Transaction.BillTypeEnum.SalesFees, 0, 0, Date.Now,
                                                            Date.Now, "", 0, 0, 0, True, 0, True, True, Nothing, 0)

                        ' Tax collected.
                        If tTax > 0 Then
                            ' The tax share is billed on the fund's tax-collection fund against
                            ' the phone card fund, linked to the refund transaction loaded back by
                            ' ID; no transfer is made if that fund or transaction is not found.
                            Dim taxFund As FinancialEntity
                            taxFund = GlobalSettings.SiteFunds.Find(fund.TaxCollectionFundID)
                            If taxFund IsNot Nothing Then
                                Dim tList As New TransactionList
                                Call tList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, invDet.TransactionID)
                                If tList.Count > 0 Then
                                    Dim tTrans As Transaction
                                    tTrans = tList(0)
                                    Call taxFund.BillInternal(tTrans, fund, tTax,
                                        "Tax transfer for phone time refund.",
                                        Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow,
                                        modMisc.DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)

                                End If
                            End If
                        End If

                    End If
                    ' The detail row is saved even when no bill was made, so the reference still
                    ' counts as processed for the duplicate check above.
                    invDet.DBNew()
                    invDet.DBUpdate()


                    ' Logs the refund as a Calbemex debit interface entry.
                    Dim addTransaction As FinancialInterface = New FinancialInterface()
                    addTransaction.TransactionID = invDet.TransactionID
                    addTransaction.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceRefund
                    addTransaction.DBNew()
                End If

            End If
        Else
            ' Unmatched lines add a message to the shared DebitRefundFailedError text and keep the
            ' raw line for ExportUnknownRefunds.
            If (_FailedRefunds Is Nothing) Then
                _FailedRefunds = New System.Text.StringBuilder
            End If

            GlobalSettings.UserOptions.DebitRefundFailedError &= "Refund Error: Resident " + importData.AccountNumber + " not found." & vbCrLf
            _FailedRefunds.Append(Line)
            _FailedRefunds.Append(vbCrLf)
        End If

    End Function

    ''' <summary>
    ''' Splits on commas: lines of four or more fields take account, amount and reference from
    ''' positions 0, 2 and 3, shorter ones from 0, 1 and 2, so at least three fields are expected.
    ''' Amounts are multiplied by 100, e.g. "12.50" gives 1250 once converted to an integer, and a
    ''' value that does not convert falls back to "0".
    ''' </summary>
    Private Function ParseImportLine(ByVal Line As String) As ImportLine

        Dim importData = New ImportLine()
        Dim lArr = Line.Split(","c)

        If lArr.Length > 3 Then
            importData.AccountNumber = lArr(DebitRefund.AccountNumber).Trim
            importData.TransactionReference = lArr(DebitRefund.TransactionReference).Trim
            Try
                importData.RefundAmount = (CDec(lArr(DebitRefund.RefundAmount).Trim) * 100).ToString
            Catch ex As Exception
                importData.RefundAmount = "0"
            End Try
        Else
            importData.AccountNumber = lArr(DebitRefund.AccountNumber).Trim
            importData.TransactionReference = lArr(DebitRefund.TransactionReference - 1).Trim
            Try
                importData.RefundAmount = (CDec(lArr(DebitRefund.RefundAmount - 1).Trim) * 100).ToString
            Catch ex As Exception
                importData.RefundAmount = "0"
            End Try
        End If

        Return importData
    End Function

    Protected Overrides Function AfterImport() As String

    End Function

End Class
