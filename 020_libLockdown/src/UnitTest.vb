' Test-script step handlers that each take a whitespace-free token array (index 0 is never read;
' arguments start at index 1) and report a pass or fail through LogSuccess. They cover setting
' debit-time mock behaviour, file copy, delete and existence checks, running resident, billing,
' CorrecTek and MoneyGram imports, comparing entity, contact, sale-detail and posting fields, and
' queuing Collect Commissary mock responses. File-path tokens go through FullFilePath before use,
' except where noted. The two template-import steps first rewrite path attributes in the template
' XML, then parse and import the same file, so the XML must be editable before the import runs.
Imports System.IO
Imports libLockdown.VendingWeb
Imports libLockdown.MoneyGramIO
Imports libLockdown.GenericImport
Imports System.Xml
Imports libLockdown.CollectCommissaryWS
Imports System.Web.Services.Protocols
Imports System.Data.SqlClient
Imports clDatabase
Imports Newtonsoft
Imports Newtonsoft.Json
Imports libLockdown.Interfaces

Partial Public Class UnitTest


#Region "Member Variables"
    ''' <summary>
    ''' Root folder used by MakeModifiedDirectoryString as the prefix that rebuilt paths are placed
    ''' under.
    ''' </summary>
    Private _TestFilesPath As String

#End Region

#Region "Database Mocks"

#End Region 'Database Mocks

#Region "Web Service Mocks"


#End Region

