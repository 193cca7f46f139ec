''' <summary>
''' Imports semicolon-separated resident lines, matched and stored by internal booking ID.
''' </summary>
Public Class CJMSIO
    Inherits TFFileFromString

#Region "Parsing structures"
    ''' <summary>
    ''' Indexes into Split(";"). A line with fewer than 10 fields throws IndexOutOfRangeException.
    ''' </summary>
    Public Enum CJMSResidentFormat
        ''' <summary>
        ''' Each value is a zero-based position in the split line, so the file's field order is set
        ''' here and not by the order of the ImportLine members. For example, Sex is the fifth field
        ''' and Race is the eighth.
        ''' </summary>
        InternalBookingID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Sex = 4
        Location1 = 5
        DateofBirth = 6
        Race = 7
        BookinDate = 8
        DriversLicense = 9
    End Enum
    ''' <summary>
    ''' Holds the raw, untrimmed text of one line. Trimming and conversion happen later in
    ''' ProcessImportLine, so values like DriversLicense reach the entity exactly as they were
    ''' split.
    ''' </summary>
    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Sex As String
        Dim Location1 As String
        Dim DateofBirth As String
        Dim Race As String
        Dim BookinDate As String
        Dim DriversLicense As String
    End Structure

#End Region
    ''' <summary>
    ''' One list is reused for every line. Each line's DBFind result is read from it straight away,
    ''' before the next line is processed.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList
    Private _Line As ImportLine
    ''' <summary>
    ''' Parses the line, rejects a non-numeric booking ID, then finds or creates the resident. It
    ''' copies every field onto the resident, then saves it by opening a new one or updating an
    ''' existing one.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim CurReg As FinancialEntity
        Dim ImportLine As ImportLine
        Dim SecondName As String = ""
        Dim FNV As Integer = 0

        ImportLine = ParseCJMSResidentLine(Line, LineNumber)

        ' A non-numeric booking ID throws with the line number rather than creating an account.
        If Not IsNumeric(ImportLine.InternalBookingID) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric internal booking ID.")

        ' Matched on BookingID. ResidentIDString gets the same value but untrimmed.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ImportLine.InternalBookingID.Trim)

        ' No match creates a new entity. If several residents share the booking ID, only the first
        ' one returned is updated.
        If _Residents.Count < 1 Then
            CurReg = _Residents.NewEntity
        Else
            CurReg = _Residents(0)
        End If
        CurReg.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        CurReg.FirstName = ImportLine.FirstName.Trim
        CurReg.LastName = ImportLine.LastName.Trim
        CurReg.MiddleName = ImportLine.MiddleName.Trim
        ' Anything but "F", including blank, is stored as "M".
        If ImportLine.Sex.Trim = "F" Then
            CurReg.Gender = "F"
        Else
            CurReg.Gender = "M"
        End If
        ' A blank or all-space Race field is stored as Unspecified rather than being converted.
        If ImportLine.Race.Trim.Length > 0 Then
            ' Race must be a numeric EthnicGroupEnum code. Any other text throws
            ' InvalidCastException.
            CurReg.EthnicCode = CInt(ImportLine.Race)
        Else
            CurReg.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If
        CurReg.PrivilegeLevel = 5
        CurReg.Location1 = ImportLine.Location1.Trim
        ' Unlike the name and location fields, the licence is not trimmed.
        CurReg.DriversLicense = ImportLine.DriversLicense
        CurReg.ResidentIDString = ImportLine.InternalBookingID
        CurReg.BookingID = ImportLine.InternalBookingID.Trim
        ' CDate parses dates in the current culture. Dates it rejects leave the stored value
        ' unchanged.
        If IsDate(ImportLine.BookinDate) Then
            CurReg.BookInDate = CDate(ImportLine.BookinDate)
        End If
        If IsDate(ImportLine.DateofBirth) Then
            CurReg.Birthday = CDate(ImportLine.DateofBirth)
        End If
        FNV = 0

        ' A new resident is opened as an import labelled "IMPORTED", with Now for both dates and
        ' the two admit-kit settings. An existing resident is saved first and then reopened only
        ' if it is inactive, so an active resident keeps its current state.
        If CurReg.IsNew Then
            CurReg.OpenEntity(Globals.GlobalSettings.Database, FNV, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Now, Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            CurReg.DBUpdate(Nothing)
            If Not CurReg.IsActive Then CurReg.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(""), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
        End If
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function
    Public Event ImportComplete()
    ''' <summary>
    ''' Raises ImportComplete, the only event this class declares, so listeners can react once the
    ''' base class finishes its after-import step.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Split keeps empty fields. "1;Doe;Jane;;F;A1;1/2/1990;;3/4/2020;" gives exactly 10 fields,
    ''' with MiddleName, Race and DriversLicense empty. Fields past the tenth are ignored.
    ''' </summary>
    Private Function ParseCJMSResidentLine(Line As String, LineNumber As Integer) As ImportLine
        Dim RetVal As ImportLine
        Dim Bits() As String = Line.Split(";"c)
        RetVal.InternalBookingID = Bits(CJMSResidentFormat.InternalBookingID)
        RetVal.LastName = Bits(CJMSResidentFormat.LastName)
        RetVal.FirstName = Bits(CJMSResidentFormat.FirstName)
        RetVal.MiddleName = Bits(CJMSResidentFormat.MiddleName)
        RetVal.Race = Bits(CJMSResidentFormat.Race)
        RetVal.Sex = Bits(CJMSResidentFormat.Sex)
        RetVal.DateofBirth = Bits(CJMSResidentFormat.DateofBirth)
        RetVal.BookinDate = Bits(CJMSResidentFormat.BookinDate)
        RetVal.Location1 = Bits(CJMSResidentFormat.Location1)
        RetVal.DriversLicense = Bits(CJMSResidentFormat.DriversLicense)
        Return RetVal
    End Function
End Class
