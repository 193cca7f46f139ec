' Imports semicolon-delimited resident rows, creating or updating a resident and an optional
' primary contact for each one, then logging the outcome of each row. ProcessImportLine is the
' per-row path: ParseQuanerenResidentLine splits the text into an ImportLine, and the resident is
' matched by booking ID and then by resident ID. The code opens or reopens the resident, posts any
' imported amount, and writes the address. WriteLogEntry then records success or failure in
' LogFile, which must be assigned before import for entries to be written. _Residents and
' _Contacts are reused for every row, so each lookup replaces the previous row's results.
Imports System.Text

Public Class QuanerenLANDAVELImport
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    Private _Contacts As New ContactList

    Private _Line As ImportLine
    Private Const _Separator As String = ";"

    ''' <summary>
    ''' Destination for the per-row result lines built by WriteLogEntry; if it is Nothing, each
    ''' write fails and is reported to the event log instead.
    ''' </summary>
    Private _LogFile As DiagnosticLog
    ''' <summary>
    ''' Sets and gets the log file that stores the interface results
    ''' </summary>
    Public Property LogFile() As DiagnosticLog
        Get
            Return _LogFile
        End Get
        Set(ByVal value As DiagnosticLog)
            _LogFile = value
        End Set
    End Property

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim li As ImportLine
        Dim fe As FinancialEntity
        Dim lockdowntransid As Long
        Dim vraw As String


        If LineNumber > 1 Then
            Try
                Dim Message As String = ""

                li = ParseQuanerenResidentLine(Line, LineNumber)

                ' The booking ID falls back to the inmate ID when its column is blank (see
                ' ParseQuanerenResidentLine), so a blank booking column passes this check only if
                ' the inmate ID is numeric.
                If Not IsNumeric(li.InternalBookingID) Then
                    Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric internal booking ID.")
                End If

                'Make sure resident isn't active in the database yet, but reactivate them if they are
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, li.InternalBookingID.Trim)

                ' Lookup order is booking ID first, then resident ID string; only when both miss
                ' is a new entity created, so a re-booked resident with a new booking ID still
                ' matches the existing record.
                If _Residents.Count < 1 Then

                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, li.InmateID.Trim)
                    If _Residents.Count < 1 Then
                        fe = _Residents.NewEntity
                    Else
                        fe = _Residents.Item(0)
                    End If
                Else
                    fe = _Residents.Item(0)
                End If

                fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                fe.FirstName = li.FirstName.Trim
                fe.LastName = li.LastName.Trim
                fe.MiddleName = li.MiddleName.Trim
                fe.SurName = li.Suffix.Trim

                ' Any value other than "F", including blank or lowercase "f", is stored as "M".
                If li.Sex.Trim = "F" Then
                    fe.Gender = "F"
                Else
                    fe.Gender = "M"
                End If

                If li.Race.Trim.Length > 0 Then
                    ' The race column must be numeric; a non-numeric value throws here and the row
                    ' is logged as failed.
                    fe.EthnicCode = CInt(li.Race)
                Else
                    fe.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
                End If

                fe.PrivilegeLevel = 5
                fe.Location1 = li.Location1.Trim
                fe.Location2 = li.Location2.Trim
                fe.Location3 = li.Location3.Trim
                fe.Location4 = li.Location4.Trim
                fe.ResidentIDString = li.InmateID.Trim
                fe.BookingID = li.InternalBookingID.Trim
                fe.SocialSecurityID = li.SocialSecurityNumber


                ' Unparseable or blank dates leave the entity's existing book-in date and birthday
                ' unchanged.
                If IsDate(li.BookinDate) Then
                    fe.BookInDate = CDate(li.BookinDate)
                End If

                If IsDate(li.DateofBirth) Then
                    fe.Birthday = CDate(li.DateofBirth)
                End If


                Dim BalanceValue As Integer = 0


                If li.AddToBalance Then
                    ' The file amount is in currency units and is stored in cents, e.g. 12.34
                    ' becomes 1234; when AddToBalance is false the balance stays 0.
                    BalanceValue = CInt(li.TransactionAmount * 100)
                End If


                'Make transactions
                If fe.IsNew Then
                    ' New residents are opened with the imported balance, and the returned ID is
                    ' logged as the transaction ID.
                    lockdowntransid = fe.OpenEntity(Globals.GlobalSettings.Database, BalanceValue, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, DateNow, DateNow, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)

                Else

                    'If resident exists, make sure they are active; we may have to reactivate them
                    fe.DBUpdate(Nothing)
                    If Not fe.IsActive Then
                        fe.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    End If

                    ' For existing residents only a positive amount is posted; zero or negative
                    ' amounts post nothing, and the logged transaction ID stays 0.
                    If BalanceValue > 0 Then

                        lockdowntransid = fe.CashReceipt(Globals.GlobalSettings.Database, Nothing, BalanceValue, "Imported Transaction", Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                    End If

                End If

                'Create/update contact information
                If li.Address.Length > 0 Or li.City.Length > 0 Or li.State.Length > 0 Or li.ZIP.Length > 0 Then
                    ' The address block runs only when at least one address part is non-empty. It
                    ' reuses the resident's primary contact if one exists, otherwise it creates
                    ' one tied to fe.EntityID.
                    Dim ct As Contact

                    _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, fe.EntityID, Contact.ContactType.Primary)
                    If _Contacts.Count > 0 Then
                        ct = _Contacts.Item(0)
                    Else
                        ct = _Contacts.NewContact
                        ct.Type = Contact.ContactType.Primary
                        ct.EntityID = fe.EntityID
                    End If

                    ' Address values are stored untrimmed, unlike the name and location fields
                    ' above.
                    ct.HomeStreet = li.Address
                    ct.HomeCity = li.City
                    ct.HomeState = li.State
                    ct.HomeZIP = li.ZIP
                    ct.DBUpdate(Nothing)

                End If

                'Write log file
                WriteLogEntry(li, fe, CInt(lockdowntransid), True, "")

            Catch ex As Exception
              ' Failures are logged with status 1 and the exception text; the row's other
              ' processing is abandoned at the point of the exception.
              WriteLogEntry(li, fe, CInt(lockdowntransid), False, ex.Message)
              ' Only failed rows produce a return value: the raw line plus a newline. Successful
              ' and header rows return Nothing.
              vraw = Line & vbNewLine

            End Try
        End If

        Return vraw

    End Function

    Protected Overrides Function BeforeImport() As String
       
    End Function

    Protected Overrides Function AfterImport() As String
        
        ' Signals listeners that the import has finished; BeforeImport does no preparation for
        ' this format.
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Raw column values for one row, kept as strings except the balance flag and amount, which are
    ''' converted during parsing.
    ''' </summary>
    Private Structure ImportLine
        Public InternalBookingID As String
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As String
        Public BookinDate As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public AddToBalance As Boolean
        Public TransactionAmount As Double
        Public Address As String
        Public City As String
        Public State As String
        Public ZIP As String
        Public SocialSecurityNumber As String
    End Structure


    ''' <summary>
    ''' Each member's ordinal is its zero-based column index, so the file needs at least 21 columns.
    ''' Address columns come before AddToBalance and TransactionAmount, unlike the order in
    ''' ImportLine.
    ''' </summary>
    Enum TFQuanerenResidentFormat As Integer
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Suffix
        Race
        Sex
        DateofBirth
        BookinDate
        Location1
        Location2
        Location3
        Location4
        Address
        City
        State
        ZIP
        AddToBalance
        TransactionAmount
        SocialSecurityNumber
    End Enum


    Private Function ParseQuanerenResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        'This function interprets a line from the spreadsheet

        Dim Fields() As String
        Dim ResidentLine As ImportLine

        ' CType of the one-character separator string gives the ';' character used to split.
        Fields = Line.Split(CType(_Separator, Char))

        ResidentLine.InternalBookingID = Fields(CInt(TFQuanerenResidentFormat.InternalBookingID))
        ' A blank booking ID column takes the inmate ID, so every row has a value to match on and
        ' log.
        If ResidentLine.InternalBookingID.Length = 0 Then ResidentLine.InternalBookingID = Fields(CInt(TFQuanerenResidentFormat.InmateID))
        ResidentLine.InmateID = Fields(CInt(TFQuanerenResidentFormat.InmateID))
        ResidentLine.LastName = Fields(CInt(TFQuanerenResidentFormat.LastName))
        ResidentLine.FirstName = Fields(CInt(TFQuanerenResidentFormat.FirstName))
        ResidentLine.MiddleName = Fields(CInt(TFQuanerenResidentFormat.MiddleName))
        ResidentLine.Suffix = Fields(CInt(TFQuanerenResidentFormat.Suffix))
        ResidentLine.Race = Fields(CInt(TFQuanerenResidentFormat.Race))
        ResidentLine.Sex = Fields(CInt(TFQuanerenResidentFormat.Sex))
        ResidentLine.DateofBirth = Fields(CInt(TFQuanerenResidentFormat.DateofBirth))

        ResidentLine.BookinDate = Fields(CInt(TFQuanerenResidentFormat.BookinDate))
        ResidentLine.Location1 = Fields(CInt(TFQuanerenResidentFormat.Location1))
        ResidentLine.Location2 = Fields(CInt(TFQuanerenResidentFormat.Location2))
        ResidentLine.Location3 = Fields(CInt(TFQuanerenResidentFormat.Location3))
        ResidentLine.Location4 = Fields(CInt(TFQuanerenResidentFormat.Location4))

        ResidentLine.Address = Fields(CInt(TFQuanerenResidentFormat.Address))
        ResidentLine.City = Fields(CInt(TFQuanerenResidentFormat.City))
        ResidentLine.State = Fields(CInt(TFQuanerenResidentFormat.State))
        ResidentLine.ZIP = Fields(CInt(TFQuanerenResidentFormat.ZIP))

        ' CBool accepts True/False text or a number (nonzero is true); anything else throws, and
        ' the row is logged as failed.
        ResidentLine.AddToBalance = CBool(Fields(CInt(TFQuanerenResidentFormat.AddToBalance)))
        ResidentLine.TransactionAmount = CDbl(Fields(CInt(TFQuanerenResidentFormat.TransactionAmount)))

        ResidentLine.SocialSecurityNumber = Fields(CInt(TFQuanerenResidentFormat.SocialSecurityNumber))

        Return ResidentLine
    End Function

    ''' <summary>
    ''' Each log entry has the form bookingID;entityID;;transactionID;status;message, with an
    ''' always-empty third field and status 0 for success or 1 for failure, e.g. "1234;56;;789;0;".
    ''' </summary>
    Private Sub WriteLogEntry(ByVal importinfo As ImportLine, ByVal Resident As FinancialEntity, ByVal LockdownTransID As Integer, ByVal Success As Boolean, ByVal Message As String)
        'This function writes information to our new interface log file
        Dim LineToWrite As New StringBuilder

        Try
            LineToWrite.Append(importinfo.InternalBookingID)
            LineToWrite.Append(_Separator)
            ' The entity ID is left blank when no resident was created or it has no positive ID
            ' yet.
            If Resident IsNot Nothing AndAlso Resident.EntityID > 0 Then
                LineToWrite.Append(Resident.EntityID)
            End If
            LineToWrite.Append(_Separator)
            LineToWrite.Append("")
            LineToWrite.Append(_Separator)
            LineToWrite.Append(LockdownTransID)
            LineToWrite.Append(_Separator)
            If Success Then
                LineToWrite.Append("0")
            Else
                LineToWrite.Append("1")
            End If
            LineToWrite.Append(_Separator)
            LineToWrite.Append(Message)
            LogFile.WriteEntry(LineToWrite.ToString)

        Catch ex As Exception
            ' Logging problems are reported to the event log rather than rethrown, so a log
            ' failure never aborts the import.
            EventLogEntry(Me.GetType, "Could not write to interface log file: " & ex.Message, EventLogType.Error)
        End Try

    End Sub


End Class
