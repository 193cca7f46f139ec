' Runs single steps of a token-driven test script against the ledger, debit-card, user and
' fund-sweep logic. Each step method receives the split command line, with the command name at
' index 0 and its arguments from index 1 on. Most steps wrap their work in Try/Catch and report
' through LogSuccess, logging False with the exception message on any failure. Some steps also log
' True on success, while others log only failures and stay silent when they complete. Steps share
' state through Globals.GlobalSettings.UserOptions (export timestamps, sweep fund), the
' ServiceWrappers debit mocks, and the validationErrors text that ValidationEventHandler fills
' during ValidateXMLSchema. Dispose detaches the debit-time mock handlers and clears the
' last-check setting, so it belongs at the end of a test run.
Imports System.IO
Imports System.Security
Imports System.Security.Policy
Imports System.Xml
Imports System.Xml.Schema

Imports System.Web.Services.Protocols
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.FileIO
Imports System.Text.RegularExpressions
Imports libDebitCards.Transaction_Response

Imports log4net
Imports System.Reflection
Imports libLockdown.Bankruptcy

Partial Public Class UnitTest
    Implements IDisposable

#Region "Variables"
#End Region

#Region "Events"
    Public Event PrintTrialBalance As PrintTrialBalanceEventHandler
    Public Event TransactionStillActive As TransactionStillActiveEventHandler
    Public Event AccountPoolError As AccountPoolErrorEventHandler
    Public Event MiscError As MiscErrorEventHandler
#End Region

