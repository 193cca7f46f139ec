' Brings resident FinancialEntity records in line with a comma-separated roster, keyed on the
' inmate number stored as ResidentIDString. ProcessImportLine parses each line, finds or creates
' the entity, rewrites it when its fields differ, acts on the line's status and records the ID in
' _FoundResidents. BeforeImport and AfterImport load the active residents. AfterImport can then
' release every active resident whose ID never appeared, logs the update and close counts, and
' raises ImportComplete.
Imports clDatabase
Imports System.IO.Path
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class SoutheasternSoftwareResidentImport
    Inherits TFFileFromString

    Public Enum CyrelorResidentFormat
        InmateNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        EthnicGroup = 4
        Gender = 5
        DOB = 6
        SSN = 7
        Location = 8
        Status = 9
    End Enum

    Private Structure ImportLine
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim DOB As DateTime
        Dim Gender As String
        Dim EthnicGroup As String
        Dim InmateNumber As String
        Dim Status As String
        Dim Location As String
        Dim SSN As String
    End Structure

    ''' <summary>
    ''' BeforeImport and AfterImport fill this with every active resident, but ProcessImportLine
    ''' reuses it for each line's single-ID lookup, so what it holds depends on which step ran last.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    ''' <summary>
    ''' Holds the ID of every line that reached the lookup, changed or not; CloseInactiveInmates
    ''' treats an active resident missing from here as no longer on the roster.
    ''' </summary>
    Private _FoundResidents As New ArrayList

    Public Event ImportComplete()

    Private _ClosedResidents As Integer = 0
    Private _UpdatedResidents As Integer = 0

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim MyEntity As FinancialEntity
        Dim rsContact As New ContactList
        Dim rsC As Contact
        Dim astr() As String
        Dim MyLine As ImportLine
        Dim strError As String = ""

        ' Lines without a comma are skipped, and so is line number 0, so a header row there or a
        ' blank line never reaches the parser.
        If Line.Split(",").Length > 1 AndAlso LineNumber > 0 Then
            MyLine = ParseCyrelorResidentLine(Line, LineNumber)

            'Instructions:
            '1.  The Account Number in our system is the Inmate Number in Cyrelor's system.
            '2.  If the name changes, or the Tier/Cell changes, or the Date of Birth changes, change those values in your database.

            'Called from;  TFFile

            'Import RESIDENT data

            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, MyLine.InmateNumber.Trim)

            ' An ID with no match creates a new entity at privilege level 5, while a matched
            ' entity keeps its current level.
            If _Residents.Count < 1 Then
                MyEntity = _Residents.NewEntity()
                'new residents are minimal right away
                MyEntity.PrivilegeLevel = 5
            Else
                MyEntity = _Residents.Item(0)
            End If

            ' A new entity always takes the line's values. An existing one is rewritten and its
            ' status acted on only when CompareInformationFields returns True; otherwise it is
            ' just recorded as found.
            If MyEntity.IsNew OrElse MyEntity.CompareInformationFields(MyLine.InmateNumber.Trim, Nothing, MyLine.FirstName.Trim, MyLine.MiddleName.Trim, MyLine.LastName.Trim, Nothing, MyLine.EthnicGroup, MyLine.DOB, Nothing, MyLine.Location.Trim, Nothing, Nothing, Nothing, True, MyLine.SSN.Trim, Nothing, Nothing, Nothing, Nothing, MyLine.Gender.Trim, 0) Then
                MyEntity.ResidentIDString = MyLine.InmateNumber.Trim
                MyEntity.LastName = MyLine.LastName.Trim
                MyEntity.FirstName = MyLine.FirstName.Trim
                MyEntity.MiddleName = MyLine.MiddleName.Trim
                MyEntity.Gender = MyLine.Gender.Trim
                MyEntity.Location1 = MyLine.Location.Trim
                MyEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                ' The parser stores the enum's number as text in EthnicGroup, so CInt turns it
                ' back into that number.
                MyEntity.EthnicCode = CInt(MyLine.EthnicGroup)
                MyEntity.SocialSecurityID = MyLine.SSN.Trim
                ' 1 January 1900 is what the parser stores when the date cannot be read, so an
                ' existing birthday is kept rather than overwritten with it; a new entity takes
                ' the value either way.
                If MyEntity.IsNew OrElse MyLine.DOB <> New DateTime(1900, 1, 1) Then
                    MyEntity.Birthday = MyLine.DOB
                End If

                If MyEntity.IsNew Then
                    MyEntity.OpenEntity(
                            Globals.GlobalSettings.Database,
                            0,
                            Transaction.AddTypeEnum.Import,
                            "",
                            Globals.GlobalSettings.UserOptions.AdmitKitEnabled,
                            Date.Now,
                            Date.Now,
                            "",
                            0, 0,
                            Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled
                        )
                Else
                    ' Status is upper-cased before comparing, so "Active" or "active" counts. An
                    ' inactive entity whose line is also not active reaches the empty branch,
                    ' where no save call is made.
                    If Not MyEntity.IsActive AndAlso MyLine.Status.ToUpper = "ACTIVE" Then
                        MyEntity.ReopenEntity(False, False)
                    ElseIf MyEntity.IsActive AndAlso MyLine.Status.ToUpper = "ACTIVE" Then
                        MyEntity.DBUpdate()
                    ElseIf MyEntity.IsActive AndAlso MyLine.Status.ToUpper <> "ACTIVE" Then
                        ' An active resident marked not active is released automatically only at a
                        ' zero primary balance; with money still on account the changes are saved
                        ' and the resident stays active.
                        If MyEntity.GetPrimaryAccountBalance = 0 Then
                            MyEntity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.ReleasedAdmin, "", "AUTOMATIC RELEASE", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing,
                             Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                        Else
                            MyEntity.DBUpdate()
                        End If
                    Else
                        'do nothing - no change
                    End If

                End If

                _UpdatedResidents += 1

                _FoundResidents.Add(MyEntity.ResidentIDString)
            Else
                _FoundResidents.Add(MyEntity.ResidentIDString)

                'nothing changed
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String
        ' Reloads the full active set, because the per-line lookups in ProcessImportLine reused
        ' _Residents and the close sweep must walk every active resident.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        If Globals.GlobalSettings.UserOptions.SoutheasternSoftwareSyncCloseResidentsEnabled Then
            CloseInactiveInmates()
        End If

        EventLogEntry(Me.GetType, "Southern Software Sync: Updated " & _UpdatedResidents.ToString & " residents and closed " & _ClosedResidents.ToString & " residents.", EventLogType.Information)
        RaiseEvent ImportComplete()
    End Function


    ''' <summary>
    ''' Releases each active resident whose ID did not appear in the file, but only when more than
    ''' five IDs were found, so an empty or nearly empty file cannot close the whole population.
    ''' Each one has non-empty locations cleared, active bonds cancelled, is released, and is reset
    ''' to privilege level 5.
    ''' </summary>
    Private Sub CloseInactiveInmates()
        Dim resident As FinancialEntity
        'close inactive inmates to match what's in their jail system

        If _FoundResidents.Count > 5 Then
            For Each resident In _Residents
                If Not _FoundResidents.Contains(resident.ResidentIDString) Then
                    If (resident.Location1 & resident.Location2 & resident.Location3 & resident.Location4).Length > 0 Then
                        resident.Location1 = ""
                        resident.Location2 = ""
                        resident.Location3 = ""
                        resident.Location4 = ""
                        resident.DBUpdate()
                    End If

                    'void bonds and release them
                    Try
                        Dim tl As New TransactionList
                        tl.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, resident.EntityID)
                        tl.LoadDetailList()
                        For Each tr As Transaction In tl
                            Transaction.CancelBond(tr, tr.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")
                        Next

                        resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.ReleasedAdmin, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled, False, False)
                        resident.PrivilegeLevel = 5
                        resident.DBUpdate()

                        _ClosedResidents += 1
                    Catch Ex As Exception
                        ' A failure for one resident is logged and the loop moves on; that
                        ' resident is not counted and may be left partly processed, for example
                        ' with some bonds already cancelled.
                        EventLogEntry(Me.GetType, "Southern Software Sync: Could not close resident " & resident.ResidentIDString & ": " & Ex.Message, EventLogType.Information)
                    End Try

                End If
            Next
        End If
    End Sub

    Private Function ParseCyrelorResidentLine(Line As String, LineNumber As Integer) As ImportLine
        ' Splits on a comma only when an even number of quote characters follows it, keeping
        ' commas inside quotes; A,"Doe, John",B yields three fields. A line with fewer than ten
        ' fields throws when a missing position is read.
        Dim SearchString As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim Regex1 As New Regex(SearchString)
        Dim FieldArray() As String = Regex1.Split(Line)
        Dim ReturnValue As New ImportLine

        ReturnValue.FirstName = FieldArray(CyrelorResidentFormat.FirstName).Trim(Char.Parse(""""))
        ReturnValue.LastName = FieldArray(CyrelorResidentFormat.LastName).Trim(Char.Parse(""""))
        ReturnValue.MiddleName = FieldArray(CyrelorResidentFormat.MiddleName).Trim(Char.Parse(""""))
        Try
            ' Expects eight digits as year, month, day, so 19800215 becomes 15 February 1980;
            ' anything else, including an empty field, falls to the 1900-01-01 marker that
            ' ProcessImportLine checks for.
            ReturnValue.DOB = DateTime.ParseExact(FieldArray(CyrelorResidentFormat.DOB).Trim(Char.Parse("""")), "yyyyMMdd", CultureInfo.InvariantCulture)

        Catch ex As Exception
            ReturnValue.DOB = New DateTime(1900, 1, 1)
        End Try
        ReturnValue.Gender = FieldArray(CyrelorResidentFormat.Gender).Trim(Char.Parse(""""))
        ReturnValue.EthnicGroup = FieldArray(CyrelorResidentFormat.EthnicGroup).Trim(Char.Parse(""""))
        ReturnValue.InmateNumber = FieldArray(CyrelorResidentFormat.InmateNumber).Trim(Char.Parse(""""))
        ReturnValue.SSN = FieldArray(CyrelorResidentFormat.SSN).Trim(Char.Parse(""""))
        ReturnValue.Location = FieldArray(CyrelorResidentFormat.Location).Trim(Char.Parse(""""))
        ReturnValue.Status = FieldArray(CyrelorResidentFormat.Status).Trim(Char.Parse(""""))

        ' The letter is compared after trimming and upper-casing, W and C both map to White, and
        ' any other letter or an empty field maps to Unspecified.
        If ReturnValue.EthnicGroup IsNot Nothing Then
            If ReturnValue.EthnicGroup.ToUpper.Trim = "B" Then
                ReturnValue.EthnicGroup = FinancialEntity.EthnicGroupEnum.Black
            ElseIf ReturnValue.EthnicGroup.ToUpper.Trim = "W" OrElse ReturnValue.EthnicGroup.ToUpper.Trim = "C" Then
                ReturnValue.EthnicGroup = FinancialEntity.EthnicGroupEnum.White
            ElseIf ReturnValue.EthnicGroup.ToUpper.Trim = "H" Then
                ReturnValue.EthnicGroup = FinancialEntity.EthnicGroupEnum.Hispanic
            ElseIf ReturnValue.EthnicGroup.ToUpper.Trim = "A" Then
                ReturnValue.EthnicGroup = FinancialEntity.EthnicGroupEnum.Oriental
            Else
                ReturnValue.EthnicGroup = FinancialEntity.EthnicGroupEnum.Unspecified
            End If
        End If

        Return ReturnValue
    End Function
End Class
