''' <summary>
''' Writes a comma-delimited file of residents and amounts owed, in the column order given by
''' ExportFormat, from either a transaction list or an account list. The Entities setter must run
''' first, because it replaces the entity list and loads the contacts for those entities into
''' _Contacts, which both Export paths search. Each path skips entities in EntitiesExcluded unless
''' that list is Nothing, finds a contact for each resident, and substitutes a blank Contact when
''' the PMJAllowMissingContactInfo option is on. It then hands entity, contact and amount to the
''' field-writing AddExportLine, and the file is written only if at least one line was produced.
''' </summary>
Public Class PayMyJailerExport
    Inherits TFFileFromString

    Private _Entities As New FinancialEntityList
    Private _Contacts As New ContactList
    Private _ExcludedIDs As String = "-1"
    ''' <summary>
    ''' Starts as an empty list, so both Export overloads apply the exclusion filter unless this
    ''' property is set to Nothing.
    ''' </summary>
    Private _EntitiesExcluded As New FinancialEntityList

    ''' <summary>
    ''' Column positions 0 to 24 in the order AddExportLine writes them; FacilityID is the last and
    ''' is written only when the facility ID option is on.
    ''' </summary>
    Public Enum ExportFormat
        DetentionCenterID
        InmateID
        DetaineeFirstName
        DetaineeMiddleInitial
        DetaineeLastName
        DetaineeSuffix
        DetaineeSSN
        DetaineeStreetAddress
        DetaineeCity
        DetaineeState
        DetaineeZip
        DetaineeHomePhone
        DetaineeWorkPhone
        DetaineeOLNumber
        OLState
        DetaineeDOB
        DetaineeEmployer
        ReleaseDate
        TotalOwed
        BookingNumber
        IntakeDate
        County
        PmtAmtDue
        DueDate
        FacilityID
    End Enum

    ''' <summary>
    ''' Each member reuses its ExportFormat value, so a required field converts directly to its
    ''' column position; for example, TotalOwed is 18.
    ''' </summary>
    Public Enum RequiredFields
        DetentionCenterID = ExportFormat.DetentionCenterID
        InmateID = ExportFormat.InmateID
        DetaineeFirstName = ExportFormat.DetaineeFirstName
        DetaineeLastName = ExportFormat.DetaineeLastName
        DetaineeStreetAddress = ExportFormat.DetaineeStreetAddress
        DetaineeCity = ExportFormat.DetaineeCity
        DetaineeState = ExportFormat.DetaineeState
        DetaineeZip = ExportFormat.DetaineeZip
        ReleaseDate = ExportFormat.ReleaseDate
        TotalOwed = ExportFormat.TotalOwed
    End Enum

    Public Property EntitiesExcluded() As FinancialEntityList
        Get
            Return _EntitiesExcluded
        End Get
        Set(ByVal Value As FinancialEntityList)
            _EntitiesExcluded = Value
        End Set
    End Property

    Public Property Entities() As FinancialEntityList
        Get
            Return _Entities
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Entities = Value
            ' Setting Entities reloads contacts for the whole new list at once; later changes to
            ' the list itself do not refresh _Contacts.
            _Contacts.DBFind(ContactList.DBFindEnum.EntityIDList, _Entities.BuildEntityIDListString)
        End Set
    End Property

    Private Sub BeforeExport()

    End Sub

    Private Sub AfterExport()

    End Sub

    ''' <summary>
    ''' Errors is passed by reference and gains one line per resident skipped for missing contact
    ''' data; text already in it is kept.
    ''' </summary>
    Public Sub Export(ByVal Transactions As libLockdown.TransactionList, ByRef Errors As String)
        Dim CurrentEntity As libLockdown.FinancialEntity
        Dim ResidentContact As libLockdown.Contact
        Dim CurrentAmount As Long

        Delimiter = ","

        Call BeforeExport()
        ' The filter also sorts by EntityID; when EntitiesExcluded is Nothing, _Entities is
        ' iterated in its existing order, unlike the account overload, which sorts in both cases.
        If _EntitiesExcluded IsNot Nothing Then
            _Entities.ActivateFilter("EntityID not in " & _EntitiesExcluded.BuildEntityIDListString, "EntityID ASC", DataViewRowState.CurrentRows)
        End If
        For Each CurrentEntity In _Entities
            ' Cleared each pass so a contact found for the previous resident cannot carry over.
            ResidentContact = Nothing
            ' Every entity left after the exclusion filter gets a total from its matching
            ' transactions and, contact permitting, a line, even when no transactions match.
            Transactions.ActivateFilter("PrimaryEntityID = " & CStr(CurrentEntity.EntityID), "", DataViewRowState.CurrentRows)
            CurrentAmount = Transactions.TotalWriteAmount(0L)
            ' A primary contact is preferred; an alternate is used only when no primary exists.
            ResidentContact = _Contacts.FindPrimary(CStr(CurrentEntity.EntityID))
            If IsNothing(ResidentContact) Then
                ResidentContact = _Contacts.FindAlternate(CStr(CurrentEntity.EntityID))
            End If
            If ResidentContact Is Nothing Then
                ' When the option is on, a new blank Contact leaves the address and phone columns
                ' empty; otherwise the resident is logged and skipped.
                If GlobalSettings.UserOptions.PMJAllowMissingContactInfo("") Then
                    ResidentContact = New Contact
                    Call AddExportLine(CurrentEntity, ResidentContact, CurrentAmount)
                Else
                    EventLogEntry(Me.GetType, "Errors during PMJ Export: Contact information missing for resident " & CurrentEntity.ResidentIDString, EventLogType.Error)
                    Errors &= "Resident skipped.  Contact information missing for resident " & CurrentEntity.ResidentIDString & vbCrLf
                End If
            Else
                Call AddExportLine(CurrentEntity, ResidentContact, CurrentAmount)
            End If
        Next
        ' An export that appended nothing writes no file.
        If _FileContents.ToString.Length > 0 Then
            Call ExportFile(Nothing)
        End If
        Call AfterExport()
    End Sub

    ''' <summary>
    ''' Every account is tried in turn; an exception from one is logged and the loop moves on, so
    ''' this overload reports no errors back to the caller.
    ''' </summary>
    Public Sub Export(ByVal Accounts As AccountList)
        Dim CurrentAccount As Account
        Dim AddedIDs As New ArrayList
        Call BeforeExport()
        Delimiter = ","
        If _EntitiesExcluded Is Nothing Then
            Accounts.ActivateFilter("", "EntityID ASC", DataViewRowState.CurrentRows)
        Else
            Accounts.ActivateFilter("EntityID Not In " & _EntitiesExcluded.BuildEntityIDListString & "", "EntityID ASC", DataViewRowState.CurrentRows)
        End If
        For Each CurrentAccount In Accounts
            Try
                Call AddExportLine(CurrentAccount)
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Errors during PMJ Export: " & ex.Message, EventLogType.Error)
            End Try
        Next

        If _FileContents.ToString.Length > 0 Then
            Call ExportFile(Nothing)
        End If
        Call AfterExport()
    End Sub

    Private Sub AddExportLine(ByVal Entity As FinancialEntity, ByVal ResidentContact As Contact, ByVal amount As Long)
        AddExportField(GlobalSettings.Site.Name)       'Detention Center ID
        AddExportField(Entity.ResidentIDString)              'InmateID
        AddExportField(Entity.FirstName)                  'Detainee First Name
        ' Only the first character of the middle name is written, so "Lee" gives "L"; an empty
        ' middle name gives an empty field.
        If Entity.MiddleName.Length > 0 Then              'Detainee Middle Initial
            AddExportField(Entity.MiddleName.Substring(0, 1))
        Else
            AddExportField("")
        End If
        AddExportField(Entity.LastName)                   'Detainee Last Name
        AddExportField(Entity.SurName)                    'Detainee Suffix
        AddExportField(Entity.SocialSecurityID)           'Detainee SSN
        AddExportField(ResidentContact.HomeStreet)        'Street address
        AddExportField(ResidentContact.HomeCity)          'City
        AddExportField(ResidentContact.HomeState)         'State
        AddExportField(ResidentContact.HomeZIP)           'ZIP

        AddExportField(ResidentContact.HomePhone)        'Detainee home phone
        AddExportField(ResidentContact.OtherPhone)       'Detainee work phone

        ' Fields with no source here are written empty so that every later column stays at its
        ' ExportFormat position.
        AddExportField("")                                'Detainee Drivers License
        AddExportField("")                                'Detainee DL State
        ' Dates on or before 1 January 1900 count as unset and are written empty; otherwise CStr
        ' formats the date with the current culture's settings.
        If Entity.Birthday <= #1/1/1900# Then
            AddExportField("")
        Else
            AddExportField(CStr(Entity.Birthday))         'Detainee DOB
        End If
        AddExportField("")                                'Detainee Employer
        If Entity.DateClosed <= #1/1/1900# Then    'Release date
            AddExportField("")
        Else
            AddExportField(CStr(Entity.DateClosed))
        End If
        AddExportField(MoneyFormatShort(amount))  'Amount Owed, without decimals  "TotalOwed"
        AddExportField("")                                'Booking Number
        If Entity.DateOpened <= #1/1/1900# Then    'Intake Date
            AddExportField("")
        Else
            AddExportField(CStr(Entity.DateOpened))
        End If
        AddExportField("")                                'County
        AddExportField("")                                'Pmt Amt Due
        AddExportField("")                                'Pmt Due Date
        ' With the option off, each line ends after the DueDate column, one field short of the
        ' full layout.
        If GlobalSettings.UserOptions.PayMyJailerIncludeFacilityID("") Then
            AddExportField(GlobalSettings.UserOptions.PayMyJailerFacilityID(""))         'Facility ID
        End If
        Call AddNewLine()
    End Sub

    ''' <summary>
    ''' Accounts whose EntityID is not in _Entities, or whose entity is still active, produce no
    ''' line and no error.
    ''' </summary>
    Private Sub AddExportLine(ByVal Account As Account)
        Dim CurrentEntity As FinancialEntity
        Dim ResidentContact As Contact

        CurrentEntity = _Entities.Find(Account.EntityID)
        If CurrentEntity IsNot Nothing Then
            If Not CurrentEntity.IsActive Then
                ' Only one contact per entity is taken, and the line is written only if that
                ' contact is a primary one.
                ResidentContact = _Contacts.Find(ContactList.FindEnum.ByEntityID, CurrentEntity.EntityID)
                If ResidentContact Is Nothing Then
                    If GlobalSettings.UserOptions.PMJAllowMissingContactInfo("") Then
                        'Dummy up a contact record
                        ResidentContact = New Contact
                        ' Marking the placeholder as primary lets it pass the type check below.
                        ResidentContact.Type = Contact.ContactType.Primary
                    End If
                End If
                If ResidentContact IsNot Nothing AndAlso ResidentContact.Type = Contact.ContactType.Primary Then
                    ' The account's Balance becomes the amount owed.
                    Call AddExportLine(CurrentEntity, ResidentContact, Account.Balance)
                Else
                    ' The loop in Export(AccountList) catches this, logs it and continues with the
                    ' next account.
                    Throw New Exception("Contact information missing for inmate " & CurrentEntity.ResidentIDString)
                End If
            End If
        End If
    End Sub
End Class
