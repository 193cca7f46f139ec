' Imports a comma-separated bond file one line at a time into resident bond transactions.
' BeforeImport caches active residents, site-fund agencies, and those residents' bonds with their
' details. ProcessImportLine then matches each line by its arrest-charge key to create, amend,
' cancel or move a bond, and records every bond it keeps in _FoundBonds. AfterImport raises
' ImportComplete, then throws if no line succeeded; otherwise it cancels eligible cached bonds
' missing from _FoundBonds and logs the counters. The per-line lookups depend on the caches, so
' BeforeImport must run before any line.
Imports LockdownIO

Public Class GenericBonding1Interface
    Inherits TFFileFromString

#Region " Import Format "
    ''' <summary>
    ''' Zero-based column positions in each comma-split line, so ResID is the first field and
    ''' BondAmt the sixth.
    ''' </summary>
    Enum LockdownGenericBondFormat
        ResID = 0
        ArrestID = 1
        ChargeSeq = 2
        ChargeDesc = 3
        CaseNum = 4
        BondAmt = 5
    End Enum
#End Region

    ''' <summary>
    ''' Caches filled by BeforeImport and searched for every line; a resident outside the active
    ''' list is looked up in the database on demand instead.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _BondAgencies As New FinancialEntityList
    Private _Bonds As New TransactionList
    Private _BondDetails As New TransactionDetailList
    ''' <summary>
    ''' Transaction IDs of bonds matched or created during this import; CloseBondsWhichAreNotFound
    ''' leaves these alone.
    ''' </summary>
    Private _FoundBonds As New ArrayList
    ''' <summary>
    ''' Counters reported by AfterImport; NumBondsFound counts every line that reached the Try,
    ''' including failures.
    ''' </summary>
    Private NumBondsFound As Integer = 0
    Private NumBondsUpdated As Integer = 0
    Private NumBondsFailed As Integer = 0
    Private NumBondsCancelled As Integer = 0

    ''' <summary>
    ''' Errors raised inside the Try are logged and counted as failures instead of stopping the
    ''' import.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ResID As String
        Dim FoundRes As FinancialEntity
        Dim BondAgency As FinancialEntity
        Dim tmpRes As FinancialEntity
        Dim tmpULabel As String = ""
        Dim ErrPos As Integer = 0
        Dim tmpBond As Transaction
        Dim tmpBondDetail As TransactionDetail
        Dim myDetails As New TransactionDetailList
        Dim newBondID As Long = 0
        Dim RowMatch As BondImportLine

        ' The first line is a header and is skipped without being counted.
        If LineNumber = 1 Then Return String.Empty

        ' Parsing runs before the Try, so a malformed line's exception is neither logged nor
        ' counted here and goes to the caller.
        Dim tmpRow As BondImportLine = ParseBondLine(Line, LineNumber)

        Try

            ' Check that bond agency is valid
            BondAgency = _BondAgencies.Find(FinancialEntityList.FindEnum.ByEntityID, Globals.GlobalSettings.UserOptions.BondInterfaceFileDefaultBondAgency)
            ' The same agency setting is checked on every line, so a missing default agency fails
            ' each line in turn.
            If BondAgency Is Nothing Then
                Throw New Exception(String.Format("Bond agency entity '{0}' not found. Ensure agency exists, or select a new agency in the Interface's settings under Admin Options.", _
                                                  Globals.GlobalSettings.UserOptions.BondInterfaceFileDefaultBondAgency))
            Else
                ' An inactive default agency is reactivated and saved, with a warning logged.
                If Not BondAgency.IsActive Then
                    BondAgency.IsActive = True
                    BondAgency.DBUpdate()
                    EventLogEntry(Me.GetType, String.Format("Bond agency '{0}' was made active, as it is the Generic Bonding interface's default agency.", BondAgency.Name), EventLogType.Warning)
                End If
            End If

            ' Check that resident is intact
            FoundRes = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, tmpRow.ResID)
            ' A resident absent from the cached active list is searched for in the database, and
            ' the first match is taken; it may be inactive, which blocks creating a new bond
            ' further down.
            If FoundRes Is Nothing Then
                Dim tmpList As New FinancialEntityList
                FoundRes = Nothing

                tmpList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tmpRow.ResID)

                If tmpList.Count > 0 Then
                    FoundRes = tmpList(0)
                Else
                    Throw New Exception(String.Format("ResidentID: '{0}' was either inactive or not found in the system.", tmpRow.ResID))
                End If
            End If

            ' Check if bond already exists - throwing errors if necessary
            Try
                ' Any exception from this lookup is reported as duplicate uncancelled bonds
                ' sharing the same arrest-charge key.
                tmpBondDetail = _Bonds.Details.Find(TransactionDetailList.FindEnum.ByArrestNumberUncancelled, tmpRow.UniqueBondID)
            Catch ex As Exception
                Throw New Exception(String.Format("Multiple uncancelled bonds found for bond {0}. This must be resolved in Lockdown by manually cancelling the duplicated bond(s).", tmpRow.UniqueBondID))
            End Try

            ' FOUND A BOND
            If Not tmpBondDetail Is Nothing Then

                ' Recording the matched bond keeps it from being cancelled by the end-of-import
                ' sweep.
                tmpBond = _Bonds.Find(tmpBondDetail.TransactionID)
                _FoundBonds.Add(tmpBond.TransactionID)
                ' Snapshot of the stored bond before any change, in file terms (amount converted
                ' back from cents), compared with the parsed row at the end to decide whether the
                ' line counts as an update.
                RowMatch = New BondImportLine
                With RowMatch
                    .UniqueBondID = tmpBondDetail.ArrestNumber
                    .BondAmt = tmpBond.WriteAmount / 100
                    .CaseNum = tmpBondDetail.CaseNumber
                    .ChargeDesc = tmpBond.CommentOrig
                    .ResID = FoundRes.ResidentIDString
                End With

                ' Check if we can modify this bond, since it is in the user's drawer, to the same entity id
                If tmpBond.UserID = Globals.GlobalSettings.CurrentUser.UserID Then
                    ' Changes need the bond to be in the current user's drawer and on the same
                    ' resident; otherwise the branches below throw or move the bond.
                    If tmpBond.PrimaryEntityID = FoundRes.EntityID Then

                        ' UPDATE CASE NUMBER
                        If tmpBondDetail.CaseNumber <> tmpRow.CaseNum Then
                            ' Case number and charge description are each saved only when they
                            ' differ, independently of the amount handling below.
                            tmpBondDetail.CaseNumber = tmpRow.CaseNum
                            tmpBondDetail.DBUpdate()
                        End If

                        ' UPDATE CHARGE DESCRIPTION
                        If tmpBond.CommentOrig <> tmpRow.ChargeDesc Then
                            tmpBond.CommentOrig = tmpRow.ChargeDesc
                            tmpBond.DBUpdate()
                        End If

                        ' EDIT BOND AMOUNT IF NEEDED
                        If Not tmpBond.IsVoided Then

                            ' AMOUNT CHANGED, CANCEL
                            If tmpBond.WriteAmount <> tmpRow.BondAmt * 100 Then

                                ' BOND UNPAID, CANCEL OR RAISE
                                If tmpBondDetail.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                                    ' Reached only for a bond that is not voided, is Unpaid, and
                                    ' whose amount differs in cents (a file 250.50 is compared as
                                    ' 25050); voided or other-status bonds keep their amount. With
                                    ' nothing cleared, a zero or negative amount cancels the bond
                                    ' and a positive one replaces the amount.
                                    If tmpBond.ClrAmount = 0 Then

                                        ' OPTION 1
                                        ' BOND UNPAID, AMOUNT 0, CANCEL AND CLOSE
                                        If tmpRow.BondAmt <= 0 Then
                                            Transaction.CancelBond(tmpBond, tmpBondDetail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")

                                            ' OPTION 2
                                            ' BOND UNPAID, AMOUNT >0, UPDATE AMOUNT
                                        Else
                                            tmpBond.WriteAmount = tmpRow.BondAmt * 100
                                            tmpBond.DBUpdate()
                                        End If

                                        ' FAILURE
                                        ' BOND HAS BEEN PAID ON
                                    Else
                                        ' Once payments exist, cancelling through the file is
                                        ' refused.
                                        If tmpRow.BondAmt <= 0 Then
                                            Throw New Exception(String.Format("Interface attempted to cancel bond {0} for resident {1}, which already had payments. This update will need to be done manually through Lockdown.", _
                                                                              tmpBondDetail.ArrestNumber, FoundRes.DisplayNameID))
                                        Else

                                            ' Check that the lowering of the amount does not lower it below money already returned/paid for the bond

                                            If (tmpRow.BondAmt * 100) > tmpBond.ClrAmount Then
                                                ' The new amount must exceed what has already
                                                ' cleared: with 10000 cleared, 150.00 (15000) is
                                                ' accepted, while 80.00 or exactly 100.00 throws.
                                                tmpBond.WriteAmount = tmpRow.BondAmt * 100
                                                tmpBond.DBUpdate()
                                            Else
                                                Throw New Exception(String.Format("Interface attempted to lower amount of bond {0} for resident {1}, which already had payments. This update will need to be done manually through Lockdown.", _
                                                                                  tmpBondDetail.ArrestNumber, FoundRes.DisplayNameID))
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' FAILURE
                        ' CANNOT CHANGE RESIDENT
                    Else
                        ' A bond found under a different resident is moved only while untouched
                        ' (positive new amount, nothing cleared, not voided, Unpaid). The old bond
                        ' is cancelled and a new cash bond with the same key is created for the
                        ' file's resident.
                        If tmpRow.BondAmt > 0 AndAlso tmpBond.ClrAmount = 0 AndAlso Not tmpBond.IsVoided AndAlso tmpBondDetail.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                            Transaction.CancelBond(tmpBond, tmpBondDetail, TransactionDetail.BondStatuses.Cancelled, Date.Now, Date.Now)
                            newBondID = FoundRes.CreateBond(Nothing, BondAgency, tmpRow.BondAmt * 100, Transaction.BondTypes.Cash, tmpRow.ChargeDesc, _
                                                            tmpRow.CaseNum, "", "", tmpRow.UniqueBondID)
                        Else
                            Throw New Exception(String.Format("Interface attempted to change resident on a bond that has already been paid upon or cleared. This action must be completed through Lockdown. Bond: {0}.", tmpRow.UniqueBondID))
                        End If
                    End If

                    ' FAILURE
                    ' CANNOT MODIFY BONDS NOT IN DRAWER
                Else
                    ' A bond in another user's drawer is treated as manual and is never changed
                    ' here.
                    Throw New Exception(String.Format("Interface attempted to modify a manual bond. This action must be completed through Lockdown. Bond: {0}.", tmpRow.UniqueBondID))
                End If

                ' NO BOND FOUND, CREATE NEW ONE IF NEEDED
            Else
                ' With no existing bond, a zero or negative amount does nothing, and a positive
                ' one creates a cash bond only for an active resident.
                If tmpRow.BondAmt > 0 Then
                    If FoundRes.IsActive Then
                        newBondID = FoundRes.CreateBond(Nothing, BondAgency, tmpRow.BondAmt * 100, Transaction.BondTypes.Cash, tmpRow.ChargeDesc, _
                                                            tmpRow.CaseNum, "", "", tmpRow.UniqueBondID)
                    Else
                        Throw New Exception(String.Format("Interface attempted to create a bond for a closed account. Resident: {0}, Bond: {1}", FoundRes.ResidentIDString, tmpRow.UniqueBondID))
                    End If
                End If
            End If
            ' A newly created bond is recorded so the end-of-import sweep keeps it.
            If newBondID <> 0 Then _FoundBonds.Add(newBondID)
            ' With no matched bond the snapshot is empty and cannot equal the parsed row, since
            ' ParseBondLine requires a ResID, so creations count as updates too. A matched row
            ' counts only when some field differed from the stored values.
            If RowMatch <> tmpRow Then NumBondsUpdated += 1

        Catch ex As Exception
            ' The line number and full exception text go to the event log, and the Finally counts
            ' the line either way.
            EventLogEntry(Me.GetType, "Generic Bonding 1 Interface: error on line " & LineNumber.ToString & vbCrLf & ex.ToString, EventLogType.Error)
            NumBondsFailed += 1
        Finally
            NumBondsFound += 1
        End Try

    End Function

    ''' <summary>
    ''' Cancels cached bonds that the file did not mention; the sweep runs only when more than two
    ''' bond IDs were collected.
    ''' </summary>
    Private Function CloseBondsWhichAreNotFound()

        ' CLOSE BONDS WHICH WERE NOT FOUND

        If _FoundBonds.Count > 2 Then

            For Each tmpBond As Transaction In _Bonds
                ' An error on a single bond is logged, and that bond is not counted as cancelled.
                Try

                    ' CHECK IF THEY ARE NOT CLEARED, NOT CANCELES, AND IN THE USER'S DRAWER
                    If Not tmpBond.IsCleared Then
                        ' A candidate must be uncleared, not voided, absent from _FoundBonds and
                        ' in the current user's drawer; each cancellation is counted.
                        If Not tmpBond.IsVoided Then
                            If Not _FoundBonds.Contains(tmpBond.TransactionID) Then

                                ' CANCEL BOND
                                If tmpBond.UserID = Globals.GlobalSettings.CurrentUser.UserID Then
                                    Transaction.CancelBond(tmpBond, tmpBond.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow)
                                    NumBondsCancelled += 1
                                End If
                            End If
                        End If
                    End If

                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Generic Bonding 1 Interface: error cancelling bond " & tmpBond.TransactionID.ToString & vbCrLf & ex.ToString, EventLogType.Error)
                End Try
            Next

        End If

    End Function

    ''' <summary>
    ''' Loads active residents, site-fund entities as candidate bond agencies, then every bond for
    ''' those residents with their details. The per-line lookups and the final sweep search only
    ''' these lists.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

        ' Populate lists to check for bond agency presence, residence presence

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _BondAgencies.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)

        ' Get bonds for all active residents
        _Bonds.DBFind(True, TransactionList.DBFindEnum.BondsByEntityIDList, _Residents.BuildEntityIDListString)
        ' Details are needed for the arrest-number lookup in ProcessImportLine and for the Detail
        ' passed when cancelling.
        _Bonds.LoadDetailList()

    End Function

    ''' <summary>
    ''' ImportComplete is raised before the success check, so listeners are notified even when the
    ''' import is then rejected.
    ''' </summary>
    Protected Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()

        ' Failed lines are excluded, so this throws when no line succeeded.
        If NumBondsFound - NumBondsFailed <= 0 Then
            Throw New Exception("No bonds successful. File moved to Failures folder.")
        Else
            ' Unmatched bonds are cancelled only after at least one successful line; with 10 lines
            ' and 10 failures the exception above is thrown instead.
            CloseBondsWhichAreNotFound()
            EventLogEntry(Me.GetType, String.Format("Generic Bonding Interface: {0} lines found - ({1} updates, {2} failures, {3} cancelled)", _
                                                                                            NumBondsFound.ToString, NumBondsUpdated.ToString, NumBondsFailed.ToString, NumBondsCancelled.ToString), _
                                                                                            EventLogType.Information)
        End If

    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Removes every double quote and then splits on commas, so a comma inside a quoted value
    ''' splits it and shifts later columns. A line with fewer than six fields throws an index error,
    ''' and the result is built in the function's implicit return variable.
    ''' </summary>
    Private Function ParseBondLine(ByVal Line As String, ByVal LineNumber As Integer) As BondImportLine

        Dim Fields() As String

        ' Replace any instance of double-quotes
        Line = Line.Replace("""", "")

        Fields = Line.Split(CChar(","))

        ' Resident ID
        If Not String.IsNullOrEmpty(Fields(LockdownGenericBondFormat.ResID)) Then
            ParseBondLine.ResID = Fields(LockdownGenericBondFormat.ResID)
        Else
            Throw New Exception(String.Format("ResID not specified on line {0}.", LineNumber.ToString))
        End If

        ' Arrest Number
        If Not String.IsNullOrEmpty(Fields(LockdownGenericBondFormat.ArrestID)) AndAlso Not String.IsNullOrEmpty(Fields(LockdownGenericBondFormat.ChargeSeq)) Then
            ' The arrest and charge-sequence fields are joined with a hyphen into the key matched
            ' against stored arrest numbers; A100 and 2 become A100-2.
            ParseBondLine.UniqueBondID = Fields(LockdownGenericBondFormat.ArrestID) + "-" + Fields(LockdownGenericBondFormat.ChargeSeq)
        Else
            Throw New Exception(String.Format("ArrestID/ChargeSeq pair not specified on line {0}. ArrestID: '{1}', ChargeSeq: '{2}'.", LineNumber.ToString, Fields(LockdownGenericBondFormat.ArrestID), Fields(LockdownGenericBondFormat.ChargeSeq)))
        End If

        ' Charge Description
        ParseBondLine.ChargeDesc = Fields(LockdownGenericBondFormat.ChargeDesc)

        ' Case Number
        ParseBondLine.CaseNum = Fields(LockdownGenericBondFormat.CaseNum)

        ' Bond Amount
        If Not String.IsNullOrEmpty(Fields(LockdownGenericBondFormat.BondAmt)) AndAlso IsNumeric(Fields(LockdownGenericBondFormat.BondAmt)) Then
            ' The amount must pass IsNumeric before Decimal.Parse; it stays in currency units here
            ' and is multiplied by 100 wherever it is compared or stored. Charge description and
            ' case number above may be empty.
            ParseBondLine.BondAmt = Decimal.Parse(Fields(LockdownGenericBondFormat.BondAmt))
        Else
            Throw New Exception(String.Format("Amount indicated on line {0} is not numeric. Parsing failed for input '{1}'.", LineNumber.ToString, Fields(LockdownGenericBondFormat.BondAmt)))
        End If

    End Function

    ''' <summary>
    ''' One parsed line; ProcessImportLine also uses it for the snapshot of a matched bond.
    ''' </summary>
    Private Structure BondImportLine
        Public ResID As String
        Public UniqueBondID As String
        Public ChargeDesc As String
        Public CaseNum As String
        Public BondAmt As Decimal

        ''' <summary>
        ''' Field-by-field value equality; VB string comparison treats Nothing and an empty string
        ''' as equal.
        ''' </summary>
        Public Shared Operator =(ByVal b1 As BondImportLine, ByVal b2 As BondImportLine) As Boolean
            Return b1.ResID = b2.ResID AndAlso b1.UniqueBondID = b2.UniqueBondID AndAlso b1.ChargeDesc = b2.ChargeDesc AndAlso b1.CaseNum = b2.CaseNum AndAlso b1.BondAmt = b2.BondAmt
        End Operator

        Public Shared Operator <>(ByVal b1 As BondImportLine, ByVal b2 As BondImportLine) As Boolean
            Return Not (b1 = b2)
        End Operator
    End Structure

End Class
