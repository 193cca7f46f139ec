' Imports an inmate XML feed and turns it into either resident charge exports or bond
' transactions, depending on ImportBondOrCharge. Each line passed to ProcessImportLine is added to
' one buffer, and AfterImport then parses that buffer, so every line must be fed in before
' AfterImport runs. In Bond mode, AfterImport first loads the uncancelled bonds of active
' residents and their details. ParseXMLLine then matches each Inmate node to a resident and hands
' active charge nodes to ProcessBondLine. That method either reuses an existing bond or creates a
' new one, and records its ID in _BondIDsInFile, which the post-processing step then uses to
' cancel unpaid bonds missing from the feed.
Imports System.Xml
Imports libLockdown.XMLResidentChargeExport
Imports libLockdown.LockdownTransfer

Public Class NorrofenBondingChargeInterface
    Inherits TFFileFromString
    ''' <summary>
    ''' Selects the branch taken in ParseXMLLine and AfterImport; Unspecified runs neither branch
    ''' but still counts residents.
    ''' </summary>
    Public Enum BondOrCharge As Integer
        Unspecified = 0
        Bond = 1
        Charge = 2
    End Enum
    ''' <summary>
    ''' Charge records collected in Charge mode and handed to the export in AfterImport.
    ''' </summary>
    Private _Charges As New ArrayList
    ''' <summary>
    ''' Counts charges per key "ResidentID,Description"; e.g. two THEFT charges for resident 123
    ''' leave "123,THEFT" at 2.
    ''' </summary>
    Private ChargeCountsHash As New Hashtable
    Private XMLContent As String = String.Empty
    Private _BondsCreated As Integer = 0
    Private _BondsCancelled As Integer = 0
    Private _CurrentResident As New FinancialEntity
    Private _ResidentBonds As New TransactionList
    Private _ResidentBondDetails As New TransactionDetailList
    ''' <summary>
    ''' Unclosed SQL-style IN list of bond IDs seen in this feed, seeded with '-1' so it is never
    ''' empty; callers close it with ")". After two bonds it reads ('-1', '15', '22'.
    ''' </summary>
    Private _BondIDsInFile As String = "('-1'"
    ''' <summary>
    ''' Distinct EntityIDs of matched active residents, compared with the full-sync minimum in
    ''' AfterImport.
    ''' </summary>
    Private _ResidentsProcessed As New ArrayList
    Private _ImportBondOrCharge As BondOrCharge


    ''' <summary>
    ''' Must be set before the import; left at its default it is Unspecified and no charges or bonds
    ''' are produced.
    ''' </summary>
    Public Property ImportBondOrCharge() As BondOrCharge
        Get
            Return _ImportBondOrCharge
        End Get
        Set(ByVal value As BondOrCharge)
            _ImportBondOrCharge = value
        End Set
    End Property
#Region " Methods "

    ''' <summary>
    ''' Only accumulates text with a newline after each line; no parsing happens until AfterImport
    ''' calls ParseXMLLine.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        XMLContent &= Line & vbNewLine
    End Function
    ''' <summary>
    ''' Each Inmate node is handled inside its own Try, so a failure for one inmate is logged and
    ''' the loop moves on to the next.
    ''' </summary>
    Private Sub ParseXMLLine()
        Dim xDoc As New XmlDocument
        Dim BondNodes As XmlNodeList

        BondNodes = xDoc.GetElementsByTagName("Inmate")
        xDoc.LoadXml(XMLContent)

        Dim blnExists As Boolean

        For Each BondNode As XmlNode In BondNodes
            Try
                ' Reset per node so the catch block never logs the previous inmate's ID.
                _CurrentResident = New FinancialEntity
                blnExists = False
                Dim Residents As New FinancialEntityList
                Dim Resident As FinancialEntity

                If Not IsNothing(BondNode.SelectSingleNode("NameID")) Then
                    ' Leading zeros are stripped before lookup, so "000123" is searched as "123";
                    ' if NameID finds nothing, BookID is tried next.
                    Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, BondNode.SelectSingleNode("NameID").InnerText.TrimStart(New Char() {"0"c}))
                End If

                If Residents.Count > 0 Then
                    Resident = Residents.Item(0)
                    _CurrentResident = Resident
                Else
                    If Not IsNothing(BondNode.SelectSingleNode("BookID")) Then
                        Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, BondNode.SelectSingleNode("BookID").InnerText.TrimStart(New Char() {"0"c}))
                        If Residents.Count > 0 Then
                            Resident = Residents.Item(0)
                            _CurrentResident = Resident
                        Else
                            Throw New Exception("Inmate was not found in the system.")
                        End If
                    Else
                        Throw New Exception("Inmate was not found in the system.")
                    End If
                End If

                ' Inactive residents, or those with a blank ID, fall to the Else branch, which
                ' throws and logs instead of importing.
                If Not Resident Is Nothing AndAlso Resident.ResidentIDString.Trim.Length > 0 AndAlso Resident.IsActive Then
                    ' The distinct count is compared with NorrofenBondMinimumInmateFullSync in
                    ' AfterImport.
                    If Not _ResidentsProcessed.Contains(Resident.EntityID) Then _ResidentsProcessed.Add(Resident.EntityID)
                    Dim Charges As XmlNodeList = BondNode.SelectNodes("Charges/Charge")
                    ' Charge mode builds one export record per Charge node, each in its own Try,
                    ' so a bad node is logged and skipped.
                    If _ImportBondOrCharge = BondOrCharge.Charge Then
                        For Each Charge As XmlNode In Charges
                            Try
                                Dim NewCharge As New XMLResidentChargeExport.ResidentCharge

                                If IsNothing(Charge.SelectSingleNode("ChrgDesc")) Then
                                    NewCharge.Description = String.Empty
                                Else
                                    NewCharge.Description = Charge.SelectSingleNode("ChrgDesc").InnerText
                                End If

                                ' A missing or blank Counts gives 1; non-numeric text makes CInt
                                ' throw, and the charge is dropped before AddCharge.
                                If IsNothing(Charge.SelectSingleNode("Counts")) OrElse Charge.SelectSingleNode("Counts").InnerText.Trim = String.Empty Then
                                    NewCharge.CountNum = 1
                                Else
                                    NewCharge.CountNum = CInt(Charge.SelectSingleNode("Counts").InnerText.Trim)
                                End If

                                If IsNothing(Charge.SelectSingleNode("Fel_Misd")) Then
                                    NewCharge.CrimeType = CrimeTypeEnum.Unknown
                                Else
                                    ' Only F, M and V (case-insensitive, trimmed) map to a known
                                    ' crime type; anything else becomes Unknown.
                                    Select Case Charge.SelectSingleNode("Fel_Misd").InnerText.Trim.ToUpper
                                        Case "F"
                                            NewCharge.CrimeType = CrimeTypeEnum.Felony
                                        Case "M"
                                            NewCharge.CrimeType = CrimeTypeEnum.Misdemeanor
                                        Case "V"
                                            NewCharge.CrimeType = CrimeTypeEnum.Violation
                                        Case Else
                                            NewCharge.CrimeType = CrimeTypeEnum.Unknown
                                    End Select
                                End If

                                ' The feed carries no case, code, status, class, statute or court
                                ' data, so those fields get fixed empty values.
                                NewCharge.ResidentID = Resident.ResidentIDString
                                NewCharge.CaseNumber = String.Empty
                                NewCharge.ChargeCode = String.Empty
                                NewCharge.ChargeStatus = String.Empty
                                NewCharge.ChargeClass = String.Empty
                                NewCharge.StatuteCode = String.Empty
                                NewCharge.CourtDate = #1/1/1900#
                                NewCharge.CourtHouse = String.Empty
                                NewCharge.GUIDRef = Guid.NewGuid

                                AddCharge(NewCharge)

                                If ChargeCountsHash.Contains(CStr(NewCharge.ResidentID) & "," & NewCharge.Description) Then
                                    Dim CurrentCount As Integer = CInt(ChargeCountsHash.Item(NewCharge.ResidentID & "," & NewCharge.Description))
                                    ChargeCountsHash.Item(NewCharge.ResidentID & "," & NewCharge.Description) = CurrentCount + 1
                                Else
                                    ChargeCountsHash.Add(NewCharge.ResidentID & "," & NewCharge.Description, 1)
                                End If
                            Catch ex As Exception
                                EventLogEntry(Me.GetType, "Resident: " & Resident.ResidentIDString & " " & ex.Message & vbNewLine, EventLogType.Error)
                            End Try
                        Next Charge
                    ElseIf _ImportBondOrCharge = BondOrCharge.Bond Then
                        For Each Charge As XmlNode In Charges
                            ' Only charges with BondStatus "ACTI" are sent to ProcessBondLine; a
                            ' charge without BondStatus is skipped.
                            If Not IsNothing(Charge.SelectSingleNode("BondStatus")) Then
                                If Charge.SelectSingleNode("BondStatus").InnerText.Trim.ToUpper = "ACTI" Then
                                    ProcessBondLine(Charge, Resident)
                                End If
                            End If
                        Next Charge
                    End If

                Else
                    Throw New Exception("Interface attempted to import a " & _
                     [Enum].GetName(GetType(BondOrCharge), _ImportBondOrCharge) & " for a closed or nonexistent account.")
                End If

            Catch ex As Exception
                ' Uses the resident ID when a resident was matched; otherwise the full exception
                ' text is logged.
                If Not IsNothing(_CurrentResident) AndAlso _CurrentResident.ResidentIDString <> "0" Then
                    EventLogEntry(Me.GetType, "Resident: " & _CurrentResident.ResidentIDString & " " & ex.Message & vbNewLine, EventLogType.Error)
                Else
                    EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
                End If

            End Try
        Next

    End Sub
    Protected Overrides Function AfterImport() As String
        Dim ActiveResidents As New FinancialEntityList

        ' Bond mode preloads all uncancelled bonds of active residents and their details, so
        ' ProcessBondLine can match in memory with filters.
        ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, 0, 0)

        If _ImportBondOrCharge = BondOrCharge.Bond Then
            _ResidentBonds.DBFind(True, TransactionList.DBFindEnum.AllBondsForEntityListNotCancelled, ActiveResidents.BuildEntityIDListString())
            _ResidentBondDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionIDList, _ResidentBonds.BuildTransactionIDList)
        End If

        ' If the feed can't be parsed, the error is logged and the function exits before any
        ' export, cancellation or summary log.
        Try
            ParseXMLLine()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Norrofen Bond Import failed to read the feed: " & ex.ToString, EventLogType.Error)
            Exit Function
        End Try

        ' Guards against a partial feed; e.g. with a minimum of 50 and only 40 residents
        ' processed, nothing is exported or cancelled and only the summary is logged.
        If _ResidentsProcessed.Count >= GlobalSettings.UserOptions.NorrofenBondMinimumInmateFullSync("") Then
            If _ImportBondOrCharge = BondOrCharge.Charge Then
                'not gonna mark charges, just export them
                Dim ccx As New XMLResidentChargeExport
                ccx.Charges = _Charges


                ' When web exports are enabled, charges are uploaded and failures only logged;
                ' otherwise a timestamped CSV is written, e.g. ResidentCharges +
                ' MMddyyyyHHmmssffff + .csv.
                If GlobalSettings.UserOptions.WebExportsEnabled("") Then


                    Dim res As ILockdownTransferwsAuthenticatedResponse = ccx.ExportToWeb

                    If res.Success = False Then
                        EventLogEntry(Me.GetType(), "Error Uploading resident charges (Norrofen): " & res.Message, EventLogType.Error)
                    End If
                Else
                    ccx.FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.ChargeExportFolder(""), "ResidentCharges" & DateNow.ToString("MMddyyyyHHmmssffff") & ".csv")
                    ccx.Export()
                End If

            ElseIf _ImportBondOrCharge = BondOrCharge.Bond Then
                'post process canceled bonds
                _BondIDsInFile &= ")"
                ' Unpaid bonds whose IDs are not in the closed _BondIDsInFile list are treated as
                ' dropped from the feed; bonds matched or created in this run are excluded.
                Dim NotInFileBondsTransList As New TransactionList
                Dim NotInFileBondsEntList As FinancialEntityList
                Dim t As Transaction
                Dim SourceEntity As FinancialEntity

                'Get all unpaid bonds not in the import file
                NotInFileBondsTransList.DBFind(True, TransactionList.DBFindEnum.BondsUnpaid, Nothing)
                ' ClrAmount = 0 limits the set to bonds with nothing cleared against them.
                NotInFileBondsTransList.ActivateFilter("ClrAmount = 0 AND TransactionID NOT IN " & _BondIDsInFile, "", DataViewRowState.CurrentRows)
                NotInFileBondsTransList.LoadDetailList()
                NotInFileBondsEntList = New FinancialEntityList
                NotInFileBondsEntList.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, NotInFileBondsTransList.BuildPrimaryEntityIDList)

                For Each t In NotInFileBondsTransList
                    ' A bond is cancelled only if its detail is still Unpaid and its owning entity
                    ' is found and active.
                    If t.Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                        SourceEntity = New FinancialEntity
                        SourceEntity = NotInFileBondsEntList.Find(t.PrimaryEntityID)

                        If Not IsNothing(SourceEntity) AndAlso SourceEntity.IsActive Then
                            'overwrite t, since that's all we need from the dataset func
                            Transaction.CancelBond(t, t.Detail, TransactionDetail.BondStatuses.Cancelled, Date.Now, Date.Now, "")
                            _BondsCancelled += 1
                        End If
                    End If
                Next t

            End If

        End If

        ' Logged on every run that parses, including runs below the threshold where the counts
        ' stay at zero cancelled.
        EventLogEntry(Me.GetType, "Norrofen Bond Import Complete: " & _BondsCreated & " created, " & _BondsCancelled & " cancelled.", EventLogType.Information)

    End Function

    Private Sub AddCharge(ByVal Charge As XMLResidentChargeExport.ResidentCharge)
        If _Charges Is Nothing Then _Charges = New ArrayList()
        _Charges.Add(Charge)
    End Sub

    ''' <summary>
    ''' Works on a single Charge node; it skips nodes with a missing, blank or "0.00" BondAmount and
    ''' otherwise matches or creates one bond.
    ''' </summary>
    Private Sub ProcessBondLine(ByVal BondNode As XmlNode, ByVal Resident As FinancialEntity)
        Dim SourceEntity As FinancialEntity
        Dim SourceString As String = ""
        Dim SourceList As New FinancialEntityList
        Dim dtl As TransactionDetail
        Dim NewBondDetails As New TransactionDetailList

        Try
            If Not IsNothing(BondNode.SelectSingleNode("BondAmount")) AndAlso BondNode.SelectSingleNode("BondAmount").InnerText.Trim <> "0.00" AndAlso BondNode.SelectSingleNode("BondAmount").InnerText.Trim <> "" Then

                ' Converts the amount to cents, e.g. "125.50" gives 12550; a value such as "0"
                ' gets past the check above, but 0 blocks creation later.
                Dim BondClearAmount As Integer = CInt(CDbl(BondNode.SelectSingleNode("BondAmount").InnerText) * 100)
                Dim WarrantDesc As String

                ' The bond source is the configured default agency; if it is missing, the method
                ' throws, and if it is inactive, nothing happens.
                SourceList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.BondAgencyIDDefault(""))
                If SourceList.Count > 0 Then
                    If SourceList.Item(0).IsActive Then
                        SourceEntity = SourceList.Item(0)
                        'Check for existing bond for resident for amount.
                        _ResidentBonds.ActivateFilter("PrimaryEntityID = " & Resident.EntityID & " AND WriteAmount = " & BondClearAmount & " AND ClrAmount = 0 AND TransactionID NOT IN " & _BondIDsInFile & ")", String.Empty, DataViewRowState.CurrentRows)
                        ' Matches on citation number equal to the upper-cased Charge text, with
                        ' quotes doubled for the filter literal, e.g. O'Neil becomes 'O''NEIL'.
                        ' Because IDs already in _BondIDsInFile are filtered out, two identical
                        ' charges of the same amount map to two distinct bonds.
                        _ResidentBondDetails.ActivateFilter("TransactionID IN " & _ResidentBonds.BuildTransactionIDList & " AND CitationNumber = '" & BondNode.SelectSingleNode("Charge").InnerText.Trim.ToUpper.Replace("'", "''") & "'", String.Empty, DataViewRowState.CurrentRows)

                        If _ResidentBondDetails.Count > 0 Then
                            Dim NewTransaction As Transaction = _ResidentBonds.Find(_ResidentBondDetails.Item(0).TransactionID)
                            If _ResidentBondDetails.Count > 0 AndAlso NewTransaction.PrimaryEntityID = Resident.EntityID Then
                                ' Recording the matched ID keeps the bond from being cancelled in
                                ' AfterImport and from being matched again later in the same file.
                                If Not IsNothing(NewTransaction) Then _BondIDsInFile &= ", '" & NewTransaction.TransactionID & "'"
                                If GlobalSettings.UserOptions.NorrofenSaveWarrantNumberOnBonds("") Then
                                    dtl = _ResidentBondDetails.Item(0)
                                    ' An existing warrant number is never overwritten; only an
                                    ' empty one is filled from WarrSummNo.
                                    If String.IsNullOrEmpty(dtl.WarrantNumber) Then
                                        dtl.WarrantNumber = BondNode.SelectSingleNode("WarrSummNo").InnerText.Trim
                                        dtl.DBUpdate(Nothing)
                                    End If
                                End If
                            ElseIf Resident.EntityID <> NewTransaction.PrimaryEntityID Then
                                'throw exception
                                Throw New Exception("Interface attempted to create a duplicate bond for a different resident.")
                            End If
                        Else
                            ' New bonds are created only for a positive amount, and their IDs join
                            ' _BondIDsInFile so they are neither cancelled nor rematched.
                            If BondClearAmount > 0 AndAlso Resident.IsActive Then
                                If GlobalSettings.UserOptions.NorrofenSaveWarrantNumberOnBonds("") Then WarrantDesc = BondNode.SelectSingleNode("WarrSummNo").InnerText.Trim Else WarrantDesc = String.Empty
                                Dim newtrid As Long = Resident.CreateBond(Nothing, SourceEntity, BondClearAmount, Transaction.BondTypes.Cash, "Norrofen Bond Import", "", WarrantDesc, BondNode.SelectSingleNode("Charge").InnerText.Trim, "", "", False, False, False, "", #1/1/1900#, "", 0, Date.Now, Date.Now, "", 0, 0, False, Date.Now)
                                _BondsCreated += 1
                                _BondIDsInFile &= ", '" & newtrid & "'"
                            End If
                        End If
                    End If
                Else
                    Throw New Exception("Default Bonding Agency not set.")
                End If

            End If
        Catch ex As Exception
            ' The failure is logged per charge and the import continues with the next node.
            EventLogEntry(Me.GetType, "Resident: " & Resident.ResidentIDString & ": Norrofen bonding error: " & ex.Message, EventLogType.Error)
        Finally
            ' Filters are cleared even after an error so the next call starts from the full
            ' preloaded lists.
            _ResidentBonds.DeactivateFilter()
            _ResidentBondDetails.DeactivateFilter()
        End Try
    End Sub

#End Region

End Class
