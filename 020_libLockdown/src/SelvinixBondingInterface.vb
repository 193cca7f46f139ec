' Imports bond records from an Oracle table over ODBC and reconciles them with the bond
' transactions already stored, creating, updating or cancelling bonds to match. ImportBonds is the
' public entry point and runs BeforeImport, UpdateBonds and AfterImport in that order.
' BeforeImport preloads matching bonds, bonds to close and affected residents into shared list
' fields. UpdateBonds walks every source row against those lists, and AfterImport cancels the
' leftover bonds and logs counts. The connection, command and table name fields are shared by
' BuildCauseIDList and UpdateBonds, so ImportBonds sets them first. Row failures are gathered by
' inmate ID and reported as one exception at the end.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

''' <summary>
''' Per-run state lives in instance fields; _BondsOpened, _BondsClosed and _ResidentErrorIDsList are
''' never reset, so a second ImportBonds call on the same instance carries them over.
''' </summary>
Public Class SelvinixBondingInterface
#Region "Constructors"
    Public Sub New()

    End Sub
#End Region
#Region "Structures"
    ''' <summary>
    ''' One source row after ReadDBLine has trimmed it; dates that fail to parse hold 1/1/1900, and
    ''' BondAmount holds whole dollars as digits, or "0".
    ''' </summary>
    Private Structure ReaderLine
        Public SNAP_ID As String
        Public SNAPSHOT_DATE As DateTime
        Public InmateID As String
        Public BookingID As String
        Public BookingDate As DateTime
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Title As String
        Public CaseNumber As String
        Public Charge As String
        Public BondType As String
        Public BondAmount As String
        Public Photo As String
        Public Description As String
        Public Notes As String
        Public EnteredBy As String
        Public EntryDate As DateTime
        Public CourtDate As DateTime
        Public LEA_ORI As String
        Public Bond_ID As String
    End Structure
#End Region
#Region "Columns"

    ''' <summary>
    ''' Ordinals match the column order of the SELECT in UpdateBonds, and ReadDBLine reads the same
    ''' positions as literal numbers, so all three must change together.
    ''' </summary>
    Enum SelvinixBondFormat
        SNAP_ID = 0
        SNAPSHOT_DATE = 1
        InmateID = 2
        BookingID = 3
        BookingDate = 4
        FirstName = 5
        MiddleName = 6
        LastName = 7
        Title = 8
        CaseNumber = 9
        Charge = 10
        BondType = 11
        BondAmount = 12
        Photo = 13
        Description = 14
        Notes = 15
        EnteredBy = 16
        EntryDate = 17
        CourtDate = 18
        LEA_ORI = 19
        BondID = 20

    End Enum
#End Region
#Region "Variables"
    Private BondsFound As New ArrayList
    ''' <summary>
    ''' Uncleared, non-void bonds whose IDs are absent from _BondsInOracle; CancelBonds cancels each
    ''' one after all rows are processed.
    ''' </summary>
    Private _AllBondsNotFound As New TransactionList
    ''' <summary>
    ''' Residents of both bond lists, searched first by UpdateBonds before it falls back to the
    ''' database.
    ''' </summary>
    Private _AllResidents As New FinancialEntityList
    Private _BondsClosed As Integer = 0
    Private _BondsOpened As Integer = 0
    ''' <summary>
    ''' Set to Cash by ReadDBLine when the amount matches the dollar pattern and kept for later
    ''' rows; UpdateBonds passes it to CreateBond.
    ''' </summary>
    Private BondType As Transaction.BondTypes
    Private ErrMessage As String = ""
    ''' <summary>
    ''' Inmate IDs of rows that failed in UpdateBonds, each listed once; a non-empty list makes
    ''' ImportBonds throw.
    ''' </summary>
    Private _ResidentErrorIDsList As New ArrayList
    ''' <summary>
    ''' Reset for each matched row; it is true only when a field or amount change was written, which
    ''' decides whether _BondsOpened grows.
    ''' </summary>
    Private BondUpdated As Boolean = False
    Private PhoneLines As New ArrayList
    Private _ExportCharges As Boolean
    ''' <summary>
    ''' Existing bonds whose CauseNumber matches a BOND_ID in the source table, with details loaded;
    ''' bonds created during the run are added by ID.
    ''' </summary>
    Private _BondsInOracle As New TransactionList
    ''' <summary>
    ''' Connection and Cmd are shared by BuildCauseIDList and UpdateBonds; each opens the connection
    ''' and closes it in its Finally block, so the two must not overlap.
    ''' </summary>
    Private Connection As New OdbcConnection
    Private ConditionStatement As String
    Private Cmd As New OdbcCommand
    Private SelectList As String
    Private TableName As String
    ''' <summary>
    ''' Fees passed to CreateBond for new bonds; BeforeImport sets each from user options, or 0 when
    ''' that fee is disabled.
    ''' </summary>
    Private BondFee1 As Int64
    Private BondFee2 As Int64
    Private BondAgencies As New FinancialEntityList
    ''' <summary>
    ''' Agency chosen by GetBondAgency for the current row and used by UpdateBonds when it creates a
    ''' bond.
    ''' </summary>
    Private BondAgency As FinancialEntity
