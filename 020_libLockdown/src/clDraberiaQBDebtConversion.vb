' Converts a spreadsheet of resident charges into fee bills. Each line becomes an ImportLine, and
' lines marked IGNORE are dropped. The rest are grouped by resident ID in InmateBills as the file
' is read. AfterImport then works inside one database transaction. For each resident found whose
' SalesTaxRate is negative, it spreads that fee over the resident's charge lines by item, creates
' a fund entity for each new item name, and posts a SalesFees bill per item. The whole conversion
' is rolled back on any error.
Imports System.Text.RegularExpressions

Public Class clDraberiaQBDebtConversion
    Inherits TFFileFromString

    ''' <summary>
    ''' Column positions in a line split on unquoted commas. Columns 0, 6 and 7 are never read.
    ''' </summary>
    Private Enum SelvinixDebtFormat
        DateEntered = 1
        Reference = 2
        Comment = 3
        Inmate = 4
        Item = 5
        Amount = 8
    End Enum

    ''' <summary>
    ''' Amount is in hundredths of the value in the file. ResidentID is "IGNORE" when the line is to
    ''' be dropped.
    ''' </summary>
    Structure ImportLine
        Dim DateEntered As Date
        Dim Reference As Integer
        Dim Comment As String
        Dim ResidentID As String
        Dim Item As String
        Dim Amount As Integer
    End Structure

    Dim Suffixes As New ArrayList
    ''' <summary>
    ''' Maps each resident ID string to an ArrayList of that resident's ImportLine values, kept in
    ''' file order.
    ''' </summary>
    Dim InmateBills As New Hashtable
    ''' <summary>
    ''' Parses one line. Any line with a non-numeric reference, a listed payee name, a non-numeric
    ''' amount or an empty resident ID comes back marked IGNORE.
    ''' </summary>
    Private Function ParseQBConversionLine(ByVal Line As String) As ImportLine
        Dim Temp As ImportLine
        Temp.ResidentID = ""
        Dim split() As String
        Dim strPattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As Regex = New Regex(strPattern)
        split = r.Split(Line)

        Temp.DateEntered = split(SelvinixDebtFormat.DateEntered)
        ' A non-numeric reference, such as a header row, marks the line as ignored.
        If IsNumeric(split(SelvinixDebtFormat.Reference)) Then
            Temp.Reference = CInt(split(SelvinixDebtFormat.Reference))
        Else
            Temp.ResidentID = "IGNORE"
        End If

        Temp.Comment = split(SelvinixDebtFormat.Comment)

        Dim splitChars(1) As Char
        splitChars(0) = CChar(",")
        splitChars(1) = CChar("""")

        ' These payee names are compared with their quotes still attached, because split values
        ' are not trimmed here.
        If split(SelvinixDebtFormat.Inmate) = """TELDAZO COMMISSARY""" _
            Or split(SelvinixDebtFormat.Inmate) = """TELDAZO HAIRCUTS""" _
            Or split(SelvinixDebtFormat.Inmate) = """TELDAZO MEDICAL""" _
            Or split(SelvinixDebtFormat.Inmate) = """US POSTAL SERVICE""" _
            Or split(SelvinixDebtFormat.Inmate) = """STATE TREASURER OF TENN""" _
            Or split(SelvinixDebtFormat.Inmate) = """SELVINIX COUNTY TRUSTEE""" _
            Or Temp.ResidentID = "IGNORE" Then
            Temp.ResidentID = "IGNORE"
        Else

            Temp.ResidentID = (split(SelvinixDebtFormat.Inmate))

            ' Normalizes the item name: slashes are removed, anything from the first colon on is
            ' dropped, and quotes are trimmed. For example, "MEDICAL:COPAY" in quotes becomes
            ' MEDICAL. BEARD TRIM and BT are both counted as HAIRCUT.
            Dim strImportItem As String = CStr(split(SelvinixDebtFormat.Item))
            strImportItem = strImportItem.Replace("/", "")
            If strImportItem.IndexOf(":") <> -1 Then
                Dim temp_array() As String
                temp_array = strImportItem.Split(New Char() {CChar(":")})
                strImportItem = temp_array(0)
            End If
            strImportItem = strImportItem.Trim(CChar(""""))
            If strImportItem = "BEARD TRIM" Or strImportItem = "BT" Then
                strImportItem = "HAIRCUT"
            End If
            Temp.Item = strImportItem

            If IsNumeric(split(SelvinixDebtFormat.Amount)) Then
                ' Amounts are converted to hundredths, so "12.50" becomes 1250.
                Temp.Amount = CInt(CDbl(split(SelvinixDebtFormat.Amount)) * 100)
            Else
                Temp.ResidentID = "IGNORE"
            End If
        End If

        If Temp.ResidentID = "" Then
            Temp.ResidentID = "IGNORE"
        End If

        Return Temp
    End Function

    Protected Overrides Function BeforeImport() As String
        Suffixes.Add("JR")
        Suffixes.Add("SR")
        Suffixes.Add("III")
        Suffixes.Add("IV")
        Suffixes.Add("V")
        Suffixes.Add("VI")
    End Function


    ''' <summary>
    ''' Groups each kept line under its resident ID; all billing waits until AfterImport.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Temp As ImportLine = ParseQBConversionLine(Line)

        If Temp.ResidentID <> "IGNORE" Then

            If Not InmateBills.ContainsKey(Temp.ResidentID) Then
                InmateBills.Add(Temp.ResidentID, New ArrayList)
            End If

            CType(InmateBills.Item(Temp.ResidentID), ArrayList).Add(Temp)


        End If

    End Function

    ''' <summary>
    ''' Bills are posted only for residents found by ResidentIDString whose SalesTaxRate is below
    ''' zero. Every write happens inside a single joined transaction.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim afl As ArrayList
        Dim afleList As New FinancialEntityList
        Dim afeList As New FinancialEntityList

        Dim afeDebt As FinancialEntity
        Dim ParentTransaction As Transaction

        Dim BillsToItems As New ArrayList
        Dim BilledInmates As New ArrayList

        Dim CheckWithdrawls As New ArrayList
        Try

            Globals.GlobalSettings.Database.JoinTransaction()

            For Each afl In InmateBills.Values
                ' The first line of each group supplies the resident ID; groups whose resident is
                ' not found are skipped.
                afleList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CType(afl(0), ImportLine).ResidentID)
                If afleList.Count > 0 Then
                    If afleList(0).SalesTaxRate < 0 Then

                        Dim ParsedInfo As ImportLine
                        Dim FeeTotal As Integer

                        ' The negated rate is the total fee to spread, so a rate of -500 gives a
                        ' FeeTotal of 500.
                        FeeTotal = -afleList(0).SalesTaxRate

                        Dim liOverPayments As New Hashtable     'TOTALS new bills in addition to normal bills due
                        Dim liUnderPayments As New Hashtable    'item to bill amounts

                        For Each ParsedInfo In afl

                            ' Account moves, releases, transfers and withdrawals are not treated
                            ' as chargeable items.
                            If ParsedInfo.Item <> "ACCOUNT MOVED" _
                                And ParsedInfo.Item <> "ACCT MOVED" _
                                And ParsedInfo.Item <> "FORWARD" _
                                And ParsedInfo.Item <> "ACCT  MOVED" _
                                And ParsedInfo.Item <> "RELEASED" _
                                And ParsedInfo.Item <> "TRANSFER" _
                                And ParsedInfo.Item <> "CASH BACK" _
                                And ParsedInfo.Item <> "CK WITHDRAWL" Then

                                Dim bExists As Boolean = False

                                Dim afeItem As FinancialEntity = Nothing
                                ' afeList starts empty and is shared across residents, so this
                                ' only finds item funds created earlier in this run.
                                For Each afeItem In afeList
                                    If afeItem.Name = ParsedInfo.Item Then
                                        bExists = True
                                    End If
                                Next

                                If Not bExists Then
                                    afeItem = afeList.NewEntity
                                    afeItem.Name = ParsedInfo.Item
                                    afeItem.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
                                    afeItem.CollectPercent = 100
                                    afeItem.CollectPercentInitial = 100
                                    afeItem.CollectPriority = 1
                                    afeItem.IsActive = True
                                    afeItem.DBNew(Nothing)
                                End If

                                ' Amounts below the remaining fee are collected per item and
                                ' reduce the remaining fee. A negative amount raises it. For a fee
                                ' of 500: A 200 leaves 300, B -50 raises it to 350, and A 400
                                ' takes the rest, giving A a total of 550. When the fee is zero,
                                ' nothing is recorded.
                                If ParsedInfo.Amount < FeeTotal And FeeTotal <> 0 Then
                                    If ParsedInfo.Amount > 0 Then
                                        ' a positive amount that is less than the fee.   Add it to underpayments.
                                        If Not liUnderPayments.ContainsKey(ParsedInfo.Item) Then
                                            liUnderPayments.Add(ParsedInfo.Item, ParsedInfo.Amount)
                                        Else
                                            liUnderPayments(ParsedInfo.Item) += ParsedInfo.Amount
                                        End If
                                    Else
                                        ' a negative amount (overpayment)  Add it to overpayments.
                                        If Not liOverPayments.ContainsKey(ParsedInfo.Item) Then
                                            liOverPayments.Add(ParsedInfo.Item, ParsedInfo.Amount)
                                        Else
                                            liOverPayments(ParsedInfo.Item) += ParsedInfo.Amount
                                        End If
                                    End If
                                    FeeTotal = FeeTotal - ParsedInfo.Amount
                                Else
                                    ' an amount larger than the fee.  Add full fee to the underpayments.
                                    If FeeTotal <> 0 Then
                                        If Not liUnderPayments.ContainsKey(ParsedInfo.Item) Then
                                            liUnderPayments.Add(ParsedInfo.Item, FeeTotal)
                                        Else
                                            liUnderPayments(ParsedInfo.Item) += FeeTotal
                                        End If
                                        FeeTotal = 0
                                        Exit For
                                    End If
                                End If
                            End If
                        Next

                        ' post a Bill for the difference
                        If Not BilledInmates.Contains(afl(0).residentid) Then
                            BilledInmates.Add(afl(0).residentid)
                        End If

                        Dim strItem As String
                        ' Only items with an underpayment are billed. An overpayment is netted
                        ' into the same item's bill, and an overpayment alone produces no bill. A
                        ' net amount of zero is skipped.
                        For Each strItem In liUnderPayments.Keys
                            Dim intAmount As Integer = liUnderPayments(strItem)
                            If liOverPayments.ContainsKey(strItem) Then
                                ' there is an overpayment for this item.  Add it to the underpayment amount for the new bill.
                                intAmount += liOverPayments(strItem)
                            End If

                            If intAmount <> 0 Then
                                If Not BillsToItems.Contains(afl(0).residentid) Then
                                    BillsToItems.Add(afl(0).residentid)
                                End If

                                ' Looks up the fund by name among the funds created earlier in
                                ' this run.
                                Dim afeItem = afeList.Find(FinancialEntityList.FindEnum.ByName, strItem)

                                afleList(0).BillInternal(Nothing, _
                                                          afeItem, _
                                                         intAmount, _
                                                         "Imported Debt", _
                                                         Transaction.BillTypeEnum.SalesFees, _
                                                         0, _
                                                         0, _
                                                         modMisc.DateNow, _
                                                         modMisc.DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
                            End If
                        Next
                    End If
                End If

            Next
            ' Commits once, after all residents have been processed. Any exception rolls back
            ' every bill and fund created in this run and is rethrown.
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function
End Class
