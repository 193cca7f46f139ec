''' <summary>
''' Brings active resident accounts into line with a semicolon-separated roster of ID, names and
''' location. BeforeImport caches active residents, and each ProcessImportLine finds or creates the
''' account for the line's ID, updating it when CompareInformationFields returns True. Every line's
''' ID goes into _FoundInmates. AfterImport then calls CloseInactive, which releases or marks as
''' released the active residents missing from the roster. _UpdatedOrClosed counts changes from both
''' phases and is logged once at the end.
''' </summary>
Public Class ObvotroLANDAVELInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Column order of a roster line. PrivilegeLevel, column 5, is never read by the parser.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InmateID = 0
        LastName
        FirstName
        MiddleName
        Location
        PrivilegeLevel
        Purchase
    End Enum

    Private Structure ImportLine
        Dim InmateID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location As String
        Dim PrivilegeLevel As String
        Dim Purchase As String
    End Structure

    Private _Residents As New FinancialEntityList
    Private _FoundInmates As New ArrayList
    Private _Line As ImportLine ' Last line imported
    ''' <summary>
    ''' Counts accounts opened, reopened, saved, released or relabelled. It is logged only when
    ''' above zero.
    ''' </summary>
    Private _UpdatedOrClosed As Integer = 0

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim LineString As String = ""
        Dim strResident As String()
        Dim objLine As ImportLine
        objLine = ParseSmartResidentLine(Line, LineNumber)

        ' The cache holds only active residents, so a database search by ID follows. That search
        ' can return an inactive account, which is why the reopen branch exists.
        Dim FE As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, objLine.InmateID.Trim)

        If FE Is Nothing Then
            Dim fl As New FinancialEntityList
            fl.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, objLine.InmateID.Trim)
            If fl.Count < 1 Then
                ' A new entity reports IsNew, so the branch below opens it rather than saving it.
                FE = fl.NewEntity
            Else
                FE = fl.Item(0)
            End If
        End If

        ' On True, fields are copied, the account is opened, reopened or saved, and it is counted.
        ' On False, the account is left as it is.
        If FE.CompareInformationFields(objLine.InmateID,
                                        Nothing,
                                        objLine.FirstName, objLine.MiddleName, objLine.LastName,
                                        Nothing, Nothing,
                                        Nothing, Nothing,
                                        objLine.Location,
                                        Nothing, Nothing, Nothing,
                                        True,
                                        Nothing, Nothing, Nothing,
                                        objLine.InmateID,
                                        Nothing, Nothing, 0) Then
            FE.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            FE.FirstName = objLine.FirstName.Trim
            FE.LastName = objLine.LastName.Trim
            FE.MiddleName = objLine.MiddleName.Trim
            FE.Location1 = objLine.Location.Trim
            FE.ResidentIDString = objLine.InmateID.Trim
            ' PhoneOrderID is given the same trimmed ID as ResidentIDString.
            FE.PhoneOrderID = objLine.InmateID.Trim
            If FE.IsNew Then
                FE.OpenEntity(GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            ElseIf Not FE.IsActive Then
                FE.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
            Else
                FE.DBUpdate(Nothing)
            End If
            _UpdatedOrClosed += 1
        End If

        ' Every line's ID is added, whether or not it changed anything, so an unchanged resident
        ' still counts as present and is not released.
        _FoundInmates.Add(objLine.InmateID)

    End Function

    Protected Overrides Function BeforeImport() As String
        ' Fills the lookup cache used by ProcessImportLine.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String
        Try
            ' Errors here are logged and not rethrown so the log entry and ImportComplete still happen.
            Call Me.CloseInactive()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Obvotro Interface automatic release failed: " & ex.ToString, EventLogType.Error)
        End Try


        ' An import that changes nothing writes no information entry.
        If _UpdatedOrClosed > 0 Then
            EventLogEntry(Me.GetType, "Obvotro Interface updated or closed " & _UpdatedOrClosed.ToString & " accounts.", EventLogType.Information)
        End If

        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    Private Function ParseSmartResidentLine(Line As String, LineNumber As Integer) As ImportLine
        Dim strAryLine() As String
        Dim Delim() As Char = ";".ToCharArray

        ' A line needs at least seven fields, since index 6 is read. Fewer fields raise
        ' IndexOutOfRangeException before any account is touched.
        strAryLine = Line.Split(Delim)


        Dim objLine As ImportLine
        With objLine
            .InmateID = strAryLine(0).Trim
            .LastName = strAryLine(1).Trim
            .FirstName = strAryLine(2).Trim
            .MiddleName = strAryLine(3).Trim
            .Location = strAryLine(4).Trim
            ' Purchase is the only field kept without trimming.
            .Purchase = strAryLine(6)
        End With

        Return objLine
    End Function

    Private Sub CloseInactive()

        ' With two or fewer IDs, for example an empty or header-only file, no resident is
        ' released.
        If _FoundInmates.Count > 2 Then
            ' Reloads active residents so that accounts opened or reopened during this import are
            ' included. Those accounts are already in _FoundInmates, so they stay untouched.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each fe As FinancialEntity In _Residents
                If _FoundInmates.Contains(fe.ResidentIDString) Then
                Else
                    'release it
                    If fe.GetPrimaryAccountBalance = 0 Then
                        _UpdatedOrClosed += 1
                        fe.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Other, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, False, 0L, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))
                    Else
                        If fe.Location1 <> "RELEASED" Then
                            _UpdatedOrClosed += 1
                            fe.Location1 = "RELEASED"
                            fe.Location2 = ""
                            fe.Location3 = ""
                            fe.Location4 = ""
                            fe.DBUpdate(Nothing)
                        End If
                    End If

                End If
            Next
        End If

    End Sub
End Class
