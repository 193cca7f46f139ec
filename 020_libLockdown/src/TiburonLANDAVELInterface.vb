Imports libLockdown
#Region "Imports Statements"

Imports System.IO

#End Region

Namespace Global.libLockdown
Public Class TiburonLANDAVELInterface
    Inherits TFFileFromString

#Region "Properties and Variables"
    ''' <summary>
    ''' Residents loaded once by BeforeImport; both layouts look residents up here by ID rather than
    ''' querying the database for each line.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _ImportType As ImportTypeEnum
    ''' <summary>
    ''' Accumulates one file's values across calls. Its fields are never cleared, so a value missing
    ''' from a file keeps whatever the previous file left in it.
    ''' </summary>
    Private _Import As ImportLine

    ''' <summary>
    ''' Selects the layout: ADD and UPDATE are handled identically as the resident layout, and LOC
    ''' as the location layout. It is read on every line, so changing it partway through a file
    ''' changes how later lines are mapped.
    ''' </summary>
    Public Property ImportType As ImportTypeEnum
        Get
            Return _ImportType
        End Get
        Set(value As ImportTypeEnum)
            _ImportType = value
        End Set
    End Property

    Public Enum ImportTypeEnum
        ADD
        UPDATE
        LOC
    End Enum

    Public Event ImportComplete()
#End Region

