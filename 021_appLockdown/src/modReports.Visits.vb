' Builds the visitation reports by querying the remote visitation log service and handing the
' results, with local user and resident lookups, to report objects that ShowReport sends to the
' chosen destination. Each routine follows the same path. It calls the service with the site's
' visitation token, the site code and answer components built from GetCreds, then shows the server
' error message when the result is Nothing and a "no data" message when the array is empty.
' Otherwise it loads local users, fills the report's properties and calls ShowReport. The inmate
' routines make two service calls and also build a quoted GUID list to load matching financial
' entities. No state is kept between calls, because every routine reads GlobalSettings afresh.
Imports System.Data.OleDb
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports libDebitCards
Imports System.Web.Services.Protocols
Imports System.ServiceModel

Partial Module modReports


    ''' <summary>
    ''' Lists visitors added at the facility across all users. The facility-wide variants hand the
    ''' report the whole user list through Users, while the single-user variants set User to the
    ''' selected user instead.
    ''' </summary>
    Public Sub RunVisitorsForFacilityReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisitor()
        Dim tmpUsers As New libLockdown.UserList
        ' The call is synchronous and has no Try block, so an exception thrown by the service
        ' reaches the caller. Only a Nothing result leads to the error message below.
        x = GlobalSettings.GetVisitationLogService.GetVisitorsFromFacilityCardCodeByDate(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            ' The local user lookup runs only after a non-empty result, so no database work
            ' happens when the routine ends with a message.
            If x.Length > 0 Then
                ' Loads every user, with 0 passed as the unused second argument of the AllUsers
                ' mode, so the report can resolve the user on each visitor row itself.
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
                Dim rptVisitors As New rptVisitors
                rptVisitors.Visitors = x
                rptVisitors.Users = tmpUsers
                rptVisitors.Title = "Visitors Added"
                ' The dates are converted with VB's default Date-to-String rules, so a date with a
                ' time of day other than midnight shows that time in the subtitle.
                rptVisitors.SubTitle = "From " & StartDate & " to " & EndDate & " for All Users"
                ' Only the visitor-list routines set landscape and half-inch margins. The visit
                ' reports keep the report's own page settings.
                rptVisitors.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
                rptVisitors.PageSettings.Margins = New GrapeCity.ActiveReports.Document.Section.Margins(0.5, 0.5, 0.5, 0.5)
                ShowReport(Destination, rptVisitors, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visitors added for the facility in the selected date range.", MsgBoxStyle.OkOnly, "No Visitors")
            End If
        Else
            ' This branch is reached only when the service returned Nothing. An empty array is
            ' handled as "no visitors" above.
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the facility report, but filtered on User.UserID. User is dereferenced before
    ''' the call, so it must not be Nothing.
    ''' </summary>
    Public Sub RunVisitorsAddedByUserReport(ByVal Destination As ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisitor()
        ' The service receives only the user's ID, and the report gets the full User object below,
        ' so no local user list is loaded here.
        x = GlobalSettings.GetVisitationLogService.GetVisitorsFromUserAtFaciltyByDate(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), User.UserID, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                Dim rptVisitors As New rptVisitors
                rptVisitors.Visitors = x
                rptVisitors.User = User
                rptVisitors.Title = "Visitors Added"
                ' The subtitle names the single user, where the facility variant says "for All
                ' Users".
                rptVisitors.SubTitle = "From " & StartDate & " to " & EndDate & " for " & User.UserName
                rptVisitors.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
                rptVisitors.PageSettings.Margins = New GrapeCity.ActiveReports.Document.Section.Margins(0.5, 0.5, 0.5, 0.5)
                ShowReport(Destination, rptVisitors, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visitors added by the selected user in the selected date range.", MsgBoxStyle.OkOnly, "No Visitors")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Lists every visit by one visitor in the range, for all users. The whole RemoteVisitor object
    ''' is sent to the service rather than just its ID.
    ''' </summary>
    Public Sub RunVisitsByVisitorReport(ByVal Destination As ViewPrintEnum, ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisits()
        Dim tmpUsers As New libLockdown.UserList
        x = GlobalSettings.GetVisitationLogService.GetVisitsFromVisitorByDate(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visitor, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                ' All users are loaded because visits in this result can belong to any user, and
                ' rptAllVisits resolves them from Users.
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
                Dim rptAllVisits As New rptAllVisits
                rptAllVisits.Visits = x
                rptAllVisits.Users = tmpUsers
                rptAllVisits.Title = "Visits by Visitor"
                ' The subtitle names no user, since the result is not filtered by user.
                rptAllVisits.SubTitle = "From " & StartDate & " to " & EndDate
                ShowReport(Destination, rptAllVisits, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visits for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Narrows the visitor's visits to those of one user. It sends both the RemoteVisitor object
    ''' and User.UserID, and the report receives the single User rather than a list.
    ''' </summary>
    Public Sub RunVisitsByVisitorAndUserReport(ByVal Destination As ViewPrintEnum, ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisits()
        x = GlobalSettings.GetVisitationLogService.GetVisitsByVisitorAndUserFromFacilityByDate(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visitor, User.UserID, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                Dim rptAllVisits As New rptAllVisits
                rptAllVisits.Visits = x
                rptAllVisits.User = User
                rptAllVisits.Title = "Visits by Visitor"
                rptAllVisits.SubTitle = "From " & StartDate & " to " & EndDate & " for " & User.UserName
                ShowReport(Destination, rptAllVisits, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visits for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Shows one visit in detail. The selected Visit decides which service query runs, and it also
    ''' supplies the header fields the report prints.
    ''' </summary>
    Public Sub RunVisitReport(ByVal Destination As ViewPrintEnum, ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal Visit As VisitationLogService.RemoteVisits)
        Dim x As VisitationLogService.RemoteVisits()
        Dim tmpUsers As New libLockdown.UserList


        ' Voided and active visits are fetched by different service methods. Both key on visitor
        ' and badge number, but their argument order differs: VisitorID then BadgeNumber for
        ' voided visits, BadgeNumber then VisitorID for active ones.
        If Visit.IsDeleted Then
            ' The range from 1 January 1900 up to the current moment covers every voided record
            ' dated before the report is run.
            x = GlobalSettings.GetVisitationLogService.GetVisitsVoidedByBadgeNumber(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visit.VisitorID, Visit.BadgeNumber, New Date(1900, 1, 1), Now, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        Else
            ' The active-visit query takes no date range, so it returns every matching badge
            ' record for this visitor at the facility.
            x = GlobalSettings.GetVisitationLogService.GetVisitsFromBadgeNumberAtFacility(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visit.BadgeNumber, Visit.VisitorID, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        End If
        ' Unlike the other routines, the user lookup runs before the result is checked, so it
        ' happens even when the service call failed. It looks up only the visit's own UserID.
        tmpUsers.DBFind(UserList.DBFindEnum.ByUserID, Visit.UserID)

        If x IsNot Nothing Then
            If x.Length > 0 Then
                Dim rptVisit As New rptVisit
                rptVisit.Visits = x
                rptVisit.Visitor = Visitor
                ' The report gets the first user the lookup returned. With none, its rows show
                ' "Unknown User".
                If tmpUsers.Count > 0 Then rptVisit.User = tmpUsers(0)
                ' These header values come from the Visit the caller selected, not from the
                ' returned rows, so they match what the user clicked on.
                rptVisit.DateVisited = Visit.DateTimeVisited
                rptVisit.BadgeNumber = Visit.BadgeNumber
                rptVisit.SignOutTime = Visit.SignOutTime
                ShowReport(Destination, rptVisit, "", 1)
            Else
                ' Here a plain Else handles the empty array. An empty result means the selected
                ' visit was not found, rather than "no visits in range".
                MsgBox("Could not find the visit you selected. Contact technical support if the problem persists.")
            End If
        Else
            MsgBox("error contacting the remote server.  Check your Internet connection and try again. If the problem persists contact technical support.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same service method as the per-user override report, with 0 in place of a user ID.
    ''' The subtitle labels the result "for All Users".
    ''' </summary>
    Public Sub RunVisitsOverriddenByFacilityReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisits()
        Dim tmpUsers As New libLockdown.UserList
        x = GlobalSettings.GetVisitationLogService.GetVisitsOverriddenByUser(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), 0, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                ' All users are loaded so rptOverriddenVisits can resolve the user on each row.
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
                Dim rptOverriddenVisits As New rptOverriddenVisits
                rptOverriddenVisits.Visits = x
                rptOverriddenVisits.Users = tmpUsers
                rptOverriddenVisits.Title = "Visits with Overridden Sign-Ins"
                rptOverriddenVisits.SubTitle = "From " & StartDate & " to " & EndDate & " for All Users"
                ShowReport(Destination, rptOverriddenVisits, "", 1)
            ElseIf x.Length = 0 Then
                ' This message is shared word for word with the per-user variant, so the text does
                ' not say which user was searched.
                MsgBox("Could not find any visits that have been overridden for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Sends User.UserID to the override query. All users are still loaded afterwards, because
    ''' rptOverriddenVisits takes a Users list and has no single User here.
    ''' </summary>
    Public Sub RunVisitsOverriddenByUserReport(ByVal Destination As ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisits()
        Dim tmpUsers As New libLockdown.UserList
        x = GlobalSettings.GetVisitationLogService.GetVisitsOverriddenByUser(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), User.UserID, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)

                Dim rptOverriddenVisits As New rptOverriddenVisits
                rptOverriddenVisits.Visits = x
                rptOverriddenVisits.Users = tmpUsers
                rptOverriddenVisits.Title = "Visits with Overridden Sign-Ins"
                ' Only the subtitle tells this report apart from the facility-wide one when both
                ' are printed.
                rptOverriddenVisits.SubTitle = "From " & StartDate & " to " & EndDate & " for " & User.UserName
                ShowReport(Destination, rptOverriddenVisits, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visits that have been overridden for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' The sign-out counterpart of the facility override report. It passes 0 as the user ID to
    ''' GetVisitsSignedOutByUser and labels the result "for All Users".
    ''' </summary>
    Public Sub RunVisitsSignedOutByFacilityReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisits()
        Dim tmpUsers As New libLockdown.UserList
        x = GlobalSettings.GetVisitationLogService.GetVisitsSignedOutByUser(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), 0, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                ' Loads every user for rptVisitSignOuts to resolve, the same as in the override
                ' reports.
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)

                Dim rptVisitSignOuts As New rptVisitSignOuts
                rptVisitSignOuts.Visits = x
                rptVisitSignOuts.Users = tmpUsers
                rptVisitSignOuts.Title = "Visits Signed Out"
                rptVisitSignOuts.SubTitle = "From " & StartDate & " to " & EndDate & " for All Users"
                ShowReport(Destination, rptVisitSignOuts, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visits that have been signed out for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Filters sign-outs by User.UserID, but still loads every user, because rptVisitSignOuts is
    ''' fed a Users list.
    ''' </summary>
    Public Sub RunVisitsSignedOutByUserReport(ByVal Destination As ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim x As VisitationLogService.RemoteVisits()
        Dim tmpUsers As New libLockdown.UserList
        x = GlobalSettings.GetVisitationLogService.GetVisitsSignedOutByUser(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), User.UserID, StartDate, EndDate, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If x IsNot Nothing Then
            If x.Length > 0 Then
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)

                Dim rptVisitSignOuts As New rptVisitSignOuts
                rptVisitSignOuts.Visits = x
                rptVisitSignOuts.Users = tmpUsers
                rptVisitSignOuts.Title = "Visits Signed Out"
                ' The selected user's UserName goes into the subtitle. It is the only place the
                ' chosen user appears in the report's header.
                rptVisitSignOuts.SubTitle = "From " & StartDate & " to " & EndDate & " for " & User.UserName
                ShowReport(Destination, rptVisitSignOuts, "", 1)
            ElseIf x.Length = 0 Then
                MsgBox("Could not find any visits that have been signed out for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Builds the inmate visit report for one user. OnlyActive is sent unchanged to both service
    ''' calls, so the two result sets are filtered the same way.
    ''' </summary>
    Public Sub RunInmateVisitsByUserReport(ByVal Destination As ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean)
        Dim Visits As VisitationLogService.RemoteVisits()
        Dim EntityVisits As VisitationLogService.RemoteEntityVisit()
        Dim tmpUsers As New libLockdown.UserList
        Dim tmpEntityList As New libLockdown.FinancialEntityList
        ' Seeding the list with Guid.Empty means it always holds at least one quoted entry. Each
        ' later GUID is then added with a leading comma, with no special case for the first one.
        Dim EntityGUIDString As String = "('" & Guid.Empty.ToString & "'"
        ' Two calls cover the same user and range. The V2 call returns visit rows and the other
        ' returns entity-visit rows. Both run before any check. Visits decides between the report
        ' and the no-visits message, and either call returning nothing shows the server error message.
        Visits = GlobalSettings.GetVisitationLogService.GetInmateVisitsByUserV2(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), User.UserID, StartDate, EndDate, OnlyActive, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        EntityVisits = GlobalSettings.GetVisitationLogService.GetInmateVisitsByUser(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), User.UserID, StartDate, EndDate, OnlyActive, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If Visits IsNot Nothing AndAlso EntityVisits IsNot Nothing Then
            If Visits.Length > 0 Then
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
                For Each tmpEntity In EntityVisits
                    ' For entity visits with GUIDs A and B, the string grows to ('<empty
                    ' GUID>','A','B'). The same GUID from several visits is appended each time it
                    ' appears.
                    EntityGUIDString = EntityGUIDString & ",'" & tmpEntity.EntityGUID.ToString & "'"
                Next
                EntityGUIDString = EntityGUIDString & ")"
                ' The finished list, parentheses included, is the filter value for the
                ' ByGUIDList lookup, so the closing parenthesis must be appended before this
                ' call.
                tmpEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ByGUIDList, EntityGUIDString, 0, 0)
                ' The report receives both service arrays as well as the local users and
                ' residents, so it can join visit rows to users and to financial entities.
                Dim rptInmateVisits As New rptAllInmateVisits
                rptInmateVisits.Visits = Visits
                rptInmateVisits.Users = tmpUsers
                rptInmateVisits.InmateVisits = EntityVisits
                rptInmateVisits.Residents = tmpEntityList
                rptInmateVisits.Title = "Inmate Visits by User"
                rptInmateVisits.SubTitle = "From " & StartDate & " to " & EndDate & " for " & User.UserName
                ShowReport(Destination, rptInmateVisits, "", 1)
            ElseIf Visits.Length = 0 Then
                ' The no-visits message depends only on Visits. An empty EntityVisits with a
                ' non-empty Visits still produces the report, with only the seeded GUID in the
                ' resident filter.
                MsgBox("Could not find any visits that have been created for the selected date range for this user.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists, contact technical support", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The facility-wide form of the inmate visit report. Neither service call carries a user ID,
    ''' and the subtitle reads "for All Users".
    ''' </summary>
    Public Sub RunInmateVisitsByFaciliyReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean)
        Dim Visits As VisitationLogService.RemoteVisits()
        Dim EntityVisits As VisitationLogService.RemoteEntityVisit()
        Dim tmpUsers As New libLockdown.UserList
        Dim tmpEntityList As New libLockdown.FinancialEntityList
        Dim EntityGUIDString As String = "('" & Guid.Empty.ToString & "'"
        ' As in the per-user routine, both calls run before any check. Visits chooses between
        ' report and message, and a Nothing from either call shows the server error message.
        Visits = GlobalSettings.GetVisitationLogService.GetInmateVisitsByFacilityV2(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), StartDate, EndDate, OnlyActive, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        EntityVisits = GlobalSettings.GetVisitationLogService.GetInmateVisitsByFacility(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), StartDate, EndDate, OnlyActive, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If Visits IsNot Nothing AndAlso EntityVisits IsNot Nothing Then
            If Visits.Length > 0 Then
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
                For Each tmpEntity In EntityVisits
                    ' Builds the same comma-separated, single-quoted GUID list as the per-user
                    ' routine, starting from the seeded entry.
                    EntityGUIDString = EntityGUIDString & ",'" & tmpEntity.EntityGUID.ToString & "'"
                Next
                EntityGUIDString = EntityGUIDString & ")"
                ' The closing parenthesis was appended just above, so the ByGUIDList lookup
                ' receives the complete parenthesised list.
                tmpEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ByGUIDList, EntityGUIDString, 0, 0)
                Dim rptInmateVisits As New rptAllInmateVisits
                rptInmateVisits.Visits = Visits
                rptInmateVisits.Users = tmpUsers
                rptInmateVisits.InmateVisits = EntityVisits
                rptInmateVisits.Residents = tmpEntityList
                ' Only the title and subtitle tell this report apart from the per-user and
                ' per-visitor versions, which use the same rptAllInmateVisits.
                rptInmateVisits.Title = "Inmate Visits"
                rptInmateVisits.SubTitle = "From " & StartDate & " to " & EndDate & " for All Users"
                ShowReport(Destination, rptInmateVisits, "", 1)
            ElseIf Visits.Length = 0 Then
                MsgBox("Could not find any visits that have been created for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists, contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Filters inmate visits by Visitor.VisitorID. This differs from the general visit reports,
    ''' which send the whole RemoteVisitor object to the service.
    ''' </summary>
    Public Sub RunInmateVisitsByVisitorReport(ByVal Destination As ViewPrintEnum, ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean)
        Dim Visits As VisitationLogService.RemoteVisits()
        Dim EntityVisits As VisitationLogService.RemoteEntityVisit()
        Dim tmpUsers As New libLockdown.UserList
        Dim tmpEntityList As New libLockdown.FinancialEntityList
        Dim EntityGUIDString As String = "('" & Guid.Empty.ToString & "'"
        ' The V2 call fills Visits and the other call fills EntityVisits, with the same visitor,
        ' range and OnlyActive flag, so the two arrays describe the same set of visits.
        Visits = GlobalSettings.GetVisitationLogService.GetInmateVisitsByVisitorIDv2(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visitor.VisitorID, StartDate, EndDate, OnlyActive, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        EntityVisits = GlobalSettings.GetVisitationLogService.GetInmateVisitsByVisitorID(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Visitor.VisitorID, StartDate, EndDate, OnlyActive, WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds))
        If Visits IsNot Nothing AndAlso EntityVisits IsNot Nothing Then
            If Visits.Length > 0 Then
                tmpUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
                ' Each entity visit adds one quoted GUID to the list, so the resident lookup loads
                ' the entities referenced by this visitor's visits.
                For Each tmpEntity In EntityVisits
                    EntityGUIDString = EntityGUIDString & ",'" & tmpEntity.EntityGUID.ToString & "'"
                Next
                EntityGUIDString = EntityGUIDString & ")"
                ' Resident records are loaded only when Visits is non-empty, because this block is
                ' skipped on the message path.
                tmpEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ByGUIDList, EntityGUIDString, 0, 0)
                Dim rptInmateVisits As New rptAllInmateVisits
                rptInmateVisits.Visits = Visits
                rptInmateVisits.Users = tmpUsers
                rptInmateVisits.InmateVisits = EntityVisits
                rptInmateVisits.Residents = tmpEntityList
                rptInmateVisits.Title = "Inmate Visits by Visitor"
                ' The subtitle joins FirstName and LastName with one space. A missing name part
                ' still leaves that space.
                rptInmateVisits.SubTitle = "From " & StartDate & " to " & EndDate & " for " & Visitor.FirstName & " " & Visitor.LastName
                ShowReport(Destination, rptInmateVisits, "", 1)
            ElseIf Visits.Length = 0 Then
                ' Reached for an empty Visits array. Because this routine is filtered by visitor,
                ' the message names only the date range.
                MsgBox("Could not find any visits that have been created for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
            End If
        Else
            ' Shown when either service call returned Nothing, even if the other call succeeded.
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists, contact technical support", MsgBoxStyle.Exclamation)
        End If

    End Sub

End Module
