' Test-script step handlers drive the library through work release pay, employers, payroll, job
' grades, bond fees, restriction funds, kiosk deposits, auto-posting and debt collection. Each
' handler takes one tokenized script line, reads its arguments from index 1 onward, and resolves
' names or IDs through FindEntity, FindRestriction, FindJob or transaction reference lookups. It
' then calls the library and reports through LogSuccess, usually catching exceptions so they
' become failed results. Some steps depend on state left by earlier ones: fund IDs stored in
' Globals.GlobalSettings.UserOptions, work signout references kept in _WorkSignoutReferences, and
' the _CurrentDeductionRules, _CurrentInventory and _CustomerInvoiceDetails fields.
Imports libLockdown.DebitCards
Imports System.Web
Imports libLockdown.YourCardLib

Partial Public Class UnitTest
  Implements IDisposable

  ''' <summary>
  ''' Stores the RestrictionID of the restriction named in token 2 under the registry setting named
  ''' in token 1, scoped to the current site, station and user. A failed lookup or save ends up in
  ''' the catch and is logged as a failed result.
  ''' </summary>
  Private Sub ParseRestrictionSettingStep(sTokens As String())
    Try
      Dim oRestriction As Restriction = FindRestriction(sTokens(2))
      Globals.GlobalSettings.Registry.SaveSettingDB(sTokens(1), oRestriction.RestrictionID, Globals.GlobalSettings.Site.SiteID,
                                                    Globals.GlobalSettings.Station.StationID,
                                                    Globals.GlobalSettings.CurrentUser.UserID, True, True,
                                                    Globals.GlobalSettings.Database)
      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Same as the restriction setting step, but the stored value is the EntityID of the entity named
  ''' in token 2.
  ''' </summary>
  Private Sub ParseEntitySettingStep(sTokens As String())
    Try
      Dim oEntity As FinancialEntity = FindEntity(sTokens(2))
      Globals.GlobalSettings.Registry.SaveSettingDB(sTokens(1), oEntity.EntityID, Globals.GlobalSettings.Site.SiteID,
                                                    Globals.GlobalSettings.Station.StationID,
                                                    Globals.GlobalSettings.CurrentUser.UserID, True, True,
                                                    Globals.GlobalSettings.Database)
      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 resident, 2 and 3 passed straight to Payment, 4 not-paid flag, 5 amount, 6 hourly
  ''' rate, 7 hours, 8 description, 9 employer name, 10 rate. Money tokens are scaled by 100 through
  ''' implicit string conversion, so "12.50" becomes 1250.
  ''' </summary>
  Private Sub ParseWorkReleasePaymentStep(stokens() As String)
    Try
      Dim oEmployerList As FinancialEntityList
      Dim oResidentEntity As FinancialEntity
      Dim oHourlyRate As Integer
      Dim oHours As Integer
      Dim oDescription As String
      Dim oNotPaid As Boolean
      Dim oWages As WorkSignoutsList
      Dim oRate As Decimal

      oResidentEntity = FindEntity(stokens(1), True)
      If oResidentEntity Is Nothing Then
        LogSuccess(False, "Could not find resident with ID " & stokens(1))
        Exit Sub
      End If

      oWages = New WorkSignoutsList
      ' Payment works on this list of the resident's unpaid signouts.
      oWages.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityIDUnpaid, oResidentEntity.EntityID)

      oEmployerList = New FinancialEntityList()
      oEmployerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Employer)
      oRate = 0

      ' Token 10 is read only in these two modes, so lines for the plain mode may stop before it.
      If Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled OrElse
         Globals.GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then
        oRate = stokens(10)
      End If

      ' Simple paychecks pay one named employer: the list is reloaded by that employer's EntityID.
      ' An unknown name leaves oEmployer as Nothing, and the property access throws into the
      ' catch.
      If Globals.GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled Then
        Dim oEmployer As FinancialEntity = oEmployerList.Find(FinancialEntityList.FindEnum.ByName, stokens(9))
        oEmployerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, oEmployer.EntityID)
      End If

      oDescription = stokens(8)
      ' An hourly rate of "8.25" becomes 825 here.
      oHourlyRate = stokens(6) * 100
      oHours = stokens(7)
      oNotPaid = stokens(4)

      ' With deductions on, tokens 7 and 4 are overridden: hours become 0 and not-paid becomes
      ' False. Rules for the current facility are loaded only when the cached list is empty, then
      ' processed and ordered by PriorityIndex ascending before Payment sees them.
      If Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
        oHours = 0
        oNotPaid = False
        If _CurrentDeductionRules.Count <= 0 Then
          _CurrentDeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive,
                                         Globals.GlobalSettings.CurrentFacility.FacilityID)
        End If
        _CurrentDeductionRules.ProcessDeductionRules()
        _CurrentDeductionRules.ActivateFilter(, "PriorityIndex ASC")
      Else
        ' Without deductions the shared rule list is emptied, so Payment receives no rules.
        _CurrentDeductionRules.Clear()
      End If

      oWages.Payment(oEmployerList, oResidentEntity, stokens(3), stokens(2), Nothing, oNotPaid, stokens(5) * 100,
                     oHourlyRate,
                     oDescription, oHours, _CurrentDeductionRules, Globals.GlobalSettings.UserOptions.WorkReleasePayDebtDefault,
                     oRate)

      ' Both the rules and their override hash are cleared after every payment, so the next
      ' deduction payment reloads the rules from the database.
      _CurrentDeductionRules.Clear()
      _CurrentDeductionRules.OverrideRuleHash.Clear()
      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 resident, 2 employer name, 3 date in, 4 date out, 5 a script reference. The
  ''' reference lets a later line with the same token 5 update the signout created earlier rather
  ''' than add another.
  ''' </summary>
  Private Sub ParseWorkSignoutStep(sTokens As String())
    Try
      Dim oEmployerList As FinancialEntityList
      Dim oEmployer As FinancialEntity
      Dim oResident As FinancialEntity
      Dim oWages As WorkSignoutsList
      Dim oWage As WorkSignouts

      oEmployerList = New FinancialEntityList()
      ' Employers are matched by name only within the Employer entity group.
      oEmployerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Employer)
      oEmployer = oEmployerList.Find(FinancialEntityList.FindEnum.ByName, sTokens(2))
      oResident = FindEntity(sTokens(1), True)
      If oEmployer Is Nothing Then
        LogSuccess(False, "Could not find employer with name " & sTokens(2))
        Exit Sub
      End If
      If oResident Is Nothing Then
        LogSuccess(False, "Could not find resident with ID " & sTokens(1))
        Exit Sub
      End If

      oWages = New WorkSignoutsList

      ' A reference seen before maps to a stored WorkSignoutID, and that record is reloaded.
      ' Otherwise a new signout is created.
      If _WorkSignoutReferences.Contains(sTokens(5)) Then
        oWages.DBFind(True, WorkSignoutsList.DBFindEnum.ByWorkSignoutID, _WorkSignoutReferences(sTokens(5)))
        oWage = oWages(0)
      Else
        oWage = oWages.NewWorkSignouts
      End If

      If oWage Is Nothing Then
        LogSuccess(False, "Could not find Signout with reference " & sTokens(5))
        Exit Sub
      End If

      oWage.EntityID = oResident.EntityID
      oWage.EmployerEntityID = oEmployer.EntityID
      oWage.DateIn = sTokens(3)
      oWage.DateOut = sTokens(4)
      oWage.UserID = Globals.GlobalSettings.CurrentUser.UserID

      ' IsNew is captured before DBUpdate so that only signouts created by this step get a
      ' reference. The ID stored for the reference is read after the save.
      Dim oblnIsnew As Boolean
      oblnIsnew = False
      If oWage.IsNew Then
        oblnIsnew = True
      End If

      oWage.DBUpdate()

      If oblnIsnew Then
        _WorkSignoutReferences.Add(sTokens(5), oWage.WorkSignoutID)
      End If

      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 employer name, 2 commission percent, 3 per diem rate scaled by 100. An existing
  ''' employer of that name is updated through its first customer detail row; otherwise a new entity
  ''' and detail are created.
  ''' </summary>
  Private Sub ParseEmployerStep(stokens() As String)
    Try
      Dim oEmployerDetail As CustomerDetail
      Dim oCustList As CustomerDetailList
      Dim oEmployer As FinancialEntity
      Dim oEmployerList As FinancialEntityList

      oEmployerList = New FinancialEntityList
      oCustList = New CustomerDetailList
      oEmployerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Employer)
      oEmployer = oEmployerList.Find(FinancialEntityList.FindEnum.ByName, stokens(1))

      If oEmployer Is Nothing Then
        oEmployer = oEmployerList.NewEntity
        oEmployerDetail = oCustList.NewCustomerDetail
      Else
        oCustList.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, oEmployer.EntityID)
        oEmployerDetail = oCustList(0)
      End If

      oEmployer.Name = stokens(1)
      oEmployer.EntityGroup = FinancialEntity.EntityGroupEnum.Employer
      oEmployerDetail.CommissionRatePercent = stokens(2)
      oEmployerDetail.PerDiemRate = stokens(3) * 100
      ' The deduction interval follows the global option: weekly when work release deductions are
      ' on, hourly otherwise.
      If Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
        oEmployerDetail.DeductionRuleIntervalType = IDeductionRule.IntervalTypeEnum.Week
      Else
        oEmployerDetail.DeductionRuleIntervalType = IDeductionRule.IntervalTypeEnum.Hour
      End If

      ' A new employer is opened first so it has an EntityID before its customer detail is linked
      ' and saved.
      If oEmployer.IsNew Then
        oEmployer.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "", , DateNow, DateNow)
        oEmployerDetail.EntityID = oEmployer.EntityID
      End If
      oEmployerDetail.DBUpdate()

      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Retired command: every use is recorded as a failed result with this message.
  ''' </summary>
  Private Sub ParseVerifyJobPayrollDetailStep(sTokens As String())
    Try
      Throw New Exception("This is no longer a valid command.")
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Pays job assignments that have no payments between the start date (token 1) and end date
  ''' (token 2), drawn against the resident worker fund. That fund's ID is set by
  ''' ParseOpenResidentWorkerFundStep. Token 3 is passed as the final date-related argument of
  ''' PayrollPayments.
  ''' </summary>
  Private Sub ParseWorkerPayStep(sTokens As String())
    Try
      Dim oPayee As FinancialEntityList
      oPayee = New FinancialEntityList
      oPayee.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.ResidentWorkerFundID)
      If oPayee.Count = 0 Then
        LogSuccess(False, "Resident Worker Fund not specified.")
      Else
        Dim oJobs As JobAssignmentsList
        Dim startDate As Date
        Dim endDate As Date
        Dim oWhereClause As String
        oJobs = New JobAssignmentsList
        startDate = sTokens(1)
        endDate = sTokens(2)
        oJobs.DBFind(True, JobAssignmentsList.DBFindEnum.AllByFacilityIDNoPaymentsInPeriod, 0,
                     Globals.GlobalSettings.CurrentFacility.FacilityID, startDate, endDate, oWhereClause)
        ' Under the fixed-month payroll method, default unpaid days are assigned before paying.
        If Globals.GlobalSettings.UserOptions.PayrollMethod = Transaction.PayrollType.ByJobAssignmentFixedMonth Then
          oJobs.AssignDefaultUnpaidDays(startDate, endDate)
        End If

        FinancialEntity.PayrollPayments(Transaction.PayrollType.ByJobAssignment, Nothing, oPayee(0), "PaYrOlL!!!",
                                        Globals.GlobalSettings.CashDrawer.BankAccountID, oJobs, startDate, endDate,
                                        DateNow, DateNow, sTokens(3), False)
      End If

      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Runs the ordinary open step first so the entity exists, then stores its EntityID as
  ''' ResidentWorkerFundID for later payroll steps.
  ''' </summary>
  Private Sub ParseOpenResidentWorkerFundStep(sTokens As String())
    ParseOpenStep(sTokens)

    Try
      Dim oFund As FinancialEntity
      Dim oSettings As Globals = Globals.GlobalSettings
      oFund = FindEntity(sTokens(1))
      oSettings.UserOptions.ResidentWorkerFundID = oFund.EntityID
      LogSuccess(True)
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  Private Sub ParseJobPayrollDetailStep(sTokens As String())
    Try
      Throw New Exception("This is no longer a valid command.")
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 job name, 2 grade level, 3 grade name, 4 auto-promote flag, 5 days until promotion,
  ''' 6 to 8 daily, monthly and hourly rates. Optional tokens are 9 overtime rate, 10 pay type and
  ''' 11 bonus rate. Rates are scaled by 100, so "15.5" becomes 1550.
  ''' </summary>
  Private Sub ParseCreateJobPayGradeStep(sTokens As String())
    Try
      Dim oGrade As New JobPayGrade

      oGrade.GradeLevel = CInt(sTokens(2))
      oGrade.Name = sTokens(3)
      oGrade.IsAutoPromote = CBool(sTokens(4))
      oGrade.DaysUntilPromotion = CInt(sTokens(5))
      oGrade.PayRateDaily = CDbl(sTokens(6)) * 100
      oGrade.PayRateMonthly = CDbl(sTokens(7)) * 100
      oGrade.PayRateHourly = CDbl(sTokens(8)) * 100
      If sTokens.Length > 9 Then oGrade.PayRateOvertimeHourly = CDbl(sTokens(9)) * 100
      If sTokens.Length > 10 Then oGrade.PayType = CInt(sTokens(10))
      If sTokens.Length > 11 Then oGrade.PayRateBonusHourly = sTokens(11) * 100

      Dim oJob As ResidentWorkerJob

      ' The grade is built before the job lookup, but it is saved only once a job is found and its
      ' ID assigned.
      oJob = FindJob(sTokens(1))
      If oJob Is Nothing Then
        LogSuccess(False, "Could not find job with name " & sTokens(1))
      Else
        oGrade.JobID = oJob.ResidentWorkerJobID

        oGrade.DBNew()
        LogSuccess(True)
      End If

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 name, 2 default days, optional 3 rent percent. New jobs are always created active.
  ''' </summary>
  Private Sub ParseCreateResidentJobStep(sTokens As String())
    Try
      Dim oJob As New ResidentWorkerJob

      oJob.Name = sTokens(1)
      oJob.IsActive = True
      oJob.DefaultDays = sTokens(2)
      If sTokens.Length > 3 Then oJob.RentPercent = CDec(sTokens(3))

      oJob.DBNew()

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 entity, 2 and optional 3 passed to ReopenEntity, optional 4 booking ID. The booking
  ''' ID is saved before the entity is reopened.
  ''' </summary>
  Private Sub ParseReopenStep(sTokens As String())
    Try
      Dim oEntity As FinancialEntity

      oEntity = FindEntity(sTokens(1))
      If oEntity Is Nothing Then Exit Sub

      If sTokens.Length > 4 Then
        oEntity.BookingID = sTokens(4)
        oEntity.DBUpdate()
      End If

      If sTokens.Length > 3 Then
        oEntity.ReopenEntity(sTokens(2), sTokens(3))
      Else
        oEntity.ReopenEntity(sTokens(2))
      End If

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Makes the resident in token 1 its own per diem customer by pointing PerDiemCustomerID at its
  ''' own EntityID.
  ''' </summary>
  Private Sub ParseCreateSelfPerDiemStep(sTokens As String())
    Try
      Dim oResident As FinancialEntity

      oResident = FindEntity(sTokens(1))
      If oResident Is Nothing Then Exit Sub

      oResident.PerDiemCustomerID = oResident.EntityID
      oResident.DBUpdate()

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Finds the bond by the GUID reference in token 1 and resets its fee to token 2 scaled by 100.
  ''' Only the first matching transaction is changed.
  ''' </summary>
  Private Sub ParseResetBondFeeStep(stokens() As String)
    Try
      Dim oTrans As TransactionList

      oTrans = New TransactionList()
      oTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, stokens(1))
      If oTrans.Count = 0 Then
        LogSuccess(False, "Could not find bond with reference " & stokens(1))
      Else
        oTrans(0).ResetBondFee(stokens(2) * 100)
        LogSuccess(True)
      End If
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Same as the bond fee reset, but for the second bond fee.
  ''' </summary>
  Private Sub ParseResetSecondBondFeeStep(stokens() As String)
    Try
      Dim oTrans As TransactionList

      oTrans = New TransactionList()
      oTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, stokens(1))
      If oTrans.Count = 0 Then
        LogSuccess(False, "Could not find bond with reference " & stokens(1))
      Else
        oTrans(0).ResetSecondBondFee(stokens(2) * 100)
        LogSuccess(True)
      End If
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 restriction name, 2 fund entity, 3 initial collect percent, 4 collect percent over
  ''' time, optional 5 payroll charge percent. The record is saved only if the restriction is found.
  ''' </summary>
  Private Sub ParseRestrictionFundStep(stokens() As String)
    Try
      Dim oList As New RestrictionFundList
      Dim oEntity As RestrictionFund = oList.NewRestrictionFund
      Dim oRestrictionList As New RestrictionList
      oRestrictionList.dbfind(RestrictionList.DBFindEnum.ByName, stokens(1))
      Dim oRestriction As Restriction
      If oRestrictionList.Count > 0 Then
        oRestriction = oRestrictionList(0)
        oEntity.RestrictionID = oRestriction.RestrictionID
      Else
        LogSuccess(False, "Cannot find restriction.")
        Exit Sub

      End If

      oEntity.CollectPercentInitial = stokens(3)
      oEntity.CollectPercentOverTime = stokens(4)
      ' An unknown fund entity makes this property access throw, and the catch logs the failure.
      oEntity.FundID = FindEntity(stokens(2)).EntityID
      If stokens.Length > 5 Then
        oEntity.PayrollChargePercent = stokens(5)
      End If
      oEntity.DBNew()

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try


  End Sub

  ''' <summary>
  ''' Runs the library's kiosk transaction processing in one call. The tokens are not read.
  ''' </summary>
  Private Sub ParseProcessKioskTransactionsStep(sTokens As String())
    Try
      Call KioskTransaction.ProcessKioskTransactions()

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Optional token 1 is a trimmed invoice comment. Posting needs the default sale entity, and
  ''' invoices are issued from and for that entity.
  ''' </summary>
  Private Sub ParseAutoPostOrdersStep(sTokens As String())
    Try
      Dim oCurrentOrders As RestrictionList = New RestrictionList
      Dim oRestriction As Restriction
      Dim oFinEnt As FinancialEntity
      Dim oFinEntList As FinancialEntityList = New FinancialEntityList
      Dim strComment As String = ""

      Dim blnHasComment As Boolean = sTokens.Length > 1
      If blnHasComment Then
        strComment = sTokens(1).Trim
      End If

      oFinEntList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)

      Dim blnHasFinEntity As Boolean = oFinEntList.Count > 0
      If blnHasFinEntity Then
        oFinEnt = CType(oFinEntList.Item(0), FinancialEntity)

        'get all unposted preorders
        oCurrentOrders.dbfind(RestrictionList.DBFindEnum.AllPostingRestrictions)

        ' The list is filtered in place to the orders that are due for posting.
        Call oCurrentOrders.OrdersToBePosted(oCurrentOrders, False, True)

        If oCurrentOrders IsNot Nothing AndAlso oCurrentOrders.Count > 0 Then
          Dim oBankAcctList As BankAccountList = New BankAccountList
          oBankAcctList.DBFind(BankAccountList.DBFindEnum.WithUnpostedPreorders)
          ' Each order is invoiced once per bank account returned for unposted preorders. With 2
          ' accounts and 3 orders, this makes 6 Invoice calls.
          For Each ba As BankAccount In oBankAcctList
            For Each oRestriction In oCurrentOrders
              oFinEnt.Invoice(Globals.GlobalSettings.Database, "Autopost Testing", False, DateNow, DateNow, strComment, False, False,
                          oFinEnt.EntityID, True, oRestriction, Nothing, 0, ba.BankAccountID)
            Next
          Next

          LogSuccess(True)
        Else
          LogSuccess(False, "No restrictions to be posted.")
        End If
      Else
        LogSuccess(False, "Couldn't find sale entity.")
      End If

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Unlike most steps, this has no try block and no LogSuccess call, so exceptions reach the
  ''' caller. The tokens are unused.
  ''' </summary>
  Private Sub AutoPostCredits(sTokens As String())
    Call AutoCreditPosting.AutoPostCredits(Globals.GlobalSettings.CurrentUser.DisplayName)
  End Sub

  ''' <summary>
  ''' Tokens: 1 receipt, 2 type, 3 amount, 4 fee, 5 to 11 credit and denomination quantities, 12
  ''' date posted, 13 comment, 15 entity, 16 gift card, 17 kiosk code, 18 posted flag, 19 complete
  ''' flag, 20 other fee, 21 GUID, 22 phone provider. Index 22 is read unconditionally, so a line
  ''' needs at least 23 tokens.
  ''' </summary>
  Private Sub ParseKioskTransactionStep(sTokens As String())
    Try
      Dim oTrans As KioskTransaction = New KioskTransaction

      With oTrans
        .ReceiptNumber = sTokens(1)
        .Type = sTokens(2)
        .Amount = sTokens(3)
        .FeeAmount = sTokens(4)
        .QtyCredit = sTokens(5)
        .Qty1 = sTokens(6)
        .Qty5 = sTokens(7)
        .Qty10 = sTokens(8)
        .Qty20 = sTokens(9)
        .Qty50 = sTokens(10)
        .Qty100 = sTokens(11)
        .DatePosted = sTokens(12)
        .Comment = sTokens(13)
        .GiftCardNumber = sTokens(16)
        .KioskCode = sTokens(17)
        .IsPosted = sTokens(18)
        .IsComplete = sTokens(19)
        .PhoneProviderID = sTokens(22)
        .EntityID = FindEntity(sTokens(15)).EntityID
        If sTokens.Length > 20 Then .OtherFee = sTokens(20)
        If sTokens.Length > 21 Then .GUID = sTokens(21)
        ' The depositor phone is fixed here, not read from the tokens.
        .DepositorPhone = "555-555-5555"


        .DBNew()

      End With

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Tokens: 1 expected BondStatus as a number, 2 the bond's GUID reference. Only the first detail
  ''' row of the first matching transaction is compared.
  ''' </summary>
  Private Sub ParseBondStatusVerifyStep(stokens() As String)
    Try
      Dim oTrans As TransactionList

      oTrans = New TransactionList
      oTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, stokens(2))
      If oTrans.Count = 0 Then
        LogSuccess(False, "Could not find bond with reference " & stokens(2))
      Else
        Dim oDetails As New TransactionDetailList

        oDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, oTrans(0).TransactionID)
        If oDetails.Count = 0 Then
          LogSuccess(False, "Could not find detail for bond with reference " & stokens(2))

        Else
          If oDetails(0).BondStatus <> stokens(1) Then
            ' The mismatch message names both values through the BondStatuses enum, in the form
            ' "Status was <actual> not <expected>".
            LogSuccess(False,
                       "Status was " &
                       System.Enum.GetName(GetType(TransactionDetail.BondStatuses),
                                           oDetails(0).BondStatus) & " not " &
                                           System.Enum.GetName(GetType(TransactionDetail.BondStatuses),
                                                               CInt(stokens(1))))
          Else
            LogSuccess(True)
          End If
        End If
      End If
    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Finds the invoice by its plain reference in token 1 and finalizes it with the shared
  ''' _CurrentInventory and _CustomerInvoiceDetails. There is no try block and no success log, so
  ''' exceptions reach the caller.
  ''' </summary>
  Private Sub ParseCustomerInvoiceFinalizeStep(stokens() As String)
    Dim oTrans As New TransactionList
    oTrans.DBFind(True, TransactionList.DBFindEnum.TransactionByReference, stokens(1))
    If oTrans.Count < 1 Then
      LogSuccess(False, "Could not find invoice transaction with reference " & stokens(1))
    Else
      Dim oTran As Transaction = oTrans.Item(0)
      Dim oTranID As Long = oTran.TransactionID
      FinancialEntity.FinalizeCustomerOrder(oTranID, _CurrentInventory, oTran.CommentOrig,
                                                    oTran.Reference, oTran.DatePosted, "", _CustomerInvoiceDetails)
    End If
  End Sub

  ''' <summary>
  ''' Moves the bill with GUID reference token 1 into the debt collection fund set by
  ''' ParseSetDebtCollectionFundStep. Tokens 2 to 4 are forwarded to DebtTransfer unchanged.
  ''' </summary>
  Private Sub ParseDebtTransferStep(sTokens As String())
    Try
      Dim oTransList As TransactionList
      Dim oNewTrans As Transaction
      Dim oFundList As FinancialEntityList
      Dim oDebtFund As FinancialEntity

      oFundList = New FinancialEntityList
      oFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID,
                       Globals.GlobalSettings.UserOptions.DebtCollectionFundID)
      If oFundList.Count = 0 Then
        LogSuccess(False, "Could not find debt collection fund")
        Exit Sub
      End If
      oDebtFund = oFundList(0)

      oTransList = New TransactionList
      oTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
      If oTransList.Count = 0 Then
        LogSuccess(False, "Could not find bill with reference " & sTokens(1))
        Exit Sub
      End If
      oNewTrans = oTransList(0)

      ' The found transaction is both the object called and the transaction argument.
      oNewTrans.DebtTransfer(Nothing, oNewTrans, oDebtFund, "", sTokens(2), sTokens(3), sTokens(4))

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Stores the EntityID from token 1 as DebtCollectionFundID, which later debt transfer steps
  ''' require.
  ''' </summary>
  Private Sub ParseSetDebtCollectionFundStep(sTokens As String())
    Try
      Dim oEntity As FinancialEntity

      oEntity = FindEntity(sTokens(1))
      If oEntity Is Nothing Then
        LogSuccess(False, "Could not find entity with ID " & sTokens(1))
        Exit Sub
      End If

      Globals.GlobalSettings.UserOptions.DebtCollectionFundID = oEntity.EntityID

      LogSuccess(True)

    Catch ex As Exception
      LogSuccess(False, ex.Message)
    End Try
  End Sub

End Class
