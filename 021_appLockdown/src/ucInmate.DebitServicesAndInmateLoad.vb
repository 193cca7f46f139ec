' Fills the resident screen from a resident and its home contact, shows phone debit balances
' reported by many vendor services, and handles finding, adding and reopening residents. Each
' vendor BalanceReceived handler decides whether the balance belongs to the requested resident,
' then passes a (show, balance) pair through Invoke to one shared routine,
' UpdateCysariaPhoneDisplay. Selecting a resident in the finder goes through LoadInmate, which
' runs the optional external interfaces, stores the resident, clears add mode and redisplays. A
' failed search instead builds a new FinancialEntity and may switch to add mode. AddInmateMode
' gates the balance display, and the finder's Leave handler and the selection handler share the
' same check that offers to reopen an inactive resident.
Imports libLockdown
Imports libLockdown.Globals
Imports clDatabase

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Auto-fill resident and contact information.
    ''' </summary>
    ''' <param name="Resident">An Inmate  object.</param>
    ''' <param name="Contact">A Contact setup for HOME.</param>
    Private Sub AutoFillInFields(ByVal Resident As FinancialEntity, _
                                 ByVal Contact As Contact, _
                                 ByRef CopyToInmate As FinancialEntity, _
                                 ByRef CopyToContact As Contact)
        ' Each half works on its own: a Nothing CopyToInmate sends the resident data into the form
        ' controls, otherwise into that object, and CopyToContact does the same for the address
        ' below. Resident and Contact are read with no null check, so both must be set. The
        ' targets only have their properties set and are never reassigned.
        If CopyToInmate Is Nothing Then
            meBirthdate.Text = Resident.Birthday
            txtDriversLicense.Text = Resident.DriversLicense
            txtFirstName.Text = Resident.FirstName
            txtGender.Text = Resident.Gender
            txtID.Text = Resident.ResidentIDString
            txtBookingID.Text = Resident.BookingID
            txtLastName.Text = Resident.LastName
            txtMiddleName.Text = Resident.MiddleName
            txtSocialSecurity.Text = Resident.SocialSecurityID
            txtSurname.Text = Resident.SurName
            meBookIn.Text = Resident.BookInDate
            cmbLocation1.Text = Resident.Location1
            cmbLocation2.Text = Resident.Location2
            cmbLocation3.Text = Resident.Location3
            cmbLocation4.Text = Resident.Location4
            ' EthnicCode is used directly as a list position here, while DisplayEthnicGroup finds
            ' the item whose DataValue equals the code.
            cmbEthnic.SelectedIndex = Resident.EthnicCode
            txtBillingCode.Text = Resident.BillingCode
            ' PhoneOrderID has no control on the form, so in display mode it is written straight
            ' onto the loaded resident.
            Me._Inmate.PhoneOrderID = Resident.PhoneOrderID
        Else
            CopyToInmate.Birthday = Resident.Birthday
            CopyToInmate.DriversLicense = Resident.DriversLicense
            CopyToInmate.FirstName = Resident.FirstName
            CopyToInmate.Gender = Resident.Gender
            CopyToInmate.ResidentIDString = Resident.ResidentIDString
            CopyToInmate.BookingID = Resident.BookingID
            CopyToInmate.LastName = Resident.LastName
            CopyToInmate.MiddleName = Resident.MiddleName
            CopyToInmate.SocialSecurityID = Resident.SocialSecurityID
            CopyToInmate.SurName = Resident.SurName
            CopyToInmate.BookInDate = Resident.BookInDate
            CopyToInmate.Location1 = Resident.Location1
            CopyToInmate.Location2 = Resident.Location2
            CopyToInmate.Location3 = Resident.Location3
            CopyToInmate.Location4 = Resident.Location4
            CopyToInmate.EthnicCode = Resident.EthnicCode
            CopyToInmate.PhoneOrderID = Resident.PhoneOrderID
            CopyToInmate.BillingCode = Resident.BillingCode
        End If

        ' The address copy depends only on CopyToContact, so a call can send resident data to an
        ' object while the address goes to the form, or the other way round.
        If CopyToContact Is Nothing Then
            txtCity.Text = Contact.HomeCity
            txtState.Text = Contact.HomeState
            txtAddress.Text = Contact.HomeStreet
            txtZIP.Text = Contact.HomeZIP

        Else
            CopyToContact.HomeCity = Contact.HomeCity
            CopyToContact.HomeState = Contact.HomeState
            CopyToContact.HomeStreet = Contact.HomeStreet
            CopyToContact.HomeZIP = Contact.HomeZIP
        End If
    End Sub

    Private Sub CysariaDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _CysariaDebitService.BalanceReceived
        ' BalanceReceived can arrive after the control is closed, and Invoke on a disposed control
        ' throws, so a late result is dropped.
        If Not Me.IsDisposed Then

            If ResidentID = _Inmate.ResidentIDString Then
                ' The object array must keep the (ShowBalance, Balance) order of
                ' UpdateCysariaPhoneDisplay. Invoke binds it by position, and a mismatch only fails
                ' at run time.
                Me.Invoke(New CysariaWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                ' A balance for a different resident is still passed through, with False, so the
                ' display hides the balance labels instead of showing a value for the wrong
                ' resident.
                Me.Invoke(New CysariaWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub RALSAVIADebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _RALSAVIADebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _Inmate.ResidentIDString Then
                ' Like the Cysaria handler, this one compares against the resident currently
                ' loaded on the form rather than an ID held by the service.
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub TelmateDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _TelmateDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            ' This service keeps the ID it was asked about, so the match is against the request it
            ' made, not against the resident loaded now.
            If ResidentID = _TelmateDebitService.GetBalanceResidentID Then
                Me.Invoke(New TelmateWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New TelmateWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub HomeWAVDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _HomeWAVDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _HomeWAVDebitService.GetBalanceResidentID Then
                Me.Invoke(New HomeWAVWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New HomeWAVWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub QuaviLiaServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _QuaviLiaService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _QuaviLiaService.GetBalanceResidentID Then
                Me.Invoke(New TurnkeyWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New TurnkeyWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub ComAppDebitTimeServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _ComAppDebitTimeService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _ComAppDebitTimeService.GetBalanceResidentID Then
                Me.Invoke(New ComAppWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New ComAppWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub InfinityDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _InfinityDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _InfinityDebitService.GetBalanceResidentID Then
                ' All of these handlers end in the same UpdateCysariaPhoneDisplay; only the
                ' delegate type wrapping it differs, and each must accept (Boolean, Integer) for
                ' Invoke to bind the arguments.
                Me.Invoke(New InfinityDebitServiceCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New InfinityDebitServiceCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub CTIDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _CTIDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _Inmate.ResidentIDString Then
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub DRABEVOPinDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _DRABEVOPinDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _DRABEVOPinDebitService.GetBalanceResidentID Then
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub CalbemexDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _CalbemexDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            ' Calbemex exposes the ID to compare as ResidentID.
            If ResidentID = _CalbemexDebitService.ResidentID Then
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub GTLICMPinDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _GTLICMPinDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            ' This service exposes the requested ID as BalanceEntityResidentID.
            If ResidentID = _GTLICMPinDebitService.BalanceEntityResidentID Then
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub GTLVACIDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _GTLVACIDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _GTLVACIDebitService.GetBalanceResidentID Then
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New NCICWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub RelianceDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _RelianceDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _Inmate.ResidentIDString Then
                Me.Invoke(New RelianceWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New RelianceWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both the batch and the realtime Lattice services route here, and the match is always checked
    ''' against the realtime service's requested ID, whichever of them raised the event.
    ''' </summary>
    Private Sub LatticeDebitTimeComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _LatticeDebitTime.BalanceReceived, _LatticeDebitTimeRealtime.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _LatticeDebitTimeRealtime.GetBalanceResidentID Then
                Me.Invoke(New LatticeWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New LatticeWSCallback(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub RenmerenDebitTimeComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _RenmerenDebitTimeRealtime.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _RenmerenDebitTimeRealtime.GetBalanceResidentID Then
                Me.Invoke(New RenmerenWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New RenmerenWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub LegacyInmateServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _LegacyInmatePhones.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _LegacyInmatePhones.GetBalanceResidentID Then
                Me.Invoke(New LegacyWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New LegacyWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub ZenriVioComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _ZenriVio.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _ZenriVio.GetBalanceResidentID Then
                Me.Invoke(New ICSWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New ICSWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub TALSALIADebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _TALSALIARestService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _TALSALIARestService.GetBalanceResidentID Then
                Me.Invoke(New CPCWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New CPCWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub csgDebitServiceComplete(ByVal ResidentID As String, ByVal Balance As Integer) Handles _CSGRestService.BalanceReceived
        If Not Me.IsDisposed Then

            If ResidentID = _CSGRestService.GetBalanceResidentID Then
                Me.Invoke(New CSGWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New CSGWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    Private Sub SyvedexDebitTimeService_BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer) Handles _SyvedexDebitService.BalanceReceived
        If Not Me.IsDisposed Then

            ' The ID to compare is read from the entity this service holds for its balance
            ' request.
            If ResidentID = _SyvedexDebitService.GetBalanceEntity.ResidentIDString Then
                Me.Invoke(New SyvedexWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {True, Balance})
            Else
                Me.Invoke(New SyvedexWSCallBack(AddressOf UpdateCysariaPhoneDisplay), New Object() {False, Balance})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, reached only through Invoke from the handlers above. In add mode it
    ''' does nothing, so the labels keep their earlier state.
    ''' </summary>
    Private Sub UpdateCysariaPhoneDisplay(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
        If Not AddInmateMode Then
            If ShowBalance Then
                Try
                    Me.lblPhoneBalance.Visible = True
                    Me.lblPhoneBalanceValue.Visible = True
                    ' A negative balance is read as no figure available. For example, -1 shows
                    ' "Unavailable", while 0 goes through MoneyFormat like any other value.
                    If Balance < 0 Then
                        Me.lblPhoneBalanceValue.Text = "Unavailable"
                    Else
                        Me.lblPhoneBalanceValue.Text = MoneyFormat(Balance)
                    End If
                Catch ex As Exception
                    Me.lblPhoneBalance.Visible = False
                    Me.lblPhoneBalanceValue.Visible = False
                End Try
            Else
                Me.lblPhoneBalance.Visible = False
                Me.lblPhoneBalanceValue.Visible = False
            End If
        End If

    End Sub

    Private Sub LoadContact()
        ' Loading happens only while the address area is visible, so a hidden address leaves the
        ' text boxes and LoadedContact as they were.
        If Me.lblAddress.Visible Then
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _
                                _Inmate.EntityID, _
                                Contact.ContactType.Primary)
            ' A new resident is treated like one with no contact, even if the lookup returned
            ' rows. Only the first primary contact found is used, and LoadedContact becomes
            ' Nothing when the fields are cleared.
            If _Contacts.Count > 0 AndAlso Not _Inmate.IsNew Then
                LoadedContact = _Contacts(0)
                txtAddress.Text = LoadedContact.HomeStreet
                txtCity.Text = LoadedContact.HomeCity
                txtState.Text = LoadedContact.HomeState
                txtZIP.Text = LoadedContact.HomeZIP
            Else
                txtAddress.Text = ""
                txtCity.Text = ""
                txtState.Text = ""
                txtZIP.Text = ""
                LoadedContact = Nothing
            End If
        End If
    End Sub

    Private Sub LoadEthnicCombo()
        ' Clearing first lets the combo be reloaded without duplicate entries. Items are added in
        ' a fixed order, which sets each one's position.
        cmbEthnic.Items.Clear()
        Dim NewItem As Infragistics.Win.ValueListItem

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "(Unspecified)"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Unspecified
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Native American"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Native_American
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Arabic"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Arabic
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Black"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Black
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Hispanic"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Hispanic
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Oriental"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Oriental
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "White"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.White
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Indian"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.East_Indian
        cmbEthnic.Items.Add(NewItem)

        NewItem = New Infragistics.Win.ValueListItem
        NewItem.DisplayText = "Pacific Islander"
        NewItem.DataValue = FinancialEntity.EthnicGroupEnum.Pacific_Islander
        cmbEthnic.Items.Add(NewItem)

        ' Once the list is rebuilt, the current resident's group is selected again.
        DisplayEthnicGroup()
    End Sub

    Private Sub DisplayEthnicGroup()
        ' i starts at 0 and counts every item in step with the loop, so it equals the position of
        ' the item being checked.
        Dim i As Integer

        ' With no resident loaded, the first item, "(Unspecified)", is selected.
        If _Inmate Is Nothing Then
            cmbEthnic.SelectedIndex = 0
        Else
            For Each vdi As Infragistics.Win.ValueListItem In cmbEthnic.Items
                ' The loop does not stop at a match, so if several items had the same value the
                ' last one would be selected. With no match, the selection stays as it was.
                If vdi.DataValue = _Inmate.EthnicCode Then
                    Me.cmbEthnic.SelectedIndex = i
                End If
                i += 1
            Next
        End If
    End Sub

    Private Sub UpdateReleaseDisplay()
        ' Users without Release access get no change here, so the three items keep whatever
        ' visibility they already had.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Release) Then
            ' An active resident can be released or closed; an inactive one can only be reopened.
            If _Inmate.IsActive Then
                Me.UltraExplorerBar1.Groups("Transactions").Items("Release").Visible = True
                Me.UltraExplorerBar1.Groups("Transactions").Items("Close").Visible = True
                Me.UltraExplorerBar1.Groups("Transactions").Items("Reopen").Visible = False
            Else
                Me.UltraExplorerBar1.Groups("Transactions").Items("Release").Visible = False
                Me.UltraExplorerBar1.Groups("Transactions").Items("Close").Visible = False
                Me.UltraExplorerBar1.Groups("Transactions").Items("Reopen").Visible = True
            End If
        End If
    End Sub

    Private Sub UcInmateFindDropdown1_InmateSelected(ByVal Inmate As libLockdown.FinancialEntity, _
                                                     ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        ' The resident is loaded first, so the checks below read the newly selected Inmate.
        LoadInmate(Inmate)
        'am I loading the most recent inmate?
        If Not Me.UcAccountFind1.ContainsFocus AndAlso Not Committed Then
            If Not Me.Inmate Is Nothing Then
                If Not Me.Inmate.IsNew Then
                    If String.Compare(Me.UcAccountFind1.Text, Me.Inmate.DisplayNameID) = 0 Then
                        If Not Me.Inmate.IsActive Then
                            PromptReopen()
                        End If
                    End If
                End If
            End If
        End If

        If Committed Then
            ' inmate selected and we hit enter. Go to first name
            Me.txtFirstName.Focus()
            ' Setting SelectionLength to 0 stops the focused first name from being fully selected.
            ' Any error is ignored because focus has already moved.
            Try
                If Me.txtFirstName.IsInEditMode Then
                    Me.txtFirstName.SelectionLength = 0
                End If
            Catch ex As Exception
                ' ignore this. We're moved on.
            End Try
        End If
    End Sub

    Private Sub LoadInmate(ByVal Inmate As FinancialEntity)
        ' Both external interfaces are called before the resident is stored and displayed, each
        ' only when its option is enabled.
        If GlobalSettings.UserOptions.OMSInterfaceEnabled Then
            Dim oms As OMSInterface = New OMSInterface
            oms.SynchronizeAccount(Inmate, Nothing)
        End If
        If GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
            Dim sys As New BratevioBiDirectionalIO
            sys.AccountInquiry(Inmate.ResidentIDString)
        End If
        ' The resident is set through the Inmate property, and add mode is cleared before
        ' DisplayInmateInfo runs.
        Me.Inmate = Inmate
        AddInmateMode = False
        DisplayInmateInfo()
    End Sub

    Private Sub UcInmateFindDropdown1_InmateNotFound(ByVal SearchField As String) Handles UcAccountFind1.ResidentNotFound
        ' A blank search is ignored. Text with no digits always ends in "Resident Not Found" and a
        ' blank resident.
        If Not Me.UcAccountFind1.Text.Trim = "" Then
            If ContainsDigits(Me.UcAccountFind1.Text) Then
                ' See if they want to add this person.
                Dim ResponseResult As MsgBoxResult

                Dim NewResidentID As String
                Dim AltField As String

                AltField = Me.UcAccountFind1.Text

                ' AltField is the ID a new resident would get: the text as typed, or, with this
                ' option on, the SearchField value passed in by the finder.
                If GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch Then
                    AltField = SearchField
                End If

                If Not GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch Then
                    'Hit this if Search by Booking ID on Resident Search
                    'and Booking ID on File Maintenance are not both turned on
                    If AltField.Trim.Length >= GlobalSettings.UserOptions.ResidentIDMinDigits And AltField.Trim.Length <= GlobalSettings.UserOptions.ResidentIDDigits Then
                        If GlobalSettings.CurrentUser.IsAllowed(FinancialEntity.SecureAction) Then
                            ' Add mode is set before DisplayInmateInfo runs, so the display
                            ' already sees it. The new entity is assigned to the _Inmate field
                            ' directly, not through the Inmate property.
                            AddInmateMode = True
                            NewResidentID = AltField
                            _Inmate = New FinancialEntity
                            _Inmate.ResidentIDString = NewResidentID
                            DisplayInmateInfo()
                            Me.txtFirstName.Focus()
                        Else
                            MsgBox("Resident Not Found")
                            _Inmate = New FinancialEntity
                            DisplayInmateInfo()
                            ' In these reset branches AddInmateMode is cleared only after
                            ' DisplayInmateInfo, so during that call the flag still holds its
                            ' previous value.
                            AddInmateMode = False
                        End If
                    Else
                        MsgBox("Resident Not Found")
                        _Inmate = New FinancialEntity
                        DisplayInmateInfo()
                        AddInmateMode = False
                    End If
                Else
                    ' With booking-ID search on, adding needs both the booking-ID edit right and
                    ' the secure action right, and the user must confirm.
                    If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EditBookingIDs) _
                    AndAlso GlobalSettings.CurrentUser.IsAllowed(FinancialEntity.SecureAction) Then
                        ResponseResult = MsgBox("Resident Not Found. Add as new Resident ID?", MsgBoxStyle.YesNoCancel, "Resident Not Found")
                        ' No and Cancel are handled the same way: the form resets and the finder
                        ' text is cleared, so the search is not kept.
                        If ResponseResult = MsgBoxResult.No Or ResponseResult = MsgBoxResult.Cancel Then
                            _Inmate = New FinancialEntity
                            DisplayInmateInfo()
                            AddInmateMode = False
                            Me.UcAccountFind1.Text = ""
                        Else

                            ' Only Yes reaches this branch. It matches the direct add above.
                            AddInmateMode = True
                            NewResidentID = AltField
                            _Inmate = New FinancialEntity
                            _Inmate.ResidentIDString = NewResidentID
                            DisplayInmateInfo()
                            Me.txtFirstName.Focus()
                        End If
                    Else
                        MsgBox("Resident Not Found")
                        _Inmate = New FinancialEntity
                        DisplayInmateInfo()
                        AddInmateMode = False
                        Me.UcAccountFind1.Text = ""
                    End If
                End If

            Else
                MsgBox("Resident Not Found")
                _Inmate = New FinancialEntity
                DisplayInmateInfo()
                AddInmateMode = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Select the ID text and highlight its label when the ID entry area is entered.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UcAccountFind1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcAccountFind1.Enter
        ' Selecting all the text means the next keystroke replaces the previous ID instead of
        ' adding to it.
        Me.UcAccountFind1.SelectAll()
        LabelFocus(Me.lblSSN)
    End Sub

    ''' <summary>
    ''' Check for error conditions when the SSN entry area is left.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UcAccountFind1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcAccountFind1.Leave
        Try
            ' AndAlso stops at the first False operand, so Inmate.IsSSNValid is read only when the
            ' text is empty and no add is in progress. With no resident loaded the ID is required.
            If Me.UcAccountFind1.Text = "" AndAlso _AddInmateMode = False AndAlso (Inmate Is Nothing OrElse Inmate.IsSSNValid = False) Then
                ' Passing an empty message to SetError removes the icon, so the else branch clears
                ' any earlier "ID is required." error.
                Me.EPError.SetIconAlignment(Me.UcAccountFind1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
                Me.EPError.SetError(Me.UcAccountFind1, "ID is required.")
            Else
                Me.EPError.SetError(Me.UcAccountFind1, "")
            End If
            ' Any error in validation, unfocusing the label or hiding the duplicate list is
            ' swallowed, so leaving the finder never throws from here.
            LabelUnFocus(Me.lblSSN)
            Me.ucDuplicateList.Visible = False
        Catch ex As Exception

        End Try
        ' This sits outside the Try, so the reopen check still runs when validation failed. It is
        ' the same test the selection handler uses: a saved, inactive resident whose DisplayNameID
        ' exactly matches the finder text.
        If Not Me.Inmate Is Nothing Then
            If Not Me.Inmate.IsNew Then
                If String.Compare(Me.UcAccountFind1.Text, Me.Inmate.DisplayNameID) = 0 Then
                    If Not Me.Inmate.IsActive Then
                        PromptReopen()
                    End If
                End If
            End If
        End If

    End Sub
End Class
