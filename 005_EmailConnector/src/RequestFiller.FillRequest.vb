' Turns one semicolon-delimited request string into one reply string by dispatching on its fourth
' field to a Process method of the same class. FillRequest splits the request and lets
' BuildCommandPrefix start the reply from the fields. It then appends whatever text the matching
' handler returns. A request with fewer than four fields gets a fixed error reply. An unknown
' command, or any exception from the prefix builder or a handler, is caught and turned into a
' reply that starts with BuildErrorPrefix instead. Handlers receive the whole token array, so they
' read their own arguments by position after the command name.
Partial Public Class RequestFiller

    ''' <summary>
    ''' On every path that returns, the result is built with the &amp; operator or from a literal.
    ''' It is therefore a String even when the prefix builder or a handler returns Nothing, because
    ''' &amp; treats Nothing as empty text.
    ''' </summary>
    Public Function FillRequest(Request As String) As String
        Dim returnCmd = ""
        ' Splitting on ';' keeps empty fields, so positions never shift; for example "a;;c;PING"
        ' still has the command at index 3. An empty request yields a single empty token. The
        ' split sits outside the Try, so a Nothing request raises its exception to the caller
        ' instead of becoming an error reply.
        Dim tokens As String() = Request.Split(";")

        Try
            ' Index 3 holds the command, so at least four tokens are required. For example,
            ' "a;b;c;PING" has Length 4 and command "PING", while "a;b;PING" has Length 3 and
            ' takes the Else reply. Fields after index 3 are left for the handlers to read.
            If tokens.Length > 3 Then
                ' The prefix is built before dispatch, so a successful reply is this prefix with
                ' the handler output appended directly after it, with no separator added here. If
                ' anything later throws, the catch path overwrites this text.
                returnCmd = BuildCommandPrefix(tokens)

                Dim commandName As String = tokens(3)

                ' Each label must equal the whole field, compared under the project's Option
                ' Compare setting. Nothing is trimmed, so a command with a trailing space falls
                ' through to Case Else. The first matching label wins.
                Select Case commandName
                    Case Is = "GETTODAYSACCESS"
                        returnCmd &= ProcessGetTodaysAccess(tokens)
                    Case Is = "VERIFYRESIDENT"
                        returnCmd &= ProcessVerifyResident(tokens)
                    Case Is = "LOGINREQUEST"
                        returnCmd &= ProcessLoginRequest(tokens)
                    Case Is = "CREATEPASSWORD"
                        returnCmd &= ProcessCreatePassword(tokens)
                    Case Is = "CREATEPASSWORDSECURE"
                        returnCmd &= ProcessCreatePasswordSecure(tokens)
                    Case Is = "ORDERITEM"
                        returnCmd &= ProcessOrderItem(tokens)
                    Case Is = "ORDERITEMKIOSK"
                        returnCmd &= ProcessOrderItemKiosk(tokens)
                    Case Is = "DELETEITEM"
                        returnCmd &= ProcessDeleteItem(tokens)
                    Case Is = "GETORDEREXISTS"
                        returnCmd &= ProcessGetOrderExists(tokens)
                    Case Is = "GETPHONETIMEFEEKIOSK"
                        returnCmd &= ProcessGetPhoneTimeFeeKiosk(tokens)
                    Case Is = "GETRESIDENTGUID"
                        returnCmd &= ProcessGetResidentGuid(tokens)
                    Case Is = "CHARGERESIDENTCARD"
                        returnCmd &= ProcessChargeResidentCard(tokens)
                    Case Is = "GETREGISTRYSETTING"
                        returnCmd &= ProcessGetRegistrySetting(tokens)
                    Case Is = "GETSPENDABLEBALANCE"
                        returnCmd &= ProcessGetSpendableBalance(tokens)
                    Case Is = "GETSPENDABLEPHONEBALANCE"
                        returnCmd &= ProcessGetSpendablePhoneBalance(tokens)
                    Case Is = "GETACTUALBALANCE"
                        returnCmd &= ProcessGetActualBalance(tokens)
                    Case Is = "GETCURRENTORDER"
                        returnCmd &= ProcessGetCurrentOrder(tokens)
                    Case Is = "GETCURRENTORDERKIOSK"
                        returnCmd &= ProcessGetCurrentOrderKiosk(tokens)
                    Case Is = "GETMENU"
                        returnCmd &= ProcessGetMenu(tokens)
                    Case Is = "GETMENUKIOSK"
                        returnCmd &= ProcessGetMenuKiosk(tokens)
                    Case Is = "GETMENUKIOSKNEW"
                        returnCmd &= ProcessGetMenuKioskNew(tokens)
                    Case Is = "TRIGGERPRODUCTUPLOAD"
                        returnCmd &= ProcessTriggerProductUpload(tokens)
                    Case Is = "GETRESTRICTEDITEMS"
                        returnCmd &= ProcessGetRestrictedItems(tokens)
                    Case Is = "GETDEBT"
                        returnCmd &= ProcessGetDebt(tokens)
                    Case Is = "GETTRANSACTIONS"
                        returnCmd &= ProcessGetTransactions(tokens)
                    Case Is = "GETTRANSACTIONSONLYBONDS"
                        ' This shares the GETTRANSACTIONS handler and passes True as a second
                        ' argument. The plain GETTRANSACTIONS case calls the same name with the
                        ' tokens alone.
                        returnCmd &= ProcessGetTransactions(tokens, True)

                    Case Is = "GETTRANSACTIONSKIOSK"
                        returnCmd &= ProcessGetTransactionsKiosk(tokens)
                    Case Is = "LOGCALL"
                        returnCmd &= ProcessLogCall(tokens)
                    Case Is = "GETVERSION"
                        returnCmd &= ProcessGetVersion(tokens)
                    Case Is = "ORDERPHONETIME"
                        returnCmd &= ProcessOrderPhoneTime(tokens)
                    Case Is = "ORDERPHONETIMEKIOSK"
                        returnCmd &= ProcessOrderPhoneTimeKiosk(tokens)
                    Case Is = "ORDERPHONETIMEEXTERNAL"
                        returnCmd &= ProcessOrderPhoneTimeExternal(tokens)
                    Case Is = "EMAILBILL"
                        returnCmd &= ProcessEmailBill(tokens)
                    Case Is = "GETBONDTOTAL"
                        returnCmd &= ProcessBondTotal(tokens)
                    Case Is = "PAYRESIDENTBONDS"
                        returnCmd &= ProcessResidentBonds(tokens)
                    Case Is = "GTLVACIPHONEDEBITALLOWED"
                        returnCmd &= ProcessGTLVACIPurchaseAllowed(tokens)
                    Case Is = "DEBITTIMEMAXIMUMREACHED"
                        returnCmd &= ProcessDebitTimeMaxReached(tokens)
                    Case Is = "LOADCARD"
                        returnCmd &= ProcessLoadCard(tokens)
                    Case Is = "CONFIRMLOADCARD"
                        returnCmd &= ProcessConfirmLoadCard(tokens)
                    Case Is = "PHONEORDERINGENABLED"
                        returnCmd &= ProcessPhoneOrderingEnabled(tokens)
                    Case Is = "KIOSKORDERINGENABLED"
                        returnCmd &= ProcessKioskOrderingEnabled(tokens)
                    Case Is = "GOLDPASSBILL"
                        returnCmd &= ProcessGoldPassBill(tokens)
                    Case Is = "GOLDPASSREFUND"
                        returnCmd &= ProcessGoldPassRefund(tokens)
                    Case Is = "GETALLACTIVERESIDENTBALANCESFORMAT"
                        returnCmd &= ProcessGetAllActiveResidentBalances(tokens)
                    Case Is = "KEEFEREALTIMEBILL"
                        returnCmd &= ProcessCalrevelRealTimeBill(tokens)
                    Case Is = "GETKEEFEREALTIMETRANSACTIONSUCCESS"
                        returnCmd &= ProcessGetCalrevelRealTimeSuccess(tokens)
                    Case Is = "GETPOSTINGBYGUID"
                        returnCmd &= ProcessGetPostingByGUID(tokens)
                    Case Is = "GETPOSTINGSBYGUIDLIST"
                        returnCmd &= ProcessGetPostingsByGUIDList(tokens)
                    Case Is = "GETPOSTINGSBYINVOICENUMBER"
                        returnCmd &= ProcessGetPostingsByInvoiceNumber(tokens)
                    Case Is = "VERIFYOFFICERUSERCODE"
                        returnCmd &= ProcessVerifyOfficerUserCode(tokens)
                    Case Is = "GETKIOSKORDERFORVERIFICATION"
                        returnCmd &= ProcessGetKioskOrderForVerification(tokens)
                    Case Is = "GETLOCKDOWNORDERSNEEDINGVERIFICATION"
                        returnCmd &= ProcessGetLockdownOrdersNeedingVerification(tokens)
                    Case Is = "CREATECREDITSFORORDERVERIFICATION"
                        returnCmd &= ProcessCreateCreditsForOrderVerification(tokens)
                    Case Is = "SIPTRANSFERSETTINGS"
                        returnCmd &= ProcessSipTransferSettings(tokens)
                    Case Is = "GETBASICINMATEINFORMATION"
                        returnCmd &= ProcessBasicInmateInformation(tokens)
                    Case Is = "CHECKEMAILBILL"
                        returnCmd &= ProcessGetEmailBill(tokens)
                    Case Is = "RESETCALBEMEXPIN"
                        returnCmd &= ProcessResetCalbemexPIN(tokens)
                    Case Is = "GETFEEAMOUNT"
                        returnCmd &= ProcessGetFeeAmount(tokens)
                    Case Is = "CHECKINDIGENTEMAILS"
                        returnCmd &= ProcessCheckIndigentEmails(tokens)
                    Case Is = "GETFACILITYRESTRICTIONS"
                        returnCmd &= ProcessGetFacilityRestrictions(tokens)
                    Case Is = "CHECKEMAILRESTRICTIONS"
                        returnCmd &= ProcessCheckEmailRestrictions(tokens)
                    Case Is = "SENDINDIGENTCHOICE"
                        returnCmd &= ProcessSendIndigentChoice(tokens)
                    Case Is = "LOGINREQUESTNEW"
                        returnCmd &= ProcessLoginRequestNew(tokens)
                    ' From here the labels drop the "Is =" form. "Case "X"" and "Case Is = "X""
                    ' match in exactly the same way.
                    Case "GETTRANSACTIONSCOMMISSARYKIOSK"
                        returnCmd &= ProcessGetTransactionsCommissaryKiosk(tokens)
                    Case "GETBALANCESCOMMISSARYKIOSK"
                        returnCmd &= ProcessGetBalancesCommissaryKiosk(tokens)
                    Case "GETRESTRICTIONSCOMMISSARYKIOSK"
                        returnCmd &= ProcessGetRestrictionsCommissaryKiosk(tokens)
                    Case "GETDEBTSCOMMISSARYKIOSK"
                        returnCmd &= ProcessGetDebtsCommissaryKiosk(tokens)
                    Case "GETFACILITYFUNDS"
                        returnCmd &= ProcessGetFacilityFunds(tokens)
                    Case "FUNDWORKFLOWBILL"
                        returnCmd &= ProcessWorkflowBill(tokens)
                    Case "TRIGGERRESIDENTXMLUPLOAD"
                        returnCmd &= ProcessTriggerResidentXMLUpload(tokens)
                    Case "GETVENDLOCATION"
                        returnCmd &= ProcessGetVendLocation(tokens)
                    Case "VENDPRODUCT"
                        returnCmd &= ProcessVendProduct(tokens)
                    Case "VENDCOMPLETE"
                        returnCmd &= ProcessVendComplete(tokens)
                    Case "GETPENDINGEDOVOTRANSACTIONS"
                        returnCmd &= ProcessGetPendingEdovoTransactions(tokens)
                    Case "CONFIRMEDOVOTRANSACTIONS"
                        returnCmd &= ProcessConfirmEdovoTransactions(tokens)
                    Case "GETNOFEEDEPOSITAMOUNT"
                        returnCmd &= ProcessGetNoFeeDepositAmount(tokens)
                    Case "GETDEBTTOTAL"
                        returnCmd &= ProcessGetDebtTotal(tokens)
                    Case "GETHOUSINGFEETOTAL"
                        returnCmd &= ProcessGetHousingFeeTotal(tokens)
                    Case "SENDATMTRANSACTIONS"
                        returnCmd &= ProcessSendATMTransactions(tokens)
                    Case "GETATMTRANSACTIONPROCESSING"
                        returnCmd &= ProcessGetATMTransactionProcessing(tokens)
                    Case "GETCLOSEDACCOUNTIDS"
                        returnCmd &= ProcessGetClosedAccountIDs(tokens)
                    Case "PENDINGTRANSACTIONCOUNT"
                        returnCmd &= ProcessPendingTransactionCount(tokens)
                    Case "GETCASHDRAWERCOUNTREQUEST"
                        returnCmd &= ProcessGetCashDrawerCountRequest(tokens)
                    Case "SETCASHDRAWERCOUNTREQUEST"
                        returnCmd &= ProcessSetCashDrawerCountRequest(tokens)
                    Case "GETCASHDRAWERCOUNTRESPONSE"
                        returnCmd &= ProcessGetCashDrawerCountResponse(tokens)
                    Case "SETCASHDRAWERCOUNTRESPONSE"
                        returnCmd &= ProcessSetCashDrawerCountResponse(tokens)
                    Case "UNCOUNTEDCASHTRANSACTIONS"
                        returnCmd &= ProcessUncountedCashTransactions(tokens)
                    Case "LOADDRAWERCOUNTTRANSACTIONS"
                        returnCmd &= ProcessLoadDrawerCountTransactions(tokens)
                    Case "GETLOCKDOWNUSER"
                        returnCmd &= ProcessGetLockdownuser(tokens)
                    Case "GETRESIDENTPRIVILEGELEVELS"
                        returnCmd &= ProcessGetResidentPrivilegeLevels(tokens)
                    Case "GETENTITIESBELOWMAX"
                        returnCmd &= ProcessGetEntitiesBelowMax(tokens)
                    Case "PING"
                        ' No handler is called here. The Boolean True is converted by & to its
                        ' text "True", so a ping reply is the command prefix followed by True.
                        returnCmd &= True
                    Case "GETFLAGGEDRESIDENTS"
                        returnCmd &= ProcessGetFlaggedResidents(tokens)
                    Case "GETRESIDENTPINOPTIONS"
                        returnCmd &= ProcessGetResidentPinOptions(tokens)
                    Case "ATMRESIDENTSEARCH"
                        returnCmd &= ProcessATMResidentSearch(tokens)
                    Case "REMOTEBOOKINGDEPOSIT"
                        returnCmd &= ProccessRemoteBookingDeposit(tokens)
                    Case "GETACCEPTORSETTINGS"
                        returnCmd &= ProcessGetAcceptorSettings(tokens)
                    Case "EMAILCONNECTORCHECK"
                        returnCmd &= ProcessEmailConnectorCheck(tokens)
                    Case "VALIDATERESIDENT"
                        returnCmd &= ProcessValidateResident(tokens)
                    Case "ISVISITORAPPROVED"
                        returnCmd &= ProcessIsVisitorApproved(tokens)
                    Case "GETUPDATEDRESIDENTPIN"
                        returnCmd &= ProcessGetUpdatedResidentPIN(tokens)
                    Case "UPDATERESIDENTPIN"
                        returnCmd &= ProcessUpdateResidentPIN(tokens)

                    Case Else :
                        ' The unknown-command case throws instead of returning text. That sends it
                        ' through the same catch path as handler failures, so its reply also
                        ' carries the error prefix and the exception text.
                        Throw New Exception("Unknown request command")
                End Select
            Else
                ' This reply carries neither the command prefix nor the error prefix, unlike the
                ' catch path. Callers can therefore receive failure text in two different shapes.
                returnCmd = "ERROR;" & "Command did not have enough parameters"
            End If
        Catch ex As Exception
            ' Assigning here replaces the reply instead of appending to it, so the command prefix
            ' and any partial handler output are dropped. Exception.ToString includes the
            ' exception type, message and stack trace. The reply can therefore span several lines
            ' and may itself contain semicolons.
            returnCmd = "Exception: " & ex.ToString()
            ' Nothing in the Else branch can throw, so the catch is reached only after the length
            ' check has passed. BuildErrorPrefix therefore always receives at least four tokens.
            ' An exception thrown by BuildErrorPrefix itself is not caught and leaves the method.
            returnCmd = BuildErrorPrefix(tokens) & returnCmd
        End Try

        ' This is the single exit point. The success reply, the short-request error and the
        ' exception reply all leave through this one return.
        Return returnCmd

    End Function
End Class
