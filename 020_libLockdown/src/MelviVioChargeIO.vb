' Imports a charges file whose lines together form one XML document, and turns each record into a
' resident, a charge and, when it carries a positive amount, a bond. ProcessImportLine only
' collects the text. AfterImport parses it with ParseXMLLine, which fills the shared _Residents,
' _Charges, _Bonds and ChargeCountsHash collections. Depending on user options, AfterImport then
' sends the residents through the generic template import and reconciles the bonds against the
' database. UpdateCountNum then collapses the charges to one per resident and charge code, and
' they are exported to the web or written as a CSV file.
Imports System.IO

Public Class MelviVioChargeIO
    Inherits TFFileFromString
    ''' <summary>
    ''' Charge records built from the file, one per XML record until UpdateCountNum reduces them to
    ''' one per resident and charge code.
    ''' </summary>
    Private _Charges As New ArrayList
    ''' <summary>
    ''' Residents keyed by the digits-only ID; holds the first record seen for each ID.
    ''' </summary>
    Private _Residents As New Hashtable
    ''' <summary>
    ''' Bonds taken from the file, one per record with a positive amount, later matched against
    ''' database bonds in BondImport.
    ''' </summary>
    Private _Bonds As New ArrayList
    ''' <summary>
    ''' Whole file text, built up line by line and parsed only once, in AfterImport.
    ''' </summary>
    Private XMLContent As String = String.Empty
    ''' <summary>
    ''' Counts of records per "ResidentID,ChargeCode" key; UpdateCountNum writes them into CountNum.
    ''' </summary>
    Private ChargeCountsHash As New Hashtable
    ''' <summary>
    ''' Keys already emitted by UpdateCountNum; as a field, it keeps its entries for the life of the
    ''' instance.
    ''' </summary>
    Private ListedCharges As New ArrayList
    ''' <summary>
    ''' Returns Nothing; no preparation is done before the lines arrive.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
    End Function
    ''' <summary>
    ''' Appends each line with a newline so the full document can be loaded later; a bare "&amp;"
    ''' would make LoadXml fail, so every "&amp;" becomes "and" first.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        XMLContent &= Line.Replace("&", "and") & vbNewLine
    End Function
    ''' <summary>
    ''' Walks every record under the first NewDataSet element, collects its fields, and keeps
    ''' records whose ID has at least one digit. For each kept record it creates a charge, stores
    ''' the resident, adds a bond and counts the charge code.
    ''' </summary>
    Private Sub ParseXMLLine()
        Dim Document As New Xml.XmlDocument
        ' Malformed XML makes LoadXml throw, and nothing here catches it, so AfterImport stops
        ' before any import or export.
        Document.LoadXml(XMLContent)
        ' With no NewDataSet element, Item(0) is Nothing and the next line throws.
        Dim newDataSet As Xml.XmlNode = Document.GetElementsByTagName("NewDataSet").Item(0)
        Dim ResidentsChargesList As Xml.XmlNodeList = newDataSet.ChildNodes
        ' Each child of NewDataSet is one charge record, and the resident's own fields repeat on
        ' every record for that resident.
        For Each ResidentCharge As Xml.XmlNode In ResidentsChargesList
            Dim ChildNode As Xml.XmlNode
            Dim CollectiveID As String = String.Empty
            Dim Description As String = String.Empty
            Dim CountyNum As Integer = 0
            Dim CaseNumber As String = String.Empty
            Dim ChargeCode As String = String.Empty
            Dim ChargeStatus As String = String.Empty
            Dim ChargeClass As String = String.Empty
            ' CountyNum, CaseNumber, ChargeStatus, CrimeType and StatuteCode are never set by any
            ' case below, so every charge carries these starting values.
            Dim CrimeType As XMLResidentChargeExport.CrimeTypeEnum = XMLResidentChargeExport.CrimeTypeEnum.Ignore
            Dim StatuteCode As String = String.Empty
            Dim CourtDate As DateTime = #1/1/1900#
            Dim Court As String = String.Empty
            Dim BondAmount As String = String.Empty
            Dim bondtype As String = String.Empty
            ' A resident object is filled for every record, but only the first one for each ID is
            ' kept.
            Dim NewResident As New Resident

            For Each ChildNode In ResidentCharge.ChildNodes
                If Not ChildNode Is Nothing Then

                    ' Element names are matched in upper case. An empty element such as <COURT/>
                    ' has no child, so ChildNodes(0) is Nothing and the field keeps its default.
                    Select Case ChildNode.Name.ToUpper
                        Case "ID_NUM"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                'keep only the digits
                                Dim NewString As String = String.Empty
                                ' Letters and punctuation are dropped, so "J-0042" becomes "0042";
                                ' the result stays a string, so the leading zeros are kept.
                                For Each C As Char In ChildNode.ChildNodes(0).Value
                                    If IsNumeric(C) Then
                                        NewString &= C
                                    End If
                                Next
                                CollectiveID = NewString
                                NewResident.ResidentID = CollectiveID
                            End If
                        Case "OFFENSE_DESCRIPTION"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then _
                                Description = ChildNode.ChildNodes(0).Value
                        Case "OFFENSE_CODE"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then _
                                ChargeCode = ChildNode.ChildNodes(0).Value
                        Case "ARREST_TYPE"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then _
                                ChargeClass = ChildNode.ChildNodes(0).Value
                        Case "COURTDATETIME"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                ' The text is expected as date, "T", then time to whole seconds.
                                ' Replacing "T" with a space makes it fit the exact pattern;
                                ' fractions or an offset fail the parse and fall back to the 1900
                                ' default.
                                Dim str As String = ChildNode.ChildNodes(0).Value.Replace("T", " ")
                                Try
                                    CourtDate = DateTime.ParseExact(str, "yyyy-MM-dd HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                                Catch ex As Exception
                                    CourtDate = #1/1/1900#
                                End Try
                            End If
                        Case "COURT"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                Court = ChildNode.ChildNodes(0).Value
                            End If
                        Case "NAME_LAST"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.LastName = ChildNode.ChildNodes(0).Value
                            End If
                        Case "NAME_MIDDLE"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.MiddleName = ChildNode.ChildNodes(0).Value
                            End If
                        Case "NAME_FIRST_MI"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.FirstName = ChildNode.ChildNodes(0).Value
                            End If
                        Case "BOOK_NUMBER"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.BookingID = ChildNode.ChildNodes(0).Value
                            End If
                        Case "DESC_SEX"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.Gender = ChildNode.ChildNodes(0).Value
                            End If
                        Case "DOB"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.DOB = ChildNode.ChildNodes(0).Value
                            End If
                        Case "CELL_ASSIGNMENT"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.Location = ChildNode.ChildNodes(0).Value
                            End If
                        Case "BOND_AMOUNT"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                BondAmount = ChildNode.ChildNodes(0).Value
                            End If
                        Case "BOND_TYPE"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                bondtype = ChildNode.ChildNodes(0).Value
                            End If
                        Case "SCHEDRELEASEDATETIME"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.ScheduledRelease = ChildNode.ChildNodes(0).Value
                            End If
                        Case "HOLDREASON"
                            If Not ChildNode.ChildNodes(0) Is Nothing Then
                                NewResident.HeldForAgency = ChildNode.ChildNodes(0).Value
                            End If
                    End Select
                End If
            Next

            'ENFORCE PARSING RULES:
            If CollectiveID.Trim.Length > 0 Then

                ' A record without any digit in its ID produces no charge, resident, bond or
                ' count.
                Dim newcharge As New XMLResidentChargeExport.ResidentCharge
                newcharge.ResidentID = CollectiveID
                newcharge.Description = Description
                newcharge.CountNum = CountyNum
                newcharge.CaseNumber = CaseNumber
                newcharge.ChargeCode = ChargeCode
                newcharge.ChargeStatus = ChargeStatus
                newcharge.ChargeClass = ChargeClass
                newcharge.CrimeType = CrimeType
                newcharge.StatuteCode = StatuteCode
                newcharge.CourtDate = CourtDate
                newcharge.CourtHouse = Court
                ' Each charge gets a new GUID, so two identical records still export as distinct
                ' charges.
                newcharge.GUIDRef = Guid.NewGuid

                ' Later records with the same ID do not replace the stored resident's names,
                ' location or release data.
                If Not _Residents.Contains(CollectiveID) Then
                    _Residents.Add(CollectiveID, NewResident)
                End If

                AddCharge(newcharge)

                'if bond exists for charge, then create it.
                AddBond(newcharge, BondAmount, bondtype, CollectiveID)

                ' The key joins the digits-only ID and the raw charge code with a comma; three
                ' records for resident 1234 with code X give the key "1234,X" a value of 3.
                If ChargeCountsHash.Contains(newcharge.ResidentID & "," & newcharge.ChargeCode) Then
                    Dim val As Integer = ChargeCountsHash(newcharge.ResidentID & "," & newcharge.ChargeCode)
                    ChargeCountsHash(newcharge.ResidentID & "," & newcharge.ChargeCode) = val + 1
                Else
                    ChargeCountsHash.Add(newcharge.ResidentID & "," & newcharge.ChargeCode, 1)
                End If

            End If
        Next

    End Sub
    ''' <summary>
    ''' Parsing must come first because every later step reads the collections it fills. Charges are
    ''' collapsed only after the bond import, which works from _Bonds and not from _Charges.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        ParseXMLLine()

        ' Each import is gated by its own user option; when both are off, only the charge export
        ' runs.
        If GlobalSettings.UserOptions.SyvaRaChargesResidentImportEnabled Then
            GenericLANDAVELImport()
        End If

        If GlobalSettings.UserOptions.SyvaRaChargesBondImportEnabled Then
            BondImport()
        End If

        ' Must run after ParseXMLLine, since the counts it copies are complete only once every
        ' record has been read.
        UpdateCountNum()

        Dim exporter As New XMLResidentChargeExport
        exporter.Charges = _Charges
        ' Web and file export are exclusive; a failed upload is logged and no file is written in
        ' its place.
        If GlobalSettings.UserOptions.WebExportsEnabled Then
            Dim response = exporter.ExportToWeb
            If Not response.Success Then
                EventLogEntry(Me.GetType, "Error Uploading resident charges (GalnoVik): " & response.Message, EventLogType.Error)
            End If
        Else
            ' The file name carries DateNow down to ten-thousandths of a second, so each run
            ' normally writes a new file in the export folder.
            exporter.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ChargeExportFolder, "ResidentCharges" & DateNow.ToString("MMddyyyyHHmmssffff") & ".csv")
            exporter.Export()
        End If

    End Function
    ''' <summary>
    ''' Copies the charges aside, clears the list and re-adds only the first charge for each
    ''' resident and charge code, with CountNum set to the number of records. Three records for
    ''' "1234,X" become one charge with CountNum 3, keeping the first record's description and court
    ''' date.
    ''' </summary>
    Private Sub UpdateCountNum()
        Dim Charges As New ArrayList
        For iCount As Integer = 0 To _Charges.Count - 1
            Charges.Add(_Charges(iCount))
        Next
        _Charges.Clear()
        Dim charge As XMLResidentChargeExport.ResidentCharge
        For Each Obj As Object In Charges
            charge = CType(Obj, XMLResidentChargeExport.ResidentCharge)

            ' Because ListedCharges is never cleared, a key emitted by an earlier call on this
            ' instance is also skipped here.
            If Not ListedCharges.Contains(charge.ResidentID & "," & charge.ChargeCode) Then

                charge.CountNum = ChargeCountsHash(charge.ResidentID & "," & charge.ChargeCode)
                AddCharge(charge)
                ListedCharges.Add(charge.ResidentID & "," & charge.ChargeCode)

            End If

        Next
    End Sub
    ''' <summary>
    ''' Builds a Bond from a charge when the file amount is positive; all text fields are trimmed so
    ''' they compare like the database values.
    ''' </summary>
    Private Sub AddBond(ByVal Charge As XMLResidentChargeExport.ResidentCharge, ByVal BondAmount As String, ByVal BondType As String, ByVal ResidentID As String)
        If _Bonds Is Nothing Then
            _Bonds = New ArrayList
        End If

        ' An empty or non-numeric amount makes the Decimal conversion throw, and the empty Catch
        ' drops that bond without logging.
        Try
            ' Zero or negative amounts produce no bond.
            If CType(BondAmount, Decimal) > 0 Then
                Dim newBond As New Bond
                newBond.Arrest_Type = Charge.ChargeClass.Trim
                ' The amount is kept as the file's trimmed text, and BondCompare compares it
                ' as a number.
                newBond.BondAmount = BondAmount.Trim
                newBond.BondType = BondType.Trim
                newBond.Court = Charge.CourtHouse.Trim
                newBond.CourtDateTime = Charge.CourtDate
                newBond.Offense_Code = Charge.ChargeCode.Trim
                newBond.Offense_Description = Charge.Description.Trim
                newBond.ResidentID = ResidentID.Trim
                _Bonds.Add(newBond)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Recreates the list if it is Nothing before adding, so callers need not check.
    ''' </summary>
    Private Sub AddCharge(ByVal Charge As XMLResidentChargeExport.ResidentCharge)
        If _Charges Is Nothing Then
            _Charges = New ArrayList
        End If
        _Charges.Add(Charge)
    End Sub

    ''' <summary>
    ''' Feeds the collected residents into the generic resident import through a parsed template and
    ''' an in-memory record source.
    ''' </summary>
    Private Sub GenericLANDAVELImport()
        ' Residents are imported only under the generic interface; otherwise an error is logged
        ' and the rest of AfterImport still runs.
        If GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.TFGeneric Then
            Dim template As New FileInfo(GlobalSettings.UserOptions.GenericLANDAVELTemplatePath)
            ' This throw is outside the Try below, so a missing template leaves AfterImport and
            ' skips the bond import and the charge export.
            If Not template.Exists Then
                Throw New Exception("Template file not found at " & template.FullName)
            End If

            Dim TemplateStream As FileStream = Nothing
            Try
                TemplateStream = New FileStream(template.FullName, FileMode.Open)
                Dim Importer As New GenericImport.ResidentTemplateImporter
                Dim JMSresidentImport As GenericImport.ResidentImport = Importer.Parse(TemplateStream)
                Dim RecordSource As New GenericImport.ArrayRecordSource
                Dim records As New ArrayList

                ' Hashtable order is not defined, so the records reach the importer in no fixed
                ' order.
                For Each Resident As Resident In _Residents.Values
                    Dim items As New ArrayList
                    ' Ten values per resident in this fixed order; the template receives them by
                    ' position, so moving a line here changes which value lands in each column.
                    items.Add(Resident.BookingID.ToString)
                    items.Add(Resident.FirstName.ToString)
                    items.Add(Resident.LastName.ToString)
                    items.Add(Resident.MiddleName.ToString)
                    items.Add(Resident.ResidentID.ToString)
                    items.Add(Resident.Gender.ToString)
                    items.Add(Resident.DOB.ToString)
                    items.Add(Resident.Location.ToString)
                    items.Add(Resident.ScheduledRelease.ToString)
                    items.Add(Resident.HeldForAgency.ToString)
                    ' The ArrayList is converted to String() because UnparsedRecord takes a string
                    ' array.
                    records.Add(New GenericImport.UnparsedRecord(CType(items.ToArray(GetType(String)), String())))
                Next
                RecordSource.RecordArray = CType(records.ToArray(GetType(GenericImport.UnparsedRecord)), GenericImport.UnparsedRecord())
                JMSresidentImport.ArrayRecordSource = RecordSource
                JMSresidentImport.Import()

            Catch ex As Exception
                ' Errors are logged with the full exception and not rethrown, so the bond import
                ' and export still run.
                EventLogEntry(Me.GetType, "Error processing TF Generic LANDAVEL Import: " & ex.ToString, EventLogType.Error)
            Finally
                ' Closes the template even when parsing or importing failed.
                If TemplateStream IsNot Nothing Then
                    TemplateStream.Close()
                End If
            End Try

        Else
            EventLogEntry(Me.GetType, "Generic LANDAVEL must be enabled to import residents through the St. Mary's charges import.", EventLogType.Error)
        End If
    End Sub

    ''' <summary>
    ''' Loads the residents' current non-cancelled bonds from the database, matches them against the
    ''' file's bonds, cancels database bonds the file no longer has and creates bonds the database
    ''' lacks, all between JoinTransaction and CommitTransaction.
    ''' </summary>
    Private Sub BondImport()
        Dim NewBonds As Integer = 0
        Dim CancelledBonds As Integer = 0
        Dim BondList As New ArrayList 'Arraylist current bonds from File
        Dim BondsFromHash As New Hashtable 'Hashtables for current bonds from Database
        Dim TL As New TransactionList
        Dim TD As Transaction
        Dim TDL As New TransactionDetailList
        Dim TDT As TransactionDetail

        Dim JurisList As New FinancialEntityList ' list of jurisdictions
        Dim BondResidentList As New FinancialEntityList 'list of entities pertaining to bond.

        Dim CurrentEntity, FoundJuris As FinancialEntity

        Dim AllCurrentBonds As ArrayList
        Dim BondRequiresChange As Boolean

        Try
            ' On any exception below, RollbackTransaction is called instead of CommitTransaction,
            ' and the created and cancelled counts are not logged.
            GlobalSettings.Database.JoinTransaction()

            'Load only bond FUND jurisdiction
            JurisList.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)

            'Load bond entities  -- Only reason resident entities should get funds into their bond account!
            BondResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            'Notes: The most current bond amount is on the transaction, not the transaction details.

            'Load Transactions
            TL.DBFind(True, TransactionList.DBFindEnum.AllBondsForEntityListNotCancelled, BondResidentList.BuildEntityIDListString)

            'Load Transaction Details
            TDL.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionIDList, TL.BuildTransactionIDList)

            'Filter the Transaction Details by transaction
            For Each TD In TL
                'for each transaction detail where it has the bond info.........
                TDL.ActivateFilter("TransactionID = " & TD.TransactionID, , DataViewRowState.CurrentRows)
                Dim NewBond As Bond

                ' A transaction with no detail, or whose primary entity is not an active resident,
                ' is logged and left out of BondsFromHash, so it is neither matched nor cancelled.
                If TDL.Count > 0 Then
                    BondResidentList.ActivateFilter("EntityID = " & TD.PrimaryEntityID, , DataViewRowState.CurrentRows)
                    If BondResidentList.Count > 0 Then
                        'Build the bond object from the current data.
                        NewBond = New Bond()
                        ' Only the first detail of each transaction supplies arrest number, court
                        ' and court time.
                        NewBond.Arrest_Type = TDL(0).ArrestNumber
                        ' WriteAmount is in cents, so 50000 becomes "500". A file amount
                        ' matches when its value is the same, so "500.00" also matches.
                        NewBond.BondAmount = CType(TD.WriteAmount / 100, Decimal).ToString
                        NewBond.Court = TDL(0).Courtroom
                        NewBond.CourtDateTime = TDL(0).CourtDateTime
                        NewBond.Offense_Description = TD.CommentOrig
                        NewBond.ResidentID = BondResidentList(0).ResidentIDString
                        ' Keyed by TransactionID, the key later used to find the transaction and
                        ' detail to cancel.
                        BondsFromHash.Add(TD.TransactionID, NewBond)
                    Else
                        EventLogEntry(Me.GetType, "GalnoVik Parish bond interface error: Could not find primary entity from bond with transaction ID: " & TD.TransactionID, EventLogType.Error)
                    End If
                Else
                    EventLogEntry(Me.GetType, "GalnoVik Parish bond interface error: Bond with transaction ID: " & TD.TransactionID & " does not have a detail.", EventLogType.Error)
                End If
            Next

            'only compare changes!
            'copy over the entire hash to compare the bonds from the file to those in the database.
            AllCurrentBonds = New ArrayList
            ' The copy ends up holding only database bonds that no file bond matched, while
            ' BondsFromHash shrinks so that a matched bond is not offered to later file bonds.
            Dim BondsFromHashCopy As New Hashtable
            For Each DE As DictionaryEntry In BondsFromHash
                BondsFromHashCopy.Add(DE.Key, DE.Value)
            Next

            'foreach bond in the file, iterate through the hashtable copy of bonds and remove from the copy.
            For Each b As Bond In _Bonds
                ' True here means the file bond already exists in the database, so nothing is
                ' created for it.
                BondRequiresChange = False
                Dim RemoveKey As Object
                ' If several database bonds match one file bond, all of them leave the copy and
                ' none is cancelled, while only the last match is removed from BondsFromHash.
                For Each DE As DictionaryEntry In BondsFromHash
                    If BondCompare(b, CType(DE.Value, Bond)) Then
                        'bonds look the same  - remove from copy hashtable
                        BondsFromHashCopy.Remove(DE.Key)
                        BondRequiresChange = True
                        RemoveKey = DE.Key
                    End If
                Next
                ' The removal waits until after the inner loop because changing a Hashtable while
                ' enumerating it throws. For example, a file with bonds A and B and a database
                ' with T1 matching A and an unmatched T2 cancels T2 and creates B.
                If Not BondRequiresChange Then
                    'add a new bond
                    AllCurrentBonds.Add(b)
                Else
                    'already matched - skip it for the remaining bonds.
                    BondsFromHash.Remove(RemoveKey)
                End If
            Next

            ' Every database bond that no file bond matched is cancelled, including ones for
            ' residents absent from this file.
            For Each DE As DictionaryEntry In BondsFromHashCopy
                ' if bonds remain in the db, but not in the file, cancel them
                TD = TL.Find(DE.Key)
                TDT = TDL.Find(TransactionDetailList.FindEnum.ByTransactionID, DE.Key)
                Transaction.CancelBond(TD, TDT, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow)
                CancelledBonds += 1
            Next
            For Each NewXMLBond As Bond In AllCurrentBonds
                'add new bonds

                'Load BondAgency for each bond (can be different for each bond posted from file)
                FoundJuris = JurisList.Find(GlobalSettings.UserOptions.BondAgencyIDDefault)
                If FoundJuris IsNot Nothing Then


                    TDT = Nothing
                    CurrentEntity = Nothing
                    TD = Nothing

                    'Find target BondAgency - Validate
                    'Find Bond holder entity (Resident) - Validate

                    CurrentEntity = BondResidentList.Find(FinancialEntityList.FindEnum.ByResidentIDString, NewXMLBond.ResidentID)

                    ' A file bond whose resident has no active resident entity is skipped without
                    ' a log entry.
                    If CurrentEntity IsNot Nothing Then


                        'Only create bonds if bond amount is greater than zero
                        If CType(NewXMLBond.BondAmount, Double) > 0 Then
                            ' Each fee is converted only when its option is on and is passed as 0
                            ' otherwise; with neither option on, the call without fee arguments is
                            ' used.
                            If GlobalSettings.UserOptions.BondFeeEnabled Or GlobalSettings.UserOptions.SecondBondFeeEnabled Then
                                Dim tmpBondFee As Integer = 0
                                Dim tmpSecondBondFee As Integer = 0

                                If GlobalSettings.UserOptions.BondFeeEnabled Then
                                    tmpBondFee = CType(GlobalSettings.UserOptions.BondFee, Integer)
                                End If

                                If GlobalSettings.UserOptions.SecondBondFeeEnabled Then
                                    tmpSecondBondFee = CType(GlobalSettings.UserOptions.SecondBondFee, Integer)
                                End If

                                ' The amount is multiplied by 100 to give cents, so "500.00"
                                ' becomes 50000, the reverse of the division used when reading.
                                ' The type is always Cash whatever BondType the file gave.
                                CurrentEntity.CreateBond(Nothing, FoundJuris, CType(NewXMLBond.BondAmount, Double) * 100, Transaction.BondTypes.Cash, NewXMLBond.Offense_Description, String.Empty, String.Empty, String.Empty, NewXMLBond.Arrest_Type, String.Empty, True, True, True, "", NewXMLBond.CourtDateTime, NewXMLBond.Court, 0, DateNow, DateNow, "", tmpBondFee, tmpSecondBondFee)
                            Else
                                CurrentEntity.CreateBond(Nothing, FoundJuris, CType(NewXMLBond.BondAmount, Double) * 100, Transaction.BondTypes.Cash, NewXMLBond.Offense_Description, String.Empty, String.Empty, String.Empty, NewXMLBond.Arrest_Type, String.Empty, True, True, True, "", NewXMLBond.CourtDateTime, NewXMLBond.Court, 0, DateNow, DateNow, "")
                            End If
                            NewBonds += 1
                        End If
                    End If 'Current entity 

                Else
                    EventLogEntry(Me.GetType, "GalnoVik Parish bonds error: Default bond agency must be set.", EventLogType.Information)
                End If
            Next

            GlobalSettings.Database.CommitTransaction()

            ' Logged only when the commit succeeds.
            EventLogEntry(Me.GetType, "GalnoVik Parish bonds created: " & NewBonds & ", bonds cancelled: " & CancelledBonds, EventLogType.Information)
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(Me.GetType, "GalnoVik Parish bond interface error: " & ex.ToString, EventLogType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Both amounts have already passed a Decimal conversion, in AddBond and from WriteAmount, so
    ''' the conversion here does not fail for bonds built by this class.
    ''' </summary>
    Private Function BondCompare(ByVal GalnoVikBond As Bond, ByVal HashBond As Bond) As Boolean
        Dim Match As Boolean = False

        ' Offense_Code and BondType are not compared. The amount is compared as a number and
        ' the other fields as strings, so their formatting differences count as a mismatch,
        ' which cancels the old bond and creates a new one.
        If GalnoVikBond.Arrest_Type = HashBond.Arrest_Type AndAlso _
           CType(GalnoVikBond.BondAmount, Decimal) = CType(HashBond.BondAmount, Decimal) AndAlso _
           GalnoVikBond.Court = HashBond.Court AndAlso _
           GalnoVikBond.CourtDateTime = HashBond.CourtDateTime AndAlso _
           GalnoVikBond.Offense_Description = HashBond.Offense_Description AndAlso _
           GalnoVikBond.ResidentID = HashBond.ResidentID Then
            Match = True
        End If

        ' True only when all six compared fields agree.
        Return Match
    End Function
    ''' <summary>
    ''' Resident data from one file record, all kept as text and handed to the template import
    ''' unchanged.
    ''' </summary>
    Private Class Resident
        Public ResidentID, _
               BookingID, _
               FirstName, _
               MiddleName, _
               LastName, _
               Gender, _
               DOB, _
               Location, _
               ScheduledRelease, _
               HeldForAgency As String
        ''' <summary>
        ''' Every field starts empty, so the ToString calls in GenericLANDAVELImport do not meet
        ''' Nothing when an element was absent.
        ''' </summary>
        Public Sub New()
            ResidentID = String.Empty
            BookingID = String.Empty
            FirstName = String.Empty
            MiddleName = String.Empty
            LastName = String.Empty
            Gender = String.Empty
            DOB = String.Empty
            Location = String.Empty
            ScheduledRelease = String.Empty
            HeldForAgency = String.Empty
        End Sub
    End Class
    ''' <summary>
    ''' All fields are strings, including amount and court date. Matching is done by string
    ''' equality, except the amount, which is compared as a number.
    ''' </summary>
    Private Class Bond
        Public ResidentID, _
               BondType, _
               BondAmount, _
               Court, _
               CourtDateTime, _
               Offense_Code, _
               Offense_Description, _
               Arrest_Type As String
        ''' <summary>
        ''' Bonds built from the database never set BondType or Offense_Code, so those stay empty
        ''' for them.
        ''' </summary>
        Public Sub New()
            ResidentID = String.Empty
            BondType = String.Empty
            BondAmount = String.Empty
            Court = String.Empty
            CourtDateTime = String.Empty
            Offense_Code = String.Empty
            Offense_Description = String.Empty
            Arrest_Type = String.Empty
        End Sub
    End Class
End Class
