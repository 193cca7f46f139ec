''' <summary>
''' Brings the residents of the Weltarex jail system in through its web service (the
''' WeltarexInterfaceEndpoint setting): every detainee the DetaineeFull call returns opens a new
''' resident account or updates the one with the same resident ID, reopening it when it was closed.
''' With ReleaseMissing, active residents the service no longer returns are closed.
''' </summary>
Public Class WeltarexWSInterface

    ''' <summary>
    ''' Reads the whole detainee list in one call, then updates or creates each resident by trimmed
    ''' ID. A failure on one resident is logged and the loop goes on to the next. IDs are collected
    ''' case-insensitively, so with ReleaseMissing an active resident whose trimmed ID matches any
    ''' returned ID, in any case, stays open, and all other active residents are closed.
    ''' </summary>
    Public Sub ImportResidents(ByVal ReleaseMissing As Boolean)
        Dim Service As New WeltarexLANDAVELService.Service1()
        Service.Url = GlobalSettings.UserOptions.WeltarexInterfaceEndpoint
        Dim Detainees() As WeltarexLANDAVELService.CommIncellFullResult = Service.DetaineeFull()
        ' A Nothing reply ends the import before ReleaseMissing is considered, so no resident is
        ' closed. An empty array, by contrast, leaves Seen empty, and with ReleaseMissing every
        ' active resident is then closed.
        If Detainees Is Nothing Then Exit Sub

        Dim Seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each d As WeltarexLANDAVELService.CommIncellFullResult In Detainees
            ' A detainee with no ID after trimming is skipped and not added to Seen.
            Dim ID As String = If(d.InmateID, "").Trim
            If ID.Length = 0 Then Continue For
            ' The ID is added before the import attempt, so a resident whose update throws still
            ' counts as seen and is not closed.
            Seen.Add(ID)
            Try
                ImportResident(d, ID)
            Catch ex As Exception
                EventLogEntry(GetType(WeltarexWSInterface), "Weltarex import of resident " & ID & " failed: " & ex.Message, EventLogType.Error)
            End Try
        Next

        If ReleaseMissing Then
            Dim Active As New FinancialEntityList
            Active.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Resident As FinancialEntity In Active
                If Not Seen.Contains(Resident.ResidentIDString.Trim) Then Resident.CloseEntity()
            Next
        End If
    End Sub

    Private Sub ImportResident(ByVal d As WeltarexLANDAVELService.CommIncellFullResult, ByVal ID As String)
        Dim Found As New FinancialEntityList
        Dim Resident As FinancialEntity
        ' When several residents share the ID, only the first match is updated.
        Found.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ID)
        If Found.Count < 1 Then
            Resident = Found.NewEntity
        Else
            Resident = Found(0)
        End If

        Resident.ResidentIDString = ID
        ' An empty booking ID keeps the stored one, while empty name, gender and location fields
        ' overwrite the stored values with empty text.
        If Not String.IsNullOrEmpty(d.InmateBookingID) Then Resident.BookingID = d.InmateBookingID.Trim
        Resident.LastName = If(d.LastName, "").Trim
        Resident.FirstName = If(d.FirstName, "").Trim
        Resident.MiddleName = If(d.MiddleName, "").Trim
        Resident.SurName = If(d.Suffix, "").Trim
        Resident.Gender = If(d.Sex, "").Trim
        Dim DOB As Date
        ' A missing or unparsable birth date leaves the stored birthday unchanged rather than
        ' clearing it.
        If Date.TryParse(d.DateOfBirth, DOB) Then Resident.Birthday = DOB
        Resident.Location1 = If(d.Location1, "").Trim
        Resident.Location2 = If(d.Location2, "").Trim
        Resident.Location3 = If(d.Location3, "").Trim
        Resident.Location4 = If(d.Location4, "").Trim
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        ' A new resident is opened as an import dated now. An existing resident is reopened first
        ' if inactive, then updated.
        If Resident.IsNew Then
            Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", False, Date.Now, Date.Now, "", 0, 0, False)
        Else
            If Not Resident.IsActive Then Resident.ReopenEntity(False, False)
            Resident.DBUpdate(Nothing)
        End If
    End Sub
End Class
