' Pulls bond records from a remote web service and reconciles them with resident bonds in the
' database, all inside one joined database transaction. ImportBondRecords first loads bond-fund
' agencies, active resident funds, their bonds and bond details. It then walks each received
' record: it finds the resident by phone order ID, matches an existing bond by its identifying
' numbers, and creates the agency if it is missing. Depending on the case it creates a bond,
' adjusts its amount, rewrites its details, or cancels it and recreates it under a new agency.
' BondCompare decides whether a matched bond differs from the record, and _BondArray ends up
' holding the ID of every existing bond a record matched. Update and error counts are logged, then
' the batch commits, or rolls back entirely if an exception escapes the per-record handler.
Imports clDatabase
Public Class WeltarexBondingInterface
    ''' <summary>
    ''' Filled with transaction IDs from two places: BondCompare adds a bond that needs no change,
    ''' and the import adds a bond after it handles a difference. Nothing here clears it, so
    ''' repeated imports on one instance accumulate IDs.
    ''' </summary>
    Dim _BondArray As New ArrayList  'update records
    ''' <summary>
    ''' Bonds and BondDetails are loaded once at the start of each import and then searched in
    ''' memory for every received record.
    ''' </summary>
    Dim Bonds As New TransactionList
    Dim BondDetails As New TransactionDetailList
    ''' <summary>
    ''' The counters are fields and are not reset at the start of ImportBondRecords, so a second
    ''' call on the same instance logs cumulative totals.
    ''' </summary>
    Dim BondUpdates As Integer = 0
    Dim BondErrors As Integer = 0
    ''' <summary>
    ''' Set from the length of the array the service returns.
    ''' </summary>
    Dim BondsReceived As Integer = 0
    Dim BondsCancelled As Integer = 0
    Public Sub ImportBondRecords()
        Dim Webservice As New WeltarexLANDAVELService.Service1()
        ' The endpoint comes from user options, so the service address is configured outside the
        ' code.
        Webservice.Url = GlobalSettings.UserOptions.WeltarexInterfaceEndpoint

        Dim BondsAvailable As WeltarexLANDAVELService.CommBondFullResult()

        Dim Agencies As New FinancialEntityList
        Dim Residents As New FinancialEntityList
        Dim Contacts As New ContactList

        Try
            ' All reads, creations and updates below share this transaction. They commit together
            ' at the end or roll back together in the outer Catch.
            GlobalSettings.Database.JoinTransaction()

            'Get agencies
            Agencies.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)

            'get Resident Funds
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            'get Resident Bonds
            Bonds.DBFind(True, TransactionList.DBFindEnum.AllBondsForEntityList, Residents.BuildEntityIDListString)

            'find bond details
            BondDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionIDList, Bonds.BuildTransactionIDList)

            'Determine bonds available
            BondsAvailable = Webservice.AvailableBondsFull

            ' If the service returns Nothing, reading Length throws, and the outer handler rolls
            ' back the whole import.
            BondsReceived = BondsAvailable.Length

            For Each BondToImport In BondsAvailable
                ' Each record has its own handler, so a failing record is logged and counted in
                ' BondErrors while the loop continues with the next one.
                Try
                    Dim BondDetail As TransactionDetail = Nothing
                    Dim Bond As Transaction = Nothing

                    Dim ResFund As FinancialEntity = Nothing
                    Dim Agency As FinancialEntity = Nothing

                    Agency = Nothing
                    ResFund = Nothing
                    Bond = Nothing

                    'find resident fund
                    ResFund = Residents.Find(FinancialEntityList.FindEnum.ByPhoneOrderID, BondToImport.inmateID)
                    ' A record whose inmateID matches no active resident fund's phone order ID is
                    ' skipped silently and is not counted as an error.
                    If Not ResFund Is Nothing Then
                        'validate before updating bond
                        If Not IsDate(BondToImport.CourtDate) Then BondToImport.CourtDate = New Date(1800, 1, 1).ToString
                        If Not IsDate(BondToImport.offenseDate) Then BondToImport.offenseDate = New Date(1800, 1, 1).ToString
                        ' A blank agency name becomes "None". Such records match an agency named
                        ' "None", or else create one stored in upper case as "NONE".
                        If BondToImport.AgencyName Is Nothing OrElse BondToImport.AgencyName.Trim.Length = 0 Then BondToImport.AgencyName = "None"
                        ' Null strings become empty so the Trim calls below and in BondCompare
                        ' cannot throw a NullReferenceException.
                        If BondToImport.arrest Is Nothing Then BondToImport.arrest = ""
                        If BondToImport.Caseno Is Nothing Then BondToImport.Caseno = ""
                        If BondToImport.CauseNumber Is Nothing Then BondToImport.CauseNumber = ""
                        If BondToImport.citationNumber Is Nothing Then BondToImport.citationNumber = ""
                        If BondToImport.WarrantNumber Is Nothing Then BondToImport.WarrantNumber = ""
                        If BondToImport.comment Is Nothing Then BondToImport.comment = ""
                        If BondToImport.AgencyName.Trim.Length > 0 Then Agency = Agencies.Find(FinancialEntityList.FindEnum.ByName, BondToImport.AgencyName.Trim)
                        ' The search uses the trimmed arrest, warrant, citation, cause and case
                        ' numbers plus the untrimmed comment, looked up across the loaded bonds.
                        BondDetail = BondDetails.FindBond(BondToImport.arrest.Trim, BondToImport.WarrantNumber.Trim, BondToImport.citationNumber.Trim,
                                                          BondToImport.CauseNumber.Trim, BondToImport.Caseno.Trim, BondToImport.comment, Bonds)
                        If Not BondDetail Is Nothing Then
                            Bond = Bonds.Find(BondDetail.TransactionID)
                        Else
                            ' This is logged as an error, but processing continues: Bond stays
                            ' Nothing, so a new bond is created further down when the amount is
                            ' positive.
                            EventLogEntry(Me.GetType, "Did not find bond with AR Num '" & BondToImport.arrest & "' citation num'" & BondToImport.citationNumber & "' Cause Number'" & BondToImport.CauseNumber & "' warrant number '" & BondToImport.WarrantNumber, EventLogType.Error)
                        End If
                        'create new agency if that is missing
                        If Agency Is Nothing Then
                            ' DBNew saves the agency before the contact is linked, so
                            ' Agency.EntityID exists when it is copied to the primary contact.
                            Dim Contact As Contact = Contacts.NewContact
                            Agency = Agencies.NewEntity
                            Agency.Name = BondToImport.AgencyName.Trim.ToUpper
                            Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
                            Agency.ResidentSubGroup = FinancialEntity.ResidentSubGroups.None
                            Agency.CheckPayTo = BondToImport.AgencyName.Trim.ToUpper
                            Agency.IsBondFund = True
                            Agency.IsActive = True
                            Agency.IndividualBondSweepChecks = True
                            Agency.DBNew()
                            Contact.EntityID = Agency.EntityID
                            Contact.Type = Contact.ContactType.Primary
                            Contact.DBNew()
                        End If
                        If Bond Is Nothing Then
                            'create new agreement
                            If BondToImport.bondamount > 0 Then
                                ' Amounts are stored in cents. For example, bondamount 250 with
                                ' Bondfee 15 gives 25000 + 1500 = 26500. Fee1 and Fee2 stay 0 for
                                ' any fee that is disabled.
                                If GlobalSettings.UserOptions.BondFeeEnabled Or GlobalSettings.UserOptions.SecondBondFeeEnabled Then
                                    Dim Fee1 As Integer = 0
                                    Dim Fee2 As Integer = 0

                                    If GlobalSettings.UserOptions.BondFeeEnabled Then
                                        Fee1 = GlobalSettings.UserOptions.BondFee
                                    End If
                                    If GlobalSettings.UserOptions.SecondBondFeeEnabled Then
                                        Fee2 = GlobalSettings.UserOptions.SecondBondFee
                                    End If
                                    ResFund.CreateBond(,
                                                       Agency,
                                                       BondToImport.bondamount * 100 + BondToImport.Bondfee * 100,
                                                       Transaction.BondTypes.Cash,
                                                       BondToImport.comment, BondToImport.Caseno, BondToImport.WarrantNumber,
                                                       BondToImport.citationNumber, BondToImport.arrest, BondToImport.CauseNumber,
                                                       True, True, True, "", BondToImport.CourtDate, BondToImport.CourtRoom, 0, DateNow, DateNow, "", Fee1, Fee2, False, BondToImport.offenseDate)
                                Else
                                    ' With neither fee enabled, the fee arguments are omitted, so
                                    ' CreateBond's own defaults apply.
                                    ResFund.CreateBond(, Agency, BondToImport.bondamount * 100 + BondToImport.Bondfee * 100, Transaction.BondTypes.Cash, BondToImport.comment, BondToImport.Caseno, BondToImport.WarrantNumber, BondToImport.citationNumber, BondToImport.arrest, BondToImport.CauseNumber, True, True, True, "", BondToImport.CourtDate, BondToImport.CourtRoom, 0, DateNow, DateNow, "", , , , BondToImport.offenseDate)
                                End If
                                ' A new bond is created only when bondamount is above zero. An
                                ' unmatched record with a zero or negative amount changes nothing
                                ' and is not counted.
                                BondUpdates += 1
                            End If
                        Else
                            'update bond if required
                            If BondCompare(BondToImport, Bond, BondDetail, Agency, ResFund) Then
                                'Update bond
                                If Bond.WriteAmount <> (BondToImport.bondamount + BondToImport.Bondfee) * 100 Then
                                    'Adjust bond amount
                                    'check if modifying amount would put bond in negative
                                    If Bond.ClrAmount < ((BondToImport.bondamount + BondToImport.Bondfee) * 100) Then
                                        'we good
                                        Bond.WriteAmount = ((BondToImport.bondamount + BondToImport.Bondfee) * 100)
                                        ' The new total is written only when the already cleared
                                        ' amount is below it. For example, ClrAmount 10000 against
                                        ' a total of 26500 is written, while ClrAmount 30000 is
                                        ' logged and left unchanged. An amount change skips the
                                        ' detail and agency handling in this pass.
                                        Bond.DBUpdate()
                                        BondUpdates += 1
                                    Else
                                        'we're not good
                                        EventLogEntry(Me.GetType, "Cannot modify transaction ID:" & Bond.TransactionID & " because amount paid is greater than the amount of the adjustment.", EventLogType.Error)
                                    End If
                                Else
                                    ' Reached only when the amount already matches. With the same
                                    ' agency, the comment and detail fields are overwritten; with
                                    ' a different agency, the bond is cancelled and recreated.
                                    If Bond.SecEntityID = Agency.EntityID Then
                                        'update all other fields
                                        Bond.CommentOrig = BondToImport.comment.Trim
                                        ' The bond and its detail are saved by separate DBUpdate
                                        ' calls, both inside the joined transaction.
                                        Bond.DBUpdate()

                                        ' The trimmed record values replace the stored ones, and
                                        ' the dates are taken as they stood after the validation
                                        ' above.
                                        BondDetail.WarrantNumber = BondToImport.WarrantNumber.Trim
                                        BondDetail.ArrestNumber = BondToImport.arrest.Trim
                                        BondDetail.CitationNumber = BondToImport.citationNumber.Trim
                                        BondDetail.CauseNumber = BondToImport.CauseNumber.Trim
                                        BondDetail.CourtDateTime = BondToImport.CourtDate
                                        BondDetail.Courtroom = BondToImport.CourtRoom
                                        BondDetail.BondOffenseDate = BondToImport.offenseDate
                                        BondDetail.DBUpdate()
                                        BondUpdates += 1

                                    Else
                                        'Bond moved agencies
                                        If (Bond.ClrAmount = 0) AndAlso (Bond.IsCleared = False) AndAlso (Bond.IsVoided = False) Then
                                            'cancel Bond
                                            Bond.CommentOrig &= " - Sent to new agency."
                                            ' A move is applied only to a bond with nothing
                                            ' cleared that is neither cleared nor voided. Any
                                            ' other moved bond is left as it is and not counted.
                                            ' The cancellation uses the detail found by this
                                            ' bond's transaction ID.
                                            Transaction.CancelBond(Bond, BondDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID), TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")
                                            ' In this branch the fee path runs when either fee is
                                            ' enabled. If neither fee is enabled,
                                            ' the fee arguments are omitted.
                                            If GlobalSettings.UserOptions.BondFeeEnabled Or GlobalSettings.UserOptions.SecondBondFeeEnabled Then
                                                Dim Fee1 As Integer = 0
                                                Dim Fee2 As Integer = 0

                                                If GlobalSettings.UserOptions.BondFeeEnabled Then
                                                    Fee1 = GlobalSettings.UserOptions.BondFee
                                                End If
                                                If GlobalSettings.UserOptions.SecondBondFeeEnabled Then
                                                    Fee2 = GlobalSettings.UserOptions.SecondBondFee
                                                End If
                                                ' The replacement bond uses the same cents total as
                                                ' a new bond, but is written against the newly
                                                ' matched agency.
                                                ResFund.CreateBond(,
                                                                   Agency,
                                                                   BondToImport.bondamount * 100 + BondToImport.Bondfee * 100,
                                                                   Transaction.BondTypes.Cash,
                                                                   BondToImport.comment, BondToImport.Caseno,
                                                                   BondToImport.WarrantNumber, BondToImport.citationNumber,
                                                                   BondToImport.arrest, BondToImport.CauseNumber,
                                                                   True, True, True, "", BondToImport.CourtDate,
                                                                   BondToImport.CourtRoom, 0, DateNow, DateNow, "",
                                                                   Fee1, Fee2, False, BondToImport.offenseDate)
                                            Else
                                                ResFund.CreateBond(,
                                                                   Agency,
                                                                   BondToImport.bondamount * 100 + BondToImport.Bondfee * 100,
                                                                   Transaction.BondTypes.Cash,
                                                                   BondToImport.comment, BondToImport.Caseno,
                                                                   BondToImport.WarrantNumber, BondToImport.citationNumber,
                                                                   BondToImport.arrest, BondToImport.CauseNumber,
                                                                   True, True, True, "", BondToImport.CourtDate,
                                                                   BondToImport.CourtRoom, 0, DateNow, DateNow, "",
                                                                   , , , BondToImport.offenseDate)
                                            End If
                                            ' One moved bond adds one to BondUpdates.
                                            BondUpdates += 1
                                        End If
                                    End If
                                End If
                                ' Recorded whenever BondCompare reported a difference, even when
                                ' the amount adjustment was refused or the move was skipped.
                                _BondArray.Add(Bond.TransactionID)
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' ex.ToString includes the exception type, message and stack trace in the log
                    ' entry.
                    EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
                    BondErrors += 1
                End Try
            Next

            'complete
            Try
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Failed to close bonds: " & ex.ToString, EventLogType.Error)
            End Try
            ' The summary is logged before the commit, so it still appears if the commit throws
            ' and the outer handler rolls back.
            EventLogEntry(Me.GetType, BondUpdates & " bonds created or updated.  " & BondErrors & " bonds with errors.  " & BondsCancelled & " bonds cancelled.", EventLogType.Information)
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' Rolling back first discards every creation and update made in the loop, and only
            ' then is the failure logged.
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when a change is needed, and also when the record or the bond is Nothing.
    ''' BondDetail, Agency and Resident must not be Nothing, and the record's strings must not be
    ''' null; the import guarantees the strings by replacing nulls with empty strings. CourtDate and
    ''' offenseDate must hold values because Value is read.
    ''' </summary>
    Public Function BondCompare(BondResult As WeltarexLANDAVELService.CommBondFullResult, Bond As Transaction, BondDetail As TransactionDetail, Agency As FinancialEntity, Resident As FinancialEntity) As Boolean
        'returns true if changes are needed
        Dim Result As Boolean = True

        If BondResult Is Nothing OrElse Bond Is Nothing Then Return Result

        ' Dates are compared as short date strings, so a difference only in time of day counts as
        ' a match. The total is compared in cents: for example, 250 plus a 15 fee gives 26500,
        ' checked against WriteAmount. The case number is not compared.
        If ((Bond.SecEntityID = Agency.EntityID) AndAlso
            (BondResult.arrest.Trim = BondDetail.ArrestNumber.Trim) AndAlso
            (BondResult.CauseNumber.Trim = BondDetail.CauseNumber.Trim) AndAlso
            (BondResult.citationNumber.Trim = BondDetail.CitationNumber.Trim) AndAlso
            (BondResult.comment.Trim = Bond.CommentOrig.Trim) AndAlso
            (BondResult.CourtDate.Value.ToShortDateString = BondDetail.CourtDateTime.ToShortDateString) AndAlso
            (BondResult.offenseDate.Value.ToShortDateString = BondDetail.BondOffenseDate.ToShortDateString) AndAlso
            (BondResult.WarrantNumber.Trim = BondDetail.WarrantNumber.Trim) AndAlso
            (BondResult.inmateID = Resident.PhoneOrderID) AndAlso
            (BondResult.bondamount + BondResult.Bondfee) * 100 = Bond.WriteAmount) Then
            'found a matching bond - do not update
            Result = False
            ' A bond needing no change is recorded here, because the caller only records IDs on
            ' the path where a change is needed.
            _BondArray.Add(Bond.TransactionID)
        Else
            Result = True
        End If
        Return Result
    End Function
End Class