#Region "File Import Verify"

    ''' <summary>
    ''' Sets the failure flag on every registered debit-time mock at once; CType accepts
    ''' "True"/"False" or a numeric string (0 is False). No LogSuccess call is made, so a bad token
    ''' throws out of this step rather than being logged.
    ''' </summary>
    Private Sub ParseDebitTimeFailStep(ByVal sTokens() As String)
        For Each debitTimeMock As IDebitTimeMock In ServiceWrappers.DebitTimeMocks
            debitTimeMock.FailPurchaseAndRefunds = CType(sTokens(1), Boolean)
        Next
    End Sub

    ''' <summary>
    ''' Maps the token text to a result enum and pushes it to every debit-time mock; matching is
    ''' exact and case-sensitive.
    ''' </summary>
    Private Sub ParseExpectedDebitTimeResult(ByVal sTokens() As String)
        Dim eDebitTimeResult As DebitTimeResultEnum
        ' An unrecognised token matches no Case, so the variable keeps the enum's default zero
        ' value and that is what the mocks receive.
        Select Case sTokens(1)
            Case "SUCCESS"
                eDebitTimeResult = DebitTimeResultEnum.Success
            Case "FAILED"
                eDebitTimeResult = DebitTimeResultEnum.Failed
            Case "DUPLICATE"
                eDebitTimeResult = DebitTimeResultEnum.Duplicate
            Case "OVERAGE"
                eDebitTimeResult = DebitTimeResultEnum.Overage
        End Select

        For Each debitTimeMock As IDebitTimeMock In ServiceWrappers.DebitTimeMocks
            debitTimeMock.ExpectedDebitTimeResult = eDebitTimeResult
        Next
    End Sub

    ''' <summary>
    ''' Passes only if the resolved path names an existing file; a directory with that name fails.
    ''' An index or path error is caught and logged as a failure.
    ''' </summary>
    Private Sub ParseFileVerifyStep(ByVal sTokens() As String)
        Try
            If File.Exists(FullFilePath(sTokens(1))) Then
                LogSuccess(True)
            Else
                LogSuccess(False, "File " & FullFilePath(sTokens(1)) & " does not exist")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are entity id, restriction name, expected DateAssigned and expected DateRemove. The
    ''' step requires exactly one active assignment for the pair, so zero or duplicates both fail
    ''' with the count in the message.
    ''' </summary>
    Private Sub ParseRestrictionAssignVerifyStep(ByVal sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1))
            If entity Is Nothing Then
                LogSuccess(False, "Could not find entity with id " & sTokens(1))
                Return
            End If
            Dim foundRestriction As Restriction = FindRestriction(sTokens(2))
            If foundRestriction Is Nothing Then
                LogSuccess(False, "Could not find restriction with name " & sTokens(2))
                Return
            End If
            Dim restrictions As New RestrictionAssignmentList
            restrictions.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, foundRestriction.RestrictionID, entity.EntityID)
            If restrictions.Count <> 1 Then
                LogSuccess(False, "Restriction assignments found: " & restrictions.Count)
                Return
            End If
            ' The implicit String-to-Date conversion uses the current culture; an unparsable token
            ' throws and is logged by the Catch.
            Dim sDateAssigned As Date = sTokens(3)
            Dim sDateRemove As Date = sTokens(4)
            ' DateRemove is checked before DateAssigned, so when both differ only the DateRemove
            ' mismatch is reported.
            If restrictions.Item(0).DateRemove <> sDateRemove Then
                LogSuccess(False, "DateRemove was " & restrictions.Item(0).DateRemove & " excpected " & sDateRemove)
                Return
            End If
            If restrictions.Item(0).DateAssigned <> sDateAssigned Then
                LogSuccess(False, "DateAssigned was " & restrictions.Item(0).DateAssigned & " excpected " & sDateAssigned)
                Return
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are source, destination, optional creation time and optional last-write time.
    ''' File.Copy is called without overwrite, so an existing destination throws and the step fails.
    ''' </summary>
    Private Sub ParseCopyFileStep(ByVal sTokens() As String)
        Try
            File.Copy(FullFilePath(sTokens(1)), FullFilePath(sTokens(2)))
            Dim fInfo As New FileInfo(FullFilePath(sTokens(2)))

            ' A blank creation-time token is skipped; the last-write token has no blank check, so
            ' when present it must convert to a date.
            If sTokens.Length > 3 AndAlso sTokens(3) <> "" Then
                File.SetCreationTime(FullFilePath(sTokens(2)), sTokens(3))
            End If
            If sTokens.Length > 4 Then
                File.SetLastWriteTime(FullFilePath(sTokens(2)), sTokens(4))
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Empties a folder but keeps the folder itself and any file or subfolder whose name begins
    ''' with ".". Subfolders are deleted recursively, and a missing folder is reported as a failure
    ''' rather than created.
    ''' </summary>
    Private Sub ParseDeleteFolderContentsStep(ByVal sTokens() As String)
        Try
            Dim dInfo As New DirectoryInfo(FullFilePath(sTokens(1)))
            If Not dInfo.Exists Then
                LogSuccess(False, "Folder does not exist")
                Return
            End If
            For Each fInfo As FileInfo In dInfo.GetFiles()
                If Not fInfo.Name.StartsWith(".") Then
                    fInfo.Delete()
                End If
            Next
            For Each dSubInfo As DirectoryInfo In dInfo.GetDirectories()
                If Not dSubInfo.Name.StartsWith(".") Then
                    dSubInfo.Delete(True)
                End If
            Next
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are the template file, then the archive, failure and source paths written into its
    ''' RecordSource before parsing. If the XML edit throws, that failure is logged there and the
    ''' import still runs, so one step can log twice.
    ''' </summary>
    Private Sub ParseGenericLANDAVELImport(ByVal sTokens() As String)
        Try
            ChangeGenericLANDAVELImportXML(FullFilePath(sTokens(1)), sTokens(2), sTokens(3), sTokens(4))
            Dim parser As New ResidentTemplateImporter
            ' FileMode.Open requires the file to exist; the inner Finally closes the stream
            ' whether Parse or Import throws or returns.
            Dim importFile As New FileStream(FullFilePath(sTokens(1)), FileMode.Open)
            Try
                Dim import As ResidentImport = parser.Parse(importFile, False)
                Dim errorString As String = import.Import()
                ' Import signals trouble by returning text, so a Nothing or empty string counts as
                ' success.
                If errorString IsNot Nothing AndAlso errorString.Length > 0 Then
                    LogSuccess(False, errorString)
                Else
                    LogSuccess(True)
                End If
            Finally
                importFile.Close()
            End Try
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the resident template import, with a fifth token for the UC response export
    ''' path in BillingOptions.
    ''' </summary>
    Private Sub ParseGenericBillImport(ByVal sTokens() As String)
        Try
            ChangeGenericBillImportXML(FullFilePath(sTokens(1)), sTokens(2), sTokens(3), sTokens(4), sTokens(5))
            Dim parser As New BillingTemplateImporter
            Dim importFile As New FileStream(FullFilePath(sTokens(1)), FileMode.Open)
            Try
                Dim import As BillingImport = parser.Parse(importFile)
                Dim errorString As String = import.Import()
                If errorString IsNot Nothing AndAlso errorString.Length > 0 Then
                    LogSuccess(False, errorString)
                Else
                    LogSuccess(True)
                End If
            Finally
                importFile.Close()
            End Try
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The file name is combined with the configured CorrecTek billing folder instead of going
    ''' through FullFilePath. Success is logged whenever Import returns without throwing.
    ''' </summary>
    Private Sub ParseCorrecTekBillImport(ByVal sTokens() As String)
        Try
            Dim billImporter As New CorrectTekBilling
            billImporter.FileName = IO.Path.Combine(GlobalSettings.UserOptions.CorrecTekBillingFolder, sTokens(1))
            billImporter.Import()
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are the deposit file, a success folder and a failure folder. After the import the
    ''' source file is copied into one of the two folders, which is created if missing.
    ''' </summary>
    Private Sub ParseMoneyGramImport(ByVal sTokens() As String)
        Try
            Dim depositIO As New MoneyGramDepositIO
            depositIO.FileName = FullFilePath(sTokens(1))
            ' Import returns an error string; non-empty means failure, and the file is copied to
            ' the failure folder with overwrite on.
            Dim importError As String = depositIO.Import(TFFileIOBase.FileLockParameters.Lock)
            If importError IsNot Nothing AndAlso importError.Length > 0 Then
                LogSuccess(False, importError)
                Dim fiSource As New System.IO.FileInfo(FullFilePath(sTokens(1)))
                If fiSource.Exists Then
                    If Not System.IO.Directory.Exists(FullFilePath(sTokens(3))) Then
                        System.IO.Directory.CreateDirectory(FullFilePath(sTokens(3)))
                    End If
                    fiSource.CopyTo(FullFilePath(sTokens(3)) & "\" & fiSource.Name, True)
                End If
            Else
                LogSuccess(True)
                Dim fiSource As New System.IO.FileInfo(FullFilePath(sTokens(1)))
                If fiSource.Exists Then
                    If Not System.IO.Directory.Exists(FullFilePath(sTokens(2))) Then
                        System.IO.Directory.CreateDirectory(FullFilePath(sTokens(2)))
                    End If
                    ' This copy has no overwrite, so if the success folder already holds a
                    ' same-named file it throws. The Catch then logs a failure and also copies the
                    ' file to the failure folder, after success was already logged.
                    fiSource.CopyTo(FullFilePath(sTokens(2)) & "\" & fiSource.Name)
                End If
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
            ' Any exception, including one from the import itself, sends the source file to the
            ' failure folder when it still exists.
            Dim fiSource As New System.IO.FileInfo(FullFilePath(sTokens(1)))
            If fiSource.Exists Then
                If Not System.IO.Directory.Exists(FullFilePath(sTokens(3))) Then
                    System.IO.Directory.CreateDirectory(FullFilePath(sTokens(3)))
                End If
                fiSource.CopyTo(FullFilePath(sTokens(3)) & "\" & fiSource.Name, True)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are a folder, a search pattern and an optional comparison file. Exactly one match is
    ''' required: two or more means the pattern is too loose, and none fails outright.
    ''' </summary>
    Private Sub ParseVerifyFile(ByVal sTokens() As String)
        Try
            Dim strFiles As String() = Directory.GetFiles(FullFilePath(sTokens(1)), sTokens(2))
            If strFiles.Length = 1 Then
                If sTokens.Length > 3 Then
                    ' The comparison file path is used as given, not passed through FullFilePath,
                    ' and the whole texts must be equal. The message is supplied even when the
                    ' result is True.
                    LogSuccess(File.ReadAllText(strFiles(0)).Equals(File.ReadAllText(sTokens(3))), "File contents did not match the provided file")
                Else
                    LogSuccess(True)
                End If
            ElseIf strFiles.Length > 1 Then
                LogSuccess(False, String.Format("Multiple Files Found in '{0}' matching pattern '{1}'" & vbCrLf & "FilePattern must be stricter to verify file", sTokens(1), sTokens(2)))
            ElseIf strFiles.Length < 1 Then
                LogSuccess(False, String.Format("No Files Found in '{0}' matching pattern '{1}'", sTokens(1), sTokens(2)))
            End If
        Catch ex As Exception
            ' Only ex.Message is logged here, unlike the other steps, which log the full exception
            ' text.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a path by keeping every segment after the first one named "testfiles" (any case)
    ''' and appending it to _TestFilesPath. The drive of currentDir is swapped in when it is not
    ''' "C:". For example, "D:\src\TestFiles\in\a.txt" with _TestFilesPath "C:\t\TestFiles" gives
    ''' "D:\t\TestFiles\in\a.txt".
    ''' </summary>
    Private Function MakeModifiedDirectoryString(ByVal currentDir As String) As String
        Dim tokens() As String = currentDir.Split(New Char() {"\"c})
        Dim modifiedDir As String = String.Empty
        Dim foundTestFiles As Boolean = False

        ' An empty input returns an empty string. Input with no "testfiles" segment returns just
        ' the drive-adjusted _TestFilesPath.
        If Not currentDir.Equals(String.Empty) Then
            modifiedDir = _TestFilesPath
            If tokens(0).Equals("C:") = False Then
                ' Replace swaps every "C:" occurrence in _TestFilesPath, not just the leading
                ' drive.
                modifiedDir = modifiedDir.Replace("C:", tokens(0))
            End If
            For Each token As String In tokens
                If foundTestFiles = False Then
                    If token.ToLower.Equals("testfiles") Then
                        foundTestFiles = True
                    End If
                Else
                    modifiedDir = modifiedDir & "\" & token
                End If
            Next
        End If
        Return modifiedDir
    End Function
    ''' <summary>
    ''' Loads the resident template, rewrites its RecordSource path attributes and saves it back in
    ''' place. A missing ResidentImport root makes the chained SelectSingleNode throw, which is
    ''' caught and logged.
    ''' </summary>
    Private Sub ChangeGenericLANDAVELImportXML(ByVal xmlFileName As String, ByVal archivePath As String, ByVal failuresPath As String, ByVal pathPath As String)

        Try
            Dim xmlDoc As New XmlDocument
            ' Keeping whitespace lets the saved file keep its original layout apart from the
            ' edited attribute values.
            xmlDoc.PreserveWhitespace = True
            xmlDoc.Load(xmlFileName)
            Dim nodeRecordSource As XmlNode = xmlDoc.SelectSingleNode("ResidentImport").SelectSingleNode("RecordSource")

            ChangeRecordSourcePaths(nodeRecordSource, archivePath, failuresPath, pathPath)

            'Save File
            xmlDoc.Save(xmlFileName)
        Catch ex As Exception
            LogSuccess(False, "XML file editing exception: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Like the resident version, but for a BillingImport root, and it also sets the
    ''' UCResponseExportPath attribute when that attribute exists.
    ''' </summary>
    Private Sub ChangeGenericBillImportXML(ByVal xmlFileName As String, ByVal archivePath As String, ByVal failuresPath As String, ByVal pathPath As String, ByVal UCResponseExportPath As String)

        Try
            Dim xmlDoc As New XmlDocument
            xmlDoc.PreserveWhitespace = True
            xmlDoc.Load(xmlFileName)
            Dim nodeRecordSource As XmlNode = xmlDoc.SelectSingleNode("BillingImport").SelectSingleNode("RecordSource")

            ChangeRecordSourcePaths(nodeRecordSource, archivePath, failuresPath, pathPath)

            'Change BillingImport->Options->BillingOptions->UCResponseExportPath attribute

            Dim UCResponseExportPathAttribute As String = "UCResponseExportPath"
            Dim nodeBillingOptions As XmlNode
            ' Only BillingOptions is null-checked; a missing Options element throws inside the
            ' chain and ends in the Catch, and the file is not saved.
            nodeBillingOptions = xmlDoc.SelectSingleNode("BillingImport").SelectSingleNode("Options").SelectSingleNode("BillingOptions")
            If Not nodeBillingOptions Is Nothing Then
                If Not nodeBillingOptions.Attributes(UCResponseExportPathAttribute) Is Nothing Then
                    ' An empty argument is written as an empty attribute value; any other value is
                    ' resolved through FullFilePath first.
                    If Not UCResponseExportPath.Equals(String.Empty) Then UCResponseExportPath = FullFilePath(UCResponseExportPath)
                    nodeBillingOptions.Attributes(UCResponseExportPathAttribute).Value = UCResponseExportPath
                End If
            End If


            'Save File
            xmlDoc.Save(xmlFileName)
        Catch ex As Exception
            LogSuccess(False, "XML file editing exception: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Each of ArchivePath, FailurePath and Path is replaced only when that attribute already
    ''' exists on the node, so attributes are never added. Empty arguments blank the attribute, and
    ''' non-empty ones become full paths.
    ''' </summary>
    Private Sub ChangeRecordSourcePaths(ByRef recordSource As XmlNode, ByVal archivePath As String, ByVal failuresPath As String, ByVal pathPath As String)
        Try
            Dim archivePathAttribute As String = "ArchivePath"
            Dim failurePathAttribute As String = "FailurePath"
            Dim pathPathAttribute As String = "Path"

            If Not recordSource Is Nothing Then
                If Not recordSource.Attributes(archivePathAttribute) Is Nothing Then
                    If Not archivePath.Equals(String.Empty) Then archivePath = FullFilePath(archivePath)
                    recordSource.Attributes("ArchivePath").Value = archivePath
                End If

                If Not recordSource.Attributes(failurePathAttribute) Is Nothing Then
                    If Not failuresPath.Equals(String.Empty) Then failuresPath = FullFilePath(failuresPath)
                    recordSource.Attributes("FailurePath").Value = failuresPath
                End If

                If Not recordSource.Attributes(pathPathAttribute) Is Nothing Then
                    If Not pathPath.Equals(String.Empty) Then pathPath = FullFilePath(pathPath)
                    recordSource.Attributes("Path").Value = pathPath
                End If

            End If

        Catch ex As Exception
            LogSuccess(False, "XML file editing exception: " & ex.ToString)
        End Try
    End Sub

#End Region 'File Import Verify

#Region "Entity Verify Steps"

    ''' <summary>
    ''' Reads the property named by token 2 through reflection and compares its ToString text with
    ''' token 3. GetProperty is case-sensitive, and a property value of Nothing throws on ToString,
    ''' which is caught and logged as a failure.
    ''' </summary>
    Private Sub ParseEntityFieldVerifyStep(ByVal sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1))
            If entity Is Nothing Then
                LogSuccess(False, "Could not find entity with id " & sTokens(1))
                Return
            End If
            Dim prop As Reflection.PropertyInfo = entity.GetType().GetProperty(sTokens(2))
            If prop Is Nothing Then
                LogSuccess(False, "Could not find Property with name " & sTokens(2) & " on type " & entity.GetType().ToString)
                Return
            End If
            Dim val As Object = prop.GetValue(entity, Nothing)
            If val.ToString <> sTokens(3) Then
                LogSuccess(False, "Property " & sTokens(2) & " was " & val.ToString & " expected " & sTokens(3))
                Return
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

#End Region 'Entity Verify Steps

#Region "Contact Verify Steps"

    ''' <summary>
    ''' Tokens are entity id, contact type, property name and expected text. Only the first contact
    ''' returned for the entity and type is checked.
    ''' </summary>
    Private Sub ParseContactFieldVerifyStep(ByVal sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1))
            If entity Is Nothing Then
                LogSuccess(False, "Could not find entity with id " & sTokens(1))
                Return
            End If
            Dim contacts As New ContactList
            contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, entity.EntityID, sTokens(2))
            If contacts.Count = 0 Then
                LogSuccess(False, "Couldn't find contact for entity " & entity.BookingID)
                Return
            End If
            Dim foundContact As Contact = contacts(0)
            Dim prop As Reflection.PropertyInfo = foundContact.GetType().GetProperty(sTokens(3))
            If prop Is Nothing Then
                LogSuccess(False, "Could not find Property with name " & sTokens(3) & " on type " & foundContact.GetType().ToString)
                Return
            End If
            Dim val As Object = prop.GetValue(foundContact, Nothing)
            If val.ToString <> sTokens(4) Then
                LogSuccess(False, "Property " & sTokens(3) & " was " & val.ToString & " expected " & sTokens(4))
                Return
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

#End Region 'Contact Verify Steps

#Region "Sale Details Verify Steps"

    ''' <summary>
    ''' Tokens are order reference, resident, item, subtotal, tax 1 to 4 and total. Stored amounts
    ''' are in hundredths, so an expected "1.25" is compared as 125.
    ''' </summary>
    Private Sub ParseInventoryDetailVerifyStep(ByVal sTokens() As String)
        Try
            Dim details As New InventoryDetailList()
            Dim trans As New TransactionList()
            trans.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))
            details.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaledetailsByResidentIDandInvoiceID, sTokens(1), sTokens(2), sTokens(3))
            If details.Count = 0 Then
                LogSuccess(False, "Could not find detail for resident " & sTokens(2) & " item " & sTokens(3) & " on Order " & sTokens(1))
                Return
            End If
            Dim detail As InventoryDetail = details(0)
            ' Checks run in the order tax 1 to 4, subtotal, then total, and the first mismatch
            ' ends the step. Failure messages divide the stored value by 100 back to currency
            ' units.
            If detail.ResidentTaxAmount <> CDec(sTokens(5)) * 100 Then
                LogSuccess(False, "Tax1 " & detail.ResidentTaxAmount / 100 & " not " & sTokens(5))
                Return
            End If
            If detail.ResidentTaxAmount2 <> CDec(sTokens(6)) * 100 Then
                LogSuccess(False, "Tax2 " & detail.ResidentTaxAmount2 / 100 & " not " & sTokens(6))
                Return
            End If
            If detail.ResidentTaxAmount3 <> CDec(sTokens(7)) * 100 Then
                LogSuccess(False, "Tax3 " & detail.ResidentTaxAmount3 / 100 & " not " & sTokens(7))
                Return
            End If
            If detail.ResidentTaxAmount4 <> CDec(sTokens(8)) * 100 Then
                LogSuccess(False, "Tax4 " & detail.ResidentTaxAmount4 / 100 & " not " & sTokens(8))
                Return
            End If
            If detail.ResidentSubTotalAmount <> CDec(sTokens(4)) * 100 Then
                LogSuccess(False, "Subtotal " & detail.ResidentSubTotalAmount / 100 & " not " & sTokens(4))
                Return
            End If
            If detail.ResidentTotalAmount <> CDec(sTokens(9)) * 100 Then
                LogSuccess(False, "Total " & detail.ResidentTotalAmount / 100 & " not " & sTokens(9))
                Return
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

#End Region 'Sale Details Verify Steps

#Region "JSON Mock Responses"

    ''' <summary>
    ''' This step takes an Object array, so CInt converts each token from Object. The numeric tokens
    ''' are cast straight to the Codes and Statuses enums, and a service that is not the mock throws
    ''' InvalidCastException, which is logged.
    ''' </summary>
    Private Sub ParseSetGetBatchStatusResponse(ByVal sTokens() As Object)
        Try
            CType(ServiceWrappers.GetCollectCommissaryService, CollectCommissaryServiceMock).PushGetBatchStatus(CType(CInt(sTokens(1)), Codes), CType(CInt(sTokens(2)), Statuses))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Failed to set batch status response: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 is a numeric Codes value and token 2 a numeric Statuses value, both cast without
    ''' range checks.
    ''' </summary>
    Private Sub ParseSetTriggerHoldsResponse(ByVal sTokens() As String)
        Try
            CType(ServiceWrappers.GetCollectCommissaryService, CollectCommissaryServiceMock).PushTriggerHoldsResponse(CType(CInt(sTokens(1)), Codes), CType(CInt(sTokens(2)), Statuses))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Failed to set trigger holds response: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only a Codes value is supplied for the settle response.
    ''' </summary>
    Private Sub ParseSetSettleHoldsResponseStep(ByVal sTokens() As String)
        Try
            CType(ServiceWrappers.GetCollectCommissaryService, CollectCommissaryServiceMock).PushSettleResponse(CType(CInt(sTokens(1)), Codes))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Failed to set settle holds response: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only a Codes value is supplied for the hold-balance response.
    ''' </summary>
    Private Sub ParseSetGetHoldBalancesResponse(ByVal sTokens() As String)
        Try
            CType(ServiceWrappers.GetCollectCommissaryService, CollectCommissaryServiceMock).PushHoldBalanceResponse(CType(CInt(sTokens(1)), Codes))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Failed to set get hold balance response: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are entity id, two integer amounts and an optional message. A missing fourth argument
    ''' leaves the message empty.
    ''' </summary>
    Private Sub ParseAddHoldBalanceMockStep(ByVal sTokens() As String)
        Try
            Dim entity As FinancialEntity = FindEntity(sTokens(1))
            If entity Is Nothing Then
                LogSuccess(False, "Could not find entity with ID " & sTokens(1))
                Return
            End If
            Dim sMessage As String = String.Empty
            If sTokens.Length > 4 Then
                sMessage = sTokens(4)
            End If
            CType(ServiceWrappers.GetCollectCommissaryService, CollectCommissaryServiceMock).AddHoldBalance(entity, CInt(sTokens(2)), CInt(sTokens(3)), sMessage)
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Failed to add hold balance: " & ex.ToString)
        End Try
    End Sub


#End Region 'JSON Mock Responses

#Region "Posting Steps"

    ''' <summary>
    ''' Looks up the posting by GUID (token 1 must be a valid Guid string or the constructor throws)
    ''' and advances the first match with the date in token 2 and the raw tokens 3 and 4.
    ''' </summary>
    Private Sub ParseAdvancePostingStep(ByVal sTokens() As String)
        Try
            'find posting
            Dim postings As New PostingList
            postings.DBFind(True, PostingList.DBFindEnum.ByGuid, New Guid(sTokens(1)))
            If postings.Count = 0 Then
                LogSuccess(False, "Could not find posting with ID " & sTokens(1))
                Return
            End If
            Dim currentPosting As Posting
            currentPosting = postings.Item(0)
            currentPosting.AdvancePosting(GlobalSettings.Database, CDate(sTokens(2)), sTokens(3), sTokens(4))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Error advancing posting: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are posting GUID, date, facility name and an optional flag. The facility must exist,
    ''' or FacilityID on Nothing throws into the Catch.
    ''' </summary>
    Private Sub ParseCreateCollectPostingStep(ByVal sTokens() As String)
        Try
            Dim newPosting As Posting
            Dim postingFacility As Facility
            Dim postLis As PostingList = Nothing
            postingFacility = FindFacility(sTokens(3))
            ' No list is passed to NewPosting, and the returned object is cast to Posting.
            newPosting = CType(Posting.NewPosting(postLis, New Guid(sTokens(1)), postingFacility.FacilityID, CDate(sTokens(2)), Posting.Types.Collect), Posting)
            If sTokens.Length > 4 Then
                If CBool(sTokens(4)) Then 'go through to InBatch
                    ' The status is moved to ReadyForLocalPost and saved only when the flag is
                    ' true and the AutoPostOnlyItemsWithinSkipWeb option is on; otherwise the
                    ' posting keeps whatever status NewPosting gave it.
                    If GlobalSettings.UserOptions.AutoPostOnlyItemsWithinSkipWeb Then
                        If newPosting IsNot Nothing Then
                            newPosting.Status = Posting.Statuses.ReadyForLocalPost
                            newPosting.DBUpdate(Nothing)
                        End If
                    End If
                End If
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Error creating new posting: " & ex.ToString)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are GUID, numeric status, start date, complete date and facility name. Checks run in
    ''' the order facility, status, start date, complete date, and each stops at the first mismatch.
    ''' </summary>
    Private Sub ParseVerifyPostingStep(ByVal sTokens() As String)
        Try
            Dim postings As New PostingList
            postings.DBFind(True, PostingList.DBFindEnum.ByGuid, New Guid(sTokens(1)))
            If postings.Count = 0 Then
                LogSuccess(False, "Posting with Guid " & sTokens(1) & " not found")
                Return
            End If
            Dim postingFacility As Facility = FindFacility(sTokens(5))
            If postings.Item(0).FacilityID <> postingFacility.FacilityID Then
                LogSuccess(False, "FacilityID was " & postingFacility.Name & " expected " & sTokens(5))
                Return
            End If
            If postings.Item(0).Status <> CByte(sTokens(2)) Then
                LogSuccess(False, "Status was " & postings.Item(0).Status & " expected " & sTokens(2))
                Return
            End If
            ' Dates are compared exactly, so the expected token must match the stored value down
            ' to its full precision.
            If postings.Item(0).DateStarted <> CDate(sTokens(3)) Then
                LogSuccess(False, "Start Date was " & postings.Item(0).DateStarted.ToString("MM/dd/yyyy hh:mm:ss") & " expected " & CDate(sTokens(3)).ToString("MM/dd/yyyy hh:mm:ss"))
                Return
            End If
            If postings.Item(0).DateComplete <> CDate(sTokens(4)) Then
                LogSuccess(False, "Complete Date was " & postings.Item(0).DateComplete.ToString("MM/dd/yyyy hh:mm:ss") & " expected " & CDate(sTokens(4)).ToString("MM/dd/yyyy hh:mm:ss"))
                Return
            End If
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, "Could not verify Posting: " & ex.ToString)
            Return
        End Try
    End Sub

#End Region 'Posting Steps

End Class
