' Imports a comma-separated deposit file into resident accounts, and also writes a password-zipped
' resident export and unpacks incoming zip files. BeforeImport loads the residents once, narrowed
' by the primary resident restriction when one is configured, and resolves the deposit fund.
' ProcessImportLine then takes one line at a time: it parses the line, matches a resident and
' applies the closed-account and no-money-receipts rules. It posts the deposit, with an optional
' fee split, inside a database transaction and stores an interface detail keyed on the file's
' transaction ID, so an ID already recorded is not posted again. Rejected lines collect in
' _FailedLines, and AfterImport writes them to a failure CSV.
Imports System.Data
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports Globals.GlobalSettings

Public Class MoneyGramV2DepositImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Holds every rejected line of one import, each already ending in CRLF; the failure file is
    ''' written only when this is non-empty.
    ''' </summary>
    Private _FailedLines As New System.Text.StringBuilder
    ''' <summary>
    ''' Created in BeforeImport and ExportResidentFile; ProcessImportLine relies on BeforeImport
    ''' having run first.
    ''' </summary>
    Private _RestrictionCheck As RestrictionCheck  ' Restriction check

    ''' <summary>
    ''' Stays empty unless the primary resident restriction option is nonzero, and while empty the
    ''' residents are loaded without restriction filtering.
    ''' </summary>
    Private _PrimaryRestrictionsList As New RestrictionList
    ''' <summary>
    ''' In-memory resident cache that every import line is matched against, so residents added after
    ''' BeforeImport are not seen during the run.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Fund that every deposit and fee is posted from; BeforeImport throws if it cannot be
    ''' resolved.
    ''' </summary>
    Private _MoneyGramV2Fund As FinancialEntity
    Private _InterfaceTransactionDetails As New InterfaceTransactionDetailList
    Private _InterfaceTransactionDetail As InterfaceTransactionDetail

    Private Enum FailReasonsEnum
        AccountClosed
        AccountNotFound
        NoMoneyReceiptsRestriction
    End Enum

    ''' <summary>
    ''' The member values 0 to 6 are used directly as column indexes into the split line, so
    ''' reordering members changes which column is read; for example DepositAmount is 5, the sixth
    ''' field.
    ''' </summary>
    Private Enum MoneyGramV2DepositFormat
        TransactionID
        TransactionType
        ResidentID
        BookingID
        DepositDate
        DepositAmount
        Comment
    End Enum

    Private Structure ImportLine
        Dim TransactionID As Long
        Dim TransactionType As Integer
        Dim ResidentID As String
        Dim BookingID As String
        Dim DepositDate As Date
        ''' <summary>
        ''' Held in cents, converted from the file's decimal amount during parsing.
        ''' </summary>
        Dim DepositAmount As Long
        Dim Comment As String
    End Structure

    Protected Overrides Function BeforeImport() As String
        _RestrictionCheck = New RestrictionCheck

        If GlobalSettings.UserOptions.PrimaryResidentRestriction("") <> 0 Then
            _PrimaryRestrictionsList.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction(""))
        End If

        If _PrimaryRestrictionsList.Count > 0 Then
            ' With a primary restriction, only residents matching it are loaded, combined with an
            ' AND.
            _Residents.DBFindByRestriction(False, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, _PrimaryRestrictionsList, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
        Else
            _Residents.DBFind(False, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Resident)
        End If

        _MoneyGramV2Fund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.MoneyGramV2FundID(""))

        If IsNothing(_MoneyGramV2Fund) Then
            Throw New Exception("MoneyGram V2 Deposit Fund not set.")
        End If
    End Function

    Protected Overrides Function AfterImport() As String
        ExportFailureFile()
    End Function

    ''' <summary>
    ''' Returns one of four outcomes: a closed, unmatched or restricted resident adds a failure
    ''' line; otherwise the deposit is posted. Any exception rolls back and is rethrown with the
    ''' line number.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Try
            Dim import = ParseDepositLine(Line, LineNumber)
            Dim TouchRestrictions As RestrictionList = New RestrictionList()
            Dim Entity As FinancialEntity

            'Find the entity by booking number if provided, otherwise by resident ID
            If Not String.IsNullOrEmpty(import.BookingID) Then
                ' A non-empty booking ID takes precedence, and a booking ID that matches nobody is
                ' not retried by resident ID.
                Entity = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, import.BookingID)
            Else
                Entity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, import.ResidentID)
            End If

            If Not IsNothing(Entity) Then

                If Not Entity.IsActive AndAlso Not GlobalSettings.UserOptions.MoneyGramV2AllowClosedAccounts("") Then
                    AddFailLine(Line, FailReasonsEnum.AccountClosed)
                    ' Exit Try jumps past End Try, so no transaction is opened for a rejected
                    ' line.
                    Exit Try
                End If

                Dim OKToInsertTouch = True

                'Find No Money Receipt Restrictions
                TouchRestrictions = _RestrictionCheck.RestrictionMatches(Entity, Entity.IsIndigent())

                ' Keeps only restrictions flagged NoMoneyReceipts, and one of those that is active
                ' today is enough to reject the line.
                TouchRestrictions.ActivateFilter("NoMoneyReceipts=1", "", DataViewRowState.CurrentRows)

                For Each rest In TouchRestrictions
                    If rest.IsActiveToday Then
                        AddFailLine(Line, FailReasonsEnum.NoMoneyReceiptsRestriction)
                        OKToInsertTouch = False
                        Exit For
                    End If
                Next

                If OKToInsertTouch Then
                    ' Opens or joins the transaction that the commit below, or the rollback in
                    ' Catch, ends.
                    GlobalSettings.Database.JoinTransaction()

                    Dim MainTransRef As Long
                    Dim FeeTransRef As Integer

                    Dim existingInterface As New InterfaceTransactionDetailList
                    ' A repeated transaction ID finds its earlier interface detail, so nothing is
                    ' posted but the transaction is still committed, and re-running a file only
                    ' posts new IDs.
                    existingInterface.DBFind(False, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransIDAndCode, import.TransactionID, InterfaceTransactionDetail.InterfaceCodes.MoneyGramV2)
                    If existingInterface.Count = 0 Then
                        Dim MainAmount As Long = import.DepositAmount

                        ' The fee applies only when both the fee fund ID and the fee amount
                        ' options are positive.
                        If GlobalSettings.UserOptions.MoneyGramV2FeeFundID("") > 0 AndAlso GlobalSettings.UserOptions.MoneyGramV2FeeAmount("") > 0 Then
                            Dim MainTrans As Transaction
                            Dim transList = New TransactionList
                            Dim FeeAmount As Integer = GlobalSettings.UserOptions.MoneyGramV2FeeAmount("")
                            Dim FeeEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.MoneyGramV2FeeFundID(""))

                            ' The fee is capped at the deposit. A deposit of 250 cents with a
                            ' 300-cent fee gives a fee of 250 and a net of 0; a 5000-cent deposit
                            ' gives a net of 4700.
                            If FeeAmount > MainAmount Then
                                FeeAmount = MainAmount
                            End If

                            Dim MainAmountAfterFee As Integer = MainAmount - FeeAmount

                            ' The resident receives the net amount; the returned reference is used
                            ' to reload the transaction so the fee can be linked to it.
                            MainTransRef = _MoneyGramV2Fund.BillInternal(Nothing, Entity, MainAmountAfterFee, import.Comment, Transaction.BillTypeEnum.MoneyGramV2, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                            transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, MainTransRef)

                            If transList.Count > 0 Then
                                MainTrans = transList.Item(0)
                                ' Posts the fee from the same deposit fund to the fee fund,
                                ' passing the main transaction as its parent.
                                FeeTransRef = CInt(_MoneyGramV2Fund.BillInternal(MainTrans, FeeEntity, FeeAmount, "MoneyGram Deposit Fee", Transaction.BillTypeEnum.MoneyGramV2DepositFee, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0))
                            Else
                                Throw New Exception("Missing MoneyGram Deposit transaction with TransactionID " & MainTransRef)
                            End If
                        Else
                            MainTransRef = _MoneyGramV2Fund.BillInternal(Nothing, Entity, MainAmount, import.Comment, Transaction.BillTypeEnum.MoneyGramV2, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                        End If

                        ' Links the file's transaction ID to the posted main transaction; this is
                        ' the record the duplicate lookup above finds on later runs.
                        _InterfaceTransactionDetail = _InterfaceTransactionDetails.NewInterfaceTransactionDetail
                        _InterfaceTransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.MoneyGramV2
                        _InterfaceTransactionDetail.InterfaceTransactionID = import.TransactionID
                        _InterfaceTransactionDetail.TransactionID = CInt(MainTransRef)
                        _InterfaceTransactionDetail.DBNew(Nothing)

                    End If
                    GlobalSettings.Database.CommitTransaction()
                End If
            Else
                AddFailLine(Line, FailReasonsEnum.AccountNotFound)
            End If
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            ' Wraps the error with the line number and rethrows, so a bad line propagates to the
            ' caller instead of becoming a failure line.
            Throw New Exception("Failed to process import line " & LineNumber & " in Money Gram Deposit Interface", ex)
        End Try
    End Function

    ''' <summary>
    ''' Splits on every comma with no quoting, so fields must not contain commas, and a line with
    ''' fewer than seven fields throws. For example, in a line whose fields are 123, 1, R1, an empty
    ''' booking ID, a date, 25.50 and Gift, the Comment is "TCN: 123 | Gift", the amount is 2550 and
    ''' the resident is looked up by R1.
    ''' </summary>
    Private Function ParseDepositLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim str = Line.Split(",")
        Dim rtn As ImportLine

        rtn.Comment = "TCN: " + str(MoneyGramV2DepositFormat.TransactionID) & " | " & str(MoneyGramV2DepositFormat.Comment)
        ' The string is multiplied through VB's implicit numeric conversion, and CLng rounds any
        ' fractional cents.
        rtn.DepositAmount = CLng(str(MoneyGramV2DepositFormat.DepositAmount) * 100)
        ' CDate parses with the current culture, so the file's date format must match it.
        rtn.DepositDate = CDate(str(MoneyGramV2DepositFormat.DepositDate))
        rtn.ResidentID = str(MoneyGramV2DepositFormat.ResidentID)
        rtn.BookingID = str(MoneyGramV2DepositFormat.BookingID)
        rtn.TransactionID = CLng(str(MoneyGramV2DepositFormat.TransactionID))
        rtn.TransactionType = CInt(str(MoneyGramV2DepositFormat.TransactionType))

        Return rtn
    End Function

    ''' <summary>
    ''' A second instance of this class is used only as a file writer; the name carries a timestamp
    ''' down to the second under the DepositFailures folder of the configured path.
    ''' </summary>
    Private Sub ExportFailureFile()
        Try
            If _FailedLines.Length > 0 Then
                Dim FailureExport As New MoneyGramV2DepositImport
                Dim ExportDir = New System.IO.DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.MoneyGramDepositV2Path(""), "DepositFailures"))
                If Not ExportDir.Exists Then ExportDir.Create()

                FailureExport.FileName = ExportDir.FullName & "\MoneyGramV2FailedDepositExport" & DateNow.ToString("MMddyyyyHHmmss") & ".csv"
                FailureExport.FileContents = _FailedLines.ToString

                FailureExport.ExportFile(Nothing)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs independently of the import and reloads residents by entity group. It writes one row
    ''' per active resident, or per any resident when closed accounts are allowed: wristband ID,
    ''' last name, first name, birthday as M/d/yyyy, and the last four characters of the social
    ''' security ID.
    ''' </summary>
    Public Sub ExportResidentFile()
        _RestrictionCheck = New RestrictionCheck

        If GlobalSettings.UserOptions.PrimaryResidentRestriction("") <> 0 Then
            _PrimaryRestrictionsList.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction(""))
        End If

        If _PrimaryRestrictionsList.Count > 0 Then
            _Residents.DBFindByRestriction(False, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, _PrimaryRestrictionsList, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
        Else
            _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If

        Dim lines As New System.Text.StringBuilder
        For Each resident In _Residents
            If resident.IsActive OrElse GlobalSettings.UserOptions.MoneyGramV2AllowClosedAccounts("") Then
                lines.Append(resident.ResidentWristbandID)
                lines.Append(",")
                ' Commas are removed from names so each row keeps exactly five columns.
                lines.Append(resident.LastName.Replace(",", ""))
                lines.Append(",")
                lines.Append(resident.FirstName.Replace(",", ""))
                lines.Append(",")
                lines.Append(resident.Birthday.ToString("M/d/yyyy"))
                lines.Append(",")
                ' Only IDs longer than four characters are trimmed to their last four, so
                ' "123456789" gives "6789", and shorter IDs leave the last column empty.
                If resident.SocialSecurityID.Length > 4 Then
                    lines.Append(resident.SocialSecurityID.Substring(resident.SocialSecurityID.Length - 4))
                End If
                lines.Append(vbCrLf)
            End If
        Next

        If lines.Length > 0 Then
            Dim exporter As New MoneyGramV2DepositImport
            Dim ExportDir = New System.IO.DirectoryInfo(Path.Combine(GlobalSettings.UserOptions.MoneyGramDepositV2Path(""), "ResidentExport"))

            If Not ExportDir.Exists Then ExportDir.Create()

            Dim filename As String = "Residents" & DateNow.ToString("yyyyMMddHHmmss") & ".csv"
            exporter.FileName = Path.Combine(ExportDir.FullName, filename)
            ' The trailing CRLF is trimmed so the file has no blank last line.
            exporter.FileContents = lines.ToString.TrimEnd(Chr(13), Chr(10))

            exporter.ExportFile(Nothing)

            'Zip the file
            Dim zipper As New FastZip
            Dim fi As New FileInfo(exporter.FileName)

            zipper.Password = GlobalSettings.UserOptions.MoneyGramV2ZipPassword("")
            zipper.UseZip64 = UseZip64.On

            EventLogEntry(Me.GetType(), "Zipping to file " & Path.Combine(fi.DirectoryName, Path.GetFileNameWithoutExtension(fi.Name)) & ".zip", EventLogType.Warning)
            ' Zips only the CSV just written, selected by its name without recursing into
            ' subfolders, into a zip beside it with the same base name, then deletes the unzipped
            ' CSV.
            zipper.CreateZip(Path.Combine(fi.DirectoryName, Path.GetFileNameWithoutExtension(fi.Name)) & ".zip", ExportDir.FullName, False, fi.Name)
            fi.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Extracts each zip into its own folder and deletes it. A zip that fails is logged and moved
    ''' to a Failures subfolder, and the loop continues with the next file.
    ''' </summary>
    Public Sub UnzipFiles(DirInfo As DirectoryInfo)
        Dim fis = DirInfo.GetFiles("*.zip")

        For Each fi In fis
            Try
                ExtractZipFile(File.ReadAllBytes(fi.FullName), GlobalSettings.UserOptions.MoneyGramV2ZipPassword(""), fi.DirectoryName)
                fi.Delete()
            Catch ex As Exception
                EventLogEntry(Me.GetType(), "Failed to unzip " & fi.FullName & ". Moving to failures folder", EventLogType.Error, ex)
                If Not Directory.Exists(Path.Combine(DirInfo.FullName, "Failures")) Then
                    Directory.CreateDirectory(Path.Combine(DirInfo.FullName, "Failures"))
                End If
                fi.MoveTo(Path.Combine(DirInfo.FullName, "Failures/" & fi.Name))
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Reads the whole archive from memory, sets the password only when one is given, skips
    ''' directory entries and copies each file in 4 KB chunks.
    ''' </summary>
    Public Sub ExtractZipFile(archiveFileIn() As Byte, password As String, outFolder As String)
        Dim zf As ZipFile = Nothing
        Try
            Dim msArchive = New MemoryStream(archiveFileIn)
            zf = New ZipFile(msArchive)

            If Not String.IsNullOrEmpty(password) Then
                zf.Password = password
            End If

            For Each zipEntry As ZipEntry In zf

                If Not zipEntry.IsFile Then
                    Continue For
                End If
                Dim entryFileName As String = zipEntry.Name

                Dim buffer As Byte() = New Byte(4095) {}
                ' 4K is optimum
                Dim zipStream As Stream = zf.GetInputStream(zipEntry)
                Dim fullZipToPath As String = Path.Combine(outFolder, entryFileName)
                ' Entries that resolve outside outFolder, such as "../x.txt", are skipped without
                ' error.
                If Not IsInsideFolder(outFolder, fullZipToPath) Then
                    Continue For
                End If
                Dim directoryName As String = Path.GetDirectoryName(fullZipToPath)

                If directoryName.Length > 0 Then
                    Directory.CreateDirectory(directoryName)
                End If
                ' Unzip file in buffered chunks. This is just as fast as unpacking to a buffer the full size
                ' of the file, but does not waste memory.
                ' The "Using" will close the stream even if an exception occurs.

                Using streamWriter = File.Create(fullZipToPath)
                    StreamUtils.Copy(zipStream, streamWriter, buffer)
                End Using
            Next
        Finally

            If Not zf Is Nothing Then
                ' Makes Close also dispose the MemoryStream built from the archive bytes.
                zf.IsStreamOwner = True
                ' Makes close also shut the underlying stream
                zf.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Resolves both paths to full paths and compares them case-insensitively. A separator is
    ''' appended to the base so that "C:\in" does not accept "C:\in2\f", and "C:\in\..\x" resolves
    ''' to "C:\x", which is rejected. An empty base means the current directory.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal baseFolder As String, ByVal targetPath As String) As Boolean
        Dim basePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
        If Not basePath.EndsWith(Path.DirectorySeparatorChar.ToString()) AndAlso Not basePath.EndsWith(Path.AltDirectorySeparatorChar.ToString()) Then
            basePath &= Path.DirectorySeparatorChar
        End If
        Dim fullTarget As String = Path.GetFullPath(targetPath)
        Return fullTarget.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub AddFailLine(ByVal Line As String, ByVal Reason As FailReasonsEnum)
        Dim Str As String

        'Determine reason
        Select Case Reason
            Case FailReasonsEnum.AccountClosed
                Str = "Account Closed"
            Case FailReasonsEnum.AccountNotFound
                Str = "Account Not Found"
            Case FailReasonsEnum.NoMoneyReceiptsRestriction
                Str = "No Money Receipts restriction"
        End Select

        ' Keeps the original line and appends ", " plus the reason, so "…,Gift" becomes "…,Gift,
        ' Account Closed".
        Line &= ", " & Str & vbCrLf

        _FailedLines.Append(Line)
    End Sub

End Class
