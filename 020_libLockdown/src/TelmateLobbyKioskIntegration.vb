''' <summary>
''' Pulls pending lobby kiosk transfers from the Telmate resident web service, posts each valid one
''' as a bill against the configured kiosk fund, and confirms the posted ones back to the service.
''' Import joins the shared database transaction and fetches the resident list once. It then runs
''' ProcessTransactions for trust deposits and, when their options are on, for bail and booking
''' deposits, merging the returned transfers into one confirmation call. ProcessTransactions drops
''' invalid, non-pending and duplicate transfers, re-confirms transfers already recorded locally
''' without billing them again, and matches the rest to inmates through the resident's booking
''' number. Problems go to the event log and to a support email that is throttled to one per day.
''' </summary>
Public Class TelmateLobbyKioskIntegration
    ''' <summary>
    ''' The numbers are the values sent to GetPendingTransfersByType, so each member must keep its
    ''' explicit value; no member uses 10.
    ''' </summary>
    Enum TransactionType
        Trust = 2
        Bail = 3
        Restitution = 4
        WorkRelease = 5
        Housing = 6
        Medical = 7
        CivilFees = 8
        FingerPrintFees = 9
        BookingDeposits = 11 '10.5.9.4 - TELMXXX
    End Enum

    ''' <summary>
    ''' Runs one full import. Everything posted here shares the database transaction joined at the
    ''' start, so a failure anywhere before the commit undoes the postings of all three transfer
    ''' types together.
    ''' </summary>
    Public Sub Import()
        Try
            Globals.GlobalSettings.Database.JoinTransaction()

            Dim telss As New libLockdown.TelmateLobbyKioskService.ResidentWsService
            Dim CustomerData() As TelmateLobbyKioskService.Transfer
            Dim TransactionsToSend As New ArrayList
            ' The endpoint and credentials come from user options and are set on the proxy before
            ' any call is made.
            telss.Url = Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceEndpoint
            Dim Credential As New System.Net.NetworkCredential
            Credential.UserName = Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceUserName
            Credential.Password = Globals.GlobalSettings.UserOptions.TelmateKioskInterfacePassword
            telss.Credentials = Credential
            telss.PreAuthenticate = True

            'Deposits
            CustomerData = telss.GetPendingTransfersByType(TransactionType.Trust)
            ''Pulling current resident info 
            Dim residents As libLockdown.TelmateLobbyKioskService.Resident() = telss.GetCurrentResidents()
            ' Residents are fetched once and reused for every transfer type. Trust transfers are
            ' always processed, and their list seeds TransactionsToSend, which the optional types
            ' extend.
            TransactionsToSend = ProcessTransactions(CustomerData, residents, TransactionType.Trust)

            'Bail
            If Globals.GlobalSettings.UserOptions.TelmateBailTransactionsEnabled Then
                CustomerData = telss.GetPendingTransfersByType(TransactionType.Bail)
                TransactionsToSend.AddRange(ProcessTransactions(CustomerData, residents, TransactionType.Bail))
            End If

            'Booking Deposits - 10.5.9.4 - TELMXXX
            If Globals.GlobalSettings.UserOptions.TelmateBookingDepositsEnabled Then
                CustomerData = telss.GetPendingTransfersByType(TransactionType.BookingDeposits)
                TransactionsToSend.AddRange(ProcessTransactions(CustomerData, residents, TransactionType.BookingDeposits))
            End If

            ' Confirmation has its own handler. If ConfirmPendingTransfers fails, the postings are
            ' still committed below while the service keeps the transfers pending, so the next run
            ' finds them through their stored InterfaceTransactionDetail rows and confirms them
            ' again without billing twice.
            Try
                If TransactionsToSend.Count > 0 Then
                    ' The ArrayList is copied into a typed array because the service call takes
                    ' Transfer(); when there is nothing to confirm the call is skipped.
                    Dim TransactionArray(TransactionsToSend.Count - 1) As TelmateLobbyKioskService.Transfer
                    TransactionsToSend.CopyTo(TransactionArray)
                    telss.ConfirmPendingTransfers(TransactionArray)
                End If
            Catch ex As Exception
                ' The support email goes out only if the last one, sent from any path in this
                ' class, is more than a day old, and the timestamp is reset after sending.
                If Globals.GlobalSettings.UserOptions.LastTelmateKioskEmail < DateTime.Now.AddDays(-1) Then
                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Failed to confirm Telmate Lobby Kiosk transactions at " & Globals.GlobalSettings.Site.Code & ".", "Failed to confirm the Telmate transactions at " & Globals.GlobalSettings.Site.Code & " because " & ex.Message & ".")
                    Globals.GlobalSettings.UserOptions.LastTelmateKioskEmail = DateTime.Now
                End If
            End Try

            Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' Any escaped exception lands here, including a rethrow from ProcessTransactions after
            ' a bill was posted. The rollback removes every posting from this run; unless the
            ' failure came from the commit itself, the confirmation call has not run, so the
            ' transfers stay pending.
            Globals.GlobalSettings.Database.RollbackTransaction()
            modMisc.EventLogEntry(Me.GetType, "Telmate kiosk transaction import has encountered a problem: " & ex.Message & "  Transactions have not been saved or updated on the Telmate side.", EventLogType.Error)
            If Globals.GlobalSettings.UserOptions.LastTelmateKioskEmail < DateTime.Now.AddDays(-1) Then
                EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Telmate Lobby Kiosk transactions at " & Globals.GlobalSettings.Site.Code & ".", "Failed to retrieve the Telmate Lobby Kiosk Transactions at " & Globals.GlobalSettings.Site.Code & " because " & ex.Message & ".")
                Globals.GlobalSettings.UserOptions.LastTelmateKioskEmail = DateTime.Now
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns one type's pending transfers into posted bills and returns the transfers to confirm:
    ''' newly billed ones plus ones an earlier run already billed. The caller's PendingTransactions
    ''' array is overwritten in place as it is filtered. If the configured kiosk fund is not found,
    ''' nothing is processed and an empty list is returned.
    ''' </summary>
    Private Function ProcessTransactions(ByVal PendingTransactions() As libLockdown.TelmateLobbyKioskService.Transfer, ByVal TelmateResidents() As libLockdown.TelmateLobbyKioskService.Resident, ByVal TransferType As TransactionType) As ArrayList
        Dim kFund As New libLockdown.FinancialEntity
        Dim TransactionsToSend As New ArrayList
        kFund = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFund)
        If Not kFund Is Nothing Then
            ' Built as a quoted IN-style list that starts with ('-1, gets ','id for each accepted
            ' transfer, and is closed with ') later. For example, ids T1 and T2 give
            ' ('-1','T1','T2'), and the -1 entry keeps the list non-empty when no transfer is
            ' accepted.
            Dim kstrReference As String = "('-1"
            ' Indexed in step with PendingTransactions through i, so slots for rejected transfers
            ' stay Nothing; an empty input gives an empty array.
            Dim kstrIDs(PendingTransactions.Length - 1) As String
            Dim Inmate As libLockdown.FinancialEntity
            Dim Inmates As New libLockdown.FinancialEntityList
            Dim TransactionDetail As libLockdown.InterfaceTransactionDetail
            Dim TransactionDetails As New libLockdown.InterfaceTransactionDetailList
            Dim ValidTransactions As New ArrayList
            Dim i As Integer = 0
            For Each kTransaction In PendingTransactions
                'set telmate to ensure we get all pending transactions on next call
                'per telmate all pending transactions are cleared out via status when you call set
                Try
                    ' A transfer is accepted only if it has a resident key, a source and a
                    ' transfer id, a positive amount, and a transfer time past the cutoff. And is
                    ' used rather than AndAlso, so every field is read; a Nothing string field
                    ' throws and is handled by the Catch below, not by the invalid-transaction
                    ' branch.
                    If kTransaction.resident_key.Length > 0 And kTransaction.source.Length > 0 And kTransaction.amount > 0 And kTransaction.transfer_time > "1/1/2000" And kTransaction.telmate_transfer_id.Length > 0 Then
                        If kTransaction.status.ToUpper.StartsWith("PENDING") Then
                            Dim AddTransaction As Boolean = True
                            ' Checks the transfer id against the whole input. If an id appears
                            ' more than once, every copy is rejected, not just the later ones, and
                            ' nothing is logged for them.
                            For j = 0 To PendingTransactions.Length - 1
                                If (Not i = j) And (PendingTransactions(i).telmate_transfer_id = PendingTransactions(j).telmate_transfer_id) Then AddTransaction = False
                            Next
                            If AddTransaction Then
                                kstrIDs(i) = kTransaction.resident_key
                                ' Ids are quote-escaped because the list is assembled as quoted
                                ' text.
                                kstrReference &= "','" & EscapeListValue(kTransaction.telmate_transfer_id)
                                ValidTransactions.Add(kTransaction)
                            End If
                        Else
                            EventLogEntry(Me.GetType, "Telmate kiosk transaction import has encountered a problem: Non-Pending Transaction included in pending transactions " & vbCrLf & "resident_key: " & kTransaction.resident_key & " reference_id: " & kTransaction.reference_id & " source: " & kTransaction.source & " amount: " & kTransaction.amount & " transfer_time: " & kTransaction.transfer_time & " telmate_transfer_id: " & kTransaction.telmate_transfer_id, EventLogType.Error)
                        End If
                    Else
                        SendSupportEmail(Globals.GlobalSettings.Site.Code)
                        EventLogEntry(Me.GetType, "Telmate kiosk transaction import has encountered a problem: Invalid Transaction" & vbCrLf & "resident_key: " & kTransaction.resident_key & " reference_id: " & kTransaction.reference_id & " source: " & kTransaction.source & " amount: " & kTransaction.amount & " transfer_time: " & kTransaction.transfer_time & " telmate_transfer_id: " & kTransaction.telmate_transfer_id, EventLogType.Error)
                    End If
                Catch ex As Exception
                    SendSupportEmail(Globals.GlobalSettings.Site.Code)
                    EventLogEntry(Me.GetType, "Telmate Lobby Kiosk transaction import has encountered a problem: " & ex.Message & vbCrLf & "(1)", EventLogType.Error)
                End Try
                ' i advances for every transfer, including rejected and failed ones, which keeps
                ' kstrIDs aligned with PendingTransactions.
                i = i + 1
            Next
            ' Compacts the caller's array in place: all slots are cleared, then the accepted
            ' transfers are copied to the front. With 5 transfers of which 3 pass, slots 0 to 2
            ' hold them and slots 3 and 4 are Nothing, which the later loops skip.
            Array.Clear(PendingTransactions, 0, PendingTransactions.Length)
            ValidTransactions.CopyTo(PendingTransactions)

            kstrReference &= "')"

            'Grabbing the bookingnumber for the lookups to match
            Dim BookingNumberList As String = "('-1"
            ' Maps each accepted resident key to booking numbers through the service's resident
            ' list. A key with no current resident adds nothing, and a key shared by two residents
            ' adds both numbers.
            For Each kstrID In kstrIDs
                For Each curResident In TelmateResidents
                    If curResident.resident_key = kstrID Then
                        BookingNumberList &= "','" & EscapeListValue(curResident.booking_number)
                    End If
                Next
            Next
            BookingNumberList &= "')"

            ' Both lookups run once for the whole batch: one loads the inmates whose resident ID
            ' is one of the booking numbers, the other loads local detail rows already recorded
            ' for any accepted transfer id.
            Inmates.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDList, BookingNumberList)
            TransactionDetails.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTelmateInterfaceTransactionIDInList, kstrReference)
            ' The earlier-import filter runs only when some detail row matched; otherwise
            ' PendingTransactions stays as compacted above.
            If TransactionDetails.Count <> 0 Then
                Dim kValidTransactions As ArrayList = New ArrayList
                For Each kTransaction In PendingTransactions
                    If Not kTransaction Is Nothing Then
                        Try
                            Dim PriorDetail As libLockdown.InterfaceTransactionDetail = TransactionDetails.Find(InterfaceTransactionDetailList.FindEnum.ByInterfaceTransactionID, kTransaction.telmate_transfer_id)
                            If PriorDetail IsNot Nothing Then
                                EventLogEntry(Me.GetType, "Telmate kiosk transaction import has encountered a problem: Transaction with ID " & PriorDetail.TransactionID & " has previously been imported. Telmate Reference: " & kTransaction.telmate_transfer_id, EventLogType.Error)
                                ' A transfer that is already recorded is not billed again. It is
                                ' confirmed with the existing local transaction id as its
                                ' reference, which is how a run whose confirmation failed gets
                                ' cleared on a later run.
                                kTransaction.reference_id = PriorDetail.TransactionID
                                TransactionsToSend.Add(kTransaction)
                                SendSupportEmail(Globals.GlobalSettings.Site.Code)
                                EventLogEntry(Me.GetType, "Telmate Lobby Kiosk transaction import has encountered a problem: Telmate ID: " & kTransaction.telmate_transfer_id & " has previously been imported. This transaction has been marked as completed with Telmate.", EventLogType.Error)
                            Else
                                kValidTransactions.Add(kTransaction)
                            End If
                        Catch ex As Exception
                            SendSupportEmail(Globals.GlobalSettings.Site.Code)
                            EventLogEntry(Me.GetType, "Telmate Lobby Kiosk transaction import has encountered a problem: " & ex.Message & vbCrLf & "(2)", EventLogType.Error)
                        End Try
                    End If
                Next
                ' Same in-place compaction as above, now keeping only transfers with no earlier
                ' import.
                Array.Clear(PendingTransactions, 0, PendingTransactions.Length)
                kValidTransactions.CopyTo(PendingTransactions)
            End If

            For Each curTransfer In PendingTransactions
                Dim strBookingNumber As String = ""
                Dim consideredResidents As Integer = 0
                Dim billPosted As Boolean = False
                Try
                    If Not curTransfer Is Nothing Then
                        If curTransfer.status.ToUpper.StartsWith("PENDING") Then
                            strBookingNumber = ""
                            consideredResidents = 0
                            ' Counts how many current residents carry the transfer's key. When
                            ' several do, the last one's booking number is used, and
                            ' strBookingNumber stays empty when none match.
                            For Each curResidentReference In TelmateResidents
                                If curResidentReference.resident_key = curTransfer.resident_key Then
                                    consideredResidents += 1
                                    strBookingNumber = curResidentReference.booking_number
                                End If
                            Next

                            Inmate = Inmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, strBookingNumber)
                            If Not Inmate Is Nothing Then
                                Dim kstrDescription As String = curTransfer.telmate_transfer_id & vbCrLf & "From: " & curTransfer.source & vbCrLf & " at " & curTransfer.transfer_time
                                Dim TransactionID As Long = 0
                                If TransferType = TransactionType.Trust Then
                                    ' Amounts are posted in cents, so 12.34 becomes 1234, and CLng
                                    ' rounds any fraction of a cent to the nearest whole cent.
                                    TransactionID = kFund.BillInternal(Nothing, Inmate, CLng(curTransfer.amount * 100), kstrDescription, Transaction.BillTypeEnum.TelmateKiosk, Globals.GlobalSettings.CashDrawer.BankAccountID, Nothing, curTransfer.transfer_time, DateTime.Now, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                                ElseIf TransferType = TransactionType.BookingDeposits AndAlso Globals.GlobalSettings.UserOptions.TelmateBookingDepositsEnabled Then
                                    TransactionID = kFund.BillInternal(Nothing, Inmate, CLng(curTransfer.amount * 100), kstrDescription, Transaction.BillTypeEnum.TelmateKiosk, Globals.GlobalSettings.CashDrawer.BankAccountID, Nothing, curTransfer.transfer_time, DateTime.Now, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                                ElseIf TransferType = TransactionType.Bail AndAlso Globals.GlobalSettings.UserOptions.TelmateBailTransactionsEnabled Then
                                    'bail transaction does not create a credit to the inmate itself instead it creates a credit to bail and a hold in trust
                                    Dim TL As New TransactionList
                                    ' Looks up the inmate's active bonds. When any exist, their
                                    ' ids are collected after the list is sorted by WriteAmount
                                    ' ascending, and they are passed to the bail posting.
                                    TL.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, Inmate.EntityID)
                                    If TL.Count > 0 Then
                                        TL.ActivateFilter("", "WriteAmount ASC", DataViewRowState.CurrentRows)
                                        Dim kBonds As ArrayList = TL.BuildTransactionIDArrayList()
                                        Dim oBonds() As Long = kBonds.ToArray(GetType(Long))
                                        TransactionID = kFund.BillInternal(Nothing, Inmate, CLng(curTransfer.amount * 100), kstrDescription, Transaction.BillTypeEnum.TelmateKiosk, Globals.GlobalSettings.CashDrawer.BankAccountID, Nothing, curTransfer.transfer_time, DateTime.Now, "", 0, 0, 0, True, 0, True, True, Nothing, True, False, False, oBonds, "", False, Nothing, "", "", 0, 0)
                                    Else
                                        ' Without active bonds, no bond ids are passed and the
                                        ' flag just before the bond argument is True instead of
                                        ' False.
                                        TransactionID = kFund.BillInternal(Nothing, Inmate, CLng(curTransfer.amount * 100), kstrDescription, Transaction.BillTypeEnum.TelmateKiosk, Globals.GlobalSettings.CashDrawer.BankAccountID, Nothing, curTransfer.transfer_time, DateTime.Now, "", 0, 0, 0, True, 0, True, True, Nothing, True, False, True, Nothing, "", False, Nothing, "", "", 0, 0)
                                    End If
                                Else
                                    ' Caught below while billPosted is still False, so the
                                    ' transfer is only logged and left pending; the batch does not
                                    ' fail.
                                    Throw New Exception("Invalid Telmate Transfer Type")
                                End If
                                ' From here on, a failure means money was posted without its
                                ' detail row or confirmation, so the Catch rethrows it.
                                billPosted = True
                                'set telmate to ensure we get all pending transactions on next call
                                'per telmate all pending transactions are cleared out via status when you call set
                                TransactionDetail = New libLockdown.InterfaceTransactionDetail
                                ' The detail row links the Telmate transfer id to the local
                                ' transaction, and the earlier-import lookup finds it on later
                                ' runs.
                                TransactionDetail.InterfaceTransactionID = curTransfer.telmate_transfer_id
                                ' CInt throws if the transaction id exceeds the Integer range; the
                                ' bill is already posted at that point, so the whole batch rolls
                                ' back.
                                TransactionDetail.TransactionID = CInt(TransactionID)
                                TransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.Telmate
                                TransactionDetail.DBNew()

                                ' The local transaction id is sent back to the service as the
                                ' transfer's reference when the transfer is confirmed.
                                curTransfer.reference_id = TransactionID

                                TransactionsToSend.Add(curTransfer)
                            Else
                                ' The booking number and match count show in the email only when a
                                ' booking number was found, that is, when at least one resident
                                ' matched.
                                SendSupportEmail(Globals.GlobalSettings.Site.Code, strBookingNumber, consideredResidents)
                                EventLogEntry(Me.GetType, "Telmate Lobby Kiosk transaction import has encountered a problem: Resident not found. " & vbCrLf & "Amount: " & curTransfer.amount & vbCrLf & "Telmate Resident Key: " & curTransfer.resident_key & vbCrLf & "Date: " & curTransfer.transfer_time & "Telmate Transfer ID: " & curTransfer.telmate_transfer_id, EventLogType.Error)
                            End If

                        End If
                    End If
                Catch ex As Exception
                    SendSupportEmail(Globals.GlobalSettings.Site.Code, strBookingNumber, consideredResidents)
                    EventLogEntry(Me.GetType, "Telmate Lobby Kiosk transaction import has encountered a problem: " & ex.Message & vbCrLf & "(3)", EventLogType.Error)
                    ' Once the bill is posted the whole batch must roll back, so the transfer stays pending.
                    If billPosted Then Throw
                End Try
            Next
        Else
            EventLogEntry(Me.GetType, "Telmate Inmate Fund does not exist/could not be found", EventLogType.Error)
        End If
        ' Rejected, duplicate, unmatched and unbilled transfers are never added to this list, so
        ' they stay pending with the service.
        Return TransactionsToSend
    End Function

    ''' <summary>
    ''' Doubles single quotes so that ab'c becomes ab''c inside the quoted list; Nothing is returned
    ''' unchanged.
    ''' </summary>
    Private Shared Function EscapeListValue(ByVal Value As String) As String
        If Value Is Nothing Then Return Value
        Return Value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Overload for messages with no resident details; the empty ID selects the plain email text.
    ''' </summary>
    Private Sub SendSupportEmail(ByVal SiteCode As String)
        SendSupportEmail(SiteCode, "")
    End Sub
    ''' <summary>
    ''' Passes -1 as the match count, so the email names the resident ID without a count.
    ''' </summary>
    Private Sub SendSupportEmail(ByVal SiteCode As String, ByVal ResidentID As String)
        SendSupportEmail(SiteCode, ResidentID, -1)
    End Sub


    ''' <summary>
    ''' Send errors are logged and swallowed, so a mail problem does not abort the import loop that
    ''' called this. The daily throttle shares LastTelmateKioskEmail with Import, so at most one
    ''' message of any kind goes out per day.
    ''' </summary>
    Private Sub SendSupportEmail(ByVal SiteCode As String, ByVal ResidentID As String, ByVal NumberOfMatches As Integer)
        Try
            If Globals.GlobalSettings.UserOptions.LastTelmateKioskEmail < DateTime.Now.AddDays(-1) Then
                ' A count of 0 or more is reported together with the ID, while the -1 passed by
                ' the shorter overloads leaves the count out.
                If ResidentID.Length > 0 AndAlso NumberOfMatches >= 0 Then
                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Invalid Telmate Lobby Kiosk transactions at " & SiteCode & ".", "Invalid Telmate transaction(s) at " & SiteCode & ". With ResidentID: " & ResidentID & ". Resident was matched " & NumberOfMatches.ToString & " time(s).")
                ElseIf ResidentID.Length > 0 Then
                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Invalid Telmate Lobby Kiosk transactions at " & SiteCode & ".", "Invalid Telmate transaction(s) at " & SiteCode & ". With ResidentID: " & ResidentID)
                Else
                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Invalid Telmate Lobby Kiosk transactions at " & SiteCode & ".", "Invalid Telmate transaction(s) at " & SiteCode)
                End If
                Globals.GlobalSettings.UserOptions.LastTelmateKioskEmail = DateTime.Now
            End If
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "Telmate Kiosk: There was a problem sending a support email.", EventLogType.Error)
        End Try
    End Sub
End Class
