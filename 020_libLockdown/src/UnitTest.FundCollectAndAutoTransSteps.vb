' Handles test-script steps for fund collection, auto transactions, settlement, savings and ledger
' checks on the partial UnitTest class. Each Parse method receives the tokens of one script line:
' token 1 usually names a resident, entity, auto transaction or transaction reference, and later
' tokens carry amounts, dates and flags. Each step either changes data, triggers a financial
' operation, or checks results against the database or the collect-commissary service mock. Money
' tokens are written in currency units and multiplied by 100 to match stored cent amounts.
' Outcomes are reported through LogSuccess, True with an empty message for a pass and False with a
' description otherwise.
Imports clDatabase
Imports Microsoft.VisualBasic.FileIO
Imports System.ServiceModel
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Security.Cryptography
Imports System.Net.Http.Headers
Imports System.Text.RegularExpressions
Imports System.DirectoryServices
Imports Newtonsoft.Json
Imports libDebitCards
Imports System.Net.Http
Imports System.Security.Cryptography.X509Certificates
Imports Xceed.Ftp
Imports System.Management
Imports System.Linq
Imports System.IO.Compression
Imports Microsoft.PointOfService
Imports ICSharpCode.SharpZipLib.BZip2
Imports ICSharpCode.SharpZipLib.Tar
Imports libLockdown.modMisc

Partial Public Class UnitTest
    Implements IDisposable


   

#Region " Private Class Vars "

    ''' <summary>
    ''' Database handle passed to the savings transfer calls in ParseSavingsTransferStep; the other
    ''' steps here go through Globals.GlobalSettings.Database instead.
    ''' </summary>
    Private _Database As Database

