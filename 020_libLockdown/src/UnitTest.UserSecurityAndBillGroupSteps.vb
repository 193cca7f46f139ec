' Test-script steps for the lockdown build of the partial UnitTest class: each Parse...Step method
' takes one tokenized script line, looks up or creates financial entities, users, restrictions,
' cash drawers, bank accounts, facilities and transactions, writes the change to the database, and
' reports the outcome through LogSuccess. Most steps wrap their work in Try/Catch, so a bad token
' or missing record becomes a failed step rather than an exception. Group billing and group paying
' share state across calls: a start step clears _BillGroupEntities or _PayGroupEntities, resident
' steps add entities to it, and the group bill or pay step then uses the whole list. Steps that
' save users reload GlobalSettings users afterwards so the in-memory user set matches the
' database.
#If LOCKDOWNAPP = 1 Then
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports clDatabase
Imports System.Text.RegularExpressions
Imports System.Math

Partial Public Class UnitTest
    Implements IDisposable


    ''' <summary>
    ''' Creates a customer-site entity and its CustomerDetail row from a token line. Tokens 1 to 8
    ''' are required (name, ID, code, two price list names, import format, tax rate, commission
    ''' rate); tokens 9 to 19 are optional and are read only when the array is long enough.
    ''' </summary>
    Private Sub ParseOpenCustomerStep(ByVal sTokens() As String)
        Try
            ' The same token 2 is used for both ResidentIDString and BookingID, so later steps can
            ' find this customer by that ID.
            Dim LFacility As New FinancialEntity
            LFacility.ResidentIDString = sTokens(2)
            LFacility.BookingID = sTokens(2)
            LFacility.Name = sTokens(1)
            LFacility.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite
            ' The entity must be saved first because its EntityID, assigned on save, becomes the
            ' CustomerDetail's EntityID below.
            LFacility.DBNew(Nothing)

            Dim LCustomerDetailsList As New CustomerDetailList
            Dim LCustomerDetail As CustomerDetail
            Dim LPriceListList As New PriceListList

            LCustomerDetail = LCustomerDetailsList.NewCustomerDetail
            LCustomerDetail.EntityID = LFacility.EntityID
            LCustomerDetail.Code = sTokens(3)
            ' Tax and commission percentages from the script are scaled by
            ' Product.TaxRateMultiplier before storage; the optional tax rates and web tax rates
            ' further down use the same scaling.
            LCustomerDetail.TaxRate = CDbl(sTokens(7)) * Product.TaxRateMultiplier
            LCustomerDetail.CommissionRate = CDbl(sTokens(8)) * Product.TaxRateMultiplier
            LCustomerDetail.ImportFormat = CInt(sTokens(6))

            ' The price list name is looked up even when it is NONE; the NONE check then leaves
            ' PriceListID unset, and an unmatched name also leaves it unset without failing the
            ' step.
            LPriceListList.DBFind(PriceListList.DBFindEnum.ByName, sTokens(4))
            If sTokens(4).Trim.ToUpper <> "NONE" Then
                If LPriceListList.Count > 0 Then
                    LCustomerDetail.PriceListID = LPriceListList.Item(0).PriceListID
                End If
            End If

            ' The bulk price list follows the same rule as the regular one, using token 5 and the
            ' same reused list object.
            LPriceListList.DBFind(PriceListList.DBFindEnum.ByName, sTokens(5))
            If sTokens(5).Trim.ToUpper <> "NONE" Then
                If LPriceListList.Count > 0 Then
                    LCustomerDetail.BulkPricelistID = LPriceListList.Item(0).PriceListID
                End If
            End If

            ' Each optional field depends on the token count; for example a 12-token line (indices
            ' 0 to 11) sets TaxRate2, TaxRate3 and TaxRate4 but none of the fields after them.
            If sTokens.Length > 9 Then
                LCustomerDetail.TaxRate2 = CDbl(sTokens(9)) * Product.TaxRateMultiplier
            End If
            If sTokens.Length > 10 Then
                LCustomerDetail.TaxRate3 = CDbl(sTokens(10)) * Product.TaxRateMultiplier
            End If
            If sTokens.Length > 11 Then
                LCustomerDetail.TaxRate4 = CDbl(sTokens(11)) * Product.TaxRateMultiplier
            End If
            If sTokens.Length > 12 Then
                LCustomerDetail.UseForeignReceiptData = CBool(sTokens(12))
            End If
            If sTokens.Length > 13 Then
                LCustomerDetail.WebPackEmailCode = sTokens(13)
            End If
            If sTokens.Length > 14 Then
                LCustomerDetail.IsWebPackCustomer = CBool(sTokens(14))
            End If
            ' A vending location given by GUID reference must exist; if it does not, the step
            ' fails and returns before anything for the CustomerDetail is saved, although the
            ' entity created above is already in the database.
            If sTokens.Length > 15 Then
                Dim loVendingLocationList As New VendingLocationList
                loVendingLocationList.DBFind(True, VendingLocationList.DBFindEnum.ByGUIDRef, sTokens(15))
                If loVendingLocationList.Count < 1 Then
                    LogSuccess(False, "Unknown vending location")
                    Exit Sub
                End If
                LCustomerDetail.VendingLocationID = loVendingLocationList.Item(0).VendingLocationID
            End If
            ' Each web tax rate falls back to the matching ordinary tax rate when its token is
            ' absent; with 17 tokens, WebTaxRate comes from token 16 while WebTaxRate2 to
            ' WebTaxRate4 copy TaxRate2 to TaxRate4.
            If sTokens.Length > 16 Then
                LCustomerDetail.WebTaxRate = CDbl(sTokens(16)) * Product.TaxRateMultiplier
            Else
                LCustomerDetail.WebTaxRate = LCustomerDetail.TaxRate
            End If
            If sTokens.Length > 17 Then
                LCustomerDetail.WebTaxRate2 = CDbl(sTokens(17)) * Product.TaxRateMultiplier
            Else
                LCustomerDetail.WebTaxRate2 = LCustomerDetail.TaxRate2
            End If
            If sTokens.Length > 18 Then
                LCustomerDetail.WebTaxRate3 = CDbl(sTokens(18)) * Product.TaxRateMultiplier
            Else
                LCustomerDetail.WebTaxRate3 = LCustomerDetail.TaxRate3
            End If
            If sTokens.Length > 19 Then
                LCustomerDetail.WebTaxRate4 = CDbl(sTokens(19)) * Product.TaxRateMultiplier
            Else
                LCustomerDetail.WebTaxRate4 = LCustomerDetail.TaxRate4
            End If
            ' The detail row is written only after every optional field and fallback has been
            ' applied.
            LCustomerDetail.DBNew(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Links an existing restriction, found by name in token 1, to a customer site found by ID in
    ''' token 2, by setting its CustomerSiteID and saving it. The entity is checked first, then the
    ''' restriction, and each has its own failure message.
    ''' </summary>
    Private Sub ParseSetRestrictionCustomerStep(ByVal sTokens() As String)
        Dim rList As New RestrictionList
        Dim r As Restriction
        Dim raList As New RestrictionAssignmentList
        Dim ra As RestrictionAssignment
        Try
            ra = raList.NewRestrictionAssignment

            Dim LFacility As FinancialEntity
            LFacility = FindEntity(sTokens(2), False)
            If LFacility IsNot Nothing Then
                rList.dbfind(RestrictionList.DBFindEnum.ByName, sTokens(1))
                If rList.Count > 0 Then
                    r = rList.Item(0)
                    r.CustomerSiteID = LFacility.EntityID
                    r.DBUpdate(Nothing)
                    LogSuccess(True, "")
                Else
                    LogSuccess(False, "Could not find restriction with name " & sTokens(1))
                End If
            Else
                LogSuccess(False, "Could not find entity with ID " & sTokens(2))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes a user's membership in a group template. Token 1 names the member and token 2 names
    ''' the group; the member must not be a group template and the group must be one.
    ''' </summary>
    Private Sub ParseUserGroupAssignmentRemoveStep(ByVal sTokens() As String)
        Try
            Dim luserID As User = FindUser(sTokens(1))
            Dim luserGroupID = FindUser(sTokens(2))

            If luserID.IsGroupTemplate Then
                LogSuccess(False, "User cannot be a group template")
                Exit Sub
            End If

            If Not luserGroupID.IsGroupTemplate Then
                LogSuccess(False, "Group must be marked as a group template")
                Exit Sub
            End If

            ' All assignments for the user are loaded from the database, and the one for this
            ' group is then picked from that in-memory list by group ID.
            Dim loAssignments As New UserGroupAssignmentList

            loAssignments.DBFind(UserGroupAssignmentList.DBFindEnum.ByUserID, luserID.UserID)

            Dim loAssignment = loAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, luserGroupID.UserID)

            ' Delete is called on the found assignment and then DBUpdate is called on it; when the
            ' user has no assignment to that group, the step fails instead.
            If loAssignment IsNot Nothing Then
                loAssignment.Delete()
                loAssignment.DBUpdate(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, "The specified assignment does not exist")
            End If


        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a user to a group template by saving a new UserGroupAssignment that pairs the two
    ''' UserIDs. It applies the same template checks as the removal step; no check is made here for
    ''' an existing identical assignment.
    ''' </summary>
    Private Sub ParseUserGroupAssignmentStep(ByVal sTokens() As String)
        Try
            Dim luserID As User = FindUser(sTokens(1))
            Dim luserGroupID = FindUser(sTokens(2))

            If luserID.IsGroupTemplate Then
                LogSuccess(False, "User cannot be a group template")
                Exit Sub
            End If

            If Not luserGroupID.IsGroupTemplate Then
                LogSuccess(False, "Group must be marked as a group template")
                Exit Sub
            End If

            ' GroupID holds the UserID of the group-template user, because groups are themselves
            ' User records.
            Dim loAssignment As New UserGroupAssignment()

            loAssignment.UserID = luserID.UserID
            loAssignment.GroupID = luserGroupID.UserID

            loAssignment.DBNew(Nothing)
            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asserts a permission: token 2 is the name of a User.UserAccessFlag member and token 3 is the
    ''' expected True or False. The step passes when IsAllowed matches the expectation, so a script
    ''' can check that access is denied as well as granted.
    ''' </summary>
    Private Sub ParseCheckSecurityStep(ByVal sTokens() As String)
        Try
            Dim loList As New UserList
            loList.DBFind(UserList.DBFindEnum.ByUserName, sTokens(1))
            If loList.Count > 0 Then
                Dim loUser As User = loList.Item(0)
                ' Enum.Parse throws for a flag name that does not exist, and that exception is
                ' logged as a failure by the Catch below.
                If loUser.IsAllowed([Enum].Parse(GetType(User.UserAccessFlag), sTokens(2))) = CBool(sTokens(3)) Then
                    LogSuccess(True, "")
                Else
                    LogSuccess(False, "Permission not equal to expected value")
                End If
            Else
                LogSuccess(False, "Could not find user with name " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Grants or revokes one access flag for a user found by name and saves the user.
    ''' </summary>
    Private Sub ParseSetSecurityStep(ByVal sTokens() As String)
        Try
            Dim loList As New UserList
            loList.DBFind(UserList.DBFindEnum.ByUserName, sTokens(1))
            If loList.Count > 0 Then
                Dim loUser As User = loList.Item(0)
                ' Token 2 is parsed as a flag name exactly as in the check step, and token 3 gives
                ' the new allowed state.
                loUser.SetSecurity(CType([Enum].Parse(GetType(User.UserAccessFlag), sTokens(2)), User.UserAccessFlag), CBool(sTokens(3)))
                loUser.DBUpdate(Nothing)
                ' Users are reloaded after the save so that the in-memory user set reflects the
                ' new permission.
                GlobalSettings.LoadUsers()
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find user with name " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets which user is allowed on a financial entity. A token 2 of exactly "0" stores 0 without
    ''' any user lookup; any other value is treated as a user name and replaced by that user's
    ''' UserID.
    ''' </summary>
    Private Sub ParseSetFundAllowedIDStep(ByVal sTokens() As String)
        Try
            Dim LFacility As FinancialEntity = FindEntity(sTokens(1), False)
            Dim lsReceiptString As String = sTokens(2)
            Dim liUserID As Integer = 0
            If lsReceiptString = "0" Then
                liUserID = 0
            Else
                Dim loUser As User = FindUser(sTokens(2))
                liUserID = loUser.UserID
            End If
            LFacility.AllowedUserID = liUserID
            LFacility.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first cash drawer whose name matches, or Nothing. Every drawer is loaded and
    ''' compared in memory, since the list is fetched with DBFindEnum.All.
    ''' </summary>
    Private Function FindCashDrawer(ByVal Name As String) As CashDrawer
        Dim LCashDrawerList As New CashDrawerList

        LCashDrawerList.DBFind(CashDrawerList.DBFindEnum.All, 0)

        For Each test As CashDrawer In LCashDrawerList
            ' Both sides are trimmed and upper-cased, so " main " matches "MAIN".
            If test.Name.Trim.ToUpper = Name.Trim.ToUpper Then
                Return test
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Assigns the allowed user on a cash drawer found by name. If the drawer or user lookup
    ''' returns Nothing, the resulting exception is caught and its message logged.
    ''' </summary>
    Private Sub ParseCashDrawerAllowedUserStep(ByVal sTokens() As String)
        Try
            Dim LCashDrawer As CashDrawer = FindCashDrawer(sTokens(1))
            Dim LUser As User = FindUser(sTokens(2))
            LCashDrawer.AllowedUserID = LUser.UserID
            LCashDrawer.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the cash drawer step, applied to a bank account found by token 1.
    ''' </summary>
    Private Sub ParseBankAccountAllowedUserStep(ByVal sTokens() As String)
        Try
            Dim LBankAccount As BankAccount = FindBankAccount(sTokens(1))
            Dim LUser As User = FindUser(sTokens(2))
            LBankAccount.AllowedUserID = LUser.UserID
            LBankAccount.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern again, applied to a facility found by token 1.
    ''' </summary>
    Private Sub ParseFacilityAllowedUserStep(ByVal sTokens() As String)
        Try
            Dim LFacility As Facility = FindFacility(sTokens(1))
            Dim LUser As User = FindUser(sTokens(2))
            LFacility.AllowedUserID = LUser.UserID
            LFacility.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a user from tokens: 1 user name, 2 and 3 first and last name, 4 password, 5 active
    ''' flag, 6 group-template flag, 7 to 9 handheld name, password and admin flag.
    ''' </summary>
    Private Sub ParseCreateUserStep(ByVal sTokens() As String)
        Try
            Dim loUser As New User
            loUser.UserName = sTokens(1)
            loUser.FirstName = sTokens(2)
            loUser.LastName = sTokens(3)
            ' A password is taken from the script only for ordinary users; for group templates
            ' token 4 is not used.
            If CBool(sTokens(6)) = False Then
                loUser.Password = sTokens(4)
            End If
            loUser.HandheldUserName = sTokens(7)
            loUser.HandheldPassword = sTokens(8)
            loUser.HandheldIsAdmin = CBool(sTokens(9))
            loUser.IsGroupTemplate = CBool(sTokens(6))
            loUser.IsActive = CBool(sTokens(5))
            ' Group-template users get placeholder names and password so that these fields are
            ' still filled when the record is saved.
            If loUser.IsGroupTemplate = True Then
                loUser.FirstName = "NULL"
                loUser.LastName = "NULL"
                loUser.Password = "NULLNULL"
            End If
            loUser.DBNew(Nothing)
            ' Users are reloaded after the insert so that later lookups by name see the new user.
            GlobalSettings.LoadUsers()
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates an existing user found by the name in token 1, using the same token layout as the
    ''' create step. Unlike creation, it does not overwrite names or password with placeholders when
    ''' token 6 marks the user as a group template.
    ''' </summary>
    Private Sub ParseEditUserStep(ByVal sTokens() As String)
        Try
            Dim loList As New UserList
            loList.DBFind(UserList.DBFindEnum.ByUserName, sTokens(1))
            If loList.Count > 0 Then
                Dim loUser As User = loList.Item(0)
                loUser.UserName = sTokens(1)
                loUser.FirstName = sTokens(2)
                loUser.LastName = sTokens(3)
                ' As in creation, the password is changed only when the user is not a group
                ' template.
                If CBool(sTokens(6)) = False Then
                    loUser.Password = sTokens(4)
                End If
                loUser.HandheldUserName = sTokens(7)
                loUser.HandheldPassword = sTokens(8)
                loUser.HandheldIsAdmin = CBool(sTokens(9))
                loUser.IsGroupTemplate = CBool(sTokens(6))
                loUser.IsActive = CBool(sTokens(5))

                loUser.DBUpdate(Nothing)
                GlobalSettings.LoadUsers()
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find user with name " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the minimum discretionary balance on an entity; token 2 is assigned as text and
    ''' converted implicitly by the property's type, so a non-numeric value throws and is logged.
    ''' </summary>
    Private Sub ParseSetFundDiscreationaryAmountStep(ByVal sTokens() As String)
        Try
            Dim LFacility As FinancialEntity = FindEntity(sTokens(1), False)
            LFacility.MinDiscretionaryBalance = sTokens(2)
            LFacility.DBUpdate(Nothing)
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new bill group by clearing the shared entity list, which must happen before the
    ''' resident steps that build the group.
    ''' </summary>
    Private Sub ParseBillGroupStartStep(ByVal sTokens() As String)
        _BillGroupEntities.Clear()
        LogSuccess(True, "")
    End Sub
    ''' <summary>
    ''' Adds the entities matching a resident ID to the shared bill-group list. The step passes only
    ''' if the list grew, so a lookup that finds nothing fails even when earlier residents were
    ''' added.
    ''' </summary>
    Private Sub ParseBillGroupResidentStep(ByVal sTokens() As String)
        Dim origCount = _BillGroupEntities.Count
        _BillGroupEntities.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(1))
        ' Comparing against the earlier count relies on DBFind with False adding to the existing
        ' entries; for example 3 entries before and 4 after means this resident was found.
        If _BillGroupEntities.Count > origCount Then
            LogSuccess(True, "")
        Else
            LogSuccess(False, "Could not find entity with ID " & sTokens(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs a group bill from the entity in token 1 against every entity collected since the last
    ''' bill-group start, then verifies the bills it produced. Token 7 is an optional tag name;
    ''' without it the expected tag is 0.
    ''' </summary>
    Private Sub ParseBillGroupStep(ByVal sTokens() As String)
        Try
            Dim lEntity = FindEntity(sTokens(1), False)
            If lEntity IsNot Nothing Then
                Dim ltagID = 0
                ' A tag name that does not resolve throws, so the group bill is not attempted.
                If sTokens.Length > 7 Then
                    Dim loTag = FindTag(sTokens(7))
                    If loTag IsNot Nothing Then
                        ltagID = loTag.TagID
                    Else
                        Throw New Exception("Could not find tag with name " & sTokens(7))
                    End If
                End If

                Dim transactionID As Integer = 0

                ' Billing uses the current cash drawer's bank account and returns the ID of the
                ' parent transaction, which is used below to find the child bills.
                transactionID = FinancialEntity.GroupBillInternal(Nothing, lEntity, sTokens(2), sTokens(3), GlobalSettings.CashDrawer.BankAccountID, _BillGroupEntities, sTokens(4), sTokens(5), sTokens(6), ltagID)

                Dim loTransactions As New TransactionList()
                ' At least one child bill must exist and each must carry the expected tag; with
                ' tag ID 5, a child whose Tag is 0 fails the step with both values in the message.
                loTransactions.DBFind(True, TransactionList.DBFindEnum.ChildBills, transactionID)
                If loTransactions.Count = 0 Then
                    Throw New Exception("No child transactions are in the group bill.")
                End If
                For Each transaction In loTransactions
                    If transaction.Tag <> ltagID Then
                        Throw New Exception($"Child transaction has a TagID of {transaction.Tag} when {ltagID} was expected.")
                    End If
                Next

                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find pay to fund")
            End If
        Catch ex As Exception
            LogSuccess(False, "Release Group Failed: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new pay group by clearing the shared pay-group list; resident steps then add to it
    ''' before the pay step runs.
    ''' </summary>
    Private Sub ParsePayGroupStartStep(ByVal sTokens() As String)
        _PayGroupEntities.Clear()
        LogSuccess(True, "")
    End Sub
    ''' <summary>
    ''' Mirrors the bill-group resident step for the pay-group list, passing only when the list
    ''' grows.
    ''' </summary>
    Private Sub ParsePayGroupResidentStep(ByVal sTokens() As String)
        Dim origCount = _PayGroupEntities.Count
        _PayGroupEntities.DBFind(False, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(1))
        If _PayGroupEntities.Count > origCount Then
            LogSuccess(True, "")
        Else
            LogSuccess(False, "Could not find entity with ID " & sTokens(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs a group payment from the entity in token 1 to every entity in the shared pay-group
    ''' list, using the cash drawer's bank account.
    ''' </summary>
    Private Sub ParsePayGroupFormatStep(ByVal sTokens() As String)
        Dim lPayFromEntity As FinancialEntity

        Try
            lPayFromEntity = FindEntity(sTokens(1), False)

            ' Tokens 2 to 5 and token 7 are passed through, token 6 is not used, and the tag
            ' argument is fixed at 0.
            FinancialEntity.GroupPayInternal(Nothing,
                                             lPayFromEntity,
                                             sTokens(2),
                                             sTokens(3),
                                             GlobalSettings.CashDrawer.BankAccountID,
                                             _PayGroupEntities,
                                             sTokens(4),
                                             sTokens(5),
                                             sTokens(7),
                                             0
                                             )
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, "Pay Group Failed: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Points an entity's tax collection funds at other entities: token 2 sets the first fund, and
    ''' optional tokens 3 to 5 set the second to fourth.
    ''' </summary>
    Private Sub ParseSetFundTaxEntity(ByVal sTokens() As String)
        Try
            Dim LFacility As FinancialEntity = FindEntity(sTokens(1), False)
            Dim TaxEntity As FinancialEntity = FindEntity(sTokens(2), False)
            ' When the main entity is missing, no tax funds are changed and a single failure is
            ' logged.
            If LFacility IsNot Nothing Then
                If TaxEntity IsNot Nothing Then
                    LFacility.TaxCollectionFundID = TaxEntity.EntityID
                    LFacility.DBUpdate(Nothing)

                    LogSuccess(True, "")
                Else
                    LogSuccess(False, "Could not find entity with ID " & sTokens(2))
                End If
                ' Each optional tax fund is looked up, saved and logged on its own, so one line
                ' can log several outcomes, and a missing fund for one slot does not stop the
                ' later slots.
                If sTokens.Length > 3 Then
                    Dim TaxEntity2 As FinancialEntity = FindEntity(sTokens(3), False)
                    If TaxEntity2 IsNot Nothing Then
                        LFacility.Tax2CollectionFundID = TaxEntity2.EntityID
                        LFacility.DBUpdate(Nothing)
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "Could not find entity with ID " & sTokens(3))
                    End If
                End If
                If sTokens.Length > 4 Then
                    Dim TaxEntity3 As FinancialEntity = FindEntity(sTokens(4), False)
                    If TaxEntity3 IsNot Nothing Then
                        LFacility.Tax3CollectionFundID = TaxEntity3.EntityID
                        LFacility.DBUpdate(Nothing)
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "Could not find entity with ID " & sTokens(4))
                    End If
                End If
                If sTokens.Length > 5 Then
                    Dim TaxEntity4 As FinancialEntity = FindEntity(sTokens(5), False)
                    If TaxEntity4 IsNot Nothing Then
                        LFacility.Tax4CollectionFundID = TaxEntity4.EntityID
                        LFacility.DBUpdate(Nothing)
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "Could not find entity with ID " & sTokens(5))
                    End If
                End If
            Else
                LogSuccess(False, "Could not find entity with ID " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the debt write-off days on an entity found by token 1, with token 2 converted
    ''' implicitly to the property's type.
    ''' </summary>
    Private Sub ParseSetFundDebtWriteoffDays(ByVal sTokens() As String)
        Dim LFacility As FinancialEntity
        Try
            LFacility = FindEntity(sTokens(1), False)
            If LFacility IsNot Nothing Then
                LFacility.DebtWriteOffDays = sTokens(2)
                LFacility.DBUpdate(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find entity with ID " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets which weekdays a named restriction is active: tokens 2 to 8 map in order from Sunday to
    ''' Saturday and are converted implicitly from text.
    ''' </summary>
    Private Sub ParseSetRestrictionDaysStep(ByVal sTokens() As String)
        Try
            Dim rList As New RestrictionList
            rList.dbfind(RestrictionList.DBFindEnum.ByName, sTokens(1))
            If rList.Count > 0 Then
                rList.Item(0).IsActiveSunday = sTokens(2)
                rList.Item(0).IsActiveMonday = sTokens(3)
                rList.Item(0).IsActiveTuesday = sTokens(4)
                rList.Item(0).IsActiveWednesday = sTokens(5)
                rList.Item(0).IsActiveThursday = sTokens(6)
                rList.Item(0).IsActiveFriday = sTokens(7)
                rList.Item(0).IsActiveSaturday = sTokens(8)
                rList.Item(0).DBUpdate(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find restriction with name " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the auto-post weekdays of a named restriction using the same Sunday-to-Saturday token
    ''' order as the active-days step.
    ''' </summary>
    Private Sub ParseSetRestrictionAutoPostDaysStep(ByVal sTokens() As String)
        Try
            Dim rList As New RestrictionList
            rList.dbfind(RestrictionList.DBFindEnum.ByName, sTokens(1))
            If rList.Count > 0 Then
                rList.Item(0).AutoPostSunday = sTokens(2)
                rList.Item(0).AutoPostMonday = sTokens(3)
                rList.Item(0).AutoPostTuesday = sTokens(4)
                rList.Item(0).AutoPostWednesday = sTokens(5)
                rList.Item(0).AutoPostThursday = sTokens(6)
                rList.Item(0).AutoPostFriday = sTokens(7)
                rList.Item(0).AutoPostSaturday = sTokens(8)
                ' Auto-post is always switched on here, whatever day flags the tokens give.
                rList.Item(0).AutoPostEnabled = True
                rList.Item(0).DBUpdate(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find restriction with name " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets whether a named restriction uses an alternate post time (token 2) and what that time is
    ''' (token 3).
    ''' </summary>
    Private Sub ParseSetAlternatePostingTimeStep(ByVal sTokens() As String)
        Try
            Dim rList As New RestrictionList
            rList.dbfind(RestrictionList.DBFindEnum.ByName, sTokens(1))
            If rList.Count > 0 Then
                rList.Item(0).UseAlternatePostTime = sTokens(2)
                rList.Item(0).AlternatePostTime = sTokens(3)
                rList.Item(0).DBUpdate(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find restriction with name " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Records a cash receipt to the fund in token 1 and applies it to specific bills. Token 8
    ''' holds the number of bills N, and tokens 9 to 8+N hold their GUID references.
    ''' </summary>
    Private Sub ParseAddWithBillPayStep(ByVal sTokens() As String)
        Dim lPayToFund As FinancialEntity
        Try
            lPayToFund = FindEntity(sTokens(1), False)
            Dim transactionList As New TransactionList
            Dim i As Integer
            Dim transaction As Transaction

            ' For example, with token 8 set to "2", maxIndex is 10, so tokens 9 and 10 are looked
            ' up, each one added to the same transaction list.
            Dim maxIndex As Integer = sTokens(8) + 8
            For i = 9 To maxIndex
                transactionList.DBFind(False, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(i))
            Next

            ' The array is sized from the same count N; an array declared with upper bound N-1
            ' holds N IDs, filled in the order the transactions were loaded.
            Dim billIDs(sTokens(8) - 1) As Long
            i = 0
            For Each transaction In transactionList
                billIDs(i) = transaction.TransactionID
                i = i + 1
            Next

            If lPayToFund IsNot Nothing Then
                ' The amount in token 2 is multiplied by 100 before being passed, so "12.50"
                ' becomes 1250.
                lPayToFund.CashReceipt(_Database,
                                       Nothing,
                                       (CDbl(sTokens(2)) * 100),
                                       sTokens(3),
                                       sTokens(4),
                                       sTokens(5),
                                       sTokens(6),
                                       sTokens(7),
                                       0,
                                       0,
                                       False,
                                       billIDs,
                                       "",
                                       0,
                                       Nothing,
                                       0L)
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cancels a bond transaction found by the GUID reference in token 1, passing it, its matching
    ''' detail row and tokens 2 to 5 to CancelBond.
    ''' </summary>
    Private Sub ParseCancelBondStep(ByVal sTokens() As String)
        Try
            Dim rList As New TransactionList
            rList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
            rList.LoadDetailList()
            If rList.Count > 0 Then
                With rList.Item(0)
                    ' Details are loaded for the whole list first so that the detail belonging to
                    ' the found transaction's ID can be selected.
                    .CancelBond(rList.Item(0), rList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, .TransactionID), sTokens(2), sTokens(3), sTokens(4), sTokens(5))
                End With
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Could not find bond with reference " & sTokens(5))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

End Class
#End If
