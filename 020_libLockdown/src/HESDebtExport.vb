''' <summary>
''' Produces a comma-delimited debt file with a header row and one row per resident found in a
''' transaction list. Export collects the distinct PrimaryEntityID values in ascending order. It
''' then narrows the shared transaction list to one resident at a time and passes it to
''' AddExportLine. AddExportLine loads that resident and its contacts into the reusable _Entities
''' and _Contacts lists, totals the resident's amounts, gathers distinct fund names and appends one
''' line to the inherited _FileContents buffer. Export writes that buffer out once at the end.
''' </summary>
Public Class HESDebtExport
    Inherits TFFileFromString

    ''' <summary>
    ''' Member order follows the column order of the header row and of the fields AddExportLine
    ''' appends.
    ''' </summary>
    Private Enum HESFormat
        ResidentID
        LastName
        FirstName
        MiddleName
        Suffix
        Address1
        City
        State
        ZIP
        Birthday
        SSN
        DriversLicense
        WorkPhone
        EmployerName
        ReleaseDate
        Amount
        FundNames
    End Enum

    Private _Entities As New FinancialEntityList
    Private _Contacts As New ContactList

    Public Sub Export(Transfers As TransactionList)
        Dim CurrentTransfer As Transaction
        Dim InmateList As New ArrayList
        Dim CurrentEntityID As Integer

        Delimiter = ","

        _FileContents.Append("Resident ID,Last Name,First Name, Middle Name, Suffix, Address, City, State, ZIP" & _
          ", Birthday, SSN, Driver's License, Work Phone, Employer Name, Release Date, Amount, Description")
        _FileContents.Append(Environment.NewLine)

        ' Sorting by PrimaryEntityID makes InmateList ascending, and the Contains check drops
        ' repeats; for IDs 7, 3, 7 the list becomes 3, 7, so each resident gets exactly one row,
        ' in that order.
        Transfers.ActivateFilter("", "PrimaryEntityID ASC", DataViewRowState.CurrentRows)
        For Each CurrentTransfer In Transfers
            If Not InmateList.Contains(CurrentTransfer.PrimaryEntityID) Then
                InmateList.Add(CurrentTransfer.PrimaryEntityID)
            End If
        Next
        Transfers.DeactivateFilter()

        ' Each pass filters Transfers down to one resident's rows, so AddExportLine can take
        ' Transfers(0) as that resident; the ID came from the list itself, so at least one row
        ' matches.
        For Each CurrentEntityID In InmateList
            Transfers.ActivateFilter("PrimaryEntityID = " & CurrentEntityID, "", DataViewRowState.CurrentRows)
            AddExportLine(Transfers)
        Next

        ExportFile(Nothing)
    End Sub

    Private Sub AddExportLine(Transfers As TransactionList)
        Dim CurrentTransfer As Transaction
        Dim CurrentEntity As FinancialEntity
        Dim CurrentFund As FinancialEntity
        Dim DestinationLines As New ArrayList
        Dim ResidentContact As Contact
        Dim AlternateContact As Contact
        ' Summed from WriteAmount across the resident's rows and divided by 100 when written, so
        ' it is counted in hundredths of the written amount.
        Dim CurrentAmount As Integer

        _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Transfers(0).PrimaryEntityID)
        If _Entities.Count < 1 Then
            ' Raising here stops the whole export before ExportFile runs, so lines already
            ' appended for earlier residents are not written.
            Throw New Exception("Could not find resident referenced in bill " & Transfers(0).TransactionID & ".")
        End If

        CurrentEntity = _Entities(0)

        _Contacts.DBFind(ContactList.DBFindEnum.ByEntityID, CurrentEntity.EntityID)
        If _Contacts.Count > 0 Then
            ' If several contacts share a type, the first match under the filter is used.
            _Contacts.ActivateFilter("Type = " & Contact.ContactType.Primary, "", DataViewRowState.CurrentRows)
            If _Contacts.Count > 0 Then
                ResidentContact = _Contacts(0)
            End If
            _Contacts.DeactivateFilter()

            _Contacts.ActivateFilter("Type = " & Contact.ContactType.Alternate, "", DataViewRowState.CurrentRows)
            If _Contacts.Count > 0 Then
                AlternateContact = _Contacts(0)
            End If
        End If

        For Each CurrentTransfer In Transfers
            CurrentAmount += CurrentTransfer.WriteAmount

            ' Amounts count toward the total even when SecEntityID matches no site fund; such rows
            ' just add no name to the description.
            CurrentFund = GlobalSettings.SiteFunds.Find(CurrentTransfer.SecEntityID)
            If CurrentFund IsNot Nothing Then
                ' Names are kept distinct and in first-seen order.
                If Not DestinationLines.Contains(CurrentFund.Name) Then
                    DestinationLines.Add(CurrentFund.Name)
                End If
            End If
        Next

        _FileContents.Append(CurrentEntity.ResidentIDString)        'Resident ID = text
        _FileContents.Append(Delimiter)
        _FileContents.Append(CurrentEntity.LastName)                'Last Name = text
        _FileContents.Append(Delimiter)
        _FileContents.Append(CurrentEntity.FirstName)               'First Name = text
        _FileContents.Append(Delimiter)
        _FileContents.Append(CurrentEntity.MiddleName)              'Middle Name = text
        _FileContents.Append(Delimiter)
        _FileContents.Append(CurrentEntity.SurName)                 'Suffix = text
        _FileContents.Append(Delimiter)
        ' With no primary contact, four bare delimiters keep the address, city, state and ZIP
        ' columns empty but in place.
        If ResidentContact IsNot Nothing Then
            _FileContents.Append(ResidentContact.HomeStreet)        'Address = text
            _FileContents.Append(Delimiter)
            _FileContents.Append(ResidentContact.HomeCity)          'City = text
            _FileContents.Append(Delimiter)
            _FileContents.Append(ResidentContact.HomeState)         'State = Text
            _FileContents.Append(Delimiter)
            _FileContents.Append(ResidentContact.HomeZIP)           'Zip = Text
            _FileContents.Append(Delimiter)
        Else
            _FileContents.Append(Delimiter)
            _FileContents.Append(Delimiter)
            _FileContents.Append(Delimiter)
            _FileContents.Append(Delimiter)
        End If
        ' A birthday of 1 January 1800 is treated as unset and leaves the field empty.
        If CurrentEntity.Birthday <> DateSerial(1800, 1, 1) Then
            _FileContents.Append(CurrentEntity.Birthday.ToShortDateString)   'Birthday = text
        End If
        _FileContents.Append(Delimiter)
        _FileContents.Append(CurrentEntity.SocialSecurityID)        'SSN = text
        _FileContents.Append(Delimiter)
        _FileContents.Append(CurrentEntity.DriversLicense)          'DL = text
        _FileContents.Append(Delimiter)
        If AlternateContact IsNot Nothing Then
            _FileContents.Append(AlternateContact.HomePhone)        'WorkPhone = text
            _FileContents.Append(Delimiter)
            _FileContents.Append(AlternateContact.FirstName)        'Employer Name = text
            _FileContents.Append(Delimiter)
        Else
            _FileContents.Append(Delimiter)
            _FileContents.Append(Delimiter)
        End If
        _FileContents.Append(CurrentEntity.DateClosed.ToShortDateString()) 'Date resident released
        _FileContents.Append(Delimiter)
        ' Converts to two decimals with a leading zero and no digit grouping, so 123456 becomes
        ' 1234.56; grouping would add a comma that splits the column.
        _FileContents.Append(FormatNumber(CurrentAmount / 100, 2, TriState.True, TriState.UseDefault,
         TriState.False))
        _FileContents.Append(Delimiter)
        ' Fund names are joined with "; " so they stay in a single comma-delimited column; two
        ' funds A and B give "A; B".
        For i As Integer = 0 To DestinationLines.Count - 1
            If i > 0 Then _FileContents.Append("; ")
            _FileContents.Append(DestinationLines(i))
        Next
        _FileContents.Append(Environment.NewLine)
    End Sub
End Class