#Region "Methods"
    ''' <summary>
    ''' Exports debt transfers through SDCDebtFile and passes only if the written file's text is
    ''' identical to the expected file named by token 1. The export is allowed only when the last
    ''' export is not later than the last import, or when the last import still holds the 1/1/1900
    ''' value. For example, an export stamped on day 5 with the last import on day 4 throws and logs
    ''' failure.
    ''' </summary>
    Public Sub ParseSDCExport(ByVal stokens() As String)
        Try
            'This command should have 2 pieces (the path and file to export to)


            Dim debtFile As New SDCDebtFile()
            Dim DebtList As New TransactionList

            Dim exportFile As String = stokens(1)

            'Limit this to one export per day. Reporting is misleading otherwise
            'If LastTripExport is later than import, go ahead. Otherwise throw exception.

            If (Globals.GlobalSettings.UserOptions.LastTRIPExport _
                    <= Globals.GlobalSettings.UserOptions.LastTRIPImport) _
                     OrElse (Globals.GlobalSettings.UserOptions.LastTRIPImport = #1/1/1900#) Then

                'Set the debt file and export
                If Globals.GlobalSettings.UserOptions.LastTRIPExport > CDate("1/1/1900") Then
                    'exports all the entries, but only those that weren't exported at an earlier date
                    DebtList.DBFind(False, TransactionList.DBFindEnum.DebtTransferUpdates, 0, Globals.GlobalSettings.UserOptions.LastTRIPExport, DateNow)
                    ' LastTRIPExport moves to DateNow before the file is written, so a later
                    ' failure in the export or the comparison still leaves it advanced, and the
                    ' next export searches from this point.
                    Globals.GlobalSettings.UserOptions.LastTRIPExport = DateNow
                Else
                    'This is the first one we've sent. Export the last 7 days of transfers. After that we'll track each export.
                    DebtList.DBFind(False, TransactionList.DBFindEnum.DebtTransferUpdates, 0, DateNow.AddDays(-8), DateNow)
                    ' With no recorded export, the search window starts eight days before DateNow;
                    ' setting LastTRIPExport here starts the tracking used by later exports.
                    Globals.GlobalSettings.UserOptions.LastTRIPExport = DateNow
                End If

                'All transfers that haven't been accepted and the balance hasn't been credited
                DebtList.DBFind(False, TransactionList.DBFindEnum.DebtTransfersUnaccepted)

                ' Export writes to debtFile.FileName, which is read back below for the comparison;
                ' the list passed holds whatever the two DBFind calls left in DebtList.
                debtFile.Export(DebtList)

                'Do a comparision here.
                Dim expectedFile As String = FullFilePath(exportFile)
                Dim fileExpected As String = System.IO.File.ReadAllText(expectedFile)

                Dim fileExport As String = System.IO.File.ReadAllText(debtFile.FileName)

                ' String.Equals is an ordinal, case-sensitive comparison, so any whitespace or
                ' line-ending difference between the two files fails the step.
                If (fileExpected.Equals(fileExport)) Then
                    LogSuccess(True)
                Else
                    Dim errorMessage As String = String.Format("The two files {0} and {1} were not identical.", expectedFile, debtFile.FileName)
                    LogSuccess(False, errorMessage)
                End If
            Else
                ' Thrown inside the Try, so it ends up as a logged failure rather than escaping
                ' the step.
                Throw New Exception("You have not recieved an import since your last export")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Imports the file named by token 1 through SDCIO and compares the returned status text with
    ''' the full contents of the file named by token 2; the step passes only when the two match
    ''' exactly.
    ''' </summary>
    Public Sub ParseSDCImport(ByVal stokens() As String)
        Try
            'This command should have 2 pieces (the path and file to export to)

            'Get path from token
            Dim importFile As String = FullFilePath(stokens(1))
            Dim expectedFile As String = FullFilePath(stokens(2))

            'Parse the import string
            Dim sdcImportFile As New SDCIO()
            Dim importStatus As String = sdcImportFile.Import(importFile)

            'Do a comparision here.
            If (importStatus <> My.Computer.FileSystem.ReadAllText(expectedFile)) Then
                LogSuccess(False, "Error Response did not match expected response.")
            Else
                LogSuccess(True)
            End If


        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Voids bill payments belonging to one transaction group. Token 1 is the GUID reference, which
    ''' must match exactly one transaction. Token 2 is a comma-separated list of zero-based
    ''' positions in that transaction's bill-payment list. Only failures are logged; a completed
    ''' void run writes no success entry.
    ''' </summary>
    Public Sub ParseVoidBillPay(ByVal sTokens() As String)
        Try
            'This command is used to void a bill pay transactions in a transaction group, 
            'do clients exclude any access - because inmates don't bill pays. 

            'Find the transaction group
            Dim TransactionGroups As New TransactionList
            TransactionGroups.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))

            Dim mainTransaction As Transaction
            ' Zero matches and several matches both throw, so a GUID reference used twice in the
            ' test data fails the step instead of picking one of them.
            If TransactionGroups.Count = 1 Then
                mainTransaction = TransactionGroups.Item(0)
            ElseIf TransactionGroups.Count = 0 Then
                Throw New Exception("No transactions found with GUID reference " & sTokens(1))
            Else
                Throw New Exception("Multiple transactions found with GUID reference " & sTokens(1))
            End If

            'Find the bill pay records
            Dim billPayList As New TransactionList
            billPayList.GetBillPayments_NotPartialCredits(mainTransaction.TransactionID)

            'Loop through void indexes
            Dim voidIndexes() As String = sTokens(2).Split(",")
            Dim index As Integer = 0
            Dim transactionToVoid As Transaction

            For Each billPayVoidIndex As String In voidIndexes
                index = 0
                ' A token that is not a whole number leaves index at 0, because TryParse sets its
                ' result to 0 on failure; a token such as "x" therefore targets the first bill
                ' payment.
                Integer.TryParse(billPayVoidIndex, index)
                transactionToVoid = Nothing
                transactionToVoid = billPayList.Item(index)

                'Skip any previously voided items.
                If Not transactionToVoid.IsVoided Then
                    transactionToVoid.Void(Nothing, "Unit test - voiding bill payments", False, DateNow, DateNow, String.Empty, False, Nothing)
                End If
            Next
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the file at token 1, resolved through FullFilePath. FileInfo.Delete does nothing
    ''' when the file is absent, so a missing file still logs success. A directory path or a file in
    ''' use throws and logs failure.
    ''' </summary>
    Public Sub DeleteFile(ByVal sTokens() As String)
        Try
            Dim selectedFile As New FileInfo(FullFilePath(sTokens(1)))
            selectedFile.Delete()
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Imports users from the file named by token 1, with IsUnitTest set before Import runs. Import
    ''' returns accumulated error text, and any non-empty text fails the step with that text
    ''' appended.
    ''' </summary>
    Public Sub ParseUserImport(ByVal stokens() As String)
        Try
            Dim importFile As String = FullFilePath(stokens(1))

            Dim userIO As New TFUserIO
            userIO.IsUnitTest = True
            userIO.FileName = importFile
            Dim ErrorList As String = userIO.Import()

            If (ErrorList.Length > 0) Then
                LogSuccess(False, "Error Importing residents." & vbNewLine & ErrorList)
            Else
                LogSuccess(True)
            End If
        Catch ex As Exception
            LogSuccess(False, "UserImport exception:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the user named by token 1 against the expected first name, last name, IsActive and
    ''' IsGroupTemplate (tokens 2 to 5) and a pipe-separated list of group names (token 6). Each
    ''' scalar mismatch throws at once, but group differences are collected in both directions and
    ''' reported together.
    ''' </summary>
    Public Sub ParseUserVerify(ByVal sTokens() As String)
        Try
            Dim userName As String = sTokens(1)
            Dim firstName As String = sTokens(2)
            Dim lastName As String = sTokens(3)
            Dim isActive As String = sTokens(4)
            Dim isTemplate As String = sTokens(5)
            ' Splitting an empty token 6 gives one empty entry, which both comparison loops skip;
            ' an empty token therefore means the user must have no non-empty assigned group names.
            Dim groupsToVerify() As String = sTokens(6).Split("|")

            ' Set up a user list to find the user.
            Dim searchResults As New UserList
            searchResults.DBFind(UserList.DBFindEnum.ByUserName, userName)

            ' Zero matches or more than one match throws before any property is read, so user
            ' names must be unique in the test data.
            If searchResults.Count <> 1 Then
                Throw New Exception(String.Format("Error: Found {0} users for {1}", searchResults.Count.ToString(), userName))
            End If

            ' Set up the user to test with.
            Dim searchUser As User = searchResults.Item(0)

            ' Begin the comparison process.

            ' First the basic user properties.
            If searchUser.FirstName <> firstName Then
                Throw New Exception("FirstName does not Match")
            End If

            If searchUser.LastName <> lastName Then
                Throw New Exception("LastName does not Match")
            End If

            ' Boolean.ToString gives "True" or "False", and upper-casing both sides makes the
            ' token case-insensitive. As a result, "true", "TRUE" and "True" all match, while "1"
            ' or "yes" do not.
            If searchUser.IsActive.ToString().ToUpper() <> isActive.ToUpper() Then
                Throw New Exception("IsActive does not Match")
            End If

            If searchUser.IsGroupTemplate.ToString().ToUpper() <> isTemplate.ToUpper() Then
                Throw New Exception("IsGroupTemplate does not Match")
            End If

            ' Put the groups to verify in a list.
            Dim listedGroupsToVerify As New List(Of String)

            For Each sampleGroupName As String In groupsToVerify
                listedGroupsToVerify.Add(sampleGroupName)
            Next

            ' Put the user's assigned groups in a list.
            Dim assignedGroupNames As New List(Of String)

            For Each singleUserGroup As UserGroupAssignment In searchUser.UserGroupAssignments

                Dim groupTest As New UserList
                ' Each assignment's GroupID is looked up as a user ID, and that record's UserName
                ' is taken as the group name; groups are therefore matched by the user name of the
                ' group record.
                groupTest.DBFind(UserList.DBFindEnum.ByUserID, singleUserGroup.GroupID)

                assignedGroupNames.Add(groupTest.Item(0).UserName)

            Next

            ' Set up the error message to be returned.
            Dim errorMessage As String = String.Empty

            ' Compare the two lists.
            For Each listedGroup As String In listedGroupsToVerify

                ' If the group from the unit test isn't empty and isn't assigned...
                If Not String.IsNullOrEmpty(listedGroup) Then

                    ' List.Contains compares strings exactly, so "Staff" and "staff" count as
                    ' different groups.
                    If Not assignedGroupNames.Contains(listedGroup) Then
                        errorMessage = errorMessage & String.Format("Group {0} not assigned to user.{1}", listedGroup, vbNewLine)
                    End If
                End If

            Next

            ' For example, an expected list of "A|B" with assigned groups A and C gives two lines:
            ' "Group B not assigned to user." and "Group C assigned to user but not check list."
            For Each assignedGroup As String In assignedGroupNames

                ' If the assigned group isn't empty and isn't in the check list...
                If Not String.IsNullOrEmpty(assignedGroup) Then

                    If Not listedGroupsToVerify.Contains(assignedGroup) Then
                        errorMessage = errorMessage & String.Format("Group {0} assigned to user but not check list.{1}", assignedGroup, vbNewLine)
                    End If
                End If

            Next

            ' All group differences surface as one exception, one line per difference, whose
            ' message the Catch logs.
            If errorMessage.Length > 0 Then
                Throw New Exception(errorMessage)
            End If

            LogSuccess(True)

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Detaches this object's DebitTimePurchased handler from every registered debit-time mock, so
    ''' the mocks stop calling into a finished test. RemoveHandler on a mock that was never wired
    ''' does nothing. The last-check setting is then cleared.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        'Clear all events

        'Clear any debit time mock events
        For Each sampleMock As libLockdown.IDebitTimeMock In libLockdown.ServiceWrappers.DebitTimeMocks
            RemoveHandler sampleMock.DebitTimePurchased, AddressOf DebitTimePurchased
        Next

        Globals.GlobalSettings.UserOptions.UnitTestClearLastCheck()
    End Sub

    ''' <summary>
    ''' Serializes any object by its runtime type with XmlSerializer into a string. Writing through
    ''' a StringWriter makes the XML declaration report utf-16 encoding. A Nothing argument throws
    ''' at GetType.
    ''' </summary>
    Public Function ConvertObjectToXMLstring(ByVal objectToXMLString As Object) As String

        Dim returnString As String

        ' convert the purchase request object to a string representation
        Dim serializer As New System.Xml.Serialization.XmlSerializer(objectToXMLString.GetType)
        Dim writer As New StringWriter()
        serializer.Serialize(writer, objectToXMLString)

        returnString = writer.ToString()

        Return returnString
    End Function

    ''' <summary>
    ''' Validates an XML string against the schema file at schemaPath. It returns True when no
    ''' validation messages were collected; otherwise it throws with all messages joined, so a
    ''' completed validation never returns False. Malformed XML throws from LoadXml before
    ''' validation starts.
    ''' </summary>
    Public Function ValidateXMLSchema(ByVal XMLstring As String, ByVal schemaPath As String, Optional ByVal XMLNameSpace As String = "") As Boolean
        Dim returnValue As Boolean = False

        Dim xmlStringReader As XmlReader

        ' The schema reader is opened before the Try, so a missing schema file throws straight to
        ' the caller with nothing to close.
        xmlStringReader = XmlReader.Create(schemaPath)
        Try

        Dim xmlDoc As System.Xml.XmlDocument = New XmlDocument

        ' Load the Xml file into the DOM.
        xmlDoc.LoadXml(XMLstring)

        ' Add the schema to the XmlDocument object to be validated against.
        If XMLNameSpace <> "" Then
            xmlDoc.Schemas.Add(XMLNameSpace, xmlStringReader)
        Else
            xmlDoc.Schemas.Add("", xmlStringReader)
        End If

        ' Passing a handler makes Validate report problems through ValidationEventHandler instead
        ' of throwing on the first one, so every message ends up in validationErrors.
        xmlDoc.Validate(AddressOf ValidationEventHandler)

        ' Validate the Xml data against the schema.
        If validationErrors = String.Empty Then
            returnValue = True
        Else
            Throw New Exception(validationErrors)
        End If

        Finally
            ' Resetting the shared field in Finally keeps one call's messages out of the next
            ' call, including after the throw above.
            validationErrors = ""
            xmlStringReader.Close()
        End Try

        Return returnValue
    End Function

    ' Display any validation errors.
    Private Sub ValidationEventHandler(ByVal sender As Object, ByVal e As ValidationEventArgs)
        ' Each message is followed by CR/LF, so the thrown text lists one problem per line.
        validationErrors += e.Message + vbCrLf
    End Sub

    ''' <summary>
    ''' Compares the card holder name and balance from a tokenized account inquiry for the card in
    ''' token 1 with the expected values in token 2 and token 3. The balance is compared as text, so
    ''' the token must be formatted exactly as the inquiry formats it.
    ''' </summary>
    Private Sub DebitAccountInquiry(ByVal sTokens() As String)
        Try
            Dim expectedBalance As String = sTokens(3)
            Dim expectedHolderName As String = sTokens(2)
            Dim originalCardNumber As String = sTokens(1)
            Dim fullInquiryString As String
            Dim resultName As String
            Dim resultBalance As String


            'We'll use this checkAccountBalance call because it returns the name of the card holder. The GetCardBalance doesn't.
            fullInquiryString = DebitCardsTokenized.GetAccountInquiryResultString_Tokenized(originalCardNumber)

            ' The code treats the first piece as the name line and the second as the balance line,
            ' with the second piece starting with a line feed; this is why balancePrefix includes
            ' vbLf.
            Dim breakInquiry() As String = fullInquiryString.Split(vbNewLine)
            resultName = breakInquiry(0)
            resultBalance = breakInquiry(1)


            Dim namePrefix As String = "Card Holder: " 'We don't want this in our string
            Dim balancePrefix As String = vbLf & "Balance: $" 'We don't want this in our string
            ' Prefixes are removed by length, not by matching text: 13 characters for "Card
            ' Holder: " and 11 for the line feed plus "Balance: $". A line feed followed by
            ' "Balance: $25.00" becomes "25.00". Only the name is trimmed.
            resultName = resultName.Remove(0, namePrefix.Length)
            resultName = resultName.Trim
            resultBalance = resultBalance.Remove(0, balancePrefix.Length)

            If expectedHolderName = resultName Then
                If expectedBalance = resultBalance Then
                    LogSuccess(True)
                Else
                    LogSuccess(False, String.Format("Result balance '{0}' does not match expected result balance '{1}'", resultBalance, expectedBalance))
                End If
            Else
                LogSuccess(False, String.Format("Result name '{0}' does not match expected result name '{1}'", resultName, expectedHolderName))
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Releases a resident onto debit cards: token 1 is a comma-separated card list and token 2
    ''' identifies the resident entity. Every card is checked with CardCanBeLoaded first, so one
    ''' card that fails the check throws before anything is released. Only failures are logged.
    ''' </summary>
    Private Sub DebitRelease(ByVal sTokens() As String)
        Try
            'Get the entity and primary contact id

            Dim sCards() As String = sTokens(1).Split(",")

            Dim cardsToRelease As New List(Of String)

            For Each sCard In sCards
                Dim warning As String = ""

                If Not DebitCardsTokenized.CardCanBeLoaded(sCard, warning) Then
                    Throw New Exception(String.Format("The card {0} cannot be loaded because it has already been loaded.", sCard))
                Else
                    cardsToRelease.Add(sCard)
                End If
            Next

            Dim entity As FinancialEntity = FindEntity(sTokens(2), False)

            Dim contacts As New ContactList
            ' The resident must already have a Primary contact; the first one returned is used.
            contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, entity.EntityID, Contact.ContactType.Primary)

            Dim pc As Contact = Nothing
            If contacts.Count > 0 Then
                pc = contacts.Item(0)
            Else
                Throw New Exception(String.Format("Primary contact does not exist for resident {0}; cannot do debit release. Normally frmDebitReleaseInformationNeeded can create this, but that cannot be accessed in unit tests.", sTokens(2)))
            End If

            'Check whether information is available here
            If DebitCardsTokenized.InformationIsNeeded(entity, pc) Then
                ' The release runs only when InformationIsNeeded returns False for both the
                ' resident entity and its primary contact.
                Throw New Exception(String.Format("Primary contact or resident {0} is missing needed information for debit release.", sTokens(2)))
            Else

                Dim debitNSFFee As Boolean = False
                Dim debitAdminDisbursement As Boolean = True
                Dim checkNumber As Integer = 0


                ' Fixed options are passed: no NSF fee, debitAdminDisbursement True, check number
                ' 0, an empty string argument, and the DebitDisburse release type.
                DebitCardsTokenized.DoDebitRelease(cardsToRelease, entity, pc, checkNumber, debitNSFFee, debitAdminDisbursement, "", FinancialEntity.ResidentReleaseType.DebitDisburse)
            End If

        Catch ex As Exception

            LogSuccess(False, ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Disburses an amount to debit cards. Token 1 lists the cards, token 2 the entity, token 3 the
    ''' contact and token 4 the amount. Cards are screened with CardCanBeLoaded as in DebitRelease,
    ''' and only failures are logged.
    ''' </summary>
    Private Sub DebitDisburse(ByVal sTokens() As String)
        Try

            Dim sCards() As String = sTokens(1).Split(",")

            Dim cardsToRelease As New List(Of String)


            For Each sCard As String In sCards
                Dim warning As String = ""

                If Not DebitCardsTokenized.CardCanBeLoaded(sCard, warning) Then
                    Throw New Exception(String.Format("The card {0} cannot be loaded because it has already been loaded.", sCard))
                Else
                    cardsToRelease.Add(sCard)
                End If
            Next

            Dim entity As FinancialEntity = FindEntity(sTokens(2), False)
            Dim disburseContact As Contact = FindContact(sTokens(3))
            ' Removing the decimal point turns the amount into a whole number: "12.50" becomes
            ' 1250, while "12.5" becomes 125. The text must therefore carry exactly two decimals.
            Dim amount As Long = CLng(sTokens(4).Replace(".", ""))

            'Call disbursement, check to see if there is space on the card here

            Dim disburseWarning As String = ""
            Dim newExpectedTransactionList As New List(Of Long)
            ' disburseWarning and newExpectedTransactionList are passed in but not read
            ' afterwards, so the step fails only when DoDebitDisburse throws.
            DebitCardsTokenized.DoDebitDisburse(cardsToRelease, amount, entity, disburseContact, disburseWarning, newExpectedTransactionList)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    Private Sub ProcessRapidACH()
        Try
            DebitCardsTokenized.ProcessRapidACH()
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the contact found from token 1 as Primary and saves it. There is no Try here, so a
    ''' failed lookup or update propagates to the caller instead of being logged.
    ''' </summary>
    Private Sub SetPrimaryContact(ByVal sTokens() As String)
        Dim primaryContact As Contact = FindContact(sTokens(1))
        primaryContact.Type = Contact.ContactType.Primary
        primaryContact.DBUpdate(Nothing)
    End Sub

    ''' <summary>
    ''' Applies a fund-level setting by building a SETTING step and handing it to ParseSettingStep.
    ''' The step carries the setting name from token 2, the fund's EntityID and two True values,
    ''' which become the text "True" in the String array. Dim sStep(5) creates six slots, and
    ''' sStep(5) stays Nothing.
    ''' </summary>
    Private Sub SetFundSetting(ByVal sTokens() As String)
        Try
            Dim fund As FinancialEntity = FindEntity(sTokens(1), False)

            'PaymentsAndAdjustments only can be used for the fund balance
            'deposit. Otherwise it would deposit in the cash drawer.

            Dim sStep(5) As String
            sStep(0) = "SETTING"
            sStep(1) = sTokens(2)
            sStep(2) = fund.EntityID
            sStep(3) = True
            sStep(4) = True
            ParseSettingStep(sStep)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Points the debit service mock at a response file named by token 1. Path.Combine discards the
    ''' earlier parts when token 1 is rooted, so a full path is used as given. A relative path,
    ''' including ..\ segments, resolves under the Rapid folder of _TestFilesPath.
    ''' </summary>
    Private Sub SetMockDebitServiceResponse(ByVal sTokens() As String)

        Try
            If sTokens.Length <= 1 Then Throw New Exception("Unit Test Command is missing batch file path")
            Dim filePath As String = sTokens(1)

            'Support manual relative paths and full paths (if user includes ..\)
            Dim filePath_Absolute = Path.Combine(_TestFilesPath, "UnitTests\DebitRelease\Rapid", filePath)
            ' The mock is set only when the combined path exists; otherwise the failure message
            ' reports the full path that was tried.
            If File.Exists(filePath_Absolute) Then
                ServiceWrappers.SetDebitServiceMockResponse(filePath_Absolute)
            Else
                Throw New Exception(String.Format("File Not Found At {0}", filePath_Absolute))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    Private Sub ClearMockDebitService()
        Try
            ServiceWrappers.ClearDebitServiceMock()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one AutoACHSettlements pass; only failures are logged.
    ''' </summary>
    Private Sub ProcessAutoACHSettlements()
        Try
            Dim lAACH As New AutoACHSettlements
            lAACH.ProcessAutoACHSettlement()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the EntityID of the fund from token 1 as SweepEntityID in the shared user options,
    ''' where it stays for the following steps; an unresolved fund logs failure.
    ''' </summary>
    Private Sub SweepFund(ByVal sTokens() As String)
        Try
            Dim fund As FinancialEntity = FindEntity(sTokens(1), False)
            If fund IsNot Nothing Then
                Globals.GlobalSettings.UserOptions.SweepEntityID = fund.EntityID
            Else
                Throw New Exception("Could not find fund for sweep fund.")
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates or updates the fund group named by token 1. An existing group of that name supplies
    ''' its FundGroupID; otherwise 0 is passed. Tokens 2 and 3 must parse with Boolean.TryParse,
    ''' which accepts "True" or "false" in any letter case but not "1" or "yes".
    ''' </summary>
    Private Sub ParseCreateOrEditFundGroup(sTokens() As String)
        Try
            Dim fundGroupID As Integer = 0
            Dim fundGroupName As String = sTokens(1)

            Dim existingGroup As FundGroup = FundGroup.GetFundGroupByName(sTokens(1))

            If existingGroup IsNot Nothing Then
                fundGroupID = existingGroup.FundGroupID
            End If

            Dim isActive As Boolean
            If Not Boolean.TryParse(sTokens(2), isActive) Then Throw New Exception("IsActive value " & sTokens(2) & " cannot be converted to a boolean.")

            Dim preventSweep As Boolean
            If Not Boolean.TryParse(sTokens(3), preventSweep) Then Throw New Exception("PreventSweep value " & sTokens(3) & " cannot be converted to a boolean.")

            FundGroup.CreateOrEditFundGroup(fundGroupID, fundGroupName, isActive, preventSweep)

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Assigns the fund from token 1 to the group named in token 2. The literal "[Nothing]" sets
    ''' FundGroupID to 0 instead of looking up a group. An unknown group name throws before the fund
    ''' is changed.
    ''' </summary>
    Private Sub ParseSetGroupForFund(sTokens() As String)

        Try
            Dim fundID As String = sTokens(1)
            Dim groupName As String = sTokens(2)

            Dim fund As FinancialEntity = FindEntity(fundID, False)

            If fund IsNot Nothing Then
                Dim groupID As Integer = 0
                If (Not groupName = "[Nothing]") Then
                    Dim group As FundGroup = FundGroup.GetFundGroupByName(groupName)
                    If group IsNot Nothing Then
                        groupID = group.FundGroupID
                    Else
                        Throw New Exception("Could not find fund group named " & groupName)
                    End If
                End If

                fund.FundGroupID = groupID
                fund.DBUpdate(Nothing)
            Else
                Throw New Exception("Could not find fund with ID " & fundID)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds and saves a fund sweep from tokens: 1 is the save name, 2 the bank account, 3
    ''' IsCollections, 4 a group name or "[Nothing]", 5 a comma-separated fund list, and the
    ''' optional tokens 6 and 7 the start and end dates.
    ''' </summary>
    Private Sub ParseFundSweep(ByVal sTokens() As String)

        Try
            Dim fundSweep As New FundSweep
            Dim fundList As New FinancialEntityList
            Dim addFundID As Integer
            Dim fund As FinancialEntity
            Dim sweepStartDate As Date
            Dim sweepEndDate As Date

            Dim groupName As String = sTokens(4)

            Dim sweepGroup As FundGroup = Nothing

            If (Not groupName = "[Nothing]") Then
                sweepGroup = FundGroup.GetFundGroupByName(groupName)

                If sweepGroup Is Nothing Then Throw New Exception("Could not find fund group named " & groupName)
            End If

            Dim isCollections As Boolean

            If Not Boolean.TryParse(sTokens(3), isCollections) Then Throw New Exception("Could not convert IsCollections to a boolean: " & sTokens(3))

            fundSweep.IsCollections = isCollections

            Dim sweepBankAccount As BankAccount = FindBankAccount(sTokens(2))

            ' When the bank account token matches nothing, the sweep falls back to the cash
            ' drawer's bank account.
            If sweepBankAccount Is Nothing Then
                Dim bankList As New BankAccountList
                bankList.DBFind(BankAccountList.DBFindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID)
                sweepBankAccount = bankList.Item(0)

            End If

            fundSweep._BankAccount = sweepBankAccount

            sweepStartDate = DateNow()
            sweepEndDate = DateNow()

            ' Both dates default to DateNow, and Length > 6 means token 6 exists. With seven
            ' tokens, only the start date is parsed and the end date stays DateNow.
            If sTokens.Length > 6 Then

                'Use the given start date. If none given use now
                If Not Date.TryParse(sTokens(6), sweepStartDate) Then Throw New Exception("Start date " & sTokens(6) & " does not convert to a date")

                'Use the given end date. If none given use now
                If sTokens.Length > 7 Then
                    If Not Date.TryParse(sTokens(7), sweepEndDate) Then Throw New Exception("End date " & sTokens(7) & " does not convert to a date")
                End If

            End If

            ' The dates and the group are applied before the fund list, and Save runs last, after
            ' every fund has been included.
            fundSweep.SetStartDate(sweepStartDate)
            fundSweep.SetEndDate(sweepEndDate)

            fundSweep.GetGridFunds(sweepGroup)

            'Make the include fund list

            Dim sFunds() As String = sTokens(5).Split(",")

            For Each fundname As String In sFunds


                ' Each fund name is resolved with FindEntity and included by EntityID; a name that
                ' cannot be resolved stops the step before Save.
                fund = FindEntity(fundname, False)

                addFundID = fund.EntityID
                fundSweep.IncludeFund(addFundID, True)
            Next

            Dim saveName As String = sTokens(1)
            fundSweep.Save(saveName)

            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

#End Region
End Class
