''' <summary>
''' Reads resident rows from a SQL Server table and opens, reopens or updates each local resident
''' whose data differs, then closes or releases active residents missing from the import.
''' BeforeImport loads the active residents. Each reader row then goes through ParseLine into an
''' ImportLine, is matched by resident ID, is compared and saved together with its primary contact,
''' and its ID is added to _FoundInmates. After the last row, AfterImport checks that list against
''' the active residents. The shared counters feed the final event log summary.
''' </summary>
Public Class Tac10LANDAVEL
    ''' <summary>
    ''' One source row after ParseLine converts it: string fields come from DBToString, EthnicCode
    ''' from DBToInteger and both dates from DBToDate.
    ''' </summary>
    Structure ImportLine
        Public Booking As String
        Public ResidentID As String
        Public FirstName As String
        Public MiddleName As String
        Public Lastname As String
        Public Suffix As String
        Public EthnicCode As Integer
        Public Sex As String
        Public DateOfBirth As Date
        Public BookingDateTime As Date
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public PrivilegeLevel As String
        Public SSN As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZIP As String
        Public PhotoFile As String
    End Structure
    ''' <summary>
    ''' The member names are used verbatim as the selected column names, and their order gives the
    ''' ordinals ParseLine reads, so adding, renaming or reordering a member changes the query and
    ''' the mapping together.
    ''' </summary>
    Private Enum Tac10Format
        BookingNo
        InmateNo
        InmateFirstName
        InmateMiddleName
        InmateLastname
        InmateSuffix
        Race
        Sex
        DateOfBirth
        BookingDateTime
        Location1
        Location2
        Location3
        Locatation4
        PrivilegeLevel
        SSN
        Address1
        Address2
        City
        State
        ZIP
        PhotoFile
    End Enum

    ''' <summary>
    ''' These counters are only ever incremented, so they keep adding up across repeated Import
    ''' calls on the same instance.
    ''' </summary>
    Private _ResidentsUpdated As Integer
    Private _ResidentsClosed As Integer

    ''' <summary>
    ''' Filled by BeforeImport and used twice: as the first lookup for incoming rows and as the set
    ''' AfterImport checks for absences.
    ''' </summary>
    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Holds the resident ID string of every row read, changed or not; AfterImport treats an active
    ''' resident whose ID is not here as missing.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    Private _Suffixes As New ArrayList

    ''' <summary>
    ''' Must run before any row is matched, because both the per-row lookup and the closing pass
    ''' rely on this list.
    ''' </summary>
    Private Sub BeforeImport()
        'Get a list of all active residents

        _ActiveResidents.DBFind(False, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Sub
    Private Sub AfterImport()
        ' The closing pass needs more than two imported rows and the closing option turned on, so
        ' an empty or nearly empty result cannot close every active resident.
        If _FoundInmates.Count > 2 And GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts Then
            With _ActiveResidents
                For Each _ar As FinancialEntity In _ActiveResidents
                    'Close anyone who is missing
                    If Not _FoundInmates.Contains(_ar.ResidentIDString) Then

                        ' A missing resident is closed when the primary balance is zero or closing
                        ' with funds is allowed. Otherwise, for example with a balance of 12.50
                        ' and that option off, the resident stays open, is marked RELEASED and has
                        ' the other locations cleared.
                        If _ar.GetPrimaryAccountBalance = 0 OrElse GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds Then
                            _ar.CloseEntity()
                            _ResidentsClosed += 1
                        Else
                            ' Residents already marked RELEASED are skipped, so repeated imports
                            ' neither rewrite them nor inflate the update count.
                            If _ar.Location1 <> "RELEASED" Then
                                _ar.Location1 = "RELEASED"
                                _ar.Location2 = ""
                                _ar.Location3 = ""
                                _ar.Location4 = ""
                                _ar.DBUpdate()

                                _ResidentsUpdated += 1
                            End If
                        End If
                    End If
                Next
            End With
        End If
    End Sub
    Public Sub Import()
        BeforeImport()

        Dim _Connection As New SqlClient.SqlConnection

        Dim Tac10SQLServer As String = GlobalSettings.UserOptions.Tac10Server
        Dim Tac10Instance As String = GlobalSettings.UserOptions.Tac10Instance
        Dim Tac10SQLDatabase As String = GlobalSettings.UserOptions.Tac10Database
        Dim Tac10DBUser As String = GlobalSettings.UserOptions.Tac10DBUser
        Dim Tac10DBPassword As String = GlobalSettings.UserOptions.Tac10DBPassword

        ' Server and instance are joined as server\instance, and SQL Server authentication uses
        ' the configured user and password.
        _Connection.ConnectionString = "Server=" & Tac10SQLServer & "\" & Tac10Instance & ";Database=" & Tac10SQLDatabase & ";Uid=" & Tac10DBUser & ";Pwd=" & Tac10DBPassword & ";"

        Dim _Command As New SqlClient.SqlCommand
        Dim Tac10DBTable As String = "JailRecord_Stellar"

        Dim _SQL As New System.Text.StringBuilder
        _SQL.Append("SELECT ")
        ' The comma is skipped only while the builder holds just "SELECT " (7 characters), which
        ' gives "SELECT BookingNo, InmateNo, InmateFirstName, ..." before the FROM clause.
        For Each _s As String In [Enum].GetNames(GetType(Tac10Format))
            If _SQL.Length <> 7 Then
                _SQL.Append(", ")
            End If
            _SQL.Append(_s)
        Next
        _SQL.Append(" FROM " & Tac10DBTable)

        _Command.CommandText = _SQL.ToString
        _Command.CommandType = CommandType.Text
        _Command.Connection = _Connection

        Dim arImported As New ArrayList
        Dim cList As New ContactList()

        Dim _Reader As SqlClient.SqlDataReader

        Try
            ' If opening the connection or running the query fails, the outer handler logs it as a
            ' connection problem and nothing is imported or closed.
            _Connection.Open()

            _Reader = _Command.ExecuteReader
            Try

                While _Reader.Read

                    Dim ImportParms As Tac10LANDAVEL.ImportLine = ParseLine(_Reader)

                    ' Lookup order is the loaded active residents first, then a database search by
                    ' the trimmed ID, and only when both fail a new entity.
                    Dim _ar As FinancialEntity = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ImportParms.ResidentID.Trim)

                    If _ar Is Nothing Then
                        Dim inmateList As New FinancialEntityList
                        inmateList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportParms.ResidentID.Trim)
                        If inmateList.Count < 1 Then
                            _ar = _ActiveResidents.NewEntity
                        Else
                            _ar = inmateList.Item(0)
                        End If
                    End If

                    ' A False result is treated as a change; unchanged rows skip all saving and
                    ' counting but are still recorded as found below.
                    If _ar.CompareInformationFields(Nothing, Nothing, ImportParms.FirstName, ImportParms.MiddleName, ImportParms.Lastname, ImportParms.Suffix, ImportParms.EthnicCode, ImportParms.DateOfBirth, ImportParms.BookingDateTime, ImportParms.Location1, ImportParms.Location2, ImportParms.Location3, ImportParms.Location4, 1, ImportParms.SSN, Nothing, Nothing, Nothing, Nothing, ImportParms.Sex, ImportParms.PrivilegeLevel, ImportParms.Address1, ImportParms.City, ImportParms.State, ImportParms.ZIP) = False Then


                        Try
                            _ar.FirstName = ImportParms.FirstName
                            _ar.MiddleName = ImportParms.MiddleName
                            _ar.LastName = ImportParms.Lastname
                            _ar.SurName = ImportParms.Suffix
                            _ar.PrivilegeLevel = ImportParms.PrivilegeLevel
                            _ar.EthnicCode = ImportParms.EthnicCode
                            _ar.Gender = ImportParms.Sex
                            _ar.Location1 = ImportParms.Location1
                            _ar.Location2 = ImportParms.Location2
                            _ar.Location3 = ImportParms.Location3
                            _ar.Location4 = ImportParms.Location4
                            _ar.PhotoFile = ImportParms.PhotoFile
                            _ar.BookInDate = ImportParms.BookingDateTime
                            _ar.SocialSecurityID = ImportParms.SSN
                            _ar.Birthday = ImportParms.DateOfBirth
                            ' A new entity gets its ID, booking and group before being opened; an
                            ' existing one keeps those and is reopened if inactive or just saved
                            ' if active.
                            If _ar.IsNew Then
                                _ar.ResidentIDString = ImportParms.ResidentID
                                _ar.BookingID = ImportParms.Booking
                                _ar.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                                _ar.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, Nothing, GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "IMPORTED", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                            Else
                                If Not _ar.IsActive Then
                                    _ar.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                                Else
                                    _ar.DBUpdate()
                                End If
                            End If
                        Catch ex As Exception
                            ' This rethrow reaches the inner handler and ends the whole row loop,
                            ' so later rows are not processed and AfterImport does not run.
                            Throw New Exception("TAC10 Error: There was a problem updating or opening resident:" & _ar.ResidentIDString & vbNewLine & ex.Message)
                        End Try

                        _ResidentsUpdated += 1
                        ' The primary contact takes the entity's just-saved names plus the
                        ' imported address fields; one is created when none exists.
                        cList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _ar.EntityID, Contact.ContactType.Primary)

                        Dim _cnt As Contact
                        If cList.Count > 0 Then
                            _cnt = cList.Item(0)
                        Else
                            _cnt = cList.NewContact
                        End If
                        Try
                            _cnt.FirstName = _ar.FirstName
                            _cnt.MiddleName = _ar.MiddleName
                            _cnt.LastName = _ar.LastName
                            _cnt.EntityID = _ar.EntityID
                            _cnt.HomeStreet = ImportParms.Address1
                            _cnt.HomeCity = ImportParms.City
                            _cnt.HomeState = ImportParms.State
                            _cnt.HomeZIP = ImportParms.ZIP
                            _cnt.SurName = ImportParms.Suffix
                            _cnt.Type = Contact.ContactType.Primary
                            cList.DBUpdate()
                        Catch ex As Exception
                            If _ar IsNot Nothing Then

                                Throw New Exception("TAC10 Error: There was a problem updating contact information for resident:" & _ar.ResidentIDString & vbNewLine & ex.Message)
                            End If
                        End Try
                    End If

                    ' Every row is recorded, matched or new, so AfterImport sees each resident
                    ' present in the source.
                    _FoundInmates.Add(_ar.ResidentIDString)

                End While

                ' Reached only after every row was read without an exception.
                AfterImport()

                If _ResidentsUpdated > 0 OrElse _ResidentsClosed > 0 Then EventLogEntry(Me.GetType, "Tac10 LANDAVEL: " & _ResidentsUpdated.ToString & " residents opened/updated. " & _ResidentsClosed.ToString & " residents closed.")

            Catch ex As Exception
                EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            End Try

        Catch ex As Exception
            EventLogEntry(Me.GetType, "TAC10 Error: There was a problem connecting to Database" & vbNewLine & ex.Message, EventLogType.Error)
        Finally
            If _Reader IsNot Nothing AndAlso _Reader.IsClosed = False Then
                _Reader.Close()
            End If
            If _Connection IsNot Nothing AndAlso _Connection.State <> ConnectionState.Closed Then _Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads columns by ordinal through the enum values, which works only because the SELECT listed
    ''' the columns in the same enum order.
    ''' </summary>
    Private Function ParseLine(ByVal ReaderLine As Object) As Tac10LANDAVEL.ImportLine

        Dim _import As New Tac10LANDAVEL.ImportLine
        With _import
            .Booking = DBToString(ReaderLine(Tac10Format.BookingNo))
            .ResidentID = DBToString(ReaderLine(Tac10Format.InmateNo))
            .FirstName = DBToString(ReaderLine(Tac10Format.InmateFirstName))
            .MiddleName = DBToString(ReaderLine(Tac10Format.InmateMiddleName))
            .Lastname = DBToString(ReaderLine(Tac10Format.InmateLastname))
            .Suffix = DBToString(ReaderLine(Tac10Format.InmateSuffix))
            .EthnicCode = DBToInteger(ReaderLine(Tac10Format.Race))
            .Sex = DBToString(ReaderLine(Tac10Format.Sex))
            .DateOfBirth = DBToDate(ReaderLine(Tac10Format.DateOfBirth))
            .BookingDateTime = DBToDate(ReaderLine(Tac10Format.BookingDateTime))
            .Location1 = DBToString(ReaderLine(Tac10Format.Location1))
            .Location2 = DBToString(ReaderLine(Tac10Format.Location2))
            .Location3 = DBToString(ReaderLine(Tac10Format.Location3))
            .Location4 = DBToString(ReaderLine(Tac10Format.Locatation4))
            .PrivilegeLevel = DBToString(ReaderLine(Tac10Format.PrivilegeLevel))
            .SSN = DBToString(ReaderLine(Tac10Format.SSN))
            .Address1 = DBToString(ReaderLine(Tac10Format.Address1))
            .Address2 = DBToString(ReaderLine(Tac10Format.Address2))
            .City = DBToString(ReaderLine(Tac10Format.City))
            .State = DBToString(ReaderLine(Tac10Format.State))
            .ZIP = DBToString(ReaderLine(Tac10Format.ZIP))
            .PhotoFile = DBToString(ReaderLine(Tac10Format.PhotoFile))
        End With


        Return _import

    End Function
End Class
