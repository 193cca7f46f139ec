''' <summary>
''' Imports comma-separated resident records and adds each one to the database or updates the
''' existing one. ProcessImportLine hands each line to ParseCyrelorResidentLine, which reads fields
''' by the column positions in CyrelorResidentFormat and returns them in an ImportLine. The resident
''' is then looked up by its trimmed booking number in the shared _Residents list. A new entity is
''' created when there is no match; otherwise the first match is overwritten. New residents are
''' opened as imports, and existing ones are saved and reopened if inactive. AfterImport raises
''' ImportComplete so listeners know the run has finished.
''' </summary>
Public Class ComnetiXResidentIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Each value is the zero-based index of a comma-separated column, from BookingNumber at 0 to
    ''' HairColor at 12, so a line with fewer than 13 fields makes the array lookup throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Enum CyrelorResidentFormat
        BookingNumber = 0
        LastName
        FirstName
        MiddleName
        Facility
        Pod
        Cell
        Bed
        DOB
        Gender
        EthnicGroup
        EyeColor
        HairColor
    End Enum
    ''' <summary>
    ''' DOB keeps its default, DateTime.MinValue, when the source date is not 8 characters long;
    ''' EyeColor and HairColor are parsed but never copied to the resident.
    ''' </summary>
    Private Structure ImportLine
        Dim BookingNumber As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Facility As String
        Dim Pod As String
        Dim Cell As String
        Dim Bed As String
        Dim DOB As DateTime
        Dim Gender As String
        Dim EthnicGroup As String
        Dim EyeColor As String
        Dim HairColor As String
    End Structure

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The same list object serves the lookup for every imported line.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    Private _Line As ComnetiXResidentIO.ImportLine

    ''' <summary>
    ''' The resident's fields are filled from the parsed line, and then the entity is either opened
    ''' as new or written back, depending on IsNew.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim errorLine As String = ""

        Dim [imports] As ContactList = New ContactList

        Dim cont As Contact
        Dim c() As String
        Dim importLine As ComnetiXResidentIO.ImportLine

        errorLine = ""

        importLine = ParseCyrelorResidentLine(Line, LineNumber)

        'Find the resident
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, importLine.BookingNumber.Trim)
        Dim resident As FinancialEntity

        ' No match means a new entity; with duplicate booking numbers only the first match,
        ' Item(0), is updated.
        If _Residents.Count < 1 Then
            resident = _Residents.NewEntity
        Else
            resident = _Residents.Item(0)
        End If

        ' The booking number is stored both as ResidentIDString and as BookingID, so the lookup by
        ' ResidentIDString finds this record when it is imported again.
        resident.ResidentIDString = importLine.BookingNumber.Trim
        resident.BookingID = importLine.BookingNumber.Trim
        resident.LastName = importLine.LastName.Trim
        resident.FirstName = importLine.FirstName.Trim
        resident.MiddleName = importLine.MiddleName.Trim
        resident.Gender = importLine.Gender.Trim
        ' Every imported resident gets privilege level 5, which replaces any existing value on
        ' updates.
        resident.PrivilegeLevel = 5

        'Location information
        resident.Location1 = importLine.Facility.Trim
        resident.Location2 = importLine.Pod.Trim
        resident.Location3 = importLine.Cell.Trim
        resident.Location4 = importLine.Bed.Trim

        resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' MinValue marks an absent date, so an update with no date keeps the stored birthday.
        If importLine.DOB <> DateTime.MinValue Then
            resident.Birthday = importLine.DOB
        End If

        ' Codes 1 to 5 map to specific groups; "6", an empty field and any unknown code all give
        ' Unspecified.
        Select Case importLine.EthnicGroup.Trim
            Case "1"
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "2"
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case "3"
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Case "4"
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
            Case "5"
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            Case "6"
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            Case Else
                resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select

        ' A new resident is opened with a zero amount, the Import add type and the current time
        ' for both dates; an existing one is saved first and reopened only if it is no longer
        ' active.
        If resident.IsNew Then
            resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, DateTime.Now, DateTime.Now)
        Else
            resident.DBUpdate()
            If Not resident.IsActive Then resident.ReopenEntity()
        End If

    End Function

    Protected Overrides Function BeforeImport() As String
        Return Nothing
    End Function

    Protected Overrides Function AfterImport() As String
        ' Called after the lines are processed; returning Nothing reports no error text.
        RaiseEvent ImportComplete()
        Return Nothing
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' The split is on every comma with no quote handling, so a quoted value that contains a comma
    ''' shifts all later columns; Trim(""""c) removes quotes only at the ends of a field.
    ''' </summary>
    Private Function ParseCyrelorResidentLine(Line As String, LineNumber As Integer) As ComnetiXResidentIO.ImportLine

        Dim residentarray() As String = Line.Split(","c)
        Dim importLine As ComnetiXResidentIO.ImportLine
        importLine.BookingNumber = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.BookingNumber).Trim(""""c)
        importLine.LastName = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.LastName).Trim(""""c)
        importLine.FirstName = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.FirstName).Trim(""""c)
        importLine.MiddleName = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.MiddleName).Trim(""""c)
        importLine.Facility = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.Facility).Trim(""""c)
        importLine.Pod = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.Pod).Trim(""""c)
        importLine.Cell = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.Cell).Trim(""""c)
        importLine.Bed = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.Bed).Trim(""""c)

        Dim d As String = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.DOB).Trim(""""c)

        ' The source date is yyyyMMdd, e.g. "19800315", which becomes "03/15/1980". That string is
        ' parsed as month/day/year whatever the current culture. An impossible date
        ' throws FormatException. Any length other than 8 leaves DOB at its default.
        If d.Length = 8 Then
            Dim m As String
            Dim y As String
            Dim dy As String

            y = d.Substring(0, 4)
            m = d.Substring(4, 2)
            dy = d.Substring(6, 2)
            importLine.DOB = DateTime.ParseExact(m & "/" & dy & "/" & y, "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        End If

        importLine.Gender = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.Gender).Trim(""""c)
        importLine.EthnicGroup = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.EthnicGroup).Trim(""""c)
        importLine.EyeColor = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.EyeColor).Trim(""""c)
        importLine.HairColor = residentarray(ComnetiXResidentIO.CyrelorResidentFormat.HairColor).Trim(""""c)

        Return importLine

    End Function

End Class
