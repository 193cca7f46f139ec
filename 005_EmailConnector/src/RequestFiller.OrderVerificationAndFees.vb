' Answers a set of token-driven requests about orders, fees, PINs and restrictions, each reading
' its arguments from fixed positions in sTokens, starting at index 4. Most handlers load lists
' from the database and then narrow them in memory with ActivateFilter. They return either a
' DataSet passed through SerializeBase64 or a plain string of values separated by semicolons. The
' credit handler is the only one that takes a serialized DataSet back in, and it writes invoice
' and resident detail changes row by row. The PIN reset handler and the fee calculation behave
' according to GlobalSettings.UserOptions.
Imports System.Data.Common
Imports System.Security.Cryptography
Imports clDatabase
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class RequestFiller

#Region "Enumerations"

#End Region 'Enumerations

#Region "Process Methods"
    ''' <summary>
    ''' Token 4 is the invoice reference, tokens 5 and 6 are the start and stop dates, and token 7
    ''' is an OrderFilterTypeEnum value. The result is a Base64 DataSet with one "Postings" row for
    ''' each posting that has a matching invoice.
    ''' </summary>
    Private Function ProcessGetPostingsByInvoiceNumber(sTokens() As String) As String
        Dim startDate As Date = CDate(sTokens(5))
        Dim stopDate As Date = CDate(sTokens(6))

        Dim Postings As New libLockdown.PostingList
        Postings.DBFind2(True, PostingList.DBFindEnum.CollectStartedBetween, sTokens(4), startDate, stopDate)

        Dim Invoices As New InvoiceList

        ' If token 7 matches none of these cases, Invoices is never queried and stays empty.
        Select Case CType(sTokens(7), OrderFilterTypeEnum)
            Case OrderFilterTypeEnum.All
                Invoices.DBFind(InvoiceList.DBFindEnum.AllowanceAndWebPackOrdersAndCreditsByPostingIDListAndReference, Postings.BuildList(PostingList.ListTypeEnum.PostingID), sTokens(4))
            Case OrderFilterTypeEnum.Allowance
                Invoices.DBFind(InvoiceList.DBFindEnum.AllowanceOrdersByPostingIDListAndReference, Postings.BuildList(PostingList.ListTypeEnum.PostingID), sTokens(4))
            Case OrderFilterTypeEnum.Family_Web_Packs
                Invoices.DBFind(InvoiceList.DBFindEnum.WebOrdersByPostingIDListAndReference, Postings.BuildList(PostingList.ListTypeEnum.PostingID), sTokens(4))
            Case OrderFilterTypeEnum.Credits
                Invoices.DBFind(InvoiceList.DBFindEnum.AllowanceAndWebCreditsByPostingIDListAndReference, Postings.BuildList(PostingList.ListTypeEnum.PostingID), sTokens(4))
        End Select

        Dim InvoiceDetails As New InvoiceDetailList
        InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, Invoices.BuildInvoiceIDList())

        Dim filteredPostings As New PostingList()
        ' Postings that no selected invoice points to are dropped here, so the date range and the
        ' order filter must both match for a posting to appear.
        Postings.CopyInto(filteredPostings.BaseDataset, "PostingID IN " & Invoices.BuildPostingIDList(), DataViewRowState.CurrentRows)

        Dim ds As New DataSet()

        ds.Tables.Add(New DataTable("Postings"))
        ds.Tables("Postings").Columns.Add("PostingID")
        ds.Tables("Postings").Columns.Add("GUIDRef")
        ds.Tables("Postings").Columns.Add("DateStarted")
        ds.Tables("Postings").Columns.Add("DateComplete")
        ds.Tables("Postings").Columns.Add("Status")
        ds.Tables("Postings").Columns.Add("PostingType")
        ds.Tables("Postings").Columns.Add("InvoiceNumber")
        ds.Tables("Postings").Columns.Add("InvoiceType")

        For Each pst As Posting In filteredPostings
            Dim dr As DataRow = ds.Tables("Postings").NewRow()

            dr.Item("PostingID") = pst.PostingID
            dr.Item("GUIDRef") = pst.GuidRef.ToString("D")
            ' Both dates go out as UTC in the default string format, not as Date values.
            dr.Item("DateStarted") = pst.DateStarted.ToUniversalTime.ToString
            dr.Item("DateComplete") = pst.DateComplete.ToUniversalTime.ToString
            dr.Item("Status") = CInt(pst.Status)
            dr.Item("PostingType") = CInt(pst.Type)

            ' The invoice number and type are filled only when an invoice shares the posting's
            ' PostingID, so the last two columns can be empty.
            Dim inv As Invoice = Invoices.Find(InvoiceList.FindTypeEnum.ByPostingID, pst.PostingID)
            If inv IsNot Nothing Then
                dr.Item("InvoiceNumber") = inv.Reference
                If Not inv.IsCredit Then
                    ' The filter is reset for each invoice, and only the first detail of that
                    ' invoice decides the type.
                    InvoiceDetails.ActivateFilter("InvoiceID = " & inv.InvoiceID, "", DataViewRowState.CurrentRows)
                    If InvoiceDetails.Count > 0 Then
                        ' A non-credit invoice gets 5 if its first detail is a web order and 2
                        ' otherwise; a credit always gets 4. A non-credit invoice with no details
                        ' gets no type.
                        If InvoiceDetails(0).IsWebOrder Then
                            dr.Item("InvoiceType") = 5
                        Else
                            dr.Item("InvoiceType") = 2
                        End If
                    End If
                Else
                    dr.Item("InvoiceType") = 4
                End If
            End If

            ds.Tables("Postings").Rows.Add(dr)
        Next

        Return SerializeBase64(ds)
    End Function

    ''' <summary>
    ''' Token 4 is the entity GUID and token 5 the invoice ID. If the GUID finds no entity, an empty
    ''' "Orders" table is still returned.
    ''' </summary>
    Private Function ProcessGetKioskOrderForVerification(sTokens() As String) As String
        Dim details As New InvoiceDetailList
        Dim currentDetail As InvoiceDetail
        Dim products As New ProductList
        Dim currentProduct As Product
        Dim transactions As New TransactionList
        Dim currentTransaction As Transaction
        Dim e As New FinancialEntityList
        e.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4))
        Dim entity As FinancialEntity
        Dim ds As New DataSet
        ds.Tables.Add(New DataTable("Orders"))
        ds.Tables("Orders").Columns.Add("EntityGUID")
        ds.Tables("Orders").Columns.Add("InvoiceID")
        ds.Tables("Orders").Columns.Add("InvoiceDetailID")
        ds.Tables("Orders").Columns.Add("ReceiptNumber")
        ds.Tables("Orders").Columns.Add("ProductCode")
        ds.Tables("Orders").Columns.Add("ProductNameEN")
        ds.Tables("Orders").Columns.Add("ProductNameSP")
        ds.Tables("Orders").Columns.Add("QuantityShipped")
        ds.Tables("Orders").Columns.Add("QuantityReceived")
        ds.Tables("Orders").Columns.Add("DateConfirmed")

        If e.Count > 0 Then
            entity = e(0)

            ' The invoice ID is set on the list before DBFind, and the query itself receives the
            ' entity's EntityID.
            details.InvoiceID = sTokens(5)
            details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, entity.EntityID)
            ' Transactions and products for every detail are loaded in two batched queries, then
            ' picked out per row by filtering.
            transactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceIDList, details.BuildIDList(InvoiceDetailList.BuildListTypeEnum.InvoiceID))
            products.DBFind(True, ProductList.DBFindEnum.ProductIDList, details.BuildIDList(InvoiceDetailList.BuildListTypeEnum.ProductID))

            For Each currentDetail In details
                ' The current transaction and product are reused while consecutive details share
                ' the same InvoiceID or ProductID. The filter is re-applied only when the ID
                ' changes, which also covers the first pass where both are Nothing.
                If currentTransaction Is Nothing OrElse currentTransaction.InvoiceID <> currentDetail.InvoiceID Then
                    transactions.ActivateFilter("InvoiceID = " & currentDetail.InvoiceID, String.Empty, DataViewRowState.CurrentRows)

                    If transactions.Count > 0 Then
                        currentTransaction = transactions(0)
                    Else
                        currentTransaction = Nothing
                    End If
                End If

                If currentProduct Is Nothing OrElse currentProduct.ProductID <> currentDetail.ProductID Then
                    products.ActivateFilter("ProductID = " & currentDetail.ProductID, String.Empty, DataViewRowState.CurrentRows)

                    If products.Count > 0 Then
                        currentProduct = products(0)
                    Else
                        currentProduct = Nothing
                    End If
                End If


                Dim row As DataRow = ds.Tables("Orders").NewRow()
                row("EntityGUID") = entity.GUIDRef
                row("InvoiceID") = currentDetail.InvoiceID
                row("InvoiceDetailID") = currentDetail.InvoiceDetailID
                row("QuantityShipped") = currentDetail.QtyShipped
                ' The received quantity is what is left after confirmed and pending credits, e.g.
                ' 10 shipped, 2 credited and 1 pending gives 7.
                row("QuantityReceived") = currentDetail.QtyShipped - currentDetail.QtyCredited - currentDetail.QtyPendingCredit
                If currentTransaction IsNot Nothing Then row("ReceiptNumber") = currentTransaction.TransactionID
                If currentProduct IsNot Nothing Then
                    row("ProductCode") = currentProduct.OrderCode
                    row("ProductNameEN") = currentProduct.ShortDescription
                    row("ProductNameSP") = currentProduct.ShortDescriptionSpanish
                End If
                ' Every row gets the same constant date, so nothing is marked as confirmed yet.
                row("DateConfirmed") = #1/1/1900#
                ds.Tables("Orders").Rows.Add(row)
            Next
        End If

        Return SerializeBase64(ds)
    End Function


    ''' <summary>
    ''' Returns "True" when token 4 is a non-empty barcode that belongs to at least one active user.
    ''' An empty code skips the query, so the loop sees no users and "False" is returned.
    ''' </summary>
    Private Function ProcessVerifyOfficerUserCode(sTokens() As String) As String
        Dim res As Boolean = False
        Dim users As New UserList
        Dim code As String = sTokens(4)

        If code.Length > 0 Then
            users.DBFind(UserList.DBFindEnum.ByBarcode, code)
        End If
        For Each u As User In users
            If u.IsActive Then
                res = True
                Exit For
            End If
        Next

        ' The Boolean is converted implicitly to the String return value.
        Return res
    End Function

    ''' <summary>
    ''' Lists the invoices for the entity with GUID token 4 whose resident invoice details fall
    ''' between the configured kiosk verification cutoff date and now.
    ''' </summary>
    Private Function ProcessGetLockdownOrdersNeedingVerification(sTokens() As String) As String
        Dim ds As New DataSet
        ds.Tables.Add(New DataTable("Orders"))
        ds.Tables("Orders").Columns.Add("InvoiceID")
        ds.Tables("Orders").Columns.Add("InvoiceReference")
        ds.Tables("Orders").Columns.Add("ReceiptNumber")
        ds.Tables("Orders").Columns.Add("DatePosted")
        ds.Tables("Orders").Columns.Add("EntityGUID")

        Dim entities As New FinancialEntityList
        entities.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4), Nothing, False)

        If entities.Count > 0 Then
            Dim invoicedetails As New ResidentInvoiceDetailList
            invoicedetails.DBFind(True, ResidentInvoiceDetailList.DBFind1Enum.ByResidentEntityID, entities(0).EntityID, GlobalSettings.UserOptions.KioskOrderVerificationCutoffDate, DateNow)
            Dim invoices As New InvoiceList
            invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceIDList, invoicedetails.BuildList(ResidentInvoiceDetailList.BuildListEnum.InvoiceID), False)
            ' Sorting by DateFinalized descending makes the rows come out newest first.
            invoices.ActivateFilter("", "DateFinalized DESC", DataViewRowState.CurrentRows)
            Dim transactions As New TransactionList
            transactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceIDList, invoices.BuildInvoiceIDList())

            For Each inv As Invoice In invoices
                ' The receipt number stays empty when the invoice has no matching transaction.
                Dim t As Transaction = transactions.FindByInvoiceID(inv.InvoiceID)
                Dim row As DataRow = ds.Tables("Orders").NewRow()
                row("InvoiceID") = inv.InvoiceID
                row("InvoiceReference") = inv.Reference
                If t IsNot Nothing Then row("ReceiptNumber") = t.TransactionID
                row("DatePosted") = inv.DateFinalized
                row("EntityGUID") = entities(0).GUIDRef
                ds.Tables("Orders").Rows.Add(row)
            Next
        End If

        Return SerializeBase64(ds)
    End Function

    ''' <summary>
    ''' Token 4 is the list of invoice detail IDs used to find the invoices. Token 5 is a Base64
    ''' DataSet whose "Orders" rows carry ResidentGUID, InvoiceID, InvoiceDetailID,
    ''' QuantityReceived, UserCode and DateConfirmed.
    ''' </summary>
    Private Function ProcessCreateCreditsForOrderVerification(ByVal sTokens() As String) As String
        Dim users As New UserList
        Dim entities As New FinancialEntityList
        Dim invoices As New InvoiceList
        Dim details As New InvoiceDetailList
        ' All users, all resident entities, and all resident invoice details for those residents
        ' are preloaded once, so each row below is resolved in memory.
        users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)
        invoices.DBFind(InvoiceList.DBFindEnum.Find_AllByDetailIDList, sTokens(4), False)
        details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, invoices.BuildInvoiceIDList())
        Dim residentDetails As New ResidentInvoiceDetailList
        residentDetails.DBFind(True, ResidentInvoiceDetailList.DBFind1Enum.ByResidentEntityIDList, entities.BuildEntityIDListString())

        Dim ds As DataSet = DeserializeBase64(sTokens(5))
        Dim row As DataRow
        Dim EntityID As Integer
        Dim errorList As New Text.StringBuilder
        Dim InvoiceDetailIDList As New ArrayList

        ' Each row is handled on its own. A failure in one row is logged and recorded, and the
        ' remaining rows are still processed.
        For Each row In ds.Tables("Orders").Rows
            Dim e As FinancialEntity = entities.Find(FinancialEntityList.FindEnum.ByGUID, row.Item("ResidentGUID"))
            Dim i As Invoice = invoices.Find(row.Item("InvoiceID"))

            Dim invoicedetail As InvoiceDetail = details.Find(InvoiceDetailList.FindTypeEnum.InvoiceDetailID, row.Item("InvoiceDetailID"))
            Dim user As User = Nothing
            Dim riDetail As ResidentInvoiceDetail = Nothing


            Try
                ' If the entity, invoice or detail lookup returned Nothing, the dereference here
                ' or below throws, and that row ends up in the error list.
                residentDetails.ActivateFilter("InvoiceID = " & i.InvoiceID & " AND ResidentEntityID = " & e.EntityID, String.Empty, DataViewRowState.CurrentRows)

                If residentDetails.Count > 0 Then
                    riDetail = residentDetails(0)
                Else
                    ' When the resident has no link to this invoice yet, one is created and stored
                    ' right away so it has an ID before it is updated.
                    riDetail = New ResidentInvoiceDetail
                    riDetail.ResidentEntityID = e.EntityID
                    riDetail.InvoiceID = i.InvoiceID
                    riDetail.DBNew(Nothing)
                End If
                ' The pending credit is what was shipped and not yet credited minus what the
                ' resident confirmed, e.g. 10 shipped, 2 credited and 5 received gives 3. Had 9
                ' been received, the row would fail instead.
                If invoicedetail.QtyShipped - invoicedetail.QtyCredited >= row.Item("QuantityReceived") Then
                    invoicedetail.QtyPendingCredit = (invoicedetail.QtyShipped - invoicedetail.QtyCredited) - row.Item("QuantityReceived")
                Else
                    Throw New Exception("Inmate already received a credit for part of this order. ResidentID: " & e.ResidentIDString & ", InvoiceDetailID: " & invoicedetail.InvoiceDetailID)
                End If
                ' The detail is saved before the resident record, so a later failure in this row
                ' still leaves the new pending credit stored.
                invoicedetail.DBUpdate(Nothing)
                If InvoiceDetailIDList.Contains(riDetail.ResidentInvoiceDetailID) = False Then
                    ' The signing user is looked up only for a non-empty UserCode. Otherwise
                    ' SigningUserID is left as it was.
                    If Not IsDBNull(row.Item("UserCode")) AndAlso row.Item("UserCode") IsNot Nothing AndAlso CStr(row.Item("UserCode")).Length > 0 Then
                        user = users.Find(UserList.FindEnum.ByBarcode, row.Item("UserCode"))
                    End If
                    riDetail.DateConfirmed = CDate(row.Item("DateConfirmed"))

                    If user IsNot Nothing Then
                        riDetail.SigningUserID = user.UserID
                    End If

                    riDetail.DBUpdate(Nothing)
                End If
            Catch ex As Exception
                If errorList.Length > 0 Then
                    errorList.Append(",")
                End If
                EventLogEntry([GetType](), ex.Message, EventLogType.Error)
                ' The error list collects the InvoiceDetailIDs of failed rows, separated by
                ' commas.
                errorList.Append(row.Item("InvoiceDetailID"))
            End Try
            ' The filter is cleared after each row so the next row's filter starts from the full
            ' list.
            residentDetails.DeactivateFilter()
        Next row

        ' An empty string means every row was processed without an exception.
        Return errorList.ToString()
    End Function


    ''' <summary>
    ''' Returns the configured SIP transfer user and host as "user;host". The tokens are not read.
    ''' </summary>
    Public Function ProcessSipTransferSettings(sTokens() As String) As String
        Dim respStatement As New Text.StringBuilder

        respStatement.Append(GlobalSettings.UserOptions.PhoneSipTransferToUser)
        respStatement.Append(";")
        respStatement.Append(GlobalSettings.UserOptions.PhoneSipTransferToHost)

        Return respStatement.ToString
    End Function

    ''' <summary>
    ''' Looks up the resident from token 4 and throws if none is found. The reply is the scheduled
    ''' release date, then three restriction flags, then HeldForAgency when hold reasons are
    ''' enabled, all joined by semicolons.
    ''' </summary>
    Public Function ProcessBasicInmateInformation(sTokens() As String) As String
        Dim respStatement As New Text.StringBuilder

        Dim entity As FinancialEntity = FindEntity(sTokens(4))

        Dim restrictionCheckReturn As Boolean = False
        Dim moneyRestrictionCheck As Boolean = False
        Dim webOrderCheck As Boolean = False

        If entity Is Nothing Then
            Throw New Exception("Invalid ResidentID")
        End If

        Dim restrictCheck As New RestrictionCheck()
        Dim r As RestrictionList = restrictCheck.ResidentExportRestrictionMatches(entity)
        ' Each flag is set by the first restriction that is active today and has the matching bit.
        ' The loop stops early once all three flags are True.
        For Each rn As Restriction In r
            If Not restrictionCheckReturn AndAlso (rn.NoEmailCommunication OrElse rn.NoVideoCommunication) AndAlso rn.IsActiveToday Then
                restrictionCheckReturn = True
            End If
            If Not moneyRestrictionCheck AndAlso rn.NoMoneyReceipts AndAlso rn.IsActiveToday Then
                moneyRestrictionCheck = True
            End If
            If Not webOrderCheck AndAlso rn.NoWebOrders AndAlso rn.IsActiveToday Then
                webOrderCheck = True
            End If
            If restrictionCheckReturn AndAlso moneyRestrictionCheck AndAlso webOrderCheck Then
                Exit For
            End If
        Next

        respStatement.Append(entity.ScheduledReleaseDate.ToString("MM/dd/yyyy HH:mm:ss"))
        respStatement.Append(";")
        ' Booleans are appended as "True" or "False".
        respStatement.Append(restrictionCheckReturn)
        respStatement.Append(";")
        respStatement.Append(moneyRestrictionCheck)
        respStatement.Append(";")
        respStatement.Append(webOrderCheck)

        If GlobalSettings.UserOptions.PhoneIncludeHoldReasons Then
            respStatement.Append(";")
            respStatement.Append(entity.HeldForAgency)
        End If

        Return respStatement.ToString
    End Function

    ''' <summary>
    ''' Returns "True" if any transaction for token 4 is awaiting approval, otherwise "False".
    ''' </summary>
    Public Function ProcessGetEmailBill(sTokens() As String) As String
        Dim hasBill As Boolean = False

        Dim transactions As New TransactionList()
        transactions.DBFind(True, TransactionList.DBFindEnum.Find_TransactionsAwaitingApproval, sTokens(4))
        If transactions.Count > 0 Then
            hasBill = True
        End If

        Return CStr(hasBill)
    End Function

    ''' <summary>
    ''' Returns the new PIN as a string, or an empty string when no resident matches token 4, when
    ''' the Calbemex settings rule out a reset, or when no PIN option applies.
    ''' </summary>
    Public Function ProcessResetCalbemexPIN(sTokens() As String) As String
        Dim fE As FinancialEntity = FindEntity(sTokens(4))
        Dim resStatement As String = String.Empty

        If fE IsNot Nothing Then
            Dim newPIN As String = ""

            ' AndAlso binds tighter than OrElse. A reset happens when neither the Calbemex
            ' interface nor its web debit service is enabled, or when the debit interface is
            ' enabled without SCPAppendPhoneOrderID.
            If Not GlobalSettings.UserOptions.CalbemexInterfaceEnabled AndAlso Not GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled _
                OrElse (GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID = False) Then
                If GlobalSettings.UserOptions.AssignRandomPIN Then
                    ' The outer loop runs until newPIN is numeric and six digits long. The inner
                    ' loop keeps drawing numbers until no entity already uses one as its phone ID.
                    Do Until (IsNumeric(newPIN) AndAlso ((CDbl(newPIN) >= 100000 AndAlso CDbl(newPIN) <= 999999) Or CDbl(newPIN) = 0))
                        Dim ent As New FinancialEntityList()
                        Dim existing As Boolean = False
                        newPIN = NextSecureNumber(100000, 999999)
                        Do Until existing = True
                            ent.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, newPIN)
                            If ent.Count = 0 Then
                                existing = True
                            Else
                                newPIN = NextSecureNumber(100000, 999999)
                            End If
                        Loop
                    Loop
                ElseIf GlobalSettings.UserOptions.PhonePINSetBirthdateOnReset Then
                    ' The PIN is built from the birthday at the configured passcode length, e.g.
                    ' month 03 and day 15 gives "0315", which becomes 315 after CInt. Any other
                    ' length falls back to a random number.
                    Select Case GlobalSettings.UserOptions.PasscodeLength
                        Case 4
                            fE.PhonePassword = CInt(fE.Birthday.ToString("MMdd"))
                        Case 6
                            fE.PhonePassword = CInt(fE.Birthday.ToString("MMddyy"))
                        Case 8
                            fE.PhonePassword = CInt(fE.Birthday.ToString("MMddyyyy"))
                        Case Else
                            fE.PhonePassword = NextSecureNumber(100000, 999999)
                    End Select
                    newPIN = CStr(fE.PhonePassword)
                ElseIf GlobalSettings.UserOptions.PhonePINSetRandomOnReset Then
                    Do Until (IsNumeric(newPIN) AndAlso ((CDbl(newPIN) >= 100000 AndAlso CDbl(newPIN) <= 999999) Or CDbl(newPIN) = 0))
                        Dim ent As New FinancialEntityList()
                        Dim existing As Boolean = False
                        newPIN = NextSecureNumber(100000, 999999)
                        Do Until existing = True
                            ent.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, newPIN)
                            If ent.Count = 0 Then
                                existing = True
                            Else
                                newPIN = NextSecureNumber(100000, 999999)
                            End If
                        Loop
                    Loop
                End If
                ' If none of the three options is on, newPIN is still empty, so the numeric check
                ' below fails and nothing is saved.
                fE.PhonePassword = newPIN

                If IsNumeric(newPIN) Then
                    fE.PhonePassword = CInt(newPIN)
                    fE.DBUpdate()
                    resStatement = fE.PhonePassword
                End If
            End If
        End If

        Return resStatement
    End Function

    ''' <summary>
    ''' Draws a uniform integer from minValue up to maxValue - 1 using a cryptographic generator.
    ''' With 100000 and 999999, the results run from 100000 to 999998.
    ''' </summary>
    Private Shared Function NextSecureNumber(minValue As Integer, maxValue As Integer) As Integer
        Dim range As UInteger = CUInt(maxValue - minValue)
        ' Raw values at or above limit are drawn again, so every remainder modulo range is equally
        ' likely.
        Dim limit As UInteger = UInteger.MaxValue - (UInteger.MaxValue Mod range)
        Dim buffer(3) As Byte
        Dim value As UInteger

        Using rng As New RNGCryptoServiceProvider()
            Do
                rng.GetBytes(buffer)
                value = BitConverter.ToUInt32(buffer, 0)
            Loop While value >= limit
        End Using

        Return minValue + CInt(value Mod range)
    End Function


    ''' <summary>
    ''' Finds the resident from token 4 and answers "chargeFee;feeAmount", e.g. "True;150" or
    ''' "False;0" when the fee option is off.
    ''' </summary>
    Public Function ProcessGetFeeAmount(sTokens() As String) As String
        Dim res As New Text.StringBuilder()

        Dim PINAppend As String = sTokens(4)
        Dim chargeFee As Boolean = False
        Dim feeAmount As Integer = 0

        Dim e As FinancialEntity = FindEntity(PINAppend)

        CalculateDebitFeeAmount(e, chargeFee, feeAmount)

        res.Append(chargeFee)
        res.Append(";")
        res.Append(feeAmount)

        Return res.ToString()
    End Function

    ''' <summary>
    ''' When the debit time fee option is off, ChargeFee and FeeAmount keep the values the caller
    ''' passed in. When it is on, ChargeFee stays True even if the free-charge checks below set
    ''' FeeAmount to 0.
    ''' </summary>
    Private Sub CalculateDebitFeeAmount(Resident As FinancialEntity, ByRef ChargeFee As Boolean, ByRef FeeAmount As Integer)
        If GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee Then
            ChargeFee = True
            FeeAmount = GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount
        End If

        Dim existsFundInList As Integer = GlobalSettings.UserOptions.PhoneCardFund
        ' A free allowance is checked only when a phone card fund number above zero is configured.
        If GlobalSettings.UserOptions.ChargeCysariaDebitTimeFee AndAlso existsFundInList > 0 Then
            Dim transactions As New TransactionList
            Dim transactionDetails As New TransactionDetailList
            Dim chargeFeeForTimeAdd As Boolean = True

            ' The configured free day is compared with the English name of today's weekday, e.g.
            ' "Monday".
            If GlobalSettings.UserOptions.EnableFreePhoneTimeFeeByDay AndAlso GlobalSettings.UserOptions.FreePhoneTimeFeeDay = DateTime.Now.DayOfWeek.ToString Then
                transactions.DBFind(True, TransactionList.DBFindEnum.Find_BanksByEntityIDFundNumberUserIDCreated, Resident.EntityID, existsFundInList, GlobalSettings.CurrentUser.UserID, DateTime.Now.Date, DateTime.Now)
                transactions.LoadDetailList()
                transactionDetails = transactions.Details
                ' Only transaction details with no banking fee are counted as free charges already
                ' used.
                transactionDetails.ActivateFilter("BankingFee=0", "")

                ' If the current user has made fewer fee-free deposits for this resident and fund
                ' today than the daily allowance, this one is free as well.
                If transactionDetails.Count < GlobalSettings.UserOptions.NumberOfFreeFeeChargesByDay Then
                    chargeFeeForTimeAdd = False
                Else
                    chargeFeeForTimeAdd = True
                End If
            End If

            ' When enabled, the period check runs after the daily check and its result replaces
            ' the daily result. It counts fee-free deposits over the last
            ' NumberOfFreeFeeDaysPeriod days.
            If GlobalSettings.UserOptions.EnableFreePhoneTimeFeePeriod Then
                transactions.DBFind(True, TransactionList.DBFindEnum.Find_BanksByEntityIDFundNumberUserIDCreated, Resident.EntityID, existsFundInList, GlobalSettings.CurrentUser.UserID, DateTime.Now.AddDays(GlobalSettings.UserOptions.NumberOfFreeFeeDaysPeriod * -1), DateTime.Now)
                transactions.LoadDetailList()
                transactionDetails = transactions.Details
                transactionDetails.ActivateFilter("BankingFee=0", "")

                If transactionDetails.Count < GlobalSettings.UserOptions.NumberOfFreeFeeChargesPeriod Then
                    chargeFeeForTimeAdd = False
                Else
                    chargeFeeForTimeAdd = True
                End If
            End If

            If chargeFeeForTimeAdd Then
                FeeAmount = GlobalSettings.UserOptions.CysariaDebitTimeFeeAmount
            Else
                FeeAmount = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignores its tokens and always returns the Base64 serialization of a builder holding
    ''' "True;10".
    ''' </summary>
    Public Function ProcessCheckIndigentEmails(sTokens As String()) As String

        Dim checkIndigentStatement As New Text.StringBuilder

        checkIndigentStatement.Append("True")
        checkIndigentStatement.Append(";")
        checkIndigentStatement.Append(10)

        Return SerializeBase64(checkIndigentStatement)
    End Function

    ''' <summary>
    ''' Builds "{ID:n,Name:text}" entries for all restrictions, sorted by name and joined with "|",
    ''' then Base64-serializes the string.
    ''' </summary>
    Public Function ProcessGetFacilityRestrictions(ByVal sTokens() As String) As String
        Dim restrictionResp As New System.Text.StringBuilder()
        Dim restrictions As RestrictionList = New RestrictionList()
        restrictions.dbfind(RestrictionList.DBFindEnum.All, 0)
        restrictions.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each resident As Restriction In restrictions
            restrictionResp.Append("{")
            restrictionResp.Append("ID:")
            restrictionResp.Append(resident.RestrictionID)
            restrictionResp.Append(",")
            restrictionResp.Append("Name:")
            restrictionResp.Append(resident.Name)
            restrictionResp.Append("}")
            restrictionResp.Append("|")
        Next

        ' Removes the trailing separator. With no restrictions, an empty string is serialized.
        If restrictionResp.Length > 0 Then
            restrictionResp.Remove(restrictionResp.Length - 1, 1)
        End If
        Return SerializeBase64(restrictionResp.ToString())
    End Function

#End Region 'Process Methods

End Class
