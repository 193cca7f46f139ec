' Keeps one smart-card reader object shared by all callers of the module, and links physical cards
' to residents through a ResidentProperty in the configured smart-card property group.
' InitializeSmartCardReader creates the reader on first use and counts each call, while
' DisposeSmartCard undoes one count and releases the reader when the count reaches zero, so the
' two must be paired. ReadSmartCard needs a prior initialization. Assignment puts the resident's
' ID on the card and FinalizeSmartCard writes it out. The validation functions check fund
' settings, card-number matches and balances, and report through a status enum or through messages
' appended to a ByRef Errors string.
Imports System.IO.Ports
Imports System.Windows.Forms
Imports clDatabase

Public Module modSmartCards

    'For autodiscovery of smart card readers...
    'HID GigaTMS Ethernet
    'http://www.hidglobal.com/smart-card-readers-ethernet-rs232-vending.php

    Private SmartCard As ISmartCard
    ''' <summary>
    ''' Number of InitializeSmartCardReader calls not yet matched by DisposeSmartCard; the shared
    ''' reader lives while this is above zero.
    ''' </summary>
    Private _InitializeCount As Integer

#Region "Read Card"

    Public Function InitializeSmartCardReader(ByRef Status As ISmartCardErrorsInterface) As ISmartCard

        Return InitializeSmartCardReader(Status, Nothing)

    End Function

    ''' <summary>
    ''' Reuses the existing reader if there is one; otherwise it builds the reader through
    ''' ServiceWrappers, passing the optional form as SyncObject, and initializes it. Every call
    ''' that does not throw raises the count, even when InitializeReader reports an error, so each
    ''' such call must be matched by one DisposeSmartCard.
    ''' </summary>
    Public Function InitializeSmartCardReader(ByRef Status As ISmartCardErrorsInterface, SyncObject As Form) As ISmartCard

        Dim Err As ISmartCardErrorsInterface = ServiceWrappers.GetSmartCardError()
        Dim Ret As ISmartCardErrorsInterface = ServiceWrappers.GetSmartCardError()

        'Only initialize if it's not been initialized.
        If SmartCard Is Nothing Then
            Try
                SmartCard = ServiceWrappers.GetSmartCardInterop(SyncObject)
                Err = SmartCard.InitializeReader

            Catch ex As Exception
                ' Clears the half-built reader so the next call retries creation; the exception
                ' goes back to the caller and the count is not increased.
                SmartCard = Nothing
                Throw

            End Try
        Else 'has been initialized all ready
            Err.ErrorCode = ISmartCardErrorsInterface.SmartCardErrorEnum.Success
            Err.ErrorMessage = "Success"
        End If

        'If it gets this far...it is initialized.
        Status = Err

        _InitializeCount = _InitializeCount + 1

        Return SmartCard

    End Function

    ''' <summary>
    ''' Needs InitializeSmartCardReader to have run first. When a card is present, Status is
    ''' replaced by the reader's result; otherwise the caller's Status object itself is changed, so
    ''' it must not be Nothing.
    ''' </summary>
    Public Function ReadSmartCard(ByRef Status As ISmartCardErrorsInterface)

        If SmartCard.IsCardPresent Then
            Status = SmartCard.ReadCard()
        Else
            Status.ErrorCode = ISmartCardErrorsInterface.SmartCardErrorEnum.GenericError
            Status.ErrorMessage = "Card not present in reader"
        End If

    End Function

    Public Function DisposeSmartCard()

        ' Calls beyond the number of initializations are ignored, so the count never goes
        ' negative.
        If _InitializeCount > 0 Then

            _InitializeCount = _InitializeCount - 1

            ' Only the last matching call disposes the reader; for example, two initializations
            ' followed by one dispose leave the reader open with a count of 1.
            If _InitializeCount = 0 And SmartCard IsNot Nothing Then

                SmartCard.Dispose()
                SmartCard = Nothing
            End If

        End If

    End Function

#End Region


    ''' <summary>
    ''' The SmartCard parameter hides the module's shared reader, so this writes whatever card
    ''' object the caller passes.
    ''' </summary>
    Public Function FinalizeSmartCard(ByRef SmartCard As ISmartCard) As ISmartCardErrorsInterface

        Dim Status As ISmartCardErrorsInterface = ServiceWrappers.GetSmartCardError()

        If SmartCard.IsCardPresent Then

            ' A load ID that converts to zero is stored as 1 before writing, so a card written
            ' here never carries a zero load ID; a value such as 7 is left as it is.
            If CDbl(SmartCard.LastLoadID) = 0 Then
                SmartCard.LastLoadID = CStr(1)
            End If

            Status = SmartCard.WriteCard()

        Else

            Status.ErrorCode = ISmartCardErrorsInterface.SmartCardErrorEnum.GenericError
            Status.ErrorMessage = "Card not present in reader"

        End If

        Return Status

    End Function

    ''' <summary>
    ''' The UsePhoneOrderID option decides which resident identifier goes on the card, matching how
    ''' FindResidentByID later looks residents up.
    ''' </summary>
    Public Function AssignResidentToSmartCard(ByRef SmartCard As ISmartCard, Resident As FinancialEntity) As ISmartCardErrorsInterface

        Dim Status As ISmartCardErrorsInterface = ServiceWrappers.GetSmartCardError()

        Dim ResidentID As String = ""

        If Globals.GlobalSettings.UserOptions.UsePhoneOrderID Then
            ResidentID = Resident.PhoneOrderID
        Else
            ResidentID = Resident.ResidentIDString
        End If

        ' CLng throws for a non-numeric identifier, and in that case nothing is written to the
        ' card.
        SmartCard.ResidentID = CLng(ResidentID)
        Status = FinalizeSmartCard(SmartCard)

        Return Status

    End Function

    Public Function GetAssignedSmartCard(ByVal Resident As FinancialEntity) As ResidentProperty

        Dim rpl As New ResidentPropertyList
        rpl = Resident.GetActiveProperty()
        ' Narrows the resident's active property to the smart-card group, where each resident is
        ' expected to hold at most one card.
        rpl.ActivateFilter("PropertyGroupID = " & Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID)

        ' Two or more matches throw rather than pick one; exactly one match is returned; no match
        ' gives Nothing.
        If rpl.Count > 1 Then
            Throw New MultipleSmartCardsException(Resident)
        ElseIf rpl.Count > 0 Then
            Return rpl.Item(0)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Tries the resident ID stored on the card first. Only if that finds nobody does it look up
    ''' who owns the card's serial number in the smart-card inventory, taking the first hit.
    ''' </summary>
    Public Function GetPreviousSmartCardAssignee(SmartCard As ISmartCard) As FinancialEntity

        Dim fel As New FinancialEntityList
        fel = FindResidentByID(CStr(SmartCard.ResidentID))

        'Resident ID not found, try previous card number
        If fel.Count = 0 Then

            Dim rpl As New ResidentPropertyList
            rpl.DBFind(True, ResidentPropertyList.DBFindEnum.BySmartCardNumber, SmartCard.CSN, 0, Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID)

            If rpl.Count > 0 Then
                fel = FindResidentByID(CStr(rpl.Item(0).EntityID))
            End If

        End If

        If fel.Count > 0 Then
            Return fel.Item(0)
        Else
            Return Nothing
        End If

    End Function

    Private Function FindResidentByID(ResidentID As String) As FinancialEntityList

        Dim fel As New FinancialEntityList

        ' With phone order IDs, a missing or zero-length ID skips the search and yields an empty
        ' list; the resident-ID search has no such guard.
        If Globals.GlobalSettings.UserOptions.UsePhoneOrderID Then
            If ResidentID IsNot Nothing AndAlso ResidentID.Length > 0 Then
                fel.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneOrderID, ResidentID)
            End If
        Else
            fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ResidentID)
        End If

        Return fel

    End Function

    ''' <summary>
    ''' sTokens must hold at least six entries: index 4 is the resident ID and index 5 the card
    ''' number. The checks run in order (fund exists, fund has no sales tax, resident found, card
    ''' matches, billing allowed), and the first failure sets Status and returns False. On success
    ''' Status is left unchanged and Resident and SmartCardFund are filled in.
    ''' </summary>
    Public Function SmartCardValidForLoad(sTokens As String(), ByRef Status As ISmartCard.LoadCardStatusEnum, ByRef Resident As FinancialEntity, ByRef SmartCardFund As FinancialEntity) As Boolean

        Dim Validate As Boolean = True

        SmartCardFund = Globals.GlobalSettings.SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.SmartCardFundID))

        If SmartCardFund Is Nothing Then
            EventLogEntry(GetType(modSmartCards), "SmartCardFund is not set", EventLogType.Error)
            Status = ISmartCard.LoadCardStatusEnum.NoFund
            Return False
        End If

        ' Rejected only when both conditions hold; a fund with CollectSalesTax on but a 0 percent
        ' rate still passes.
        If SmartCardFund.CollectSalesTax = True And SmartCardFund.SalesTaxPercent > 0 Then
            EventLogEntry(GetType(modSmartCards), "SmartCardFund can not require sales tax at this time.", EventLogType.Error)
            Status = ISmartCard.LoadCardStatusEnum.FundInvalid
            Return False
        End If

        Dim fel As FinancialEntityList = FindResidentByID(sTokens(4))

        If fel.Count = 0 Then
            EventLogEntry(GetType(modSmartCards), "Could not find resident with ID " & sTokens(4), EventLogType.Error)
            Status = ISmartCard.LoadCardStatusEnum.NoResidents
            Return False
        End If

        Resident = fel.Item(0)

        'confirm card belongs to resident
        Dim rpCard As ResidentProperty = GetAssignedSmartCard(Resident)

        If Validate Then
            ' String.Compare here is case-sensitive, so the card number in the token must match
            ' the stored item number exactly.
            If rpCard Is Nothing OrElse String.Compare(rpCard.ItemNumber, sTokens(5)) <> 0 Then
                EventLogEntry(GetType(modSmartCards), "The card number belonging to " & Resident.DisplayNameID & " does not match " & sTokens(5), EventLogType.Error)
                Status = ISmartCard.LoadCardStatusEnum.CardMisMatch
                Return False
            End If
        End If

        'Check resident's status
        Dim rf As RestrictionFund = RestrictionCheck.GetRestrictionFund(Resident, SmartCardFund)

        If Validate Then
            ' Loading is refused only when the resident has a restriction on this fund that is
            ' active today and marked NoBilling; an inactive restriction, or one that allows
            ' billing, lets the load through.
            If rf IsNot Nothing Then
                Dim rl As New RestrictionList
                rl.dbfind(RestrictionList.DBFindEnum.ByID, rf.RestrictionID)
                If rl(0).IsActiveToday Then
                    If rf.NoBilling Then
                        Status = ISmartCard.LoadCardStatusEnum.NotAllowed
                        Return False
                    End If
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Any balance that CInt does not round to zero blocks assignment. The message names the
    ''' previous owner when GetPreviousSmartCardAssignee finds one, and it is appended to whatever
    ''' Errors already holds.
    ''' </summary>
    Public Function SmartCardValidForAssign(SmartCard As ISmartCard, ByRef Errors As String) As Boolean

        Dim Valid As Boolean = True

        If CInt(SmartCard.Balance) <> 0 Then

            Valid = False

            Dim PreviousResident As FinancialEntity

            PreviousResident = GetPreviousSmartCardAssignee(SmartCard)

            Errors = Errors & "Smart Card balance is " & MoneyFormat(CInt(SmartCard.Balance)) & ", "

            If PreviousResident IsNot Nothing Then
                Errors = Errors & "previously assigned resident is " & PreviousResident.DisplayNameID & vbNewLine
            Else
                Errors = Errors & "could not locate previously assigned resident." & vbNewLine
            End If

            Errors = Errors & vbNewLine & vbNewLine & " This card cannot be assigned.  Please use another card."

            Return Valid

        End If

        Return Valid

    End Function

    ''' <summary>
    ''' Unlike the load check, every test runs and each failure appends its own line to Errors, so
    ''' the caller sees all problems at once. SmartCardFund is returned through ByRef whether or not
    ''' the checks pass.
    ''' </summary>
    Public Function SmartCardValidForRelease(ByRef SmartCardFund As FinancialEntity,
                                             SmartCard As ISmartCard,
                                             SmartCardProperty As ResidentProperty,
                                             ByRef Errors As String) As Boolean


        Dim Valid As Boolean = True

        SmartCardFund = Globals.GlobalSettings.SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.SmartCardFundID))

        If SmartCardFund Is Nothing Then
            Errors = Errors & "SmartCardFund is not set." & vbNewLine
            Valid = False
        End If

        If SmartCardProperty Is Nothing Then
            Errors = Errors & "The resident does not have a Smart Card attached to their account." & vbNewLine
            Valid = False
        ElseIf SmartCardProperty.ItemNumber <> SmartCard.CSN Then
            Errors = Errors & "The card assigned to the resident doesn't match the card in the reader." & vbNewLine
            Valid = False
        End If

        'There needs to be some stop gap for releasing smart cards with a lot of money on them.
        If CInt(SmartCard.Balance) > Globals.GlobalSettings.UserOptions.SmartCardMaxReleaseBalance Then
            ' Only administrators may release a card above SmartCardMaxReleaseBalance; for
            ' example, with a limit of 5000 a balance of 6000 fails for other users, while exactly
            ' 5000 passes.
            If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                Errors = Errors & "The Smart Card contains more money than can be released.  Contact a Lockdown Administrator." & vbNewLine
                Valid = False
            End If
        End If

        If CInt(SmartCard.Balance) < 0 Then
            Errors = Errors & "The Smart Card's physical balance is negative." & vbNewLine
            Valid = False
        End If

        ' An ID of 0 means the inventory or property group is not configured.
        If Globals.GlobalSettings.UserOptions.SmartCardPropertyInventoryID = 0 Then
            Errors = Errors & "There is no inventory for the Smart Cards." & vbNewLine
            Valid = False
        End If

        If Globals.GlobalSettings.UserOptions.SmartCardPropertyGroupID = 0 Then
            Errors = Errors & "There is no property group for the Smart Cards." & vbNewLine
            Valid = False
        End If

        Return Valid

    End Function

    ''' <summary>
    ''' Needs only the fund and an attached card property; no card is compared, so this can run
    ''' without one in the reader.
    ''' </summary>
    Public Function SmartCardValidForUnassign(ByRef SmartCardFund As FinancialEntity,
                                             SmartCardProperty As ResidentProperty,
                                             ByRef Errors As String) As Boolean

        Dim Valid As Boolean = True

        SmartCardFund = Globals.GlobalSettings.SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.SmartCardFundID))

        If SmartCardFund Is Nothing Then
            Errors = Errors & "SmartCardFund is not set." & vbNewLine
            Valid = False
        End If

        If SmartCardProperty Is Nothing Then
            Errors = Errors & "The resident does not have a Smart Card attached to their account." & vbNewLine
            Valid = False
        End If


        Return Valid

    End Function

    ''' <summary>
    ''' Compares the resident's assigned card with the serial number of the card in the reader.
    ''' </summary>
    Public Function SmartCardValidForUpdate(ByRef SmartCard As ISmartCard, CurrentCard As ResidentProperty, ByRef Errors As String) As Boolean

        Dim Valid As Boolean = True

        If CurrentCard Is Nothing Then
            Errors = Errors & "The resident does not have a Smart Card attached to their account." & vbNewLine
            Valid = False
        ElseIf CurrentCard.ItemNumber <> SmartCard.CSN Then
            Errors = Errors & "The card assigned to the resident doesn't match the card in the reader." & vbNewLine
            Valid = False
        End If

        Return Valid

    End Function

    ''' <summary>
    ''' Same check as SmartCardValidForUpdate, but against a typed card number instead of the
    ''' reader; the two Ifs never both fire.
    ''' </summary>
    Public Function SmartCardPropertyValidForUpdate(CurrentCard As ResidentProperty, CardNumber As String, ByRef Errors As String) As Boolean

        Dim Valid As Boolean = True

        If CurrentCard Is Nothing Then
            Errors = Errors & "The resident does not have a Smart Card attached to their account." & vbNewLine
            Valid = False
        End If

        If CurrentCard IsNot Nothing AndAlso CurrentCard.ItemNumber <> CardNumber Then
            Errors = Errors & "The card assigned to the resident doesn't match the entered card number." & vbNewLine
            Valid = False
        End If

        Return Valid

    End Function

    ''' <summary>
    ''' Returns CardNotFound when the resident has no card in the smart-card group and CardMisMatch
    ''' when the number differs; GetAssignedSmartCard throws if the resident has more than one card.
    ''' </summary>
    Public Function SmartCardValidForLogin(Resident As FinancialEntity, CardNumber As String) As ISmartCard.SmartCardLoginResults

        Dim Valid As ISmartCard.SmartCardLoginResults = ISmartCard.SmartCardLoginResults.Valid

        Dim rpCard As ResidentProperty = GetAssignedSmartCard(Resident)

        'confirm card belongs to resident
        If rpCard Is Nothing Then
            Valid = ISmartCard.SmartCardLoginResults.CardNotFound
            Return Valid
        End If

        If rpCard.ItemNumber <> CardNumber Then
            Valid = ISmartCard.SmartCardLoginResults.CardMisMatch
            Return Valid
        End If

        Return Valid

    End Function

End Module
