' Sends one queued financial interface entry to the outside system or export file that its Type
' selects, then records the attempt and decides whether the entry is finished. ProcessTransaction
' may throttle by clock minute, then locks objLock, re-reads the entry so that completed ones are
' skipped, inserts a FinancialInterfaceDetail attempt row, and loads the transaction with its
' primary and secondary entities. One Select Case branch per type turns the remote or file outcome
' into a ReturnCases value in rc and usually a text in t.Response, and many phone-time branches
' queue a follow-on upload through CreateTFUpload. A closing block combines rc, Attempts and
' AllowRetries into IsComplete, saves both rows unless a branch cleared go, and voids the
' transaction after an overage once the entry has closed.
Imports System.IO
Imports System.Text
Imports System.Xml

Partial Public Class FinancialInterface
    Inherits TableBase


    ''' <summary>
    ''' Runs one delivery attempt for this entry and returns nothing; the outcome is kept in
    ''' IsComplete, in the attempt row t and in whatever remote call or file the chosen branch
    ''' produces. AllowRetries False closes the entry after this attempt whatever the result.
    ''' BypassThrottle True skips the minute check, so the post happens on this call. An exception
    ''' raised outside a branch's Try block leaves the method before both final saves, so the
    ''' attempt row keeps only what DBNew stored.
    ''' </summary>
    Public Sub ProcessTransaction(AllowRetries As Boolean, Optional BypassThrottle As Boolean = False)
        ' t is the attempt record for this run. It is inserted before dispatch, so the attempt
        ' exists even when a later step throws. Branches fill Response, the closing Select fills
        ' Success, and t.DBUpdate writes both only while go is still True.
        Dim t As New FinancialInterfaceDetail
        ' rc starts as Error. A branch that never assigns it, a branch whose remote result matches
        ' none of its tests, and a Type with no Case below all finish as a failed attempt that
        ' counts toward the retry limit in the closing Select.
        Dim rc As ReturnCases = ReturnCases.Error

        ' Age of the entry in minutes, from DateCreated to DateNow. An entry created 90 seconds
        ' ago gives 1.5, which is under the 2-minute grace period, so it posts on any call. At 2.0
        ' or more the throttle below applies.
        Dim temMinutes As Double = DateNow.Subtract(Me.DateCreated).TotalMinutes
        Dim doPost As Boolean = True

        'The bypass throttle causes it not to do this check
        'If the interface was created more than 2 minutes ago then only post it every X minutes
        If BypassThrottle = False AndAlso temMinutes >= 2 Then
            ' Throttle for older entries: a post happens only when the current clock minute is a
            ' multiple of FinancialInterfacesMinuteMod. With a setting of 5, calls at minutes 10
            ' and 35 leave remainder 0 and post, while a call at minute 12 leaves 2 and skips.
            ' Integer Mod by 0 raises DivideByZeroException, so the setting must be at least 1
            ' whenever this check runs.
            Dim remain As Integer = DateNow.Minute Mod Globals.GlobalSettings.UserOptions.FinancialInterfacesMinuteMod
            doPost = (remain = 0)
        End If

        ' When the throttle says no, the method returns without touching the database. No attempt
        ' row is written and Attempts is unchanged, so skipped calls leave no trace and do not
        ' count toward retries.
        If doPost Then

            ' Everything from the completion check through the final saves and the void runs under
            ' objLock, so callers that share that lock process entries one at a time. This also
            ' keeps apart the read-then-write updates of shared settings such as
            ' BRISANEXCanteenLastSale and the last-error-email stamps that several branches use.
            SyncLock objLock
                'Go ahead and throttle 

                Dim go As Boolean = True
                ' overage is set only by the CSGDebitTimePurchase branch and is read once, after
                ' the saves, to decide on the void. go is cleared only by the balance-threshold
                ' refund path of the GTLICMPinDebitTime branch and stops the final saves.
                Dim overage As Boolean = False

                Dim fil As New FinancialInterfaceList
                ' The entry is reloaded by its own ID instead of trusting the in-memory
                ' IsComplete, so an entry that another run completed since this object was loaded
                ' is skipped. The fresh copy is only consulted here; all later reads and updates
                ' go through Me.
                fil.DBFind(True, FinancialInterfaceList.DBFindEnum.ByID, Me.FinancialInterfacesID)

                ' A missing row (Count 0) or a row already complete ends the call here, with no
                ' attempt row written and nothing saved.
                If fil.Count > 0 AndAlso fil(0).IsComplete = False Then
                    ' The attempt row is inserted with only its time and parent ID. Response and
                    ' Success are written later by t.DBUpdate, and only when go is still True at
                    ' the end.
                    t.AttemptDate = DateTime.Now
                    t.FinancialInterfaceID = Me.FinancialInterfacesID
                    t.DBNew()

                    ' These locals are shared by the branches below. trans, detail, primaryEntity
                    ' and secEntity stay Nothing when the entry has no TransactionID, and
                    ' secEntity also stays Nothing when the transaction has no secondary entity,
                    ' so branches that read them need a transaction carrying those entities.
                    ' entList is queried again by the deposit fee branches.
                    Dim tranList As New TransactionList
                    Dim trans As Transaction
                    Dim detail As TransactionDetail
                    Dim entList As New FinancialEntityList
                    Dim primaryEntity As FinancialEntity
                    Dim secEntity As FinancialEntity
                    Dim secEntityList As New FinancialEntityList

                    ' TransactionID is used as a Boolean: any nonzero ID loads the transaction,
                    ' while 0 skips this whole block and leaves trans as Nothing. Several refund
                    ' branches below test for 0 themselves and store the ID that their remote call
                    ' produces.
                    If Me.TransactionID Then

                        ' Details are loaded into the list before the first item is taken, so
                        ' detail below is that transaction's loaded TransactionDetail. The
                        ' branches that subtract BankingFee or TaxAmount, and the invoice
                        ' reference branches, depend on it.
                        tranList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me.TransactionID)
                        tranList.LoadDetailList()

                        ' Count is used as a Boolean, so zero rows reaches the Throw. That Throw
                        ' and the two below sit outside every Try, so the exception leaves
                        ' ProcessTransaction before both final saves and the entry stays open for
                        ' the next run.
                        If tranList.Count Then
                            trans = tranList(0)
                            ' Me.Transaction is set so that the confirmation branches can read
                            ' GUIDReference through it when building their not-found messages.
                            Me.Transaction = trans
                            detail = tranList(0).Detail

                            ' The primary entity is required whenever a transaction exists; if it
                            ' cannot be found, the method throws before dispatch, just as it does
                            ' for a missing transaction.
                            entList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, trans.PrimaryEntityID)
                            If entList.Count Then

                                primaryEntity = entList(0)

                                ' The secondary entity is loaded only when SecEntityID is nonzero.
                                ' A transaction with no secondary entity leaves secEntity Nothing,
                                ' while a nonzero ID that matches no row throws out of the method.
                                If trans.SecEntityID Then
                                    secEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, trans.SecEntityID)

                                    If secEntityList.Count Then
                                        secEntity = secEntityList(0)
                                    Else
                                        Throw New Exception("Could not load SecEntity for transaction " & trans.TransactionID)
                                    End If
                                End If

                            Else
                                Throw New Exception("Could not load primary entity for transaction " & trans.TransactionID)
                            End If
                        Else
                            Throw New Exception("Could not load transaction with ID " & Me.TransactionID)
                        End If

                    End If


                    ' One branch per interface type. Each branch sets rc and usually t.Response.
                    ' Most wrap their work in Try, so an exception becomes an Error result.
                    ' Several branches have no Try, among them the CysariaDebitTime, DRABEVOPin,
                    ' GTLVACI, GTLICMPin, Infinity and inmate create branches and the bill
                    ' confirmation branches, and their exceptions leave the method without the
                    ' final saves.
                    Select Case Me.Type
                        ' Both CytaToCommissary types post one order as XML to CytaToOrderEndpoint
                        ' over HTTP. The credit type negates the amount and reports the order
                        ' under the secondary entity's resident ID, while the purchase type uses
                        ' the primary entity's.
                        Case FinancialInterfaceTypes.CytaToCommissaryPurchase, FinancialInterfaceTypes.CytaToCommissaryCredit
                            Try
                                ' WebClient.UploadData sends the bytes with the POST method and
                                ' returns the raw response body. A transport failure or an HTTP
                                ' error status raises a WebException, which the Catch below turns
                                ' into an Error result.
                                Dim w As New System.Net.WebClient()
                                Dim xmlSb As New StringBuilder
                                Dim doc As New Xml.XmlDocument
                                Dim restrictions As New RestrictionAssignmentList

                                Dim itemCount As Integer = 0
                                Dim IsIndigent As String = "N"
                                Dim InmateOrderId As Integer = 0
                                Dim InmatePermId As String = String.Empty
                                ' WriteAmount is in cents: 12345 divides to 123.45, and
                                ' FormatCurrency rounds that to two places without digit grouping
                                ' and without parentheses for negatives. The resulting text is
                                ' converted back into a Double. The credit type then negates it,
                                ' so a credit of 12345 is sent as -123.45.
                                Dim TotalAmount As Double = FormatCurrency(trans.WriteAmount / 100, 2, TriState.True, TriState.False, TriState.False)
                                If Me.Type = FinancialInterfaceTypes.CytaToCommissaryCredit Then
                                    TotalAmount = -TotalAmount
                                    InmateOrderId = trans.CreditOrigTransID + 100000
                                    ' InmatePermId decides whose account the order is reported
                                    ' under: the secondary entity for credits and the primary
                                    ' entity for purchases.
                                    InmatePermId = secEntity.ResidentIDString
                                Else
                                    InmateOrderId = trans.TransactionID + 100000
                                    InmatePermId = primaryEntity.ResidentIDString
                                End If
                                ' The indigent flag becomes Y when the primary entity has at least
                                ' one active assignment of the restriction configured as
                                ' CytaToIndigentRestrictionID, and stays N otherwise. For both
                                ' types the check uses the primary entity.
                                restrictions.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Globals.GlobalSettings.UserOptions.CytaToIndigentRestrictionID, primaryEntity.EntityID)
                                ' numorder counts the bill transactions on the same invoice that
                                ' were written between the fixed early lower bound given in the
                                ' call and now, which covers every such bill up to this moment.
                                itemCount = TransactionList.DBCount(TransactionList.DBCountEnum.BillsByInvoiceID, trans.InvoiceID, Nothing, #1/1/1900#, Date.Now)
                                If restrictions.Count > 0 Then
                                    IsIndigent = "Y"
                                End If
                                ' The request body is assembled by string concatenation. It holds
                                ' one transaction element with the API key, the fixed command
                                ' inmate_order, the invoice ID as batch_number, a single order
                                ' element and the item count. The indentation and line breaks are
                                ' only cosmetic.
                                xmlSb.Append("<transaction>" & vbNewLine)
                                xmlSb.Append("  <api_key>" & Globals.GlobalSettings.UserOptions.CytaToAPIKey & "</api_key>" & vbNewLine)
                                xmlSb.Append("  <cmd>inmate_order</cmd>" & vbNewLine)
                                xmlSb.Append("  <batch_number>" & trans.InvoiceID & "</batch_number>" & vbNewLine)
                                xmlSb.Append("    <order>" & vbNewLine)
                                xmlSb.Append("     <inmate_perm_id>" & InmatePermId & "</inmate_perm_id>" & vbNewLine)
                                ' order_id is the transaction's own ID for both purchases and
                                ' credits, so a credit goes out with its own transaction ID rather
                                ' than with the ID of the purchase it reverses.
                                xmlSb.Append("     <order_id>" & trans.TransactionID & "</order_id>" & vbNewLine)
                                xmlSb.Append("     <category>Commissary</category>" & vbNewLine)
                                ' order_date uses the MM/dd/yy format: month first, then day, then
                                ' a two-digit year.
                                xmlSb.Append("     <order_date>" & trans.DateWritten.ToString("MM/dd/yy") & "</order_date>" & vbNewLine)
                                ' TotalAmount is concatenated using the Double's default string
                                ' conversion, so 123.45 appears as 123.45 and a credit as -123.45
                                ' under a culture whose decimal separator is a period.
                                xmlSb.Append("     <net_amount>" & TotalAmount & "</net_amount>" & vbNewLine)
                                xmlSb.Append("     <indigent_benefit>" & IsIndigent & "</indigent_benefit>" & vbNewLine)
                                xmlSb.Append("    </order>" & vbNewLine)
                                xmlSb.Append("    <numorder>" & itemCount & "</numorder>" & vbNewLine)
                                xmlSb.Append("</transaction>" & vbNewLine)

                                Dim encoder As New System.Text.UTF8Encoding()
                                ' The XML text is encoded as UTF-8 bytes. GetBytes never adds a
                                ' byte-order mark, so the body starts directly with the
                                ' transaction tag.
                                Dim xmlData As Byte() = encoder.GetBytes(xmlSb.ToString())

                                ' The endpoint comes from settings on every call, so changing
                                ' CytaToOrderEndpoint takes effect on the next attempt without a
                                ' restart of this code path.
                                Dim data As Byte() = w.UploadData(Globals.GlobalSettings.UserOptions.CytaToOrderEndpoint, xmlData)
                                Dim sb As New StringBuilder
                                ' The reply is decoded as UTF-8 and parsed. Text that is not
                                ' well-formed XML makes LoadXml throw XmlException, which lands in
                                ' the Catch as an Error result.
                                sb.Append(System.Text.Encoding.UTF8.GetString(data))

                                doc.LoadXml(sb.ToString())
                                'Any errors will fall in the try catch block below.
                                Dim hasResponse As Boolean = False
                                Dim wasSuccess As Boolean = False
                                Dim strError As String = String.Empty
                                ' Only top-level nodes are scanned, so the reply must have
                                ' response as its root element, matched ignoring case after
                                ' trimming. Its message and order children are read in document
                                ' order.
                                For Each childNode As XmlNode In doc.ChildNodes
                                    If childNode.Name.ToLower.Trim = "response" Then
                                        hasResponse = True
                                        For Each responseChildNode As XmlNode In childNode.ChildNodes
                                            If responseChildNode.Name.ToLower.Trim = "message" Then
                                                ' A message whose trimmed text equals success,
                                                ' ignoring case, sets wasSuccess and rc to Success
                                                ' and clears t.Response. Any other message text is
                                                ' kept in strError.
                                                If responseChildNode.InnerText.ToLower.Trim = "success" Then
                                                    wasSuccess = True
                                                    rc = ReturnCases.Success
                                                    t.Response = String.Empty
                                                Else
                                                    strError = responseChildNode.InnerText
                                                End If
                                            End If
                                            ' wasSuccess is read while the order children are
                                            ' walked, so the message element must come before the
                                            ' order element in the reply for the order's reject
                                            ' reason wording and its transaction number to be
                                            ' treated as part of a success.
                                            If responseChildNode.Name.ToLower.Trim = "order" Then
                                                For Each orderChildNode As XmlNode In responseChildNode.ChildNodes
                                                    If orderChildNode.Name.ToLower.Trim = "reject_reason" Then
                                                        ' An empty reject_reason means no rejection and does
                                                        ' nothing. Only a non-empty value is logged, mailed
                                                        ' within the daily limit and stored as t.Response.
                                                        If orderChildNode.InnerText.ToLower.Trim = String.Empty Then
                                                        Else
                                                            Dim responseStr As String = String.Empty
                                                            Dim rejectNo As String = String.Empty
                                                            If wasSuccess = True Then
                                                                ' The opening words depend on whether a success
                                                                ' message was already seen, so the same reject code
                                                                ' reads as a rejected success or as a failed order.
                                                                responseStr = "Order was successful but was rejected. Reject reason: "
                                                            Else
                                                                responseStr = "Order was not successful and contained the following reject reason: "
                                                            End If
                                                            rejectNo = orderChildNode.InnerText.Trim
                                                            ' Known reject codes 1 to 5 have their text
                                                            ' appended. Any other value is appended as unknown
                                                            ' together with the raw code, so a reason of 9 reads
                                                            ' Unknown error – Error code: 9.
                                                            Select Case rejectNo
                                                                Case "1"
                                                                    responseStr &= "1 – Insufficient Funds"
                                                                Case "2"
                                                                    responseStr &= "2 – Account Restricted"
                                                                Case "3"
                                                                    responseStr &= "3 – Inmate Released"
                                                                Case "4"
                                                                    responseStr &= "4 – Invalid Data"
                                                                Case "5"
                                                                    responseStr &= "5 – Not Eligible for Indigent Inmate Benefit"
                                                                Case Else
                                                                    responseStr &= "Unknown error – Error code: " & rejectNo
                                                            End Select
                                                            ' Every non-empty rejection is written to the event
                                                            ' log, while the mail below is limited to one a day.
                                                            EventLogEntry(Me.GetType, "Cylenor Ga Commissary Purchase error: " & responseStr, EventLogType.Error)
                                                            ' Support mail is rate-limited through the shared
                                                            ' CytaToLastErrorEmail setting. It is sent only if
                                                            ' the last mail went out more than one day ago, and
                                                            ' the setting is then stamped with DateNow, so
                                                            ' several rejections within a day produce one mail.
                                                            ' The same setting also gates the mail in the Catch
                                                            ' below.
                                                            If Globals.GlobalSettings.UserOptions.CytaToLastErrorEmail < DateNow.AddDays(-1) Then
                                                                Dim tmpGuid As String
                                                                ' The resident named in the mail follows the same
                                                                ' rule as InmatePermId: the primary entity for
                                                                ' purchases, the secondary entity for credits.
                                                                If Me.Type = FinancialInterfaceTypes.CytaToCommissaryPurchase Then
                                                                    tmpGuid = primaryEntity.ResidentIDString
                                                                Else
                                                                    tmpGuid = secEntity.ResidentIDString
                                                                End If

                                                                ' The mail states that the entry was marked
                                                                ' complete. That holds because a reply with a
                                                                ' response element reaches the Success assignment
                                                                ' below whatever the message said.
                                                                EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Cylenor, GA Commissary Interface Error * DO NOT IGNORE *", "*** WARNING ***" & vbNewLine & "There has been a potentially UNBILLED order that has been sent out to be filled. A Cylenor, GA server side error occurred when processing an resident order. There could potentially be errors for other resident orders similar to this one. Please check event viewer." & vbNewLine & " Financial Interface ID: " & Me.FinancialInterfacesID & " Transaction ID: " & trans.TransactionID & " Resident ID: " & tmpGuid & vbNewLine & "This has been marked as complete and will not try to resend.", False, "")
                                                                Globals.GlobalSettings.UserOptions.CytaToLastErrorEmail = DateNow()
                                                            End If
                                                            ' The readable rejection text replaces any earlier
                                                            ' Response, so the attempt row keeps the last
                                                            ' rejection seen in the reply.
                                                            t.Response = responseStr
                                                        End If
                                                    End If
                                                    If orderChildNode.Name.ToLower.Trim = "transaction_number" Then
                                                        ' A non-empty transaction_number on an order already
                                                        ' marked successful is stored as an
                                                        ' InterfaceTransactionDetail that links the remote
                                                        ' order number to this transaction. It is skipped
                                                        ' when the order was not a success or the number is
                                                        ' blank.
                                                        If wasSuccess = True AndAlso orderChildNode.InnerText.Trim <> String.Empty Then
                                                            Dim td As New InterfaceTransactionDetail
                                                            td.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.CytaToCommissary
                                                            td.InterfaceTransactionID = orderChildNode.InnerText.Trim
                                                            td.TransactionID = trans.TransactionID
                                                            td.DBNew()
                                                        End If
                                                    End If
                                                Next
                                            End If
                                        Next
                                    End If
                                Next
                                ' A reply without a response element is treated as a failure and
                                ' thrown into the Catch. The message carries strError and the
                                ' whole reply text from doc.InnerXml for diagnosis.
                                If hasResponse = False Then
                                    Throw New Exception("Cylenor GA commissary interface error: XML was blank or did not include a response tag. Error: " & strError & vbNewLine & "XML: " & doc.InnerXml)
                                End If
                                ' Reaching this line means a response element was found, and rc
                                ' becomes Success whatever the message said. A rejected or failed
                                ' order therefore still completes the entry, and the rejection is
                                ' reported only through the log, the mail and t.Response.
                                rc = ReturnCases.Success
                            Catch ex As Exception
                                ' Any failure in building, sending or parsing ends here as Error.
                                ' The full exception text goes into the attempt row and the event
                                ' log, and the entry stays open for retry.
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                                EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
                                Dim tmpGuid As String
                                ' The resident for the failure mail follows the same purchase and
                                ' credit rule as the request.
                                If Me.Type = FinancialInterfaceTypes.CytaToCommissaryPurchase Then
                                    tmpGuid = primaryEntity.ResidentIDString
                                Else
                                    tmpGuid = secEntity.ResidentIDString
                                End If

                                ' The failure mail is sent only once the entry is more than 30
                                ' minutes old and the shared once-a-day limit allows it. For
                                ' example, with the entry created at 10:00, a failure at 10:20
                                ' sends nothing, while a failure at 10:31 sends a mail if the last
                                ' one went out more than a day earlier.
                                If Me.DateCreated.AddMinutes(30) < DateNow AndAlso Globals.GlobalSettings.UserOptions.CytaToLastErrorEmail < DateNow.AddDays(-1) Then
                                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Cylenor, GA Commissary Interface Error * DO NOT IGNORE *", "*** WARNING ***" & vbNewLine & "A commissary transaction has failed to transmit for 30 minutes or more." & vbNewLine & " Financial Interface ID: " & Me.FinancialInterfacesID & " Transaction ID: " & trans.TransactionID & " Resident ID: " & tmpGuid, False, "")
                                    Globals.GlobalSettings.UserOptions.CytaToLastErrorEmail = DateNow()
                                End If

                            End Try
                        ' The canteen purchase branch sends the invoice lines ordered by the
                        ' primary entity through a proxy service. It uses credentials and
                        ' endpoints from settings and an answer token built by WSTokenManager from
                        ' GetCreds.
                        Case FinancialInterfaceTypes.BRISANEXCanteenPurchase
                            Try
                                Dim brisanexWs As New BRISANEXCanteenProxy.BRISANEXCanteenProxy
                                ' Url is set on the proxy object to BRISANEXCanteenProxyEndpoint,
                                ' while req.endpoint below carries a separate setting inside the
                                ' request itself.
                                brisanexWs.Url = Globals.GlobalSettings.UserOptions.BRISANEXCanteenProxyEndpoint
                                Dim req As New BRISANEXCanteenProxy.PostCanteenRequest
                                Dim details As New InvoiceDetailList
                                Dim nonTaxItemAmount As Decimal = 0
                                Dim itemTaxAmount As Decimal = 0
                                Dim itemTaxableAmount As Decimal = 0
                                ' InvoiceID is set on the list before DBFind, so the
                                ' ByOrderingEntity query is limited to this transaction's invoice
                                ' and to lines ordered by the primary entity.
                                details.InvoiceID = trans.InvoiceID
                                details.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, trans.PrimaryEntityID)
                                req.inmateDOCNumber = primaryEntity.ResidentIDString
                                req.user = Globals.GlobalSettings.UserOptions.BRISANEXCanteenUserName
                                req.password = Globals.GlobalSettings.UserOptions.BRISANEXCanteenPassword
                                req.endpoint = Globals.GlobalSettings.UserOptions.BRISANEXCanteenEndpoint
                                ' GetBRISANEXCanteenOrderInfo builds the item array and fills the
                                ' three totals passed with it. Those totals are copied into the
                                ' request after the call, so the tax, taxable and non-taxable
                                ' amounts come from the same line set as the items.
                                req.items = GetBRISANEXCanteenOrderInfo(details, nonTaxItemAmount, itemTaxAmount, itemTaxableAmount)
                                req.amountOfTax = itemTaxAmount
                                req.taxableAmount = itemTaxableAmount
                                req.nonTaxableAmount = nonTaxItemAmount
                                Dim saleDate As Date
                                ' Each sale gets a UTC timestamp at least one second after the
                                ' last one stored in BRISANEXCanteenLastSale, and purchases and
                                ' refunds share that value. If the last sale was 10:00:05 and
                                ' now is 10:00:05.4, this sale is stamped 10:00:06.
                                ' Consecutive posts therefore never share a whole-second
                                ' saleTime.
                                If DateTime.UtcNow < Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastSale.AddSeconds(1) Then
                                    saleDate = Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastSale.AddSeconds(1)
                                Else
                                    saleDate = DateTime.UtcNow
                                End If
                                ' The chosen time is written back to the shared setting before the
                                ' web call, so the next purchase or refund steps past it even if
                                ' this post fails.
                                Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastSale = saleDate
                                ' Date and time are sent as separate strings, taken from the UTC
                                ' value: MM/dd/yyyy and a 24-hour HH:mm:ss.
                                req.saleDate = saleDate.ToString("MM/dd/yyyy")
                                req.saleTime = saleDate.ToString("HH:mm:ss")
                                ' The trimmed GUIDReference of the transaction is the remote
                                ' identifier for this sale. The refund branch builds its
                                ' identifier from the same field plus the original remote ID.
                                req.transactionID = trans.GUIDReference.Trim
                                Dim res As BRISANEXCanteenProxy.PostCanteenResponse = brisanexWs.PostCanteenSale(req, WSTokenManager.GetServiceAnswerComponents(Of BRISANEXCanteenProxy.AnswerComponents)(GetCreds()))
                                ' Status P is a success and stores the remote transactionID so
                                ' that a later refund can find it. Status R is an Error and will
                                ' be retried. Any other status is logged and mailed, but counts as
                                ' Success so that the entry completes and is not resent.
                                If res.status = "P" Then
                                    'if the interface was successful, then everytyhing in a row is done
                                    rc = ReturnCases.Success
                                    t.Response = String.Empty
                                    Dim td As New InterfaceTransactionDetail
                                    td.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.BRISANEXCanteen
                                    ' This record, keyed by TransactionID and the BRISANEXCanteen
                                    ' code, is exactly what the refund branch looks up through
                                    ' CreditOrigTransID to obtain origId.
                                    td.InterfaceTransactionID = res.transactionID
                                    td.TransactionID = trans.TransactionID
                                    td.DBNew()
                                Else
                                    'if the return case is fail and we want to retry X times then don;t do the call is check. an error return will enforce that
                                    If res.status = "R" Then
                                        rc = ReturnCases.Error
                                        t.Response = res.errordesc
                                        ' Only the remote error description is logged here,
                                        ' without the interface or transaction IDs that the
                                        ' non-retry path below adds.
                                        EventLogEntry(Me.GetType, res.errordesc, EventLogType.Error)
                                    Else
                                        rc = ReturnCases.Success
                                        t.Response = res.errordesc

                                        EventLogEntry(Me.GetType, "There was an error processing a BRISANEX canteen sale: " & res.errordesc & ". Financial Interface ID: " & Me.FinancialInterfacesID & " Transaction ID: " & trans.TransactionID & " Resident ID: " & primaryEntity.ResidentIDString & vbNewLine & "This has been marked as complete and will not try to resend.", EventLogType.Error)
                                        'Send an email regarding this odd error. 
                                        If Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastErrorEmail < DateNow.AddDays(-1) Then
                                            EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "BRISANEX Canteen Sale Error *DO NOT IGNORE* ", "*** WARNING ***" & vbNewLine & "There has been a potentially UNBILLED order that has been sent out to be filled. A BRISANEX server side error occurred when processing a canteen sale: " & res.errordesc & ". There could potentially be errors for other resident orders similar to this one. Please check the event viewer at " & Globals.GlobalSettings.Site.Code & vbNewLine & " Financial Interface ID: " & Me.FinancialInterfacesID & " Transaction ID: " & trans.TransactionID & " Resident ID: " & primaryEntity.ResidentIDString & vbNewLine & "This has been marked as complete and will not try to resend.", False, "")
                                            Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastErrorEmail = DateNow()
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                ' Exceptions here are stored in the attempt row only, with no
                                ' event log entry, and the entry is retried.
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                        ' The canteen refund branch reverses a sale. It needs the remote ID that
                        ' the purchase branch stored for the original transaction, found through
                        ' CreditOrigTransID, and it lists the invoice lines ordered by the
                        ' secondary entity.
                        Case FinancialInterfaceTypes.BRISANEXCanteenRefund
                            Try

                                Dim brisanexWs As New BRISANEXCanteenProxy.BRISANEXCanteenProxy
                                brisanexWs.Url = Globals.GlobalSettings.UserOptions.BRISANEXCanteenProxyEndpoint
                                Dim req As New BRISANEXCanteenProxy.PostCanteenRequest
                                Dim details As New InvoiceDetailList
                                Dim nonTaxItemAmount As Decimal = 0
                                Dim itemTaxAmount As Decimal = 0
                                Dim itemTaxableAmount As Decimal = 0
                                Dim origId As String = String.Empty
                                Dim itdl As New InterfaceTransactionDetailList
                                ' The lookup is limited to records with the BRISANEXCanteen code,
                                ' so remote IDs stored by other interfaces for the same
                                ' transaction are not picked up.
                                itdl.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTransactionIDAndCode, trans.CreditOrigTransID, InterfaceTransactionDetail.InterfaceCodes.BRISANEXCanteen)
                                ' Without that stored record there is nothing to refund against,
                                ' so the Else below records an Error with the CreditOrigTransID
                                ' and the entry retries on later runs.
                                If itdl.Count > 0 Then
                                    origId = itdl(0).InterfaceTransactionID
                                    details.InvoiceID = trans.InvoiceID
                                    details.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, trans.SecEntityID)
                                    ' For a refund the resident is the secondary entity, the
                                    ' account the money returns to.
                                    req.inmateDOCNumber = secEntity.ResidentIDString
                                    req.user = Globals.GlobalSettings.UserOptions.BRISANEXCanteenUserName
                                    req.password = Globals.GlobalSettings.UserOptions.BRISANEXCanteenPassword
                                    req.endpoint = Globals.GlobalSettings.UserOptions.BRISANEXCanteenEndpoint
                                    req.items = GetBRISANEXCanteenOrderInfo(details, nonTaxItemAmount, itemTaxAmount, itemTaxableAmount)
                                    req.amountOfTax = itemTaxAmount
                                    req.taxableAmount = itemTaxableAmount
                                    req.nonTaxableAmount = nonTaxItemAmount
                                    Dim saleDate As DateTime
                                    ' This uses the purchase branch's spacing rule and setting: if
                                    ' a purchase was stamped 10:00:06 and this refund runs at
                                    ' 10:00:06.2, the refund is stamped 10:00:07.
                                    If DateTime.UtcNow < Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastSale.AddSeconds(1) Then
                                        saleDate = Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastSale.AddSeconds(1)
                                    Else
                                        saleDate = DateTime.UtcNow
                                    End If
                                    Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastSale = saleDate
                                    req.saleDate = saleDate.ToString("MM/dd/yyyy")
                                    req.saleTime = saleDate.ToString("HH:mm:ss")
                                    ' The refund ID joins this transaction's trimmed GUID and the
                                    ' original remote ID with a colon; GUID abc and origId 123
                                    ' give abc:123.
                                    req.transactionID = trans.GUIDReference.Trim & ":" & origId.Trim
                                    Dim res As BRISANEXCanteenProxy.PostCanteenResponse = brisanexWs.PostCanteenRefund(req, WSTokenManager.GetServiceAnswerComponents(Of BRISANEXCanteenProxy.AnswerComponents)(GetCreds()))
                                    ' Result handling mirrors the purchase branch: P succeeds and
                                    ' stores the refund's remote ID under this transaction, R is
                                    ' an Error that stays open, and any other status completes as
                                    ' Success after logging.
                                    If res.status = "P" Then
                                        'if the interface was successful, then everytyhing in a row is done
                                        rc = ReturnCases.Success
                                        t.Response = String.Empty
                                        Dim td As New InterfaceTransactionDetail
                                        td.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.BRISANEXCanteen
                                        td.InterfaceTransactionID = res.transactionID
                                        td.TransactionID = trans.TransactionID
                                        td.DBNew()
                                    Else
                                        'if the return case is fail and we want to retry X times then don;t do the call is check. an error return will enforce that
                                        If res.status = "R" Then
                                            rc = ReturnCases.Error
                                            t.Response = res.errordesc
                                            EventLogEntry(Me.GetType, res.errordesc, EventLogType.Error)
                                        Else
                                            rc = ReturnCases.Success
                                            t.Response = res.errordesc

                                            EventLogEntry(Me.GetType, "There was an error processing a BRISANEX canteen refund: " & res.errordesc & ". Financial Interface ID: " & Me.FinancialInterfacesID & " Transaction ID: " & trans.TransactionID & " Resident ID: " & secEntity.ResidentIDString & vbNewLine & "This has been marked as complete and will not try to resend.", EventLogType.Error)
                                            'Send an email regarding this odd error. 
                                            If Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastRefundErrorEmail < DateNow.AddDays(-1) Then
                                                EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "BRISANEX Canteen Credit Error", "An inmate potentially did not receive a refund for there order after a credit was posted. A BRISANEX server side error occurred when processing a canteen refund: " & res.errordesc & ". There could potentially be errors for other resident credits similar to this one. Please check event viewer at " & Globals.GlobalSettings.Site.Code & vbNewLine & "Financial Interface ID: " & Me.FinancialInterfacesID & " Transaction ID: " & trans.TransactionID & " Resident ID: " & secEntity.ResidentIDString & vbNewLine & "This has been marked as complete and will not try to resend.", False, "")

                                                Globals.GlobalSettings.UserOptions.BRISANEXCanteenLastRefundErrorEmail = DateNow()
                                            End If
                                        End If
                                    End If
                                Else
                                    rc = ReturnCases.Error
                                    ' The missing-original case sets Error, so the entry is
                                    ' retried until the purchase's remote ID exists or the retry
                                    ' limit closes it.
                                    t.Response = "Could not find the credit orig transaction. CreditOrigTransID: " & trans.CreditOrigTransID
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                        ' The CollectCommissaryCredit branch uploads the returned lines of this
                        ' transaction's credit invoice, each tagged with the batch of the invoice
                        ' it reverses, through the collect commissary service wrapper.
                        Case FinancialInterfaceTypes.CollectCommissaryCredit
                            Try
                                'Use a service wrapper
                                Dim service As CollectCommissaryServiceWrapper = ServiceWrappers.GetCollectCommissaryService
                                Dim invList As New InvoiceList
                                ' Invoices are looked up by this entry's TransactionID, not
                                ' through trans.
                                invList.DBFind(InvoiceList.DBFindEnum.ByTransactionID, Me.TransactionID)

                                Dim originalInvoice As New InvoiceList


                                ' When no invoice is linked to the transaction, this If is skipped
                                ' and rc keeps its initial Error with an empty response, so the
                                ' entry is retried.
                                If invList.Count > 0 Then
                                    Dim inv As Invoice = invList(0)

                                    Dim details As New InvoiceDetailList
                                    Dim enties As New FinancialEntityList
                                    Dim allItems As New ArrayList

                                    Dim invDetail As InvoiceDetail

                                    Dim credPosting As Posting

                                    'Get original totals
                                    Dim credInvoice As Invoice
                                    Dim postings As New PostingList
                                    Dim allPostings As New PostingList
                                    Dim credPost As Posting


                                    ' The credit invoice's own posting supplies the batch GUID
                                    ' sent as the upload's third argument. credPost is assigned
                                    ' only when that posting exists.
                                    allPostings.DBFind(True, PostingList.DBFindEnum.ByID, inv.PostingID)
                                    If allPostings.Count > 0 Then credPost = allPostings(0)


                                    details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, inv.InvoiceID)
                                    ' All entities with orders on this invoice are loaded once, so
                                    ' each line's OrderEntityID can be resolved with Find in the
                                    ' loop rather than with a query per line.
                                    enties.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, invList(0).InvoiceID)

                                    For Each invDetail In details
                                        ' Only returned lines are sent: QtyShipped below zero and
                                        ' a RemoteEntityID set. Other lines on the credit invoice
                                        ' are skipped, so a credit invoice with none of these
                                        ' uploads nothing.
                                        If invDetail.QtyShipped < 0 AndAlso invDetail.RemoteEntityID <> Nothing Then

                                            ' originalInvoice and postings act as caches filled on
                                            ' demand. A query runs only when Find misses, and each
                                            ' query adds to the list instead of replacing it.
                                            If originalInvoice.Find(invDetail.InvoiceID) Is Nothing Then
                                                originalInvoice.DBFind(False, InvoiceList.DBFindEnum.ByInvoiceID,
                                                                       invDetail.CreditInvoiceID, False)
                                            End If

                                            ' credInvoice is the invoice that this line credits
                                            ' against. Its PostingID gives the original batch
                                            ' whose GuidRef goes into OrigBatchGuid, and its
                                            ' IsOnsite flag goes into the line.
                                            credInvoice = originalInvoice.Find(CType(invDetail.CreditInvoiceID, Long))

                                            ' Several lines crediting the same original invoice
                                            ' share its posting, and the Find check makes the
                                            ' posting load only once.
                                            If postings.Find(PostingList.FindEnum.ByID, credInvoice.PostingID) Is Nothing Then
                                                postings.DBFind(True, PostingList.DBFindEnum.ByID, credInvoice.PostingID)
                                            End If

                                            credPosting = postings.Find(PostingList.FindEnum.ByID, credInvoice.PostingID)

                                            ' Each ReceiptData carries the line as the remote side
                                            ' receives it: order code, the negative quantity,
                                            ' remote entity, resident GUID, the four tax amounts,
                                            ' resident price, the original batch, the onsite and
                                            ' web flags, and this credit invoice's GUID and detail
                                            ' ID for cross reference.
                                            Dim itemData As New CollectCommissaryWS.ReceiptData
                                            itemData.OrderCode = invDetail.ProductOrderCode
                                            itemData.Quantity = invDetail.QtyShipped
                                            itemData.RemoteEntityID = invDetail.RemoteEntityID

                                            ' The entity is resolved from the list loaded before
                                            ' the loop, by the line's OrderEntityID, converted to
                                            ' Long for Find.
                                            Dim ent As FinancialEntity = enties.Find(CType(invDetail.OrderEntityID, Long))
                                            itemData.ResidentGuid = ent.GUIDRef
                                            itemData.ResidentTaxes1 = invDetail.TaxAmount
                                            itemData.ResidentTaxes2 = invDetail.TaxAmount2
                                            itemData.ResidentTaxes3 = invDetail.TaxAmount3
                                            itemData.ResidentTaxes4 = invDetail.TaxAmount4
                                            itemData.SalePrice = invDetail.ResidentPrice
                                            itemData.OrigBatchGuid = credPosting.GuidRef
                                            itemData.IsOnsite = credInvoice.IsOnsite
                                            itemData.IsWebOrder = invDetail.IsWebOrder
                                            ' New Guid parses the invoice's GuidRef text; text
                                            ' that is not in a GUID format throws FormatException
                                            ' into the Catch.
                                            itemData.RemoteInvoiceReference = New Guid(inv.GuidRef)
                                            itemData.RemoteInvoiceDetailID = invDetail.InvoiceDetailID
                                            allItems.Add(itemData)
                                        End If
                                    Next

                                    ' The array is sized from the collected items. With zero items
                                    ' the upper bound is -1, which declares an empty array, and
                                    ' CopyTo copies nothing.
                                    Dim receipts(allItems.Count - 1) As CollectCommissaryWS.ReceiptData
                                    allItems.CopyTo(receipts)

                                    ' An upload happens only when at least one line qualified. A
                                    ' credit with no returned lines completes as Success with the
                                    ' note No data to upload.
                                    If allItems.Count > 0 Then

                                        ' The call passes the service key, the site code, the
                                        ' credit invoice's batch GUID and all receipts in one
                                        ' request, so the whole credit succeeds or fails together.
                                        Dim rdat As CollectCommissaryWS.UploadCreditDataResponse = service.UploadCreditData(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, Globals.GlobalSettings.UserOptions.CreditCardSiteCode, credPost.GuidRef, receipts)
                                        ' Any code other than Success is an Error, and the code
                                        ' name is stored as text using the G format of ToString.
                                        If rdat.Code = CollectCommissaryWS.Codes.Success Then
                                            rc = ReturnCases.Success
                                        Else
                                            rc = ReturnCases.Error
                                            t.Response = rdat.Code.ToString("G")
                                        End If
                                    Else
                                        rc = ReturnCases.Success
                                        t.Response = "No data to upload"
                                    End If


                                End If


                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                        ' CysariaDebitTime posts phone time directly through
                        ' CysariaDebitTime.PostBalance. In demo mode GetDemoReturnCase is called
                        ' with rc and trans in place of the remote call.
                        Case FinancialInterfaceTypes.CysariaDebitTime
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                Dim amt As Integer

                                ' Amount sent: WriteAmount, minus the sales tax when the bill
                                ' carries sales tax, then minus the banking fee when
                                ' ChargeCysariaDebitTimeFee is on. Example: WriteAmount 2000,
                                ' TaxAmount 150 and BankingFee 300 give 2000 - 150 - 300 = 1550.
                                If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                    amt = trans.WriteAmount - trans.Detail.TaxAmount
                                Else
                                    amt = trans.WriteAmount
                                End If

                                If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                    ' With fee charging on, a missing detail throws. This branch
                                    ' has no Try, so the exception leaves the method before the
                                    ' final saves.
                                    If Not detail Is Nothing Then
                                        amt = amt - detail.BankingFee
                                    Else
                                        Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                    End If
                                End If

                                ' Me.Guid with the N format is 32 hexadecimal digits without
                                ' hyphens and identifies this entry to the remote side. t.Response
                                ' is passed along with it as an argument.
                                Dim res As CysariaDebitTime.CustomerUpdateResponses = CysariaDebitTime.PostBalance(primaryEntity, amt, Me.Guid.ToString("N"), t.Response, False)
                                ' A result other than Failure, Success or Duplicate leaves rc at
                                ' its starting Error.
                                If res = CysariaDebitTime.CustomerUpdateResponses.Failure Then
                                    rc = ReturnCases.Error

                                ElseIf res = CysariaDebitTime.CustomerUpdateResponses.Success Then
                                    rc = ReturnCases.Success

                                ElseIf res = CysariaDebitTime.CustomerUpdateResponses.Duplicate Then

                                    rc = ReturnCases.Duplicate
                                End If
                            Else
                                GetDemoReturnCase(rc, trans)
                            End If

                            ' CreateTFUpload receives the result, True and this entry's Type, and
                            ' is reached on every path through this branch that does not throw,
                            ' including demo mode and failures.
                            Me.CreateTFUpload(rc, True, Type)

                        ' TF upload types for phone-time purchases. Each sends a single positive
                        ' RemoteTransV2 record to the kiosk service, identified by this entry's
                        ' Guid, with a phone provider chosen from settings by type.
                        Case FinancialInterfaceTypes.CysariaDebitTimeTFUpload, FinancialInterfaceTypes.RALSAVIADebitTimeTFUpload, FinancialInterfaceTypes.LatticeDebitTimeTFUpload, FinancialInterfaceTypes.CTIDebitTimeTFUpload, FinancialInterfaceTypes.DRABEVOPinDebitTimeTFUpload, FinancialInterfaceTypes.GTLVACITFUpload, FinancialInterfaceTypes.GTLICMPinDebitTimeTFUpload, FinancialInterfaceTypes.InfinityDebitTimeTFUpload, FinancialInterfaceTypes.CalbemexInterfaceTFUpload, FinancialInterfaceTypes.CalbemexDebitInterfaceTFUpload, FinancialInterfaceTypes.TelmateDebitPurchaseTFUpload, FinancialInterfaceTypes.RentanexDebitTFUpload, FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebitTFUpload, FinancialInterfaceTypes.ICSPhoneTimeDebitTFUpload, FinancialInterfaceTypes.RelianceDebitTimeTF, FinancialInterfaceTypes.LatticeDebitTimeRealTimeTFUpload, FinancialInterfaceTypes.CalbemexServiceDebitTimeTFUpload, FinancialInterfaceTypes.LegacyInmateDebitTimeTFUpload, FinancialInterfaceTypes.ZenriVioDebitTFUpload, FinancialInterfaceTypes.RenmerenDebitTimeRealTimeTFUpload, FinancialInterfaceTypes.QuaviLiaPurchaseTFUpload, FinancialInterfaceTypes.ComAppDebitPurchaseTFUpload, FinancialInterfaceTypes.TALSALIADebitTimePurchaseUpload, FinancialInterfaceTypes.HomeWAVDebitPurchaseTFUpload, FinancialInterfaceTypes.CSGDebitTimePurchaseUpload, FinancialInterfaceTypes.SyvedexDebitTimePurchaseUpload, FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload
                            Try
                                'Changed to call on service wrapper
                                Dim serv As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService

                                ' The array holds exactly one record. SaveRemoteTransactionsV2
                                ' takes an array, so the single record is wrapped in one.
                                Dim remoteTransactions(0) As AlvoZaKioskService.RemoteTransV2

                                remoteTransactions(0) = New AlvoZaKioskService.RemoteTransV2

                                Dim payAmount As Integer
                                'Adding setting to determine if we are sending the receipt back as taxable or non taxable
                                If (Type = FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload) AndAlso (Globals.GlobalSettings.UserOptions.PhoneAllowDigitalPhoneCardPurchases = True) Then
                                    Dim mappings As New InterfaceMappingList
                                    mappings.DBFind(True, InterfaceMappingList.DBFindEnum.ByInterfaceTypeAndMapping1ID, InterfaceMapping.InterfaceTypes.EdovoCommissaryDebitTime, trans.TransactionID)
                                    Dim invDetails As New InvoiceDetailList
                                    Dim temAmt As Long = 0
                                    ' mappings(0) needs at least one mapping; an empty list throws
                                    ' here and the Catch records a local exception as Error.
                                    invDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByID, mappings(0).Mapping2ID)
                                    ' Only temAmt, the third argument, is read back after the
                                    ' call; the other totals are passed as literals and not used
                                    ' by this branch.
                                    invDetails.GetTotals("", 0, temAmt, 0, 0, 0, True, False)
                                    payAmount = temAmt
                                Else
                                    ' Other types send WriteAmount less the sales tax when the
                                    ' bill carries it. Unlike the direct purchase branches, the
                                    ' banking fee is not subtracted from the amount here; it
                                    ' travels separately as TFFee below.
                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        payAmount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        payAmount = trans.WriteAmount
                                    End If
                                End If

                                With remoteTransactions(0)

                                    .Amount = payAmount
                                    ' ATMCode and Last4CC hold the fixed marker IVR for phone-time
                                    ' purchases; the refund, void and ACH records use their own
                                    ' markers.
                                    .ATMCode = "IVR"
                                    .ATMDatePosted = trans.DatePosted
                                    .ServerDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    ' The record has no depositor, so the depositor GUID is
                                    ' Guid.Empty and the IP is empty.
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = "IVR"
                                    .OtherFee = 0
                                    .PhoneAccount = primaryEntity.ResidentIDString

                                    ' A positive OverridePhoneProviderID sends every upload to
                                    ' that provider. Otherwise the provider comes from the setting
                                    ' matched to this entry's type, and a type not listed leaves
                                    ' PhoneProviderID at its default.
                                    If Globals.GlobalSettings.UserOptions.OverridePhoneProviderID > 0 Then
                                        .PhoneProviderID = Globals.GlobalSettings.UserOptions.OverridePhoneProviderID
                                    Else
                                        Select Case Me.Type
                                            Case FinancialInterfaceTypes.RentanexDebitTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.RentanexPhoneProviderID
                                            Case FinancialInterfaceTypes.CTIDebitTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CTIPhoneProviderID
                                            ' Four types share the DRABEVO provider setting, so
                                            ' changing that setting moves all four at once.
                                            Case FinancialInterfaceTypes.DRABEVOPinDebitTimeTFUpload, FinancialInterfaceTypes.GTLVACITFUpload, FinancialInterfaceTypes.GTLICMPinDebitTimeTFUpload, FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebitTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.DRABEVOPhoneProviderID
                                            Case FinancialInterfaceTypes.ICSPhoneTimeDebitTFUpload, FinancialInterfaceTypes.ZenriVioDebitTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.ICSPhoneProviderID
                                            Case FinancialInterfaceTypes.InfinityDebitTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.InfinityPhoneProviderID
                                            Case FinancialInterfaceTypes.LatticeDebitTimeTFUpload, FinancialInterfaceTypes.LatticeDebitTimeRealTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.LatticePhoneProviderID
                                            Case FinancialInterfaceTypes.RenmerenDebitTimeRealTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.RenmerenInmatePhoneProviderID
                                            Case FinancialInterfaceTypes.RALSAVIADebitTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.RALSAVIAPhoneProviderID
                                            Case FinancialInterfaceTypes.CysariaDebitTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CysariaPhoneProviderID
                                            Case FinancialInterfaceTypes.CalbemexInterfaceTFUpload, FinancialInterfaceTypes.CalbemexDebitInterfaceTFUpload, FinancialInterfaceTypes.CalbemexServiceDebitTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CalbemexPhoneProviderID
                                            Case FinancialInterfaceTypes.TelmateDebitPurchaseTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.TelmatePhoneProviderID
                                            Case FinancialInterfaceTypes.RelianceDebitTimeTF
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.ReliancePhoneProviderID
                                            Case FinancialInterfaceTypes.LegacyInmateDebitTimeTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.LegacyInmatePhoneProviderID
                                            Case FinancialInterfaceTypes.QuaviLiaPurchaseTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.TurnkeyPhoneProviderID
                                            Case FinancialInterfaceTypes.ComAppDebitPurchaseTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.ComAppPhoneProviderID
                                            Case FinancialInterfaceTypes.TALSALIADebitTimePurchaseUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.TALSALIAPhoneProviderID
                                            Case FinancialInterfaceTypes.HomeWAVDebitPurchaseTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.HomeWAVPhoneProviderID
                                            Case FinancialInterfaceTypes.CSGDebitTimePurchaseUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CSGPhoneProviderID
                                            Case FinancialInterfaceTypes.SyvedexDebitTimePurchaseUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.SyvedexPhoneProviderID
                                            Case FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.EdovoPhoneProviderID
                                        End Select
                                    End If
                                    .RecipientGUID = primaryEntity.GUIDRef
                                    ' TFFee carries the banking fee from the transaction detail
                                    ' when fee charging is on and 0 otherwise. A missing detail
                                    ' with fee charging on throws into the Catch.
                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee Then
                                        If Not detail Is Nothing Then
                                            .TFFee = detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transactiondetail for transaction " & trans.TransactionID)
                                        End If
                                    Else
                                        .TFFee = 0
                                    End If
                                    ' TransactionGUID is this entry's Guid property; the void
                                    ' branch later reads the original entry's Guid back as
                                    ' ReversedTransactionGUID.
                                    .TransactionGUID = Guid
                                    'adding promotion logic for free fees based in time or amount
                                    If (Globals.GlobalSettings.UserOptions.EnableFreePhoneTimeFeePeriod OrElse Globals.GlobalSettings.UserOptions.EnableFreePhoneTimeFeeByDay) AndAlso .TFFee = 0 Then
                                        .Type = Globals.AlvoZaRemoteTransTypes.FreeDebitMovementPurchase
                                    Else
                                        .Type = Globals.AlvoZaRemoteTransTypes.LockdownPhoneDebitPayment
                                    End If
                                    .UserAgent = String.Empty
                                End With

                                'serv should have already been made by call to ServiceWrappers.GetAlvoZaKioskService()
                                Dim wV2 As AlvoZaKioskService.wsSaveRemoteTransactionV2Response = serv.SaveRemoteTransactionsV2(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, remoteTransactions)


                                ' Success and Failure each set a response text. Any other result
                                ' code is an Error and leaves t.Response empty.
                                If wV2.ResultCode = AlvoZaKioskService.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf wV2.ResultCode = AlvoZaKioskService.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure.  Check Web Server for Error"
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try


                        ' ACH group release uses a different proxy, AlvoZaKioskSVC, whose
                        ' SaveRemoteTransactionsV2 takes no service token and whose result codes
                        ' are nested in the response type. The amount is the positive WriteAmount
                        ' and the record has no phone account.
                        Case FinancialInterfaceTypes.ACHGroupRelease
                            Try
                                'Changed to call on service wrapper
                                Dim serv As IAlvoZaKioskSVC = ServiceWrappers.GetAlvoZaKioskSVC
                                Dim remoteTransactions(0) As AlvoZaKioskSVC.RemoteTransV2
                                remoteTransactions(0) = New AlvoZaKioskSVC.RemoteTransV2

                                With remoteTransactions(0)

                                    .Amount = trans.WriteAmount
                                    .ATMCode = "ACHGroupRelease"
                                    .ATMDatePosted = trans.DatePosted
                                    .ServerDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    ' Last4CC ACHG marks a group release, while the refund case
                                    ' below uses ACHR.
                                    .Last4CC = "ACHG"
                                    .OtherFee = 0
                                    .PhoneAccount = String.Empty
                                    .RecipientGUID = primaryEntity.GUIDRef
                                    .TransactionGUID = Guid
                                    .Type = Globals.AlvoZaRemoteTransTypes.ACHGroupRelease
                                    .UserAgent = String.Empty

                                End With

                                ' Only the record array is passed; this proxy's call has no token
                                ' argument.
                                Dim w As AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response = serv.SaveRemoteTransactionsV2(remoteTransactions)

                                If w.ResultCode = AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf w.ResultCode = AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure.  Check Web Server for Error"
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try

                        ' The refund counterpart sends WriteAmount negated, so 5000 goes out as
                        ' -5000, with its own ATMCode, Last4CC and record type.
                        Case FinancialInterfaceTypes.ACHGroupReleaseRefund
                            Try
                                'Changed to call on service wrapper
                                Dim serv As IAlvoZaKioskSVC = ServiceWrappers.GetAlvoZaKioskSVC

                                Dim remoteTransactions(0) As AlvoZaKioskSVC.RemoteTransV2

                                remoteTransactions(0) = New AlvoZaKioskSVC.RemoteTransV2

                                With remoteTransactions(0)

                                    ' Multiplying by -1 flips the sign of a positive stored
                                    ' amount, so the record reads as money returned.
                                    .Amount = trans.WriteAmount * -1
                                    .ATMCode = "ACHGroupReleaseRefund"
                                    .ATMDatePosted = trans.DatePosted
                                    .ServerDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = "ACHR"
                                    .OtherFee = 0
                                    .PhoneAccount = String.Empty
                                    .RecipientGUID = primaryEntity.GUIDRef
                                    .TransactionGUID = Guid
                                    .Type = Globals.AlvoZaRemoteTransTypes.ACHGroupReleaseRefund
                                    .UserAgent = String.Empty

                                End With

                                Dim w As AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response = serv.SaveRemoteTransactionsV2(remoteTransactions)

                                If w.ResultCode = AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf w.ResultCode = AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure.  Check Web Server for Error"
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' Phone-time refund uploads: one record with the negated WriteAmount, the
                        ' secondary entity as phone account and recipient, TFFee 0 and the
                        ' LockdownPhoneDebitRefund type. The provider is chosen by the same
                        ' override-then-type rule as for purchases.
                        Case FinancialInterfaceTypes.CysariaDebitRefundTFUpload, FinancialInterfaceTypes.LatticeDebitRefundTFUpload, FinancialInterfaceTypes.DRABEVOPinDebitRefundTFUpload, FinancialInterfaceTypes.GTLVACIRefundTFUpload, FinancialInterfaceTypes.GTLICMPinDebitRefundTFUpload, FinancialInterfaceTypes.InfinityDebitTimeRefundTFUpload, FinancialInterfaceTypes.CalbemexInterfaceRefundTFUpload, FinancialInterfaceTypes.CalbemexDebitInterfaceRefundTFUpload, FinancialInterfaceTypes.RALSAVIADebitTimeRefundTFUpload, FinancialInterfaceTypes.TelmateDebitRefundTFUpload, FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefundTFUpload, FinancialInterfaceTypes.ICSPhoneTimeRefundTFUpload, FinancialInterfaceTypes.CTIDebitRefundTFUpload, FinancialInterfaceTypes.RelianceDebitRefundTF, FinancialInterfaceTypes.CalbemexServiceDebitRefundTFUpload, FinancialInterfaceTypes.LegacyInmateRefundTFUpload, FinancialInterfaceTypes.ZenriVioRefundTFUpload, FinancialInterfaceTypes.RenmerenDebitRefundTFUpload, FinancialInterfaceTypes.QuaviLiaRefundTFUpload, FinancialInterfaceTypes.ComAppDebitRefundTFUpload, FinancialInterfaceTypes.TALSALIADebitRefundUpload, FinancialInterfaceTypes.HomeWAVDebitRefundTFUpload, FinancialInterfaceTypes.CSGDebitRefundUpload, FinancialInterfaceTypes.SyvedexDebitTimeRefundUpload, FinancialInterfaceTypes.EdovoDebitTimeRefundTFUpload
                            Try
                                'Changed to use interface
                                Dim serv As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService
                                Dim remoteTransactions(0) As AlvoZaKioskService.RemoteTransV2

                                remoteTransactions(0) = New AlvoZaKioskService.RemoteTransV2

                                With remoteTransactions(0)

                                    .Amount = trans.WriteAmount * -1
                                    .ATMCode = "DebitRefund"
                                    .ATMDatePosted = trans.DatePosted
                                    .ServerDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = "DBRF"
                                    .OtherFee = 0
                                    ' For refunds the resident is the secondary entity of the
                                    ' refund transaction rather than the primary one.
                                    .PhoneAccount = secEntity.ResidentIDString

                                    If Globals.GlobalSettings.UserOptions.OverridePhoneProviderID > 0 Then
                                        .PhoneProviderID = Globals.GlobalSettings.UserOptions.OverridePhoneProviderID
                                    Else
                                        Select Case Me.Type
                                            Case FinancialInterfaceTypes.CTIDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CTIPhoneProviderID
                                            Case FinancialInterfaceTypes.DRABEVOPinDebitRefundTFUpload, FinancialInterfaceTypes.GTLVACIRefundTFUpload, FinancialInterfaceTypes.GTLICMPinDebitRefundTFUpload, FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.DRABEVOPhoneProviderID
                                            Case FinancialInterfaceTypes.ICSPhoneTimeRefundTFUpload, FinancialInterfaceTypes.ZenriVioRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.ICSPhoneProviderID
                                            Case FinancialInterfaceTypes.InfinityDebitTimeRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.InfinityPhoneProviderID
                                                'Set the PhoneProviderID for Lattice refunds
                                            Case FinancialInterfaceTypes.LatticeDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.LatticePhoneProviderID
                                            Case FinancialInterfaceTypes.RenmerenDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.RenmerenInmatePhoneProviderID
                                            Case FinancialInterfaceTypes.RALSAVIADebitTimeRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.RALSAVIAPhoneProviderID
                                            Case FinancialInterfaceTypes.CysariaDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CysariaPhoneProviderID
                                            Case FinancialInterfaceTypes.CalbemexInterfaceRefundTFUpload, FinancialInterfaceTypes.CalbemexDebitInterfaceRefundTFUpload, FinancialInterfaceTypes.CalbemexServiceDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CalbemexPhoneProviderID
                                            Case FinancialInterfaceTypes.LegacyInmateRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.LegacyInmatePhoneProviderID
                                            Case FinancialInterfaceTypes.TelmateDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.TelmatePhoneProviderID
                                            Case FinancialInterfaceTypes.RelianceDebitRefundTF
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.ReliancePhoneProviderID
                                            Case FinancialInterfaceTypes.QuaviLiaRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.TurnkeyPhoneProviderID
                                            Case FinancialInterfaceTypes.TALSALIADebitRefundUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.TALSALIAPhoneProviderID
                                            Case FinancialInterfaceTypes.ComAppDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.ComAppPhoneProviderID
                                            Case FinancialInterfaceTypes.HomeWAVDebitRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.HomeWAVPhoneProviderID
                                            Case FinancialInterfaceTypes.CSGDebitRefundUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.CSGPhoneProviderID
                                            Case FinancialInterfaceTypes.SyvedexDebitTimeRefundUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.SyvedexPhoneProviderID
                                            Case FinancialInterfaceTypes.EdovoDebitTimeRefundTFUpload
                                                .PhoneProviderID = Globals.GlobalSettings.UserOptions.EdovoPhoneProviderID
                                        End Select
                                    End If
                                    .RecipientGUID = secEntity.GUIDRef
                                    ' Refund records never carry a fee, whatever
                                    ' ChargeCysariaDebitTimeFee is set to.
                                    .TFFee = 0
                                    .TransactionGUID = Guid
                                    .Type = Globals.AlvoZaRemoteTransTypes.LockdownPhoneDebitRefund
                                    .UserAgent = String.Empty

                                End With

                                ' The kiosk proxy here takes the service token as its first
                                ' argument, unlike the AlvoZaKioskSVC calls in the ACH cases.
                                Dim w As AlvoZaKioskService.wsSaveRemoteTransactionV2Response = serv.SaveRemoteTransactionsV2(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, remoteTransactions)

                                If w.ResultCode = AlvoZaKioskService.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf w.ResultCode = AlvoZaKioskService.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure.  Check Web Server for Error"
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' Void uploads point back at the original purchase: the original is
                        ' trans.OrigTransactionID, and the resident and the reversed GUID are
                        ' taken from it rather than from this transaction's entities.
                        Case FinancialInterfaceTypes.DebitTimeVoidTFUpload
                            Try
                                'Changed to call on service wrapper
                                Dim serv As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService

                                Dim remoteTransactions(0) As AlvoZaKioskService.RemoteTransV2

                                remoteTransactions(0) = New AlvoZaKioskService.RemoteTransV2

                                With remoteTransactions(0)

                                    ' The void is sent as a negative amount, so a 2000 purchase is
                                    ' voided as -2000.
                                    .Amount = trans.WriteAmount * -1
                                    .ATMCode = "DebitVoid"
                                    .ATMDatePosted = trans.DatePosted
                                    .ServerDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = "DBVD"
                                    .OtherFee = 0

                                    Dim tenList As New TransactionList
                                    tenList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.OrigTransactionID)
                                    ' When the original transaction is not found,
                                    ' ReversedTransactionGUID, PhoneAccount and RecipientGUID keep
                                    ' their defaults and the record is still sent.
                                    If tenList.Count > 0 Then
                                        Dim firList As New FinancialInterfaceList
                                        firList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, tenList(0).TransactionID)
                                        ' Every interface entry of the original transaction is
                                        ' scanned, and each one whose IsDebitTimeTFUpload is True
                                        ' overwrites ReversedTransactionGUID, so with several
                                        ' matches the last in list order is used.
                                        For Each fir As FinancialInterface In firList
                                            If fir.IsDebitTimeTFUpload Then
                                                .ReversedTransactionGUID = fir.Guid
                                            End If
                                        Next

                                        Dim fenList As New FinancialEntityList
                                        ' The resident is the original transaction's primary
                                        ' entity; if it is missing, PhoneAccount and RecipientGUID
                                        ' stay unset.
                                        fenList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, tenList(0).PrimaryEntityID)
                                        If fenList.Count > 0 Then
                                            .PhoneAccount = fenList(0).ResidentIDString
                                            .RecipientGUID = fenList(0).GUIDRef
                                        End If
                                    End If

                                    .TransactionGUID = Guid
                                    .Type = Globals.AlvoZaRemoteTransTypes.LockdownDebitTimeTransactionVoid
                                    .UserAgent = String.Empty

                                End With

                                Dim w As AlvoZaKioskService.wsSaveRemoteTransactionV2Response = serv.SaveRemoteTransactionsV2(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, remoteTransactions)

                                If w.ResultCode = AlvoZaKioskService.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf w.ResultCode = AlvoZaKioskService.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure.  Check Web Server for Error"
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' Web deposit confirmation tells the kiosk service that a web deposit was
                        ' imported. The deposit is identified by the remote ID stored in an
                        ' InterfaceTransactionDetail for this transaction, together with the
                        ' secondary entity and WriteAmount.
                        Case FinancialInterfaceTypes.WebDepositConfirmation
                            Try
                                'Changed to call on service wrapper
                                Dim serv As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService

                                Dim tdl As New InterfaceTransactionDetailList
                                ' Any stored interface record of this transaction is accepted,
                                ' whatever its interface code, and the first one found supplies
                                ' the ID.
                                tdl.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTransactionID, Me.TransactionID)

                                ' Without a stored remote ID there is nothing to confirm. The
                                ' Throw is inside the Try, so it becomes an Error and the entry
                                ' retries.
                                If tdl.Count = 0 Then
                                    Throw New Exception("Could not find interfacetransaction")
                                End If

                                Dim w As AlvoZaKioskService.WebDepositImportedResponse = serv.WebDepositImported(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, tdl(0).InterfaceTransactionID, secEntity.GUIDRef, trans.WriteAmount)

                                ' The service's response text is kept whether or not the call
                                ' succeeded.
                                t.Response = w.Response

                                If w.Success = True Then
                                    rc = ReturnCases.Success
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' LatticeDebitTime writes one XML file per purchase into the export folder
                        ' instead of calling a service.
                        Case FinancialInterfaceTypes.LatticeDebitTime
                            Try

                                Dim fee As Integer = 0

                                If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then 'Write the file and deduct the fee
                                    If Not detail Is Nothing Then 'Since detail is actually the class the contains the transaction, setting the fee to equal negative makes it a debit
                                        ' fee builds up a signed amount: it starts at minus the
                                        ' banking fee when charging is on, then WriteAmount less
                                        ' tax is added. BankingFee 300, WriteAmount 2000 and
                                        ' TaxAmount 150 give -300 + 1850 = 1550; with fee charging
                                        ' off and no tax the result is just WriteAmount.
                                        fee = (0 - detail.BankingFee)
                                    Else
                                        Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                    End If
                                End If

                                'Don't want to add the tax amount to the credit
                                If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                    ' A taxed bill needs the detail for TaxAmount, so a missing
                                    ' detail throws into the Catch rather than sending the gross
                                    ' amount.
                                    If detail Is Nothing Then
                                        Throw New Exception("Could not find detail for bill with tax")
                                    End If
                                    fee += (trans.WriteAmount - detail.TaxAmount)
                                Else
                                    fee += trans.WriteAmount
                                End If

                                ' With LatticeSSNAPIN on, the social security ID after trimming
                                ' and removing dashes must have at least 6 characters. A value of
                                ' 123-45 becomes 12345, only 5 characters, and throws into the
                                ' Catch.
                                If Globals.GlobalSettings.UserOptions.LatticeSSNAPIN = True Then
                                    If primaryEntity.SocialSecurityID.Trim.Replace("-", "").Length < 6 Then
                                        Throw New Exception("SSN is less than 6 digits.")
                                    End If
                                End If

                                Dim exp As New LatticeDebitTimeIO
                                ' The file name is ResidentID_TransactionID.xml inside
                                ' ICSEnforcerExportPath, so a rerun for the same transaction
                                ' writes to the same path.
                                exp.FileName = Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, primaryEntity.ResidentIDString & "_" & trans.TransactionID & ".xml")
                                ' The entry's own ID goes into the export along with the entity,
                                ' the signed amount and the transaction.
                                exp.ExportDebitPurchaseFile(primaryEntity, fee, trans, Me.FinancialInterfacesID)

                                'Properly set the return case
                                rc = ReturnCases.Success
                                ' In demo mode the file is still written, and GetDemoReturnCase is
                                ' then called with rc after the Success assignment.
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                ' Failures are logged with the full exception text and stored in
                                ' the attempt row, and rc becomes Error for retry.
                                EventLogEntry(Me.GetType, "Error processing Lattice Debit Time Transaction: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error

                            End Try

                            ' CreateTFUpload runs after the Try, so Error results also reach it.
                            Me.CreateTFUpload(rc, True, Type)

                        ' Real-time variant: GetInterfacePhoneTimeAmount supplies the amount and
                        ' LatticeDebitRealtimeTimeIO calls the configured endpoint with
                        ' ExportSiteCode as the site.
                        Case FinancialInterfaceTypes.LatticeDebitTimeRealTime
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim fee As Integer = 0

                                    fee = trans.GetInterfacePhoneTimeAmount()

                                    Dim exp As New LatticeDebitRealtimeTimeIO
                                    exp.LatticeServiceEndPoint = Globals.GlobalSettings.UserOptions.LatticePhoneTimeEndPoint
                                    exp.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode

                                    ' The same SSN length rule as the file-based branch applies
                                    ' before the remote call.
                                    If Globals.GlobalSettings.UserOptions.LatticeSSNAPIN = True Then
                                        If primaryEntity.SocialSecurityID.Trim.Replace("-", "").Length < 6 Then
                                            Throw New Exception("SSN is less than 6 digits.")
                                        End If
                                    End If

                                    Dim res As LatticeRealtimeDebitResponse = exp.ExecuteTransaction(primaryEntity, fee, trans, Me.FinancialInterfacesID)

                                    ' SUCCESS, DUPLICATE and any other status map to Success,
                                    ' Duplicate and Error, and each stores StatusReason as the
                                    ' response.
                                    If res.Status = LatticeRealtimeDebitResponse.Types.SUCCESS Then
                                        rc = ReturnCases.Success
                                        t.Response = res.StatusReason
                                    ElseIf res.Status = LatticeRealtimeDebitResponse.Types.DUPLICATE Then
                                        rc = ReturnCases.Duplicate
                                        t.Response = res.StatusReason
                                    Else
                                        rc = ReturnCases.Error

                                        t.Response = res.StatusReason
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error processing Lattice Real time Debit Time Transaction: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try

                            Me.CreateTFUpload(rc, True, Type)

                        ' This branch adds funds through LegacyInmatePhones.AddDebitTime with the
                        ' transaction ID and the amount from GetInterfacePhoneTimeAmount.
                        Case FinancialInterfaceTypes.LegacyInmateDebitTime
                            'Legacy Inmate Phones version
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                    Dim fee As Integer = 0

                                    fee = trans.GetInterfacePhoneTimeAmount()

                                    Dim resp As LegacyInmateProxy.wsLegacyAddFundInmateDebitAcct = LegacyInmatePhones.AddDebitTime(primaryEntity, fee, trans.TransactionID)

                                    ' AuthCode is compared as exact text. Any code other than the
                                    ' two handled is an Error stored as code - message, for
                                    ' example 012 - message text.
                                    If resp.AuthCode = "000" Then 'SUCCESS
                                        rc = ReturnCases.Success
                                        t.Response = resp.Message
                                    ElseIf resp.AuthCode = "007" Then 'DUPLICATE
                                        rc = ReturnCases.Duplicate
                                        t.Response = resp.Message
                                    Else
                                        rc = ReturnCases.Error

                                        t.Response = resp.AuthCode & " - " & resp.Message
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error processing Legacy Debit Time Transaction: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)

                        ' Real-time purchase on PhoneInterfaceServiceEndpoint, a setting the
                        ' ComApp branches also read. Its statuses map like those of the Lattice
                        ' real-time branch.
                        Case FinancialInterfaceTypes.RenmerenDebitTimeRealTime
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                    Dim fee As Integer = 0

                                    fee = trans.GetInterfacePhoneTimeAmount()

                                    'Using Lattice code as the base, changed from Lattice to Renmeren
                                    Dim exp As New RenmerenDebitTimeRealTimeIO
                                    exp.RenmerenServiceEndpoint = Globals.GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                                    exp.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                    Dim res As RenmerenRealtimeDebitResponse = exp.ExecuteTransaction(primaryEntity, fee, trans, Me.FinancialInterfacesID)

                                    If res.Status = RenmerenRealtimeDebitResponse.Types.SUCCESS Then
                                        rc = ReturnCases.Success
                                        t.Response = res.StatusReason
                                    ElseIf res.Status = RenmerenRealtimeDebitResponse.Types.DUPLICATE Then
                                        rc = ReturnCases.Duplicate
                                        t.Response = res.StatusReason
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = res.StatusReason
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If

                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error processing Renmeren Real time Debit Time Transaction: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try

                            Me.CreateTFUpload(rc, True, Type)

                        ' RALSAVIA purchase: the amount follows the CysariaDebitTime rule,
                        ' WriteAmount less tax and less the banking fee when charging is on, and
                        ' is sent with the transaction ID.
                        Case FinancialInterfaceTypes.RALSAVIADebitTime
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim nci As New RALSAVIADebitTime
                                    Dim temAmt As Integer
                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        temAmt = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        temAmt = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            temAmt = temAmt - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If

                                    ' Results other than Failure, Success or Duplicate leave rc at
                                    ' its starting Error.
                                    Dim res As RALSAVIADebitTime.CustomerUpdateResponses = nci.PurchaseDebitTime(primaryEntity, temAmt, trans.TransactionID)
                                    If res = RALSAVIADebitTime.CustomerUpdateResponses.Failure Then
                                        rc = ReturnCases.Error

                                    ElseIf res = RALSAVIADebitTime.CustomerUpdateResponses.Success Then
                                        rc = ReturnCases.Success

                                    ElseIf res = RALSAVIADebitTime.CustomerUpdateResponses.Duplicate Then

                                        rc = ReturnCases.Duplicate
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If

                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting RALSAVIA debit file: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try

                            Me.CreateTFUpload(rc, True, Type)
                        ' Syvedex purchase with the same amount rule. Response flags are checked
                        ' in the order Success, IsDuplicateTransaction, then a non-empty
                        ' ErrorMessage; a response with none of these leaves rc at its starting
                        ' Error with no log entry.
                        Case FinancialInterfaceTypes.SyvedexDebitTimePurchase
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim walletInterface As New SyvedexDebitService
                                    Dim amount As Integer
                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        amount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        amount = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            amount = amount - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If

                                    Dim res As SyvedexDebitTimeProxy.LanlaLinResponseModel = walletInterface.DebitPurchase(primaryEntity, amount, trans.TransactionID)

                                    If res.Success Then
                                        rc = ReturnCases.Success
                                    ElseIf res.IsDuplicateTransaction Then

                                        rc = ReturnCases.Duplicate
                                    ElseIf Not res.ErrorMessage = "" Then
                                        rc = ReturnCases.Error
                                        EventLogEntry(Me.GetType, "Error during DebitPurchase: " & res.ErrorMessage, EventLogType.Error)
                                    End If

                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If

                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting Syvedex debit file: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' RALSAVIA refund calls the remote refund only while TransactionID is
                        ' still 0. newTranId, passed to the refund call, is then stored as
                        ' TransactionID; once it is nonzero, a rerun takes the Else and reports
                        ' Success without calling again.
                        Case FinancialInterfaceTypes.RALSAVIADebitRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                        Dim nci As New RALSAVIADebitTime
                                        Dim newTranId As Integer = 0

                                        'Changed to use entity
                                        Dim fenl As New FinancialEntityList
                                        ' The entity is taken from this entry's EntityID, not from
                                        ' a transaction, since none was loaded while TransactionID
                                        ' was 0.
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                        Dim fee As FinancialEntity

                                        ' The entity found through EntityID is used when one
                                        ' exists; only when that lookup finds nothing is the
                                        ' loaded transaction's secondary entity used instead.
                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            'inmate should really never be used since there should always be an transaction id
                                            'but will leave here to allow pending uploads to finish
                                            fee = secEntity
                                        End If

                                        ' This entry's FinancialInterfacesID is passed as the
                                        ' refund's identifier.
                                        Dim res As RALSAVIADebitTime.CustomerUpdateResponses = nci.RefundDebitTime(fee, Me.FinancialInterfacesID, newTranId)
                                        ' TransactionID is assigned even when the call fails, so
                                        ' the value left in newTranId decides whether the next run
                                        ' calls again.
                                        Me.TransactionID = newTranId
                                        If res = RALSAVIADebitTime.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error

                                        ElseIf res = RALSAVIADebitTime.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success

                                        ElseIf res = RALSAVIADebitTime.CustomerUpdateResponses.Duplicate Then

                                            rc = ReturnCases.Duplicate
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing RALSAVIA refund file: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If

                            ' The follow-on upload is created only when none exists yet for the
                            ' current TransactionID, so reruns after the refund do not queue a
                            ' second upload.
                            If Not UploadExistsForTransaction(Me.TransactionID) Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If

                        ' Syvedex refund, using the same call-once rule as the RALSAVIA refund:
                        ' the remote refund runs only while TransactionID is 0, and its newTranId
                        ' is stored afterwards.
                        Case FinancialInterfaceTypes.SyvedexDebitTimeRefund
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                        Dim syvedexService As New SyvedexDebitService
                                        Dim newTranId As Integer = 0

                                        'Changed to use entity
                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                        Dim fee As FinancialEntity

                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            'inmate should really never be used since there should always be an transaction id
                                            'but will leave here to allow pending uploads to finish
                                            fee = secEntity
                                        End If

                                        ' The response flags are checked in the same order as for
                                        ' the purchase; a response with none set leaves rc at
                                        ' Error.
                                        Dim res As SyvedexDebitTimeProxy.LanlaLinResponseModel = syvedexService.DebitRefund(fee, Me.FinancialInterfacesID, newTranId)
                                        Me.TransactionID = newTranId

                                        If res.Success Then
                                            rc = ReturnCases.Success
                                        ElseIf res.IsDuplicateTransaction Then
                                            rc = ReturnCases.Duplicate
                                        ElseIf Not res.ErrorMessage = "" Then
                                            rc = ReturnCases.Error
                                            EventLogEntry(Me.GetType, "Error during DebitRefund: " & res.ErrorMessage, EventLogType.Error)
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing Syvedex refund file: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If

                            ' As above, an upload is queued only when none exists for the
                            ' resulting TransactionID.
                            If Not UploadExistsForTransaction(Me.TransactionID) Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If

                        ' Telmate purchase with the same amount rule: WriteAmount less tax, less
                        ' the banking fee when charging is on.
                        Case FinancialInterfaceTypes.TelmateDebitPurchase
                            Try

                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then


                                    Dim amount As Integer

                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        amount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        amount = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            amount = amount - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If


                                    Dim telmate As New TelmateInterface

                                    Dim response As TelmateResponse = telmate.PurchaseDebitTime(primaryEntity, amount, trans.TransactionID)

                                    ' Failure and Duplicate copy the error message when one is
                                    ' present; Success leaves the response empty.
                                    If TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure Then
                                        rc = ReturnCases.Error
                                        If Not TelmateResponse.ErrorMessage Is Nothing Then
                                            t.Response = TelmateResponse.ErrorMessage
                                        End If
                                    ElseIf TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Success Then
                                        rc = ReturnCases.Success

                                    ElseIf TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Duplicate Then
                                        rc = ReturnCases.Duplicate
                                        If Not TelmateResponse.ErrorMessage Is Nothing Then
                                            t.Response = TelmateResponse.ErrorMessage
                                        End If
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting Telmate debit time: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' Telmate refund, using the call-once rule: the remote refund runs only
                        ' while TransactionID is 0, and the returned ID is stored on the entry.
                        Case FinancialInterfaceTypes.TelmateDebitRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                        Dim telmate As New TelmateInterface
                                        Dim newTranId As Integer = 0
                                        Dim response As New TelmateResponse

                                        'Changed to use entity
                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                        Dim fee As FinancialEntity

                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            'inmate should really never be used since there should always be an transaction id
                                            'but will leave here to allow pending uploads to finish
                                            fee = secEntity
                                        End If


                                        ' RefundDebitTime is called through the TelmateInterface
                                        ' type name rather than through the telmate instance
                                        ' created above.
                                        response = TelmateInterface.RefundDebitTime(fee, Me.FinancialInterfacesID, newTranId)
                                        Me.TransactionID = newTranId

                                        If TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error
                                            If Not TelmateResponse.ErrorMessage Is Nothing Then
                                                t.Response = TelmateResponse.ErrorMessage
                                            End If
                                        ElseIf TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success
                                            ' On Success the message is copied only when no
                                            ' transaction ID came back, so the attempt row
                                            ' explains a refund without a local transaction.
                                            If Me.TransactionID = 0 Then
                                                If Not TelmateResponse.ErrorMessage Is Nothing Then
                                                    t.Response = TelmateResponse.ErrorMessage
                                                End If
                                            End If
                                        ElseIf TelmateResponse.CustomerResponse = TelmateResponse.CustomerUpdateResponses.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            If Not TelmateResponse.ErrorMessage Is Nothing Then
                                                t.Response = TelmateResponse.ErrorMessage
                                            End If
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing Telmate refund: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If


                            ' Unlike the RALSAVIA refund, the upload also needs TransactionID
                            ' above 0, so a refund that produced no transaction ID queues nothing.
                            If Not UploadExistsForTransaction(Me.TransactionID) AndAlso Me.TransactionID > 0 Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If
                        ' TALSALIA purchase identifies the purchase by the transaction's
                        ' GUIDReference. A non-Success response records the resident ID and adds
                        ' one to Attempts before the closing retry check, and this branch queues
                        ' no TF upload.
                        Case FinancialInterfaceTypes.TALSALIADebitTimePurchase
                            Try

                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                    Dim amount As Integer

                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        amount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        amount = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            amount = amount - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If

                                    ' The amount follows the same tax and banking fee rule as the
                                    ' other direct purchases.
                                    Dim response As TALSALIADebitTimeProxy.TALSALIAResponseCodes = TALSALIAPhoneInterface.PurchasePhoneTime(primaryEntity, amount, trans.GUIDReference)


                                    If response = TALSALIADebitTimeProxy.TALSALIAResponseCodes.Success Then

                                        rc = ReturnCases.Success

                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error for residentId: " & primaryEntity.ResidentIDString
                                        Attempts += 1
                                    End If

                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error making TALSALIA PIN Purchase: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try

                        ' CTI purchase with the usual amount rule; Failure and Duplicate store the
                        ' fixed texts Error and Duplicate.
                        Case FinancialInterfaceTypes.CTIDebitTime
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim cti As New CTIPhoneInterface
                                    Dim amount As Integer

                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        amount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        amount = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            amount = amount - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If

                                    Dim res As CTIPhoneInterface.CustomerUpdateResponses = cti.PurchaseDebitTime(primaryEntity, amount, trans.TransactionID)

                                    If res = CTIPhoneInterface.CustomerUpdateResponses.Failure Then
                                        rc = ReturnCases.Error
                                        t.Response = "Error"

                                    ElseIf res = CTIPhoneInterface.CustomerUpdateResponses.Success Then
                                        rc = ReturnCases.Success

                                    ElseIf res = CTIPhoneInterface.CustomerUpdateResponses.Duplicate Then

                                        rc = ReturnCases.Duplicate
                                        t.Response = "Duplicate"
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting CTI debit file: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try

                            Me.CreateTFUpload(rc, True, Type)
                        ' CTI refund, using the call-once rule, passes secEntity directly and does
                        ' not look up Me.EntityID as the other refund branches do.
                        Case FinancialInterfaceTypes.CTIDebitRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                        Dim cti As New CTIPhoneInterface
                                        Dim newTranId As Integer = 0
                                        Dim res As CTIPhoneInterface.CustomerUpdateResponses
                                        res = cti.RefundDebitTime(secEntity, Me.FinancialInterfacesID, newTranId)
                                        Me.TransactionID = newTranId
                                        If res = CTIPhoneInterface.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error
                                        ElseIf res = CTIPhoneInterface.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success
                                        ElseIf res = CTIPhoneInterface.CustomerUpdateResponses.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing CTI refund file: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If


                            ' An upload is queued only when none exists for the current
                            ' TransactionID.
                            If Not UploadExistsForTransaction(Me.TransactionID) Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If

                        ' Reliance purchase: the client object is configured from settings for
                        ' each attempt, and the amount comes from GetInterfacePhoneTimeAmount.
                        Case FinancialInterfaceTypes.RelianceDebitTime
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim reliance As New RelianceDebitTime
                                    Dim amount As Integer
                                    Dim result As RelianceDebitTimeService.inmateOperationResult

                                    Dim transId As Integer = 0

                                    amount = trans.GetInterfacePhoneTimeAmount()

                                    reliance.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                    reliance.VendorID = Globals.GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                                    reliance.WsUserName = Globals.GlobalSettings.UserOptions.CysariaWSUserID
                                    reliance.WsPassword = Globals.GlobalSettings.UserOptions.CysariaWSUserKey
                                    reliance.WsEndpoint = Globals.GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                                    reliance.UsePhoneOrderID = Globals.GlobalSettings.UserOptions.UsePhoneOrderID
                                    reliance.WsCertificateName = Globals.GlobalSettings.UserOptions.RelianceCertificateName

                                    ' transId starts at 0 and is passed with the call.
                                    result = reliance.CreditInmateFunds(primaryEntity, amount, transId)

                                    ' resultOk False is an Error that stores the remote message;
                                    ' anything else is Success.
                                    If result.resultOk = False Then
                                        rc = ReturnCases.Error
                                        t.Response = result.resultMessage
                                    Else
                                        rc = ReturnCases.Success
                                    End If

                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting Reliance debit time: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)

                        ' Reliance refund, using the call-once rule, is sent as DeleteInmate. Only
                        ' Failure and Success are mapped, so any other response leaves rc at
                        ' Error.
                        Case FinancialInterfaceTypes.RelianceDebitRefund
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                        Dim reliance As New RelianceDebitTime
                                        Dim newTransId As Integer = 0

                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                        Dim fee As FinancialEntity
                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            fee = secEntity 'we need to have a transaction for refund
                                        End If

                                        reliance.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                        reliance.VendorID = Globals.GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                                        reliance.WsUserName = Globals.GlobalSettings.UserOptions.CysariaWSUserID
                                        reliance.WsPassword = Globals.GlobalSettings.UserOptions.CysariaWSUserKey
                                        reliance.WsEndpoint = Globals.GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                                        reliance.UsePhoneOrderID = Globals.GlobalSettings.UserOptions.UsePhoneOrderID
                                        reliance.WsCertificateName = Globals.GlobalSettings.UserOptions.RelianceCertificateName

                                        Dim response As RelianceDebitTime.CustomerUpdateResponses = reliance.DeleteInmate(fee, newTransId)
                                        ' TransactionID is stored whatever the response, as in the
                                        ' other refund branches.
                                        Me.TransactionID = newTransId

                                        If response = RelianceDebitTime.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error
                                        ElseIf response = RelianceDebitTime.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error exporting Reliance refund: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                rc = ReturnCases.Success
                            End If

                            If Not UploadExistsForTransaction(Me.TransactionID) Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If

                        ' Inmate create and reopen share one call: activeFlag is True only for the
                        ' reopen type and is passed to CreateOrUpdate.
                        Case FinancialInterfaceTypes.RelianceDebitTimeInmateCreate, FinancialInterfaceTypes.RelianceDebitTimeInmateReopen
                            Dim fenl As New FinancialEntityList
                            Dim activeFlag As Boolean = False

                            If Me.Type = FinancialInterfaceTypes.RelianceDebitTimeInmateReopen Then
                                activeFlag = True
                            End If

                            fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                            ' A missing entity throws outside any Try, so the exception leaves the
                            ' method before the final saves.
                            If fenl.Count > 0 Then
                                primaryEntity = fenl(0)

                                'Below is a call to the class to update the inmates settings. 
                                Dim reliance As New RelianceDebitTime()
                                reliance.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                reliance.VendorID = Globals.GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                                reliance.WsUserName = Globals.GlobalSettings.UserOptions.CysariaWSUserID
                                reliance.WsPassword = Globals.GlobalSettings.UserOptions.CysariaWSUserKey
                                reliance.WsEndpoint = Globals.GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                                reliance.UsePhoneOrderID = Globals.GlobalSettings.UserOptions.UsePhoneOrderID
                                reliance.WsCertificateName = Globals.GlobalSettings.UserOptions.RelianceCertificateName

                                Dim errMessage As String = String.Empty
                                ' errMessage is passed with the call and becomes the response when
                                ' the call returns False.
                                Dim result As Boolean = reliance.CreateOrUpdate(primaryEntity, activeFlag, errMessage)
                                If result = True Then
                                    rc = ReturnCases.Success
                                Else
                                    rc = ReturnCases.Error
                                    t.Response = errMessage
                                End If
                            Else
                                Throw New Exception("Could not find inmate with entity id " & Me.EntityID & " for financial interface transaction " & Me.FinancialInterfacesID)
                            End If

                        ' Banking fee and commission uploads go to
                        ' LockdownWeb.SaveRemoteTransaction, which takes a single record rather
                        ' than an array.
                        Case FinancialInterfaceTypes.TFBankingFee1Upload, FinancialInterfaceTypes.TFCommissionUpload
                            Try
                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                Dim peType As Integer

                                ' The bill type picks the remote record type; a bill type not
                                ' listed becomes Unspecified and is still sent.
                                If trans.BillType = Transaction.BillTypeEnum.ATMBankingFee Then
                                    peType = Globals.AlvoZaRemoteTransTypes.AtmBankingFee
                                ElseIf trans.BillType = Transaction.BillTypeEnum.BookingBankingFee Then
                                    peType = Globals.AlvoZaRemoteTransTypes.BookingBankingFee
                                ElseIf trans.BillType = Transaction.BillTypeEnum.OtherBankingFee Then
                                    peType = Globals.AlvoZaRemoteTransTypes.OtherBankingFee
                                ElseIf trans.BillType = Transaction.BillTypeEnum.CommissionTransfer Then
                                    peType = Globals.AlvoZaRemoteTransTypes.CommissionFee
                                Else
                                    peType = Globals.AlvoZaRemoteTransTypes.Unspecified
                                End If
                                With remoteTransactions(0)
                                    .Amount = trans.WriteAmount
                                    ' ATMCode is CommissionFee only for commission transfers;
                                    ' every other bill type, including Unspecified, is labelled
                                    ' BankingFee1.
                                    If peType = Globals.AlvoZaRemoteTransTypes.CommissionFee Then
                                        .ATMCode = "CommissionFee"
                                    Else
                                        .ATMCode = "BankingFee1"
                                    End If
                                    .ATMDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = String.Empty
                                    .OtherFee = 0
                                    .PhoneAccount = primaryEntity.ResidentIDString
                                    .PhoneProviderID = 0
                                    .RecipientGUID = primaryEntity.GUIDRef
                                    .TFFee = 0
                                    ' TransactionGUID is this entry's Guid, which the refund
                                    ' branch later sends as ReversingTransactionGUID.
                                    .TransactionGUID = Me.Guid
                                    .ReversingTransactionGUID = Guid.Empty
                                    .Type = peType
                                    .UserAgent = String.Empty
                                End With

                                ' The call passes the token, the single record and an answer token
                                ' built by WSTokenManager from GetCreds. Duplicate maps to
                                ' Duplicate, which completes the entry without marking success.
                                Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                remoteTransactions(0),
                                                                                                                                WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure. " & wks.Message.ToString
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                    rc = ReturnCases.Duplicate
                                    t.Response = "Duplicate Upload"
                                Else
                                    rc = ReturnCases.Error
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' Fee refunds find the entry of the original fee: through
                        ' CreditOrigTransID for commission refunds and through OrigTransactionID
                        ' for banking fee refunds.
                        Case FinancialInterfaceTypes.TFBankingFee1RefundUpload, FinancialInterfaceTypes.TFCommissionRefundUpload
                            Try
                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                Dim peType As Integer

                                'Orig Trans ID
                                Dim firList As New FinancialInterfaceList
                                If Me.Type = FinancialInterfaceTypes.TFCommissionRefundUpload Then
                                    firList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, trans.CreditOrigTransID)
                                ElseIf Me.Type = FinancialInterfaceTypes.TFBankingFee1RefundUpload Then
                                    firList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, trans.OrigTransactionID)
                                End If

                                If firList.Count > 0 Then
                                    ' CustomerCode comes from the facility of the original entry,
                                    ' looked up in the cached Facilities list, so the reversal
                                    ' carries the original site code rather than the current one.
                                    Dim originalFacility As Facility = Globals.GlobalSettings.Facilities.Find(FacilityList.FindEnum.ByFacilityID, firList(0).FacilityID)
                                    If Not IsNothing(originalFacility) Then
                                        ' Void types mirror the purchase mapping, except that
                                        ' commission voids key on CommissionCredit rather than
                                        ' CommissionTransfer.
                                        If trans.BillType = Transaction.BillTypeEnum.ATMBankingFee Then
                                            peType = Globals.AlvoZaRemoteTransTypes.AtmBankingFeeVoid
                                        ElseIf trans.BillType = Transaction.BillTypeEnum.BookingBankingFee Then
                                            peType = Globals.AlvoZaRemoteTransTypes.BookingBankingFeeVoid
                                        ElseIf trans.BillType = Transaction.BillTypeEnum.OtherBankingFee Then
                                            peType = Globals.AlvoZaRemoteTransTypes.OtherBankingFeeVoid
                                        ElseIf trans.BillType = Transaction.BillTypeEnum.CommissionCredit Then
                                            peType = Globals.AlvoZaRemoteTransTypes.CommissionFeeVoid
                                        Else
                                            peType = Globals.AlvoZaRemoteTransTypes.Unspecified
                                        End If
                                        With remoteTransactions(0)
                                            .Amount = trans.WriteAmount * -1
                                            If peType = Globals.AlvoZaRemoteTransTypes.CommissionFeeVoid Then
                                                .ATMCode = "CommissionFeeRefund"
                                            Else
                                                .ATMCode = "BankingFee1Refund"
                                            End If
                                            .ATMDatePosted = trans.DatePosted
                                            .CustomerCode = originalFacility.UserOptions.CreditCardSiteCode
                                            .DateUploaded = DateTime.Now
                                            .DepositorGUID = Guid.Empty
                                            .DepositorIP = String.Empty
                                            .GCNumber = 0
                                            .Last4CC = String.Empty
                                            .OtherFee = 0
                                            .PhoneAccount = primaryEntity.ResidentIDString
                                            .PhoneProviderID = 0
                                            .RecipientGUID = primaryEntity.GUIDRef
                                            .TFFee = 0
                                            .TransactionGUID = Me.Guid
                                            ' ReversingTransactionGUID is the Guid of the first
                                            ' original entry found, which the original upload sent
                                            ' as its TransactionGUID.
                                            .ReversingTransactionGUID = firList(0).Guid
                                            .Type = peType
                                            .UserAgent = String.Empty
                                        End With

                                        Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                        remoteTransactions(0),
                                                                                                                                        WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                        If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                            rc = ReturnCases.Success
                                            t.Response = "Success"
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                            rc = ReturnCases.Error
                                            t.Response = "Remote Failure. " & wks.Message.ToString
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate Upload"
                                        Else
                                            rc = ReturnCases.Error
                                        End If
                                    Else
                                        ' A missing facility or a missing original entry throws
                                        ' inside the Try, so each becomes an Error that is
                                        ' retried.
                                        Throw New Exception("Could not locate the facility associated with the original interface.")
                                    End If
                                Else
                                    Throw New Exception("There is no original interface to pull the refund from.")
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try

                        ' Deposit fee uploads name the resident from the parent transaction's
                        ' secondary entity, since the fee transaction itself is linked to that
                        ' parent.
                        Case FinancialInterfaceTypes.WesternUnionDepositFee, FinancialInterfaceTypes.WesternUnionWebDepositFee
                            Try
                                Dim transList As New TransactionList
                                Dim parentTrans As Transaction
                                Dim temEntity As FinancialEntity


                                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.ParentTransactionID)
                                ' Details are loaded but only the parent's SecEntityID is read
                                ' from it.
                                transList.LoadDetailList()


                                If transList.Count Then
                                    parentTrans = transList(0)

                                    ' entList already held the primary entity from the top of the
                                    ' method. It is queried again here, and entList(0) is read
                                    ' from the new result.
                                    entList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, parentTrans.SecEntityID)

                                    If entList.Count Then
                                        temEntity = entList(0)
                                    Else
                                        Throw New Exception("Could not load secondary entity for Western Union Deposit fee transaction " & parentTrans.TransactionID)
                                    End If

                                Else
                                    Throw New Exception(String.Format("Cannot find parent transaction for TransID {0} for Western Union Deposit Fee", trans.TransactionID))
                                End If

                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                Dim peType As Integer

                                If trans.BillType = Transaction.BillTypeEnum.WesternUnionDepositFee Then
                                    peType = Globals.AlvoZaRemoteTransTypes.WesternUnionDepositFee
                                ElseIf trans.BillType = Transaction.BillTypeEnum.WesternUnionWebDepositFee Then
                                    peType = Globals.AlvoZaRemoteTransTypes.WesternUnionWebDepositFee
                                Else
                                    peType = Globals.AlvoZaRemoteTransTypes.Unspecified
                                End If
                                With remoteTransactions(0)
                                    .Amount = trans.WriteAmount
                                    ' The web and non-web fee types differ only in ATMCode and
                                    ' record type; the bill type, not the interface type, picks
                                    ' both.
                                    If trans.BillType = Transaction.BillTypeEnum.WesternUnionWebDepositFee Then
                                        .ATMCode = "WesternUnionWebDepositFee"
                                    Else
                                        .ATMCode = "WesternUnionDepositFee"
                                    End If

                                    .ATMDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    ' DateUploaded uses DateNow here, where the other upload cases
                                    ' use DateTime.Now.
                                    .DateUploaded = DateNow()
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = String.Empty
                                    .OtherFee = 0
                                    .PhoneAccount = temEntity.ResidentIDString
                                    .PhoneProviderID = 0
                                    .RecipientGUID = temEntity.GUIDRef
                                    .TFFee = 0
                                    .TransactionGUID = Me.Guid
                                    .ReversingTransactionGUID = Guid.Empty
                                    .Type = peType
                                    .UserAgent = String.Empty
                                End With

                                Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                remoteTransactions(0),
                                                                                                                                WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure. " & wks.Message.ToString
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                    rc = ReturnCases.Duplicate
                                    t.Response = "Duplicate Upload"
                                Else
                                    rc = ReturnCases.Error
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try

                        ' Deposit fee refund: the same resident lookup as the fee branch, with the
                        ' reversal linked to the original entry of trans.OrigTransactionID.
                        Case FinancialInterfaceTypes.WesternUnionDepositFeeRefund, FinancialInterfaceTypes.WesternUnionWebDepositFeeRefund
                            Try
                                Dim transList As New TransactionList
                                Dim parentTrans As Transaction
                                Dim temEntity As FinancialEntity


                                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.ParentTransactionID)
                                transList.LoadDetailList()


                                If transList.Count Then
                                    parentTrans = transList(0)

                                    entList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, parentTrans.SecEntityID)

                                    If entList.Count Then
                                        temEntity = entList(0)
                                    Else
                                        Throw New Exception("Could not load secondary entity for Western Union Deposit fee transaction " & parentTrans.TransactionID)
                                    End If

                                Else
                                    Throw New Exception(String.Format("Cannot find parent transaction for TransID {0} for Western Union Deposit Fee", trans.TransactionID))
                                End If

                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                Dim peType As Integer


                                Dim firList As New FinancialInterfaceList
                                firList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, trans.OrigTransactionID)


                                If firList.Count > 0 Then
                                    Dim origFacility As Facility
                                    Dim top As New FacilityList
                                    ' This branch loads the facility from the database through
                                    ' FacilityList, where the other refund branches use the cached
                                    ' Globals.GlobalSettings.Facilities.
                                    top.DBFind(FacilityList.DBFindEnum.ByFacilityID, firList(0).FacilityID, True)
                                    If Not top Is Nothing Then
                                        If top.Count > 0 Then
                                            origFacility = top(0)
                                        End If
                                    End If
                                    ' Without the facility the refund cannot carry a site code, so
                                    ' the branch throws into the Catch and records Error.
                                    If Not IsNothing(origFacility) Then
                                        If trans.BillType = Transaction.BillTypeEnum.WesternUnionDepositFee Then
                                            peType = Globals.AlvoZaRemoteTransTypes.WesternUnionDepositFeeVoid
                                        ElseIf trans.BillType = Transaction.BillTypeEnum.WesternUnionWebDepositFee Then
                                            peType = Globals.AlvoZaRemoteTransTypes.WesternUnionWebDepositFeeVoid
                                        Else
                                            peType = Globals.AlvoZaRemoteTransTypes.Unspecified
                                        End If
                                        With remoteTransactions(0)
                                            .Amount = trans.WriteAmount * -1
                                            If trans.BillType = Transaction.BillTypeEnum.WesternUnionWebDepositFee Then
                                                .ATMCode = "WesternUnionWebDepositFeeRefund"
                                            Else
                                                .ATMCode = "WesternUnionDepositFeeRefund"
                                            End If

                                            .ATMDatePosted = trans.DatePosted
                                            .CustomerCode = origFacility.UserOptions.CreditCardSiteCode
                                            .DateUploaded = DateNow()
                                            .DepositorGUID = Guid.Empty
                                            .DepositorIP = String.Empty
                                            .GCNumber = 0
                                            .Last4CC = String.Empty
                                            .OtherFee = 0
                                            .PhoneAccount = temEntity.ResidentIDString
                                            .PhoneProviderID = 0
                                            .RecipientGUID = temEntity.GUIDRef
                                            .TFFee = 0
                                            .TransactionGUID = Me.Guid
                                            .ReversingTransactionGUID = firList(0).Guid
                                            .Type = peType
                                            .UserAgent = String.Empty
                                        End With

                                        Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                        remoteTransactions(0),
                                                                                                                                        WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                        If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                            rc = ReturnCases.Success
                                            t.Response = "Success"
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                            rc = ReturnCases.Error
                                            t.Response = "Remote Failure. " & wks.Message.ToString
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate Upload"
                                        Else
                                            rc = ReturnCases.Error
                                        End If
                                    Else
                                        Throw New Exception("Could not locate the facility associated with the original interface.")
                                    End If
                                Else
                                    Throw New Exception("There is no original interface to pull the refund from.")
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try

                        ' Deposit fee upload with the same parent-transaction resident lookup.
                        ' Unlike the neighbouring cases, the Catch stores only ex.Message.
                        Case FinancialInterfaceTypes.MoneyGramV2DepositFee
                            Try
                                Dim transList As New TransactionList
                                Dim parentTrans As Transaction
                                Dim temEntity As FinancialEntity


                                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.ParentTransactionID)
                                transList.LoadDetailList()


                                If transList.Count Then
                                    parentTrans = transList(0)

                                    entList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, parentTrans.SecEntityID)

                                    If entList.Count Then
                                        temEntity = entList(0)
                                    Else
                                        Throw New Exception("Could not load secondary entity for MoneyGram Deposit fee transaction " & parentTrans.TransactionID)
                                    End If

                                Else
                                    Throw New Exception(String.Format("Cannot find parent transaction for TransID {0} for MoneyGram Deposit Fee", trans.TransactionID))
                                End If

                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                Dim peType As Integer

                                ' Any bill type other than MoneyGramV2DepositFee is sent as
                                ' Unspecified.
                                If trans.BillType = Transaction.BillTypeEnum.MoneyGramV2DepositFee Then
                                    peType = Globals.AlvoZaRemoteTransTypes.MoneyGramDepositFee
                                Else
                                    peType = Globals.AlvoZaRemoteTransTypes.Unspecified
                                End If
                                With remoteTransactions(0)
                                    .Amount = trans.WriteAmount
                                    .ATMCode = "MoneyGramDepositFee"
                                    .ATMDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateNow()
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = String.Empty
                                    .OtherFee = 0
                                    .PhoneAccount = temEntity.ResidentIDString
                                    .PhoneProviderID = 0
                                    .RecipientGUID = temEntity.GUIDRef
                                    .TFFee = 0
                                    .TransactionGUID = Me.Guid
                                    .ReversingTransactionGUID = Guid.Empty
                                    .Type = peType
                                    .UserAgent = String.Empty

                                End With

                                Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                remoteTransactions(0),
                                                                                                                                WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure. " & wks.Message.ToString
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                    rc = ReturnCases.Duplicate
                                    t.Response = "Duplicate Upload"
                                Else
                                    rc = ReturnCases.Error
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.Message
                            End Try

                        ' Refund counterpart with the negated amount, the original entry's Guid as
                        ' ReversingTransactionGUID and the original facility's site code.
                        Case FinancialInterfaceTypes.MoneyGramV2DepositFeeRefund
                            Try
                                Dim transList As New TransactionList
                                Dim parentTrans As Transaction
                                Dim temEntity As FinancialEntity


                                transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.ParentTransactionID)
                                transList.LoadDetailList()

                                If transList.Count Then
                                    parentTrans = transList(0)

                                    entList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, parentTrans.SecEntityID)

                                    If entList.Count Then
                                        temEntity = entList(0)
                                    Else
                                        Throw New Exception("Could not load secondary entity for MoneyGram Deposit fee transaction " & parentTrans.TransactionID)
                                    End If

                                Else
                                    Throw New Exception(String.Format("Cannot find parent transaction for TransID {0} for MoneyGram Deposit Fee", trans.TransactionID))
                                End If

                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                Dim peType As Integer


                                Dim firList As New FinancialInterfaceList
                                firList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, trans.OrigTransactionID)


                                If firList.Count > 0 Then
                                    Dim top As Facility = Globals.GlobalSettings.Facilities.Find(FacilityList.FindEnum.ByFacilityID, firList(0).FacilityID)

                                    If Not IsNothing(top) Then
                                        If trans.BillType = Transaction.BillTypeEnum.MoneyGramV2DepositFee Then
                                            peType = Globals.AlvoZaRemoteTransTypes.MoneyGramDepositFeeVoid
                                        Else
                                            peType = Globals.AlvoZaRemoteTransTypes.Unspecified
                                        End If
                                        With remoteTransactions(0)
                                            .Amount = trans.WriteAmount * -1
                                            .ATMCode = "MoneyGramDepositFeeRefund"
                                            .ATMDatePosted = trans.DatePosted
                                            .CustomerCode = top.UserOptions.CreditCardSiteCode
                                            .DateUploaded = DateNow()
                                            .DepositorGUID = Guid.Empty
                                            .DepositorIP = String.Empty
                                            .GCNumber = 0
                                            .Last4CC = String.Empty
                                            .OtherFee = 0
                                            .PhoneAccount = temEntity.ResidentIDString
                                            .PhoneProviderID = 0
                                            .RecipientGUID = temEntity.GUIDRef
                                            .TFFee = 0
                                            .TransactionGUID = Me.Guid
                                            .ReversingTransactionGUID = firList(0).Guid
                                            .Type = peType
                                            .UserAgent = String.Empty
                                        End With

                                        Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                        remoteTransactions(0),
                                                                                                                                        WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                        If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                            rc = ReturnCases.Success
                                            t.Response = "Success"
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                            rc = ReturnCases.Error
                                            t.Response = "Remote Failure. " & wks.Message.ToString
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate Upload"
                                        Else
                                            rc = ReturnCases.Error
                                        End If
                                    Else
                                        Throw New Exception("Could not locate the facility associated with the original interface.")
                                    End If
                                Else
                                    Throw New Exception("There is no original interface to pull the refund from.")
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.Message
                            End Try

                        ' DRABEVOPin purchase checks first whether the resident account exists. An
                        ' existing account gets a deposit, while a missing one is created with the
                        ' amount as its opening deposit. This branch has no Try.
                        Case FinancialInterfaceTypes.DRABEVOPinDebitTime
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                Dim amount As Integer
                                Dim InmateExists As Boolean

                                ' The existence check runs before the amount is computed, and a
                                ' failure here escapes the method.
                                InmateExists = DRABEVOPinServicePhoneTime.InmateExists(primaryEntity)

                                If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                    amount = trans.WriteAmount - trans.Detail.TaxAmount
                                Else
                                    amount = trans.WriteAmount
                                End If

                                If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                    If Not detail Is Nothing Then
                                        amount = amount - detail.BankingFee
                                    Else
                                        Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                    End If
                                End If

                                If InmateExists Then

                                    Dim depReturn As DRABEVOServiceProxy.DepositReturn
                                    depReturn = DRABEVOPinServicePhoneTime.PostTransaction(primaryEntity, amount, Me.Guid)
                                    If depReturn.RequestStatus Then
                                        rc = ReturnCases.Success
                                    Else
                                        ' ErrorCode 126 maps to Duplicate and completes the entry.
                                        ' Any other error is stored as Error code: n -
                                        ' description.
                                        If depReturn.RequestStatus = False AndAlso depReturn.ErrorCode = 126 Then  'transaction has already been processed
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate transaction"
                                        Else
                                            rc = ReturnCases.Error
                                            t.Response = "Error code: " & depReturn.ErrorCode & " - " & depReturn.ErrorDescription
                                        End If
                                    End If

                                Else
                                    Dim accountReturn As DRABEVOServiceProxy.AddAccountReturn
                                    ' Creation passes the same amount and Guid, so the same
                                    ' code-126 rule applies to the new-account path.
                                    accountReturn = DRABEVOPinServicePhoneTime.CreateInmate(primaryEntity, amount, Me.Guid)
                                    If accountReturn.RequestStatus Then
                                        rc = ReturnCases.Success
                                    Else
                                        If accountReturn.RequestStatus = False AndAlso accountReturn.ErrorCode = 126 Then  'transaction has already been processed
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate transaction"
                                        Else
                                            rc = ReturnCases.Error
                                            t.Response = "Error code: " & accountReturn.ErrorCode & " - " & accountReturn.ErrorDescription
                                        End If
                                    End If
                                End If


                            Else
                                GetDemoReturnCase(rc, trans)
                            End If
                            ' Unlike most purchase branches, this one passes False as
                            ' CreateTFUpload's second argument.
                            Me.CreateTFUpload(rc, False, Type)

                        ' Calbemex service purchase: the web client is configured from settings
                        ' for each attempt and the amount comes from GetInterfacePhoneTimeAmount.
                        Case FinancialInterfaceTypes.CalbemexServiceDebitTime
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                    Dim web As New CalbemexWebInterface
                                    web.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                    web.CustomerID = Globals.GlobalSettings.UserOptions.CysariaWSUserID
                                    web.UserName = Globals.GlobalSettings.UserOptions.CysariaWSUserKey
                                    web.EndPoint = Globals.GlobalSettings.UserOptions.CalbemexWebEndPoint
                                    web.ProxyEndPoint = Globals.GlobalSettings.UserOptions.CalbemexWebProxyEndPoint

                                    Dim amount As Integer
                                    amount = trans.GetInterfacePhoneTimeAmount()
                                    ' Me.Guid identifies the transaction remotely, so a repeat of
                                    ' the same entry can come back as the duplicate status handled
                                    ' below.
                                    Dim transResponse As CalbemexProxy.Response = web.ProccessTransaction(primaryEntity, amount, Me.Guid)

                                    If CalbemexWebInterface.IsSuccessful(transResponse) Then
                                        rc = ReturnCases.Success
                                    Else
                                        ' The duplicate status maps to Duplicate with a fixed
                                        ' text; other failures store the status code and message.
                                        If transResponse.StatusCode = CalbemexWebInterface.StatusCodes.AddFundsFailureDuplicateTransaction Then  'transaction has already been processed
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate transaction"
                                        Else
                                            rc = ReturnCases.Error
                                            t.Response = "Error code: " & transResponse.StatusCode & " - " & transResponse.StatusMessage
                                        End If
                                    End If

                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                                ' CreateTFUpload sits inside the Try, so an exception before it
                                ' skips the upload for this attempt.
                                Me.CreateTFUpload(rc, True, Type)
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try

                        ' DRABEVOPin inmate create updates an existing account or creates a new
                        ' one with a zero opening amount. When the entity lookup finds nothing, rc
                        ' stays Error with no response.
                        Case FinancialInterfaceTypes.DRABEVOPinInmateCreate

                            Dim fenl As New FinancialEntityList
                            fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                            If fenl.Count > 0 Then
                                primaryEntity = fenl(0)

                                'Check if the inmate is already exists and call the appropriate service
                                Dim InmateExists As Boolean

                                InmateExists = DRABEVOPinServicePhoneTime.InmateExists(primaryEntity)

                                If InmateExists Then

                                    Dim modifyReturn As DRABEVOServiceProxy.ModifyReturn
                                    modifyReturn = DRABEVOPinServicePhoneTime.UpdateInmate(primaryEntity, Me.Guid)
                                    If modifyReturn.RequestStatus Then
                                        rc = ReturnCases.Success
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error code: " & modifyReturn.ErrorCode & " - " & modifyReturn.ErrorDescription
                                    End If

                                Else
                                    Dim accountReturn As DRABEVOServiceProxy.AddAccountReturn
                                    accountReturn = DRABEVOPinServicePhoneTime.CreateInmate(primaryEntity, 0L, Me.Guid)
                                    If accountReturn.RequestStatus Then
                                        rc = ReturnCases.Success
                                    Else
                                        ' ErrorCode 117 on creation maps to Duplicate and
                                        ' completes the entry.
                                        If accountReturn.RequestStatus = False AndAlso accountReturn.ErrorCode = 117 Then  'Inmate has already been added
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate inmate"
                                        Else
                                            rc = ReturnCases.Error
                                            t.Response = "Error code: " & accountReturn.ErrorCode & " - " & accountReturn.ErrorDescription
                                        End If
                                    End If
                                End If

                            End If

                        ' Calbemex inmate create or update runs only when
                        ' SendCreateUpdateToCalbemex is on; with it off the entry completes as
                        ' Success without any call.
                        Case FinancialInterfaceTypes.CalbemexServiceInmateCreate
                            Try
                                If Globals.GlobalSettings.UserOptions.SendCreateUpdateToCalbemex = True Then
                                    Dim web As New CalbemexWebInterface
                                    Dim fenl As New FinancialEntityList
                                    web.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                    web.CustomerID = Globals.GlobalSettings.UserOptions.CysariaWSUserID
                                    web.UserName = Globals.GlobalSettings.UserOptions.CysariaWSUserKey
                                    web.EndPoint = Globals.GlobalSettings.UserOptions.CalbemexWebEndPoint
                                    web.ProxyEndPoint = Globals.GlobalSettings.UserOptions.CalbemexWebProxyEndPoint


                                    fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                                    ' The list is a new object and never Nothing, so fenl(0) is
                                    ' always read; an empty lookup throws there into the Catch.
                                    If Not fenl Is Nothing Then
                                        primaryEntity = fenl(0)
                                    End If

                                    ' The third argument False is passed to CreateOrUpdate, with
                                    ' Me.Guid as the request identifier.
                                    Dim transResponse As CalbemexProxy.Response = web.CreateOrUpdate(primaryEntity, Me.Guid, False)

                                    If CalbemexWebInterface.IsSuccessful(transResponse) Then
                                        rc = ReturnCases.Success
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error code: " & transResponse.StatusCode & " - " & transResponse.StatusMessage
                                    End If
                                Else
                                    rc = ReturnCases.Success
                                End If

                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try

                        ' GTLVACI purchase: the resident is looked up remotely first, and money is
                        ' posted only when the account exists and belongs to the configured
                        ' GTLVACIDebitInterfaceSiteNumber.
                        Case FinancialInterfaceTypes.GTLVACIDebitTime
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                Dim amount As Integer

                                'check it the inmate exists in DRABEVO SYMERIA
                                Dim getResult As New GTLVACIPhoneTime.GetInmateInfoResponse
                                getResult = GTLVACIPhoneTime.GetInmateInfo(primaryEntity)

                                If getResult.GetInmateInfoResult = GTLVACIPhoneTime.GTLVACICompletionCodes.Success Then
                                    ' A found account on another site number is refused with an
                                    ' Error, so it is retried until the retry limit closes the
                                    ' entry.
                                    If getResult.SiteNumber = Globals.GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber Then 'this will be the default site number that will be reconciled too

                                        ' The amount follows the usual rule: WriteAmount less tax,
                                        ' less the banking fee when charging is on.
                                        If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                            amount = trans.WriteAmount - trans.Detail.TaxAmount
                                        Else
                                            amount = trans.WriteAmount
                                        End If

                                        If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                            If Not detail Is Nothing Then
                                                amount = amount - detail.BankingFee
                                            Else
                                                Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                            End If
                                        End If

                                        'Post the transaction
                                        Dim depReturn As GTLVACIPhoneTime.InmateDepositResponse
                                        ' The deposit goes to the site number the lookup reported,
                                        ' which the check above requires to equal the configured
                                        ' one.
                                        depReturn = GTLVACIPhoneTime.PostTransaction(primaryEntity, amount, getResult.SiteNumber)
                                        'mark as complete and set response codes
                                        Select Case depReturn.InmateDepositResult
                                            Case GTLVACIPhoneTime.IPResult.GD_OK
                                                rc = ReturnCases.Success
                                            Case GTLVACIPhoneTime.IPResult.GD_INVALID_FMT
                                                rc = ReturnCases.Error
                                                t.Response = "Error 1 passed back from DRABEVO SYMERIA, Invalid format"
                                            Case GTLVACIPhoneTime.IPResult.GD_SYS_ERR
                                                rc = ReturnCases.Error
                                                t.Response = "Error 2 passed back from DRABEVO SYMERIA, system error on their side."
                                            Case GTLVACIPhoneTime.IPResult.GD_OTHER
                                                rc = ReturnCases.Error
                                                t.Response = "Error 3 passed back from DRABEVO SYMERIA, " & depReturn.sLog
                                            Case Else
                                                rc = ReturnCases.Error
                                                t.Response = "Unexpected error passed back from DRABEVO SYMERIA, error code: " & depReturn.InmateDepositResult & " - " & depReturn.sLog
                                        End Select
                                    Else
                                        'This else would represent 'Inmate is in LMBO' from the excel spec
                                        rc = ReturnCases.Error
                                        t.Response = "Inmate " & primaryEntity.DisplayNameID & " is in LMBO and can not have a transaction done to his account."
                                    End If
                                Else
                                    rc = ReturnCases.Error
                                    t.Response = "Inmate " & primaryEntity.DisplayNameID & " doesn't exist."
                                End If

                            Else
                                GetDemoReturnCase(rc, trans)
                            End If

                            Me.CreateTFUpload(rc, True, Type)
                        ' GTLVACI inmate create: a remote lookup decides between updating and
                        ' creating, and both go to the site number that the lookup reported.
                        Case FinancialInterfaceTypes.GTLVACIInmateCreate


                            Dim fenl As New FinancialEntityList
                            fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                            If fenl.Count > 0 Then

                                Dim tfEnt As FinancialEntity = fenl(0)
                                Dim getResult As New GTLVACIPhoneTime.GetInmateInfoResponse

                                getResult = GTLVACIPhoneTime.GetInmateInfo(tfEnt)

                                ' A successful lookup means the account exists and is modified;
                                ' any other lookup result is treated as a missing account and
                                ' created.
                                If getResult.GetInmateInfoResult = GTLVACIPhoneTime.GTLVACICompletionCodes.Success Then 'inmate exists so modify

                                    'Modify the Primary Entity
                                    Dim modifyReturn As GTLVACIPhoneTime.ChangeInmateResponse
                                    modifyReturn = GTLVACIPhoneTime.UpdateInmate(tfEnt, getResult.SiteNumber)

                                    'set the return case accordingly
                                    Select Case modifyReturn.ChangeInmateResult
                                        Case GTLVACIPhoneTime.IPResult.IPC_OK
                                            rc = ReturnCases.Success
                                        Case GTLVACIPhoneTime.IPResult.IPC_INVALID_FMT
                                            rc = ReturnCases.Error
                                            t.Response = "Error 1 passed back from DRABEVO SYMERIA, Invalid format"
                                        Case GTLVACIPhoneTime.IPResult.IPC_SYS_ERR
                                            rc = ReturnCases.Error
                                            t.Response = "Error 2 passed back from DRABEVO SYMERIA, system error on their side."
                                        Case GTLVACIPhoneTime.IPResult.IPC_OTHER
                                            rc = ReturnCases.Error
                                            t.Response = "Error 3 passed back from DRABEVO SYMERIA, " & modifyReturn.sLog
                                        Case Else
                                            rc = ReturnCases.Error
                                            t.Response = "Unexpected error passed back from DRABEVO SYMERIA, error code: " & modifyReturn.ChangeInmateResult & " - " & modifyReturn.sLog
                                    End Select

                                Else 'user doesn't exist so create it

                                    Dim accountReturn As GTLVACIPhoneTime.AddInmateResponse
                                    accountReturn = GTLVACIPhoneTime.CreateInmate(tfEnt, getResult.SiteNumber)
                                    'set the return case accordingly

                                    Select Case accountReturn.AddInmateResult
                                        Case GTLVACIPhoneTime.IPResult.IPA_OK
                                            rc = ReturnCases.Success
                                        Case GTLVACIPhoneTime.IPResult.IPA_INVALID_FMT
                                            rc = ReturnCases.Error
                                            t.Response = "Error 1 passed back from DRABEVO SYMERIA, Invalid format"
                                        Case GTLVACIPhoneTime.IPResult.IPA_SYS_ERR
                                            rc = ReturnCases.Error
                                            t.Response = "Error 2 passed back from DRABEVO SYMERIA, system error on their side."
                                        Case GTLVACIPhoneTime.IPResult.IPA_OTHER
                                            rc = ReturnCases.Error
                                            t.Response = "Error 3 passed back from DRABEVO SYMERIA, " & accountReturn.sLog
                                        Case Else
                                            rc = ReturnCases.Error
                                            t.Response = "Unexpected error passed back from DRABEVO SYMERIA, error code: " & accountReturn.AddInmateResult & " - " & accountReturn.sLog

                                    End Select

                                End If

                            End If
                        ' PIN update reads the resident's PIN from the remote lookup and saves its
                        ' last four characters locally as the phone password.
                        Case FinancialInterfaceTypes.GTLVACIUpdatePin
                            Try
                                Dim fenl As New FinancialEntityList
                                fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                If fenl.Count > 0 Then
                                    Dim tfEnt As FinancialEntity = fenl(0)
                                    Dim getResult As New GTLVACIPhoneTime.GetInmateInfoResponse
                                    Dim newPin As String
                                    getResult = GTLVACIPhoneTime.GetInmateInfo(tfEnt)

                                    If getResult.GetInmateInfoResult = GTLVACIPhoneTime.GTLVACICompletionCodes.Success Then 'inmate exists so modify

                                        'truncate pin @ last 4
                                        newPin = getResult.Pin.Substring(getResult.Pin.Length - 4)
                                        tfEnt.PhonePassword = CInt(newPin)
                                        ' The entity row is saved here, before the closing saves
                                        ' of the entry and attempt.
                                        tfEnt.DBUpdate()

                                        'mark as success in interfaces
                                        rc = ReturnCases.Success
                                        t.Response = "Success"
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error code " & getResult.GetInmateInfoResult
                                    End If
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                ' Only the stack trace of the exception is stored, without its
                                ' message.
                                t.Response = "Local Exception: " & ex.StackTrace
                            End Try

                        ' GTLICMPin purchase builds the signed amount like the Lattice file
                        ' branch: minus the banking fee when charging, plus WriteAmount less tax.
                        ' When charging is off, amount starts at Integer's default 0.
                        Case FinancialInterfaceTypes.GTLICMPinDebitTime
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                Dim amount As Integer

                                If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                    If Not detail Is Nothing Then
                                        amount = (0 - detail.BankingFee)
                                    Else
                                        Throw New Exception("THere is no transaction detail for transaction " & trans.TransactionID)
                                    End If
                                End If

                                If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                    If detail Is Nothing Then
                                        Throw New Exception("Could not find detail for bill with tax")
                                    End If
                                    amount += (trans.WriteAmount - detail.TaxAmount)
                                Else
                                    amount += trans.WriteAmount
                                End If

                                Dim depReturn As GTLICMPinService.InmateDepositReply
                                ' Both this entry's Guid and the transaction ID are sent with the
                                ' deposit.
                                depReturn = GTLICMPinServicePhoneTime.PostTransaction(primaryEntity, amount, Me.Guid, trans.TransactionID)
                                If depReturn.RequestStatus Then
                                    rc = ReturnCases.Success
                                Else
                                    ' ErrorCode 900 maps to Duplicate. ErrorCode 933 triggers a
                                    ' local refund of the transaction through
                                    ' LocalDebitTransactionRefund instead of a retry.
                                    If depReturn.RequestStatus = False AndAlso depReturn.ErrorCode = 900 Then  'transaction has already been processed
                                        rc = ReturnCases.Duplicate
                                        t.Response = "Duplicate transaction"
                                    ElseIf depReturn.RequestStatus = False AndAlso depReturn.ErrorCode = 933 Then
                                        Dim refErr As String = String.Empty
                                        Dim refStatus As Boolean = GTLICMPinServicePhoneTime.LocalDebitTransactionRefund(primaryEntity, trans, detail, refErr)
                                        If refStatus Then
                                            rc = ReturnCases.Success
                                            t.Response = "Balance Threshold - Refund initiated"
                                            ' go False skips t.DBUpdate and Me.DBUpdate at the
                                            ' end, so the Success result and IsComplete of this
                                            ' attempt are not saved by this method after the local
                                            ' refund.
                                            go = False
                                        Else
                                            rc = ReturnCases.Error
                                            ' A failed local refund is an Error whose text
                                            ' includes refErr, and the entry stays open for retry.
                                            t.Response = String.Format("Balance Threshold - Error during refund: {0}", refErr)
                                        End If
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error code: " & depReturn.ErrorCode & " - " & depReturn.ErrorDescription
                                    End If
                                End If
                            Else
                                GetDemoReturnCase(rc, trans)
                            End If
                            ' CreateTFUpload runs for every result here, including the
                            ' balance-threshold refund.
                            Me.CreateTFUpload(rc, True, Type)
                        ' Create and reopen share one path: shouldReactivate is True only for the
                        ' reopen type and is passed when updating an existing account.
                        Case FinancialInterfaceTypes.GTLICMPinInmateCreate, FinancialInterfaceTypes.GTLICMPinInmateReopen
                            Dim shouldReactivate As Boolean = False
                            If Type = FinancialInterfaceTypes.GTLICMPinInmateReopen Then
                                shouldReactivate = True
                            End If
                            Dim fenl As New FinancialEntityList
                            fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                            If fenl.Count > 0 Then
                                primaryEntity = fenl(0)

                                'Check if the inmate is already exists and call the appropriate service
                                Dim isExistsInmAccount As Boolean = GTLICMPinServicePhoneTime.InmateExists(primaryEntity)

                                If isExistsInmAccount Then

                                    Dim modifyReturn As GTLICMPinService.InmateAccountModifyReply
                                    modifyReturn = GTLICMPinServicePhoneTime.UpdateInmate(primaryEntity, Me.Guid, shouldReactivate)
                                    If modifyReturn.RequestStatus Then
                                        rc = ReturnCases.Success
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error code: " & modifyReturn.ErrorCode & " - " & modifyReturn.ErrorDescription
                                    End If

                                Else

                                    Dim accountReturn As GTLICMPinService.InmateAccountAddReply
                                    accountReturn = GTLICMPinServicePhoneTime.CreateInmate(primaryEntity, Me.Guid)
                                    If accountReturn.RequestStatus Then
                                        rc = ReturnCases.Success
                                    Else
                                        ' ErrorCode 1 on creation maps to Duplicate and completes
                                        ' the entry.
                                        If accountReturn.RequestStatus = False AndAlso accountReturn.ErrorCode = 1 Then  'Inmate has already been added
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate inmate"
                                        Else
                                            rc = ReturnCases.Error
                                            t.Response = "Error code: " & accountReturn.ErrorCode & " - " & accountReturn.ErrorDescription
                                        End If
                                    End If
                                End If

                            Else
                                ' A missing entity throws outside any Try and leaves the method
                                ' before the final saves.
                                Throw New Exception("Could not find inmate with entity id " & Me.EntityID & " for financial interface transaction " & Me.FinancialInterfacesID)
                            End If
                        ' No remote call is made for this type; it completes as Success on its
                        ' first attempt.
                        Case FinancialInterfaceTypes.GTLICMPinDebitTimePinUpdate
                            'all actions are done via web service:
                            rc = ReturnCases.Success
                        ' The WR debit card fee is uploaded as a positive WRDebitFeePayment record
                        ' for the primary entity, keyed by this entry's Guid.
                        Case FinancialInterfaceTypes.WRDebitCardTFUpload
                            Try
                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans
                                With remoteTransactions(0)
                                    .Amount = trans.WriteAmount
                                    .ATMCode = "WRFee"
                                    .ATMDatePosted = trans.DatePosted
                                    .CustomerCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode
                                    .DateUploaded = DateTime.Now
                                    .DepositorGUID = Guid.Empty
                                    .DepositorIP = String.Empty
                                    .GCNumber = 0
                                    .Last4CC = String.Empty
                                    .OtherFee = 0
                                    .PhoneAccount = primaryEntity.ResidentIDString
                                    .PhoneProviderID = 0
                                    .RecipientGUID = primaryEntity.GUIDRef
                                    .TFFee = 0
                                    .TransactionGUID = Me.Guid
                                    .ReversingTransactionGUID = Guid.Empty
                                    .Type = Globals.AlvoZaRemoteTransTypes.WRDebitFeePayment
                                    .UserAgent = String.Empty
                                End With

                                Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                              remoteTransactions(0),
                                                                                                                              WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                    rc = ReturnCases.Error
                                    t.Response = "Remote Failure. " & wks.Message.ToString
                                ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                    rc = ReturnCases.Duplicate
                                    t.Response = "Duplicate Upload"
                                Else
                                    rc = ReturnCases.Error
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try

                        ' The WR fee refund links to the original entry of trans.OrigTransactionID
                        ' and uses that entry's facility for the site code.
                        Case FinancialInterfaceTypes.WRDebitCardRefundTFUpload
                            Try

                                Dim w As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim remoteTransactions(0) As LockdownTransactionsWeb.RemoteTrans
                                remoteTransactions(0) = New LockdownTransactionsWeb.RemoteTrans

                                'Orig Trans ID
                                Dim firList As New FinancialInterfaceList
                                If Me.Type = FinancialInterfaceTypes.WRDebitCardRefundTFUpload Then
                                    firList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, trans.OrigTransactionID)
                                End If

                                If firList.Count > 0 Then
                                    Dim originalFacility As Facility = Globals.GlobalSettings.Facilities.Find(FacilityList.FindEnum.ByFacilityID, firList(0).FacilityID)
                                    If Not IsNothing(originalFacility) Then
                                        With remoteTransactions(0)
                                            .Amount = trans.WriteAmount * -1
                                            .ATMCode = "WRFeeRefund"
                                            .ATMDatePosted = trans.DatePosted
                                            .CustomerCode = originalFacility.UserOptions.CreditCardSiteCode
                                            .DateUploaded = DateTime.Now
                                            .DepositorGUID = Guid.Empty
                                            .DepositorIP = String.Empty
                                            .GCNumber = 0
                                            .Last4CC = String.Empty
                                            .OtherFee = 0
                                            .PhoneAccount = primaryEntity.ResidentIDString
                                            .PhoneProviderID = 0
                                            .RecipientGUID = primaryEntity.GUIDRef
                                            .TFFee = 0
                                            .TransactionGUID = Me.Guid
                                            .ReversingTransactionGUID = firList(0).Guid
                                            .Type = Globals.AlvoZaRemoteTransTypes.WRDebitFeePaymentVoid
                                            .UserAgent = String.Empty
                                        End With

                                        Dim wks As LockdownTransactionsWeb.wsSaveRemoteTransactionResponse = w.SaveRemoteTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                                                            remoteTransactions(0),
                                                                                                                                            WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                        If wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Success Then
                                            rc = ReturnCases.Success
                                            t.Response = "Success"
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Failure Then
                                            rc = ReturnCases.Error
                                            t.Response = "Remote Failure. " & wks.Message.ToString
                                        ElseIf wks.ResultCode = LockdownTransactionsWeb.ResultCodes.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            t.Response = "Duplicate Upload"
                                        Else
                                            rc = ReturnCases.Error
                                        End If
                                    Else
                                        Throw New Exception("Could not locate the facility associated with the original interface.")
                                    End If
                                Else
                                    Throw New Exception("There is no original interface to pull the refund from.")
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try


                            'INFINITY PHONE TIME
                        Case FinancialInterfaceTypes.InfinityDebitTime
                            ' Infinity purchase builds the signed amount like the GTLICMPin branch
                            ' and posts it with the transaction ID; this branch has no Try.
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                Dim amount As Integer

                                If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                    If Not detail Is Nothing Then
                                        amount = (0 - detail.BankingFee)
                                    Else
                                        Throw New Exception("THere is no transaction detail for transaction " & trans.TransactionID)
                                    End If
                                End If

                                If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                    If detail Is Nothing Then
                                        Throw New Exception("Could not find detail for bill with tax")
                                    End If
                                    amount += (trans.WriteAmount - detail.TaxAmount)
                                Else
                                    amount += trans.WriteAmount
                                End If

                                Dim response As InfinityDebit.ResponseObject = InfinityDebit.PostBalance(primaryEntity, amount, trans.TransactionID)
                                If response.Success Then
                                    rc = ReturnCases.Success
                                Else
                                    ' DuplicateTrans maps to Duplicate without a response text;
                                    ' other failures store the error message.
                                    If response.DuplicateTrans Then
                                        rc = ReturnCases.Duplicate
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = "Error: " & response.ErrorMsg
                                    End If
                                End If
                            Else
                                GetDemoReturnCase(rc, trans)
                            End If
                            Me.CreateTFUpload(rc, True, Type)

                        ' ACH settlement uploads a transfer between two bank accounts looked up
                        ' from the cached list: the transaction's own account and the detail's
                        ' TargetBankAccountID.
                        Case FinancialInterfaceTypes.AchSettlementUpload
                            Try
                                Dim w As IFacilityAchService = ServiceWrappers.GetFacilityAchService
                                Dim origAccount As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, trans.BankAccountID)
                                Dim targetAccount As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, trans.Detail.TargetBankAccountID)

                                ' Account numbers, routing numbers, amount, posting date, the
                                ' fixed InDatabaseSettlement type, the transaction GUID and its ID
                                ' are sent together; a GUIDReference that is not a valid GUID
                                ' throws into the Catch.
                                Dim transresp As FacilityAch.UploadSettlementResponse = w.UploadSettlement(origAccount.MicrAccount, origAccount.Routing,
                                                                                 targetAccount.MicrAccount, targetAccount.Routing,
                                                                                 trans.WriteAmount, trans.DatePosted,
                                                                                 FacilityAch.TransTypes.InDatabaseSettlement, New Guid(trans.GUIDReference),
                                                                                 trans.TransactionID)
                                ' Four responses are mapped; any other leaves rc at its starting
                                ' Error with an empty response.
                                If transresp.Response = FacilityAch.Responses.Duplicate Then
                                    rc = ReturnCases.Duplicate
                                    t.Response = "Duplicate"
                                ElseIf transresp.Response = FacilityAch.Responses.GeneralFailure Then
                                    rc = ReturnCases.Error
                                    t.Response = "General Error"
                                ElseIf transresp.Response = FacilityAch.Responses.UnknownDestination Then
                                    rc = ReturnCases.Error
                                    t.Response = "Unknown Destination Account"
                                ElseIf transresp.Response = FacilityAch.Responses.Success Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' Notify tells the ACH service that the batch named by the transaction's
                        ' trimmed GUID was imported; False from the service is an Error that is
                        ' retried.
                        Case FinancialInterfaceTypes.AchSettlementUpdateNotify
                            Try
                                Dim w As IFacilityAchService = ServiceWrappers.GetFacilityAchService
                                Dim ret As Boolean = w.BatchImported(New Guid(trans.GUIDReference.Trim))
                                If ret Then
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                Else
                                    rc = ReturnCases.Error
                                    t.Response = "Received an unknown error while attempting to notify about the batch import. Please contact LanlaLin."
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = "Local Exception: " & ex.ToString
                            End Try
                        ' ICSPhoneTimeDebit writes a purchase XML file into
                        ' ICSPhoneTimeExportPath, named from the secondary entity ID and the
                        ' transaction ID.
                        Case FinancialInterfaceTypes.ICSPhoneTimeDebit
                            Try
                                Dim exp As New ICSPhoneTimeExport
                                exp.FileName = Path.Combine(Globals.GlobalSettings.UserOptions.ICSPhoneTimeExportPath, "PhoneTimePurchase_ " & trans.SecEntityID & "_" & trans.TransactionID & ".xml")
                                exp.ExportPurchaseFile(trans)
                                rc = ReturnCases.Success
                                t.Response = "Success"

                                ' Demo mode keeps the file but calls GetDemoReturnCase with rc
                                ' after the Success assignment.
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try

                            Me.CreateTFUpload(rc, True, Type)

                        ' Calbemex debit writes a text file into a debit subfolder of
                        ' ICSEnforcerExportPath, creating the folder first when it is missing.
                        Case FinancialInterfaceTypes.CalbemexDebitInterface
                            Try
                                Dim exp As New CalbemexDebitSCPInterface

                                ' CreateDirectory also creates any missing parent folders, so only
                                ' the base path setting needs to name a real location.
                                If Not System.IO.Directory.Exists(Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "debit")) Then
                                    System.IO.Directory.CreateDirectory(Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "debit"))
                                End If

                                exp._NameOfFile = Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "debit\" & "PhoneTimePurchase_" & trans.SecEntityID & "_" & trans.TransactionID & ".txt")

                                exp.ExportDebitPurchase(trans)
                                rc = ReturnCases.Success
                                t.Response = "Success"

                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                            Me.CreateTFUpload(rc, True, Type)

                        ' RentanexDebit exports the purchase through RentaNexPhoneExport; any
                        ' exception is an Error, and the upload is queued either way.
                        Case FinancialInterfaceTypes.RentanexDebit
                            Try
                                Dim exp As New RentaNexPhoneExport
                                exp.ExportDebitPurchase(trans)
                                rc = ReturnCases.Success
                                t.Response = "Success"
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' LANVAVIO purchase sends the GetInterfacePhoneTimeAmount value for the
                        ' primary entity; returning without an exception counts as Success.
                        Case FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit
                            Try
                                Dim exp As New ICMVPhoneTime
                                Dim amount As Integer
                                amount = trans.GetInterfacePhoneTimeAmount()
                                exp.PurchasePhoneTime(primaryEntity, amount)
                                rc = ReturnCases.Success
                                t.Response = "Success"

                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' These refund types make no remote call: they complete as Success, or
                        ' with GetDemoReturnCase applied in demo mode, and only queue the TF
                        ' upload.
                        Case FinancialInterfaceTypes.DRABEVOPinDebitRefund, FinancialInterfaceTypes.GTLVACIRefund, FinancialInterfaceTypes.GTLICMPinDebitRefund, FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefund, FinancialInterfaceTypes.ICSPhoneTimeRefund, FinancialInterfaceTypes.CalbemexDebitInterfaceRefund, FinancialInterfaceTypes.CysariaDebitRefund, FinancialInterfaceTypes.InfinityDebitTimeRefund, FinancialInterfaceTypes.CalbemexServiceDebitRefund, FinancialInterfaceTypes.LegacyInmateRefund, FinancialInterfaceTypes.ZenriVioRefundUpload, FinancialInterfaceTypes.TALSALIADebitRefund

                            rc = ReturnCases.Success
                            t.Response = "Success"
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                GetDemoReturnCase(rc, trans)
                            End If
                            ' The upload's second argument is False only for
                            ' DRABEVOPinDebitRefund.
                            Me.CreateTFUpload(rc, Type <> FinancialInterfaceTypes.DRABEVOPinDebitRefund, Type)

                        ' Bill confirmation asks the web service whether the transaction GUID was
                        ' received. There is no Try, so an unparseable GUID or a service failure
                        ' leaves the method before the final saves.
                        Case FinancialInterfaceTypes.EmailBillConfirmation
                            Dim web As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                            Dim w As LockdownTransactionsWeb.VerifyEmailBillResult = web.VerifyEmailBill(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode, New Guid(trans.GUIDReference), WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))

                            ' A result outside the three handled leaves rc at its starting Error
                            ' with an empty response.
                            If w.Result = LockdownTransactionsWeb.Results.Success Then
                                rc = ReturnCases.Success
                                t.Response = "Success"
                            ElseIf w.Result = LockdownTransactionsWeb.Results.GeneralFailure Then
                                rc = ReturnCases.Error
                                t.Response = "Error on Web Server"
                            ElseIf w.Result = LockdownTransactionsWeb.Results.MessageNotFound Then
                                rc = ReturnCases.Error
                                t.Response = "Message guid " & Me.Transaction.GUIDReference & " not found on server"
                            End If
                        ' GoldPass fund confirmation follows the same pattern, using the
                        ' TransResults codes; a not-found result names the GUID in the response.
                        Case FinancialInterfaceTypes.GoldPassBillConfirmation
                            Dim web As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                            Dim w As LockdownTransactionsWeb.VerifyTimedProductTransaction = web.VerifyGoldPassFund(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                              Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode, New Guid(trans.GUIDReference),
                                                                                              WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))

                            If w.Result = LockdownTransactionsWeb.TransResults.Success Then
                                rc = ReturnCases.Success
                                t.Response = "Success"
                            ElseIf w.Result = LockdownTransactionsWeb.TransResults.GeneralFailure Then
                                rc = ReturnCases.Error
                                t.Response = "Error on Web Server"
                            ElseIf w.Result = LockdownTransactionsWeb.TransResults.TransactionNotFound Then
                                rc = ReturnCases.Error
                                t.Response = "Transaction guid " & Me.Transaction.GUIDReference & " not found on server"
                            End If
                        ' GoldPass refund confirmation, identical to the fund check apart from the
                        ' service method.
                        Case FinancialInterfaceTypes.GoldPassRefundConfirmation
                            Dim web As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                            Dim w As LockdownTransactionsWeb.VerifyTimedProductTransaction = web.VerifyGoldPassRefund(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                                Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode, New Guid(trans.GUIDReference),
                                                                                                WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))

                            If w.Result = LockdownTransactionsWeb.TransResults.Success Then
                                rc = ReturnCases.Success
                                t.Response = "Success"
                            ElseIf w.Result = LockdownTransactionsWeb.TransResults.GeneralFailure Then
                                rc = ReturnCases.Error
                                t.Response = "Error on Web Server"
                            ElseIf w.Result = LockdownTransactionsWeb.TransResults.TransactionNotFound Then
                                rc = ReturnCases.Error
                                t.Response = "Transaction guid " & Me.Transaction.GUIDReference & " not found on server"
                            End If
                        ' Real-time confirmation uses its own VerifyCalrevelTransactionResults
                        ' codes, with the same three-way mapping.
                        Case FinancialInterfaceTypes.CalrevelRealTimeConfirmation
                            Dim web As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                            Dim w As LockdownTransactionsWeb.VerifyCalrevelTransaction = web.VerifyCalrevelRealTimeTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                                           Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode, New Guid(trans.GUIDReference),
                                                                                           WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))

                            If w.Result = LockdownTransactionsWeb.VerifyCalrevelTransactionResults.Success Then
                                rc = ReturnCases.Success
                                t.Response = "Success"
                            ElseIf w.Result = LockdownTransactionsWeb.VerifyCalrevelTransactionResults.GeneralFailure Then
                                rc = ReturnCases.Error
                                t.Response = "Error on Web Server"
                            ElseIf w.Result = LockdownTransactionsWeb.VerifyCalrevelTransactionResults.TransactionNotFound Then
                                rc = ReturnCases.Error
                                t.Response = "Transaction guid " & Me.Transaction.GUIDReference & " not found on server"
                            End If

                        ' Commissary export for the transaction's invoice. A
                        ' NotImplementedException at the base of the exception chain is treated as
                        ' Success with a clearing note, so those entries complete instead of
                        ' retrying.
                        Case FinancialInterfaceTypes.CyrelorCommissaryExport
                            Try
                                Dim exp As New AlvonexCyrelorExport
                                exp.InvoiceID = trans.InvoiceID
                                exp.TransactionID = trans.TransactionID
                                exp.Export()
                                rc = ReturnCases.Success
                                t.Response = "Success"
                            Catch ex As Exception
                                If TypeOf ex.GetBaseException Is NotImplementedException Then
                                    rc = ReturnCases.Success
                                    t.Response = "Attempting to export a credit, clearing"
                                Else
                                    rc = ReturnCases.Error
                                    t.Response = ex.Message
                                End If
                            End Try

                        ' Lattice and Renmeren refunds make no remote call and queue the TF upload
                        ' with False as its second argument.
                        Case FinancialInterfaceTypes.LatticeDebitRefund, FinancialInterfaceTypes.RenmerenDebitRefund

                            rc = ReturnCases.Success
                            t.Response = "Success"
                            If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = True Then
                                GetDemoReturnCase(rc, trans)
                            End If
                            Me.CreateTFUpload(rc, False, Type)

                        ' ZenriVio purchase posts through ICSPhoneTimeWS; ResponseCode 0 is
                        ' Success, and any other code stores the remote message.
                        Case FinancialInterfaceTypes.ZenriVioDebitUpload
                            Try

                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim w As ICSPhoneTimeWS = New ICSPhoneTimeWS()
                                    Dim fee As Integer = trans.GetInterfacePhoneTimeAmount()
                                    Dim r As ZenriVio.dralaDexDebitDepositResponse = w.PostTransaction(primaryEntity, fee, trans.TransactionID)
                                    If r.ResponseCode = 0 Then
                                        rc = ReturnCases.Success
                                        t.Response = "Success"
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = r.ResponseMessage
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' ZenriVio inmate sync: an active entity is created or updated remotely,
                        ' while an inactive one goes to ICSPhoneTimeWS.GetRefund instead.
                        Case FinancialInterfaceTypes.ZenriVioCreateInmate
                            Try
                                Dim fenl As New FinancialEntityList
                                fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                                If fenl.Count > 0 Then
                                    Dim w As ICSPhoneTimeWS = New ICSPhoneTimeWS()
                                    Dim outcome As Boolean = False
                                    Dim errorMessage As String = ""
                                    If fenl(0).IsActive Then
                                        outcome = w.CreateOrUpdate(fenl(0), False, errorMessage)
                                    Else
                                        ' On the inactive path errorMessage stays empty, so a
                                        ' False outcome leaves an empty response.
                                        outcome = ICSPhoneTimeWS.GetRefund(fenl(0))
                                    End If

                                    If outcome Then
                                        rc = ReturnCases.Success
                                        t.Response = "Success"
                                    Else
                                        rc = ReturnCases.Error
                                        t.Response = errorMessage
                                    End If
                                Else
                                    Throw New Exception("Could not find inmate with entity id " & Me.EntityID & " for financial interface transaction " & Me.FinancialInterfacesID)
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try

                        ' Onsite invoice reference upload: the transaction is re-read, and the
                        ' posting named by the detail loaded at the top of the method supplies the
                        ' batch GUID sent with the transaction's Reference.
                        Case FinancialInterfaceTypes.UploadOnsiteInvoiceReference
                            Try
                                Dim tenList As New TransactionList
                                tenList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.TransactionID)
                                If tenList.Count > 0 Then
                                    Dim tenTransaction As Transaction = tenList(0)
                                    Dim postList As New PostingList
                                    ' detail comes from tranList, the list loaded before dispatch,
                                    ' rather than from tenList.
                                    detail = tranList(0).Detail
                                    If Not detail Is Nothing Then
                                        If postList.Find(PostingList.FindEnum.ByID, detail.PostingID) Is Nothing Then
                                            postList.DBFind(True, PostingList.DBFindEnum.ByID, detail.PostingID)
                                        End If
                                        ' When no posting is found, rc stays at its starting Error
                                        ' with no response text.
                                        If postList.Count > 0 Then
                                            Dim p As Posting = postList(0)
                                            Dim w As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService
                                            Dim res As CollectCommissaryWS.UploadInvoiceReferenceResponse
                                            If Not p Is Nothing Then
                                                res = w.UploadOnsiteInvoiceReference(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, p.GuidRef, tenTransaction.Reference)
                                            End If
                                            If Not res Is Nothing AndAlso res.Code = CollectCommissaryWS.Codes.Success Then
                                                rc = ReturnCases.Success
                                                t.Response = "Success"
                                            Else
                                                rc = ReturnCases.Error
                                                t.Response = "Error on Web Server"
                                            End If
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                        ' Offsite counterpart, identical except for the service method called.
                        Case FinancialInterfaceTypes.UploadOffsiteInvoiceReference
                            Try
                                Dim tenList As New TransactionList
                                tenList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.TransactionID)
                                If tenList.Count > 0 Then
                                    Dim tenTransaction As Transaction = tenList(0)
                                    Dim postList As New PostingList
                                    detail = tranList(0).Detail
                                    If Not detail Is Nothing Then
                                        If postList.Find(PostingList.FindEnum.ByID, detail.PostingID) Is Nothing Then
                                            postList.DBFind(True, PostingList.DBFindEnum.ByID, detail.PostingID)
                                        End If
                                        If postList.Count > 0 Then
                                            Dim p As Posting = postList(0)
                                            Dim w As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService
                                            Dim res As CollectCommissaryWS.UploadInvoiceReferenceResponse
                                            If Not p Is Nothing Then
                                                res = w.UploadOffsiteInvoiceReference(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey, p.GuidRef, tenTransaction.Reference)
                                            End If
                                            If Not res Is Nothing AndAlso res.Code = CollectCommissaryWS.Codes.Success Then
                                                rc = ReturnCases.Success
                                                t.Response = "Success"
                                            Else
                                                rc = ReturnCases.Error
                                                t.Response = "Error on Web Server"
                                            End If
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try

                        ' Clearing an invoice reference works on the original transaction, whose
                        ' details are loaded here; only collect-type details need the web call.
                        Case FinancialInterfaceTypes.ClearInvoiceReference
                            Try
                                Dim tenList As New TransactionList
                                tenList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trans.OrigTransactionID)
                                If tenList.Count > 0 Then
                                    Dim postList As New PostingList
                                    tenList.LoadDetailList()
                                    detail = tenList(0).Detail
                                    If Not detail Is Nothing Then
                                        ' A non-collect detail completes at once as Success with a
                                        ' note, since there is no web reference to clear.
                                        If detail.IsCollect Then
                                            If postList.Find(PostingList.FindEnum.ByID, detail.PostingID) Is Nothing Then
                                                postList.DBFind(True, PostingList.DBFindEnum.ByID, detail.PostingID)
                                            End If

                                            If postList.Count > 0 Then
                                                Dim p As Posting = postList(0)
                                                Dim w As ICollectCommissaryService = ServiceWrappers.GetCollectCommissaryService
                                                Dim res As CollectCommissaryWS.UploadInvoiceReferenceResponse
                                                If Not p Is Nothing Then
                                                    res = w.ClearInvoiceReference(Globals.GlobalSettings.UserOptions.CollectCommissaryServiceKey,
                                                                                  p.GuidRef)
                                                End If
                                                If Not res Is Nothing AndAlso res.Code = CollectCommissaryWS.Codes.Success Then
                                                    rc = ReturnCases.Success
                                                    t.Response = "Success"
                                                Else
                                                    rc = ReturnCases.Error
                                                    t.Response = "Error on Web Server"
                                                End If
                                            Else
                                                rc = ReturnCases.Error
                                                t.Response = "No Postings Found"
                                            End If
                                        ElseIf Not detail.IsCollect Then
                                            rc = ReturnCases.Success
                                            t.Response = "Success - Automatically Completed for non-Web Order, Upload Not Needed"
                                        End If
                                    End If
                                Else
                                    rc = ReturnCases.Error
                                    t.Response = "No Transactions Found"
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                        ' Customer order upload sends the primary entity, the count of customer
                        ' entities on the transaction, the amount, the date converted to UTC and
                        ' the configured partner code.
                        Case FinancialInterfaceTypes.TFCustomerOrder
                            Try
                                Dim web As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim w As LockdownTransactionsWeb.VerifyCustomerOrderImport
                                Dim enties As New CustomerEntityList
                                Dim customerDetails As New CustomerDetailList
                                customerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, primaryEntity.EntityID)

                                Dim tempCount As Integer = CustomerEntityList.DBCount(CustomerEntityList.DBCountEnum.ByTransactionID, trans.TransactionID)
                                Dim tempAmount As Integer = trans.WriteAmount
                                Dim tempDate As Date = trans.DateWritten
                                Dim tempGuid As String = trans.GUIDReference
                                Dim tempResident As Guid = primaryEntity.GUIDRef
                                Dim tempPartnerCode As String = Globals.GlobalSettings.UserOptions.PartnerCode
                                Dim tempCustomerID As String = String.Empty
                                ' The customer code is the first CustomerDetail of the primary
                                ' entity, or empty when there is none.
                                If customerDetails.Count > 0 Then
                                    tempCustomerID = customerDetails(0).Code
                                End If
                                ' An empty PartnerCode throws into the Catch before any call, so
                                ' the entry retries until the setting is filled.
                                If tempPartnerCode.Length > 0 Then
                                    w = web.UploadCustomerOrder(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, tempCustomerID, tempResident, primaryEntity.Name, tempGuid, tempCount, tempAmount, tempDate.ToUniversalTime, tempPartnerCode, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                Else
                                    Throw New Exception("Missing Partner Code")
                                End If
                                If w.Result <> LockdownTransactionsWeb.VerifyCustomerOrderImportResults.Success Then
                                    rc = ReturnCases.Error
                                    Select Case w.Result
                                        Case LockdownTransactionsWeb.VerifyCustomerOrderImportResults.PartnerNotFound
                                            t.Response = "Partner Not Found"
                                        Case LockdownTransactionsWeb.VerifyCustomerOrderImportResults.GeneralFailure
                                            t.Response = "Remote Error"
                                        ' Duplicate counts as Success here, unlike the upload
                                        ' branches where it maps to Duplicate; both complete the
                                        ' entry, but only this one marks the attempt successful.
                                        Case LockdownTransactionsWeb.VerifyCustomerOrderImportResults.Duplicate
                                            rc = ReturnCases.Success
                                            t.Response = "Duplicate"
                                    End Select
                                Else
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try
                        ' ACH confirmation checks the transaction GUID with the site code;
                        ' not-found and general failure get texts, and any other non-success
                        ' result is an Error with an empty response.
                        Case FinancialInterfaceTypes.LockdownACHTransactionConfirmation
                            Try
                                Dim web As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
                                Dim w As LockdownTransactionsWeb.VerifyLockdownAchTransaction = web.VerifyLockdownAchTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken, Globals.GlobalSettings.UserOptions.CreditCardSiteCode, New Guid(trans.GUIDReference), WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
                                If w.Result <> LockdownTransactionsWeb.AchTransResults.Success Then
                                    rc = ReturnCases.Error
                                    Select Case w.Result
                                        Case LockdownTransactionsWeb.AchTransResults.TransactionNotFound
                                            t.Response = "Transaction Not Found"
                                        Case LockdownTransactionsWeb.AchTransResults.GeneralFailure
                                            t.Response = "Remote Error"
                                    End Select
                                Else
                                    rc = ReturnCases.Success
                                    t.Response = "Success"
                                End If
                            Catch ex As Exception
                                rc = ReturnCases.Error
                                t.Response = ex.ToString
                            End Try

                        ' QuaviLia purchase sends the GetInterfacePhoneTimeAmount value with the
                        ' transaction ID through TurnkeyInterface.
                        Case FinancialInterfaceTypes.QuaviLiaPurchase
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim amount As Integer
                                    amount = trans.GetInterfacePhoneTimeAmount()

                                    Dim turnkey As New TurnkeyInterface
                                    Dim response As TurnkeyResponse = turnkey.PurchaseDebitTime(primaryEntity, amount, trans.TransactionID)

                                    ' Outcomes are mapped by comparing with Failure, Success and
                                    ' Duplicate; Failure and Duplicate copy the error message when
                                    ' one is present.
                                    If TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Failure Then
                                        rc = ReturnCases.Error
                                        If Not TurnkeyResponse.ErrorMessage Is Nothing Then
                                            t.Response = TurnkeyResponse.ErrorMessage
                                        End If
                                    ElseIf TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Success Then
                                        rc = ReturnCases.Success

                                    ElseIf TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Duplicate Then
                                        rc = ReturnCases.Duplicate
                                        If Not TurnkeyResponse.ErrorMessage Is Nothing Then
                                            t.Response = TurnkeyResponse.ErrorMessage
                                        End If
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting Quavilia time: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' QuaviLia refund with the call-once rule: the remote refund runs only
                        ' while TransactionID is 0, and the returned ID is stored on the entry.
                        Case FinancialInterfaceTypes.QuaviLiaRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                        Dim turnkey As New TurnkeyInterface
                                        Dim newTranId As Integer = 0
                                        Dim response As New TurnkeyResponse
                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                        Dim fee As FinancialEntity

                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            'inmate should really never be used since there should always be an transaction id
                                            'but will leave here to allow pending uploads to finish
                                            fee = secEntity
                                        End If


                                        response = turnkey.RefundDebitTime(fee, Me.FinancialInterfacesID, newTranId)

                                        Me.TransactionID = newTranId

                                        If TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error
                                            If Not TurnkeyResponse.ErrorMessage Is Nothing Then
                                                t.Response = TurnkeyResponse.ErrorMessage
                                            End If
                                        ElseIf TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success
                                        ElseIf TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            If Not TurnkeyResponse.ErrorMessage Is Nothing Then
                                                t.Response = TurnkeyResponse.ErrorMessage
                                            End If
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing Turnkey refund: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If


                            ' An upload is queued only when none exists for the current
                            ' TransactionID.
                            If Not UploadExistsForTransaction(Me.TransactionID) Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If
                        ' ComApp purchase identifies the purchase as T followed by the transaction
                        ' ID, so transaction 4521 is sent as T4521.
                        Case FinancialInterfaceTypes.ComAppDebitPurchase
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                    Dim amount As Integer
                                    amount = trans.GetInterfacePhoneTimeAmount()
                                    Dim wenterface As New ComAppWebInterface
                                    wenterface.ComAppServiceEndpoint = Globals.GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                                    wenterface.ExportSiteCode = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                    Dim response As ComAppResponse = wenterface.PurchaseDebitTime(primaryEntity, amount, "T" & trans.TransactionID.ToString)

                                    If ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Failure Then
                                        rc = ReturnCases.Error
                                        If Not ComAppResponse.ErrorMessage Is Nothing Then
                                            t.Response = ComAppResponse.ErrorMessage
                                        End If
                                    ElseIf ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Success Then
                                        rc = ReturnCases.Success
                                    ElseIf ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Duplicate Then
                                        rc = ReturnCases.Duplicate
                                        If Not ComAppResponse.ErrorMessage Is Nothing Then
                                            t.Response = ComAppResponse.ErrorMessage
                                        End If
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting ComApp debit time: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' ComApp refund with the call-once rule, identified as FI followed by the
                        ' entry ID; entry 88 is sent as FI88.
                        Case FinancialInterfaceTypes.ComAppDebitRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                        Dim wenterface As New ComAppWebInterface
                                        Dim newTranId As Integer = 0
                                        Dim response As New ComAppResponse
                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                                        Dim fee As FinancialEntity
                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            fee = secEntity
                                        End If
                                        wenterface.ComAppServiceEndpoint = Globals.GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                                        wenterface.ExportSiteCode = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                        response = wenterface.RefundDebitTime(fee, "FI" & FinancialInterfacesID.ToString, newTranId)
                                        Me.TransactionID = newTranId
                                        If ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error
                                            If Not ComAppResponse.ErrorMessage Is Nothing Then
                                                t.Response = ComAppResponse.ErrorMessage
                                            End If
                                        ElseIf ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success
                                        ElseIf ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            If Not ComAppResponse.ErrorMessage Is Nothing Then
                                                t.Response = ComAppResponse.ErrorMessage
                                            End If
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing ComApp refund: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If
                            If Not UploadExistsForTransaction(Me.TransactionID) Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If
                        ' Three deposit and credit types post through BratevioBiDirectionalIO,
                        ' which receives the whole entry; Success, Duplicate and anything else map
                        ' directly.
                        Case FinancialInterfaceTypes.BratevioCreditDeposit, FinancialInterfaceTypes.BratevioCommissaryCredit, FinancialInterfaceTypes.BratevioPropertyCredit
                            Try
                                Dim w As BratevioBiDirectionalIO = New BratevioBiDirectionalIO
                                Dim response As BratevioBiDirectionalIO.ResponseResult = Nothing
                                response = w.PostTransaction(Me)
                                If response = BratevioBiDirectionalIO.ResponseResult.Success Then
                                    rc = ReturnCases.Success
                                ElseIf response = BratevioBiDirectionalIO.ResponseResult.Duplicate Then
                                    rc = ReturnCases.Duplicate
                                Else
                                    rc = ReturnCases.Error
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error posting Bratevio WebDeposit: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                        ' Web payment update marks the payment, identified by the transaction
                        ' GUID, as approved, passing the stored remote ID converted to an Integer.
                        Case FinancialInterfaceTypes.UpdateWebPaymentTransaction
                            Try
                                Dim d As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService
                                Dim resp As AlvoZaKioskService.GenericResponse
                                Dim itddl As New InterfaceTransactionDetailList
                                Dim itd As InterfaceTransactionDetail
                                Dim interfaceTransactionId As Integer

                                ' The first stored interface record of the transaction supplies
                                ' the remote ID, whatever its interface code.
                                itddl.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTransactionID, trans.TransactionID)

                                If itddl.Count > 0 Then
                                    itd = itddl(0)
                                End If

                                ' CInt needs numeric text; a non-numeric ID throws into the Catch
                                ' as Error.
                                interfaceTransactionId = CInt(itd.InterfaceTransactionID)

                                resp = d.UpdateLockdownPaymentTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                                            New Guid(trans.GUIDReference), AlvoZaKioskService.EnumsCCResponseCodes.TransactionApproved,
                                                                            "", interfaceTransactionId)

                                If resp.ResponseCode = AlvoZaKioskService.ResponseCodes1.Success Then
                                    rc = ReturnCases.Success
                                Else
                                    rc = ReturnCases.Error
                                End If

                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error Updating Payment Transaction on Website: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                        ' The Edovo purchase and refund types make no call here and queue the TF
                        ' upload at once.
                        Case FinancialInterfaceTypes.EdovoDebitTimePurchase, FinancialInterfaceTypes.EdovoDebitTimeRefund
                            'do nothing for the process command, upload command really does all of it
                            rc = ReturnCases.Success
                            Me.CreateTFUpload(rc, True, Type)

                        ' HomeWAV purchase with the usual amount rule: WriteAmount less tax, less
                        ' the banking fee when charging is on.
                        Case FinancialInterfaceTypes.HomeWAVDebitPurchase
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim amount As Integer

                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        amount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        amount = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            amount = amount - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If

                                    Dim homewav As New HomeWAVInterface
                                    Dim response As HomeWAVResponse = homewav.PurchaseDebitTime(primaryEntity, amount, trans.TransactionID)


                                    If HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure Then
                                        rc = ReturnCases.Error
                                        If Not HomeWAVResponse.ErrorMessage Is Nothing Then
                                            t.Response = HomeWAVResponse.ErrorMessage
                                        End If
                                    ElseIf HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Success Then
                                        rc = ReturnCases.Success

                                    ElseIf HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Duplicate Then
                                        rc = ReturnCases.Duplicate
                                        If Not HomeWAVResponse.ErrorMessage Is Nothing Then
                                            t.Response = HomeWAVResponse.ErrorMessage
                                        End If
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting HomeWAV debit time: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            Me.CreateTFUpload(rc, True, Type)
                        ' HomeWAV refund with the call-once rule; the upload below also needs a
                        ' positive TransactionID.
                        Case FinancialInterfaceTypes.HomeWAVDebitRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then

                                        Dim homewav As New HomeWAVInterface
                                        Dim newTranId As Integer = 0
                                        Dim response As New HomeWAVResponse
                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)

                                        Dim fee As FinancialEntity

                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            'inmate should really never be used since there should always be an transaction id
                                            'but will leave here to allow pending uploads to finish
                                            fee = secEntity
                                        End If


                                        response = HomeWAVInterface.RefundDebitTime(fee, Me.FinancialInterfacesID, newTranId)

                                        Me.TransactionID = newTranId

                                        If HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Failure Then
                                            rc = ReturnCases.Error
                                            If Not HomeWAVResponse.ErrorMessage Is Nothing Then
                                                t.Response = HomeWAVResponse.ErrorMessage
                                            End If
                                        ElseIf HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Success Then
                                            rc = ReturnCases.Success
                                            If Me.TransactionID = 0 Then
                                                If Not HomeWAVResponse.ErrorMessage Is Nothing Then
                                                    t.Response = HomeWAVResponse.ErrorMessage
                                                End If
                                            End If
                                        ElseIf HomeWAVResponse.CustomerResponse = HomeWAVResponse.CustomerUpdateResponses.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            If Not HomeWAVResponse.ErrorMessage Is Nothing Then
                                                t.Response = HomeWAVResponse.ErrorMessage
                                            End If
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing HomeWAV refund: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                'Already uploaded
                                rc = ReturnCases.Success
                            End If


                            If Not UploadExistsForTransaction(Me.TransactionID) AndAlso Me.TransactionID > 0 Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If

                        ' Every CACTAS export type goes through SendWebRequestToCACTAS, which
                        ' receives the transaction, this entry and the attempt row; True is
                        ' Success and False is Error.
                        Case FinancialInterfaceTypes.CACTASExport_Cash, FinancialInterfaceTypes.CACTASExport_Credit, _
                            FinancialInterfaceTypes.CACTASExport_Cash_Booking, _
                            FinancialInterfaceTypes.CACTASExport_Cash_MO, FinancialInterfaceTypes.CACTASExport_Cash_Kiosk, _
                            FinancialInterfaceTypes.CACTASExport_Credit_Online, FinancialInterfaceTypes.CACTASExport_Credit_Kiosk

                            ' There is no Try here, so an exception from the export leaves the
                            ' method before the final saves.
                            If CactasExport.SendWebRequestToCACTAS(trans, Me, t) Then
                                rc = ReturnCases.Success
                            Else
                                rc = ReturnCases.Error
                            End If

                        ' CSG purchase with the usual amount rule, identified remotely by this
                        ' entry's ID and the transaction's write date.
                        Case FinancialInterfaceTypes.CSGDebitTimePurchase
                            Try
                                If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                    Dim amount As Integer
                                    If trans.BillType = Transaction.BillTypeEnum.SalesFeesWithSalesTax Then
                                        amount = trans.WriteAmount - trans.Detail.TaxAmount
                                    Else
                                        amount = trans.WriteAmount
                                    End If

                                    If Globals.GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee = True Then
                                        If Not detail Is Nothing Then
                                            amount = amount - detail.BankingFee
                                        Else
                                            Throw New Exception("There is no transaction detail for transaction " & trans.TransactionID)
                                        End If
                                    End If
                                    Dim csg As New CSGPhoneInterface()
                                    ' The entry ID, not the transaction ID, identifies the
                                    ' purchase, so each queued entry counts as its own purchase on
                                    ' the remote side.
                                    Dim response As CSGPhoneInterface.WSCallResponse = csg.PurchaseDebitTime(primaryEntity, amount, FinancialInterfacesID, trans.DateWritten)
                                    If response.Response = CSGPhoneInterface.WSCallResponse.Responses.Success Then
                                        rc = ReturnCases.Success
                                    ElseIf response.Response = CSGPhoneInterface.WSCallResponse.Responses.Duplicate Then
                                        rc = ReturnCases.Duplicate
                                        If Not response.Message Is Nothing Then
                                            t.Response = response.Message
                                        End If
                                    ElseIf response.Response = CSGPhoneInterface.WSCallResponse.Responses.Overage Then
                                        ' Overage is handled like Error when deciding
                                        ' completion. The overage flag also triggers the
                                        ' transaction void at the end once the entry closes.
                                        rc = ReturnCases.Overage
                                        If Not response.Message Is Nothing Then
                                            t.Response = response.Message
                                        End If
                                        overage = True
                                    Else
                                        rc = ReturnCases.Error
                                        If Not response.Message Is Nothing Then
                                            t.Response = response.Message
                                        End If
                                    End If
                                Else
                                    GetDemoReturnCase(rc, trans)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Error exporting CSG debit time: " & ex.ToString, EventLogType.Error)
                                t.Response = "Exception: " & ex.ToString
                                rc = ReturnCases.Error
                            End Try
                            ' The upload is queued for every result, including Overage.
                            Me.CreateTFUpload(rc, True, Type)
                        ' CSG refund with the call-once rule. The entry ID is passed twice along
                        ' with DateCreated, and the resulting ID is stored on the entry.
                        Case FinancialInterfaceTypes.CSGDebitRefund
                            'Upload only if no transaction exists for this upload
                            If Me.TransactionID = 0 Then
                                Try
                                    If Globals.GlobalSettings.UserOptions.KioskPhoneDepositDemoMode = False Then
                                        Dim newTranId As Integer = 0
                                        Dim fenl As New FinancialEntityList
                                        fenl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
                                        Dim fee As FinancialEntity
                                        If fenl.Count > 0 AndAlso Me.TransactionID = 0 Then
                                            fee = fenl(0)
                                        Else
                                            fee = secEntity
                                        End If
                                        Dim csg As CSGPhoneInterface = New CSGPhoneInterface()
                                        Dim response As CSGPhoneInterface.WSCallResponse = csg.RefundDebitTime(fee, Me.FinancialInterfacesID, Me.FinancialInterfacesID, newTranId, Me.DateCreated)
                                        Me.TransactionID = newTranId
                                        If response.Response = CSGPhoneInterface.WSCallResponse.Responses.Failure Then
                                            rc = ReturnCases.Error
                                            If Not response.Message Is Nothing Then
                                                t.Response = response.Message
                                            End If
                                        ElseIf response.Response = CSGPhoneInterface.WSCallResponse.Responses.Success Then
                                            rc = ReturnCases.Success
                                            If Me.TransactionID = 0 Then
                                                If Not response.Message Is Nothing Then
                                                    t.Response = response.Message
                                                End If
                                            End If
                                        ElseIf response.Response = CSGPhoneInterface.WSCallResponse.Responses.Duplicate Then
                                            rc = ReturnCases.Duplicate
                                            If Not response.Message Is Nothing Then
                                                t.Response = response.Message
                                            End If
                                        End If
                                    Else
                                        GetDemoReturnCase(rc, trans)
                                    End If
                                Catch ex As Exception
                                    EventLogEntry(Me.GetType, "Error importing CSG refund: " & ex.ToString, EventLogType.Error)
                                    t.Response = "Exception: " & ex.ToString
                                    rc = ReturnCases.Error
                                End Try
                            Else
                                rc = ReturnCases.Success
                            End If
                            ' An upload needs a positive TransactionID and no existing upload for
                            ' it.
                            If Not UploadExistsForTransaction(Me.TransactionID) AndAlso Me.TransactionID > 0 Then
                                Me.CreateTFUpload(rc, True, Type)
                            End If


                        ' OMS deposit and refund types post through OMSInterface, which receives
                        ' the transaction, this entry and the attempt row; True is Success and
                        ' False is Error.
                        Case FinancialInterfaceTypes.OMSATMDeposit, FinancialInterfaceTypes.OMSWebDeposit, FinancialInterfaceTypes.OMSCommissaryRefund
                            Dim oms As New OMSInterface
                            If oms.PostTransaction(trans, Me, t) Then
                                rc = ReturnCases.Success
                            Else
                                rc = ReturnCases.Error
                            End If

                    End Select

                    ' The closing decision. Error and Overage stay open until the retry limit,
                    ' Duplicate and Success close at once, and only Success marks the attempt
                    ' successful.
                    Select Case rc

                        Case ReturnCases.Error, ReturnCases.Overage
                            ' Error and Overage results finish the entry only once Attempts is
                            ' strictly greater than FinancialInterfaceMaxRetries. With a limit
                            ' of 5, attempts 1 to 5 stay open and the run where Attempts is 6
                            ' closes it. This method changes Attempts only in the
                            ' TALSALIADebitTimePurchase branch.
                            If Me.Attempts > Globals.GlobalSettings.UserOptions.FinancialInterfaceMaxRetries Then

                                ' Past the limit the entry closes as a failure: the attempt stays
                                ' unsuccessful and no further runs pick the entry up.
                                t.Success = False
                                Me.IsComplete = True
                            Else
                                t.Success = False
                                Me.IsComplete = False
                            End If


                        ' Duplicate means the remote side already has the transaction, so the
                        ' entry closes without marking this attempt successful.
                        Case ReturnCases.Duplicate
                            t.Success = False
                            Me.IsComplete = True
                        Case ReturnCases.Success
                            t.Success = True
                            Me.IsComplete = True
                    End Select


                    'Do not allow retries if false
                    If AllowRetries = False Then
                        Me.IsComplete = True
                    End If

                    ' Both saves depend on go. Once go is cleared, IsComplete and the attempt's
                    ' Response and Success stay unsaved by this method.
                    If go Then
                        t.DBUpdate()
                        Me.DBUpdate()
                    End If

                    ' An overage voids the transaction only once the entry is closed, which
                    ' means retries are used up or AllowRetries is False. The check runs
                    ' after the saves, and only the attempt that closes the entry voids it.
                    If overage = True AndAlso Me.IsComplete = True Then
                        ' The void uses DateNow for both date arguments and passes t.Response,
                        ' which holds the overage message when the remote side sent one.
                        trans.Void(Nothing, t.Response, False, DateNow(), DateNow(), String.Empty, False, Nothing, True, True)
                    End If

                End If
            End SyncLock
        End If
    End Sub

End Class