#End Region
#Region "Properties"

#End Region
#Region "Methods"

    ''' <summary>
    ''' Must run before UpdateBonds, because the row loop searches these preloaded lists; the cause
    ''' list query reads the source table, so TableName and the connection string must already be
    ''' set.
    ''' </summary>
    Private Sub BeforeImport()
        BondFee1 = 0
        BondFee2 = 0

        If GlobalSettings.UserOptions.BondFeeEnabled Then
            BondFee1 = GlobalSettings.UserOptions.BondFee
        End If

        If GlobalSettings.UserOptions.SecondBondFeeEnabled Then
            BondFee2 = GlobalSettings.UserOptions.SecondBondFee
        End If

        'This one has to find every bond with a CauseNumber of something
        _BondsInOracle.DBFind(True, TransactionList.DBFindEnum.AllBondsForCauseNumberList, BuildCauseIDList())

        ' Details are loaded because UpdateBonds matches rows by the detail CauseNumber rather
        ' than by the transaction.
        _BondsInOracle.LoadDetailList()
        'All bonds that are not open for this resident that we find in Lockdown.
        '(These are to be closed after the import)
        _AllBondsNotFound.DBFind(True, TransactionList.DBFindEnum.UnclearedNoVoidBondsNotFoundInIDList, _BondsInOracle.BuildTransactionIDList())
        _AllBondsNotFound.LoadDetailList()
        'Get All residents we will be updating or adding
        _AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _BondsInOracle.BuildPrimaryEntityIDList())
        ' Residents are gathered from both bond lists, so the owner of a bond about to be
        ' cancelled is loaded too.
        _AllResidents.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, _AllBondsNotFound.BuildPrimaryEntityIDList())

        'Get list of agencies(bond companies)
        GlobalSettings.LoadBondFunds()
        ' BondAgencies starts as a copy of all current bond fund rows, which GetBondAgency
        ' searches before going to the database.
        GlobalSettings.BondFunds.CopyInto(BondAgencies.BaseDataset, "", DataViewRowState.CurrentRows)

    End Sub

    ''' <summary>
    ''' Cancels first so _BondsClosed holds the final count when logged; a count of zero writes no
    ''' log entry.
    ''' </summary>
    Private Sub AfterImport()
        CancelBonds()

        If _BondsOpened > 0 Then
            EventLogEntry(Me.GetType(), "Number of bonds opened or updated: " & _BondsOpened, EventLogType.Information)
        End If


        If _BondsClosed > 0 Then
            EventLogEntry(Me.GetType(), "Number of bonds closed: " & _BondsClosed, EventLogType.Information)
        End If

    End Sub

    ''' <summary>
    ''' Errors in a single row are caught inside the loop, logged and recorded by inmate ID, so one
    ''' bad row does not stop the rest; failures outside the loop are logged and rethrown as a
    ''' generic exception.
    ''' </summary>
    Private Sub UpdateBonds()
        Dim Reader As OdbcDataReader
        Dim Bond As ReaderLine
        ' Column order here must stay aligned with SelvinixBondFormat and the ordinals read in
        ' ReadDBLine.
        SelectList = "SELECT SNAP_ID, SNAPSHOT_DATE, PERSON, BOOKING, BOOKING_DATE, FIRST_NAME, MIDDLE_NAME, LAST_NAME, TITLE, CASE_NUMBER, CHARGE, BOND_TYPE, BOND_AMOUNT, PHOTO, LOAD_DESCRIPTION, LOAD_NOTES, ENTEREDBY, ENTRYDATE, COURT_DATE,LEA_ORI,BOND_ID"
        Cmd.CommandText = SelectList & " FROM " & TableName
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Connection
        Try
            Connection.Open()
            Reader = Cmd.ExecuteReader()
            If Reader Is Nothing Then
                EventLogEntry(Me.GetType(), "Can't open data reader to database.", EventLogType.Error)
            Else
                While Reader.Read()
                    'Take in our line
                    Try
                        Bond = ReadDBLine(Reader)

                        ' Runs before the resident lookup, so an agency error fails the row even
                        ' when the bond needs no change.
                        GetBondAgency(Bond)

                        Dim BondDetails As New TransactionDetailList
                        Dim BondResidents As New FinancialEntityList
                        Dim BondDet As TransactionDetail
                        Dim PriBond As Transaction
                        Dim Resident As FinancialEntity
                        ' Bond_ID from the source is matched against the stored CauseNumber;
                        ' single quotes are doubled so the filter literal stays valid, e.g. O'B
                        ' becomes 'O''B'.
                        _BondsInOracle.Details.CopyInto(BondDetails.BaseDataset, "CauseNumber = '" & Bond.Bond_ID.Replace("'", "''") & "'", DataViewRowState.CurrentRows)
                        _AllResidents.CopyInto(BondResidents.BaseDataset, "SSNString = '" & Bond.InmateID.Replace("'", "''") & "'", DataViewRowState.CurrentRows)

                        'First find the resident.
                        If BondResidents.Count > 0 Then
                            Resident = BondResidents.Item(0)
                        Else
                            ' Lookup order is SSNString, then BookingID in the preloaded
                            ' residents, then ResidentIDString and BookingID in the database; the
                            ' first non-empty result wins and Item(0) is taken even if several
                            ' match.
                            _AllResidents.CopyInto(BondResidents.BaseDataset, "BookingID = '" & Bond.BookingID.Replace("'", "''") & "'", DataViewRowState.CurrentRows)
                            If BondResidents.Count > 0 Then
                                Resident = BondResidents.Item(0)

                            Else
                                'If the resident is not found in the loaded list, search the database for it in case it hasn't been added before due to an incorrect entry in the SSN field from the clerk
                                BondResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Bond.InmateID)
                                If BondResidents.Count > 0 Then
                                    Resident = BondResidents.Item(0)
                                Else
                                    BondResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, Bond.BookingID)
                                    If BondResidents.Count > 0 Then
                                        Resident = BondResidents.Item(0)
                                    Else
                                        ' This and the exceptions below are caught by the row
                                        ' handler, which records the inmate ID and moves on.
                                        Throw New Exception("Inmate indicated was not found in the system.")
                                    End If
                                End If

                            End If

                        End If

                        'If we have a bond detail, we know the bond exists in Lockdown.
                        If BondDetails.Count > 0 Then
                            ' Only the first detail with this CauseNumber is used; PriBond is its
                            ' parent transaction from the preloaded list.
                            BondDet = BondDetails.Item(0)
                            PriBond = _BondsInOracle.Find(BondDet.TransactionID)
                            BondUpdated = False

                            'If this bond was attached to the same resident as the Charge we are updating, proceed.
                            'otherwise, throw an exception
                            If PriBond.PrimaryEntityID = Resident.EntityID Then
                                'Now We have an existing bond. check the status of everything to see what needs updating
                                If BondDet.CourtDateTime <> Bond.CourtDate OrElse BondDet.CaseNumber <> Bond.CaseNumber OrElse BondDet.BondOffenseDate <> #1/1/1900# OrElse Not PriBond.CommentOrig = Bond.BondType & " - " & Bond.Charge Then
                                    ' Any mismatch rewrites all four values together,
                                    ' BondOffenseDate is always forced back to 1/1/1900, and the
                                    ' comment is rebuilt as BondType - Charge, e.g. CASH - THEFT.
                                    BondDet.CourtDateTime = Bond.CourtDate
                                    BondDet.CaseNumber = Bond.CaseNumber
                                    BondDet.BondOffenseDate = #1/1/1900#
                                    BondDet.DBUpdate(Nothing)
                                    PriBond.CommentOrig = Bond.BondType & " - " & Bond.Charge
                                    PriBond.DBUpdate(Nothing)
                                    BondUpdated = True
                                End If

                                'compares the bond amount on Transaction.
                                If CInt(Bond.BondAmount * 100) <> PriBond.WriteAmount AndAlso Not PriBond.IsCleared Then
                                    ' A new amount at or above ClrAmount and above zero is
                                    ' accepted; equal to ClrAmount it clears the bond. E.g.
                                    ' ClrAmount 30000 with a new 30000 clears it, while 50000 only
                                    ' raises WriteAmount.
                                    If CInt(Bond.BondAmount * 100) >= PriBond.ClrAmount AndAlso CInt(Bond.BondAmount * 100) > 0 Then
                                        If PriBond.ClrAmount = CInt(Bond.BondAmount * 100) Then
                                            PriBond.IsCleared = True
                                            PriBond.DateCleared = System.DateTime.Now
                                            ' Only an Unpaid detail moves to PaidAtFacility; other
                                            ' statuses stay as they are.
                                            If BondDet.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                                                BondDet.BondStatus = TransactionDetail.BondStatuses.PaidAtFacility
                                                BondDet.DBUpdate(Nothing)
                                            End If
                                        End If

                                        PriBond.WriteAmount = CInt(Bond.BondAmount * 100)
                                        PriBond.DBUpdate(Nothing)
                                        If PriBond.IsCleared Then
                                            Dim TransList As New TransactionList
                                            ' The first non-void payment found is passed to
                                            ' SendBondCompleteEmail; with none found, PayTrans
                                            ' stays Nothing.
                                            TransList.DBFind(True, TransactionList.DBFindEnum.BondPaymentsForBondIDNoVoids, PriBond.TransactionID)
                                            Dim PayTrans As Transaction
                                            If Not TransList Is Nothing AndAlso TransList.Count > 0 Then
                                                PayTrans = TransList.Item(0)
                                            End If
                                            PriBond.SendBondCompleteEmail(PayTrans, Resident)

                                        End If
                                        BondUpdated = True
                                    Else
                                        ' Reached when the new amount is zero or below ClrAmount:
                                        ' a drop below the paid amount throws, and zero with
                                        ' nothing paid cancels the bond, which leaves BondUpdated
                                        ' false so it is not counted.
                                        If CInt(Bond.BondAmount * 100) < PriBond.ClrAmount Then
                                            Throw New Exception("Interface attempted to change the amount of a bond to lower than what had already been paid on that bond for resident " & Resident.DisplayName & ".")
                                        End If
                                        If CInt(Bond.BondAmount * 100) = 0 Then
                                            Transaction.CancelBond(PriBond, BondDet, TransactionDetail.BondStatuses.Cancelled, DateTime.Today, DateTime.Today, Nothing)
                                        End If
                                    End If
                                ElseIf CInt(Bond.BondAmount * 100) <> PriBond.WriteAmount AndAlso PriBond.IsCleared Then
                                    'If we already paid this bond, and the amount we are uploading is different, throw an exception.
                                    Throw New Exception("Interface attempted to change the amount of a bond on a bond that has already been paid. " & Resident.DisplayName & ".")
                                End If
                                ' _BondsOpened counts updated existing bonds as well as the bonds
                                ' created below.
                                If BondUpdated Then
                                    _BondsOpened += 1
                                End If
                            Else
                                Throw New Exception("Interface attempted to create or update a duplicate bond for a different resident.")
                            End If


                        ElseIf Resident.IsActive AndAlso CInt(Bond.BondAmount * 100) > 0 Then
                            'If there was no bond found, and this resident was not inactive, create a new bond here, if the amount is greater than 0

                            _BondsOpened += 1
                            ' Amount goes in as cents along with the row's CaseNumber, CourtDate
                            ' and Bond_ID; _BondsOpened was already raised before this call.
                            Dim bondID As Int64 = Resident.CreateBond(Nothing, BondAgency, CInt(Bond.BondAmount * 100), BondType, Bond.BondType & " - " & Bond.Charge, Bond.CaseNumber, "", "", "", Bond.Bond_ID, False, False, False, "", Bond.CourtDate, "", 0, Now, Now, "", CInt(BondFee1), CInt(BondFee2), False, #1/1/1900#)
                            ' Adds the new bond to _BondsInOracle so it can be found there by ID.
                            _BondsInOracle.DBFind(False, TransactionList.DBFindEnum.TransactionByID, bondID)
                        End If
                    Catch ex As Exception
                        ' Each inmate ID is recorded once however many of its rows fail, while the
                        ' log entry carries the full exception text.
                        If Not _ResidentErrorIDsList Is Nothing Then
                            If Not _ResidentErrorIDsList.Contains(Bond.InmateID) Then
                                _ResidentErrorIDsList.Add(Bond.InmateID)
                            End If
                        End If
                        EventLogEntry(Me.GetType, ex.ToString & " Resident: " & Bond.InmateID, EventLogType.Error)
                    End Try
                End While
            End If
        Catch ex As Exception
            ' Any failure outside the row handler, such as opening the connection or running the
            ' query, ends the import with this generic message.
            EventLogEntry(Me.GetType(), "Selvinix Bonding Interface: There was a problem connecting to the database.", EventLogType.Error)
            Throw New Exception("There was a problem connecting to the database.")
        Finally
            ' Reader is still Nothing if ExecuteReader never ran, hence the check before closing.
            If Not Reader Is Nothing AndAlso Not Reader.IsClosed Then
                Reader.Close()
            End If
            Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The connection string is rebuilt from user options on each call, then the three phases run
    ''' in order.
    ''' </summary>
    Public Sub ImportBonds()
        'Get settings for the interface
        Connection.ConnectionString = "Driver={Microsoft ODBC for Oracle};Server=" & GlobalSettings.UserOptions.SelvinixInterfaceServer & ";Uid=" & GlobalSettings.UserOptions.SelvinixInterfaceUser & ";Pwd=" & GlobalSettings.UserOptions.SelvinixInterfacePassword & ";"
        TableName = GlobalSettings.UserOptions.SelvinixInterfaceInmateBondsTableName

        Try
            BeforeImport()
            UpdateBonds()
            AfterImport()
        Finally
            ' Runs even when a phase threw; a non-empty error list then throws its own exception
            ' in place of the one in flight.
            If Not _ResidentErrorIDsList Is Nothing AndAlso _ResidentErrorIDsList.Count > 0 Then
                ErrMessage = "There was a problem with importing bonds for the following inmate(s):"
                For Each ID As String In _ResidentErrorIDsList
                    ErrMessage &= ID & " ,"
                Next

                ' Removes only the final comma, so IDs A1 and B2 give inmate(s):A1 ,B2 followed by
                ' a space.
                ErrMessage = ErrMessage.Substring(0, ErrMessage.Length - 1)
                EventLogEntry(Me.GetType, ErrMessage, EventLogType.Information)

                ' The full list was logged above; only the thrown message is capped at 800
                ' characters.
                If ErrMessage.Length > 800 Then
                    ErrMessage = ErrMessage.Substring(0, 800)
                End If

                Throw New Exception(ErrMessage)
            End If
        End Try


    End Sub


    ''' <summary>
    ''' Reads by ordinal in SELECT order and trims every text value; an unparsable date becomes
    ''' 1/1/1900 instead of failing the row, and position 19 (LEA_ORI) is not read.
    ''' </summary>
    Private Function ReadDBLine(Reader As Odbc.OdbcDataReader) As ReaderLine
        Dim Line As ReaderLine
        Line.SNAP_ID = DBToString(Reader.Item(0)).Trim
        Try
            Line.SNAPSHOT_DATE = Date.Parse(DBToString(Reader.Item(1)).Trim)
        Catch ex As Exception
            Line.SNAPSHOT_DATE = #1/1/1900#
        End Try

        Line.InmateID = DBToString(Reader.Item(2)).Trim
        Line.BookingID = DBToString(Reader.Item(3)).Trim
        Try
            Line.BookingDate = Date.Parse(DBToString(Reader.Item(4)).Trim)
        Catch ex As Exception
            Line.BookingDate = #1/1/1900#
        End Try

        Line.FirstName = DBToString(Reader.Item(5)).Trim
        Line.MiddleName = DBToString(Reader.Item(6)).Trim
        Line.LastName = DBToString(Reader.Item(7)).Trim
        Line.Title = DBToString(Reader.Item(8)).Trim
        Line.CaseNumber = DBToString(Reader.Item(9)).Trim
        Line.Charge = DBToString(Reader.Item(10)).Trim
        Line.BondType = DBToString(Reader.Item(11)).Trim
        Line.BondAmount = DBToString(Reader.Item(12)).Trim

        ' Keeps only the digits right after a leading dollar sign: $1500.75 gives 1500, $1,500
        ' gives 1, and a value without $ gives 0.
        Dim m As Match = Regex.Match(Line.BondAmount, "^\$(\d+)")
        If m.Success Then
            Line.BondAmount = m.Groups(1).Captures(0).Value
            BondType = Transaction.BondTypes.Cash
        Else
            Line.BondAmount = "0"
        End If

        Line.Photo = DBToString(Reader.Item(13)).Trim
        Line.Description = DBToString(Reader.Item(14)).Trim
        Line.Notes = DBToString(Reader.Item(15)).Trim
        Line.EnteredBy = DBToString(Reader.Item(16)).Trim
        Try
            Line.EntryDate = Date.Parse(DBToString(Reader.Item(17)).Trim)
        Catch ex As Exception
            Line.EntryDate = #1/1/1900#
        End Try

        ' A court date of zero or one character is treated as missing and set to 1/1/1900 without
        ' parsing.
        If DBToString(Reader.Item(18)).Trim.Length > 1 Then
            Try
                Line.CourtDate = Date.Parse(DBToString(Reader.Item(18)).Trim)
            Catch ex As Exception
                Line.CourtDate = #1/1/1900#
            End Try
        Else
            Line.CourtDate = #1/1/1900#
        End If


        Line.Bond_ID = DBToString(Reader.Item(20)).Trim
        Return Line
    End Function

    ''' <summary>
    ''' Cancels each bond left in _AllBondsNotFound with today as both dates; a failure is logged
    ''' and skipped, and only successful cancels are counted.
    ''' </summary>
    Private Sub CancelBonds()

        For Each Bond As Transaction In _AllBondsNotFound
            Try
                Transaction.CancelBond(Bond, Bond.Detail, TransactionDetail.BondStatuses.Cancelled, DateTime.Today, DateTime.Today, Nothing)
                _BondsClosed += 1
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Bonding Interface Error: Bond TransactionID:" & Bond.TransactionID & " could not be canceled." & ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Builds a quoted list such as ('-1','A1','B''2'). The '-1' entry keeps the list non-empty,
    ''' and quotes inside values are doubled. Any read error is passed on to the caller.
    ''' </summary>
    Private Function BuildCauseIDList() As String

        Dim ReturnList As String = "('-1'"
        Dim Reader As OdbcDataReader

        ' Overwrites SelectList and the shared CommandText, which UpdateBonds sets again before
        ' its own query.
        SelectList = "SELECT BOND_ID"
        Cmd.CommandText = SelectList & " FROM " & TableName
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Connection
        Try
            Connection.Open()
            Reader = Cmd.ExecuteReader()
            While Reader.Read()
                ReturnList &= ",'" & DBToString(Reader.Item(0)).Trim.Replace("'", "''") & "'"
            End While
        Catch ex As Exception
            Throw
        Finally
            Connection.Close()
        End Try

        Return ReturnList & ")"

    End Function

    ''' <summary>
    ''' Sets the BondAgency field for the current row from the agency ID that
    ''' SelvinixBondingAgencyBusinessRules derives from CaseNumber and Charge.
    ''' </summary>
    Private Sub GetBondAgency(Line As ReaderLine)
        Dim BondBusinessRule As New SelvinixBondingAgencyBusinessRules
        Dim AgencyID As Integer = BondBusinessRule.GetAgencyID(Line.CaseNumber, Line.Charge)

        'When the agency is 0 then we need to create a default agency to hold the bonds
        If AgencyID = 0 Then
            ' Every row whose rule gives 0 takes this branch, so each such row inserts a new
            ' Default Agency with a primary contact and stores its ID as BondAgencyIDDefault in
            ' user options.
            BondAgency = BondAgencies.NewEntity()
            BondAgency.Name = "Default Agency"
            BondAgency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            BondAgency.ResidentSubGroup = FinancialEntity.ResidentSubGroups.None
            BondAgency.CheckPayTo = "Default Agency"
            BondAgency.IsBondFund = True
            BondAgency.IsActive = True
            BondAgency.DBNew(Nothing)

            ' Add primary bondagency contact
            Dim NewContactList As New ContactList
            Dim NewContact As Contact = NewContactList.NewContact()
            NewContact.EntityID = BondAgency.EntityID
            NewContact.Type = Contact.ContactType.Primary
            NewContact.DBNew(Nothing)
            'Save Default Agency Id
            GlobalSettings.UserOptions.BondAgencyIDDefault = CInt(BondAgency.EntityID)
        Else
            BondAgency = BondAgencies.Find(AgencyID)
            If BondAgency Is Nothing Then
                ' A miss in the preloaded list falls back to one database lookup by EntityID into
                ' BondAgencies, after which the list is searched again.
                BondAgencies.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, AgencyID, Nothing, False)
                BondAgency = BondAgencies.Find(AgencyID)
                If BondAgency Is Nothing Then
                    ' This exception fails only the current row; the row handler in UpdateBonds
                    ' records the inmate ID.
                    Throw New Exception("Could not find bond agency associated with business rule.  AgencyID:" & AgencyID.ToString)
                End If
            End If
        End If
    End Sub

#End Region

End Class