#Region "Import Functions"
    ''' <summary>
    ''' Applies the resident only on the layout's last line; every other line only feeds _Import. No
    ''' return value is set, so the function yields Nothing.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String,
                                                   LineNumber As Integer) As String
        Dim Inmate As New FinancialEntity
        ' Must run first so that the triggering line itself is parsed before the record is used.
        ParseSmartResidentLine(Line, LineNumber)

        If _ImportType = ImportTypeEnum.ADD Or _ImportType = ImportTypeEnum.UPDATE Then
            ' 22 is the Height line, the last in UpdateFileEnum; line numbers are taken to count
            ' from 1, like the enum values.
            If LineNumber = 22 Then
                Inmate = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, _Import.PatientID)
                If Inmate Is Nothing Then
                    ' An unknown ID gets a fresh entity, which is opened below.
                    Inmate = _Residents.NewEntity
                End If
                If Not Inmate Is Nothing Then
                    Inmate.ResidentIDString = _Import.PatientID
                    ' Date.Parse uses the current culture and throws on a blank or unreadable
                    ' birth date or booking date, which stops this resident's import.
                    Inmate.Birthday = Date.Parse(_Import.BirthDate)
                    Inmate.FirstName = _Import.FirstName
                    Inmate.MiddleName = _Import.MI
                    Inmate.LastName = _Import.LastName
                    Inmate.Race = _Import.Race
                    Inmate.Gender = _Import.Sex
                    Inmate.Location1 = _Import.Facility
                    Inmate.Location2 = _Import.Housing
                    Inmate.Location3 = _Import.Bed
                    Inmate.BookingID = _Import.Booking
                    Inmate.BookInDate = Date.Parse(_Import.BookingDate)
                    Inmate.GetFacility()
                    ' A release date of zero or one character is treated as absent, and the
                    ' existing scheduled release date is kept.
                    If _Import.ReleaseDate.Length > 1 Then
                        Inmate.ScheduledReleaseDate = Date.Parse(_Import.ReleaseDate)
                    End If
                    Inmate.PhotoFile = _Import.PhotoPath
                    Inmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Inmate.HeldForAgency = _Import.Agency
                    ' New residents are opened whatever Status says; existing residents change
                    ' only when Status reads "active", in any letter case.
                    If Inmate.IsNew Then
                        Inmate.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                        EventLogEntry(Me.GetType, "Succesfully Imported Resident.  ResidentID: " & Inmate.ResidentIDString, EventLogType.Information)
                    Else
                        ' An active resident with an active status is saved in place, and an
                        ' inactive one with an active status is reopened below. Any other status
                        ' leaves an existing resident unsaved.
                        If Inmate.IsActive AndAlso _Import.Status.ToLower = "active" Then
                            Inmate.DBUpdate()
                            EventLogEntry(Me.GetType, "Succesfully Updated Resident.  ResidentID: " & Inmate.ResidentIDString, EventLogType.Information)
                        End If
                        If Inmate.IsActive = False AndAlso _Import.Status.ToLower = "active" Then

                            Inmate.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                            EventLogEntry(Me.GetType, "Reopen was successful for resident:" & Inmate.ResidentIDString, EventLogType.Information)
                        End If
                    End If
                End If
            End If
        Else
            ''''''''''''''''''''''''''''''''''''''
            ' Resident.LOC file - LOC.TXT Parsing '
            ''''''''''''''''''''''''''''''''''''''
            If LineNumber = 10 Then
                Inmate = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, _Import.PatientID)
                If Not Inmate Is Nothing Then
                    Inmate.Location1 = _Import.Facility
                    Inmate.Location2 = _Import.Housing
                    Inmate.Location3 = _Import.Bed
                    Inmate.HeldForAgency = _Import.Agency
                    Inmate.DBUpdate()
                Else
                    ' An unknown ID is raised as an error instead of creating a resident.
                    Throw New Exception("No resident was found for that file.")
                End If
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        ' Loads the entities of group 4; ProcessImportLine finds residents only within this list.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 4)
    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Superset of both layouts' fields, filled one field at a time across lines.
    ''' </summary>
    Private Structure ImportLine
        Dim DataType As String
        Dim Operation As String
        Dim SequenceID As String
        Dim PostDate As String
        Dim LastName As String
        Dim FirstName As String
        Dim MI As String
        Dim PatientID As String
        Dim BirthDate As String
        Dim Sex As String
        Dim Race As String
        Dim Facility As String
        Dim Housing As String
        Dim Bed As String
        Dim Booking As String
        Dim BookingDate As String
        Dim ReleaseDate As String
        Dim Agency As String
        Dim Status As String
        Dim UserID As String
        Dim PhotoPath As String
        Dim Height As String
        Dim WorkStatus As String
        Dim SegregationStatus As String
    End Structure

    Public Enum UpdateFileEnum
        DataType = 1
        Operation = 2
        SequenceID = 3
        PostDate = 4
        LastName = 5
        FirstName = 6
        MI = 7
        PatientID = 8
        BirthDate = 9
        Sex = 10
        Race = 11
        Facility = 12
        Housing = 13
        Bed = 14
        Booking = 15
        BookingDate = 16
        ReleaseDate = 17
        Agency = 18
        Status = 19
        UserID = 20
        PhotoPath = 21
        Height = 22
    End Enum

    Private Structure UpdateImportLine
        Dim DataType As String
        Dim Operation As String
        Dim SequenceID As String
        Dim PostDate As String
        Dim LastName As String
        Dim FirstName As String
        Dim MI As String
        Dim PatientID As String
        Dim BirthDate As String
        Dim Sex As String
        Dim Race As String
        Dim Facility As String
        Dim Housing As String
        Dim Bed As String
        Dim Booking As String
        Dim BookingDate As String
        Dim ReleaseDate As String
        Dim Agency As String
        Dim Status As String
        Dim UserID As String
        Dim PhotoPath As String
        Dim Height As String
    End Structure

    Public Enum LOCFileEnum
        DataType = 1
        SequenceID = 2
        PatientID = 3
        Facility = 4
        Housing = 5
        Bed = 6
        WorkStatus = 7
        Agency = 8
        UserID = 9
        SegregationStatus = 10
    End Enum

    Private Structure LOCImportLine
        Dim DataType As String
        Dim SequenceID As String
        Dim PatientID As String
        Dim Facility As String
        Dim Housing As String
        Dim Bed As String
        Dim WorkStatus As String
        Dim Agency As String
        Dim UserID As String
        Dim SegregationStatus As String
    End Structure


    ''' <summary>
    ''' Stores the value of one key=value line in _Import by line number. The line must contain "="
    ''' or indexing Data(1) throws, and only the text between the first and second "=" is kept, with
    ''' every double quote removed.
    ''' </summary>
    Private Sub ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer)

        Dim Data = Line.Split("=")
        Data(1) = Data(1).Replace(ChrW(34), "")


        ' ADD and UPDATE share the resident layout; any other type uses the location layout.
        If _ImportType = ImportTypeEnum.ADD Or _ImportType = ImportTypeEnum.UPDATE Then
            ''''''''''''''''''''''''''''''''''''''''
            ' Resident.UPD file - RESIDENT.TXT Parsing '
            ''''''''''''''''''''''''''''''''''''''''''''
            Select Case LineNumber
                Case UpdateFileEnum.Agency
                    _Import.Agency = Data(1)
                Case UpdateFileEnum.Bed
                    _Import.Bed = Data(1)
                Case UpdateFileEnum.BirthDate
                    _Import.BirthDate = Data(1)
                Case UpdateFileEnum.Booking
                    _Import.Booking = Data(1)
                Case UpdateFileEnum.BookingDate
                    _Import.BookingDate = Data(1)
                Case UpdateFileEnum.DataType
                    _Import.DataType = Data(1)
                Case UpdateFileEnum.Facility
                    _Import.Facility = Data(1)

                Case UpdateFileEnum.FirstName
                    _Import.FirstName = Data(1)
                Case UpdateFileEnum.Height
                    _Import.Height = Data(1)
                Case UpdateFileEnum.Housing
                    _Import.Housing = Data(1)
                Case UpdateFileEnum.LastName
                    _Import.LastName = Data(1)
                Case UpdateFileEnum.MI
                    _Import.MI = Data(1)
                Case UpdateFileEnum.Operation
                    _Import.Operation = Data(1)
                Case UpdateFileEnum.PatientID
                    ' Leading zeros are dropped, e.g. 000123 becomes 123. Both layouts do the
                    ' same, so a location file finds a resident stored from a resident file that
                    ' carried a padded ID.
                    _Import.PatientID = Data(1).TrimStart("0")
                Case UpdateFileEnum.PhotoPath
                    _Import.PhotoPath = Data(1)
                Case UpdateFileEnum.PostDate
                    _Import.PostDate = Data(1)
                Case UpdateFileEnum.Race
                    _Import.Race = Data(1)
                Case UpdateFileEnum.ReleaseDate
                    _Import.ReleaseDate = Data(1)
                Case UpdateFileEnum.SequenceID
                    _Import.SequenceID = Data(1)
                Case UpdateFileEnum.Sex
                    _Import.Sex = Data(1)
                Case UpdateFileEnum.Status
                    _Import.Status = Data(1)
                Case UpdateFileEnum.UserID
                    _Import.UserID = Data(1)
            End Select

        Else
            ' In the location layout, unlisted line numbers such as 7 and 10 are ignored.
            Select Case LineNumber
                Case LOCFileEnum.Agency
                    _Import.Agency = Data(1)
                Case LOCFileEnum.Bed
                    _Import.Bed = Data(1)
                Case LOCFileEnum.DataType
                    _Import.DataType = Data(1)
                Case LOCFileEnum.Facility
                    _Import.Facility = Data(1)
                Case LOCFileEnum.Housing
                    _Import.Housing = Data(1)
                Case LOCFileEnum.PatientID
                    _Import.PatientID = Data(1).TrimStart("0")
                Case LOCFileEnum.SequenceID
                    _Import.SequenceID = Data(1)
                Case LOCFileEnum.UserID
                    _Import.UserID = Data(1)

            End Select

        End If


    End Sub

#End Region

End Class

End Namespace
