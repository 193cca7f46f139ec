' Handles token-array requests for phone time, kiosk orders, email billing and kiosk menus, and
' answers each one with a status string. Each handler reads the resident identifier from
' sTokens(4) and, where money moves, the amount from sTokens(5). It looks up the resident and the
' configured site fund from Globals.GlobalSettings and bills through BillInternal. A kiosk
' phone-time order runs in a fixed order: the purchase-permission check, the fee calculation, the
' limit check in ProcessDebitTimeMaxReached, and then ProcessOrderPhoneTime with IsKiosk True.
' Replies are semicolon-separated strings, and datasets are sent as Base64; the state the handlers
' share is the global user options, site funds and database, plus the two menu-cache fields.
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Text
Imports clDatabase
Imports libLockdown
Imports System.Data.SqlClient

Partial Public Class RequestFiller

    ''' <summary>
    ''' Checks whether ordering the phone time in sTokens(5) for the resident in sTokens(4) would
    ''' exceed the per-transaction or rolling-period limit, without billing anything. It returns
    ''' "True" when within limits, "TransLimit" or "PeriodLimit" when a limit trips, and "False"
    ''' when any exception is caught, such as a missing fund, an unknown resident or an amount that
    ''' won't parse.
    ''' </summary>
    Private Function ProcessDebitTimeMaxReached(ByVal sTokens() As String) As String
        Dim returnValue As String = "True"

        Try

            Dim phoneCardFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.PhoneCardFund)
            ' Both the failed fund lookup and a configured fund ID of zero throw here, and the Try
            ' below turns that into "False" instead of passing it to the caller.
            If phoneCardFund Is Nothing OrElse Globals.GlobalSettings.UserOptions.PhoneCardFund = 0 Then
                modMisc.EventLogEntry(Me.GetType, "Phone Card Fund not specified in Lockdown.", EventLogType.Error, , False)
                Throw New Exception("Phone Card Fund not specified in Lockdown.")
            End If

            'Find entity list for serialized ID
            Dim ents As New FinancialEntityList
            ' Only the first match is used, so a duplicate ID match silently resolves to ents(0).
            ents = FindEntityList(sTokens(4))

            If ents.Count = 0 Then
                modMisc.EventLogEntry(Me.GetType, "Could not find resident with ID " & sTokens(4), EventLogType.Error)
                Throw New Exception("Could not find resident with ID " & sTokens(4))
            End If

            Dim ent As FinancialEntity = ents(0)

            'Order the phonetime
            Dim amount = 0
            ' A non-numeric or out-of-range token makes CInt throw, which lands in the Catch and
            ' returns "False".
            amount = CInt(sTokens(5))

            'Check the transaction max
            If Globals.GlobalSettings.UserOptions.DebitTimeTransMaxEnabled Then
                ' The comparison is strictly greater, so an order equal to the maximum passes:
                ' with a maximum of 5000, an amount of 5000 stays "True" and 5001 gives
                ' "TransLimit".
                If amount > Globals.GlobalSettings.UserOptions.DebitTimeTransMaxAmount Then
                    returnValue = "TransLimit"
                    'log this
                    modMisc.EventLogEntry(Me.GetType, "Resident " & ent.DisplayNameID & " tried to order phone time over the transactional limit. " & _
                                          "Ordered: " & MoneyFormat(amount) & "; " & _
                                          "Limit: " & MoneyFormat(Globals.GlobalSettings.UserOptions.DebitTimeTransMaxAmount), _
                                          EventLogType.Warning)
                End If
            End If

            'Check the period total
            'Only if the transaction max is not reached
            If returnValue = "True" Then
                ' This is only reached when the transaction check passed, so at most one limit
                ' code is ever reported for a request.
                If Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxEnabled Then
                    Dim periodSum As Long = 0
                    Dim newTotal As Integer = 0
                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee Then
                        ' The fee option picks which period sum is used, the one without the
                        ' Cysaria amount or the one with it. The window runs
                        ' DebitTimePeriodMaxLength days back from now.
                        periodSum = TransactionList.DBSum(TransactionList.DBSumEnum.DebitTimeWithFee, ent.EntityID,
                                                           phoneCardFund.EntityID, Nothing, DateTime.Now.AddDays(-1 * Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxLength), DateTime.Now)
                    Else
                        ' Both sums cover the same window, resident and fund; only the DBSumEnum
                        ' choice differs, so the period total follows the fee option.
                        periodSum = TransactionList.DBSum(TransactionList.DBSumEnum.DebitTimeNoFee, ent.EntityID,
                                                           phoneCardFund.EntityID, Nothing, DateTime.Now.AddDays(-1 * Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxLength), DateTime.Now)
                    End If
                    ' The total already in the window plus this order is compared to the limit.
                    ' With periodSum 8000, amount 3000 and a limit of 10000, newTotal is 11000 and
                    ' the result is "PeriodLimit". A sum beyond the Integer range makes CInt
                    ' throw, which gives "False".
                    newTotal = CInt(periodSum + amount)

                    ' This is also strictly greater, so reaching the period limit exactly is still
                    ' allowed.
                    If newTotal > Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxAmount Then
                        returnValue = "PeriodLimit"
                        'log this
                        modMisc.EventLogEntry(Me.GetType, "Resident " & ent.DisplayNameID & " tried to order phone time over the period limit. " & _
                                              "Ordered: " & MoneyFormat(amount) & "; " & _
                                              "Period Total: " & MoneyFormat(periodSum) & "; " & _
                                              "Limit: " & MoneyFormat(Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxAmount), _
                                              EventLogType.Warning)
                    End If
                End If
            End If

        Catch Ex As Exception
            'Something happened while processing
            returnValue = "False"

            ' The full exception text is logged because the caller only sees "False".
            modMisc.EventLogEntry(Me.GetType, "Error checking debit time limits: " & vbCrLf & vbCrLf &
                                  Ex.ToString, EventLogType.Error)

        End Try

        Return returnValue

    End Function

    ''' <summary>
    ''' Keeps the older single-argument call working; IsKiosk False makes the description read
    ''' "Phone System".
    ''' </summary>
    Private Function ProcessOrderPhoneTime(ByVal sTokens() As String) As String
        Return ProcessOrderPhoneTime(sTokens, False)
    End Function


    ''' <summary>
    ''' Bills phone time to the resident from the phone card fund and returns "True", "NotAllowed",
    ''' "DupeProt", "NSF" or "False". The fund and resident lookups sit outside the Try, so their
    ''' exceptions reach the caller. Only the billing step maps errors to codes.
    ''' </summary>
    Private Function ProcessOrderPhoneTime(ByVal sTokens() As String, ByVal IsKiosk As Boolean) As String

        Dim returnValue As String = "True"

        'Get the phone fund and resident from lockdown
        Dim phoneCardFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.PhoneCardFund)
        If phoneCardFund Is Nothing OrElse Globals.GlobalSettings.UserOptions.PhoneCardFund = 0 Then
            modMisc.EventLogEntry(Me.GetType, "Phone Card Fund not specified in Lockdown.", EventLogType.Error, , False)
            Throw New Exception("Phone Card Fund not specified in Lockdown.")
        End If

        'Find entity list for serialized ID
        Dim ents As New FinancialEntityList
        ents = FindEntityList(sTokens(4))

        If ents.Count = 0 Then
            modMisc.EventLogEntry(Me.GetType, "Could not find resident with ID " & sTokens(4), EventLogType.Error)
            Throw New Exception("Could not find resident with ID " & sTokens(4))
        End If

        Dim ent As FinancialEntity = ents(0)

        'Order the phone time
        Dim rfMain As RestrictionFund = RestrictionCheck.GetRestrictionFund(ent, phoneCardFund)
        ' Billing is skipped only when a restriction fund exists, its restriction is active today,
        ' and it carries NoBilling; any other combination lets the order go ahead.
        Dim proceed As Boolean = True

        'Check if the restriction fund prohibits billing
        If rfMain IsNot Nothing Then
            Dim restrictionList As New RestrictionList

            ' The restriction is loaded by the ID stored on the restriction fund, and its first
            ' row decides whether it is active today.
            restrictionList.DBFind(RestrictionList.DBFindEnum.ByID, rfMain.RestrictionID)

            Dim restriction As Restriction = restrictionList(0)
            If restriction.IsActiveToday Then
                If rfMain.NoBilling Then
                    proceed = False
                    returnValue = "NotAllowed"
                End If
            End If
        End If

        If proceed Then
            Try
                Dim transid As Integer
                Dim bankTransID As Long = 0
                Dim description As String = "Phone time ordered through the "
                If IsKiosk Then
                    description += "Kiosk"
                Else
                    description += "Phone System"
                End If


                ' A negative amount throws into the generic Catch and returns "False". A token
                ' CLng can't parse takes the same path.
                If CLng(sTokens(5)) < 0 Then
                    Throw New ArgumentOutOfRangeException("sTokens", "Billing amount cannot be negative.")
                End If

                'Get the tax amount and the billing amount
                If phoneCardFund.CollectSalesTax And phoneCardFund.SalesTaxPercent > 0 Then
                    'Get the tax amount
                    Dim taxAmt As Long = 0
                    ' The taxed branch works on two copies of the amount: newAmount is the taxable
                    ' base, and origAmount keeps the full order so any fee removed from the base
                    ' can be added back.
                    Dim afterTaxAmt As Long = 0
                    Dim newAmount As Int32 = CInt(sTokens(5))
                    Dim origAmount As Int32 = CInt(sTokens(5))
                    Dim isFeeEligible As Boolean = False

                    'Check if the cysaria debit fee needs to be charged
                    'always charge resident
                    If FinancialEntity.IsFeeEligible(phoneCardFund.EntityID, ent) Then
                        ' check if the debit time amount needs to include the fee
                        If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee Then
                            ' The fee is only taken out of the taxed base when
                            ' ChargeCysariaDebitTimeFee is on. A fee-eligible resident with the
                            ' option off has newAmount equal to origAmount, so nothing is added
                            ' back at the add-back step.
                            newAmount -= Globals.GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount
                            ' The base is clamped at zero so a fee larger than the order cannot
                            ' give a negative taxable amount.
                            If newAmount < 0 Then
                                newAmount = 0
                            End If
                        End If

                        ' Eligibility is recorded even when the fee option is off; in that case
                        ' origAmount - newAmount is zero and the add-back does nothing.
                        isFeeEligible = True
                    End If

                    ' Tax is worked out from newAmount using the fund's rate and its tax-in-price
                    ' setting, and the results are taken from afterTaxAmt and taxAmt as passed
                    ' here.
                    FinancialEntity.CalculateTaxAmounts(newAmount, 0, phoneCardFund.SalesTaxPercent, phoneCardFund.SalesTaxInPrice, afterTaxAmt, taxAmt)

                    If isFeeEligible Then
                        ' The fee part is added back untaxed. For an order of 1000 with a fee of
                        ' 100 and the fee option on, tax is worked on 900 and the 100 is added to
                        ' the billed total. If the fee is 1500, the base clamps to 0 and the whole
                        ' 1000 is added back untaxed.
                        afterTaxAmt += (origAmount - newAmount)
                    End If

                    ' The taxed branch bills afterTaxAmt and passes taxAmt as the trailing
                    ' argument, so the tax is recorded separately from the amount.
                    transid = ent.BillInternal(Nothing,
                                                      phoneCardFund,
                                                      afterTaxAmt,
                                                      description,
                                                      Transaction.BillTypeEnum.PhoneTimePurchase,
                                                      ent.PrimaryBankAccountID,
                                                      bankTransID,
                                                      DateTime.Now,
                                                      DateTime.Now,
                                                      "", 0, 0, 0,
                                                      True, 0, True,
                                                      False, taxAmt)

                    'log it
                    modMisc.EventLogEntry(Me.GetType, "OrderPhoneTimeCalled and processed for transaction " & transid, EventLogType.Information)
                Else
                    ' With no sales tax on the fund, the raw token amount is billed and no tax
                    ' argument is given.
                    transid = ent.BillInternal(Nothing, _
                                           phoneCardFund, _
                                           CLng(sTokens(5)), _
                                           description, _
                                           Transaction.BillTypeEnum.PhoneTimePurchase, _
                                           ent.PrimaryBankAccountID, _
                                           bankTransID, _
                                           DateTime.Now, _
                                           DateTime.Now, _
                                           "", _
                                           0, 0, 0, _
                                           True, 0, True, _
                                           False)

                    'log it
                    modMisc.EventLogEntry(Me.GetType, "OrderPhoneTimeCalled and processed for transaction " & transid, EventLogType.Information)
                End If
            Catch dbpEx As TransactionProtectedException
                ' Duplicate protection and insufficient funds are mapped to their own codes
                ' without logging; only other exceptions are written to the event log.
                returnValue = "DupeProt"
            Catch nsfEx As NSFException
                returnValue = "NSF"
            Catch ex As Exception
                'Something happened while billing
                returnValue = "False"

                modMisc.EventLogEntry(Me.GetType, "OrderPhoneTimeCalled with an error: " & vbCrLf & ex.ToString, EventLogType.Error)
            End Try
        End If

        Return returnValue

    End Function

    ''' <summary>
    ''' Handles a kiosk phone-time order. It returns "status;periodMax;periodLength", where status
    ''' is "NotAllowed", a limit code or the result of ProcessOrderPhoneTime.
    ''' </summary>
    Private Function ProcessOrderPhoneTimeKiosk(ByVal sTokens() As String) As String

        'validate phone time purchase is allowed
        Dim copyToken As String() = {"Token", "Destination", "Source", "Command", sTokens(4)}
        Dim phoneTimeResponse As New StringBuilder

        ' The returned string is converted with CBool, so anything other than a Boolean-like value
        ' throws out of this method.
        If CBool(ProcessGTLVACIPurchaseAllowed(copyToken)) Then
            'build a second token for the maxchecker
            Dim phoneTimeAmount As Integer = 0
            phoneTimeAmount = CInt(sTokens(5))

            'determine if debit time fee is needed
            'find entity list for serialized ID
            Dim ents As New FinancialEntityList
            ents = FindEntityList(sTokens(4))

            If ents.Count = 0 Then
                'could not find resident with given ID
                modMisc.EventLogEntry(Me.GetType, "Could not find resident with ID " & sTokens(4), EventLogType.Error)

                ' This throw is not caught here, so the kiosk gets no formatted reply for an
                ' unknown resident.
                Throw New Exception("Could not find resident with ID " & sTokens(4))
            End If

            'validate that there is a resident to order the time
            Dim ent As FinancialEntity = ents(0)

            'validate the facility has a direct link to pay Cysaria
            Dim transferAmount As Integer = 0

            ' Only the fee in transferAmount is used here; eligibility is passed as a literal and
            ' not read back.
            CalculateDebitFeeAmount(ent, False, transferAmount)

            'Get the phone fund and resident from lockdown
            Dim sToken As String() = {"Token", "Destination", "Source", "Command", sTokens(4), CStr(phoneTimeAmount - transferAmount)}
            Dim maxTimeResult As String = ProcessDebitTimeMaxReached(sToken)

            'process the phone time purchase
            If String.Compare(maxTimeResult, "True") = 0 Then
                ' The order is only billed when the limit check returns exactly "True"; "False",
                ' "TransLimit" and "PeriodLimit" are passed straight back to the kiosk.
                phoneTimeResponse.Append(ProcessOrderPhoneTime(sTokens, True))
            Else
                phoneTimeResponse.Append(maxTimeResult)
            End If
        Else
            'kiosk is not allowed to bill
            phoneTimeResponse.Append("NotAllowed")
        End If

        ' The period limit settings are appended after the status, or zeros when the period limit
        ' is off, giving replies such as "True;10000;7" or "PeriodLimit;0;0".
        phoneTimeResponse.Append(";")

        'add the max time amounts to process the response from Kiosk
        If Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxEnabled Then
            phoneTimeResponse.Append(Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxAmount)
            phoneTimeResponse.Append(";")
            phoneTimeResponse.Append(Globals.GlobalSettings.UserOptions.DebitTimePeriodMaxLength)
        Else
            phoneTimeResponse.Append(0)
            phoneTimeResponse.Append(";")
            phoneTimeResponse.Append(0)
        End If

        'send the response back to the kiosk
        Return phoneTimeResponse.ToString()
    End Function

    ''' <summary>
    ''' Bills phone time for an outside caller, with no tax or fee handling and no logging on
    ''' failure. An optional reference in sTokens(6) guards against billing twice. It returns
    ''' "True", "NotAllowed", "Duplicate", "NSF" or "False".
    ''' </summary>
    Private Function ProcessOrderPhoneTimeExternal(ByVal sTokens() As String) As String

        Dim returnValue As String = "True"
        Dim uniqueRef As String = ""
        Dim uniqueRefFound As Boolean = False

        'Get the phone fund and resident from lockdown
        Dim phoneCardFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.PhoneCardFund)
        ' Only a missing fund is rejected here; unlike the other handlers, a configured fund ID of
        ' zero is not checked separately.
        If phoneCardFund Is Nothing Then
            Throw New Exception("Phone Card Fund not specified in Lockdown.")
        End If
        Dim ents As New FinancialEntityList
        ents = FindEntityList(sTokens(4))
        If ents.Count = 0 Then
            Throw New Exception("Could not find resident with ID " & sTokens(4))
        End If
        Dim ent As FinancialEntity = ents(0)

        'Order the phone time
        Dim rfMain As RestrictionFund = RestrictionCheck.GetRestrictionFund(ent, phoneCardFund)
        Dim proceed As Boolean = True

        'Check if the restriction fund prohibits billing
        If rfMain IsNot Nothing Then
            Dim restrictionList As New RestrictionList

            restrictionList.DBFind(RestrictionList.DBFindEnum.ByID, rfMain.RestrictionID)

            Dim restriction As Restriction = restrictionList(0)
            If restriction.IsActiveToday Then
                If rfMain.NoBilling Then
                    proceed = False
                    returnValue = "NotAllowed"
                End If
            End If
        End If

        If proceed Then
            'Check for the UniqueRef, if it exists
            If sTokens.Length > 6 Then
                uniqueRef = sTokens(6)
                Dim transList As New TransactionList()
                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByReference, uniqueRef)
                ' Any existing transaction with this reference means the request was already
                ' billed, so "Duplicate" is returned and nothing is charged.
                If transList.Count > 0 Then
                    uniqueRefFound = True
                    returnValue = "Duplicate"
                End If
            End If

            'Extra-Nested if statement used instead of 
            'Dim test as Sub() { test...}.  test
            'For .NET 2.0 compatibility
            If uniqueRefFound = False Then
                Try
                    Dim transid As Integer
                    Dim bankTransID As Long = 0

                    If CLng(sTokens(5)) < 0 Then
                        Throw New ArgumentOutOfRangeException("sTokens", "Billing amount cannot be negative.")
                    End If

                    ' The same uniqueRef is stored on the new transaction, so a retry with that
                    ' reference is caught by the lookup above next time. An empty reference is
                    ' stored when none was sent.
                    transid = ent.BillInternal(Nothing, _
                                           phoneCardFund, _
                                           CLng(sTokens(5)), _
                                           "Phone time ordered through the Phone System", _
                                           Transaction.BillTypeEnum.PhoneTimePurchase, _
                                           ent.PrimaryBankAccountID, _
                                           bankTransID, _
                                           DateTime.Now, _
                                           DateTime.Now, _
                                           uniqueRef, _
                                           0, 0, 0, _
                                           True, 0, True, False)

                    'log it
                    modMisc.EventLogEntry(Me.GetType, "OrderPhoneTimeCalled and processed for transaction " & transid, EventLogType.Information)
                Catch nsfEx As NSFException
                    ' Unlike ProcessOrderPhoneTime, there is no separate duplicate-protection code
                    ' here; that exception falls to the generic "False".
                    returnValue = "NSF"
                Catch ex As Exception
                    'Something happened while billing
                    returnValue = "False"
                End Try
            End If
        End If
        Return returnValue
    End Function

    ''' <summary>
    ''' Returns "True;balance;fee;transMax" for the kiosk, for example "True;2500;100;5000", or just
    ''' "False" if anything fails.
    ''' </summary>
    Private Function ProcessGetPhoneTimeFeeKiosk(ByVal sTokens() As String) As String
        Dim responses As New StringBuilder

        Try
            'get the resident
            'Find entity list for serialized ID
            Dim ents As New FinancialEntityList
            ents = FindEntityList(sTokens(4))

            If ents.Count = 0 Then
                Throw New Exception("Could not find resident with ID " & sTokens(4))
            End If

            Dim ent As FinancialEntity = ents(0)

            Dim eligible As Boolean = False
            Dim fee As Integer = 0
            ' Both eligibility and the fee are read back here, unlike the order path, because the
            ' fee is reported only for eligible residents.
            CalculateDebitFeeAmount(ent, eligible, fee)

            responses.Append("True")
            responses.Append(";")
            responses.Append(ent.GetPrimaryAccountBalance())
            responses.Append(";")

            If eligible Then
                responses.Append(fee)
            Else
                responses.Append(0)
            End If

            responses.Append(";")

            ' The transaction maximum is reported as 0 when that limit is off, so a zero tells the
            ' kiosk there is no per-order cap.
            If Globals.GlobalSettings.UserOptions.DebitTimeTransMaxEnabled Then
                responses.Append(Globals.GlobalSettings.UserOptions.DebitTimeTransMaxAmount)
            Else
                responses.Append(0)
            End If
        Catch ex As Exception
            libLockdown.modMisc.EventLogEntry(Me.GetType(), String.Format("Error while getting the Phone Time Fee for resident {0}" & vbCrLf & "{1}", sTokens(4), ex.Message), EventLogType.Error)
            responses.Append("False")
        End Try

        Return responses.ToString
    End Function

    ''' <summary>
    ''' Bills an email to the resident from the email fund. The description comes from sTokens(6)
    ''' and an optional GUID reference from sTokens(7). It returns "code;GUIDReference", with the
    ''' GUID part empty unless the bill succeeded and its transaction could be reloaded.
    ''' </summary>
    Private Function ProcessEmailBill(sTokens() As String)

        Dim resultCode As EmailBillResultCodes = EmailBillResultCodes.Failure
        'Get the Email fund and resident from lockdown
        Dim emailFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.EmailFundID)
        If emailFund Is Nothing Then
            Throw New Exception("No Email Fund Specified")
        End If

        'Find entity list for serialized ID
        Dim ents As New FinancialEntityList
        ' The resident is looked up directly by GUID rather than through FindEntityList as in the
        ' phone handlers.
        ents.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4))

        If ents.Count = 0 Then
            Throw New Exception("Could not find resident with ID " & sTokens(4))
        End If

        Dim ent As FinancialEntity = ents(0)

        'Check if email has been billed for
        Dim uniqueReference As Guid = Guid.Empty
        If sTokens.Length > 7 Then
            Try
                ' A malformed GUID is logged, and uniqueReference stays Guid.Empty, so the bill
                ' goes ahead with no duplicate reference.
                uniqueReference = New Guid(sTokens(7))

            Catch ex As Exception
                EventLogEntry(GetType(RequestFiller), String.Concat("Failed to parse email bill guid: ", sTokens(7)), EventLogType.Error)
            End Try
        End If

        Dim uniqueRef As String = String.Empty
        If Not Guid.Empty.Equals(uniqueReference) Then
            ' The "N" format gives 32 hex digits with no hyphens; the same form is both searched
            ' for and stored on the new transaction, so the two must match.
            uniqueRef = uniqueReference.ToString("N")
        End If

        Dim transId As Integer
        Dim uniqueRefFound As Boolean = False
        If uniqueRef IsNot Nothing AndAlso uniqueRef.Length > 0 Then
            Dim transList As New TransactionList()
            transList.DBFind(True, TransactionList.DBFindEnum.TransactionByReference, uniqueRef)

            If transList.Count > 0 Then
                transId = transList(0).TransactionID
                uniqueRefFound = True
            End If
        End If

        ' When the reference already exists, the earlier transaction's ID is reused and Success is
        ' returned. A repeated request then gets the same GUIDReference back and is not billed
        ' twice.
        If uniqueRefFound Then
            resultCode = EmailBillResultCodes.Success
        Else
            Try
                ' Billing and the confirmation record are joined into one database transaction so
                ' they are committed or rolled back together.
                globals.GlobalSettings.Database.JoinTransaction()

                If CLng(sTokens(5)) < 0 Then
                    Throw New ArgumentOutOfRangeException("sTokens", "Billing amount cannot be negative.")
                End If

                'Bill the amount
                transId = ent.BillInternal(Nothing,
                                           emailFund,
                                           CLng(sTokens(5)),
                                           CStr(sTokens(6)),
                                           Transaction.BillTypeEnum.SalesFees,
                                           globals.GlobalSettings.CashDrawer.BankAccountID,
                                           0,
                                           Date.Now,
                                           Date.Now,
                                           uniqueRef,
                                           0, 0, 0, True, 0, False, False)

                ' The confirmation interface record is only written for a positive transaction ID;
                ' a zero ID is logged as a warning and still counted as Success.
                If transId > 0 Then
                    Dim finInt As New FinancialInterface()
                    finInt.TransactionID = transId
                    finInt.EntityID = CInt(ent.EntityID)
                    finInt.Type = FinancialInterface.FinancialInterfaceTypes.EmailBillConfirmation
                    finInt.DBNew()
                Else
                    modMisc.EventLogEntry(Me.GetType, "Email Bill TransID was zero.  Not creating financial interface. Email ID is " & uniqueRef, EventLogType.Warning)
                End If

                resultCode = EmailBillResultCodes.Success

                globals.GlobalSettings.Database.CommitTransaction()
            Catch nsfEx As NSFException
                ' On insufficient funds the transaction is committed, not rolled back, and the
                ' result is InsufficientBalance.
                globals.GlobalSettings.Database.CommitTransaction()
                resultCode = EmailBillResultCodes.InsufficientBalance
            Catch ex As Exception
                ' Every other failure rolls back both the bill and any interface record.
                globals.GlobalSettings.Database.RollbackTransaction()
                resultCode = EmailBillResultCodes.Failure
            End Try
        End If

        Dim transferRecord As Transaction = Nothing

        Dim transferList As New TransactionList
        If resultCode = EmailBillResultCodes.Success Then
            ' The transaction is reloaded by ID only on Success, to fetch its GUIDReference for
            ' the reply.
            transferList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, transId)
            If transferList.Count > 0 Then
                transferRecord = transferList(0)
            End If
        End If

        ' The enum's numeric value is written in "D" format, followed by a semicolon that is
        ' always present even when no GUID follows.
        Dim resultString As String = String.Concat(CInt(resultCode).ToString("D"), ";")

        If transferRecord IsNot Nothing Then
            resultString += transferRecord.GUIDReference
        End If

        Return resultString
    End Function

    ''' <summary>
    ''' Builds the resident's current kiosk order from preorders held against DefaultSaleEntityID
    ''' and returns "itemCount;base64DataSet". The dataset has one Orders row per line with an
    ''' active product.
    ''' </summary>
    Private Function ProcessGetCurrentOrderKiosk(ByVal stokens() As String) As String

        Dim ent As FinancialEntity = FindEntity(stokens(4))
        Dim preorderList As New PreorderList
        Dim buyingPersonOrders As New PreorderList
        buyingPersonOrders = ent.GetPreorders(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)

        Dim totalItemCount As Integer

        'Copy the orders, limited to onsite products unless all are sent to the kiosk
        If Globals.GlobalSettings.UserOptions.SendOnsiteProductsToKiosk Then
            ' With SendOnsiteProductsToKiosk on, the empty filter copies every current preorder
            ' row.
            buyingPersonOrders.CopyInto(preorderList.BaseDataset, "", DataViewRowState.CurrentRows)
        Else
            Dim orderedProducts As New ProductList
            ' Otherwise only rows whose ProductID is among the products DBFind returns for the
            ' preorders' own product IDs are kept.
            orderedProducts.DBFind(True, ProductList.DBFindEnum.ProductIDList, buyingPersonOrders.BuildIDList(PreorderList.BuildListEnum.ProductID))
            buyingPersonOrders.CopyInto(preorderList.BaseDataset, "ProductID IN " & orderedProducts.MakeListString(), DataViewRowState.CurrentRows)
        End If

        For Each preorder As Preorder In preorderList
            ' HandheldLineID is overwritten with the product order code so the sort below lists
            ' lines by product code.
            preorder.HandheldLineID = preorder.ProductOrderCode
        Next

        preorderList.ActivateFilter("", "HandheldLineID ASC")

        Dim result As DataSet = New DataSet
        result.Tables.Add(New DataTable("Orders"))
        result.Tables("Orders").Columns.Add(New DataColumn("ProductCode", GetType(System.String)))
        result.Tables("Orders").Columns.Add(New DataColumn("ProductDescription", GetType(System.String)))
        result.Tables("Orders").Columns.Add(New DataColumn("Qty", GetType(System.Int32)))
        result.Tables("Orders").Columns.Add(New DataColumn("ProductName", GetType(System.String)))
        result.Tables("Orders").Columns.Add(New DataColumn("Group", GetType(System.String)))
        result.Tables("Orders").Columns.Add(New DataColumn("GroupOrder", GetType(System.Int32)))
        result.Tables("Orders").Columns.Add(New DataColumn("Price", GetType(System.Int32)))
        result.Tables("Orders").Columns.Add(New DataColumn("Tax", GetType(System.Int32)))
        result.Tables("Orders").Columns.Add(New DataColumn("TaxRate", GetType(System.Double)))

        For Each preorder As Preorder In preorderList

            ' Lines with inactive products are left out of the table, and their item counts are
            ' not added to the total.
            If preorder.Product.IsActive Then

                Dim newRow As DataRow = result.Tables("Orders").NewRow()

                ' The price is looked up in the price list of the preorder's customer site, so the
                ' same product can show different resident prices per site.
                Dim price As ProductPrice = Globals.GlobalSettings.GetCustomerPrices(preorder.CustomerSiteID).Find(ProductPriceList.FindEnum.ByProductID, preorder.ProductID)

                Dim preorderTax As Long = 0
                Dim ItemCount As Integer = 0

                newRow("ProductCode") = preorder.ProductOrderCode
                newRow("ProductDescription") = preorder.Product.GetPhoneticDescription
                newRow("Qty") = preorder.Quantity
                newRow("ProductName") = preorder.Product.ShortDescription
                newRow("Group") = preorder.Product.Group.Name
                newRow("GroupOrder") = preorder.Product.Group.PrintPriority
                newRow("Price") = price.ResidentPrice
                ' The LineID filter limits the totals to this one line, giving its tax and item
                ' count.
                preorderList.GetTotals("LineID = " & preorder.LineID, 0, Nothing, preorderTax, ItemCount, 0)

                totalItemCount += ItemCount
                newRow("Tax") = preorderTax
                newRow("TaxRate") = preorder.Product.TaxRatePercent

                result.Tables("Orders").Rows.Add(newRow)
            End If
        Next

        Dim sb As StringBuilder = New StringBuilder()

        ' The count comes first so the kiosk can read it without deserializing the dataset.
        sb.Append(totalItemCount)
        sb.Append(";")
        sb.Append(SerializeBase64(result))

        Return sb.ToString()

    End Function

    ''' <summary>
    ''' Returns the full kiosk menu for the resident as a Base64 dataset. The cache is updated with
    ''' the fresh menu before it is read, so the read reflects the current menu for that resident.
    ''' </summary>
    Private Function ProcessGetMenuKiosk(ByVal sTokens() As String) As String

        Dim menu As ProductMenu = libLockdown.ProductMenuFactory.Create.KioskMenu()
        Dim recipient As FinancialEntity = FindEntity(sTokens(4))

        Me._ProductMenuCache.UpdateCachedMenuUsing(menu, recipient)

        Dim dsMenu As DataSet = Me._ProductMenuCache.GetMenuFor(recipient, CType(menu, KioskProductMenu)).CastToDataSet()

        Return SerializeBase64(dsMenu)
    End Function

    ''' <summary>
    ''' Same flow as ProcessGetMenuKiosk but for the reduced menu. It uses its own cache field so
    ''' the full and reduced menus are never mixed.
    ''' </summary>
    Private Function ProcessGetMenuKioskNew(ByVal sTokens() As String) As String

        Dim menu As ProductMenu = libLockdown.ProductMenuFactory.Create.KioskMenuReduced()
        Dim recipient As FinancialEntity = FindEntity(sTokens(4))

        Me._ReducedProductMenuCache.UpdateCachedMenuUsing(menu, recipient)

        Dim dsMenu As DataSet = Me._ReducedProductMenuCache.GetMenuFor(recipient, CType(menu, KioskProductMenu)).CastToDataSet()

        Return SerializeBase64(dsMenu)
    End Function

    ''' <summary>
    ''' Only sets the TriggerProductUpload option and always returns True; no upload happens in this
    ''' method.
    ''' </summary>
    Private Function ProcessTriggerProductUpload(ByVal sTokens() As String) As Boolean

        'set the options
        Globals.GlobalSettings.UserOptions.TriggerProductUpload = True

        Return True
    End Function

End Class
