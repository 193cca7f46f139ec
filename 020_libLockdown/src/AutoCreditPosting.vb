' Posts pending credits automatically, once per day, when the site is set to full automatic
' posting. AutoPostCredits reads shared state from GlobalSettings. The user options decide whether
' ordering is blocked, which day and time to post, and when the last run happened. The current
' user's access flags decide whether this caller may post and which entity query runs. After
' posting it records the run time in AutoCreditPostingLastRun, which is what stops later calls on
' the same day from posting again. Exceptions are caught and logged rather than passed to the
' caller.
Imports clDatabase

Public Class AutoCreditPosting
    Public Shared Sub AutoPostCredits(ByVal _User As String)
        Dim Log As New LogWrapper("AutoPostCredits")

        Try
            Log.Info(String.Format("AutoCreditPost START for {0} Posting Time Is {1}", _User, GlobalSettings.UserOptions.AutoCreditPostingTime))

            ' While ordering is blocked nothing is posted and LastRun is left alone, so a later
            ' call on the same day can still post.
            If (GlobalSettings.UserOptions.BlockOrdering = True) Then

                Log.Info("Block Ordering Is enabled, Wait for next timer tick And try again.")

            Else

                If GlobalSettings.UserOptions.AutoCreditPostingSetting = UserOptions.AutoCreditPosting.FullAuto Then


                    ' this lets the server only post credits, dont let the server run exports, imports, batch export outs etc
                    If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteCreditPost) OrElse GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OffsiteCreditPost) Then
                        Dim _PreorderList As PreorderList
                        Dim _FundList As FinancialEntityList
                        Dim _CommFund As FinancialEntity
                        Dim _GotCommFunds As Boolean
                        Dim _AutoPostTime As DateTime

                        Log.Info(String.Format("AutoCreditPost {0} Is allowed to post credits", _User))

                        _GotCommFunds = False

                        _PreorderList = New PreorderList()
                        _FundList = New FinancialEntityList

                        _FundList = GlobalSettings.SiteFunds
                        ' The commissary fund is the site fund whose ID matches
                        ' DefaultSaleEntityID. If none matches, the Exception thrown below is
                        ' caught by the outer handler and only logged.
                        _CommFund = _FundList.Find(GlobalSettings.UserOptions.DefaultSaleEntityID)

                        If _CommFund IsNot Nothing Then

                            _GotCommFunds = True

                            If (GlobalSettings.UserOptions.IsAutoCreditDayToday(GlobalSettings.UserOptions.AutoCreditPostingDayOfWeek)) Then

                                ' Only the dates are compared, so there is one post per calendar
                                ' day no matter what time the previous run happened.
                                If (DateToday() = GlobalSettings.UserOptions.AutoCreditPostingLastRun.Date) Then
                                    Log.Debug("Credits have already been run for today.")
                                    Log.Debug(String.Format("Credits already posted for {0}", _User))
                                Else

                                    ' Builds today's post time from the setting's hour and minute.
                                    ' A setting of 14:30 becomes 14:30 on today's date. Seconds are
                                    ' dropped.
                                    _AutoPostTime = DateToday().Date.AddHours(GlobalSettings.UserOptions.AutoCreditPostingTime.Hour).AddMinutes(GlobalSettings.UserOptions.AutoCreditPostingTime.Minute)

                                    ' Before the configured time nothing happens and LastRun stays
                                    ' unchanged, so a call later the same day, after that time,
                                    ' still posts.
                                    If DateNow() >= _AutoPostTime Then
                                        Log.Debug("Credits have not been run for today, continuing on.")
                                        Log.Debug(String.Format("Credits NOT already posted for {0}", _User))

                                        Dim _EntityLists As New FinancialEntityList
                                        Dim _EntityFilterRestrictions As New RestrictionList
                                        Dim _EntityRestrictionRules As RestrictionRuleList

                                        ' A non-admin user with a nonzero primary resident
                                        ' restriction gets that restriction and the primary list
                                        ' rules as filters. Otherwise the restriction list stays
                                        ' empty, the rules stay Nothing, and the query below is
                                        ' unrestricted.
                                        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) AndAlso GlobalSettings.UserOptions.PrimaryResidentRestriction <> 0 Then
                                            _EntityFilterRestrictions.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction)
                                            _EntityRestrictionRules = GlobalSettings.PrimaryListRules
                                        End If

                                        ' At a multi-facility site, non-admins query by the sale
                                        ' and indigent sale entity IDs instead. That query takes
                                        ' no restriction filters.
                                        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) AndAlso GlobalSettings.Facilities.Count > 1 Then 'get all entities in facilities user can access
                                            _EntityLists.DBFind(True, FinancialEntityList.DBFindEnum.WithPendingCreditForSaleEntitiesNoVend, GlobalSettings.UserOptions.DefaultSaleEntityID, GlobalSettings.UserOptions.IndigentSalesEntityID, False)
                                        Else
                                            _EntityLists.DBFind(True, FinancialEntityList.DBFindEnum.WithPendingCreditsNoVend, 0, Nothing, Nothing, False, _EntityFilterRestrictions, _EntityRestrictionRules, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                                        End If

                                        ' InvoiceAllOrders runs only when at least one entity with
                                        ' pending credits was found. It is given the current time
                                        ' for both of its date arguments.
                                        If _EntityLists IsNot Nothing AndAlso _EntityLists.Count > 0 Then
                                            Dim _MailErrors As Boolean
                                            Dim _MailOK As Boolean

                                            _MailErrors = False
                                            _MailOK = False

                                            FinancialEntity.InvoiceAllOrders(GlobalSettings.Database, "", True, DateTime.Now, DateTime.Now, True, True, True, _MailErrors, _MailOK, Nothing, Nothing)
                                        End If

                                        ' LastRun is set even when no entities were found, so the
                                        ' day still counts as done. If InvoiceAllOrders throws,
                                        ' this line is skipped and a later call the same day tries
                                        ' again.
                                        GlobalSettings.UserOptions.AutoCreditPostingLastRun = DateNow()
                                    End If
                                End If
                            End If
                        Else
                            Throw New Exception("Commissary fund is not set!")
                        End If
                    Else
                        Log.Info(String.Format("User {0} at facility {1} is NOT allowed to post credits", GlobalSettings.CurrentUser.UserName, GlobalSettings.CurrentFacility.Name))
                    End If


                Else
                    Log.Info("AutoCreditPost is not enabled.")
                End If
            End If

            Log.Info(String.Format("AutoCreditPost End for {0} Date is {1}", _User, GlobalSettings.UserOptions.AutoCreditPostingTime))

        Catch ex As Exception
            ' Errors end here and are logged, including the missing commissary fund. The
            ' end-of-run log line above is not written for them.
            Log.Error("AutoCreditPost Error", ex)
        End Try
    End Sub
End Class
