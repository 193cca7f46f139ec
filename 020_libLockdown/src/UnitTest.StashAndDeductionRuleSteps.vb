' Implements scripted test steps. Each method takes the token array of one step and finds cash
' drawers, transaction groups, transactions, contacts or deduction rules through the
' libTradePayment list classes. It then either checks stored values against the tokens or calls a
' stash or rule operation, and reports the result through LogSuccess. A failure either logs and
' exits early, or throws inside the method's own Try so that the Catch logs the exception message.
' The deduction-rule steps share _CurrentDeductionRules as a cache of the facility's active rules:
' several steps fill it when it is empty and reload it from the database by ID after a change, so
' later steps see earlier changes.
Imports System.Net.Mail
Imports System.Exception
Imports System.Math
Imports libTradePayment

Partial Public Class UnitTest
    Implements IDisposable

    ''' <summary>
    ''' Finds a transaction group by type (token 3) and cash drawer (token 4) only, without the date
    ''' and active arguments the sibling verify step passes, then checks its creation date (token
    ''' 1), type and IsActive flag (token 5).
    ''' </summary>
    Private Function ParseTransactionGroupUnstashVerifyStep(ByVal sTokens() As String)
        Try
            Dim tList As New TransactionList
            Dim tObject As New TransactionGroup
            Dim tgList As New TransactionGroupList
            Dim nCashDrawerID As Integer

            ' A numeric token is used directly as the CashDrawerID; anything else is looked up by
            ' name and the first match is used, so two drawers sharing a name resolve to whichever
            ' the query returns first.
            If IsNumeric(sTokens(4)) Then
                nCashDrawerID = CType(sTokens(4), Integer)
            Else
                Dim cdList As New CashDrawerList
                cdList.DBFind(CashDrawerList.DBFindEnum.ByName, sTokens(4))
                If cdList.Count > 0 Then
                    nCashDrawerID = cdList.Item(0).CashDrawerID
                Else
                    LogSuccess(False, "Could not find Cash Drawer with name " & sTokens(4))
                    Exit Function
                End If
            End If
            ' Only the first group returned is checked; any further matches are ignored.
            tgList.DBFind2(TransactionGroupList.DBFindEnum.ByTypeCashDrawerID, sTokens(3), nCashDrawerID)
            If tgList.Count < 1 Then
                LogSuccess(False, "Can't find Transaction Group.")
                Exit Function
            End If
            tObject = tgList.Item(0)

            tList.DBFind(True, TransactionList.DBFindEnum.ByStashID, tObject.TransactionGroupID)

            ' Each property is compared with the raw string token through implicit conversion (the
            ' method has no return type, which compiles only with Option Strict Off); the first
            ' mismatch logs a failure and exits, so later fields go unchecked.
            If tObject.DateCreated <> sTokens(1) Then
                LogSuccess(False, "Date Created: " & tObject.DateCreated & " Expected NOT " & sTokens(1))
                Exit Function
            End If

            If tObject.Type <> sTokens(3) Then
                LogSuccess(False, "Type: " & tObject.Type & " Expected NOT " & sTokens(3))
                Exit Function
            End If

            If tObject.IsActive <> sTokens(5) Then
                LogSuccess(False, "IsActive: " & tObject.IsActive & " Expected NOT " & sTokens(5))
                Exit Function
            End If

            ' Reached only when every check passed; the outcome is reported solely through
            ' LogSuccess and no return value is assigned.
            LogSuccess(True, "")
        Catch ex As Exception
            ' Any exception, including a token that fails to convert, becomes a logged failure
            ' carrying the exception message instead of escaping to the caller.
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finds the group matching type (token 3), drawer (token 4), creation date (token 1) and
    ''' active state, then checks the amount of the first transaction stashed in it against token 6.
    ''' </summary>
    Private Function ParseTransactionGroupVerifyStep(ByVal sTokens() As String)
        Try
            Dim tList As New TransactionList
            Dim tObject As New TransactionGroup
            Dim tgList As New TransactionGroupList
            Dim nCashDrawerID As Integer

            If IsNumeric(sTokens(4)) Then
                nCashDrawerID = CType(sTokens(4), Integer)
            Else
                Dim cdList As New CashDrawerList
                cdList.DBFind(CashDrawerList.DBFindEnum.ByName, sTokens(4))
                If cdList.Count > 0 Then
                    nCashDrawerID = cdList.Item(0).CashDrawerID
                Else
                    LogSuccess(False, "Could not find Cash Drawer with name " & sTokens(4))
                    Exit Function
                End If
            End If
            tgList.DBFind3(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDDateCreatedAndActive, sTokens(3), nCashDrawerID, sTokens(1))
            If tgList.Count < 1 Then
                LogSuccess(False, "Can't find Transaction Group.")
                Exit Function
            End If
            tObject = tgList.Item(0)
            tList.DBFind(True, TransactionList.DBFindEnum.ByStashID, tObject.TransactionGroupID)

            If tObject.DateCreated <> sTokens(1) Then
                LogSuccess(False, "Date Created: " & tObject.DateCreated & " Expected NOT " & sTokens(1))
                Exit Function
            End If

            If tObject.Type <> sTokens(3) Then
                LogSuccess(False, "Type: " & tObject.Type & " Expected NOT " & sTokens(3))
                Exit Function
            End If

            ' WriteAmount is divided by 100 before comparing: a stored 1250 gives 12.5, which
            ' equals a token of "12.50" once it is converted to a number; only the first
            ' transaction of the stash is compared.
            If (tList(0).WriteAmount / 100) <> sTokens(6) Then
                LogSuccess(False, "Amount: " & tList(0).WriteAmount / 100 & " Expected NOT " & sTokens(6))
                Exit Function
            End If

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finds a cash drawer by ID when token 1 is numeric and by name otherwise, then checks the
    ''' amount of the first uncounted-cash transaction for that drawer against token 2.
    ''' </summary>
    Private Function ParseCashDrawerUncountedAmountVerifyStep(ByVal sTokens() As String)
        Try
            Dim cdList As New CashDrawerList
            Dim cdElement As CashDrawer
            Dim tList As New TransactionList
            Dim bIDSearch As Boolean

            ' The flag is kept so the later identity check compares the same kind of value the
            ' lookup used.
            bIDSearch = IsNumeric(sTokens(1))
            If bIDSearch Then
                cdList.DBFind(CashDrawerList.DBFindEnum.ByID, sTokens(1))
            Else
                cdList.DBFind(CashDrawerList.DBFindEnum.ByName, sTokens(1))
            End If
            If cdList.Count < 1 Then
                LogSuccess(False, "Can't find Cash Drawer.")
                Exit Function
            End If
            cdElement = cdList.Item(0)

            tList.DBFind(True, TransactionList.DBFindEnum.UncountedCashByDrawer, cdElement.CashDrawerID)

            ' Confirms that the drawer found carries the requested ID or name before its amount is
            ' checked.
            If bIDSearch Then
                If cdElement.CashDrawerID <> sTokens(1) Then
                    LogSuccess(False, "Name: " & cdElement.Name & " CashDrawerID: " & cdElement.CashDrawerID & " Expected NOT " & sTokens(1))
                    Exit Function
                End If
                ' Token 2 is in whole units and is scaled to match WriteAmount: "45.10" * 100
                ' gives a Double near 4510, and CLng rounds it to 4510, so small floating-point
                ' error does not cause a mismatch.
                If tList(0).WriteAmount <> CLng(sTokens(2) * 100) Then
                    LogSuccess(False, "Cash Drawer Amount: " & tList(0).WriteAmount & " Expected NOT " & sTokens(2))
                    Exit Function
                End If
            Else
                If cdElement.Name <> sTokens(1) Then
                    LogSuccess(False, "Name: " & cdElement.Name & " CashDrawerID: " & cdElement.CashDrawerID & " Expected NOT " & sTokens(1))
                    Exit Function
                End If
                If tList(0).WriteAmount <> CLng(sTokens(2) * 100) Then
                    LogSuccess(False, "Cash Drawer Amount: " & tList(0).WriteAmount & " Expected NOT " & sTokens(2))
                    Exit Function
                End If
            End If

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds the transaction whose GUID reference is token 3 to the stash of the active type-1 group
    ''' for the drawer in token 2, created on the date in token 1.
    ''' </summary>
    Private Function ParseAddTransactionToStashStep(ByVal sTokens() As String)
        Try
            Dim tList As New TransactionList
            Dim tObject As Transaction
            Dim tgList As New TransactionGroupList

            ' The transaction is resolved first, so a reference that matches nothing fails before
            ' any drawer or group lookup.
            tList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(3))
            If tList.Count < 1 Then
                LogSuccess(False, "Transaction does not exist.")
                Exit Function
            End If
            tObject = tList.Item(0)

            If IsNumeric(sTokens(2)) Then
                ' A numeric token goes straight into the query as the drawer ID; a name is
                ' resolved through CashDrawerList and its first match's ID is used. The group type
                ' is fixed at 1 here rather than read from a token.
                tgList.DBFind3(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDDateCreatedAndActive, 1, sTokens(2), sTokens(1))
            Else
                Dim cdList As New CashDrawerList
                cdList.DBFind(CashDrawerList.DBFindEnum.ByName, sTokens(2))
                If cdList.Count > 0 Then
                    tgList.DBFind3(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDDateCreatedAndActive, 1, cdList.Item(0).CashDrawerID, sTokens(1))
                Else
                    LogSuccess(False, "Could not find Cash Drawer with name " & sTokens(2))
                    Exit Function
                End If
            End If

            If tgList.Count < 1 Then
                LogSuccess(False, "Can't find Transaction Group.")
                Exit Function
            End If
            Dim tgObj As TransactionGroup = tgList.Item(0)
            ' Only the group's ID and the transaction object are handed over; what the stash
            ' change writes is decided inside TransactionGroup.
            TransactionGroup.AddTransactionToStash(tgObj.TransactionGroupID, tObject)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same lookups and token layout as the add step, and ends in
    ''' TransactionGroup.MoveTransactionToStash instead.
    ''' </summary>
    Private Function ParseMoveTransactionToStashStep(ByVal sTokens() As String)
        Try
            Dim tList As New TransactionList
            Dim tObject As Transaction
            Dim tgList As New TransactionGroupList

            tList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(3))
            If tList.Count < 1 Then
                LogSuccess(False, "Transaction does not exist.")
                Exit Function
            End If
            tObject = tList.Item(0)

            If IsNumeric(sTokens(2)) Then
                tgList.DBFind3(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDDateCreatedAndActive, 1, sTokens(2), sTokens(1))
            Else
                Dim cdList As New CashDrawerList
                cdList.DBFind(CashDrawerList.DBFindEnum.ByName, sTokens(2))
                If cdList.Count > 0 Then
                    tgList.DBFind3(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDDateCreatedAndActive, 1, cdList.Item(0).CashDrawerID, sTokens(1))
                Else
                    LogSuccess(False, "Could not find Cash Drawer with name " & sTokens(2))
                    Exit Function
                End If
            End If

            If tgList.Count < 1 Then
                LogSuccess(False, "Can't find Transaction Group.")
                Exit Function
            End If
            Dim tgObj As TransactionGroup = tgList.Item(0)
            TransactionGroup.MoveTransactionToStash(tgObj.TransactionGroupID, tObject)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Removes the transaction whose GUID reference is token 1 from its stash; the drawer comes
    ''' from the transaction itself, not from a token.
    ''' </summary>
    Private Function ParseRemoveTransactionFromStashStep(ByVal sTokens() As String)
        Try
            Dim tList As New TransactionList
            Dim tObject As Transaction
            Dim tgList As New TransactionGroupList

            tList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
            If tList.Count < 1 Then
                LogSuccess(False, "Transaction does not exist.")
                Exit Function
            End If
            tObject = tList.Item(0)

            ' The group lookup serves only as a precondition: the step fails if the transaction's
            ' drawer has no active type-1 group, but the removal call below receives the
            ' transaction alone.
            tgList.DBFind2(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDAndActive, 1, tObject.CashDrawerID)

            If tgList.Count < 1 Then
                LogSuccess(False, "Can't find Transaction Group.")
                Exit Function
            End If
            Dim tgObj As TransactionGroup = tgList.Item(0)
            TransactionGroup.RemoveTransactionFromStash(tObject)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Moves a contact from the entity named by token 1 to the entity named by token 2 by rewriting
    ''' its EntityID and saving it.
    ''' </summary>
    Private Function ParseChangeContactEntityIDStep(ByVal sTokens() As String)
        Try
            Dim cList As New ContactList
            Dim cObject As Contact
            Dim fObject As New FinancialEntity
            Dim fObjectNew As New FinancialEntity

            fObject = FindEntity(sTokens(1), False)
            fObjectNew = FindEntity(sTokens(2), False)

            ' Only the first Unspecified contact of the old entity is moved. If FindEntity returns
            ' Nothing, reading EntityID raises a NullReferenceException, which the Catch logs as
            ' the failure.
            cList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, fObject.EntityID, Contact.ContactType.Unspecified)
            cObject = cList.Item(0)

            cObject.EntityID = fObjectNew.EntityID

            cObject.DBUpdate()

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Voids the transaction whose GUID reference is token 1 within its stash, passing token 2
    ''' through unchanged to TransactionGroup.VoidTransactionInStash.
    ''' </summary>
    Private Function ParseVoidTransactionInStashStep(ByVal sTokens() As String)
        Try
            Dim tList As New TransactionList
            Dim tObject As Transaction
            Dim tgList As New TransactionGroupList

            tList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
            If tList.Count < 1 Then
                LogSuccess(False, "Transaction does not exist.")
                Exit Function
            End If
            tObject = tList.Item(0)

            ' As in the remove step, an active type-1 group must exist for the transaction's
            ' drawer, yet the group found is not passed on.
            tgList.DBFind2(TransactionGroupList.DBFindEnum.ByTypeCashDrawerIDAndActive, 1, tObject.CashDrawerID)

            If tgList.Count < 1 Then
                LogSuccess(False, "Can't find Transaction Group.")
                Exit Function
            End If
            Dim tgObj As TransactionGroup = tgList.Item(0)
            TransactionGroup.VoidTransactionInStash(tObject, sTokens(2))

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Creates an inactive deduction rule. Token 1 is the reference, 2 the name, 3 and 4 the
    ''' required and overridable flags, 5 the income type, 6 the overage handling, 7 the fund, 8 the
    ''' rule type, 9 the amount, 10 the minimum, 11 and 12 the interval length and type, and 13 the
    ''' default comment.
    ''' </summary>
    Public Sub ParseCreateDeductionRuleStep(ByVal sTokens() As String)
        Try
            Dim drList As New DeductionRuleList

            ' Search by guid reference, fail if a rule with the reference exists.
            drList.DBFind1(True, DeductionRuleList.DBFind1Enum.ByGUIDReference, sTokens(1))
            ' Throwing inside the Try is the failure path for these steps; the Catch turns the
            ' message into the logged failure.
            If drList.Count > 0 Then
                Throw New Exception("A deduction with the specified reference already exists.")
            End If

            ' The fund is resolved before any field is set, so a missing fund creates nothing.
            Dim eObj As FinancialEntity = FindEntity(sTokens(7), False)
            If eObj Is Nothing Then
                Throw New Exception("Could not locate the selected fund.")
            End If

            Dim drObj As New DeductionRule

            drObj.Name = sTokens(2)
            drObj.GUIDReference = sTokens(1)
            drObj.IsActive = False ' new rules are inactive, and need to be activated.
            ' CBool and CInt convert the text tokens. CInt rounds halves to even, so "2.5" stores
            ' 2, and a non-numeric token throws and fails the step.
            drObj.IsRequired = CBool(sTokens(3))
            drObj.IsOverridable = CBool(sTokens(4))
            drObj.FundID = eObj.EntityID
            drObj.IncomeType = CInt(sTokens(5))
            drObj.OverageHandlingType = CInt(sTokens(6))
            drObj.DeductionRuleType = CInt(sTokens(8))
            drObj.DefaultComment = sTokens(13)

            drObj.RuleAmount = CInt(sTokens(9))
            drObj.RuleMinimum = CInt(sTokens(10))
            drObj.IntervalLength = CInt(sTokens(11))
            drObj.IntervalType = CInt(sTokens(12))
            ' An inactive rule carries priority -1, the same value the move step assigns when a
            ' rule is made inactive; it gets a real position only when moved to the active list.
            drObj.PriorityIndex = -1

            ' The new inactive rule is saved without being added to the shared active-rule cache.
            drObj.DBNew()


            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edits an existing rule using the same token layout as the create step; IsActive and
    ''' PriorityIndex keep their stored values.
    ''' </summary>
    Public Sub ParseEditDeductionRuleStep(ByVal sTokens() As String)
        Try
            Dim drList As New DeductionRuleList
            Dim drObj As DeductionRule

            ' Search by guid reference, fail if no rule with the reference exists.
            drList.DBFind1(True, DeductionRuleList.DBFind1Enum.ByGUIDReference, sTokens(1))
            If drList.Count = 0 Then
                Throw New Exception("Could not find deduction with reference " & sTokens(1))
            End If

            ' A rule of another facility, or a deleted rule, is rejected before anything is
            ' changed.
            If drList.Item(0).FacilityID <> Globals.GlobalSettings.CurrentFacility.FacilityID Then
                Throw New Exception("The rule for a different facility and can't be modified")
            End If

            If drList.Item(0).IsDeleted Then
                Throw New Exception("The rule is deleted and can't be modified")
            End If

            Dim eObj As FinancialEntity = FindEntity(sTokens(7), False)
            drObj = drList.Item(0)
            If eObj Is Nothing Then
                Throw New Exception("Could not locate the selected fund.")
            End If


            ' Fills the shared cache with the facility's active rules when it is empty, so the
            ' refresh after the update has a list to check.
            If _CurrentDeductionRules.Count <= 0 Then
                _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, Globals.GlobalSettings.CurrentFacility.FacilityID)
            End If

            ' Edit DR fields with new values.
            drObj.Name = sTokens(2)
            ' This reassigns the reference the rule was found by, so the value stays the same.
            drObj.GUIDReference = sTokens(1)
            drObj.IsRequired = CBool(sTokens(3))
            drObj.IsOverridable = CBool(sTokens(4))
            drObj.FundID = eObj.EntityID
            drObj.IncomeType = CInt(sTokens(5))
            drObj.OverageHandlingType = CInt(sTokens(6))
            drObj.DeductionRuleType = CInt(sTokens(8))
            drObj.DefaultComment = sTokens(13)

            drObj.RuleAmount = CInt(sTokens(9))
            drObj.RuleMinimum = CInt(sTokens(10))
            drObj.IntervalLength = CInt(sTokens(11))
            drObj.IntervalType = CInt(sTokens(12))

            ' The rule is saved before the cache refresh, so the reload below reads the edited
            ' row. A rule that is not in the cache leaves the cache untouched.
            drObj.DBUpdate()
            If Not IsNothing(_CurrentDeductionRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, drObj.DeductionRuleID)) Then
                _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, _CurrentDeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID))
            End If

            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks a stored rule against tokens laid out differently from create. Token 2 is the name, 3
    ''' to 6 the active, required, overridable and deleted flags, 7 and 8 the income and overage
    ''' types, 9 the fund, 10 the rule type, 11 the amount, 12 the minimum, 13 and 14 the interval
    ''' length and type, 15 the comment and 16 the priority.
    ''' </summary>
    Public Sub ParseVerifyDeductionRuleStep(ByVal sTokens() As String)
        Try
            Dim drList As New DeductionRuleList

            ' Search for deduction rule by reference
            drList.DBFind1(True, DeductionRuleList.DBFind1Enum.ByGUIDReference, sTokens(1))
            If drList.Count <= 0 Then
                Throw New Exception("Deduction does not exist.")
            End If

            ' The rule is read fresh from the database, not from the shared cache, so the check
            ' covers what was actually saved.
            Dim drObj As DeductionRule = drList.Item(0)
            Dim eObj As FinancialEntity = FindEntity(sTokens(9), False)

            ' The facility is checked first and then each field in order; the first mismatch
            ' throws, and the remaining fields go unchecked.
            If drObj.FacilityID <> Globals.GlobalSettings.CurrentFacility.FacilityID Then
                Throw New Exception("Deduction is invalid for your facility.")
            End If

            If drObj.Name <> sTokens(2) Then
                Throw New Exception("Name doesn't match.")
            End If

            If drObj.IsActive <> CBool(sTokens(3)) Then
                Throw New Exception("IsActive doesn't match.")
            End If

            If drObj.IsRequired <> CBool(sTokens(4)) Then
                Throw New Exception("IsRequired doesn't match.")
            End If

            If drObj.IsOverridable <> CBool(sTokens(5)) Then
                Throw New Exception("IsOverridable doesn't match.")
            End If

            ' Failure messages use their own labels: IsDeleted reports IsRuleDeleted,
            ' CalculateType reports IncomeType, and OverageType reports OverageHandlingType.
            If drObj.IsRuleDeleted <> CBool(sTokens(6)) Then
                Throw New Exception("IsDeleted doesn't match.")
            End If

            If drObj.IncomeType <> CInt(sTokens(7)) Then
                Throw New Exception("CalculateType doesn't match.")
            End If

            If drObj.OverageHandlingType <> CInt(sTokens(8)) Then
                Throw New Exception("OverageType doesn't match.")
            End If

            ' A fund name that resolves to no entity fails here rather than raising on EntityID,
            ' because OrElse stops before the second test.
            If (eObj Is Nothing) OrElse (drObj.FundID <> eObj.EntityID) Then
                Throw New Exception("Fund doesn't match.")
            End If

            If drObj.DeductionRuleType <> CInt(sTokens(10)) Then
                Throw New Exception("RuleType doesn't match.")
            End If

            If drObj.RuleAmount <> CInt(sTokens(11)) Then
                Throw New Exception("RuleAmount doesn't match.")
            End If

            If drObj.RuleMinimum <> CInt(sTokens(12)) Then
                Throw New Exception("RuleMinimum doesn't match.")
            End If

            If drObj.IntervalLength <> CInt(sTokens(13)) Then
                Throw New Exception("IntervalLength doesn't match.")
            End If

            If drObj.IntervalType <> CInt(sTokens(14)) Then
                Throw New Exception("IntervalType doesn't match.")
            End If

            If drObj.DefaultComment <> sTokens(15) Then
                Throw New Exception("DefaultComment doesn't match.")
            End If

            ' The create and move-to-inactive steps store -1 here, while moving a rule to the
            ' active list stores the size of the cached active list.
            If drObj.PriorityIndex <> CInt(sTokens(16)) Then
                Throw New Exception("PriorityIndex doesn't match.")
            End If

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves a rule between the lists named by token 2, compared case-insensitively, after the same
    ''' existence, facility and deletion checks as the edit step.
    ''' </summary>
    Public Sub ParseMoveDeductionRuleStep(ByVal sTokens() As String)
        Try
            Dim drListDatabase As New DeductionRuleList

            ' Search by guid reference, fail if no rule with the reference exists.
            drListDatabase.DBFind1(True, DeductionRuleList.DBFind1Enum.ByGUIDReference, sTokens(1))
            If drListDatabase.Count = 0 Then
                Throw New Exception("Could not find deduction with reference " & sTokens(1))
            End If

            If drListDatabase.Item(0).FacilityID <> Globals.GlobalSettings.CurrentFacility.FacilityID Then
                Throw New Exception("The rule for a different facility and can't be modified")
            End If

            If drListDatabase.Item(0).IsDeleted Then
                Throw New Exception("The rule is deleted and can't be modified")
            End If

            Dim drObj As DeductionRule = drListDatabase.Item(0)

            ' The cache is loaded first so the ACTIVE branch can derive the new priority from the
            ' current list.
            If _CurrentDeductionRules.Count <= 0 Then
                _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, Globals.GlobalSettings.CurrentFacility.FacilityID)
            End If

            Select Case sTokens(2).ToUpper
                Case "ACTIVE"
                    If drObj.IsActive Then
                        Throw New Exception("The rule is already active and can't be moved.")
                    End If

                    drObj.IsActive = True
                    ' The rule goes to the end of the list: with 3 rules cached, it receives
                    ' PriorityIndex 3.
                    drObj.PriorityIndex = _CurrentDeductionRules.Count

                    ' The rule is saved before the cache reload, so the reload reads the new
                    ' IsActive and PriorityIndex; the ID list passes this rule's ID as the third
                    ' BuildList argument.
                    drObj.DBUpdate()
                    _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, _CurrentDeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, Nothing, drObj.DeductionRuleID))

                Case "INACTIVE"
                    If Not drObj.IsActive Then
                        Throw New Exception("The rule is already inactive and can't be moved.")
                    End If

                    drObj.IsActive = False
                    ' -1 gives the rule no place in the active order and matches what the create
                    ' step stores.
                    drObj.PriorityIndex = -1

                    drObj.DBUpdate()
                    ' Here the rule's ID goes in the second BuildList argument, the form the
                    ' delete and remove steps also use.
                    _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, _CurrentDeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, drObj.DeductionRuleID))

                Case Else
                    ' Any other list name fails the step with nothing saved.
                    Throw New Exception("Invalid list name")
            End Select


            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks a rule deleted through DeleteRule and saves it, refusing a rule of another facility
    ''' and a rule that is already deleted.
    ''' </summary>
    Public Sub ParseDeleteDeductionRuleStep(ByVal sTokens() As String)
        Try
            Dim drList As New DeductionRuleList
            Dim drObj As DeductionRule

            ' Search by guid reference, fail if no rule with the reference exists.
            drList.DBFind1(True, DeductionRuleList.DBFind1Enum.ByGUIDReference, sTokens(1))
            If drList.Count = 0 Then
                Throw New Exception("Could not find deduction with reference " & sTokens(1))
            End If

            If drList.Item(0).FacilityID <> Globals.GlobalSettings.CurrentFacility.FacilityID Then
                Throw New Exception("The rule for a different facility and can't be modified")
            End If

            If drList.Item(0).IsDeleted Then
                Throw New Exception("The rule is already deleted and can't be modified")
            End If

            drObj = drList.Item(0)
            drObj.DeleteRule()

            drObj.DBUpdate()

            ' The cache is reloaded only if the deleted rule is in it, with the rule's ID in the
            ' second BuildList argument as in the move-to-inactive branch.
            If Not IsNothing(_CurrentDeductionRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, drObj.DeductionRuleID)) Then
                _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, _CurrentDeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, drObj.DeductionRuleID))
            End If

            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the shared active-rule cache only. No rule is saved, so the stored rule keeps its
    ''' state and only steps that use the cache see it removed.
    ''' </summary>
    Public Sub ParseRemoveDeductionRuleStep(ByVal sTokens() As String)
        Try
            If _CurrentDeductionRules.Count <= 0 Then
                _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, Globals.GlobalSettings.CurrentFacility.FacilityID)
            End If

            ' The rule must be present in the cache, found by GUID reference; being in the
            ' database is not enough.
            Dim drObj As DeductionRule = _CurrentDeductionRules.Find(DeductionRuleList.FindEnum.ByGUIDReference, sTokens(1))
            If drObj Is Nothing Then
                Throw New Exception("Could not locate rule " & sTokens(1) & " in the active rules list.")
            End If

            ' A required rule can not be dropped from the list.
            If drObj.IsRequired Then
                Throw New Exception("This rule is required, it can not be removed.")
            End If

            ' Reloads the cache from the database using an ID list built from the cache, with this
            ' rule's ID in the second argument.
            _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, _CurrentDeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID, drObj.DeductionRuleID))

            LogSuccess(True, "")

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies an override for the current run. Token 1 is the reference, and tokens 2 to 6 give
    ''' the rule type, amount, minimum, interval length and interval type. These go into the
    ''' in-memory rule handed to OverrideRulePriority, and no DBUpdate is called here.
    ''' </summary>
    Public Sub ParseOverrideDeductionRuleStep(ByVal sTokens() As String)
        Dim drListOriginal As New DeductionRuleList
        ' This lookup runs before the Try, so an exception from it is not logged by this method
        ' and reaches the caller.
        drListOriginal.DBFind1(True, DeductionRuleList.DBFind1Enum.ByGUIDReference, sTokens(1))
        Try

            ' Search by guid reference, fail if no rule with the reference exists.
            If drListOriginal.Count = 0 Then
                Throw New Exception("Could not find rule for reference " & sTokens(1))
            End If
            If drListOriginal.Item(0).FacilityID <> Globals.GlobalSettings.CurrentFacility.FacilityID Then
                Throw New Exception("The original rule is for a different facility and can not be modified.")
            End If

            ' The check that follows lets through only a rule that is not deleted, active and
            ' overridable. An active, undeleted rule with IsOverridable False makes the second
            ' clause True and throws; a deleted or inactive rule makes the first clause True.
            Dim drObjOriginal As DeductionRule = drListOriginal.Item(0)

            'Throw an exception if the parent rule is not active, deleted or not overridable
            If Not (Not drObjOriginal.IsDeleted AndAlso drObjOriginal.IsActive) OrElse (drObjOriginal.IsActive AndAlso Not drObjOriginal.IsOverridable) Then
                Throw New Exception("Rule " & sTokens(1) & " can not be overridden.")
            End If

            ' These values change only the object read above, which OverrideRulePriority then
            ' receives with them.
            drObjOriginal.DeductionRuleType = CInt(sTokens(2))
            drObjOriginal.RuleAmount = CInt(sTokens(3))
            drObjOriginal.RuleMinimum = CInt(sTokens(4))
            drObjOriginal.IntervalLength = CInt(sTokens(5))
            drObjOriginal.IntervalType = CInt(sTokens(6))

            Dim drListSelect As New DeductionRuleList
            ' Always sync with the current active rules from the first step in the test to preserve
            ' UI operation
            If _CurrentDeductionRules.Count > 0 Then
                ' Copies the current rows of the cache's dataset into a separate list, so the ID
                ' list is built from that copy rather than from the list being reloaded.
                _CurrentDeductionRules.CopyInto(drListSelect.BaseDataset, "", DataViewRowState.CurrentRows)
            Else
                ' With an empty cache, the facility's active rules come from the database instead.
                drListSelect.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, Globals.GlobalSettings.CurrentFacility.FacilityID)
            End If

            ' Always synchronize the current list and forced to get the rule's actual current index
            _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.ByDeductionRuleIDList, drListSelect.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID))
            ' This is the basic test for the function, if the desired rule can be overrriden then bump up its priority
            ' to get it as close as possible to the top of the list. If it's not overridable, then nothing should happen
            ' to the rule list
            _CurrentDeductionRules.OverrideRulePriority(drObjOriginal)

            ' Reached only when OverrideRulePriority returns without throwing.
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

End Class
