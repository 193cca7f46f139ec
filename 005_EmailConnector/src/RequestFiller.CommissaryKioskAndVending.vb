' Serves kiosk, commissary, vending and visitor requests: each Process method takes the tokenized
' request, usually finds the resident from token 4 by GUID or identifier, reads or updates the
' data layer, and returns a reply string. Most replies go through SerializeBase64, but the
' workflow-bill, vend, upload-trigger and validate methods return plain text, and the visitor
' check returns a Boolean. Balance and transaction lookups pick OMSInterface or
' BratevioBiDirectionalIO from the OMSInterfaceEnabled option, while restrictions and debts always
' use the Bratevio connector. Most failures are caught, logged and turned into a false, empty or
' failure-coded reply.
Imports System.Text
Imports libLockdown
Imports EmailConnector.modGeneral
Imports libLockdown.LockdownTransfer

Partial Public Class RequestFiller
    ''' <summary>
    ''' Returns the Base64 form of a pipe-separated list of restriction IDs that apply to the
    ''' resident today. A five-token request gives manual assignments first and then rule matches. A
    ''' six-token request gives the same set ordered by descending PriorityLvl. Any other token
    ''' count gives an empty string.
    ''' </summary>
    Public Function ProcessCheckEmailRestrictions(ByVal sTokens() As String) As String
        Dim sMessage As New System.Text.StringBuilder
        Dim lRestrictionList As New RestrictionList
        Dim lRestrictionRuleList As New RestrictionRuleList
        Dim lRestrictionRule As RestrictionRule
        Dim lAssignmentList As New RestrictionAssignmentList
        Dim lAssignment As RestrictionAssignment
        Dim lRestriction As Restriction
        Dim lEntity As FinancialEntity

        ' An unknown resident GUID returns the Base64 form of an empty string rather than an
        ' error.
        lEntity = FindEntityByGUID(sTokens(4))
        If lEntity Is Nothing Then
            Return SerializeBase64(sMessage.ToString)
        End If

        If sTokens.Length = 5 Then
            'Get all restriction id's with this entity manually assigned
            lRestrictionList.dbfind(RestrictionList.DBFindEnum.All, 0)
            lAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, lEntity.EntityID)
            For Each lAssignment In lAssignmentList
                lRestriction = lRestrictionList.Find(lAssignment.RestrictionID)
                ' Assignments whose restriction is missing from the loaded list, or is not active
                ' today, are skipped.
                If Not lRestriction Is Nothing AndAlso lRestriction.IsActiveToday Then
                    sMessage.Append(lRestriction.RestrictionID)
                    sMessage.Append("|")
                End If
            Next

            'Now do the same thing for automatic restriction assignments
            lRestrictionRuleList.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionIDList, lRestrictionList.BuildRestrictionIDList)
            For Each lRestrictionRule In lRestrictionRuleList
                If lRestrictionRule.IsMatch(lEntity) Then
                    lRestriction = lRestrictionList.Find(lRestrictionRule.RestrictionID)
                    ' The plain And binds tighter than AndAlso, so both IsActiveToday and
                    ' IsAutoAssign are evaluated only after the null check has passed.
                    If Not lRestriction Is Nothing AndAlso lRestriction.IsActiveToday And lRestriction.IsAutoAssign Then
                        sMessage.Append(lRestriction.RestrictionID)
                        sMessage.Append("|")
                    End If
                End If
            Next
            ' Every ID is followed by a pipe, so the last character is dropped; for example
            ' "12|7|" becomes "12|7". An empty builder is left as it is.
            If sMessage.Length > 0 Then
                sMessage.Remove(sMessage.Length - 1, 1)
            End If

        ElseIf sTokens.Length = 6 Then
            ' Restriction objects are collected instead of IDs so that they can be ordered by
            ' PriorityLvl before they are written out.
            Dim lRestrictionsWithPriority As New List(Of Restriction)
            'Get all restriction id's with this entity manually assigned
            lRestrictionList.dbfind(RestrictionList.DBFindEnum.All, 0)
            lAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, lEntity.EntityID)
            For Each lAssignment In lAssignmentList
                lRestriction = lRestrictionList.Find(lAssignment.RestrictionID)
                If Not lRestriction Is Nothing AndAlso lRestriction.IsActiveToday Then
                    lRestrictionsWithPriority.Add(lRestriction)
                End If
            Next

            'Now do the same thing for automatic restriction assignments
            lRestrictionRuleList.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionIDList, lRestrictionList.BuildRestrictionIDList)
            For Each lRestrictionRule In lRestrictionRuleList
                If lRestrictionRule.IsMatch(lEntity) Then
                    lRestriction = lRestrictionList.Find(lRestrictionRule.RestrictionID)
                    If Not lRestriction Is Nothing AndAlso lRestriction.IsActiveToday And lRestriction.IsAutoAssign Then
                        ' Nothing is de-duplicated, so a restriction that is both assigned and
                        ' matched by a rule is added once for each source.
                        lRestrictionsWithPriority.Add(lRestriction)
                    End If
                End If
            Next

            'this code sorts the restrictions by priority
            lRestrictionsWithPriority.Sort(Function(x, y) x.PriorityLvl.CompareTo(y.PriorityLvl))

            'this code reverses the list
            lRestrictionsWithPriority.Reverse()

            'append the restriction IDs to the string to return
            For Each lRestriction In lRestrictionsWithPriority
                sMessage.Append(lRestriction.RestrictionID)
                sMessage.Append("|")
            Next

            If sMessage.Length > 0 Then
                sMessage.Remove(sMessage.Length - 1, 1)
            End If
        End If
        ProcessCheckEmailRestrictions = SerializeBase64(sMessage.ToString)
        Return ProcessCheckEmailRestrictions
    End Function
    ''' <summary>
    ''' Stores a resident's email choice. Token 5 is the choice, token 6 the choice date and token 7
    ''' the effective date, each converted implicitly to the property's type. Returns the Base64
    ''' form of True only after DBNew has run.
    ''' </summary>
    Public Function ProcessSendIndigentChoice(ByVal sTokens() As String) As String
        Dim bRetVal As Boolean = False
        Dim lEntity As FinancialEntity
        lEntity = FindEntityByGUID(sTokens(4))
        Dim lIndigentEmailChoice As New IndigentEmailChoice
        ' Any conversion or database exception, like an unknown resident, yields False instead of
        ' propagating.
        Try
            If Not lEntity Is Nothing Then
                lIndigentEmailChoice.ChoiceDate = sTokens(6)
                lIndigentEmailChoice.EffectiveDate = sTokens(7)
                lIndigentEmailChoice.ChoseEmail = sTokens(5)
                lIndigentEmailChoice.ResidentGUID = lEntity.GUIDRef
                lIndigentEmailChoice.DBNew(Nothing)
                bRetVal = True
            Else
                bRetVal = False
            End If
        Catch ex As Exception
            bRetVal = False
        End Try

        Return SerializeBase64(bRetVal)
    End Function
    ''' <summary>
    ''' Token 5 and token 6 give the date range, but only the Bratevio request uses it; the OMS path
    ''' asks for kiosk transactions by entity alone.
    ''' </summary>
    Private Function ProcessGetTransactionsCommissaryKiosk(ByVal sTokens() As String) As String
        Dim lFinancialEntity As FinancialEntity
        Dim sRetVal As String = String.Empty

        'Get the resident
        lFinancialEntity = FindEntity(sTokens(4))
        ' Both dates are parsed before the branch, so a malformed date throws here whichever
        ' backend is configured.
        Dim sFrom As DateTime = CDate(sTokens(5))
        Dim sTo As DateTime = DateTime.Parse(sTokens(6))

        If Globals.GlobalSettings.UserOptions.OMSInterfaceEnabled("") Then
            Dim lOMS As New OMSInterface
            sRetVal = lOMS.GetKioskTransactions(lFinancialEntity)
        Else
            Dim lBratevioBiDirectionalIO As New BratevioBiDirectionalIO
            sRetVal = lBratevioBiDirectionalIO.MakeRestRequest("getTransactionHistory",
                                                             lFinancialEntity.ResidentIDString,
                                                             sFrom,
                                                             sTo)

        End If

        Return SerializeBase64(sRetVal)
    End Function
    ''' <summary>
    ''' With OMS enabled, the account is synchronized first so that GetPrimaryAccountBalance
    ''' reflects the OMS side, and a one-element JSON-like array is built locally.
    ''' </summary>
    Private Function ProcessGetBalancesCommissaryKiosk(ByVal sTokens() As String) As String

        Dim lFinancialEntity As FinancialEntity
        Dim sRetVal As String = String.Empty

        lFinancialEntity = FindEntity(sTokens(4))

        If Globals.GlobalSettings.UserOptions.OMSInterfaceEnabled("") Then
            Dim lOMS As New OMSInterface
            lOMS.SynchronizeAccount(lFinancialEntity, Nothing)
            ' For a balance of 1250 the reply is [{AmountInCents:1250,Type:"Main Balance"}].
            sRetVal = "[{AmountInCents:" & lFinancialEntity.GetPrimaryAccountBalance & ",Type:""Main Balance""}]"

        Else
            Dim lBratevioBiDirectionalIO As New BratevioBiDirectionalIO
            ' The date arguments are a fixed literal because getBalances does not use a range
            ' here.
            sRetVal = lBratevioBiDirectionalIO.MakeRestRequest("getBalances",
                                                             lFinancialEntity.ResidentIDString,
                                                             #1/1/1900#,
                                                             #1/1/1900#)

        End If


        Return SerializeBase64(sRetVal)
    End Function
    ''' <summary>
    ''' Forwards a getRestrictions request for the resident's ResidentIDString and returns the
    ''' connector's response in Base64.
    ''' </summary>
    Private Function ProcessGetRestrictionsCommissaryKiosk(sTokens() As String) As String
        Dim lBratevioBiDirectionalIO As New BratevioBiDirectionalIO
        Dim lFinancialEntity As FinancialEntity
        lFinancialEntity = FindEntity(sTokens(4))
        Dim sRetVal As String = String.Empty

        ' Restrictions and debts always come from the Bratevio connector, whatever the OMS setting.
        sRetVal = lBratevioBiDirectionalIO.MakeRestRequest("getRestrictions",
                                                         lFinancialEntity.ResidentIDString,
                                                         #1/1/1900#,
                                                         #1/1/1900#)

        Return SerializeBase64(sRetVal)
    End Function
    ''' <summary>
    ''' Same pattern as the restrictions call, using the getDebts action.
    ''' </summary>
    Private Function ProcessGetDebtsCommissaryKiosk(ByVal sTokens() As String) As String

        Dim lBratevioBiDirectionalIO As New BratevioBiDirectionalIO
        Dim lFinancialEntity As FinancialEntity
        lFinancialEntity = FindEntity(sTokens(4))

        Dim sRetVal = lBratevioBiDirectionalIO.MakeRestRequest("getDebts",
                                                             lFinancialEntity.ResidentIDString,
                                                             #1/1/1900#,
                                                             #1/1/1900#)

        Return SerializeBase64(sRetVal)
    End Function
    ''' <summary>
    ''' Lists the site funds the current user may access, as Base64 text such as
    ''' "{ID:12,Name:Canteen}|{ID:15,Name:Trust}".
    ''' </summary>
    Private Function ProcessGetFacilityFunds(sTokens() As String) As String
        Dim sMessage As New System.Text.StringBuilder
        Dim lFundList As New FinancialEntityList
        lFundList.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0, True)

        ' The filter orders the funds by name, so the reply is alphabetical.
        lFundList.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each lFund As FinancialEntity In lFundList
            'Only send down funds the user is allowed to access and which are active
            If Globals.GlobalSettings.CurrentUser.IsAllowed(lFund) AndAlso lFund.IsActive Then
                sMessage.Append("{")
                sMessage.Append("ID:")
                sMessage.Append(lFund.EntityID)
                sMessage.Append(",")
                sMessage.Append("Name:")
                sMessage.Append(lFund.Name)
                sMessage.Append("}")
                sMessage.Append("|")
            End If
        Next
        If sMessage.Length > 0 Then
            sMessage.Remove(sMessage.Length - 1, 1)
        End If
        Return SerializeBase64(sMessage.ToString)
    End Function
    ''' <summary>
    ''' Posts a bill against a resident from a site fund and returns "code;guid;message". Token 4 is
    ''' the resident GUID, 5 the amount, 6 the bill text, 7 an optional command GUID and 8 the fund
    ''' ID. Any validation failure throws into the outer catch, which produces
    ''' "failureCode;;message".
    ''' </summary>
    Private Function ProcessWorkflowBill(sTokens() As String) As String
        Dim returnCode As WorkflowBillResultCodes = WorkflowBillResultCodes.Failure
        Dim ReturnMessage As String = String.Empty
        Dim errorMessage As String = String.Empty
        Try
            Dim lEntityList As FinancialEntityList
            'Findout if the Fund is valid
            lEntityList = New FinancialEntityList
            lEntityList.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0, True)
            Dim billingFund As FinancialEntity = lEntityList.Find(CLng(sTokens(8)))
            ' The fund must exist among the site funds, be active and be allowed for the current
            ' user; all three failures return the same message.
            If billingFund Is Nothing OrElse Not billingFund.IsActive OrElse Not Globals.GlobalSettings.CurrentUser.IsAllowed(billingFund) Then
                ' errorMessage is set before each throw because the outer catch sends back
                ' errorMessage, not the exception text.
                errorMessage = "Failed to find billing fund Specified"
                Throw New Exception("Failed to find BillingFund Specified")
            End If 'Fund validated

            'Find the resident
            lEntityList = New FinancialEntityList
            lEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4))
            If lEntityList.Count = 0 Then
                errorMessage = "Could not find resident with ID " & sTokens(4)
                Throw New Exception("Could not find resident with ID " & sTokens(4))
            End If
            ' When several entities match the GUID, only the first is billed.
            Dim resident As FinancialEntity = lEntityList(0)

            'Check for fund restrictions on this resident
            Dim lRestrictionFund As RestrictionFund = Nothing
            ' Fund restrictions are checked only for residents; other entity groups skip the
            ' check.
            If resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                lRestrictionFund = RestrictionCheck.GetRestrictionFund(resident, billingFund)
            End If

            If Not lRestrictionFund Is Nothing Then
                Dim resFundList As New RestrictionList
                resFundList.dbfind(RestrictionList.DBFindEnum.ByID, lRestrictionFund.RestrictionID)
                ' A NoBilling restriction blocks the bill only while its restriction is active
                ' today.
                If resFundList(0).IsActiveToday Then
                    If lRestrictionFund.NoBilling Then
                        errorMessage = "This resident is marked " & resFundList(0).Name & " and is not allowed to be billed from this fund."
                        Throw New Exception("This resident is marked " & resFundList(0).Name & " and is not allowed to be billed from this fund.")
                    End If
                End If
            End If '(Null Check)

            'Allow the user to specify a GUID for the bill tansaction.  If they specified a valid GUID, then search for it and return
            'success if we find it.
            Dim commandGUID As Guid = Guid.Empty
            ' A command GUID that cannot be parsed is logged and ignored, so the bill is posted
            ' without a GUID reference and without the duplicate check.
            If sTokens.Length > 7 Then
                Try
                    commandGUID = New Guid(sTokens(7))
                Catch ex As Exception
                    modMisc.EventLogEntry(Me.GetType, "Failed to parse workflow bill guid: " & sTokens(7), EventLogType.Error)
                End Try
            End If
            Dim commandGUIDString As String = String.Empty
            If Not commandGUID.Equals(Guid.Empty) Then
                ' The "N" format is 32 hex digits without hyphens, the same form used to search
                ' and store the GUID reference.
                commandGUIDString = commandGUID.ToString("N")
            End If
            Dim transactionFound As Boolean = False
            Dim billId As Integer = 0
            If Not commandGUIDString Is Nothing AndAlso commandGUIDString.Length > 0 Then
                Dim lFoundTransList As New TransactionList
                lFoundTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, commandGUIDString)
                ' A transaction already stored with this GUID makes a repeated request succeed
                ' with the existing bill instead of posting it a second time.
                If lFoundTransList.Count > 0 Then
                    'This bill has been previously posted.  Set the return bill ID and send back success
                    billId = CInt(lFoundTransList(0).TransactionID)
                    transactionFound = True
                End If
            End If
            'If we dont find the transaction, then post this bill.  If we do find it, return success.
            If transactionFound Then
                returnCode = WorkflowBillResultCodes.Success
            Else
                'Add in the transaction
                Try
                    ' BillInternal runs inside a joined database transaction so that it commits or
                    ' rolls back as a whole.
                    Globals.GlobalSettings.Database.JoinTransaction()
                    billId = resident.BillInternal(Nothing, billingFund, CLng(sTokens(5)), sTokens(6), Transaction.BillTypeEnum.SalesFees, Globals.GlobalSettings.CashDrawer.BankAccountID, 0, Date.Now, Date.Now, commandGUIDString, 0, 0, 0, True, 0, False, False, Nothing, 0)

                    'And return success
                    returnCode = WorkflowBillResultCodes.Success
                    Globals.GlobalSettings.Database.CommitTransaction()
                Catch ex As NSFException
                    ' An NSFException is reported as InsufficientBalance after a commit rather
                    ' than a rollback, and no transaction GUID is returned because the code is not
                    ' Success.
                    Globals.GlobalSettings.Database.CommitTransaction()
                    errorMessage = "The resident did not have enough money to complete the bill."
                    returnCode = WorkflowBillResultCodes.InsufficientBalance
                Catch ex As Exception
                    ' Other failures roll back and rethrow, so the outer catch returns a Failure
                    ' code with errorMessage set to the exception text.
                    Globals.GlobalSettings.Database.RollbackTransaction()
                    errorMessage = ex.Message
                    Throw
                End Try
            End If 'Transaction Found
            'Get the bill transaction ID
            Dim lTransaction As Transaction = Nothing
            Dim lTransList As New TransactionList
            If returnCode = WorkflowBillResultCodes.Success Then
                ' The bill is re-read by ID to obtain its GUIDReference; if it cannot be found,
                ' the reply still reports success but the GUID field is empty.
                lTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, billId)
                If lTransList.Count > 0 Then
                    lTransaction = lTransList(0)
                End If
            End If
            ' ToString("D") writes the numeric enum value, so a reply looks like "<code>;<guid>;"
            ' with an empty message on success.
            ReturnMessage = returnCode.ToString("D") & ";"
            If Not lTransaction Is Nothing Then
                'success.  Serialize back the GUID
                ReturnMessage = ReturnMessage & lTransaction.GUIDReference
            End If
            ReturnMessage = ReturnMessage & ";" & errorMessage
        Catch ex As Exception
            ReturnMessage = WorkflowBillResultCodes.Failure.ToString("D")
            ReturnMessage = ReturnMessage & ";;" & errorMessage
            'Protect the external interface from bad input.
            modMisc.EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
        Return ReturnMessage
    End Function
