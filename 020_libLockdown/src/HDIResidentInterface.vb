' Pulls the active inmate list from the web service at the configured endpoint and matches each
' inmate to a local resident by trimmed ID. The match is looked for first among locally active
' residents, then among all residents, and otherwise a new record is created. New or changed
' residents take the feed's fields and are opened, reopened or updated inside one database
' transaction, which is rolled back and the error rethrown on any failure. Every matched ID goes
' into _ResidentsFound, both from AreResidentsEqual and from Import. Only after the commit does
' CloseInmates release the locally active residents whose IDs are missing from that set.
Imports libLockdown.ExceptionMonitor
Imports clDatabase

''' <summary>
''' Syncs local residents with the LANDAVEL active list. It opens new residents, reopens inactive ones,
''' updates changed ones, then closes local active residents the list no longer contains.
''' </summary>
Public Class HDIResidentInterface
    ''' <summary>
    ''' Counts residents opened, reopened or updated in this run; the figure appears in the summary
    ''' log entry written by CloseInmates.
    ''' </summary>
    Dim _UpdatedResidents As Integer = 0
    ''' <summary>
    ''' Holds the IDs seen in the feed. CloseInmates releases any active resident whose ID is not
    ''' here, so every matched inmate must be added, whether it changed or not.
    ''' </summary>
    Dim _ResidentsFound As New ArrayList

    Sub Import()
        Dim _Interface As New HDIJMSInterface.lcsojms
        Dim _ActiveResidents() As HDIJMSInterface.Inmate
        Dim _LocalActiveResidents As FinancialEntityList

        _Interface.Url = GlobalSettings.UserOptions.HDIWSEndpoint

        ' Fetched before the transaction is joined, so a service failure here leaves nothing to
        ' roll back.
        _ActiveResidents = _Interface.GetActiveList

        _LocalActiveResidents = New FinancialEntityList
        _LocalActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Try

            GlobalSettings.Database.JoinTransaction()

            For Each _Inmate As HDIJMSInterface.Inmate In _ActiveResidents
                Dim _FoundResident As FinancialEntity
                Dim _ResidentList As New FinancialEntityList

                'Try to find the inmate in the list.
                _FoundResident = _LocalActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, _Inmate.id.Trim)

                If _FoundResident Is Nothing Then
                    ' Falls back to the database so that an inactive resident with the same ID is
                    ' reopened rather than duplicated; only the first match is used.
                    _ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Inmate.id.Trim)
                    If _ResidentList.Count > 0 Then
                        _FoundResident = _ResidentList(0)
                    Else
                        ' A new entity reports IsNew, so AreResidentsEqual returns False and the
                        ' open branch below is taken.
                        _FoundResident = _LocalActiveResidents.NewEntity
                    End If
                End If

                If AreResidentsEqual(_FoundResident, _Inmate) = False Then
                    _FoundResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    _FoundResident.ResidentIDString = _Inmate.id
                    _FoundResident.FirstName = _Inmate.name_first
                    _FoundResident.LastName = _Inmate.name_last
                    _FoundResident.MiddleName = _Inmate.name_middle
                    _FoundResident.BookingID = _Inmate.booking_no

                    ' An unparseable dob keeps the stored birthday, in line with
                    ' AreResidentsEqual, which ignores dob when it is not a date.
                    If IsDate(_Inmate.dob) Then
                        _FoundResident.Birthday = CDate(_Inmate.dob)
                    End If

                    _FoundResident.Location1 = _Inmate.cell
                    _FoundResident.Gender = _Inmate.sex

                    If _FoundResident.IsNew Then
                        _FoundResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, DateNow, DateNow, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    Else
                        If _FoundResident.IsActive = False Then
                            _FoundResident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                        Else
                            _FoundResident.DBUpdate()
                        End If
                    End If

                    _UpdatedResidents += 1
                    _ResidentsFound.Add(_FoundResident.ResidentIDString)
                End If
            Next

            GlobalSettings.Database.CommitTransaction()
        Catch _Ex As Exception
            ' Rolling back and rethrowing also skips CloseInmates, so a failed sync releases no
            ' one.
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

        Try
            ' Runs after the commit and outside the transaction; its failures are ignored here.
            CloseInmates()
        Catch _Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only for an existing record whose fields all match the inmate, and records that
    ''' ID in _ResidentsFound as a side effect.
    ''' </summary>
    Private Function AreResidentsEqual(ByVal Resident As FinancialEntity, ByVal Inmate As HDIJMSInterface.Inmate) As Boolean
        Dim _Result As Boolean = False

        If Resident.IsNew = False Then
            If Resident.ResidentIDString = Inmate.id AndAlso _
                Resident.FirstName = Inmate.name_first AndAlso _
                Resident.MiddleName = Inmate.name_middle AndAlso _
                Resident.LastName = Inmate.name_last AndAlso _
                Resident.BookingID = Inmate.booking_no AndAlso _
                (Not IsDate(Inmate.dob) OrElse Resident.Birthday = CDate(Inmate.dob)) AndAlso _
                Resident.Location1 = Inmate.cell AndAlso _
                Resident.Gender = Inmate.sex Then
                _Result = True
                _ResidentsFound.Add(Resident.ResidentIDString)
            End If
        End If

        Return _Result
    End Function

    Private Sub CloseInmates()
        Dim _ClosedResidents As Integer = 0

        Try
            Dim _OpenResidents As New FinancialEntityList
            _OpenResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            For Each _Resident As FinancialEntity In _OpenResidents
                ' ArrayList.Contains compares with Equals, so an ID must match exactly as it was
                ' stored from the feed.
                If _ResidentsFound.Contains(_Resident.ResidentIDString) = False Then
                    'This resident was not in the list returned from LANDAVEL.
                    _Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.ModeOfTransportation_Other, "", "Automatic Close by Interface", 0, False, Nothing, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    _ClosedResidents += 1
                End If
            Next
        Catch _Ex As Exception
            ' The first failure stops the loop; residents already released stay released, and the
            ' summary below still reports the count reached so far.
            EventLogEntry(Me.GetType, "HDI Interface Error: " & _Ex.Message, EventLogType.Error)
        End Try


        EventLogEntry(Me.GetType, "HDI Interface: " & _UpdatedResidents.ToString & " resident accounts updated. " & _ClosedResidents.ToString & " resident accounts closed.", EventLogType.Information)
    End Sub


End Class
