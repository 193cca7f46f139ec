' Implements one step type of a text-driven test script per Parse*Step method, each reading its
' arguments from sTokens starting at index 1 and reporting the outcome through
' LogSuccess(True/False, message). The steps share state with the rest of UnitTest:
' _JobAssignments maps script reference names to JobAssignmentIDs, _CurrentInventory holds the
' chosen inventory, and GlobalSettings supplies the current facility, registry and cash-drawer
' bank account. Order matters in a script: an assignment must be created by a job assignment step
' before terminate, delete, promote or demote steps can name its reference. Facility and bank
' account steps also change which records later steps find or post against. Most failures are
' caught per step, so one bad step is logged and the script goes on.
Imports System.Drawing
Imports libLockdown.DevControls
Imports clDatabase
Imports System.Math
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports libLockdown.CustomerService
Imports libLockdown.EITService
Imports libLockdown.FacilitiesMatrixService
Imports libLockdown.ResidentFundsService

Partial Public Class UnitTest
    Implements IDisposable

#Region "Properties and Fields"
#End Region

#Region "Parse Unit Test Steps"

    ''' <summary>
    ''' Terminates every active job assignment of the entity named by token 1 at the current
    ''' facility, saving each one as it goes. A single success entry is logged after the loop; if
    ''' the entity is not found, this method logs nothing itself.
    ''' </summary>
    Private Sub ParseTerminateAllJobAssignmentsStep(sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1), False)
            If entity Is Nothing = False Then
                Dim jal As New JobAssignmentsList
                ' The search is scoped by GlobalSettings.CurrentFacility, so an earlier
                ' change-facility step changes which assignments are affected.
                jal.DbFind(True, JobAssignmentsList.DBFindEnum.AllActiveByEntityID, entity.EntityID, GlobalSettings.CurrentFacility.FacilityID)
                For Each item As JobAssignment In jal
                    item.Terminate()
                    item.DBUpdate()
                Next
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 is a script reference that an earlier job assignment step stored in _JobAssignments.
    ''' The stored ID is reloaded from the database before it is terminated.
    ''' </summary>
    Private Sub ParseTerminateJobAssignmentStep(sTokens() As String)
        Try
            If _JobAssignments.Contains(sTokens(1)) Then
                Dim jal As New JobAssignmentsList
                jal.DbFind(True, JobAssignmentsList.DBFindEnum.ById, _JobAssignments.Item(sTokens(1)), GlobalSettings.CurrentFacility.FacilityID)
                ' If the ID lookup returns no rows, indexing jal(0) throws and the catch below
                ' logs the exception message.
                jal(0).Terminate()
                jal(0).DBUpdate()
            Else
                'Write log entry to show could not find assignment.
                LogSuccess(False, "Could not find assignment with reference " & sTokens(1))
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 names the entity and token 2 is a bank account number. The account's ID becomes the
    ''' entity's primary bank account and is saved right away.
    ''' </summary>
    Private Sub ParseSetPrimaryBankAccountStep(sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1), False)
            If entity Is Nothing = False Then
                Dim ba As BankAccount = FindBankAccount(sTokens(2))
                If ba Is Nothing Then
                    'Write log entry to show could not find bank account.
                    LogSuccess(False, "Could not find bank account with number " & sTokens(2))
                Else
                    entity.PrimaryBankAccountID = ba.BankAccountID
                    entity.DBUpdate()
                    LogSuccess(True, "")
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens: 1 and 2 are passed to ReleaseHold, 3 is the GUID reference of either a hold or an
    ''' add transaction, and 4 is a fifth ReleaseHold argument. An add transaction is mapped to its
    ''' hold before the release.
    ''' </summary>
    Private Sub ParseReleaseHeldFundsStep(sTokens() As String)
        Try
            Dim tl As New TransactionList
            tl.DbFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(3))
            If tl.Count = 0 Then
                LogSuccess(False, "Could not find transaction with reference " & sTokens(3))
            Else
                Dim t As Transaction = tl(0)
                If t.Type = Transaction.TransactionType.Add Then
                    ' The same list is reused: searching for the hold that belongs to the add
                    ' transaction replaces its contents. An add without a hold leaves t as
                    ' Nothing, which is reported below.
                    tl.DBFind(True, TransactionList.DBFindEnum.HoldForAddTransaction, t.TransactionID)
                    If tl.Count <> 0 Then
                        t = tl.Item(0)
                    Else
                        t = Nothing
                    End If
                End If
                If t Is Nothing Then
                    LogSuccess(False, "Could not find the hold associated with the provided add transaction.")
                Else
                    t.ReleaseHold(Nothing, "", sTokens(1), sTokens(2), sTokens(4))
                    LogSuccess(True, "")
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Releases every unreleased hold for the entity ID in token 3, passing tokens 1 and 2 to each
    ''' release. Finding no holds is logged as a failure, not as success with nothing to do.
    ''' </summary>
    Private Sub ParseReleaseAllHeldFundsStep(sTokens() As String)
        Try
            Dim tl As New TransactionList
            tl.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByEntityID, sTokens(3))
            If tl.Count = 0 Then
                LogSuccess(False, "Could not find transactions with entityID " & sTokens(3))
            Else
                For Each t As Transaction In tl
                    t.ReleaseHold(Nothing, "", sTokens(1), sTokens(2))
                Next
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Releases a set of holds and uses their combined cleared amount to pay a set of debt
    ''' transactions. Any remainder is held again for the longest remaining hold window. Tokens: 1
    ''' is a comma list of hold GUIDs, 2 is a comma list of debt GUIDs, 3 and 4 are passed to the
    ''' release, payment and hold calls, 5 goes to HoldFunds and 6 names the resident.
    ''' </summary>
    Private Sub ParsePayDebtDebtWithHeldFundsStep(sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(6), False)
            Dim Holds As New TransactionList
            ' Builds a quoted, parenthesised list for the GUID-list query, doubling any single
            ' quote. For example, the token "a1,b'2" becomes "('a1','b''2')". The Length > 1 test
            ' puts commas only between items.
            Dim sReferenceList As String = "("
            For Each sGUID As String In sTokens(1).Split(",")
                If sReferenceList.Length > 1 Then sReferenceList &= ","
                sReferenceList &= "'" & sGUID.Replace("'", "''") & "'"
            Next
            sReferenceList &= ")"
            Holds.DBFind(True, TransactionList.DBFindEnum.TransactionsByGUIDList, sReferenceList)

            If Holds.Count > 0 Then
                Dim DebtFiles As New TransactionList
                ' The debt GUID list in token 2 gets the same quoting and is reused in the same
                ' string variable.
                sReferenceList = "("
                For Each sGUID As String In sTokens(2).Split(",")
                    If sReferenceList.Length > 1 Then sReferenceList &= ","
                    sReferenceList &= "'" & sGUID.Replace("'", "''") & "'"
                Next
                sReferenceList &= ")"
                DebtFiles.DBFind(True, TransactionList.DBFindEnum.TransactionsByGUIDList, sReferenceList)

                If DebtFiles.Count > 0 Then
                    ' lAvailableBalance collects the cleared amounts of the released holds.
                    ' dtRemoveDate starts at now and tracks the latest hold removal date, which
                    ' later becomes the window for re-holding the remainder.
                    Dim lAvailableBalance As Long = 0
                    Dim dtRemoveDate As Date = DateNow()
                    ' Detail rows must be loaded before th.Detail.HoldRemoveDate is read in the
                    ' loop.
                    Holds.LoadDetailList()
                    For Each th As Transaction In Holds
                        If th.PrimaryEntityID <> entity.EntityID Then LogSuccess(False, "Hold " &  _
                            th.GUIDReference & " is not assigned to resident " & entity.EntityID)
                        ' A later removal date replaces dtRemoveDate. A hold dated 1/1/1900 also
                        ' passes this test and is stored, and after that the inner check stops any
                        ' further update. Example with start today: holds due in 5 and 10 days
                        ' leave dtRemoveDate 10 days out.
                        If th.Detail.HoldRemoveDate > dtRemoveDate Or _
                        th.Detail.HoldRemoveDate = #1/1/1900# Then
                            If dtRemoveDate <> #1/1/1900# Then dtRemoveDate = th.Detail.HoldRemoveDate
                        End If

                        lAvailableBalance += th.ClrAmount
                        ' Each hold is released right after its amount is added to the balance.
                        ' The trailing True is the sixth ReleaseHold argument and is not passed by
                        ' the other release steps.
                        th.ReleaseHold(Nothing, "", sTokens(3), sTokens(4), "", True)
                    Next

                    ' Day count from now to the chosen removal date, e.g. 10 for the example
                    ' above. It is passed to HoldFunds as the hold period for any leftover
                    ' balance.
                    Dim iTransferWindow As Long = DateDiff(DateInterval.Day, DateNow, dtRemoveDate)
                    For Each th As Transaction In DebtFiles
                        If th.PrimaryEntityID <> entity.EntityID Then LogSuccess(False, "Debt " & _
                            th.GUIDReference & " is not assigned to resident " & entity.EntityID)

                        ' Debts are paid in the order the query returns them. The loop stops at
                        ' the first debt reached while lAvailableBalance is no longer positive.
                        ' The balance and the cash-drawer bank account are handed to BillPayment
                        ' for each debt.
                        If lAvailableBalance > 0 Then
                            Dim lPenance As Long = 0
                            Dim lPaymentResult As Long = th.BillPayment(th, Nothing, lAvailableBalance, sTokens(3), sTokens(4), _
                                lPenance, GlobalSettings.CashDrawer.BankAccountID, False, GlobalSettings.UserOptions.PayoffIgnoresMinimumBalance)

                        Else
                            Exit For
                        End If
                    Next
                    ' Whatever balance is still positive after the payments is put back on hold
                    ' for the resident, for iTransferWindow days, against the current cash-drawer
                    ' account.
                    If lAvailableBalance > 0 Then entity.HoldFunds(Nothing, lAvailableBalance, iTransferWindow, _
                        "Unit Test", sTokens(3), sTokens(4), sTokens(5), GlobalSettings.CashDrawer.BankAccountID)

                    LogSuccess(True, "")
                Else
                    ' This branch means no debt transactions matched the GUIDs in token 2.
                    LogSuccess(False, "No holds were found with the references provided. References: " & sTokens(2))
                End If
            Else
                LogSuccess(False, "No holds were found with the references provided. References: " & sTokens(1))
            End If
        Catch ex As System.Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks a transaction found by the GUID in token 3 against an expected cleared amount (token
    ''' 1) and hold removal date (token 2). Only the first mismatch found is logged.
    ''' </summary>
    Private Sub ParseVerifyHeldFundsStep(sTokens() As String)
        Try
            Dim tl As New TransactionList
            tl.DbFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(3))
            If tl.Count = 0 Then
                LogSuccess(False, "Could not find transaction with reference " & sTokens(3))
            Else
                Dim t As Transaction = tl(0)
                t.LoadDetail()
                ' Converting through ToShortDateString drops the time of day, so only the calendar
                ' date is compared with token 2.
                Dim d As Date = t.Detail.HoldRemoveDate.ToShortDateString
                ' Token 1 is compared with ClrAmount as given, without the ×100 scaling that
                ' ParseHoldFundsStep applies, so the expected value must be written in the same
                ' units ClrAmount holds.
                If t.ClrAmount <> sTokens(1) Then
                    LogSuccess(False, "Amount provided does not match clear amount for " & sTokens(3))
                ElseIf d <> sTokens(2) Then
                    LogSuccess(False, "Remove date does not match for " & sTokens(3))
                Else
                    LogSuccess(True, "")
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Places a manual hold on the entity in token 1. Token 2 is an amount in whole currency units,
    ''' token 3 is the hold period, and tokens 4 to 6 are passed on; the hold posts against the
    ''' current cash-drawer bank account.
    ''' </summary>
    Private Sub ParseHoldFundsStep(sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1), False)
            ' The amount is scaled by 100 and rounded with CInt, so "12.34" becomes 1234. If the
            ' entity is not found, the call on Nothing throws and is logged by the catch.
            entity.HoldFunds(Nothing, CInt(sTokens(2) * 100), sTokens(3), "Manual Hold", sTokens(4), sTokens(5), sTokens(6), GlobalSettings.CashDrawer.BankAccountID)
            LogSuccess(True, "")
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Distributes interest from the account numbered in token 1. Token 2 is an amount scaled ×100
    ''' like hold amounts, and token 3 is passed as the last InterestDistribution argument.
    ''' </summary>
    Private Sub ParseDistributeBankInterestStep(sTokens() As String)
        Try
            Dim TheBank As BankAccount = FindBankAccount(sTokens(1))
            If TheBank Is Nothing Then
                'Write log entry to show could not find bank account.
                LogSuccess(False, "Could not find bank account with number " & sTokens(1))
            Else
                TheBank.InterestDistribution(CInt(sTokens(2) * 100), "Interest DIstribution", sTokens(3))
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets SavingsEnabled on the entity in token 1 from token 2, which is converted implicitly, so
    ''' it must read as a Boolean such as True or False. A bad value throws and is logged.
    ''' </summary>
    Private Sub ParseSavingsToggleStep(stokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(stokens(1), False)
            If entity Is Nothing = False Then
                entity.SavingsEnabled = stokens(2)
                entity.DBUpdate()
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Saves a setting priority. Token 1 is the setting and token 2 must parse as an integer. The
    ''' full exception text, including the stack trace, is logged on failure.
    ''' </summary>
    Private Sub ParseSettingPriorityStep(sTokens() As String)
        Try
            GlobalSettings.Registry.SaveSettingPriorityDB(sTokens(1), CInt(sTokens(2)), GlobalSettings.Database)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the current facility to the one whose name is in token 1. Later steps whose queries
    ''' are scoped by GlobalSettings.CurrentFacility then see that facility's records.
    ''' </summary>
    Private Sub ParseChangeFacilityStep(sTokens() As String)
        Try
            Dim fl As New FacilityList
            fl.DbFind(FacilityList.DBFindEnum.ByName, sTokens(1), True)
            If fl.Count = 0 Then
                LogSuccess(False, "Could not find facility with name " & sTokens(1))
            Else
                GlobalSettings.CurrentFacility = fl(0)
                ' The registry is rebuilt with the new facility ID, keeping the current site,
                ' station and user. It must exist before the two reload calls run, in that order,
                ' so the reloads use the new facility's settings.
                GlobalSettings.Registry = New Registry(Database, GlobalSettings.Site.SiteID, GlobalSettings.CurrentFacility.FacilityID, _
                    GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
                GlobalSettings.DBLoadStartup()
                GlobalSettings.DBLoadAfterUser()
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a facility by the name in token 1, updating it if found or creating it if not.
    ''' Token 2 sets IsActive through implicit conversion, and an optional token 3 sets the facility
    ''' code.
    ''' </summary>
    Private Sub ParseFacilityStep(sTokens() As String)
        Try
            Dim fl As New FacilityList
            fl.DbFind(FacilityList.DBFindEnum.ByName, sTokens(1))
            Dim f As Facility
            If fl.Count > 0 Then
                f = fl(0)
            Else
                f = fl.NewFacility
            End If
            f.Name = sTokens(1)
            f.IsActive = sTokens(2)
            If sTokens.Length > 3 Then f.FacilityCode = sTokens(3)
            f.DBUpdate()
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a bank account with name token 1 and number token 2. It refuses to create one if an
    ''' account with that number already exists, since later steps find accounts by number.
    ''' </summary>
    Private Sub ParseBankAccountStep(sTokens() As String)
        Try
            Dim bal As New BankAccountList
            bal.DbFind(BankAccountList.DBFindEnum.ByAccountNumber, sTokens(2))
            If bal.Count > 0 Then
                'Writing a check from an account with the wrong number would be bad.
                LogSuccess(False, "A bank account already exists with this number.  It must be unique to perform balance checks.")
            Else
                Dim ba As BankAccount = bal.NewBankAccount
                ba.AccountName = sTokens(1)
                ba.AccountNumber = sTokens(2)
                ' Optional interest setup. Token 3 is the interest fund, token 4 the distribution
                ' method (an integer), token 5 the donation fund and token 6 ACHOnly. These are
                ' applied only when both funds are found.
                If sTokens.Length > 3 Then 'assuming interest distribution options are provided
                    Dim interestFund As FinancialEntity = FindEntity(sTokens(3), False)
                    If interestFund Is Nothing = False Then
                        Dim DonationFund As FinancialEntity = FindEntity(sTokens(5), False)
                        If DonationFund Is Nothing = False Then
                            ba.InterestFundID = interestFund.EntityID
                            ba.InterestDonationFundID = DonationFund.EntityID
                            ba.InterestDistributionMethod = CInt(sTokens(4))
                            If sTokens.Length > 6 Then
                                ba.ACHOnly = CBool(sTokens(6))
                            End If
                        End If
                    End If
                    ' The routing number in token 7 is set whenever it is present, whether or not
                    ' the interest funds were found.
                    If sTokens.Length > 7 Then
                        ba.Routing = sTokens(7)
                    End If
                End If
                ' The account is inserted, then GlobalSettings reloads its bank accounts so the
                ' new one is included there. No success entry is logged by this step.
                ba.DBNew()
                GlobalSettings.LoadBankAccounts()
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Links the entity in token 1 to the customer site whose resident ID string is token 2, by
    ''' storing the customer's EntityID as the entity's CustomerID.
    ''' </summary>
    Private Sub ParseSetFundCustomerStep(sTokens() As String)
        Try
            Dim customer As FinancialEntity = GlobalSettings.CustomerSites.Find(FinancialEntityList.FindEnum.ByResidentIDString, sTokens(2))
            If customer Is Nothing Then
                LogSuccess(False, "Could not find Customer with ID " & sTokens(2))
            Else
                Dim entity As FinancialEntity = FindEntity(sTokens(1), False)
                If entity Is Nothing = False Then
                    entity.CustomerID = customer.EntityID
                    entity.DBUpdate()
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the customer link, but searches GlobalSettings.InventoryLocations and
    ''' stores the match in InventoryID.
    ''' </summary>
    Private Sub ParseSetFundInventoryStep(stokens() As String)
        Try
            Dim inventory As FinancialEntity = GlobalSettings.InventoryLocations.Find(FinancialEntityList.FindEnum.ByResidentIDString, stokens(2))
            If inventory Is Nothing Then
                LogSuccess(False, "Could not find inventory with ID " & stokens(2))
            Else
                Dim entity As FinancialEntity = FindEntity(stokens(1), False)
                If entity Is Nothing = False Then
                    entity.InventoryID = inventory.EntityID
                    entity.DBUpdate()
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Points GlobalSettings.CashDrawer at the account numbered in token 1. Later hold, payment and
    ''' hold-funds steps post against this account ID.
    ''' </summary>
    Private Sub ParseSetCurrentBankAccountStep(sTokens() As String)
        Try
            Dim Bank As BankAccount = FindBankAccount(sTokens(1))
            If Bank Is Nothing Then
                'Write log entry to show Could not find bank account.
                LogSuccess(False, "Could not find bank account with number " & sTokens(1))
            Else
                GlobalSettings.CashDrawer.BankAccountID = Bank.BankAccountID
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the inventory location matching token 1 in _CurrentInventory for later steps of this
    ''' class; nothing is written to the database.
    ''' </summary>
    Private Sub ParseSetCurrentInventoryStep(sTokens() As String)
        Try
            Dim inventory As FinancialEntity = GlobalSettings.InventoryLocations.Find(FinancialEntityList.FindEnum.ByResidentIDString, sTokens(1))
            If inventory Is Nothing Then
                LogSuccess(False, "Could not find inventory with ID " & sTokens(1))
            Else
                _CurrentInventory = inventory

            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Updates the inventory-product row for the product with order code token 1 at the inventory
    ''' entity in token 2. The step needs exactly one matching row.
    ''' </summary>
    Private Sub ParseInventoryProductStep(sTokens() As String)
        Try
            Dim theProduct As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, sTokens(1))
            If theProduct Is Nothing Then
                LogSuccess(False, "Could not find product with order code " & sTokens(1) & ". Make sure you create the product first.")
            Else
                Dim inventory As FinancialEntity = FindEntity(sTokens(2), False)
                If inventory Is Nothing = False Then
                    Dim ipl As New InventoryProductList
                    ipl.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, inventory.EntityID, theProduct.ProductID)
                    If ipl.Count = 0 Then
                        LogSuccess(False, "Could not find inventory product for inventory " & inventory.ResidentIDString & ", Product " & theProduct.OrderCode)
                    ElseIf ipl.Count > 1 Then
                        LogSuccess(False, "Inventory Product query returned multiple entries.  1 expected.")
                    Else
                        ' Token 3 sets IsOnsiteItem. When more than four tokens are present,
                        ' tokens 4 and 5 set quantity tracking and the out-of-stock quantity, so
                        ' both must then be supplied.
                        ipl.Item(0).IsOnsiteItem = sTokens(3)
                        If sTokens.Length > 4 Then
                            ipl.Item(0).IsQtyTracked = sTokens(4)
                            ipl.Item(0).QtyOutofStock = sTokens(5)
                        End If

                        ipl.Item(0).DBUpdate()
                    End If
                End If
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates or updates a job assignment. Tokens: 1 resident, 2 job name, 3 pay grade (-1 for
    ''' none), 4 date assigned (-1 to leave it), 5 date terminated (empty or 0 to leave it) and 6
    ''' the script reference. The reference is stored in _JobAssignments for later steps.
    ''' </summary>
    Private Sub ParseJobAssignmentStep(sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1), True)
            If entity Is Nothing Then
                LogSuccess(False, "Could not find resident with id " & sTokens(1))
            Else
                Dim job As ResidentWorkerJob = FindJob(sTokens(2))
                If job Is Nothing Then
                    LogSuccess(False, "Could not find job with name " & sTokens(2))
                Else
                    Dim PayGradelist As JobPayGradesList = job.GetPayGrades
                    Dim payGrade As JobPayGrade = PayGradelist.Find(sTokens(3), job.ResidentWorkerJobID)
                    ' The value -1 in token 3 lets a step go on without a pay grade; any other
                    ' grade that cannot be found stops the step.
                    If payGrade Is Nothing And Not sTokens(3) = -1 Then
                        LogSuccess(False, "Could not find pay level " & sTokens(3))
                    Else
                        Dim jal As New JobAssignmentsList
                        Dim assignment As JobAssignment
                        ' A reference already in _JobAssignments reloads that assignment so this
                        ' step edits it. Otherwise a new assignment is created from the list.
                        If _JobAssignments.Contains(sTokens(6)) Then
                            jal.DbFind(True, JobAssignmentsList.DBFindEnum.ById, _JobAssignments.Item(sTokens(6)), GlobalSettings.CurrentFacility.FacilityID)
                        End If
                        If jal.Count > 0 Then
                            assignment = jal(0)
                        Else
                            assignment = jal.NewJobAssignment
                        End If

                        assignment.EntityID = entity.EntityID
                        assignment.JobID = job.ResidentWorkerJobID
                        If Not payGrade Is Nothing Then
                            assignment.JobPayGradeID = payGrade.PayGradeID
                        End If

                        If Not sTokens(4) = "-1" Then
                            assignment.DateAssigned = sTokens(4)
                        End If

                        ' Both conditions are always evaluated, because And does not
                        ' short-circuit; the date is set only when token 5 is neither empty nor
                        ' "0".
                        If sTokens(5).Length <> 0 And sTokens(5) <> "0" Then assignment.DateTerminated = sTokens(5)
                        assignment.DbUpdate()

                        Dim blnUserCreationError As Boolean = False
                        ' A new reference is recorded with the saved assignment's ID. A reference
                        ' that already exists is treated as a duplicate only when the assignment
                        ' still reports IsNew, meaning the stored ID no longer matched a record.
                        If Not _JobAssignments.Contains(sTokens(6)) Then
                            _JobAssignments.Add(sTokens(6), assignment.JobAssignmentID)
                        Else
                            If assignment.IsNew = True Then blnUserCreationError = True
                        End If
                        If blnUserCreationError = True Then
                            LogSuccess(False, "You used the same reference twice....idiot.")
                        Else
                            LogSuccess(True, "")
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the assignment saved under the reference in token 1, then saves the change. The
    ''' reference is left in _JobAssignments afterwards.
    ''' </summary>
    Private Sub ParseDeleteJobAssignmentStep(sTokens() As String)
        Try
            If _JobAssignments.Contains(sTokens(1)) Then
                Dim jal As New JobAssignmentsList
                jal.DbFind(True, JobAssignmentsList.DBFindEnum.ById, _JobAssignments.Item(sTokens(1)), GlobalSettings.CurrentFacility.FacilityID)
                jal(0).DeleteJobAssignment()
                jal(0).DBUpdate()
            Else
                'Write log entry to show could not find assignment.
                LogSuccess(False, "Could not find assignment with reference " & sTokens(1))
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Promotes the assignment under the reference in token 1, passing token 2 to PromoteDemote.
    ''' The assignment it returns is recorded under the new reference in token 3, so later steps can
    ''' name the promoted assignment.
    ''' </summary>
    Private Sub ParsePromoteJobStep(sTokens() As String)
        Try
            If _JobAssignments.Contains(sTokens(1)) = False Then
                LogSuccess(False, "Could not find job with reference in the hashtable " & sTokens(1))
            Else
                Dim jal As New JobAssignmentsList
                jal.DbFind(True, JobAssignmentsList.DBFindEnum.ById, _JobAssignments.Item(sTokens(1)), GlobalSettings.CurrentFacility.FacilityID)
                If jal.Count = 0 Then
                    LogSuccess(False, "Could not find job with reference " & sTokens(1) & " AssignmentID " & _JobAssignments.Item(sTokens(1)))
                Else
                    Dim assignment As JobAssignment = jal(0).PromoteDemote(JobAssignment.PromoteDemoteType.Promotion, sTokens(2))
                    ' Token 3 must be a reference not yet used. If it is already present, the
                    ' promotion has still been carried out but its new assignment is not recorded.
                    If _JobAssignments.Contains(sTokens(3)) = False Then
                        _JobAssignments.Add(sTokens(3), assignment.JobAssignmentID)
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "If you're duplicating references, should we really trust you testing financial operations?.")
                    End If
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the promote step using the Demotion type. Token 1 is the existing reference, token 2
    ''' goes to PromoteDemote and token 3 names the resulting assignment.
    ''' </summary>
    Private Sub ParseDemoteJobStep(sTokens() As String)
        Try
            If _JobAssignments.Contains(sTokens(1)) = False Then
                LogSuccess(False, "Could not find job with reference in the hashtable " & sTokens(1))
            Else
                Dim jal As New JobAssignmentsList
                jal.DbFind(True, JobAssignmentsList.DBFindEnum.ById, _JobAssignments.Item(sTokens(1)), GlobalSettings.CurrentFacility.FacilityID)
                If jal.Count = 0 Then
                    LogSuccess(False, "Could not find job with reference " & sTokens(1) & " AssignmentID " & _JobAssignments.Item(sTokens(1)))
                Else
                    Dim assignment As JobAssignment = jal(0).PromoteDemote(JobAssignment.PromoteDemoteType.Demotion, sTokens(2))
                    If _JobAssignments.Contains(sTokens(3)) = False Then
                        _JobAssignments.Add(sTokens(3), assignment.JobAssignmentID)
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "If you're duplicating references, should we really trust you testing financial operations?.")
                    End If
                End If
            End If
        Catch ex As Exception
            'Write log entry to show exception.
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the setting named in token 1 with the ID of the property group found from token 2, for
    ''' the current site, station and user. If no group is found, reading its ID throws and the
    ''' message is logged.
    ''' </summary>
    Private Sub ParsePropertyGroupSettingStep(stokens() As String)
        Try
            Dim peg As PropertyGroup = FindPropertyGroup(stokens(2))
            GlobalSettings.Registry.SaveSettingDB(stokens(1), peg.PropertyGroupID, GlobalSettings.Site.SiteID, _
                 GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub


#End Region

End Class