#Region "Vending"
    ''' <summary>
    ''' Sets the manual resident upload type option from the integer in token 4 and returns "True",
    ''' or "False" after logging when the conversion or assignment fails.
    ''' </summary>
    Private Function ProcessTriggerResidentXMLUpload(sTokens() As String) As String
        Dim bRetVal As String = Boolean.TrueString
        Try
            Globals.GlobalSettings.UserOptions.ManualResidentUploadType("") = CType(CInt(sTokens(4)), ILockdownTransferResidentUploadTypes)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Resident Force Web Export failure: " & ex.Message, EventLogType.Error)
            bRetVal = Boolean.FalseString
        End Try
        Return bRetVal
    End Function
    ''' <summary>
    ''' Returns a Base64-serialized DataSet with one flat VendLocations row per slot in the
    ''' machine's location, combining slot row and column with product, price and flags from the
    ''' resident's menu.
    ''' </summary>
    Private Function ProcessGetVendLocation(ByVal sTokens() As String) As String
        Dim ds As New DataSet

        'Bug 3332 - The dataset below can serialize the whole VendProductMenu object, causing a large message to be sent to LCS.
        'This has resulted in resident being in an error state when LCS truncates the message on it's end.
        'The hydrated dataset below now contains the attributes normally found in the menu, but with the product/price information
        'from their current location.
        'Also, adding the current expanded price value, so the price/price id is sent with the dataset are brought back together in LCS.
        ds.Tables.Add(New DataTable("VendLocations"))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("ProductCode", GetType(String)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("ProductEnglishName", GetType(String)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("ProductSpanishName", GetType(String)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("Row", GetType(String)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("Column", GetType(String)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("ProductPrice", GetType(Integer)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("IsEnabled", GetType(Boolean)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("IsIndigent", GetType(Boolean)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("RemovalReason", GetType(String)))
        ds.Tables("VendLocations").Columns.Add(New DataColumn("LongDescription", GetType(String)))

        Try
            Dim lVendingMachineList As New VendingMachineList
            ' Token 4 is the terminal serial number; if no machine matches, the empty table is
            ' returned without an error.
            lVendingMachineList.DBFind(True, VendingMachineList.DBFindEnum.dbfTerminalSerialNum, sTokens(4))
            If lVendingMachineList.Count > 0 Then
                Dim lVendingMachine As VendingMachine = lVendingMachineList(0)
                Dim lMenu As ProductMenu = ProductMenuFactory.Create.VendMenu(lVendingMachine)
                Dim resident As FinancialEntity = FindEntityByGUID(sTokens(5))
                ' The cache is updated from the freshly built menu first, then the menu for this
                ' resident is read back from it, so later rows come from the cached version. Token
                ' 6 is converted with CBool.
                _VendMenuCache.UpdateCachedMenuUsing(lMenu, resident, CBool(sTokens(6)))
                lMenu = _VendMenuCache.GetMenuFor(resident, lMenu)

                Dim lLocation As VendingLocation
                lLocation = lVendingMachine.GetVendingLocation()

                ' A missing location is thrown only to reach the catch, which logs it and still
                ' returns the dataset with the empty table.
                If IsNothing(lLocation) Then
                    Throw New Exception(String.Format("Missing VendingLocations for this machine. GUID: {0}.", sTokens(4)))
                End If

                ' Details are loaded on demand only when the list is empty.
                If lLocation.DetailList.Count <= 0 Then
                    lLocation.LoadDetails()
                End If

                For Each detail As VendingLocationDetail In lLocation.DetailList
                    Dim row As DataRow = lMenu.Find(VendProductMenu.FindEnum.dbProductID, detail.ProductID)

                    ' Slots whose product is not in the resident's menu are left out of the reply.
                    If Not IsNothing(row) Then
                        Dim locRow As DataRow = ds.Tables("VendLocations").NewRow

                        locRow("ProductCode") = row("ProductCode")
                        locRow("ProductEnglishName") = row("EnglishName")
                        locRow("ProductSpanishName") = row("SpanishName")
                        locRow("Row") = detail.VendingRow
                        locRow("Column") = detail.VendingColumn

                        locRow("ProductPrice") = row("Price")
                        locRow("IsEnabled") = row("IsEnabled")
                        ' IsIndigent is copied from the menu only when the menu's indigent setting
                        ' is on; otherwise every row reports False.
                        If lMenu.GetIndigentSetting Then
                            locRow("IsIndigent") = row("IsIndigent")
                        Else
                            locRow("IsIndigent") = False
                        End If
                        locRow("RemovalReason") = row("RemovalReason")
                        locRow("LongDescription") = row("LongDescription")

                        ds.Tables("VendLocations").Rows.Add(locRow)
                    End If
                Next
            End If
        Catch ex As Exception
            ' Rows added before an exception stay in the returned dataset, so a failure part-way
            ' can return a partial table.
            EventLogEntry(Me.GetType, "Get Vending Locations failure: " & ex.ToString, EventLogType.Error)
        End Try
        Return SerializeBase64(ds)
    End Function
    ''' <summary>
    ''' Requests a vend and returns the numeric response code, followed by ";barcode" when a receipt
    ''' barcode was produced, in plain text without Base64.
    ''' </summary>
    Private Function ProcessVendProduct(ByVal sTokens() As String) As String
        Dim sBuilder As New Text.StringBuilder
        ' Assigning Nothing gives the enum's zero value, which is what is returned when a non-NSF
        ' exception is caught.
        Dim result As VendingMachine.VendProductResponseEnum = Nothing
        Dim receiptBarcode As String = String.Empty
        Try
            result = VendingMachine.VendRequest(sTokens(4), sTokens(5), sTokens(6), CInt(sTokens(7)), receiptBarcode)
        Catch exNSF As NSFException
            result = VendingMachine.VendProductResponseEnum.NSF
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Vend Product failure: " & ex.ToString, EventLogType.Error)
        End Try
        sBuilder.Append(result.ToString("D"))
        If Not String.IsNullOrEmpty(receiptBarcode) Then
            sBuilder.Append(";")
            sBuilder.Append(receiptBarcode)
        End If
        Return sBuilder.ToString()
    End Function
    ''' <summary>
    ''' Reports a vend's completion and returns the numeric response code; after a logged exception
    ''' this is the enum's zero value.
    ''' </summary>
    Private Function ProcessVendComplete(ByVal sTokens() As String) As String
        Dim result As VendingMachine.VendCompleteResponseEnum = Nothing
        Try
            result = VendingMachine.CompleteVendRequest(sTokens(4), sTokens(5), sTokens(6), CBool(sTokens(7)))
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Vend Complete failure: " & ex.ToString, EventLogType.Error)
        End Try
        Return result.ToString("D")
    End Function
#End Region

    ''' <summary>
    ''' Checks a PIN against every housing history record of the resident, and returns the Boolean
    ''' as the text "True" or "False".
    ''' </summary>
    Private Function ProcessValidateResident(ByVal sTokens() As String) As String
        Dim result As Boolean = False
        Dim enteredPin As String = sTokens(5)
        Dim resident As FinancialEntity = FindEntity(sTokens(4))

        If Not resident Is Nothing Then
            Dim residentHistoryList As New EntityHistoryList
            residentHistoryList.DBFind(EntityHistoryList.DBFindEnum.HousingByEntityID, resident.EntityID)

            For Each residentHistory As EntityHistory In residentHistoryList
                ' A stored PIN of "0" never matches, even when "0" is entered.
                If residentHistory.Pin <> "0" AndAlso enteredPin = residentHistory.Pin Then
                    result = True
                    Exit For
                End If
            Next
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns True when the named visitor, matched by first and last name ignoring case and by
    ''' birthday, is among the resident's linked contacts. Tokens 4, 5, 6, 8 and 9 supply the GUID,
    ''' names, birthday and refresh flag.
    ''' </summary>
    Private Function ProcessIsVisitorApproved(ByVal sTokens() As String) As Boolean
        Dim result As Boolean = False

        Try
            Dim residentGuid As String = sTokens(4)
            Dim resident As FinancialEntity = FindEntityByGUID(residentGuid)

            Dim firstName As String = sTokens(5)
            Dim lastName As String = sTokens(6)

            Dim birthday As String = sTokens(8)

            ' The string token converts implicitly to Boolean, so a value other than "True" or
            ' "False" throws and is caught below.
            Dim retrieveVisitors As Boolean = sTokens(9)

            If resident Is Nothing Then
                LogToLog4Net(String.Format("IsVisitorApproved could not find resident with entity guid {0}", sTokens(4)), EventLogType.Error, New LogWrapper(Me.GetType))
                Return result
            End If

            ' When requested, AccountInquiry is called before the links and contacts are read from
            ' the database.
            If retrieveVisitors Then
                Dim connector As New BratevioBiDirectionalIO
                connector.AccountInquiry(resident.ResidentIDString)
            End If

            Dim linkList As New CommunicationLinkList
            ' Contacts are reached through the resident's communication links; no links or no
            ' contacts returns False.
            linkList.DBFind(True, CommunicationLinkList.DBFindEnum.ByCommunicationLinkID, resident.EntityID)

            If linkList.Count = 0 Then
                Return result
            End If

            Dim contactIds As String = linkList.BuildContactIDList()

            Dim lContactList As New ContactList
            lContactList.DBFind(True, ContactList.DBFindEnum.ByID, contactIds)

            If lContactList.Count = 0 Then
                Return result
            End If

            'Compare the visitor information with approved visitor list
            For Each approvedVisitor As Contact In lContactList
                ' The birthday is compared as a full DateTime, so a stored value with a time part
                ' will not equal a date-only token.
                If approvedVisitor.FirstName.ToLower = firstName.ToLower AndAlso _
                   approvedVisitor.LastName.ToLower = lastName.ToLower AndAlso _
                   approvedVisitor.Birthday = CType(birthday, DateTime) Then
                    result = True
                    Exit For
                End If
            Next

        Catch ex As Exception
            ' Any exception, including a bad birthday token, is logged and the method returns
            ' False.
            LogToLog4Net(ex.Message, EventLogType.Error, New LogWrapper("RequestFiller"))
        End Try

        Return result
    End Function
End Class
