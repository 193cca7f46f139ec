' Imports comma-separated resident lines and either admits, updates or releases the matching
' residents. ProcessImportLine parses each line with ParseCAImportLine, which reads fields by
' fixed column index. It skips lines with an empty resident ID and otherwise finds or creates the
' resident by that ID. The public _ReleaseImport flag selects the mode: false opens inactive
' residents and updates active ones, true releases each resident. AfterImport raises
' importcomplete when the run ends.
Imports System.Globalization

Public Class clComputerArtsImport
    Inherits TFFileFromString

    Public Event importcomplete()
    ''' <summary>
    ''' Must be set before the import starts, because every line reads it to choose between
    ''' admitting and releasing.
    ''' </summary>
    Public _ReleaseImport As Boolean = False


    ''' <summary>
    ''' The parser uses literal indexes rather than this enum: column 0 becomes JailNumber, 6
    ''' BookingNumber, 7 ResidentID, 8 the booking date, 9 Gender and 10 Race.
    ''' </summary>
    Public Enum ComputerArtsImportFormat
        SiteID = 0
        FirstName
        MiddleName
        LastName
        BirthDate
        SSN
        AccountNumber
        IDNumber
        BookinDate
        Gender
        Race
        ReleaseDate
    End Enum
    Private Structure ImportLine
        Dim MiddleName As String
        Dim LastName As String
        Dim FirstName As String
        Dim Suffix As String
        Dim Birthday As DateTime

        Dim ResidentID As String
        Dim JailNumber As String

        Dim Race As String
        Dim Gender As String
        Dim Status As String

        Dim BookingNumber As String
        Dim BookingDate As DateTime
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim CAImportLine As ImportLine
        Dim resList As New FinancialEntityList

        CAImportLine = ParseCAImportLine(Line, LineNumber)

        ' The check runs on the untrimmed value, so an ID made only of spaces passes and is then
        ' searched as an empty string.
        If CAImportLine.ResidentID <> "" Then
            resList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CAImportLine.ResidentID.Trim)
            Dim res As FinancialEntity

            If resList.Count < 1 Then
                res = resList.NewEntity
            Else
                res = resList.Item(0)
            End If

            res.ResidentIDString = CAImportLine.ResidentID.Trim
            res.LastName = CAImportLine.LastName
            res.FirstName = CAImportLine.FirstName
            res.MiddleName = CAImportLine.MiddleName
            ' The birthday is always overwritten, so an unparsable date stores DateTime.MinValue
            ' over an existing value.
            res.Birthday = CAImportLine.Birthday
            res.PrivilegeLevel = 5
            res.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

            res.Gender = CAImportLine.Gender
            ' Matching is exact and case-sensitive: only uppercase W, B and H are recognised, and
            ' anything else becomes Unspecified.
            If CAImportLine.Race = "W" Then
                res.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            ElseIf CAImportLine.Race = "B" Then
                res.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf CAImportLine.Race = "H" Then
                res.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Else
                res.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If

            res.BookingID = CAImportLine.BookingNumber
            res.BookInDate = CAImportLine.BookingDate

            ' In release mode every resident, including a newly created one, goes through
            ' ReleaseResidentOrig. Otherwise residents that are not active are opened with the
            ' admit kit options, and active ones are saved.
            If Not _ReleaseImport AndAlso Not res.IsActive Then
                res.OpenEntity(db, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", GlobalSettings.UserOptions.AdmitKitEnabled, DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            ElseIf _ReleaseImport Then

                res.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Import, "", "", 0, False, 0, False, modMisc.DateNow, modMisc.DateNow, "", 0, 0, Nothing, False)
            Else
                res.DBUpdate()
            End If
        End If
    End Function

    Private Function ParseCAImportLine(Line As String, LineNumber As Integer) As ImportLine

        ' Index 10 is the highest column read, so a line with fewer than 11 comma-separated fields
        ' throws IndexOutOfRangeException.
        Dim ca() As String = Line.Split(","c)

        Dim ImportLine As ImportLine

        Dim birthday As System.DateTime
        ' For example, "03151980" parses as 15 March 1980; any other shape leaves Birthday at its
        ' default.
        If System.DateTime.TryParseExact(ca(4), "MMddyyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, birthday) Then
            ImportLine.Birthday = birthday
        End If

        ImportLine.FirstName = ca(1)
        ImportLine.MiddleName = ca(2)
        ImportLine.LastName = ca(3)
        ImportLine.ResidentID = ca(7)
        ImportLine.JailNumber = ca(0)

        '...Parse Booking booking info: date, booking number
        ImportLine.BookingNumber = ca(6)

        ' Race is the only field trimmed here, so spaces around the other fields are stored as
        ' given.
        ImportLine.Race = ca(10).Trim
        ImportLine.Gender = ca(9)

        Dim bookingDate As System.DateTime
        If System.DateTime.TryParseExact(ca(8), "MMddyyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, bookingDate) Then
            ImportLine.BookingDate = bookingDate
        End If

        Return ImportLine

    End Function

    Protected Overrides Function AfterImport() As String
        Dim al As New TransactionList

        ' Listeners are told the whole file has been processed.
        RaiseEvent importcomplete()

    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

End Class
