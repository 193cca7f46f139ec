Public Class ACECashlessIO
    Inherits TFFileFromString
    ''' <summary>
    ''' Zero-based start positions and lengths of the header (HDR_), detail (DTL_) and trailer
    ''' (TLR_) fields, as passed to String.Substring. The parse functions below pass the same
    ''' numbers as literals rather than reading these members, so editing a value here does not
    ''' change parsing.
    ''' </summary>
    Public Enum ACECashlessImportFormat
        HDR_Identifier_Start = 0
        HDR_Identifier_Length = 1
        HDR_BatchCode_Start = 7
        HDR_BatchCode_Length = 8
        HDR_PostingBatch_Start = 200
        HDR_PostingBatch_Length = 5
        HDR_BatchNumber_Start = 230
        HDR_BatchNumber_Length = 7
        HDR_SequenceNum_Start = 238
        HDR_SequenceNum_Length = 6
        HDR_PaymentCode_Start = 243
        HDR_PaymentCode_Length = 3


        DTL_RecordIdentifier_Start = 0
        DTL_RecordIdentifier_Length = 1
        DTL_Location_Start = 1
        DTL_Location_Length = 6
        DTL_TransactionDate_Start = 7
        DTL_TransactionDate_Length = 8
        DTL_TransactionTime_Start = 15
        DTL_TransactionTime_Length = 6
        DTL_CustomerAccount_Start = 21
        DTL_CustomerAccount_Length = 25
        DTL_CustomerSSN_Start = 46
        DTL_CustomerSSN_Length = 9
        DTL_TransactionAmount_Start = 62
        DTL_TransactionAmount_Length = 7
        DTL_CustomerLastName_Start = 72
        DTL_CustomerLastName_Length = 15
        DTL_CustomerFirstName_Start = 87
        DTL_CustomerFirstName_Length = 15
        DTL_StreetAddressNumber_Start = 102
        DTL_StreetAddressNumber_Length = 5
        DTL_StreetName_Start = 108
        DTL_StreetName_Length = 20
        DTL_AptNumber_Start = 127
        DTL_AptNumber_Length = 5
        DTL_City_Start = 132
        DTL_City_Length = 15
        DTL_State_Start = 147
        DTL_State_Length = 2
        DTL_ZipCode_Start = 149
        DTL_ZipCode_Length = 5
        DTL_CustomerPhone_Start = 154
        DTL_CustomerPhone_Length = 10
        DTL_CustomerPager_Start = 164
        DTL_CustomerPager_Length = 10
        DTL_CustomerFee_Start = 174
        DTL_CustomerFee_Length = 10
        DTL_CheckOrCash_Start = 181
        DTL_CheckOrCash_Length = 10
        DTL_CheckABA_Start = 191
        DTL_CheckABA_Length = 9
        DTL_CheckAccount_Start = 200
        DTL_CheckAccount_Length = 20
        DTL_POSTrans_Start = 220
        DTL_POSTrans_Length = 7
        DTL_POSTransLine_Start = 227
        DTL_POSTransLine_Length = 3
        DTL_BatchNumber_Start = 230
        DTL_BatchNumber_Length = 7
        DTL_BatchPaymentCode_Start = 243
        DTL_BatchPaymentCode_Length = 3
        DTL_Auth_Start = 246
        DTL_Auth_Length = 20


        TLR_TrailerIdentifier_Start = 0
        TLR_TrailerIdentifier_Length = 1
        TLR_BatchDate_Start = 7
        TLR_BatchDate_Lenth = 8
        TLR_BatchAmount_Start = 72
        TLR_BatchAmount_Length = 15
        TLR_BatchNumber_Start = 230
        TLR_BatchNumber_Length = 7
        TLR_BatchSequence_Start = 237
        TLR_BatchSequence_Length = 6
        TLR_BatchPaymentCode_Start = 243
        TLR_BatchPaymentCode_Length = 3
    End Enum

    ''' <summary>
    ''' During import this holds the match for the current detail line's account ID; Export refills
    ''' it with active residents.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _ACEFund As FinancialEntity
    Private _Line As ImportLine
    ''' <summary>
    ''' Both totals grow by the same detail amount and last for the instance's lifetime.
    ''' _RunningTotal is compared with the trailer's batch amount, and _TotalMinusFee is the amount
    ''' receipted.
    ''' </summary>
    Private _RunningTotal As Integer
    Private _TotalMinusFee As Integer


    ''' <summary>
    ''' Handles one line per call and keeps state between calls in fields. A line shorter than the
    ''' offsets it is parsed with makes Substring throw ArgumentOutOfRangeException, and an empty
    ''' line fails at the first-character check.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        If LineNumber = 1 Then
            Return ""
        End If

        If Line(0) = "6" Then


            ' This is a transaction detail.
            ' Post to residents account
            Dim DetailLine As ImportLine = ParseDetailImportLine(Line, LineNumber)
            ' Only the first resident returned for the trimmed account ID is used.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, DetailLine.InmateAccountID.Trim)
            ' A missing resident aborts with an exception before billing, so the totals stay
            ' unchanged.
            If _Residents.Count < 1 Then
                Throw New Exception("Resident indicated by the ACE batch file was not found.")
            End If
            Dim Resid As FinancialEntity
            Resid = _Residents.Item(0)
            _ACEFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ACECashlessImportFundID(""))

            ' Leading zeros are already stripped, so an amount field of 0001250 is billed as 1250.
            ' Billing precedes the total updates, so a failure here leaves both totals untouched.
            _ACEFund.BillInternal(Nothing, Resid, CLng(DetailLine.TotalTransactionAmount), "Imported deposit from " & DetailLine.CustomerFirstName & " " & DetailLine.CustomerLastName, Transaction.BillTypeEnum.ACECashlessDeposit, 0, Nothing, Now, Now)

            ' Keep a running total
            _RunningTotal += CInt(DetailLine.TotalTransactionAmount)
            _TotalMinusFee += CInt(DetailLine.TotalTransactionAmount)
        Else
            ' This is a trailer Line
            ' Mark the disk batch as received and completed processing in BoP
            Dim TrailerLine As TrailerImportLine = ParseTrailerLine(Line, LineNumber)

            Dim IntDetails As New InterfaceTransactionDetailList
            ' Any existing ACECashless interface record whose interface transaction ID equals this
            ' batch number means the batch was imported before, and the else branch throws.
            IntDetails.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, TrailerLine.BatchNumber)
            IntDetails.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.ACECashless, , DataViewRowState.CurrentRows)
            If IntDetails.Count = 0 Then
                _ACEFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ACECashlessImportFundID(""))
                ' If the fund cannot be found, the trailer records nothing and raises no error.
                If _ACEFund IsNot Nothing Then
                    ' BatchAmount is a string compared numerically with an Integer, so
                    ' 000000000001250 matches a running total of 1250. With a total of 0, nothing
                    ' is recorded and nothing is thrown.
                    If _RunningTotal = TrailerLine.BatchAmount AndAlso _RunningTotal > 0 Then
                        Dim CashDrawerID As Integer
                        Dim NewIntDetails As InterfaceTransactionDetail

                        ' Needs to create a receipt of the ACH
                        CashDrawerID = _ACEFund.ACHReceipt(GlobalSettings.Database, Nothing, GlobalSettings.CashDrawer.BankAccountID, _TotalMinusFee, "ACE ACH Receipt", Now, Now, Nothing, "", "", False)

                        'create transaction in InterfaceTransaction table so we won't re-import next time
                        NewIntDetails = IntDetails.NewInterfaceTransactionDetail
                        ' Storing the receipt ID together with the batch number and ACECashless
                        ' code is what the duplicate check above finds on a later import.
                        NewIntDetails.TransactionID = CashDrawerID
                        NewIntDetails.InterfaceTransactionID = TrailerLine.BatchNumber
                        NewIntDetails.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.ACECashless
                        NewIntDetails.DBNew()
                    ElseIf _RunningTotal > 0 Then
                        Throw New Exception("Batch total does not match the total of the transactions in the file.")
                    End If
                End If
            Else
                Throw New Exception("File has been previously imported.")
            End If

        End If

    End Function

    Private Structure ImportLine
        Dim TotalTransactionAmount As String
        Dim TotalCustomerFee As String
        Dim InmateAccountID As String
        Dim CustomerFirstName As String
        Dim CustomerLastName As String
        Dim StreetAddress As String
        Dim City As String
        Dim State As String
        Dim Zip As String
    End Structure

    Private Structure TrailerImportLine
        Dim BatchAmount As String
        Dim BatchDate As Date
        Dim BatchNumber As String
    End Structure

    Public Event ImportComplete()

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Private Function ParseDetailImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ParseDetailImportLine.TotalCustomerFee = Line.Substring(174, 10).TrimStart(CChar("0"))
        ParseDetailImportLine.TotalTransactionAmount = Line.Substring(62, 7).TrimStart(CChar("0"))
        ParseDetailImportLine.InmateAccountID = Line.Substring(21, 25).Trim
        ParseDetailImportLine.CustomerFirstName = Line.Substring(87, 15).Trim
        ParseDetailImportLine.CustomerLastName = Line.Substring(72, 15).Trim
        ' Street number and name are joined without a separator: "12" and "MAIN ST" give "12MAIN
        ' ST".
        ParseDetailImportLine.StreetAddress = Line.Substring(102, 5).Trim & Line.Substring(108, 20).Trim
        ParseDetailImportLine.City = Line.Substring(132, 15).Trim
        ParseDetailImportLine.State = Line.Substring(147, 2).Trim
        ParseDetailImportLine.Zip = Line.Substring(149, 5)
    End Function

    Private Function ParseTrailerLine(ByVal Line As String, ByVal LineNumber As Integer) As TrailerImportLine

        ' The batch amount stays untrimmed, with its leading zeros, until the numeric comparison
        ' with the running total.
        ParseTrailerLine.BatchAmount = Line.Substring(72, 15)
        ' ParseExact throws FormatException unless the eight characters at offset 7 form a
        ' yyyyMMdd date.
        ParseTrailerLine.BatchDate = Date.ParseExact(Line.Substring(7, 8), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        ParseTrailerLine.BatchNumber = Line.Substring(230, 7)
    End Function

    ''' <summary>
    ''' Writes a header row and then one row per active resident. A CRLF precedes each row, so the
    ''' file has no trailing line break, and an empty list yields only the header.
    ''' </summary>
    Public Sub Export()

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' The timestamp has minute resolution, so two exports within the same minute produce the
        ' same file name.
        _FileName = GlobalSettings.UserOptions.ACEExportPath() & "\ACEValidation" & Date.Now.ToString("ddMMyyyyHHmm") & ".txt"

        _FileContents.Append("ResidentID|LastName|FirstName|MiddleName")

        For Each Resid As FinancialEntity In _Residents
            _FileContents.Append(vbCrLf)
            _FileContents.Append(Resid.ResidentIDString & "|")
            _FileContents.Append(Resid.LastName & "|")
            _FileContents.Append(Resid.FirstName & "|")
            _FileContents.Append(Resid.MiddleName)
        Next

        ExportFile()
    End Sub

End Class
