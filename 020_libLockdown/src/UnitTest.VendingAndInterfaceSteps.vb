' Script-driven test steps: each method takes a token array split from one script line, reads its
' arguments from token 1 onward, and reports pass or fail through LogSuccess. The steps set up or
' check vending locations, slot products and machines, vend requests and completions, merged TRIP
' debts, bonds imported through a Spillman interface, the ODIS and Tiger mocks, positive pay
' validation and export, check export flags and file contents. Most steps look records up with a
' list class's DBFind, take the first row, then compare fields or change them and save with DBNew
' or DBUpdate. Most wrap their work in Try/Catch, so any exception, including one from a missing
' token, becomes a failed result carrying its message and the run goes on. The steps keep no
' fields of their own; what one step can see depends on the database, global settings and mock
' data left by earlier steps, so script order matters.
Imports System.IO
Imports System.Security.Cryptography
Imports libObjectEncrypter
Imports libLockdown.Constants
Imports libLockdown.EnumsAndStructures
Imports libLockdown.TransactionHelpers
Imports libLockdown.TransactionList
Imports libLockdown.Transaction
Imports libLockdown.TransactionDetailList
Imports libLockdown.TransactionDetail
Imports libLockdown.clsUpdateExceptionList
Imports libLockdown.clsUpdateException
Imports libLockdown.libSpillmanAdmin
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports libLockdown.ServiceWrappers
Imports libLockdown.libTigerService
Imports libLockdown.Extensions.DateTimeExtension
Imports libLockdown.clsCourtFormDistributeList
Imports libLockdown.clsCourtFormDistribute
Imports libLockdown.clsCourtFormList
Imports libLockdown.clsCourtForm
Imports libLockdown.clsCourtFormBatchList
Imports libLockdown.clsCourtFormBatch
Imports libLockdown.clsHearingList
Imports libLockdown.clsHearing
Imports libLockdown.clsLedgerAllocationList
Imports libLockdown.clsLedgerAllocation
Imports libLockdown.clsLedgerList
Imports libLockdown.clsLedger
Imports libLockdown.clsLogEmailJobList
Imports libLockdown.clsLogEmailJob
Imports libLockdown.clsScheduledReportList
Imports libLockdown.clsScheduledReport
Imports libLockdown.PostBatch
Imports Microsoft.PointOfService
Imports ICS.clDatabase
Imports libLockdown.clsCSE_Case
Imports libLockdown.clsCSE_CaseList
Imports libLockdown.clsCSE_Client
Imports libLockdown.clsVendingLocation
Imports libLockdown.clsVendingLocationDetail
Imports libLockdown.clsVendingLocationDetailList
Imports libLockdown.clsPriceListList
Imports libLockdown.clsPriceList
Imports libLockdown.clsProduct
Imports libLockdown.clsProductList
Imports libLockdown.clsCSE_ClientList
Imports ICSharpCode.SharpZipLib
Imports libLockdown.clsValue
Imports libLockdown.clsValueList
Imports libLockdown.clsMessage
Imports libLockdown.clsMessageList
Imports libLockdown.clsScheduleTaskList
Imports libLockdown.clsScheduleTask
Imports libLockdown.clsUDC_Event
Imports libLockdown.clsUDC_EventList
Imports libLockdown.clsUDC_Client
Imports libLockdown.clsUDC_ClientList
Imports libLockdown.clsReportRequestList
Imports libLockdown.clsReportRequest
Imports libLockdown.clsVendingMachineList
Imports libLockdown.clsVendingMachine
Imports libLockdown.clsRelationshipVerificationList
Imports libLockdown.clsRelationshipVerification
Imports libLockdown.clsTransactionDetailAdditionalList
Imports libLockdown.clsTransactionDetailAdditional
Imports libLockdown.libFiscalDataContract
Imports libTransactionTypes
Imports libDebitCards
Imports libLockdown.KeyValuePair
Imports libLockdownBatchFileClass
Imports libLockdown.clsRangeList
Imports libLockdown.clsRange
Imports libLockdown.clsValidationResultList
Imports libLockdown.clsValidationResult
Imports libLockdown.clsEmailTemplateList
Imports libLockdown.clsEmailTemplate
Imports libLockdown.clsAuditItemList
Imports libLockdown.clsAuditItem
Imports libLockdown.clsAuditTrailNoteList
Imports libLockdown.clsAuditTrailNote
Imports libLockdown.clsAuditTrailItemList
Imports libLockdown.clsAuditTrailItem
Imports libLockdown.clsDoc
Imports libLockdown.clsDocList
Imports libLockdown.clsDocBatch
Imports libLockdown.clsDocBatchList
Imports libLockdown.clsLegalFee
Imports libLockdown.clsLegalFeeList
Imports libLockdown.clsSysAcctRange
Imports libLockdown.clsSysAcctRangeList
Imports libLockdown.clsAddress
Imports libLockdown.clsAddressList
Imports libLockdown.clsIdentification
Imports libLockdown.clsIdentificationList
Imports libLockdown.clsBankLine
Imports libLockdown.clsBankLineList
Imports libLockdown.clsBankLineDetail
Imports libLockdown.clsBankLineDetailList
Imports libOrder
Imports libLockdown.clsBillingProcess
Imports libLockdown.clsPreNote
Imports libLockdown.clsDepartment
Imports libLockdown.clsCourtClass
Imports libSvcRefAutoLoadLedger.svcRefAutoLoadLedger
Imports libLockdown.clsAuditTrail
Imports libLockdown.clsAudits
Imports libLockdown.clsReportFilter
Imports libLockdown.clsReportFilterList
Imports libLockdown.clsReportOutput
Imports libLockdown.clsDataImportCodeRegistry
Imports libLockdown.clsDataImportCodeRegistryList
Imports libLockdown.clsDataImportRegistry
Imports libLockdown.clsDataImportRegistryList
Imports libLockdown.clsCachesExternal
Imports libLockdown.clsCachesExternalList
Imports MDIPrimaryForm
Imports clSPCA
Imports libLockdown.clsSimple
Imports libLockdown.clsSimpleList
Imports libLockdown.clsState
Imports libLockdown.clsStateList
Imports libLockdown.clsDebtCollectionFund
Imports libLockdown.clsDebtCollectionProgram
Imports libLockdown.clsTrustFund
Imports libLockdown.clsCreditTransactionCode
Imports libLockdown.EnumsAndStructures.ImportDebtPeriodicDebit
Imports libLockdownBatchFileClass.BatchFile
Imports libLockdown.clsTempDBList
Imports libLockdown.clsTempDB
Imports libServDataImportCVTTripDebt
Imports libLockdown.clsCashier
Imports libLockdown.clsProfile
Imports libLockdown.clsUserGroups
Imports libLockdown.clsCommissaryStockUpdate
Imports libLockdown.clsCommStockUpdateList
Imports libTransactionTypes.TypeConstants
Imports libTransactionTypes.ResultCode

