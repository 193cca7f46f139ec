' Reads comma-separated resident lines and creates or updates one resident record per line. Each
' line is parsed into the shared _Line and matched on its normalized booking number. The matched
' or new entity is overwritten with the file's name, gender and location values. A new entity is
' then opened, while an existing one is saved and reopened if it is inactive. AfterImport only
' raises ImportComplete.
Imports libDebitCards
Public Class TiberonIO
    Inherits TFFileFromString
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim E As FinancialEntity
        Dim ECs As New ContactList
        Dim EC As Contact
        Dim ErrorMessage As String = ""
        Dim Fields As String()
        _Line = ParseCyrelorResidentLine(Line, LineNumber)

        ' The booking number is the only match key, and when the search returns rows only the
        ' first is updated.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.BookingNumber.Trim())
        If _Residents.Count < 1 Then
            E = _Residents.NewEntity()
        Else
            E = _Residents(0)
        End If
        E.ResidentIDString = _Line.BookingNumber.Trim()
        E.LastName = _Line.LastName.Trim()
        E.FirstName = _Line.FirstName.Trim()
        E.MiddleName = _Line.MiddleName.Trim()
        E.Gender = _Line.Gender.Trim()
        ' Every imported resident gets privilege level 5 and the Resident group, overwriting what
        ' an existing record held.
        E.PrivilegeLevel = 5
        E.Location1 = _Line.Facility.Trim()
        E.Location2 = _Line.Pod.Trim()
        E.Location3 = _Line.Cell.Trim()
        E.Location4 = _Line.Bed.Trim()
        E.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' DOB stays Date.MinValue when the file's date was not 8 characters long, so the stored
        ' birthday is kept.
        If _Line.DOB <> Date.MinValue Then E.Birthday = _Line.DOB
        ' Only codes 1 to 5 set EthnicCode. A blank, non-numeric or other code leaves the existing
        ' value unchanged.
        If IsNumeric(_Line.EthnicGroup) Then
            Select Case CInt(_Line.EthnicGroup)
                Case 1
                    E.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case 2
                    E.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case 3
                    E.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case 4
                    E.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case 5
                    E.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
                Case Else
            End Select
        End If
        ' New entities are opened with the Import add type and both admit-kit options. Existing
        ' ones are saved first, and an inactive one is then reopened with the second admit-kit
        ' option.
        If E.IsNew Then
            E.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            E.DBUpdate(Nothing)
            If Not E.IsActive Then
                E.ReopenEntity(True, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
            End If
        End If
        Return Nothing
    End Function

    Protected Overrides Function BeforeImport() As String
        Return Nothing
    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
        Return Nothing
    End Function

    Public Enum CyrelorResidentFormat As Integer
        BookingNumber = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Facility = 4
        Pod = 5
        Cell = 6
        Bed = 7
        DOB = 8
        Gender = 9
        EthnicGroup = 10
        EyeColor = 11
        HairColor = 12
        InmateNumber = 13
        Address = 14
        City = 15
        State = 16
        ZIP = 17
        Phone = 18
        SSN = 19
        JacketNumber = 20
    End Enum

    Public Event ImportComplete()

    Private Structure ImportLine
        Public BookingNumber As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String

        Public Facility As String
        Public Pod As String
        Public Cell As String
        Public Bed As String

        Public DOB As Date
        Public Gender As String
        Public EthnicGroup As String
        Public EyeColor As String
        Public HairColor As String
    End Structure

    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Fields As String()
        Dim DateString As String
        Dim TheData As ImportLine
        ' The line is split on plain commas, so a comma inside a quoted value shifts every later
        ' field. At least 13 fields are required, and columns 13 to 20 of CyrelorResidentFormat
        ' are never read.
        Fields = Line.Split(",")
        ' Booking numbers lose quotes and dashes, then leading J's, then leading P's. "J-12-345"
        ' becomes 12345, while PJ7 becomes J7 because the J pass runs before the P pass.
        TheData.BookingNumber = Fields(0).Trim(""""c).Replace("-", "")
        TheData.BookingNumber = TheData.BookingNumber.TrimStart("J"c)
        TheData.BookingNumber = TheData.BookingNumber.TrimStart("P"c)
        TheData.LastName = Fields(1).Trim(""""c)
        TheData.FirstName = Fields(2).Trim(""""c)
        TheData.MiddleName = Fields(3).Trim(""""c)
        TheData.Facility = Fields(4).Trim(""""c)
        TheData.Pod = Fields(5).Trim(""""c)
        TheData.Cell = Fields(6).Trim(""""c)
        TheData.Bed = Fields(7).Trim(""""c)
        DateString = Fields(8).Trim(""""c)
        ' An 8-character value that is not a valid yyyyMMdd date makes ParseExact throw. Any other
        ' length leaves DOB unset.
        If DateString.Length = 8 Then TheData.DOB = Date.ParseExact(DateString, "yyyyMMdd", Globalization.DateTimeFormatInfo.InvariantInfo)
        TheData.Gender = Fields(9).Trim(""""c)
        TheData.EthnicGroup = Fields(10).Trim(""""c)
        TheData.EyeColor = Fields(11).Trim(""""c)
        TheData.HairColor = Fields(12).Trim(""""c)

        Return TheData

    End Function

End Class
