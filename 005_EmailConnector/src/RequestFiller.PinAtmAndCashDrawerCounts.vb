' Serves tokenized requests for resident phone PINs, Edovo transaction export, ATM balances, debts
' and resident lists, kiosk deposit recording, and cash drawer count signals. The Process methods
' read their arguments from fixed positions in sTokens, usually starting at index 4, load records
' through list DBFind calls, and return a string, number, date or boolean. The two PIN methods
' first verify a resident password against the Lockdown web service and only then look the
' resident up by phone ID. Multi-row writes (Edovo confirmation and kiosk deposits) run inside a
' joined database transaction that is committed on success or rolled back on any exception.
' ProcessSendATMTransactions holds the shared _BlockBondUpdates flag for its whole run and refuses
' to start while the flag is already set.
Imports libLockdown.TFFileIOBase
Imports System.Security.Cryptography
Imports System.Text
Imports libLockdown
Imports clDatabase

Partial Public Class RequestFiller

    ''' <summary>
    ''' Reports what a PIN reset would do for the resident whose phone ID is token 4, after token 5
    ''' passes VerifyPinAccess. The reply is "&lt;numeric result code&gt;;&lt;PIN text&gt;", and the
    ''' PIN part stays "0" unless a birthday rule sets it.
    ''' </summary>
    Private Function ProcessGetUpdatedResidentPIN(ByVal sTokens() As String) As String

        Dim strReturn As String = "0"
        Dim result As GetUpdatedResidentPINResponse

        Try

            Dim strResidentPassword As String = sTokens(5)
            Dim service As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService()
            Dim vpaResponse = service.VerifyPinAccess(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Globals.GlobalSettings.UserOptions.CreditCardSiteCode,
                                                       strResidentPassword, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(modMisc.GetCreds()))
            ' Any non-success response skips the lookup entirely and yields Failure with PIN "0".
            If vpaResponse.ResponseCode = LockdownTransactionsWeb.ResponseCodeEnum.Success Then 'Success

                'Find resident by pre-pin number
                Dim feResidents As New FinancialEntityList
                ' Only the first matching resident is used if several share the phone ID.
                feResidents.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, sTokens(4))

                If feResidents.Count > 0 Then

                    Dim feResident As FinancialEntity = feResidents(0)
                    ' Whenever AssignRandomPIN is on, this branch or the next one is taken and
                    ' both give PasswordCanBeChanged, so no PIN is written in that case.
                    If Globals.GlobalSettings.UserOptions.AssignRandomPIN _
                         AndAlso (Globals.GlobalSettings.UserOptions.AssignRandomPIN _
                             AndAlso ((Not Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled _
                             AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled) _
                             OrElse (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled _
                             AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID))) Then
                        result = GetUpdatedResidentPINResponse.PasswordCanBeChanged
                    ElseIf Globals.GlobalSettings.UserOptions.AssignRandomPIN Then
                        result = GetUpdatedResidentPINResponse.PasswordCanBeChanged
                    ElseIf Globals.GlobalSettings.UserOptions.PhonePINSetBirthdateOnReset Then
                        ' Birthday 7 March gives "0307". The stored PhonePassword is the integer
                        ' 307, while the reply keeps the text "0307".
                        strReturn = feResident.Birthday.ToString("MMdd")
                        feResident.PhonePassword = CInt(strReturn)
                        feResident.DBUpdate()
                        result = GetUpdatedResidentPINResponse.PasswordChanged
                    ElseIf Globals.GlobalSettings.UserOptions.PhonePINSetRandomOnReset Then
                        result = GetUpdatedResidentPINResponse.PasswordCanBeChanged
                    ElseIf Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = Interfaces.TIGERTEXT Then
                        ' Two-digit month plus two-digit year: a birthday in March 1985 gives
                        ' "0385", stored as 385 and returned as "0385".
                        strReturn = String.Concat(feResident.Birthday.Month.ToString().PadLeft(2, "0"c), feResident.Birthday.ToString("yy")).ToString()
                        feResident.PhonePassword = CInt(strReturn)
                        feResident.DBUpdate()
                        result = GetUpdatedResidentPINResponse.PasswordChanged
                    Else
                        ' With no reset rule configured, the PIN is cleared to 0 and the result is
                        ' PasswordReset.
                        strReturn = "0"
                        feResident.PhonePassword = CInt(strReturn)
                        feResident.DBUpdate()
                        result = GetUpdatedResidentPINResponse.PasswordReset
                    End If

                Else
                    modMisc.EventLogEntry(GetType(RequestFiller), String.Format("Resident with residentID {0} not found.", sTokens(4)), EventLogType.Error)
                    result = GetUpdatedResidentPINResponse.Failure
                End If

            Else

                modMisc.EventLogEntry(GetType(RequestFiller), String.Format("Unable to verify user. Error code {0} for verify pin access. {1}.", vpaResponse.ResponseCode, vpaResponse.Message), EventLogType.Warning)
                result = GetUpdatedResidentPINResponse.Failure

            End If

        Catch ex As Exception
            modMisc.EventLogEntry(GetType(RequestFiller), "There was an error with resident pin change." & Environment.NewLine & ex.Message, EventLogType.Warning)
            result = GetUpdatedResidentPINResponse.Failure
        End Try

        ' CStr on the enum yields its underlying number, so a birthday reset replies with
        ' something like "<PasswordChanged code>;0307".
        Return String.Concat(CStr(result), ";", strReturn)

    End Function

    ''' <summary>
    ''' Sets the PIN of the resident whose phone ID is token 4 to the requested value in token 5,
    ''' after token 6 passes VerifyPinAccess. A requested value of 0 may be replaced by a generated
    ''' PIN. The reply is "&lt;result code&gt;;&lt;PIN&gt;", with "0" as the PIN unless a PIN was
    ''' stored.
    ''' </summary>
    Private Function ProcessUpdateResidentPIN(ByVal sTokens() As String) As String

        Dim strReturn As String = "0"
        Dim result As GetUpdatedResidentPINResponse

        Try

            Dim strResidentPassword As String = sTokens(6)
            Dim service As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService()
            Dim vpaResponse = service.VerifyPinAccess(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Globals.GlobalSettings.UserOptions.CreditCardSiteCode,
                                                       strResidentPassword, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(modMisc.GetCreds()))
            If vpaResponse.ResponseCode = LockdownTransactionsWeb.ResponseCodeEnum.Success Then 'Success

                'Find resident by pre-pin number
                Dim feResidents As New FinancialEntityList
                feResidents.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, sTokens(4))

                If feResidents.Count > 0 Then

                    Dim feResident As FinancialEntity = feResidents(0)
                    Dim iMinPIN As Integer = Globals.GlobalSettings.UserOptions.MinimumPasscode
                    Dim iPINLen As Integer = Globals.GlobalSettings.UserOptions.PasscodeLength
                    Dim iPINMax As Integer = modMisc.GetMaxValueForDigitLength(iPINLen)
                    Dim strPIN As String = sTokens(5)
                    Dim shouldUpdatePIN As Boolean = True
                    ' In this branch the request must be numeric and either 0 or within [iMinPIN,
                    ' iPINMax]. With iMinPIN 1000 and iPINMax 9999, "0500" (500) is rejected with
                    ' BadPassword, and "4321" is accepted.
                    If Globals.GlobalSettings.UserOptions.AssignRandomPIN _
                         AndAlso (Globals.GlobalSettings.UserOptions.AssignRandomPIN _
                             AndAlso ((Not Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled _
                             AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled) _
                             OrElse (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled _
                             AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID))) Then
                        ' Error checking
                        If IsNumeric(strPIN) AndAlso ((CDbl(strPIN) >= iMinPIN AndAlso CDbl(strPIN) <= iPINMax) OrElse CDbl(strPIN) = 0) Then
                            ' Zero asks for a generated PIN. New candidates are drawn until no
                            ' resident has that phone ID, because the PIN is also the key used to
                            ' find residents above.
                            If CDbl(strPIN) = 0 Then
                                Dim fe As New FinancialEntityList
                                Dim bIsUnique As Boolean = False
                                strPIN = CStr(GetSecureRandomNumber(iMinPIN, iPINMax))

                                ' The loop has no attempt limit and ends only when an unused value
                                ' is found.
                                While Not bIsUnique
                                    fe.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, strPIN)
                                    If fe.Count = 0 Then
                                        bIsUnique = True
                                    Else
                                        strPIN = CStr(GetSecureRandomNumber(iMinPIN, iPINMax))
                                    End If
                                End While
                            End If
                        Else
                            ' Skipping the update leaves strReturn at "0", so the reply is
                            ' "<BadPassword code>;0".
                            shouldUpdatePIN = False
                            result = GetUpdatedResidentPINResponse.BadPassword

                        End If
                    ElseIf Globals.GlobalSettings.UserOptions.AssignRandomPIN Then
                        ' No range or numeric check happens here. Non-numeric text makes CDbl
                        ' throw, and the Catch then reports Failure.
                        If CDbl(strPIN) = 0 Then
                            ' When random PINs are reserved for book reopening, a zero request
                            ' stores 0 instead of a generated PIN.
                            If Not Globals.GlobalSettings.UserOptions.AssignRandomPINOnlyOnBookReopen() Then
                                strPIN = CStr(GetSecureRandomNumber(iMinPIN, iPINMax))
                            Else
                                strPIN = CStr(0)
                            End If
                        End If

                    Else

                        ' Outside the random-PIN settings, a nonzero request is stored as given,
                        ' and a zero request is replaced only when PhonePINSetRandomOnReset is on.
                        If Globals.GlobalSettings.UserOptions.PhonePINSetRandomOnReset Then
                            If CDbl(strPIN) = 0 Then
                                strPIN = CStr(GetSecureRandomNumber(iMinPIN, iPINMax))
                            End If
                        End If

                    End If

                    ' CInt drops leading zeros in storage: a request of "0042" is saved as 42 but
                    ' echoed back as "0042".
                    If shouldUpdatePIN Then

                        feResident.PhonePassword = CInt(strPIN)
                        feResident.DBUpdate()
                        result = GetUpdatedResidentPINResponse.PasswordReset
                        strReturn = strPIN
                    End If

                Else
                    result = GetUpdatedResidentPINResponse.Failure
                End If

            Else

                result = GetUpdatedResidentPINResponse.Failure

            End If

        Catch ex As Exception
            modMisc.EventLogEntry(GetType(RequestFiller), "There was an error with resident pin update." & Environment.NewLine & ex.Message, EventLogType.Warning)
            result = GetUpdatedResidentPINResponse.Failure
        End Try

        Return String.Concat(CStr(result), ";", strReturn)

    End Function

    ''' <summary>
    ''' Returns a uniformly distributed integer from minValue up to but not including maxValue,
    ''' unless both are equal, in which case that value is returned. A min greater than max throws.
    ''' </summary>
    Private Shared Function GetSecureRandomNumber(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        If minValue > maxValue Then
            Throw New ArgumentOutOfRangeException("minValue")
        End If
        If minValue = maxValue Then
            Return minValue
        End If

        ' The subtraction is done in Long so that wide spans, such as Integer.MinValue to
        ' Integer.MaxValue, cannot overflow.
        Dim range As Long = CLng(maxValue) - minValue
        ' Rejection-sampling bound that removes modulo bias. For range 9000, 2^32 Mod 9000 = 5296,
        ' so limit = 4294961999 and the accepted values 0..4294961999 form exactly 477218 full
        ' cycles of 9000.
        Dim limit As UInteger = CUInt(UInteger.MaxValue - ((CLng(UInteger.MaxValue) + 1) Mod range))
        Dim bytes(3) As Byte
        Dim value As UInteger

        Using rng As New RNGCryptoServiceProvider()
            Do
                ' Four cryptographic random bytes become one UInt32, and the draw is repeated
                ' while it falls in the uneven tail above limit.
                rng.GetBytes(bytes)
                value = BitConverter.ToUInt32(bytes, 0)
            Loop While value > limit
        End Using

        ' value Mod range is below range, so the sum stays within Integer bounds and below
        ' maxValue.
        Return CInt(minValue + (value Mod range))
    End Function

    ''' <summary>
    ''' Returns whatever EdovoDebitInterface reports as unexported transactions, or an empty string
    ''' when that interface is disabled. The tokens are not read.
    ''' </summary>
    Private Function ProcessGetPendingEdovoTransactions(ByVal sTokens() As String) As String
        If Globals.GlobalSettings.UserOptions.EdovoDebitInterfaceEnabled Then
            Dim getCommand As New EdovoDebitInterface()
            Return getCommand.GetAllUnexportedTransactions()
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Marks each transaction ID from the pipe-separated token 4 as exported to Edovo by writing
    ''' one InterfaceTransactionDetail row per ID. The Boolean return values reach callers as the
    ''' text "True" or "False".
    ''' </summary>
    Private Function ProcessConfirmEdovoTransactions(ByVal sTokens() As String) As String

        Globals.GlobalSettings.Database.JoinTransaction()
        Try
            Dim transactionIDs as string() = sTokens(4).Split("|")
            For i as integer = 0 to transactionIDs.Length - 1
                ' Empty segments are skipped, so "12||15|" creates exactly two rows.
                If (Not String.IsNullOrEmpty(transactionIDs(i)))

                    Dim iTD As New InterfaceTransactionDetail
                    
                    iTD.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.EdovoDebitInterface
                    ' A non-integer ID throws here, and the rollback then discards every row
                    ' already written in this call.
                    iTD.TransactionID = CInt(transactionIDs(i))
                    ' Each detail row gets its own fresh hyphenated GUID as its interface
                    ' transaction ID.
                    iTD.InterfaceTransactionID = Guid.NewGuid().ToString("D")
                    iTD.DBNew()
                End If
            Next

            Globals.GlobalSettings.Database.CommitTransaction()
            Return True

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            modMisc.EventLogEntry(GetType(RequestFiller), "There was an error confirming transactions for Edovo." & Environment.NewLine & ex.Message, EventLogType.Warning)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sums the balances of the resident's accounts under up to two configured no-fee ATM funds.
    ''' Token 4 identifies the resident. A fund ID of 0 or less is skipped, and a missing fund is
    ''' only logged, so with neither fund the result is 0.
    ''' </summary>
    Private Function ProcessGetNoFeeDepositAmount(ByVal sTokens() As String) As Long

        Dim returnAmount As Long = 0

        Dim fe As FinancialEntity = FindEntity(sTokens(4))
        Dim accounts As New AccountList()

        Dim funds As New FinancialEntityList()


        If Globals.GlobalSettings.UserOptions.NoFeeATMFundID > 0 Then

            funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.NoFeeATMFundID)

            If funds.Count > 0 Then
                accounts.DBFind(True, AccountList.DBFindEnum.ResidentLDGRIDAndSubAccountType, funds(0).LedgerReference, fe.EntityID, True, Nothing)
            Else
                modMisc.EventLogEntry(GetType(RequestFiller), String.Format("Attempted to load No Fee Deposit Amount for residentID {0} but NoFeeATMFund with entityID {1} not found.", fe.ResidentIDString, Globals.GlobalSettings.UserOptions.NoFeeATMFundID), EventLogType.Warning)
            End If

        End If

        If Globals.GlobalSettings.UserOptions.NoFeeATMFundID2 > 0 Then

            funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.NoFeeATMFundID2)

            If funds.Count > 0 Then
                ' This second lookup passes False as its first argument, where the first fund's
                ' lookup passes True. The loop below sums every account the list holds after both
                ' lookups.
                accounts.DBFind(False, AccountList.DBFindEnum.ResidentLDGRIDAndSubAccountType, funds(0).LedgerReference, fe.EntityID, True, Nothing)
            Else
                modMisc.EventLogEntry(GetType(RequestFiller), String.Format("Attempted to load No Fee Deposit Amount for residentID {0} but NoFeeATMFund2 with entityID {1} not found.", fe.ResidentIDString, Globals.GlobalSettings.UserOptions.NoFeeATMFundID2), EventLogType.Warning)
            End If

        End If

        For Each account As Account In accounts
            returnAmount += account.Balance
        Next

        Return returnAmount

    End Function

    Private Function ProcessGetDebtTotal(ByVal sTokens() As String) As Long
        Dim fe As FinancialEntity = FindEntity(sTokens(4))
        Return fe.GetTotalDebt()
    End Function

    ''' <summary>
    ''' Totals the uncleared amounts of the resident's admit-kit sale transactions, for the first
    ''' and second kit separately when each is enabled with a sale entity ID above 0. Token 4 is the
    ''' entity ID. It returns 0 when ATMDisplayAdmitKitDebt is off.
    ''' </summary>
    Private Function ProcessGetHousingFeeTotal(ByVal sTokens() As String) As Long
        Dim lngTotal As Long = 0
        If Globals.GlobalSettings.UserOptions.ATMDisplayAdmitKitDebt Then
            If Globals.GlobalSettings.UserOptions.ATMDisplayAdmitKitDebt Then
                ' The non-short-circuit And evaluates both settings, and either being unset skips
                ' this kit.
                If Globals.GlobalSettings.UserOptions.AdmitKitEnabled And Globals.GlobalSettings.UserOptions.AdmitKitSaleEntityID > 0 Then
                    Dim txnList As New TransactionList()
                    txnList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, sTokens(4))
                    ' The filter keeps only transactions whose secondary entity is the kit sale
                    ' entity, for example "SecEntityID=57".
                    txnList.ActivateFilter("SecEntityID=" & Globals.GlobalSettings.UserOptions.AdmitKitSaleEntityID, "", DataViewRowState.CurrentRows)
                    For Each txn As Transaction In txnList
                        lngTotal += txn.UnclearedAmount
                    Next
                End If

                If Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled And Globals.GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID > 0 Then
                    Dim txnList2 As New TransactionList()
                    txnList2.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, sTokens(4))
                    txnList2.ActivateFilter("SecEntityID=" & Globals.GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID, "", DataViewRowState.CurrentRows)
                    For Each txn As Transaction In txnList2
                        lngTotal += txn.UnclearedAmount
                    Next
                End If
            End If
        End If

        Return lngTotal
    End Function

    ''' <summary>
    ''' Returns true while the resident from token 4 has at least one kiosk transaction that has not
    ''' yet been posted.
    ''' </summary>
    Private Function ProcessGetATMTransactionProcessing(ByVal sTokens() As String) As Boolean
        Dim fe As FinancialEntity = FindEntity(sTokens(4))
        Dim processingKTList As New KioskTransactionList()
        processingKTList.DBFind(True, KioskTransactionList.DBFindEnum.AllUnpostedByEntityID, fe.EntityID)

        Return processingKTList.Count > 0
    End Function

    ''' <summary>
    ''' Records one completed kiosk deposit from tokens 4 through 42, then links it to any bond
    ''' transactions whose GUIDs are listed in optional token 43. A deposit whose GUID (token 27)
    ''' already has a reversal is skipped but still returns True.
    ''' </summary>
    Private Function ProcessSendATMTransactions(ByVal sTokens() As String) As Boolean

        ' The guard runs before JoinTransaction, so a refused call leaves no transaction open to
        ' roll back.
        If _BlockBondUpdates Then
            Return False
        End If
        Dim result As Boolean
        Dim k As KioskTransaction
        Globals.GlobalSettings.Database.JoinTransaction()

        Try
            _BlockBondUpdates = True

            Dim txnList As New TransactionList()
            ' Looks for any transaction whose reversal reference is this deposit's GUID.
            txnList.DBFind(True, TransactionList.DBFindEnum.ReversalRefPK, sTokens(27))

            If txnList.Count > 0 Then
                'This transaction has already been reversed so we aren't going to process this
            Else


                k = New KioskTransaction
                k.Address = sTokens(32)
                k.Address2 = sTokens(33)
                k.Amount = ConvertToInteger(sTokens(6))
                k.CCAuthorization = sTokens(22)
                k.CCLocation = sTokens(23)
                k.CCTransactionID = sTokens(40)
                k.EntityID = ConvertToInteger(sTokens(25))
                k.FeeAmount = ConvertToInteger(sTokens(7))
                k.GiftCardNumber = sTokens(19)
                k.City = sTokens(34)
                k.Comment = sTokens(18)
                k.DatePosted = CDate(sTokens(16))
                k.Depositor = sTokens(17)
                k.DepositorFirstName = sTokens(30)
                k.DepositorLastName = sTokens(31)
                k.DepositorPhone = sTokens(39)
                k.GUID = sTokens(27)
                k.IsComplete = True
                k.IsExported = CBool(sTokens(28))
                k.IsPosted = False
                k.KioskCode = sTokens(26)
                k.LastExportError = sTokens(37)
                k.OtherFee = ConvertToInteger(sTokens(8))
                k.PhoneAccount = sTokens(29)
                k.PhoneProviderID = ConvertToInteger(sTokens(38))
                k.Qty1 = ConvertToInteger(sTokens(9))
                k.Qty10 = ConvertToInteger(sTokens(11))
                k.Qty100 = ConvertToInteger(sTokens(14))
                k.Qty20 = ConvertToInteger(sTokens(12))
                k.Qty5 = ConvertToInteger(sTokens(10))
                k.Qty50 = ConvertToInteger(sTokens(13))
                k.QtyCredit = ConvertToInteger(sTokens(15))
                k.ReceiptNumber = sTokens(4)
                k.State = sTokens(35)
                k.Type = CInt(sTokens(5))
                k.ZIP = sTokens(36)
                ' An empty or pre-1900 birth date is stored as 1 January 1900, so "12/31/1899"
                ' becomes 1/1/1900. A non-empty date that cannot be parsed throws and rolls back
                ' the deposit.
                k.DepositorDOB = If(sTokens(42) <> "" AndAlso Date.Parse(sTokens(42)) >= Date.Parse("01/01/1900"), Date.Parse(sTokens(42)), Date.Parse("01/01/1900"))
                k.DLNumber = CType(sTokens(41), String)

                ' The bond links below read k.KioskTransactionID, so they come after this write of
                ' the kiosk row.
                k.DBUpdate()
                'If there is a bond transaction associated track it.
                If sTokens.Length > 43 AndAlso Not String.IsNullOrWhiteSpace(sTokens(43)) Then
                    Dim guids = sTokens(43).Split("|")
                    If guids IsNot Nothing AndAlso guids.Length > 0 Then
                        For Each sGuid In guids
                            Dim txnLst As New TransactionList()
                            ' Hyphens are stripped from each GUID before the bond lookup.
                            txnLst.DBFind(True, TransactionList.DBFindEnum.BondsByGuid, sGuid.Replace("-", ""))
                            If txnLst IsNot Nothing Then
                                For Each txn In txnLst
                                    ' A bond is linked only when its primary entity matches the
                                    ' depositing entity from token 25.
                                    If ConvertToInteger(sTokens(25)) = txn.PrimaryEntityID Then
                                        Dim ktbr As New KioskTransactionBondRelationship
                                        ktbr.KioskTransactionID = k.KioskTransactionID
                                        ktbr.BondTransactionID = txn.TransactionID
                                        ktbr.DBUpdate()
                                    End If
                                Next

                            End If
                        Next
                    End If
                End If
            End If


            ' The commit covers the kiosk row and all bond links together. It also runs on the
            ' already-reversed path, where nothing was written.
            Globals.GlobalSettings.Database.CommitTransaction()
            Return True
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            result = False
            modMisc.EventLogEntry(GetType(RequestFiller), ex.ToString(), EventLogType.Warning)
        Finally
            ' The flag is cleared on success and on failure, so later calls are not blocked
            ' permanently.
            _BlockBondUpdates = False
        End Try

        ' Reached only after an exception, so this returns False.
        Return result

    End Function

    ''' <summary>
    ''' Lists resident entity IDs as Base64 text. Closed accounts are included when token 4 converts
    ''' to True, and residents carrying the ATM flag restriction are included when token 5 converts
    ''' to True and a restriction ID above 0 is configured.
    ''' </summary>
    Private Function ProcessGetClosedAccountIDs(ByVal sTokens() As String) As String

        'Return a list of closed residents
        Dim ids As New List(Of String)

        Dim funds As New FinancialEntityList()

        ' The token string is converted to Boolean implicitly, so it must read "True" or "False"
        ' or be numeric, otherwise a cast exception escapes this method.
        If sTokens(4) Then
            funds.DBFind(False, FinancialEntityList.DBFindEnum.IsClosedAccount, 0)
        End If

        If sTokens(5) Then
            If Globals.GlobalSettings.UserOptions.ATMFlagRestrictionID > 0 Then
                funds.DBFind(False, FinancialEntityList.DBFindEnum.WithRestrictionIDManAssigned, Globals.GlobalSettings.UserOptions.ATMFlagRestrictionID)
            End If
        End If

        For Each fe as FinancialEntity in funds
            ids.Add(fe.EntityID)

        Next


        Return SerializeBase64(ids)

    End Function

    ''' <summary>
    ''' Searches ATM residents and returns Base64 text of entries
    ''' "{EntityID,PrivilegeLevel,TRUE|FALSE,GUIDRef}" joined by "|", for example
    ''' "{12,3,FALSE,&lt;guid&gt;}|{15,1,TRUE,&lt;guid&gt;}". The flag is TRUE when the resident
    ''' carries the ATM restriction.
    ''' </summary>
    Private Function ProcessATMResidentSearch(ByVal sTokens() As String) As String
        Dim newFEL As New FinancialEntityList()
        Dim newClosedFEL As New FinancialEntityList()

        ' Token 6 is in cents and is divided by 100 before the search, so "2500" becomes 25.
        newFEL.DBFindATMResidents(False, CBool(sTokens(4)), CBool(sTokens(5)), CDbl(sTokens(6)) / 100, sTokens(7), sTokens(8), sTokens(9))

        ' When token 5 is false or no restriction is configured, newClosedFEL is never loaded, and
        ' every entry gets FALSE.
        If CBool(sTokens(5)) Then
            If Globals.GlobalSettings.UserOptions.ATMFlagRestrictionID > 0 Then
                newClosedFEL.DBFind(False, FinancialEntityList.DBFindEnum.WithRestrictionIDManAssigned, Globals.GlobalSettings.UserOptions.ATMFlagRestrictionID)
            End If
        End If

        Dim ids As New Text.StringBuilder
        For Each fe As FinancialEntity In newFEL
            ids.Append("{")
            ids.Append(fe.EntityID)
            ids.Append(",")
            ids.Append(fe.PrivilegeLevel)
            ids.Append(",")

            ' Filtering the restriction list to this one EntityID gives a per-resident membership
            ' test without another database query.
            newClosedFEL.ActivateFilter("EntityID = " + CStr(fe.EntityID), "", DataViewRowState.CurrentRows)
            If newClosedFEL.Count > 0 Then
                ids.Append("TRUE")
            Else
                ids.Append("FALSE")
            End If
            ids.Append(",")
            ids.Append(fe.GUIDRef.ToString)
            ids.Append("}|")
        Next

        ' this code removes the last separator
        If ids.Length > 0 Then
            ' Drops the trailing "|" left after the last entry.
            ids.Remove(ids.Length - 1, 1)
        End If

        Return SerializeBase64(ids.ToString)
    End Function

    ''' <summary>
    ''' Counts not-yet-posted kiosk transactions, using token 4 as the lookup value.
    ''' </summary>
    Private Function ProcessPendingTransactionCount(ByVal sTokens() As String) As Integer

        Dim pendingTransactionKTList As New KioskTransactionList()
        pendingTransactionKTList.DBFind(True, KioskTransactionList.DBFindEnum.NotPosted, sTokens(4))

        Return pendingTransactionKTList.Count

    End Function

    ''' <summary>
    ''' Returns the pending count-request date for the cash drawer tied to the ATM code in token 4.
    ''' Unknown codes return the default Date, 1 January 0001.
    ''' </summary>
    Private Function ProcessGetCashDrawerCountRequest(ByVal sTokens() As String) As Date
        Dim ctRequestDate As New Date

        Dim cashDrawerList As New CashDrawerList()
        ' Only the first drawer found for the ATM code is used, here and in the three methods
        ' below.
        cashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByATMCode, sTokens(4))

        If cashDrawerList.Count > 0 Then
            ctRequestDate = Globals.GlobalSettings.UserOptions.CashdrawerCountRequest(CInt(cashDrawerList(0).CashDrawerID))
        End If
        Return ctRequestDate
    End Function

    Private Function ProcessSetCashDrawerCountRequest(ByVal sTokens() As String) As Boolean
        Dim result As Boolean = False

        Dim cashDrawerList As New CashDrawerList()
        cashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByATMCode, sTokens(4))

        If cashDrawerList.Count > 0 Then
            ' Token 5 is parsed as the request date and token 6 as an integer. A parse failure
            ' throws to the caller, because this method has no Catch.
            Globals.GlobalSettings.UserOptions.SetCashDrawerCountRequest(CInt(cashDrawerList(0).CashDrawerID), CDate(sTokens(5)), CInt(sTokens(6)))
            result = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns the stored count response for the ATM's drawer (token 4), or 0 when no drawer
    ''' matches.
    ''' </summary>
    Private Function ProcessGetCashDrawerCountResponse(ByVal sTokens() As String) As Integer
        Dim iCountResponse As Integer

        Dim cashDrawerList As New CashDrawerList()
        cashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByATMCode, sTokens(4))

        If cashDrawerList.Count > 0 Then
            iCountResponse = Globals.GlobalSettings.UserOptions.GetCashDrawerCountResponse(CInt(cashDrawerList(0).CashDrawerID))
        End If
        Return iCountResponse
    End Function

    Private Function ProcessSetCashDrawerCountResponse(ByVal sTokens() As String) As Boolean
        Dim result As Boolean = False

        Dim cashDrawerList As New CashDrawerList()
        cashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByATMCode, sTokens(4))

        If cashDrawerList.Count > 0 Then
            ' Stores token 5 as the drawer's count response, and returns True only when a drawer
            ' exists for the ATM code.
            Globals.GlobalSettings.UserOptions.CashdrawerCountResponse(CInt(cashDrawerList(0).CashDrawerID)) = sTokens(5)
            result = True
        End If

        Return result
    End Function

End Class
