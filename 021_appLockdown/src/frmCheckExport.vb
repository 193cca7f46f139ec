' Lets the user pick a start and an end, each a date plus a time, checks that the range is in
' order, and exports the checks in that range in the format chosen in the settings.
' cmdExport_Click builds the range and confirms it with CheckDate. Two of the interface values use
' the check export. Every other interface branches on the positive-pay format option to one
' exporter class. Each case either fetches its own check list or hands the range to its exporter,
' then sets file names, exports and reports the result in a message box. IsLocal, taken from
' station and user options, decides whether work is done here or queued on the server, and ToClose
' decides whether the form closes afterwards.
Imports libLockdown

Public Class frmCheckExport
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.CopyIcon
    End Sub

    ''' <summary>
    ''' Closes the form without exporting; nothing in this handler stores or clears the entered
    ''' range.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the end time gets a default here. The end is later built with 59 seconds and 999 ms, so
    ''' 11:59 PM makes an end date on its own cover the whole of that day.
    ''' </summary>
    Private Sub frmBatchReceipts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmEnd.Text = "11:59 PM"
    End Sub

    ''' <summary>
    ''' One handler serves both time boxes. Setting Revert has the control drop an entry that fails
    ''' its mask, so CheckDate and cmdExport_Click do not read a half-typed time.
    ''' </summary>
    Private Sub UltraMaskedEdit1_MaskValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinMaskedEdit.MaskValidationErrorEventArgs) Handles tmStart.MaskValidationError, tmEnd.MaskValidationError
        e.Revert = True
    End Sub

    ''' <summary>
    ''' Returns True when the built start is not after the built end, so equal values also pass. For
    ''' example, a start and end on the same day both at 9:15 AM give 09:15:00.000 and 09:15:59.999;
    ''' the compare is negative and the result is True. An end date one day before the start gives a
    ''' positive compare and False. The range built here must stay in step with the one built in
    ''' cmdExport_Click.
    ''' </summary>
    Private Function CheckDate() As Boolean
        Dim StartDate As DateTime = dtStart.Value
        Dim StartTime As DateTime = tmStart.Value
        Dim EndDate As DateTime = dtEnd.Value
        Dim EndTime As DateTime = tmEnd.Value
        ' The date comes from the calendar and the time from the masked edit. The date part of the
        ' time control is ignored. The start gets 0 ms and the end 59 s and 999 ms, so a start and
        ' end in the same minute still count as a valid range.
        Dim NStart As New DateTime(StartDate.Year, StartDate.Month, StartDate.Day, StartTime.Hour, StartTime.Minute, StartTime.Second, 0)
        Dim NEnd As New DateTime(EndDate.Year, EndDate.Month, EndDate.Day, EndTime.Hour, EndTime.Minute, 59, 999)
        Return Date.Compare(NStart, NEnd) <= 0
    End Function

    ''' <summary>
    ''' Everything from the first find to the close sits inside one Try. Any exception from a find,
    ''' a file write or the report is shown as a message, and the close at the end of the Try is
    ''' skipped, so the form stays open.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim StartDate As DateTime = dtStart.Value
        Dim StartTime As DateTime = tmStart.Value
        Dim EndDate As DateTime = dtEnd.Value
        Dim EndTime As DateTime = tmEnd.Value
        Dim IsLocal As Boolean = True  'positive pay will not necessarily be exported locally with Lockdown on a server. For this one we are going to default to local and
        'if a department is set up to manually initiate then it should be on the local computer.
        Dim ToClose As Boolean = True  'positive pay close or leave open on completion of export
        ' This is built the same way as in CheckDate, so the range that is validated is the range
        ' that gets exported. For example, one day from 12:00 AM to 11:59 PM gives a start at
        ' 00:00 with 0 ms and an end at 23:59:59 with 999 ms.
        Dim NStart As New DateTime(StartDate.Year, StartDate.Month, StartDate.Day, StartTime.Hour, StartTime.Minute, StartTime.Second, 0)
        Dim NEnd As New DateTime(EndDate.Year, EndDate.Month, EndDate.Day, EndTime.Hour, EndTime.Minute, 59, 999)

        ' IsLocal comes from the settings here, not from the default above. It is true when the
        ' station allows shared folders or the user chose manual positive-pay export. When it is
        ' false, the Quaneren, FCB and generic exports are queued on the server instead of written
        ' here.
        IsLocal = Globals.GlobalSettings.StationConfig.AllowSharedFolders OrElse Globals.GlobalSettings.UserOptions.PositivePayManualExport


        ' When CheckDate fails, nothing is queried or written; the user sees the message in the
        ' Else branch and the form stays open.
        If CheckDate() Then
            Try
                ' This date-range find fills Transactions, and that list is what the local Quaneren
                ' export writes. Several positive-pay cases below run the find again on this same
                ' list with the outstanding-checks filter before giving it to their exporter.
                Transactions.DBFind(TransactionList.DBFindEnum.AllChecks, 0, 0, NStart, NEnd)

                ' Both Quaneren LANDAVEL interfaces take the check export. Every other interface uses the
                ' positive-pay format from the options.
                If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.LANDAVELLeg Or _
                    Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.LANDAVELLeg2013 Then
                    ' The local branch writes from the Transactions list that the date-range find
                    ' just filled. The server branch passes only NStart and NEnd to
                    ' CreatePendingExport, not that list.
                    If IsLocal Then
                        Dim LocalExport As New QuanerenCheckExport
                        LocalExport.Export(Transactions)
                        MsgBox("Checks exported to oasis_checks.txt in shared folder.")
                    Else
                        PEQuanerenCheckExport.CreatePendingExport(NStart, NEnd)
                        MsgBox("Checks exported to oasis_checks.txt on the lockdown server.")
                    End If
                Else
                    ' Each case below handles its own messages. A format value with no matching
                    ' Case shows nothing, and ToClose stays True, so the form still closes.
                    Select Case Globals.GlobalSettings.UserOptions.PositivePayFormat
                        Case TFFileIOBase.PositivePayFormats.None
                            MsgBox("No format specified in the options.")
                        ' This exporter gets no check list from the form, only the range, the
                        ' trust-fund account setting and a fixed file name in the site folder.
                        ' SharedDocumentFileName carries the same name under the literal
                        ' "[SiteFolder]" token. IsLocal picks which export method runs. This case
                        ' shows no message of its own.
                        Case TFFileIOBase.PositivePayFormats.FCB
                            Dim FCBex As New FCBPositivePay
                            FCBex.FileName = System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "PositivePay.txt")
                            FCBex.SharedDocumentFileName = System.IO.Path.Combine("[SiteFolder]", "PositivePay.txt")
                            FCBex.StartDate = NStart
                            FCBex.EndDate = NEnd
                            FCBex.Account = Globals.GlobalSettings.BankAccountTrustFund
                            If IsLocal Then
                                FCBex.ExportFile()
                            Else
                                FCBex.ExportFileIfAllowSharedFolders()
                            End If
                        ' This case and the next three re-run the find on the form's Transactions
                        ' list with the outstanding-checks filter, hand that list to the exporter
                        ' and call Export. None of them sets a file name or shows a message here,
                        ' so any path or feedback comes from the exporter itself.
                        Case TFFileIOBase.PositivePayFormats.PeoplesBank
                            Transactions.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            Dim PeoplesBankPositivePay As New PositivePayRiversideRegional
                            PeoplesBankPositivePay.Checks = Transactions
                            PeoplesBankPositivePay.Export()
                        Case TFFileIOBase.PositivePayFormats.MICASH
                            Transactions.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            Dim MICASHPositivePay As New PositivePayMICASH
                            MICASHPositivePay.Checks = Transactions
                            MICASHPositivePay.Export()
                        Case TFFileIOBase.PositivePayFormats.FirstCitizens
                            Transactions.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            Dim FCPositivePay As New PositivePayFirstCitizens
                            FCPositivePay.Checks = Transactions
                            FCPositivePay.Export()
                        Case TFFileIOBase.PositivePayFormats.SAND
                            Transactions.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            Dim sandPositivePay As New PositivePaySAND
                            sandPositivePay.Checks = Transactions
                            sandPositivePay.Export()
                        ' The range is passed through the _DateStart and _DateEnd members instead
                        ' of a check list. The counts, totals and check numbers are read back from
                        ' the exporter after Export returns.
                        Case TFFileIOBase.PositivePayFormats.PNC
                            Dim pncPositivePay As New PositivePayPNC
                            pncPositivePay._DateStart = NStart
                            pncPositivePay._DateEnd = NEnd
                            pncPositivePay.Export()
                            ' Both check numbers at zero are taken to mean the range was empty.
                            ' This test runs after Export, so the exporter has already run. Exit
                            ' Select skips the control report, and ToClose False keeps the form
                            ' open so the dates can be changed.
                            If pncPositivePay.LowestCheckNumber = 0 AndAlso pncPositivePay.HighestCheckNumber = 0 Then
                                MessageBox.Show("There are no checks to export in this date range.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ToClose = False
                                Exit Select
                            End If
                            ' The control report is filled entirely from what the exporter
                            ' reports: issue and void counts, their totals, the issue dates and
                            ' the lowest and highest check numbers.
                            Dim rptControl As New rptPNCPositivePayControlForm
                            rptControl.IssueCount = pncPositivePay.IssuedChecks
                            rptControl.IssuedChecksTotal = pncPositivePay.IssuedTotal
                            rptControl.IssueDates = pncPositivePay.IssueDates
                            rptControl.VoidCount = pncPositivePay.VoidedChecks
                            rptControl.VoidedChecksTotal = pncPositivePay.VoidedTotal
                            rptControl.BeginningCheckNumber = pncPositivePay.LowestCheckNumber
                            rptControl.EndingCheckNumber = pncPositivePay.HighestCheckNumber
                            ' The account on the report is the cash drawer's bank account, looked
                            ' up by ID. It is not taken from the exported checks.
                            rptControl.CheckBankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID)
                            ' The report is opened for viewing rather than printing, with the
                            ' empty string and 1 passed as the remaining arguments.
                            ShowReport(ViewPrintEnum.View, rptControl, "", 1)
                        ' This case ignores both the export folder option and IsLocal. It always
                        ' writes to the fixed folder on the C drive, creating that folder first
                        ' when it is missing, and always reports the local path. It fills a new
                        ' TransactionList, so the form's Transactions list keeps the date-range
                        ' result.
                        Case TFFileIOBase.PositivePayFormats.FNBID
                            Dim PPFNBID As New PositivePayFNBID
                            Dim PayPayChecks As New TransactionList
                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                            ' The name is "PPF_" followed by today's month, day and four-digit
                            ' year with no separators (eight digits), then ".txt". Every export
                            ' run on the same day gets the same name. Date.Now is the time of the
                            ' export, not the end of the range.
                            PPFNBID.FileName = IO.Path.Combine("C:\Lockdown\", "PPF_" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPFNBID.Checks = PayPayChecks
                            PPFNBID.Export()
                            MsgBox("Positive Pay Exported to " & PPFNBID.FileName, , "Positive Pay")
                        ' Most cases from here on follow one pattern: a fresh list filled with
                        ' outstanding checks in the range, the export folder option, and a
                        ' fallback to the fixed C drive folder when that option is empty.
                        Case TFFileIOBase.PositivePayFormats.WellsGarderio
                            Dim PPWF As New PositivePayWellsGarderio
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder
                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)

                            ' An empty folder option forces IsLocal to True because the file can
                            ' only land in the local fallback folder. This changes only which
                            ' message appears below, since Export is called the same way in both
                            ' cases.
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            PPWF.FileName = IO.Path.Combine(ExportFolder, "PositivePayWellsGarderio" & Date.Now.ToString("MMddyyyy") & ".txt")
                            ' SharedDocumentFileName uses the literal "[PositivePayExportFolder]"
                            ' token in place of a folder, with the same file name as FileName.
                            PPWF.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "PositivePayWellsGarderio" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPWF.Checks = PayPayChecks
                            PPWF.Export()
                            ' When IsLocal is False, FileName still holds a full path, but the
                            ' message names only the server.
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPWF.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' One case serves both format values. The variable is typed as
                        ' PositivePayUSBank and can hold a PositivePayUSBankCSV, so that class
                        ' derives from it, and the calls below work for either one.
                        Case TFFileIOBase.PositivePayFormats.USBank, TFFileIOBase.PositivePayFormats.USBankCSV
                            Dim PPFUSBSB As PositivePayUSBank
                            If Globals.GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.USBank Then
                                PPFUSBSB = New PositivePayUSBank
                            Else
                                PPFUSBSB = New PositivePayUSBankCSV
                            End If

                            Dim PayPayChecks As New TransactionList

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)

                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            ' Both format values get the same ".csv" name: "USBank" plus the
                            ' eight-digit date.
                            PPFUSBSB.FileName = IO.Path.Combine(ExportFolder, "USBank" & Date.Now.ToString("MMddyyyy") & ".csv")
                            PPFUSBSB.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "USBank" & Date.Now.ToString("MMddyyyy") & ".csv")

                            PPFUSBSB.Checks = PayPayChecks
                            PPFUSBSB.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPFUSBSB.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' The steps are the same as in the previous case; only the exporter class
                        ' and the file name prefix differ.
                        Case TFFileIOBase.PositivePayFormats.Uwharrie
                            Dim PPFUwha As New PositivePayUwharrieBank
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            PPFUwha.FileName = IO.Path.Combine(ExportFolder, "UwharrieBank" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPFUwha.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "UwharrieBank" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPFUwha.Checks = PayPayChecks
                            PPFUwha.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPFUwha.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' The steps are again the same as in the previous case; only the exporter
                        ' class and the ".txt" name prefix change.
                        Case TFFileIOBase.PositivePayFormats.ServisFirst
                            Dim PPFSFB As New PositivePayServisFirst
                            Dim PayPayChecks As New TransactionList

                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            PPFSFB.FileName = IO.Path.Combine(ExportFolder, "ServisFirst" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPFSFB.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "ServisFirst" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPFSFB.Checks = PayPayChecks
                            PPFSFB.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPFSFB.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' This case follows the same pattern, but its file name is built
                        ' differently.
                        Case TFFileIOBase.PositivePayFormats.BryantBank
                            Dim PPBB As New PositivePayBryantBank
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            ' The name takes only the month and day (four digits) between a fixed
                            ' prefix and "A.TXT", so the year is not part of it. Exports on the
                            ' same month and day of any year share the same name.
                            PPBB.FileName = IO.Path.Combine(ExportFolder, "BRY" & Date.Now.ToString("MMdd") & "A.TXT")
                            PPBB.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "BRY" & Date.Now.ToString("MMdd") & "A.TXT")
                            PPBB.Checks = PayPayChecks
                            PPBB.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPBB.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' The pattern is the same as in the cases above; the "&" in the prefix is
                        ' an allowed file-name character.
                        Case TFFileIOBase.PositivePayFormats.BBandT2
                            Dim PPBBT As New PositivePayBBandT2
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            PPBBT.FileName = IO.Path.Combine(ExportFolder, "BB&T" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPBBT.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "BB&T" & Date.Now.ToString("MMddyyyy") & ".txt")
                            PPBBT.Checks = PayPayChecks
                            PPBBT.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPBBT.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' The pattern is the same again, but the file gets a ".csv" extension.
                        Case TFFileIOBase.PositivePayFormats.FFC
                            Dim PPFFC As New PositivePayFFC
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            PPFFC.FileName = IO.Path.Combine(ExportFolder, "FFC" & Date.Now.ToString("MMddyyyy") & ".csv")
                            PPFFC.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "FFC" & Date.Now.ToString("MMddyyyy") & ".csv")
                            PPFFC.Checks = PayPayChecks
                            PPFFC.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPFFC.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' In this case and the next two, the order changes: the find, the account
                        ' lookup and the folder fallback all run before the empty-list check. An
                        ' empty range can therefore still create the fallback folder before the
                        ' message appears. The account comes from the bank account of the first
                        ' check only.
                        Case TFFileIOBase.PositivePayFormats.AssociatedBank
                            Dim PPFAB As New PositivePayAssociatedBank
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            Dim AccountNumber As String = ""
                            If PayPayChecks.Count > 0 Then AccountNumber = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, PayPayChecks(0).BankAccountID).AccountNumber.ToString
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            ' Count must be checked before the name is built. For an empty list
                            ' AccountNumber stays "", and Substring with a length of -1 would
                            ' throw.
                            If PayPayChecks.Count = 0 Then
                                MessageBox.Show("There are no checks to export in this date range.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ToClose = False
                                Exit Select
                            End If
                            ' Substring drops the last character of the account number: for
                            ' "1234567" the name part is "123456". The file name is a fixed
                            ' prefix, then that part, then ".txt".
                            PPFAB.FileName = IO.Path.Combine(ExportFolder, "6098 H" & AccountNumber.Substring(0, AccountNumber.Length - 1) & ".txt")
                            PPFAB.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "6098 H" & AccountNumber.Substring(0, AccountNumber.Length - 1) & ".txt")
                            PPFAB.Checks = PayPayChecks
                            PPFAB.Export()
                            If IsLocal Then
                                MsgBox("Positive Pay Exported to " & PPFAB.FileName, , "Positive Pay")
                            Else
                                MsgBox("Positive Pay Exported to server", , "Positive Pay")
                            End If
                        ' This case matches the previous one, except that the file name is only
                        ' the shortened account number plus ".txt" and the messages name the
                        ' format.
                        Case TFFileIOBase.PositivePayFormats.NationalExchange
                            Dim PPFNEB As New PositivePayNationalExchange
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.UnclearedChecksNoVoids, 0, 0, NStart, NEnd)
                            Dim AccountNumber As String = ""
                            If PayPayChecks.Count > 0 Then AccountNumber = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, PayPayChecks(0).BankAccountID).AccountNumber.ToString
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            If PayPayChecks.Count = 0 Then
                                MessageBox.Show("There are no checks to export in this date range.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ToClose = False
                                Exit Select
                            End If
                            PPFNEB.FileName = IO.Path.Combine(ExportFolder, AccountNumber.Substring(0, AccountNumber.Length - 1) & ".txt")
                            PPFNEB.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", AccountNumber.Substring(0, AccountNumber.Length - 1) & ".txt")
                            PPFNEB.Checks = PayPayChecks
                            PPFNEB.Export()
                            If IsLocal Then
                                MsgBox("National Exchange Positive Pay Exported to " & PPFNEB.FileName, , "Positive Pay")
                            Else
                                MsgBox("National Exchange Positive Pay Exported to Server", , "Positive Pay")
                            End If
                        Case TFFileIOBase.PositivePayFormats.Enterprise
                            Dim PPFEB As New PositivePayEnterprise
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            ' Enterprise and CB DaltaVik select outstanding checks that are
                            ' not signed, unlike the outstanding-checks find used by the other
                            ' banks. Both call Export(False).
                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.FindByOutstandingNotSigned, 0, 0, NStart, NEnd)
                            Dim AccountNumber As String = ""
                            If PayPayChecks.Count > 0 Then AccountNumber = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, PayPayChecks(0).BankAccountID).AccountNumber.ToString
                            If ExportFolder = "" Then
                                If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                ExportFolder = "C:\Lockdown"
                                IsLocal = True
                            End If
                            If PayPayChecks.Count = 0 Then
                                MessageBox.Show("There are no checks to export in this date range.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ToClose = False
                                Exit Select
                            End If
                            PPFEB.FileName = IO.Path.Combine(ExportFolder, AccountNumber.Substring(0, AccountNumber.Length - 1) & ".txt")
                            PPFEB.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", AccountNumber.Substring(0, AccountNumber.Length - 1) & ".txt")
                            PPFEB.Checks = PayPayChecks
                            ' Export is given False here and in the next case; every other
                            ' exporter call in this handler passes no argument.
                            PPFEB.Export(False)
                            If IsLocal Then
                                ' The box offers OK and Cancel, but the result is not read, so
                                ' either button goes straight on to the close.
                                MsgBox("Enterprise Bank Positive Pay Exported to " & PPFEB.FileName, MsgBoxStyle.OkCancel, "Positive Pay")
                            Else
                                MsgBox("Enterprise Bank Positive Pay Exported to Server", MsgBoxStyle.OkCancel, "Positive Pay")
                            End If
                        ' Unlike the three cases above, all the work here, including the folder
                        ' fallback, sits inside the Count > 0 test. An empty range creates no
                        ' folder and writes nothing. The file is named from the shortened account
                        ' number plus ".csv".
                        Case TFFileIOBase.PositivePayFormats.CBDaltaVik
                            Dim PPFCBBC As New PositivePayCBDaltaVik
                            Dim PayPayChecks As New TransactionList
                            Dim ExportFolder As String = Globals.GlobalSettings.UserOptions.PositivePayExportFolder

                            PayPayChecks.DBFind(True, TransactionList.DBFindEnum.FindByOutstandingNotSigned, 0, 0, NStart, NEnd)
                            Dim AccountNumber As String = ""
                            If PayPayChecks.Count > 0 Then
                                AccountNumber = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, PayPayChecks(0).BankAccountID).AccountNumber.ToString
                                If ExportFolder = "" Then
                                    If Not IO.Directory.Exists("C:\Lockdown") Then IO.Directory.CreateDirectory("C:\Lockdown")
                                    ExportFolder = "C:\Lockdown"
                                    IsLocal = True
                                End If
                                PPFCBBC.FileName = IO.Path.Combine(ExportFolder, AccountNumber.Substring(0, AccountNumber.Length - 1) & ".csv")
                                PPFCBBC.SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", AccountNumber.Substring(0, AccountNumber.Length - 1) & ".csv")
                                PPFCBBC.Checks = PayPayChecks
                                PPFCBBC.Export(False)
                                If IsLocal Then
                                    MsgBox("CBBC Bank Positive Pay Exported to " & PPFCBBC.FileName, MsgBoxStyle.OkCancel, "Positive Pay")
                                Else
                                    MsgBox("CBBC Bank Positive Pay Exported to Server", MsgBoxStyle.OkCancel, "Positive Pay")
                                End If
                            Else
                                ' With an empty range, the user gets the message and the form
                                ' stays open for new dates.
                                MessageBox.Show("There are no checks to export in this date range.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ToClose = False
                            End If
                        ' The local branch passes the range to the exporter's constructor and
                        ' reads Success and FileName back after Export. A failed export is
                        ' reported but does not clear ToClose. The server branch only queues a
                        ' pending export for the range, like the server path of the check export
                        ' above.
                        Case TFFileIOBase.PositivePayFormats.TFGeneric
                            If IsLocal Then
                                Dim X As New GenericPositivePay(NStart, NEnd)
                                X.Export()
                                If X.Success Then
                                    MsgBox("Generic Positive Pay Exported to " & X.FileName, MsgBoxStyle.OkCancel, "Positive Pay")
                                Else
                                    MsgBox("There was a problem exporting checks. Check the event view for information.", MsgBoxStyle.OkCancel, "Positive Pay")
                                End If
                            Else
                                PEGenericPositivePay.CreatePendingExport(NStart, NEnd)
                                MsgBox("Generic Positive Pay Exported to Server", MsgBoxStyle.OkCancel, "Positive Pay")
                            End If
                    End Select
                End If
                ' ToClose is cleared only when PNC, CB DaltaVik, Associated, National Exchange or
                ' Enterprise finds no checks in the range. Every other branch closes the form afterwards, including a failed generic
                ' export and the "No format specified" message.
                If ToClose Then Me.Close()
            Catch ex As Exception
                ' Only ex.Message is shown. ToClose is not consulted on this path, so the form
                ' stays open after any error.
                MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Else
            ' A failed CheckDate is the only way to reach this message. It also appears when the
            ' dates are equal but the end time is earlier than the start time.
            MessageBox.Show("The end date cannot be before the start date.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
