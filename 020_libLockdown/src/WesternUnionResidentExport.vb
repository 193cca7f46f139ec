''' <summary>
''' Builds a comma-delimited file of active residents from the database, one record per resident: an
''' action code followed by ten fields. With FullSync set, every qualifying resident is written as
''' an add record. Otherwise each resident with a Location1 is looked up by EntityID in
''' OldResidents. A change record is written only when AreResidentsEqual finds a difference, and
''' residents absent from that list get an add record. The field layout matches the positions
''' WesternUnionResidentImport parses, whose WesternUnionResident items fill OldResidents.
''' ExportFile writes the records once the pass ends.
''' </summary>
Public Class WesternUnionResidentExport
    Inherits TFFileFromString
    ''' <summary>
    ''' Defaults to False, which selects the incremental pass in Export.
    ''' </summary>
    Private _FullSync As Boolean = False
    ''' <summary>
    ''' Residents already sent. It has no default value, so it must be set before Export runs with
    ''' FullSync False, because Find iterates it.
    ''' </summary>
    Private _OldResidents As ArrayList
    ''' <summary>
    ''' Refilled by Export from the database on every call.
    ''' </summary>
    Private _NewResidents As New FinancialEntityList

    Public Property FullSync() As Boolean
        Get
            Return _FullSync
        End Get
        Set(ByVal Value As Boolean)
            _FullSync = Value
        End Set
    End Property

    Public Property OldResidents() As ArrayList
        Get
            Return _OldResidents
        End Get
        Set(ByVal Value As ArrayList)
            _OldResidents = Value
        End Set
    End Property

    Public Sub Export()
        ' Loads the active members of the Resident group; every record written below comes from
        ' this list.
        _NewResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Me.Delimiter = ","
        If _FullSync = True Then
            ' Output ALL residents 
            For Each Resident As FinancialEntity In _NewResidents
                ' A resident with an empty Location1 is still sent when only one facility is
                ' configured. Example: with two facilities and an empty Location1, no record is
                ' written.
                If GlobalSettings.Facilities.Count = 1 Or Resident.Location1 <> "" Then
                    ' Field order is action code, resident ID, entity ID, facility, first, middle
                    ' and last name, then the four locations; Location1 fills both the facility
                    ' slot and the Location1 slot.
                    Me.AddExportField("A", True)
                    Me.AddExportField(Resident.ResidentIDString, True)
                    Me.AddExportField(Resident.EntityID, True)
                    Me.AddExportField(Resident.Location1, True)
                    Me.AddExportField(Resident.FirstName, True)
                    Me.AddExportField(Resident.MiddleName, True)
                    Me.AddExportField(Resident.LastName, True)
                    Me.AddExportField(Resident.Location1, True)
                    Me.AddExportField(Resident.Location2, True)
                    Me.AddExportField(Resident.Location3, True)
                    Me.AddExportField(Resident.Location4, True)
                    Me.AddNewLine(False)
                End If
            Next
        Else
            ' The incremental pass skips every resident with no Location1, whatever the facility
            ' count.
            For Each Resident As FinancialEntity In _NewResidents
                If Resident.Location1 <> "" Then
                    ' Find returns a structure with an empty EntityID when no old resident has
                    ' this ID, and the test below uses that to choose between a change record and
                    ' an add record.
                    Dim OldWesternUnionResident As WesternUnionResidentImport.WesternUnionResident = Find(Resident.EntityID)
                    Dim DoAdd As Boolean = True

                    If OldWesternUnionResident.EntityID <> "" Then
                        ' Resident already existed in db.. we are here just as a check because the other should 
                        ' be detecting updates.  We dont want to update if the account doesnt already exsist.  
                        ' For ones that already do exsist, this is good option in case the other fails
                        If AreResidentsEqual(OldWesternUnionResident, Resident) Then DoAdd = False
                        If DoAdd = True Then
                            Me.AddExportField("C", True)                         'Action Code
                            Me.AddExportField(Resident.ResidentIDString, True)         'Resident ID
                            Me.AddExportField(Resident.EntityID, True)                 'Entity ID
                            Me.AddExportField(Resident.Location1, True)                  'Facility
                            Me.AddExportField(Resident.FirstName, True)                'First Name
                            Me.AddExportField(Resident.MiddleName, True)               'Middle Name
                            Me.AddExportField(Resident.LastName, True)                 'Last Name
                            Me.AddExportField(Resident.Location1, True)                  'Location 1
                            Me.AddExportField(Resident.Location2, True)                  'Location 2
                            Me.AddExportField(Resident.Location3, True)                  'Location 3
                            Me.AddExportField(Resident.Location4, True)                  'Location 4
                            Me.AddNewLine(False)
                        End If
                    Else
                        ' The resident is not in OldResidents, so it is sent as an add record with
                        ' the same layout as the change record.
                        Me.AddExportField("A", True)                         'Action Code
                        Me.AddExportField(Resident.ResidentIDString, True)         'Resident ID
                        Me.AddExportField(Resident.EntityID, True)                 'Entity ID
                        Me.AddExportField(Resident.Location1, True)                  'Facility
                        Me.AddExportField(Resident.FirstName, True)                'First Name
                        Me.AddExportField(Resident.MiddleName, True)               'Middle Name
                        Me.AddExportField(Resident.LastName, True)                 'Last Name
                        Me.AddExportField(Resident.Location1, True)                  'Location 1
                        Me.AddExportField(Resident.Location2, True)                  'Location 2
                        Me.AddExportField(Resident.Location3, True)                  'Location 3
                        Me.AddExportField(Resident.Location4, True)                  'Location 4
                        Me.AddNewLine(False)
                    End If
                End If
            Next
        End If

        Me.ExportFile(Nothing)          ' Create the Temp File to send
    End Sub

    ''' <summary>
    ''' Linear search that compares each stored EntityID string with the integer ID. When nothing
    ''' matches, the function's own return value is used: a default structure with EntityID set to
    ''' "" and the other fields Nothing.
    ''' </summary>
    Private Function Find(ByVal EntityID As Integer) As WesternUnionResidentImport.WesternUnionResident
        For Each SubItem As WesternUnionResidentImport.WesternUnionResident In _OldResidents
            If SubItem.EntityID = EntityID Then Return SubItem
        Next

        Find.EntityID = ""
    End Function

    Private Function AreResidentsEqual(ByVal OldWesternUnionResident As WesternUnionResidentImport.WesternUnionResident, ByVal NewWesternUnionResident As FinancialEntity) As Boolean
        ' All eight fields must match for the change record to be skipped. EntityID is left out
        ' because Find already matched on it. Commas are stripped from the new last name first, so
        ' "Smith, Jr" equals a stored "Smith Jr". And evaluates every comparison.
        Return OldWesternUnionResident.ResidentID = NewWesternUnionResident.ResidentIDString _
            And OldWesternUnionResident.FirstName = NewWesternUnionResident.FirstName _
            And OldWesternUnionResident.MiddleName = NewWesternUnionResident.MiddleName _
            And OldWesternUnionResident.LastName = NewWesternUnionResident.LastName.Replace(",", "") _
            And OldWesternUnionResident.Location1 = NewWesternUnionResident.Location1 _
            And OldWesternUnionResident.Location2 = NewWesternUnionResident.Location2 _
            And OldWesternUnionResident.Location3 = NewWesternUnionResident.Location3 _
            And OldWesternUnionResident.Location4 = NewWesternUnionResident.Location4
    End Function
End Class