Partial Public Class UnitTest
    Implements IDisposable

#Region "Tokenized Method Calls"
    ''' <summary>
    ''' Follows a chain of three transactions: the bad debt found by the GUID reference in token 1,
    ''' the good debt whose OrigTransactionID points at it, and the final transaction whose parent
    ''' is that good debt. It then finds the merged TRIP debt for the resident in token 3 and checks
    ''' that it matches the final transaction.
    ''' </summary>
    Public Sub ParseVerifyTRIPDebtMerged(ByVal sTokens As String())
        Try
            Dim tlBad As New TransactionList  'original bad debt from TRIP
            Dim tlGood As New TransactionList 'automatically matching good debt
            Dim tlFinal As New TransactionList  'final TripDebtCollected transaction
            tlBad.LoadDetailList()
            tlGood.LoadDetailList()
            tlFinal.LoadDetailList()

            'First lets get the orig debt transaction by TripTransactionID
            Dim origTransactionID As String = sTokens(1)
            ' Each stage keeps only the first row of its search, so if several transactions match,
            ' the rest are ignored.
            tlBad.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, origTransactionID)
            Dim tOrigBad As New Transaction
            tOrigBad = tlBad(0)

            'Find the Good Transaction 
            tlGood.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionID, tOrigBad.TransactionID)
            Dim tOrigGood As New Transaction
            tOrigGood = tlGood(0)


            '3. Find the final TripDebtCollected transaction
            tlFinal.DBFind(True, TransactionList.DBFindEnum.TransactionByParentTransactionID, tOrigGood.TransactionID)
            Dim tOrigFinal As New Transaction
            tOrigFinal = tlFinal(0)

            'Now verify the final transaction using debtnumber,amount,type
            '4. Verify last transaction type, amount, debt number
            Dim DebtCollectionFundID = Globals.GlobalSettings.UserOptions.DebtCollectionFundID("")
            Dim tlMergedTRIP As New TransactionList
            tlMergedTRIP.LoadDetailList()
            Dim fMergedTrip As New FinancialEntityList()
            ' The resident is looked up by resident ID string and only its first match supplies
            ' the EntityID for the merged search.
            fMergedTrip.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(3))
            tlMergedTRIP.DBFind(True, TransactionList.DBFindEnum.MergedTRIPDebts, fMergedTrip(0).EntityID, DebtCollectionFundID, sTokens(4))
            Dim tMergedTrip As Transaction = tlMergedTRIP(0)
            ' Type, WriteAmount and debt number must all be equal; any single difference logs
            ' "Merge Unsuccessful" without naming the field.
            If tOrigFinal.Type = tMergedTrip.Type AndAlso tOrigFinal.WriteAmount = tMergedTrip.WriteAmount AndAlso tOrigFinal.Detail.DebtNumber = tMergedTrip.Detail.DebtNumber Then
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Merge Unsuccessful")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the resident from token 1 and compares its SensitiveSearchID with token 2.
    ''' </summary>
    Private Sub ParseVerifySensitiveID(sTokens() As String)
        Try
            Dim fe As FinancialEntity = FindEntity(sTokens(1), False)
            If IsNothing(fe) Then
                LogSuccess(False, "Could not find resident.")
            Else
                ' Only the expected value is upper-cased, so the stored ID must itself be upper
                ' case: token "ab12" passes only when SensitiveSearchID is exactly "AB12".
                Dim expectedID As String = sTokens(2).ToUpper
                Dim actualID As String = fe.SensitiveSearchID
                If actualID <> expectedID Then
                    LogSuccess(False, $"SensitiveID is {expectedID} not {actualID}")
                Else
                    LogSuccess(True, "")
                End If
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the SocialSecurityID of the resident whose resident ID string is token 1 to the text in
    ''' token 2 and saves that one record.
    ''' </summary>
    Private Function ParseSetEntitySSNString(sTokens As String()) As Boolean
        Try
            Dim fel As New FinancialEntityList()
            fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(1))
            ' Only the first row of the search is changed and saved.
            Dim fe As FinancialEntity = fel(0)
            fe.SocialSecurityID = sTokens(2)
            fe.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Creates a vending location keyed by the GUID in token 1, named by token 2, with IsOnsite
    ''' taken from token 3.
    ''' </summary>
    Private Sub ParseVendLocationCreate(stokens As String())
        Dim vll As New VendingLocationList()
        vll.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(1))
        ' A GUID already present fails the step before anything is written, so location GUIDs stay
        ' unique through this step.
        If vll.Count > 0 Then
            LogSuccess(False, "Vending location already exists with this GUID")
            Return
        End If

        Dim vl As New VendingLocation
        vl.LocationName = stokens(2)
        vl.GUIDReference = stokens(1)
        vl.IsOnsite = stokens(3)
        vl.DBNew(Nothing)

        LogSuccess(True, "")
    End Sub

    ''' <summary>
    ''' Renames the vending location found by GUID and sets IsActive from token 3; here token 3 is
    ''' the active flag, while creation uses token 3 for IsOnsite.
    ''' </summary>
    Private Sub ParseVendLocationUpdate(stokens As String())
        'VEND_LOC_UPDATE|a72f443c-63f1-4c16-95da-3cd14a4c79cf|{LocationName}|true

        Dim vll As New VendingLocationList()
        vll.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(1))
        If vll.Count < 1 Then
            LogSuccess(False, "Unknown vending location")
            Return
        End If

        Dim vl As VendingLocation = vll(0)
        vl.IsActive = stokens(3)
        vl.LocationName = stokens(2)
        vl.DBUpdate(Nothing)

        LogSuccess(True, "")
    End Sub

    ''' <summary>
    ''' Places the product found by order code in token 2 into row token 3 and column token 4 of the
    ''' location found by GUID in token 1.
    ''' </summary>
    Private Sub ParseVendProductAdd(stokens As String())
        Try
            'VEND_PROD_ADD|a72f443c-63f1-4c16-95da-3cd14a4c79cf|MnMs1.25SAFE|B|3
            Dim vll As New VendingLocationList()
            vll.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(1))
            If vll.Count < 1 Then
                LogSuccess(False, "Unknown vending location")
                Return
            End If
            Dim pl As New ProductList
            pl.DBFind(True, ProductList.DBFindEnum.ByOrderCode, stokens(2))
            If pl.Count < 1 Then
                LogSuccess(False, "Unknown product")
                Return
            End If
            Dim vl As VendingLocation = vll(0)
            Dim vldl As New VendingLocationDetailList
            ' All slot rows of the location are loaded first and then narrowed in memory by the
            ' filter below.
            vldl.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationID, vl.VendingLocationID)
            ' The filter is built by interpolation: row B and column 3 give "VendingRow = 'B' and
            ' VendingColumn = '3'", both compared as quoted strings.
            vldl.ActivateFilter($"VendingRow = '{stokens(3)}' and VendingColumn = '{stokens(4)}'", "", DataViewRowState.CurrentRows)
            ' Any product already in the slot blocks the add, not only the same product, so this
            ' step never puts two entries in one row and column pair.
            If vldl.Count > 0 Then
                LogSuccess(False, "Vend product already exists in that slot")
                Return
            End If

            ' The new entry links the location and product by their IDs and is saved at once with
            ' DBNew.
            Dim vld As New VendingLocationDetail()
            vld.VendingLocationID = vl.VendingLocationID
            vld.ProductID = pl(0).ProductID
            vld.VendingRow = stokens(3)
            vld.VendingColumn = stokens(4)
            vld.DBNew(Nothing)
            LogSuccess(True, "")


        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes a slot entry only when product, row and column all match; a slot holding a different
    ''' product is reported as not found.
    ''' </summary>
    Private Sub ParseVendProductRemove(stokens As String())
        'VEND_PROD_REM|a72f443c-63f1-4c16-95da-3cd14a4c79cf|MnMs1.25SAFE|A|1|y
        'VEND_PROD_REM|a72f443c-63f1-4c16-95da-3cd14a4c79cf|MnMs1.25SAFE|B|3|y
        Try
            Dim vll As New VendingLocationList()
            vll.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(1))
            If vll.Count < 1 Then
                LogSuccess(False, "Unknown vending location")
                Return
            End If
            Dim pl As New ProductList
            pl.DBFind(True, ProductList.DBFindEnum.ByOrderCode, stokens(2))
            If pl.Count < 1 Then
                LogSuccess(False, "Unknown product")
                Return
            End If

            Dim vl As VendingLocation = vll(0)
            Dim vldl As New VendingLocationDetailList
            vldl.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationID, vl.VendingLocationID)
            ' Unlike the add step, this filter includes ProductID, which is numeric and so
            ' unquoted, while row and column stay quoted strings.
            vldl.ActivateFilter($"ProductID = {pl(0).ProductID} and VendingRow = '{stokens(3)}' and VendingColumn = '{stokens(4)}'", "", DataViewRowState.CurrentRows)
            If vldl.Count < 1 Then
                LogSuccess(False, "Could not locate vend product for removal")
                Return
            End If

            ' The matched entry is deleted and then written back through DBUpdate.
            vldl(0).Delete()
            vldl(0).DBUpdate(Nothing)

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as removal but read-only: it passes only when the given product sits in the
    ''' given row and column of the location.
    ''' </summary>
    Private Sub ParseVendProductVerify(stokens As String())
        'VEND_PROD_VERIFY|a72f443c-63f1-4c16-95da-3cd14a4c79cf|MnMs1.25SAFE|A|1|y
        'VEND_PROD_VERIFY|a72f443c-63f1-4c16-95da-3cd14a4c79cf|MnMs1.25SAFE|B|3|y
        Try
            Dim vll As New VendingLocationList()
            vll.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(1))
            If vll.Count < 1 Then
                LogSuccess(False, "Unknown vending location")
                Return
            End If
            Dim pl As New ProductList
            pl.DBFind(True, ProductList.DBFindEnum.ByOrderCode, stokens(2))
            If pl.Count < 1 Then
                LogSuccess(False, "Unknown product")
                Return
            End If

            Dim vl As VendingLocation = vll(0)
            Dim vldl As New VendingLocationDetailList
            vldl.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationID, vl.VendingLocationID)
            vldl.ActivateFilter($"ProductID = {pl(0).ProductID} and VendingRow = '{stokens(3)}' and VendingColumn = '{stokens(4)}'", "", DataViewRowState.CurrentRows)
            If vldl.Count < 1 Then
                LogSuccess(False, "Could not locate vend product for verification")
                Return
            Else
                LogSuccess(True, "")
            End If


        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a vending machine from tokens: 1 machine GUID, 2 name, 3 customer resident ID, 4
    ''' location GUID, 5 price list name, 6 inventory resident ID, 7 IsOnsite; tokens 4, 5 and 6 may
    ''' be empty.
    ''' </summary>
    Private Sub ParseVendMachineCreate(stokens As String())
        'VEND_MACHINE_CREATE|abab30d9-de96-4e51-84ca-d3a55a965523|{MachineName}|2101001|a72f443c-63f1-4c16-95da-3cd14a4c79cf|PL_SPLIT1|ENTITY_ID|true

        Try
            Dim vml As New VendingMachineList()
            vml.DBFind(True, VendingMachineList.DBFindEnum.ByMachineGUID, stokens(1))
            ' Machine GUIDs must be unique; an existing one fails before any other lookup.
            If vml.Count > 0 Then
                LogSuccess(False, "Existing Vending machine with this GUID")
                Return
            End If

            Dim strVendingLocationGUID As String = stokens(4)
            Dim vlDest As New VendingLocationList
            ' Every optional reference is checked before the machine is built, so a bad location,
            ' price list or inventory fails the step with nothing saved.
            If Not String.IsNullOrEmpty(strVendingLocationGUID) Then
                vlDest.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(4))
                If vlDest.Count < 1 Then
                    LogSuccess(False, "Unknown vending location")
                    Return
                End If
            End If

            ' The customer must exist; FindEntity is called with False and a Nothing result fails
            ' the step.
            Dim fe As FinancialEntity = FindEntity(stokens(3), False)
            If IsNothing(fe) Then
                LogSuccess(False, "Invalid customer")
                Return
            End If

            ' The customer detail supplies the default location and price list that the chosen
            ' values are compared with below.
            Dim cd As CustomerDetail = fe.GetCustomerDetail

            Dim strPriceList As String = stokens(5)
            Dim pll As New PriceListList
            If Not String.IsNullOrEmpty(strPriceList) Then
                ' Unlike the other searches, this price list search is called without the leading
                ' Boolean argument.
                pll.DBFind(PriceListList.DBFindEnum.ByName, stokens(5))
                If pll.Count < 1 Then
                    LogSuccess(False, "Invalid pricelist")
                    Return
                End If
            End If

            Dim strInventoryID As String = stokens(6)
            Dim invEntLoc As FinancialEntity = Nothing
            If Not String.IsNullOrEmpty(strInventoryID) Then
                ' The inventory is searched in the InventoryLocations held in global settings, not
                ' by a new database query.
                invEntLoc = Globals.GlobalSettings.InventoryLocations.Find(FinancialEntityList.FindEnum.ByResidentIDString, stokens(6))
                If IsNothing(invEntLoc) Then
                    LogSuccess(False, "Could not find inventory with ID " & stokens(6))
                    Return
                End If
            End If

            Dim vm As New VendingMachine
            vm.CustomerID = fe.EntityID
            vm.MachineName = stokens(2)
            vm.GUIDReference = stokens(1)
            vm.IsActive = True
            vm.IsOnsite = stokens(7)

            ' -1 is stored whenever an option is empty or equals the customer's own setting, so
            ' the machine keeps an explicit ID only when it differs; if token 4 names the location
            ' already in the customer detail, VendingLocationID becomes -1.
            If Not String.IsNullOrEmpty(strVendingLocationGUID) Then
                If vlDest(0).VendingLocationID = cd.VendingLocationID Then
                    vm.VendingLocationID = -1
                Else
                    ' The onsite check runs only when a different location is stored: a machine
                    ' with IsOnsite True and a location with IsOnsite False fails and nothing is
                    ' saved.
                    If vlDest(0).IsOnsite <> vm.IsOnsite Then
                        LogSuccess(False, $"Vending location IsOnsite = {vlDest(0).IsOnsite}; Vending Machine IsOnsite = {vm.IsOnsite}")
                        Return
                    End If
                    vm.VendingLocationID = vlDest(0).VendingLocationID
                End If
            Else
                vm.VendingLocationID = -1
            End If

            If Not String.IsNullOrEmpty(strPriceList) Then
                ' Price list follows the same rule: the ID is kept only when it differs from the
                ' customer detail's PriceListID.
                If pll(0).PriceListID = cd.PriceListID Then
                    vm.PriceListID = -1
                Else
                    vm.PriceListID = pll(0).PriceListID
                End If
            Else
                vm.PriceListID = -1
            End If

            If Not String.IsNullOrEmpty(strInventoryID) Then
                ' The inventory default comes from the entity's own InventoryID, not from the
                ' customer detail as location and price list do.
                If invEntLoc.EntityID = fe.InventoryID Then
                    vm.InventoryID = -1
                Else
                    vm.InventoryID = invEntLoc.EntityID
                End If
            Else
                vm.InventoryID = -1
            End If

            vm.DBNew(Nothing)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the machine found by GUID in token 1 under the same rules as creation, with the
    ''' inventory resident ID read from token 7; IsActive and IsOnsite are not set by this step.
    ''' </summary>
    Private Sub ParseVendMachineUpdate(stokens As String())

        Try
            Dim vml As New VendingMachineList()
            vml.DBFind(True, VendingMachineList.DBFindEnum.ByMachineGUID, stokens(1))
            If vml.Count < 1 Then
                LogSuccess(False, "Unknown vending machine")
                Return
            End If

            Dim vm As VendingMachine = vml(0)

            Dim strVendingLocationGUID As String = stokens(4)
            Dim vlDest As New VendingLocationList
            If Not String.IsNullOrEmpty(strVendingLocationGUID) Then
                vlDest.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, stokens(4))
                If vlDest.Count < 1 Then
                    LogSuccess(False, "Unknown vending location")
                    Return
                End If
            End If

            ' The customer in token 3 only supplies the defaults for comparison; CustomerID on the
            ' machine is not changed here.
            Dim fe As FinancialEntity = FindEntity(stokens(3), False)
            If IsNothing(fe) Then
                LogSuccess(False, "Invalid customer")
                Return
            End If

            Dim cd As CustomerDetail = fe.GetCustomerDetail

            Dim strPriceList As String = stokens(5)
            Dim pll As New PriceListList
            If Not String.IsNullOrEmpty(strPriceList) Then
                pll.DBFind(PriceListList.DBFindEnum.ByName, stokens(5))
                If pll.Count < 1 Then
                    LogSuccess(False, "Invalid pricelist")
                    Return
                End If
            End If

            Dim strInventoryID As String = stokens(7)
            Dim invEntLoc As FinancialEntity = Nothing
            If Not String.IsNullOrEmpty(strInventoryID) Then
                invEntLoc = Globals.GlobalSettings.InventoryLocations.Find(FinancialEntityList.FindEnum.ByResidentIDString, stokens(7))
                If IsNothing(invEntLoc) Then
                    LogSuccess(False, "Could not find inventory with ID " & stokens(7))
                    Return
                End If
            End If

            vm.MachineName = stokens(2)
            vm.GUIDReference = stokens(1)

            If Not String.IsNullOrEmpty(strVendingLocationGUID) Then
                If vlDest(0).VendingLocationID = cd.VendingLocationID Then
                    vm.VendingLocationID = -1
                Else
                    ' vm.IsOnsite here is the value already stored on the machine, since this step
                    ' never sets it from a token.
                    If vlDest(0).IsOnsite <> vm.IsOnsite Then
                        LogSuccess(False, $"Vending location IsOnsite = {vlDest(0).IsOnsite}; Vending Machine IsOnsite = {vm.IsOnsite}")
                        Return
                    End If
                    vm.VendingLocationID = vlDest(0).VendingLocationID
                End If
            Else
                vm.VendingLocationID = -1
            End If

            If Not String.IsNullOrEmpty(strPriceList) Then
                If pll(0).PriceListID = cd.PriceListID Then
                    vm.PriceListID = -1
                Else
                    vm.PriceListID = pll(0).PriceListID
                End If
            Else
                vm.PriceListID = -1
            End If

            If Not String.IsNullOrEmpty(strInventoryID) Then
                If invEntLoc.EntityID = fe.InventoryID Then
                    vm.InventoryID = -1
                Else
                    vm.InventoryID = invEntLoc.EntityID
                End If
            Else
                vm.InventoryID = -1
            End If

            ' All changes, including a reset to -1, are saved in one DBUpdate, and only after
            ' every check has passed.
            vm.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Asks VendingMachine.VendRequest to vend the product code in token 3 on the machine GUID in
    ''' token 1 for the resident in token 2, passing the resident's GUID in "D" format (hyphenated,
    ''' no braces) and the literal 1.
    ''' </summary>
    Private Sub ParseVendRequest(stokens As String())
        'VEND_REQUEST|a72f443c-63f1-4c16-95da-3cd14a4c79cf|12345678|MnMs1.25SAFE|1
        Try
            Dim fe As FinancialEntity = FindEntity(stokens(2), False)
            If IsNothing(fe) Then
                LogSuccess(False, "Could not find resident.")
            Else
                ' vendRefNumber goes in empty and is passed by reference; its value after the call
                ' is only read in the NotAllowed case.
                Dim vendRefNumber As String = String.Empty
                Dim ret As VendingMachine.VendProductResponseEnum = VendingMachine.VendRequest(fe.GUIDRef.ToString("D"), stokens(1), stokens(3), 1, vendRefNumber)

                Dim vendSuccess As Boolean = False
                Dim ErrorMessage As String = ""
                ' Each response code maps to a fixed message; only Success passes, and a code not
                ' listed fails as "Unknown response Type".
                Select Case ret
                    Case VendingMachine.VendProductResponseEnum.Success
                        vendSuccess = True
                    Case VendingMachine.VendProductResponseEnum.Failure
                        vendSuccess = False
                        ErrorMessage = "General Failure"
                    Case VendingMachine.VendProductResponseEnum.InvalidMachine
                        vendSuccess = False
                        ErrorMessage = "Invalid Vending Machine"
                    Case VendingMachine.VendProductResponseEnum.InvalidProductCode
                        vendSuccess = False
                        ErrorMessage = "Invalid Product Code"
                    Case VendingMachine.VendProductResponseEnum.InvalidResident
                        vendSuccess = False
                        ErrorMessage = "Invalid Resident"
                    Case VendingMachine.VendProductResponseEnum.MachineInactive
                        vendSuccess = False
                        ErrorMessage = "Vending Machine Inactive"
                    Case VendingMachine.VendProductResponseEnum.NotAllowed
                        vendSuccess = False
                        ' When the call fills vendRefNumber, it is appended to the message so the
                        ' log shows which reference was refused.
                        If Not String.IsNullOrEmpty(vendRefNumber) Then
                            ErrorMessage = $"Resident is not allowed - {vendRefNumber}"
                        Else
                            ErrorMessage = "Resident is not allowed"
                        End If
                    Case VendingMachine.VendProductResponseEnum.NSF
                        vendSuccess = False
                        ErrorMessage = "Insufficient Funds"
                    Case VendingMachine.VendProductResponseEnum.ProductInactive
                        vendSuccess = False
                        ErrorMessage = "Product is inactive"
                    Case Else
                        vendSuccess = False
                        ErrorMessage = "Unknown response Type"
                End Select
                LogSuccess(vendSuccess, ErrorMessage)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes a vend through VendingMachine.CompleteVendRequest with the machine GUID in token 1,
    ''' the resident's GUID from token 2, and tokens 3 and 4 passed through as given; any result
    ''' other than Success fails.
    ''' </summary>
    Private Sub ParseVendComplete(stokens As String())
        'VEND_COMPLETE|a72f443c-63f1-4c16-95da-3cd14a4c79cf|12345678|1|false
        'VEND_COMPLETE|a72f443c-63f1-4c16-95da-3cd14a4c79cf|23456789|2|true

        Try
            Dim fe As FinancialEntity = FindEntity(stokens(2), False)
            If IsNothing(fe) Then
                LogSuccess(False, "Could not find resident.")
            Else
                Dim res As VendingMachine.VendCompleteResponseEnum = VendingMachine.CompleteVendRequest(fe.GUIDRef.ToString("D"), stokens(1), stokens(3), stokens(4))
                If res = VendingMachine.VendCompleteResponseEnum.Success Then
                    LogSuccess(True, "")
                Else
                    LogSuccess(False, "Could not close the vend request.")
                End If
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole file named by token 1 as text and passes it to the bond importer with True;
    ''' only an exception produces a logged result in this step.
    ''' </summary>
    Private Sub ParseSpillman62PlusBondingImport(sTokens As String())
        Try
            Dim bondingImporter As New SpillmanWS62PlusBondingInterface
            Dim sResult = System.IO.File.ReadAllText(FullFilePath(sTokens(1)))


            bondingImporter.ImportBonds(True, sResult)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Checks one imported bond: it loads transaction details by the case number in token 6, their
    ''' transactions, and all entities, then picks the transaction whose primary entity is the
    ''' resident in token 4.
    ''' </summary>
    Private Sub ParseSpillman62PlusBondVerify(sTokens As String())
        'FORMAT: SP62PBONDVERIFY|  { 0 OPEN, 1 CLOSE }  |  { ARREST NUMBER }  |  { AMOUNT }  |  { RESIDENT ID }  |  { CMT } | {CaseNumber} | { Bondsman }
        'SP62PBONDVERIFY|0|VerifyConversions_CMS_002|20.00|12345678|BONDING COMMENT #1|CRC1234|Bondsman Imp1
        'SP62PBONDVERIFY|1|VerifyConversions_CMS_002|20.00|12345678|BONDING VOID COMMENT #1|CRC1234|Bondsman Imp1


        Try

            Dim tdlBondEntry As New TransactionDetailList : Dim tlBondEntry As New TransactionList : Dim feBondEntry As New FinancialEntityList
            Dim tdBondDetail As TransactionDetail : Dim tBondEntry As Transaction : Dim feBondee As FinancialEntity

            'GATHER BONDEE TRANSACTION DETAIL INFO FROM ARREST NUMBER
            tdlBondEntry.DBFind(False, TransactionDetailList.DBFindEnum.ByCaseNumber, sTokens(6))
            ' The detail rows give the list of transaction IDs used to fetch their transactions in
            ' one search.
            Dim sTransIDList As String = tdlBondEntry.BuildTransactionIDList()
            tlBondEntry.DBFind(False, TransactionList.DBFindEnum.TransactionIDInList, sTransIDList)
            ' Loading every entity lets both the resident and the bond company be found in memory
            ' with Find, with no query per transaction.
            feBondEntry.DBFind(False, FinancialEntityList.DBFindEnum.All, "")

            Dim feBondEntryFound As FinancialEntity = feBondEntry.Find(FinancialEntityList.FindEnum.ByResidentIDString, sTokens(4))

            Dim ilBondDetail As Int32 = tlBondEntry.Count - 1
            ' The loop does not stop at a match, so if several transactions on the case belong to
            ' the resident, the last in list order is the one verified.
            For idx As Int32 = 0 To ilBondDetail
                If tlBondEntry(idx).PrimaryEntityID = feBondEntryFound.EntityID Then
                    tBondEntry = tlBondEntry(idx)
                    'Collect the bond detail info from the transaction detail
                    tdBondDetail = tdlBondEntry.Find(TransactionDetailList.FindEnum.ByTransactionID, tBondEntry.TransactionID)

                    ' The bond company is the transaction's secondary entity, matched by EntityID.
                    feBondee = feBondEntry.Find(FinancialEntityList.FindEnum.ByEntityID, tBondEntry.SecEntityID)
                End If
            Next

            ' With no matching transaction, tdBondDetail stays Nothing and the step fails naming
            ' the case number.
            If Not tdBondDetail Is Nothing Then
                'Overall
                If Not feBondee Is Nothing Then
                    If feBondee.Name <> sTokens(7) Then
                        LogSuccess(False, $"Bond Company name was {feBondee.Name} not {sTokens(7)} for bond {tdBondDetail.ArrestNumber}")
                        Return
                    End If
                End If

                'Check Status
                If tdBondDetail.BondStatus <> sTokens(1) Then
                    Dim sExpected As String = [Enum].GetName(GetType(TransactionDetail.BondStatuses), tdBondDetail.BondStatus)
                    Dim sActual As String = [Enum].GetName(GetType(TransactionDetail.BondStatuses), CType(CInt(sTokens(1)), TransactionDetail.BondStatuses))
                    LogSuccess(False, $"Status was {sExpected} not {sActual} for bond {tdBondDetail.ArrestNumber}")
                    Return
                End If

                'Check amount
                If tBondEntry.WriteAmount <> Decimal.Parse(sTokens(3)) * 100 Then
                    LogSuccess(False, $"Amount was incorrect for bond {tdBondDetail.ArrestNumber}. Got {tBondEntry.WriteAmount.ToString}, Expected {sTokens(3)}")
                    Return
                End If

                'Check Arrest Number
                If tdBondDetail.ArrestNumber <> sTokens(2) Then
                    LogSuccess(False, $"ArrestNumber was incorrect for bond {tdBondDetail.ArrestNumber}. Got {tdBondDetail.ArrestNumber.ToString}, Expected {sTokens(2)}")
                    Return
                End If

                'Check Comment
                If tBondEntry.CommentOrig <> sTokens(5) Then
                    LogSuccess(False, $"Comment was incorrect for bond {tdBondDetail.ArrestNumber}. Got {tBondEntry.CommentOrig}, Expected {sTokens(5)}")
                    Return
                End If

                LogSuccess(True, "")

            Else
                LogSuccess(False, $"Could not find bond detail for bond {sTokens(6)}.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Empties the ODIS mock's data; no result is logged for this step.
    ''' </summary>
    Private Sub OdisClear()
        ODISMock.ClearData()
    End Sub

    ''' <summary>
    ''' Inserts a row into the ODIS mock with tokens 1 through 16 in order; a line with fewer than
    ''' 17 tokens throws and is logged as a failure.
    ''' </summary>
    Private Sub ParseOdisAddEdit(sTokens As String())

        Try
            ODISMock.InsertRow(sTokens(1), sTokens(2), sTokens(3), sTokens(4), sTokens(5), sTokens(6), sTokens(7), sTokens(8), sTokens(9), sTokens(10), sTokens(11), sTokens(12), sTokens(13), sTokens(14), sTokens(15), sTokens(16))
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Empties the Tiger service mock and logs success.
    ''' </summary>
    Private Sub TigerClear()

        Try
            ServiceWrappers.TigerServiceMock.ClearData()
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds or edits an inmate in the Tiger mock with tokens 1 through 16 in order, so the line
    ''' needs at least 17 tokens.
    ''' </summary>
    Private Sub ParseTigerAddEdit(stokens As String())

        Try
            ServiceWrappers.TigerServiceMock.AddEditInmate(stokens(1), stokens(2), stokens(3), stokens(4), stokens(5), stokens(6), stokens(7), stokens(8), stokens(9), stokens(10), stokens(11), stokens(12), stokens(13), stokens(14), stokens(15), stokens(16))
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the inmate identified by token 1 from the Tiger mock.
    ''' </summary>
    Public Sub ParseTigerRemove(sTokens As String())

        Try
            ServiceWrappers.TigerServiceMock.DeleteInmate(sTokens(1))
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the positive pay template file in token 1; sErrors receives the importer's error
    ''' text.
    ''' </summary>
    Public Sub ValidateGenericPositivePay(ByVal sTokens As String())
        Dim importer As New PositivePayTemplateImporter
        Dim sErrors As String
        Try
            Dim bValid As Boolean = importer.Validate(sErrors, FullFilePath(sTokens(1)))
            ' OrElse means token 2 is only converted to Boolean when validation fails: a line with
            ' token 2 "true" then passes despite errors, while "false" reports them.
            If bValid OrElse (Not bValid AndAlso sTokens(2)) Then
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Generic positive pay template file errors: " & sErrors)
            End If
        Catch ex As Exception
            ' ToString gives the full exception text with stack trace, unlike the other steps,
            ' which log only Message.
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Runs a generic positive pay export: when token 1 converts to True the parameterless
    ''' constructor is used, otherwise tokens 2 and 3 are converted with CDate and passed as two
    ''' dates.
    ''' </summary>
    Public Sub DoPositivePay(ByVal sTokens As String())
        Try
            Dim pp As GenericPositivePay
            If CBool(sTokens(1)) Then
                pp = New GenericPositivePay
            Else
                pp = New GenericPositivePay(CDate(sTokens(2)), CDate(sTokens(3)))
            End If
            pp.Export()
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the latest transaction for the check number in token 1 is marked exported, and
    ''' when that transaction is neither a check nor a reissue, also checks the original it points
    ''' to.
    ''' </summary>
    Public Sub CheckExportVerify(ByVal sTokens As String())
        'FORMAT:  CHECKEXPORTED | {CheckNumber}
        'CHECKEXPORTED|1234

        Try
            Dim tl As New TransactionList
            tl.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, sTokens(1))
            ' Sorting by ReissueNumber descending puts the highest reissue first, so Item(0) is
            ' the latest transaction under that number.
            tl.ActivateFilter("", "ReissueNumber DESC", DataViewRowState.CurrentRows)
            If tl.Count > 0 Then
                Dim t As Transaction = tl.Item(0)
                ' Detail is loaded explicitly before IsExported is read.
                t.LoadDetail()
                If t.Detail.IsExported Then
                    LogSuccess(True, "")
                Else
                    LogSuccess(False, "Void transaction was not marked exported for check number: " & sTokens(1).ToString())
                End If

                '=================================================================================================================
                '==  if the ORIG check is HERE in UTS then make sure it is marked as exported ALSO
                '=================================================================================================================
                If t.Type <> Transaction.TransactionType.Check AndAlso t.Type <> Transaction.TransactionType.CheckReissue Then
                    Dim tlOrig As New TransactionList
                    tlOrig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
                    If tlOrig.Count > 0 Then
                        t = tlOrig.Item(0)
                        t.LoadDetail()
                        If t.Detail.IsExported Then
                            LogSuccess(True, "")
                        Else
                            LogSuccess(False, "Original transaction was not marked exported for check number: " & sTokens(1).ToString())
                        End If
                    Else
                        LogSuccess(False, "Check " & t.CheckNumber & " had no accessible detail.")
                    End If
                End If


            Else
                LogSuccess(False, "No transaction found with check number: " & sTokens(1).ToString())
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Compares the two files named by tokens 1 and 2, resolved with FullFilePath, as whole texts.
    ''' </summary>
    Public Sub CompareFiles(ByVal sTokens As String())
        'FORMAT:  COMPFILE| {file 1} | {file 2}
        'COMPFILE|template alpha neftxt.txt | actual alpha neftxt.txt
        'COMPFILE|template low neftxt.txt | actual low neftxt.txt
        'COMPFILE|template high neftxt.txt | actual high neftxt.txt
        'COMPFILE|Data\Banking\FundTransfer\TP20180422\Template.NEFTXT.5akrqmch.txt|Data\Banking\FundTransfer\TP20180422\Actual.NEFTXT.5akrqmch.txt

        Try
            Dim s1 As String = System.IO.File.ReadAllText(FullFilePath(sTokens(1)))
            Dim s2 As String = System.IO.File.ReadAllText(FullFilePath(sTokens(2)))

            ' String.Equals is ordinal, so any difference in case, whitespace or line endings
            ' fails the step.
            If s1.Equals(s2) Then
                LogSuccess(True, "")
            Else
                LogSuccess(False, $"The two files {FullFilePath(sTokens(1))} and {FullFilePath(sTokens(2))} were not identical.")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

#End Region

End Class