#End Region


    ''' <summary>
    ''' Passes only when no settle-holds request recorded by the mock matches both the resident in
    ''' token 1 (compared by GUIDRef) and the remote entity ID in token 2. A resident that cannot be
    ''' found also fails the step.
    ''' </summary>
    Public Sub ParseVerifySettleHoldsRequestEmpty(ByVal sTokens() As String)
        Try
            Dim svc As CollectCommissaryServiceMock = ServiceWrappers.GetCollectCommissaryService()

            Dim found As Boolean = False

            Dim res As FinancialEntity = FindEntity(sTokens(1), False)
            If res Is Nothing Then
                LogSuccess(False, "Could not find resident with ID " & sTokens(1))
                Exit Sub
            End If

            ' The flag is only ever set to True, so a single matching request anywhere in the list
            ' is enough to fail the step.
            For Each req As CollectCommissaryWS.OrderAmount In svc.SettleHoldsRequests
                If req.ResidentGuid.Equals(res.GUIDRef) AndAlso _
                    req.RemoteEntityID = sTokens(2) Then
                    found = True
                End If
            Next

            If found Then
                LogSuccess(False, "Verify empty settle request found a record")
            Else
                LogSuccess(True, "")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Requires exactly one settle-holds request for the resident in token 1 and the remote entity
    ''' in token 5, then checks its total, onsite and offsite amounts against tokens 2, 3 and 4. For
    ''' example, a total token of "12.50" must match a stored Amount of 1250.
    ''' </summary>
    Public Sub ParseVerifySettleHoldsRequest(ByVal sTokens() As String)
        Dim svc As CollectCommissaryServiceMock = ServiceWrappers.GetCollectCommissaryService()
        ' Token positions within sTokens for the expected amounts and the remote entity.
        Const totalAmount As Integer = 2
        Const onSiteAmt As Integer = 3
        Const offSiteAmt As Integer = 4
        Const remoteEntityToken As Integer = 5


        Dim isSetFirst As Boolean = False
        Dim isSetSecond As Boolean = False

        Dim orderAmount As CollectCommissaryWS.OrderAmount

        Dim res As FinancialEntity = FindEntity(sTokens(1), False)
        If res Is Nothing Then
            LogSuccess(False, "Could not find resident with ID " & sTokens(1))
            Exit Sub
        End If

        ' The first match is kept for the amount checks; a second match sets the duplicate flag
        ' and ends the scan, because a duplicate fails the step whatever the amounts are.
        For Each req As CollectCommissaryWS.OrderAmount In svc.SettleHoldsRequests
            If req.ResidentGuid.Equals(res.GUIDRef) AndAlso _
                req.RemoteEntityID = sTokens(remoteEntityToken) Then
                If Not isSetFirst Then
                    ' This is the FIRST match that we found
                    isSetFirst = True
                    orderAmount = req
                Else
                    ' This is the SECOND (meaning duplicate) matching entry 
                    isSetSecond = True
                    Exit For
                End If
            End If
        Next

        If Not isSetFirst Then
            ' We haven't found matches for matching resident/remoteEntity
            LogSuccess(False, "Could not find OrderAmount for Resident " &
                              sTokens(1) & " RemoteEntity " & sTokens(remoteEntityToken))
            Exit Sub
        End If

        If isSetSecond Then
            ' We found duplicate (SECOND) matching resident/remoteEntity
            LogSuccess(False, "Found multiple matching records for Resident " &
                              sTokens(1) & " RemoteEntity " & sTokens(remoteEntityToken))
            Exit Sub
        End If

        ' Checks run in order and only the first mismatching field is reported. CDec keeps decimal
        ' precision, so "0.10" becomes exactly 10 cents, and the failure message divides the
        ' stored cents back by 100 for display.
        If Not (orderAmount.Amount = CDec(sTokens(totalAmount)) * 100) Then
            LogSuccess(False, "Total amount was " & orderAmount.Amount / 100 & " expected " & sTokens(totalAmount))
        ElseIf Not (orderAmount.OnsiteAmount = CDec(sTokens(onSiteAmt)) * 100) Then
            LogSuccess(False, "Onsite amount was " & orderAmount.OnsiteAmount / 100 & " expected " & sTokens(onSiteAmt))
        ElseIf Not (orderAmount.OffsiteAmount = CDec(sTokens(offSiteAmt)) * 100) Then
            LogSuccess(False, "Offsite amount was " & orderAmount.OffsiteAmount / 100 & " expected " & sTokens(offSiteAmt))
        Else
            LogSuccess(True, "")
        End If

    End Sub

    ''' <summary>
    ''' Creates a new InventoryDetail, sets three of its columns to NULL with raw SQL, and reloads
    ''' the row into a list. The checks therefore read values built from the database row, not from
    ''' the object held in memory.
    ''' </summary>
    Private Sub ParseNullValueChecksStep(ByVal sTokens() As String)
        Dim idt As New InventoryDetail()
        idt.TransactionID = 1
        idt.ProductID = 1
        idt.DBNew(Nothing)

        Dim idtlist As New InventoryDetailList()
        ' Raw SQL writes the NULLs straight to the table, bypassing the object's own save logic.
        Globals.GlobalSettings.Database.SQLNonQueryNoTimeout("UPDATE InventoryDetails SET TaxAmountShipped = NULL, TaxAmountPriority = NULL, CreditReason = NULL WHERE InventoryDetailID = " & idt.InventoryDetailID)
        idtlist.DBFind(True, InventoryDetailList.DBFindEnum.ByID, idt.InventoryDetailID)

        ' Results of three separate checks are collected here; each failing check logs its own
        ' message, and a single pass is logged only when all three succeed.
        Dim passed = True
        Dim value As Object

        Try
            ' An exception while reading the property is treated as a missing null default rather
            ' than ending the step, so the later checks still run.
            value = idtlist(0).ResidentTaxAmountShipped
            If value <> 0 Then
                LogSuccess(False, "Default for InventoryDetail TaxAmountShipped was " & value & " excpected 0")
                passed = False
            End If
        Catch ex As Exception
            passed = False
            LogSuccess(False, "Null value default not set on Inventory Detail TaxAmountShipped.  Should be 0")
        End Try

        Try
            value = idtlist(0).TaxAmountPriority
            ' TaxAmountPriority is expected to read back as False when its column is NULL.
            If value <> False Then
                passed = False
                LogSuccess(False, "Default for InventoryDetail TaxAmountPriority was True expected False")
            End If
        Catch ex As Exception
            passed = False
            LogSuccess(False, "Null value default not set on InventoryDetail TaxAmountPriority. Should be False")
        End Try

        Try
            value = idtlist(0).CreditReason
            If value <> 0 Then
                LogSuccess(False, "Default for InventoryDetail CreditReason was " & value & " excpected 0")
                passed = False
            End If
        Catch ex As Exception
            passed = False
            LogSuccess(False, "Null value default not set on Inventory Detail CreditReason.  Should be 0")
        End Try

        If passed Then
            LogSuccess(True, "")
        End If
    End Sub

    ''' <summary>
    ''' Fails while CreditCard.EnableTestMode is set, so a script can check that card test mode is
    ''' off.
    ''' </summary>
    Private Sub ParseCheckCCTestMode(ByVal sTokens() As String)
        If CreditCard.EnableTestMode Then
            LogSuccess(False, "Test Mode is Enabled in clCreditCards.vb")
        Else
            LogSuccess(True, "")
        End If
    End Sub

    ''' <summary>
    ''' Queues the amount in token 1 on _DebitTimePurchases for later steps to consume; a token that
    ''' CDbl cannot convert throws and is logged as a failure.
    ''' </summary>
    Private Sub ParseProcessPushDebitTimePurchaseStep(ByVal sTokens() As String)
        Try
            _DebitTimePurchases.Enqueue(CDbl(sTokens(1)))
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, "Error pushing debit time purchase to test queue: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the financial interfaces whose complete flag is 0 and runs ProcessTransaction(True,
    ''' True) on each in list order. Only an error is logged here.
    ''' </summary>
    Private Sub ParseProcessFinancialInterfacesStep(ByVal sTokens() As String)
        Try
            Dim fis As New FinancialInterfaceList
            fis.DBFind(True, FinancialInterfaceList.DBFindEnum.ByCompleteFlag, 0)
            For Each fi As FinancialInterface In fis
                fi.ProcessTransaction(True, True)
            Next

        Catch ex As Exception
            LogSuccess(False, "Error processing financial interfaces: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Token 2 is converted implicitly from its text, such as "True" or "False", to a Boolean; text
    ''' that cannot convert throws and is logged as a failure.
    ''' </summary>
    Private Sub ParseSetFundCollectMedSavingsStep(ByVal sTokens() As String)
        Try
            Dim fe As FinancialEntity

            fe = FindEntity(sTokens(1), False)
            If fe IsNot Nothing Then
                Dim allow As Boolean = sTokens(2)
                fe.AllowMedSavingsBillCollect = allow
                fe.DBUpdate(Nothing)
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Token layout: 1 entity, 2 initial collect percent, 3 collect percent, 4 payroll collection
    ''' percent, 5 propagate flag. A blank token among 2 to 4 leaves that field unchanged, and token
    ''' 5 is read only when token 3 is not blank.
    ''' </summary>
    Private Sub ParseFundCollectPercentStep(ByVal sTokens() As String)
        Try
            Dim fe As FinancialEntity

            fe = FindEntity(sTokens(1), False)
            If fe IsNot Nothing Then
                If sTokens(3).Length > 0 Then
                    fe.CollectPercent = sTokens(3)

                    'Flag for propagating to any holds on fund
                    If sTokens(5) Then
                        Dim tl As New TransactionList
                        tl.DBFind(True, TransactionList.DBFindEnum.ActiveUnpaidBillsByPayToEntity, fe.EntityID)
                        For Each t As Transaction In tl
                            t.CollectPercent = fe.CollectPercent
                        Next
                        tl.DBUpdate()
                    End If
                End If

                If sTokens(2).Length > 0 Then
                    fe.CollectPercentInitial = sTokens(2)
                End If

                If sTokens(4).Length > 0 Then
                    fe.PayrollCollectionPercent = sTokens(4)
                End If

                ' The entity is saved once, after all the supplied fields have been applied.
                fe.DBUpdate(Nothing)

                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

	''' <summary>
	''' Token 2 is a threshold in currency units stored in cents, for example "25" becomes 2500. A
	''' blank token leaves the threshold unchanged and the step still passes.
	''' </summary>
	Private Sub ParseFundCollectionAmountThreshold(ByVal sTokens() As String)
		Try
			Dim fe As FinancialEntity

			fe = FindEntity(sTokens(1), False)
			If fe IsNot Nothing Then
				If sTokens(2).Length > 0 Then
					fe.CollectionThresholdAmount = sTokens(2) * 100
					fe.DBUpdate(Nothing)
				End If

				LogSuccess(True, "")
			End If
		Catch ex As Exception
			LogSuccess(False, ex.ToString)
		End Try
	End Sub

    ''' <summary>
    ''' Compares the balance that GetAccountBalance returns for the account in token 2 with the
    ''' expected amount in token 1. The expected value is scaled and converted with CLng, so "-3.25"
    ''' is compared as -325.
    ''' </summary>
    Private Sub ParseNLVGLBalanceStep(ByVal sTokens() As String)
        Try
            Dim accountNumber As String = sTokens(2)
            Dim nvltl As New PRITANIXTransactionList
            nvltl.DBFind(True, PRITANIXTransactionList.DBFindEnum.ByAccount, accountNumber)
            Dim balance As Integer = nvltl.GetAccountBalance(accountNumber)
            If CLng(sTokens(1) * 100) <> balance Then
                LogSuccess(False, "Balance is " & modMisc.MoneyFormat(balance) & " not " & modMisc.MoneyFormat(sTokens(1) * 100))
            Else
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Token layout: 1 transaction GUID reference, 2 expected amount, then pairs of debit and
    ''' credit account numbers from token 3 on. Each listed pair must appear exactly once among the
    ''' PRITANIXTransactions rows for that transaction, with a WriteAmount equal to token 2 in
    ''' cents. Rows that match no pair are ignored.
    ''' </summary>
    Private Sub ParsePRITANIXTransVerifyStep(ByVal sTokens() As String)
        Dim dr As SqlClient.SqlDataReader

        Try
            Dim debitAccounts As New ArrayList
            Dim creditAccounts As New ArrayList
            Dim founds As New ArrayList
            Dim passed As Boolean = True
            Dim msg As String

            'Find out if we are matching a single pair of accounts or verifying transactions
            'of each type are posted.
            Dim i As Integer = 3
            ' Reads the account tokens two at a time, so tokens 3 to 6 give the pairs (3,4) and
            ' (5,6). A debit token with nothing after it throws before the database is read.
            Do While (i <= sTokens.Length - 1)
                debitAccounts.Add(sTokens(i))
                If sTokens.Length < i + 2 Then
                    Throw New Exception("Debit Account " & sTokens(i) & " specified with no corresponding credit account")
                End If
                creditAccounts.Add(sTokens(i + 1))
                i = i + 2
            Loop

            'Find the transaction in question
            Dim tl As New TransactionList()
            tl.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))

            If tl.Count = 0 Then
                Throw New Exception("Could not find transaction with reference " & sTokens(1))
            End If

            ' The reader covers every row for the transaction and is closed in the Finally block
            ' even if a later check throws.
            dr = Globals.GlobalSettings.Database.GetReader("SELECT * FROM PRITANIXTransactions WHERE TransactionID = " & tl(0).TransactionID)
            Do While dr.Read
                ' Each row is compared with every listed pair. The pair index is recorded in
                ' founds, so a second row with the same pair throws. Amount mismatches are added
                ' to msg instead of stopping, so every wrong amount is reported together.
                For i = 0 To debitAccounts.Count - 1
                    If debitAccounts(i) = DBToString(dr.Item("DebitAccount")) Then
                        If creditAccounts.Item(i) = DBToString(dr.Item("CreditAccount")) Then
                            If founds.Contains(i) Then
                                Throw New Exception("Account pair appears multiple times: Debit: " & debitAccounts(i) & " Credit: " & creditAccounts(i))
                            Else
                                founds.Add(i)
                                If DBToLong(dr.Item("WriteAmount")) <> CLng(sTokens(2) * 100) Then
                                    msg = msg & "Amount " & MoneyFormat(DBToLong(dr.Item("WriteAmount"))) &
                                                " NOT " & MoneyFormat(sTokens(2) * 100) &
                                                " With Account Pairs Debit: " & dr.Item("DebitAccount") & " Credit: " & dr.Item("CreditAccount")
                                    passed = False
                                End If
                            End If
                        End If
                    End If
                Next
            Loop

            ' Pairs never seen are listed one per line after any amount errors, and their presence
            ' alone fails the step.
            If founds.Count < debitAccounts.Count Then
                msg &= "Account Pairs not found: " & vbCrLf
                For i = 0 To debitAccounts.Count - 1
                    If Not founds.Contains(i) Then
                        msg = msg & "Debit: " & debitAccounts(i) & " Credit: " & creditAccounts(i) & vbCrLf
                    End If
                Next
                passed = False
            End If

            If Not passed Then
                LogSuccess(False, msg)
            Else
                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        Finally
            If dr IsNot Nothing Then
                If Not dr.IsClosed Then dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates a waiver on the auto transaction named in token 1. The amount in token 2 is passed
    ''' in cents, tokens 4 and 5 are parsed as dates, and tokens 3 and 6 are passed through
    ''' unchanged.
    ''' </summary>
    Private Sub ParseAutoTransWaiverStep(ByVal sTokens() As String)
        Try
            Dim nut As AutoTransaction = FindAutoTransaction(sTokens(1))

            nut.CreateWaiver(Globals.GlobalSettings.Database, 0, sTokens(2) * 100, sTokens(3), CDate(sTokens(4)), CDate(sTokens(5)), sTokens(6))
        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Finds the transaction by the GUID reference in token 1 and runs ProcessAutoTransWaiver on
    ''' the first match. No match is logged as a failure.
    ''' </summary>
    Private Sub ParseProcessAUtoTransWaiverStep(ByVal sTokens() As String)
        Try
            Dim tl As New TransactionList
            tl.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))

            If tl.Count = 0 Then
                LogSuccess(False, "Could not find waiver with reference " & sTokens(1))
                Exit Sub
            End If
            tl(0).ProcessAutoTransWaiver(Globals.GlobalSettings.Database)
        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Deactivates the auto transaction named in token 1 by clearing IsActive and saving it.
    ''' </summary>
    Private Sub ParseAutoTransDisableStep(ByVal stokens() As String)
        Try
            Dim nut As AutoTransaction = FindAutoTransaction(stokens(1))

            nut.IsActive = False
            nut.DBUpdate(Nothing)
        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Token 2 is the extra payment in currency units, passed in cents; token 3 is passed through
    ''' as the third argument.
    ''' </summary>
    Private Sub ParseAutoTransExtraPaymentStep(ByVal sTokens() As String)
        Try
            Dim nut As AutoTransaction = FindAutoTransaction(sTokens(1))

            nut.MakeExtraPayment(Nothing, sTokens(2) * 100, sTokens(3))
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Token 2 is passed to RefundUnusedTime without the ×100 scaling that this file applies to
    ''' money amounts.
    ''' </summary>
    Private Sub ParseAutoTransRefundStep(ByVal sTokens() As String)
        Try
            Dim nut As AutoTransaction = FindAutoTransaction(sTokens(1))

            nut.RefundUnusedTime(Nothing, sTokens(2))
            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 is optional; when it is blank, fe stays Nothing and is passed that way to
    ''' MassCheckVoid.
    ''' </summary>
    Private Sub ParseMassCheckVoidStep(ByVal sTokens() As String)
        Try
            Dim fe As FinancialEntity = Nothing
            If sTokens(1).Length > 0 Then
                fe = FindEntity(sTokens(1), True)
            End If
            Dim tl As New TransactionList

            ' Each reference from token 3 onward is looked up into the same list, which is then
            ' voided as one batch.
            For i As Integer = 3 To sTokens.Length - 1
                tl.DBFind(False, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(i))
            Next

            ' Token 2 is passed through as the second argument, and the bank account comes from
            ' the current cash drawer.
            Transaction.MassCheckVoid(tl, sTokens(2), fe, Globals.GlobalSettings.CashDrawer.BankAccountID)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Token layout: 1 entity, 2 bank account number, 3 passed as the last argument, 4 amount, 5
    ''' transfer type, 6 and 7 dates, 8 passed through. A type value that matches neither case makes
    ''' no transfer but still logs a pass.
    ''' </summary>
    Private Sub ParseSavingsTransferStep(ByVal sTokens() As String)
        Try
            Dim fe As FinancialEntity

            fe = FindEntity(sTokens(1), False)
            If fe IsNot Nothing Then
                Dim ba As BankAccount = FindBankAccount(sTokens(2))
                If ba Is Nothing Then
                    LogSuccess(False, "Could not find bank account with number " & sTokens(2))
                    Exit Sub
                End If
                ' CType converts the string token through its numeric value, so token 5 must hold
                ' the enum's number, not its name.
                Dim transferType As SavingsTransferTypes = CType(sTokens(5), SavingsTransferTypes)

                Select Case transferType
                    Case SavingsTransferTypes.FromSavings
                        fe.TransferFromSavings(_Database, Nothing, sTokens(4) * 100, "Comment", CDate(sTokens(6)), CDate(sTokens(7)), sTokens(8), 0, 0, ba.BankAccountID, sTokens(3))
                    Case SavingsTransferTypes.ToSavings
                        fe.TransferToSavings(_Database, Nothing, sTokens(4) * 100, "Comment", True, CDate(sTokens(6)), CDate(sTokens(7)), sTokens(8), 0, 0, ba.BankAccountID, False, sTokens(3))
                End Select

                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Token 2 is converted implicitly to a Boolean before being saved on the entity.
    ''' </summary>
    Private Sub ParseSetSavingsStep(ByVal sTokens() As String)
        Try
            Dim fe As FinancialEntity

            fe = FindEntity(sTokens(1), False)
            If fe IsNot Nothing Then
                fe.SavingsEnabled = sTokens(2)
                fe.DBUpdate(Nothing)

                LogSuccess(True, "")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes only when the set of entities needing settlement on the bank account in token 1
    ''' equals the set of entities named in tokens 2 onward. Otherwise it reports the first listed
    ''' entity missing from the settlement, or else the first settlement entity that was not listed.
    ''' </summary>
    Private Sub ParseVerifySettlementEntitiesStep(ByVal sTokens() As String)
        Try
            'Validate parameters

            Dim ba As BankAccount = FindBankAccount(sTokens(1))
            If ba Is Nothing Then
                LogSuccess(False, "Could not find bank account with number ( " & sTokens(1))
                Exit Sub
            End If


            Dim currentToken As Integer = 2
            Dim fel As New FinancialEntityList
            Dim fel2 As New FinancialEntityList
            Dim foundMissingEntry = False
            Dim fe As FinancialEntity
            Dim entitiesHashTable As New ArrayList

            ' The settlement list is loaded before the tokens are resolved; a token that names no
            ' entity throws and is logged as a failure.
            fel.DBFind(True, FinancialEntityList.DBFindEnum.NeedsSettlement, ba.BankAccountID)

            Do While (currentToken < sTokens.Length)
                fe = FindEntity(sTokens(currentToken), False)
                If fe Is Nothing Then
                    Throw New Exception("Could not find entity with ID " & sTokens(currentToken))
                End If
                entitiesHashTable.Add(fe.EntityID)
                currentToken += 1
            Loop

            ' For the first missing ID, the entity is reloaded by ID so its display name can be
            ' shown in the failure message.
            For Each entry As Integer In entitiesHashTable
                If fel.Find(entry) Is Nothing Then
                    foundMissingEntry = True
                    fel2.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, entry)
                    If fel2.Count > 0 Then
                        fe = fel2(0)
                    End If
                    Exit For
                End If
            Next

            If foundMissingEntry Then
                If fe IsNot Nothing Then
                    LogSuccess(False, "The Entity " & fe.DisplayName & " was not in the settlement list")
                Else
                    LogSuccess(False, "Could not identify an entity on the settlement")
                End If
                Exit Sub
            End If

            ' A second pass in the other direction catches entities that need settlement but were
            ' not named in the script.
            For Each financialEntry As FinancialEntity In fel
                If Not entitiesHashTable.Contains(financialEntry.EntityID) Then
                    foundMissingEntry = True
                    LogSuccess(False, "The Entity " & financialEntry.DisplayName &
                               " was found in the settlement, but not specified in the list.")
                    Exit For
                End If
            Next

            If Not foundMissingEntry Then
                LogSuccess(True, "")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 is a key into _JobAssignments. Tokens 2 to 6 set unpaid days, hours, overtime hours,
    ''' bonus amount (scaled to cents) and bonus hours on the first assignment found for that ID in
    ''' the current facility.
    ''' </summary>
    Private Sub ParseJobUnpaidTimeFormat(ByVal sTokens() As String)
        Try
            Dim jal As New JobAssignmentsList
            If Not _JobAssignments.Contains(sTokens(1)) Then
                LogSuccess(False, "Could not find job with reference " & sTokens(1))
                Exit Sub
            End If

            jal.DBFind(True, JobAssignmentsList.DBFindEnum.ByID, _JobAssignments(sTokens(1)), Globals.GlobalSettings.CurrentFacility.FacilityID)
            Dim ja As JobAssignment = jal(0)

            ja.UnpaidHoursWorked = sTokens(3)
            ja.UnpaidOTHoursWorked = sTokens(4)
            ja.UnpaidDaysWorked = sTokens(2)
            ja.UnpaidBonusAmount = sTokens(5) * 100
            ja.UnpaidBonusHoursWorked = sTokens(6)

            ja.DBUpdate(Nothing)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records an item sale from the entity in token 1 to the entity in token 5. The amount in
    ''' token 2 is passed in cents, tokens 3 and 4 are parsed as dates, tokens 6 and 7 are passed
    ''' through, and the cash drawer's bank account is used.
    ''' </summary>
    Private Sub ParseResidentItemSaleStep(ByVal sTokens() As String)
        Try
            Dim fFrom As FinancialEntity = FindEntity(sTokens(1), False)
            If fFrom Is Nothing Then
                Exit Sub
            End If

            Dim fTo As FinancialEntity = FindEntity(sTokens(5), False)
            If fTo Is Nothing Then
                Exit Sub
            End If


            fFrom.MerchandiseSale(Nothing, sTokens(2) * 100, "Unit Test Item Sale", CDate(sTokens(3)), CDate(sTokens(4)), sTokens(6), fTo, Globals.GlobalSettings.CashDrawer.BankAccountID, sTokens(7))

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub
End Class
