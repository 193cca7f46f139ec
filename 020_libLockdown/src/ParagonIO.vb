' Imports a resident roster file, creating or updating one resident per line and releasing
' residents whose first location reads RELEASED. BeforeImport snapshots the active residents.
' ProcessImportLine parses each line, finds the resident by inmate ID or booking ID, saves only
' when CompareResidents sees a difference, and queues released IDs. AfterImport then releases the
' queued residents found in the snapshot and raises ImportComplete.
Imports System.Text.RegularExpressions
Imports System.Globalization

Public Class ParagonIO

    Inherits TFFileFromString

    Event ImportComplete()

    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Holds the resident ID strings from RELEASED lines; it is filled during line processing and
    ''' read by AfterImport.
    ''' </summary>
    Private _InmatesToRelease As New ArrayList
    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' Reset for each updated line, so the save step can tell a release apart from an inactive
    ''' resident who is coming back.
    ''' </summary>
    Private _ReleaseResident As Boolean = False

    Private _Line As ImportLine

    ''' <summary>
    ''' Field positions of an input line, which match the indexes ParseSmartResidentLine reads.
    ''' </summary>
    Enum ParagonIOFormat
        InmateID
        LastName
        FirstName
        MiddleName
        Hall
        Cell
        Bed
        UKNOWN
        DOB
        Gender
        Ethnic_Group
        Eyes
        Hair
    End Enum

    ''' <summary>
    ''' Numeric race codes in field 10, by position: 0 is Unknown and 6 is Other.
    ''' </summary>
    Enum ParagonEthnicGroup
        Unknown
        White
        Black
        Hispanic
        Asian
        AmericanIndian
        Other
    End Enum

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim RType As String = ""
        Dim ErrorCount As Integer = 0

        Dim ThisTD As InterfaceTransactionDetailList = New InterfaceTransactionDetailList

        Dim ThisResident As FinancialEntity = Nothing
        Dim ParseLine As New ImportLine

        'get this person
        'check for bookingId
        'if no resident id

        ParseLine = ParseSmartResidentLine(Line, LineNumber)

        ' Lookup order is the inmate ID as given, then without leading zeros, then as a booking
        ' ID. When all three find nothing, a new entity is created.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.InmateID.Trim)
        If _Residents.Count < 1 Then _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParseLine.InmateID.TrimStart("0").Trim)
        If _Residents.Count < 1 Then _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ParseLine.InternalBookingID.Trim)

        If _Residents.Count < 1 Then
            ThisResident = _Residents.NewEntity
        Else
            ThisResident = _Residents(0)
        End If

        ' Existing residents whose data matches the line are left untouched; any difference
        ' rewrites every mapped field.
        If ThisResident.IsNew OrElse Not CompareResidents(ThisResident, ParseLine) Then

            With ThisResident
                .EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                .FirstName = ParseLine.FirstName.Trim()
                .LastName = ParseLine.LastName.Trim()
                .MiddleName = ParseLine.MiddleName.Trim()
                ' Only F, in any letter case, maps to female; anything else, including a blank,
                ' becomes M.
                If String.Compare(ParseLine.Sex.Trim(), "F", True) = 0 Then
                    .Gender = "F"
                Else
                    .Gender = "M"
                End If
                ' Unknown and Other both become Unspecified; a code outside the enum leaves the
                ' stored ethnic code unchanged.
                Select Case ParseLine.Race
                    Case ParagonEthnicGroup.Unknown
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
                    Case ParagonEthnicGroup.White
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.White
                    Case ParagonEthnicGroup.AmericanIndian
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
                    Case ParagonEthnicGroup.Asian
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                    Case ParagonEthnicGroup.Black
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                    Case ParagonEthnicGroup.Hispanic
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                    Case ParagonEthnicGroup.Other
                        .EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
                End Select

                .Location1 = ParseLine.Location1.Trim()
                .Location2 = ParseLine.Location2.Trim()
                .Location3 = ParseLine.Location3.Trim()
                .Location4 = ""
                ' A stored social security ID with 1 to 8 characters, once dashes at its ends are
                ' trimmed, is treated as partial and cleared.
                If .SocialSecurityID.Trim.Trim("-").Length > 0 AndAlso .SocialSecurityID.Trim.Trim("-").Length < 9 Then .SocialSecurityID = ""
                .ResidentIDString = ParseLine.InmateID.Trim()
                If ParseLine.InternalBookingID.Length > 0 Then .BookingID = ParseLine.InternalBookingID.Trim
                If IsDate(ParseLine.DateofBirth) Then .Birthday = CDate(ParseLine.DateofBirth)
                ' For a resident without a PIN, the default is the two-digit birth month followed
                ' by the two-digit birth year, so month 3 and year 1985 give 0385.
                If .PhonePassword = 0 AndAlso IsDate(ParseLine.DateofBirth) Then .PhonePassword = String.Concat(.Birthday.Month.ToString.PadLeft(2, "0"c), .Birthday.ToString("yy")).ToString
                _ReleaseResident = False
                If ParseLine.Location1.Trim.ToUpper = "RELEASED" Then
                    .IsActive = False

                    _ReleaseResident = True

                    _InmatesToRelease.Add(.ResidentIDString)
                End If

                If .IsNew Then .OpenEntity(Globals.GlobalSettings.Database, ErrorCount, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)

                ' An inactive resident on a non-release line is reopened; released and active
                ' residents are just saved.
                If Not .IsActive AndAlso Not _ReleaseResident Then

                    .ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)

                Else

                    .DBUpdate(Nothing)

                End If

            End With

        Else

            'no change
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Returns True only if the IDs, names, three locations and birth date all match after
    ''' trimming, and the stored social security ID is empty or longer than 8 characters once dashes
    ''' at its ends are trimmed. Sex is compared exactly, without trimming or case folding.
    ''' </summary>
    Private Function CompareResidents(ByVal Resident As FinancialEntity, ByVal Parseline As ImportLine) As Boolean

        Dim Same As Boolean = False
        With Resident

            If (.ResidentIDString.Trim = Parseline.InmateID.Trim AndAlso .BookingID.Trim = Parseline.InternalBookingID.Trim AndAlso _
                      .FirstName.Trim = Parseline.FirstName.Trim AndAlso _
                      .MiddleName.Trim = Parseline.MiddleName.Trim AndAlso _
                      .LastName.Trim = Parseline.LastName.Trim _
                      AndAlso
                      Parseline.Location1.Trim = .Location1.Trim _
                      AndAlso
                      Parseline.Location2.Trim = .Location2.Trim _
                      AndAlso
                      Parseline.Location3.Trim = .Location3.Trim _
                      AndAlso
                      CDate(Parseline.DateofBirth) = .Birthday _
                      AndAlso
                      Parseline.Sex = .Gender _
                      AndAlso
                      ((.SocialSecurityID IsNot Nothing AndAlso .SocialSecurityID.Trim.Trim("-").Length > 8) OrElse .SocialSecurityID.Trim.Trim("-").Length <= 0)) Then
                Same = True
            End If
        End With

        Return Same

    End Function

    Protected Overrides Function BeforeImport() As String

        ' The snapshot is taken before any line runs, so residents made inactive during the import
        ' are still in it when AfterImport releases them.
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Return Nothing

    End Function

    Protected Overrides Function AfterImport() As String

        If _InmatesToRelease.Count > 0 Then

            ' Only residents who were active at the start are released here; a RELEASED line for
            ' anyone else only marks that resident inactive.
            For Each entity In _ActiveInmates
                If _InmatesToRelease.Contains(entity.ResidentIDString) Then
                    entity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Other, "", "Automatic Interface Release", 0, False, 0, False,
                                               modMisc.DateNow, modMisc.DateNow, "", 0, 0,
                                               Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                End If
            Next
        End If

        RaiseEvent ImportComplete()

        Return Nothing

    End Function

    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        Dim FieldSet() As String = Nothing

        ' Splits only on commas followed by an even number of double quotes, meaning commas
        ' outside quoted fields. For example, "Smith, Jr",John gives two fields, and each field's
        ' surrounding quotes are trimmed afterwards.
        Dim strPattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim otherReg As New Regex(strPattern)

        FieldSet = otherReg.Split(Line)

        ' Field 0 feeds both the booking ID and the inmate ID. A line needs at least 11 fields,
        ' since fewer make an index lookup throw, and a non-numeric race field also throws.
        ParseSmartResidentLine.InternalBookingID = FieldSet(0).Trim(Chr(34))
        ParseSmartResidentLine.InmateID = FieldSet(0).Trim(Chr(34))
        ParseSmartResidentLine.LastName = FieldSet(1).Trim(Chr(34))
        ParseSmartResidentLine.FirstName = FieldSet(2).Trim(Chr(34))
        ParseSmartResidentLine.MiddleName = FieldSet(3).Trim(Chr(34))
        ParseSmartResidentLine.Race = CInt(FieldSet(10).Trim(Chr(34)))
        ParseSmartResidentLine.Sex = FieldSet(9).Trim(Chr(34))

        Try
            ' The date must be in yyyyMMdd form, such as 19850307. It is turned back into text in
            ' the current culture, and a bad value leaves DateofBirth unset.
            ParseSmartResidentLine.DateofBirth = DateTime.ParseExact(FieldSet(8).Trim(Chr(34)), "yyyyMMdd", CultureInfo.InvariantCulture).ToString
        Catch expE As Exception
        End Try

        ParseSmartResidentLine.Location1 = FieldSet(4).Trim(Chr(34))
        ParseSmartResidentLine.Location2 = FieldSet(5).Trim(Chr(34))
        ParseSmartResidentLine.Location3 = FieldSet(6).Trim(Chr(34))

        Return ParseSmartResidentLine

    End Function

    Private Structure ImportLine

        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Race As ParagonEthnicGroup 'paragon race
        Dim Sex As String
        Dim DateofBirth As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String

    End Structure

End Class
