' Lists debt-transfer combo transactions in a grid and lets the user open a new transfer, fix one,
' print letters and receipts, and run debt exports from an explorer-bar task list. Start must be
' called before use: it fills the Transactions list, binds the grid and shows or hides tasks from
' the global user options and the current user's rights. Every explorer-bar task runs through one
' ItemClick handler keyed on the item key, and most act only on the first selected grid row's
' TransactionID. The export tasks share the LastTRIPExport and LastTRIPImport options, which gate
' the TRIP and SDC exports and set their date windows. Child fix and transfer screens raise events
' that reload and rebind the grid.
Imports libLockdown

Public Class ucResidentDebtCollectionList
    ''' <summary>
    ''' Held WithEvents so that its TransactionFixed event reloads the grid after a fix.
    ''' </summary>
    Private WithEvents _FixScreen As ucFixTransaction
    ''' <summary>
    ''' Held WithEvents so that its TransferComplete event reloads the grid once a new transfer is
    ''' saved.
    ''' </summary>
    Private WithEvents _DebtTransferScreen As ucResidentDebtCollection
    Private _DebtCollectionAgency As FinancialEntity

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Loads and binds the grid first, then sets task visibility; each visibility check reads the
    ''' live global options, so calling it again reapplies them.
    ''' </summary>
    Public Sub Start()
        LoadTransactionGrid()
        BindTransactionGrid()

        If Globals.GlobalSettings.UserOptions.DebtTransferExportEnabled() Then
            UltraExplorerBar1.Groups("Common Tasks").Items("Export").Visible = True
        Else
            UltraExplorerBar1.Groups("Common Tasks").Items("Export").Visible = False
        End If

        If Globals.GlobalSettings.UserOptions.TripOrSDCEnabled Then
            ' AndAlso binds tighter than OrElse, so this reads as (shared folders allowed and the
            ' TRIP letter file exists on disk) or (shared folders not allowed and the shared
            ' document store holds the TRIP debt letter). Reprint Letters is only ever switched on
            ' here; otherwise it keeps whatever visibility it already had.
            If Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso IO.File.Exists(Globals.GlobalSettings.UserOptions.TRIPDebtLetter) OrElse
                Not Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso _
                    libLockdown.SharedDocument.Exists(libLockdown.SharedDocument.DebtLetterFileNames.TRIPDebtLetter, libLockdown.SharedDocument.FileTypes.DebtLetter, Globals.GlobalSettings.UserOptions.TRIPDebtLetterPriority()) Then
                UltraExplorerBar1.Groups("Common Tasks").Items("Reprint Letters").Visible = True
            End If
        End If

        UltraExplorerBar1.Groups("Common Tasks").Items("ReExport").Visible = Globals.GlobalSettings.UserOptions.TripOrSDCEnabled
        UltraExplorerBar1.Groups("Common Tasks").Items("PPS Export").Visible = Globals.GlobalSettings.UserOptions.TripOrSDCEnabled
        If Globals.GlobalSettings.UserOptions.DebtExportFormat = 4 Then
            UltraExplorerBar1.Groups("Common Tasks").Items("PPS Export").Text = "SDC PPS Export"
        End If

        ' Reset Last Export is hidden unless TRIP/SDC is enabled and the user has the manager
        ' flag; in the allowed case it is left at its existing visibility.
        If Globals.GlobalSettings.UserOptions.TripOrSDCEnabled = False OrElse Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) = False Then
            UltraExplorerBar1.Groups("Common Tasks").Items("Reset Last Export").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the Transactions list with the debt-transfer combo transactions that the grid shows.
    ''' </summary>
    Private Sub LoadTransactionGrid()
        Transactions.DBFind(True, TransactionList.DBFindEnum.ComboTransactionsByComboType, Transaction.ComboTypeEnum.DebtTransferCombo)
    End Sub

    Private Sub BindTransactionGrid()
        ' BeginUpdate and EndUpdate bracket the rebind so the grid repaints once, not once per
        ' row.
        gridTransactions.BeginUpdate()
        gridTransactions.DataSource = Transactions
        gridTransactions.DataBind()
        gridTransactions.EndUpdate()
        gridTransactions.Refresh()
    End Sub

    Private Sub gridTransactions_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTransactions.InitializeRow
        ' Voided transfers are drawn in red; other rows keep the default colour.
        If e.Row.Cells("IsVoided").Value = True Then
            e.Row.CellAppearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' Keeping the returned screen wires its TransferComplete event to the reload handler
        ' below.
        _DebtTransferScreen = CType(Me.ParentForm, Form1).DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentDebtCollection, True)
    End Sub

    Private Sub cmdFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFix.Click
        ' Both a missing selection collection and an empty one count as no selection.
        If gridTransactions.Selected.Rows Is Nothing OrElse gridTransactions.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a transfer first", "Lockdown", MessageBoxButtons.OK)
        Else
            ' Looks up the transaction in the loaded list by the row's TransactionID.
            Dim trans As Transaction = Transactions.Find(CLng(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value))
            ' A voided transfer counts as already fixed, so no second fix screen is opened for it.
            If trans.IsVoided Then
                MessageBox.Show("This Transfer has already been fixed.", "Lockdown", MessageBoxButtons.OK)
            Else
                ' The fix screen is kept so its TransactionFixed event refreshes this grid.
                _FixScreen = CType(Me.ParentForm, Form1).ShowFixTransactionScreen(trans)
            End If
        End If
    End Sub

#Region " Export "

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Select Case e.Item.Key
            Case "ViewTransfer"
                ' The view, print and receipt tasks all act only on the first selected row.
                If gridTransactions.Selected.Rows.Count > 0 Then
                    PrintReceipt(ViewPrintEnum.View, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value, False)
                Else
                    MessageBox.Show("Select a transfer to view.", "Lockdown", MessageBoxButtons.OK)
                End If
            Case "PrintTransfer"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    PrintReceipt(ViewPrintEnum.Print, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value, False)
                Else
                    MessageBox.Show("Select a transfer to print.", "Lockdown", MessageBoxButtons.OK)
                End If
            Case "PrintReceipts"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    PrintDebtTransferComboReceipts(ViewPrintEnum.Print, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    MessageBox.Show("Select a transfer to print resident receipts.", "Lockdown", MessageBoxButtons.OK)
                End If
            Case "ViewReceipts"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    PrintDebtTransferComboReceipts(ViewPrintEnum.View, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                Else
                    MessageBox.Show("Select a transfer to view resident receipts.", "Lockdown", MessageBoxButtons.OK)
                End If
            Case "PrintDebtLetters"
                ' Letters need a selected row and the debt letter header, found by the same
                ' shared-folder rule as in Start; if either is missing the user gets the message
                ' in the Else branch.
                If gridTransactions.Selected.Rows.Count > 0 AndAlso _
                        (Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso IO.File.Exists(Globals.GlobalSettings.UserOptions.DebtLetterHeader) OrElse
                         Not Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso _
                            libLockdown.SharedDocument.Exists(libLockdown.SharedDocument.DebtLetterFileNames.DebtLetterHeader, libLockdown.SharedDocument.FileTypes.DebtLetter, Globals.GlobalSettings.UserOptions.DebtLetterHeaderPriority())) Then
                    Dim efl As New FinancialEntityList
                    Dim tlTemp As New TransactionList
                    Dim totalWrite As Long
                    Dim trnTemp As Transaction
                    ' Loads the selected transfer by ID, then loads every primary entity named in
                    ' it, so that one letter is produced per entity.
                    tlTemp.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                    efl.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tlTemp.BuildPrimaryEntityIDList)
                    For Each en As FinancialEntity In efl
                        ' The total is reset for each entity so amounts never carry from one
                        ' entity's letter into the next.
                        totalWrite = 0
                        ' The filter leaves only this entity's transactions; for example,
                        ' WriteAmount values of 150 and 75 give totalWrite = 225.
                        tlTemp.ActivateFilter("PrimaryEntityID = " & en.EntityID)
                        For Each trnTemp In tlTemp
                            totalWrite += trnTemp.WriteAmount
                        Next
                        ' This task passes the entity itself and Nothing for the entity list.
                        RunTRIPDebtLetter(ViewPrintEnum.Print, totalWrite, en, Nothing)
                        If Globals.GlobalSettings.UserOptions.TripDebtBreakdownReport Then
                            ' The attachment receives tlTemp while it is still filtered to the
                            ' current entity, so it breaks down only that entity's transactions.
                            RunTRIPDebtLetterAttachment(ViewPrintEnum.Print, tlTemp, en, Nothing)
                        End If
                    Next
                Else
                    MessageBox.Show("Select a transfer to view resident receipts.", "Lockdown", MessageBoxButtons.OK)
                End If
            Case "Reprint Letters"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    Dim tfsTemp As TransactionList
                    Dim tempAgency As FinancialEntityList
                    Dim tempIndividual As FinancialEntityList
                    tfsTemp = New TransactionList
                    tempAgency = New FinancialEntityList
                    tempIndividual = New FinancialEntityList
                    tfsTemp.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                    ' Both lists are loaded from the same primary-entity IDs; tempAgency drives
                    ' the loop and tempIndividual is filtered down to the current entity on each
                    ' pass.
                    tempAgency.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tfsTemp.BuildPrimaryEntityIDList)
                    tempIndividual.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tfsTemp.BuildPrimaryEntityIDList)
                    For Each en As FinancialEntity In tempAgency
                        Dim totalWrite As Long = 0
                        ' After this filter tempIndividual holds only the entity of the current
                        ' pass, and that one-entity list is what the letter routines receive.
                        tempIndividual.ActivateFilter("EntityID = " & en.EntityID)
                        tfsTemp.ActivateFilter("PrimaryEntityID = " & en.EntityID)
                        For Each tra As Transaction In tfsTemp
                            totalWrite += tra.WriteAmount
                        Next
                        ' A letter is printed only if the filter left a matching entity; the
                        ' letter gets Nothing for the single entity and the filtered list instead.
                        If tempIndividual.Count > 0 Then
                            RunTRIPDebtLetter(ViewPrintEnum.Print, totalWrite, Nothing, tempIndividual)
                            If Globals.GlobalSettings.UserOptions.TripDebtBreakdownReport Then
                                RunTRIPDebtLetterAttachment(ViewPrintEnum.Print, tfsTemp, Nothing, tempIndividual)
                            End If
                        End If
                    Next
                End If
            Case "ReExport"
                Dim dr As DialogResult
                ' Asks for confirmation first, because a re-export rewinds the stored last-export
                ' date.
                dr = MessageBox.Show("This should only be ran if the first import failed to generate a file or the file wasn't uploaded.  Do you wish to continue?", "Warning", MessageBoxButtons.YesNo)
                If dr = DialogResult.Yes Then
                    Dim daRegHistory As New clDatabase.RegistryHistoryDataAccess(Globals.GlobalSettings.Database)
                    Dim historyList As List(Of clDatabase.RegistryHistory)
                    Dim holdLastExportDate As Date
                    ' Reads up to two history entries for the LastTRIPExport registry key; at
                    ' least two are needed to rewind.
                    historyList = daRegHistory.GetHistoryForKeyLimitValues("LastTRIPExport", 2)

                    If historyList.Count > 1 Then
                        ' Puts the OldValue of the first returned entry back into LastTRIPExport
                        ' so the date window below starts from that earlier export time. This
                        ' write happens before the selected-row check, so it stays in effect even
                        ' when no transfer is selected and nothing is exported.
                        holdLastExportDate = CDate(historyList.Item(0).OldValue)
                        Globals.GlobalSettings.UserOptions.LastTRIPExport() = holdLastExportDate
                        If gridTransactions.Selected.Rows.Count > 0 Then
                            Try
                                Dim tfs As New TransactionList
                                tfs.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                                Select Case Globals.GlobalSettings.UserOptions.DebtExportFormat
                                    Case DebtExportFormat.TRIP
                                        ' Exporting is allowed only when the last export is not
                                        ' later than the last import, or when no import has been
                                        ' recorded (DefaultDate). Otherwise the thrown exception
                                        ' is caught below and shown as an export error.
                                        If Globals.GlobalSettings.UserOptions.LastTRIPExport <= Globals.GlobalSettings.UserOptions.LastTRIPImport OrElse Globals.GlobalSettings.UserOptions.LastTRIPImport = DefaultDate Then
                                            ' With a recorded export date the window runs from it
                                            ' to now; without one it falls back to the last 8
                                            ' days, so on the 10th of a month it starts on the
                                            ' 2nd.
                                            If Globals.GlobalSettings.UserOptions.LastTRIPExport > DefaultDate Then
                                                tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, Globals.GlobalSettings.UserOptions.LastTRIPExport, Date.Now)
                                                ' LastTRIPExport is stamped with now before Export
                                                ' runs. Because that stamp is then later than the
                                                ' last import, the next export is blocked until an
                                                ' import happens, and the stamp stays even if Export
                                                ' throws.
                                                Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                            Else
                                                tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, DateTime.Now.AddDays(-8), Date.Now)
                                                Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                            End If
                                            tfs.DBFind(False, TransactionList.DBFindEnum.ExportedDebtFirst, 0, 0, 0)
                                            Dim tripExporter As New TRIPXMLDebtIO
                                            ' The TRIP exporter writes the transactions gathered
                                            ' in tfs.
                                            tripExporter.Export(tfs)
                                        Else
                                            Throw New Exception("Debt could not be exported: You have not imported since your last export.")
                                        End If
                                    Case DebtExportFormat.SDC
                                        Dim sdcExporter As New SDCDebtFile
                                        If Globals.GlobalSettings.UserOptions.LastTRIPExport <= Globals.GlobalSettings.UserOptions.LastTRIPImport OrElse Globals.GlobalSettings.UserOptions.LastTRIPImport = DefaultDate Then
                                            If Globals.GlobalSettings.UserOptions.LastTRIPExport > DefaultDate Then
                                                ' The SDC branch passes three zeros before the dates
                                                ' where the TRIP branch passes one, and otherwise
                                                ' repeats the same gate, window and stamp.
                                                tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, 0, 0, Globals.GlobalSettings.UserOptions.LastTRIPExport, Date.Now)
                                                Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                            Else
                                                tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, 0, 0, DateTime.Now.AddDays(-8), Date.Now)
                                                Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                            End If
                                            tfs.DBFind(False, TransactionList.DBFindEnum.ExportedDebtFirst, 0, 0, 0)
                                            sdcExporter.Export(tfs)
                                            ' The SDC exporter's collected errors are handed to a
                                            ' report after each export.
                                            RunSDCErrorsReport(sdcExporter.ExportErrors)
                                        Else
                                            Throw New Exception("Debt could not be exported: You have not imported since your last export.")
                                        End If
                                End Select
                                ' Reached only when no exception was thrown, including formats
                                ' that match no Case here.
                                MessageBox.Show("Export Complete", "Lockdown")
                            Catch ex As Exception
                                MessageBox.Show("There was a problem exporting the file: " & Environment.NewLine & ex.Message, "Export Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End Try
                        Else
                            MessageBox.Show("Select a transfer to export.", "Lockdown", MessageBoxButtons.OK)
                        End If
                    Else
                        MessageBox.Show("There is no history of a previous export.")
                    End If
                End If
            Case "Export"
                If gridTransactions.Selected.Rows.Count > 0 Then
                    Try
                        Dim tfs As New TransactionList
                        ' tfs starts with the selected transfer; the TRIP and SDC branches then
                        ' add the dated debts to it, while PPS and HES export just this load.
                        tfs.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)
                        Select Case Globals.GlobalSettings.UserOptions.DebtExportFormat
                            Case DebtExportFormat.PPS
                                Dim ppExporter As New ProfessionalPlacementExport
                                ' PPS and HES both write to the same fixed name, Collection.csv,
                                ' in the configured debt export folder.
                                ppExporter.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.DebtExportFolder, "Collection.csv")
                                ppExporter.Export(tfs)
                            Case DebtExportFormat.HES
                                Dim hesExporter As New HESDebtExport
                                hesExporter.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.DebtExportFolder, "Collection.csv")
                                hesExporter.Export(tfs)
                            Case DebtExportFormat.TRIP
                                ' Same gate, window and timestamp rules as the TRIP re-export:
                                ' blocked if an export already followed the last import.
                                If Globals.GlobalSettings.UserOptions.LastTRIPExport <= Globals.GlobalSettings.UserOptions.LastTRIPImport OrElse Globals.GlobalSettings.UserOptions.LastTRIPImport = DefaultDate Then
                                    If Globals.GlobalSettings.UserOptions.LastTRIPExport > DefaultDate Then
                                        tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, Globals.GlobalSettings.UserOptions.LastTRIPExport, Date.Now)
                                        Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                    Else
                                        tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, DateTime.Now.AddDays(-8), Date.Now)
                                        Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                    End If
                                    tfs.DBFind(False, TransactionList.DBFindEnum.ExportedDebtFirst, 0, 0, 0)
                                    Dim tripExporter As New TRIPXMLDebtIO
                                    tripExporter.Export(tfs)
                                Else
                                    Throw New Exception("Debt could not be exported: You have not imported since your last export.")
                                End If
                            Case DebtExportFormat.SDC
                                Dim sdcExporter As New SDCDebtFile
                                If Globals.GlobalSettings.UserOptions.LastTRIPExport <= Globals.GlobalSettings.UserOptions.LastTRIPImport OrElse Globals.GlobalSettings.UserOptions.LastTRIPImport = DefaultDate Then
                                    ' Logs the stored last-export time, at Error level, before the
                                    ' window is chosen.
                                    EventLogEntry(Me.GetType, "LastTripExport:" & Globals.GlobalSettings.UserOptions.LastTRIPExport.ToString, EventLogType.Error)
                                    ' This branch compares against the literal date 1/1/1900 to
                                    ' choose between the stored-date window and the 8-day
                                    ' fallback.
                                    If Globals.GlobalSettings.UserOptions.LastTRIPExport > CDate("1/1/1900") Then
                                        tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, 0, 0, Globals.GlobalSettings.UserOptions.LastTRIPExport, Date.Now)
                                        Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                    Else
                                        tfs.DBFind(False, TransactionList.DBFindEnum.DebtsByDateRange, 0, 0, 0, DateTime.Now.AddDays(-8), Date.Now)
                                        Globals.GlobalSettings.UserOptions.LastTRIPExport() = DateTime.Now
                                    End If
                                    tfs.DBFind(False, TransactionList.DBFindEnum.ExportedDebtFirst, 0, 0, 0)
                                    sdcExporter.Export(tfs)
                                    RunSDCErrorsReport(sdcExporter.ExportErrors)
                                Else
                                    Throw New Exception("Debt could not be exported: You have not imported since your last export.")
                                End If
                            Case DebtExportFormat.PMJ
                                ' The PMJ file is produced only when the only-new-debts option is
                                ' on; otherwise nothing is written, but Export Complete is still
                                ' shown.
                                If Globals.GlobalSettings.UserOptions.PayMyJailerOnlyNewDebts Then
                                    Dim pmjExporter As New PayMyJailerExport
                                    ' The MMddyyyyHHmmssfff stamp gives 17 digits down to
                                    ' milliseconds, so runs in different milliseconds get distinct
                                    ' file names.
                                    Dim contentFileName As String = "PMJ_" & Date.Now.ToString("MMddyyyyHHmmssfff") & ".csv"
                                    Dim restr As New RestrictionList
                                    Dim firmEntitiesExcluded As New FinancialEntityList
                                    Dim firmEntities As New FinancialEntityList
                                    Dim msg As String = String.Empty
                                    Dim strPrimaryEntityIDs As String = tfs.BuildPrimaryEntityIDList
                                    pmjExporter.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.DebtExportFolder, contentFileName)
                                    ' Loads the restriction named in the PMJ options; excluded
                                    ' entities are looked up only if it exists, so otherwise the
                                    ' excluded list stays empty.
                                    restr.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PayMyJailerResidentRestrictionID)
                                    If restr.Count > 0 Then firmEntitiesExcluded.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityIDList, strPrimaryEntityIDs, Nothing, Nothing, restr)
                                    ' Loads all primary entities of the selected transfer; the
                                    ' exporter gets both this full list and the excluded list.
                                    firmEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, strPrimaryEntityIDs, "", "")
                                    pmjExporter.Entities = firmEntities
                                    pmjExporter.EntitiesExcluded = firmEntitiesExcluded
                                    pmjExporter.Export(tfs, msg)
                                    ' Any text left in msg after the export is shown as a problem
                                    ' report, and the completion message follows it.
                                    If msg.Length > 0 Then
                                        msg = "There was a problem exporting Pay My Jailer file:" & vbCrLf & msg
                                        MessageBox.Show(msg, "Problem Exporting Pay My Jailer")
                                    End If
                                End If
                        End Select
                        MessageBox.Show("Export Complete", "Lockdown")
                    Catch ex As Exception
                        ' Logs the exception with its details before showing the user only its
                        ' message.
                        EventLogEntry(Me.GetType, "There was a problem exporting the debt file.", EventLogType.Error, ex)
                        MessageBox.Show("There was a problem exporting the file: " & Environment.NewLine & ex.Message, "Export Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                Else
                    MessageBox.Show("Select a transfer to export.", "Lockdown", MessageBoxButtons.OK)
                End If
            Case "PPS Export"
                Try
                    Dim payableAccountList As New AccountList
                    Dim productFundList As New FinancialEntityList
                    Dim fundSubEntities As New FinancialEntityList
                    Dim FinancialEntities As New ArrayList
                    Dim Counts As New ArrayList
                    Dim ReleasedBefore As New ArrayList
                    Dim tempEntity As FinancialEntity

                    ' Loads the fund entity by the configured debt collection fund ID and uses the
                    ' first match; its ledger reference then selects the external sub-funds and
                    ' the payable sub-accounts.
                    productFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Globals.GlobalSettings.UserOptions.DebtCollectionFundID)
                    tempEntity = productFundList.Item(0)
                    fundSubEntities.DBFind(True, FinancialEntityList.DBFindEnum.ExternalFunds, tempEntity.LedgerReference)
                    payableAccountList.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_PAYABLES)
                    ' Only resident-payable accounts whose SubAccountKey equals the fund's ledger
                    ' reference are kept.
                    payableAccountList.ActivateFilter("SubAccountKey = " & tempEntity.LedgerReference)

                    ' For each account whose entity is a fund sub-entity, exactly one item is
                    ' added to each of FinancialEntities, Counts and ReleasedBefore, so the three
                    ' lists stay aligned by index.
                    For Each a As Account In payableAccountList
                        Dim ent As FinancialEntity
                        ent = fundSubEntities.Find(a.EntityID)
                        Dim transactionsList As New TransactionList
                        If Not ent Is Nothing Then
                            Dim wc As Integer
                            ' CInt rounds the balance half to even, so 2.5 becomes 2 and 3.5
                            ' becomes 4.
                            wc = CInt(a.Balance)
                            FinancialEntities.Add(ent)
                            Counts.Add(wc)

                            ' Loads this entity's payable-export transactions against the fund,
                            ' then their details, to test for a released debt.
                            transactionsList.DBFind(True, TransactionList.DBFindEnum.PayableExport, ent.EntityID, tempEntity.EntityID)
                            transactionsList.LoadDetailList()
                            Dim tol As TransactionDetailList = transactionsList.Details
                            ' Starts at 1 and becomes -1 if any detail has DebtNumber "-1"; later
                            ' details cannot set it back.
                            Dim released As Integer = 1
                            For Each t As TransactionDetail In tol
                                If t.DebtNumber = "-1" Then released = -1
                            Next
                            ReleasedBefore.Add(released)
                        End If
                    Next

                    Dim FileName As String = SaveFileDialogPath("", "", "Excel | *.xls", "*.xls")
                    ' An empty path from the save dialog skips the report, so no file is written.
                    If FileName <> "" Then
                        RunPPSCollection(FileName, FinancialEntities, Counts, ReleasedBefore)
                    End If
                Catch ex As Exception
                    MessageBox.Show("There was a problem exporting the file: " & Environment.NewLine & ex.Message, "Export Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            Case "Reset Last Export"
                ' If the gate is already open, nothing changes and only the ready message is
                ' shown.
                If Globals.GlobalSettings.UserOptions.LastTRIPExport <= Globals.GlobalSettings.UserOptions.LastTRIPImport OrElse Globals.GlobalSettings.UserOptions.LastTRIPImport = DefaultDate Then
                    MessageBox.Show("Debt collection is ready to be exported.", "Lockdown", MessageBoxButtons.OK)
                Else
                    ' Moving the last export to one day before the last import reopens the gate,
                    ' since export then precedes import; an import at noon on one day sets the
                    ' export to noon the day before.
                    Globals.GlobalSettings.UserOptions.LastTRIPExport() = Globals.GlobalSettings.UserOptions.LastTRIPImport().AddDays(-1)
                    MessageBox.Show("Debt collection is ready to be exported.", "Lockdown", MessageBoxButtons.OK)
                End If
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' After a fix, both the list and the grid binding are refreshed so the voided original shows
    ''' in red.
    ''' </summary>
    Private Sub _FixScreen_TransactionFixed(ByVal Transaction As libLockdown.Transaction) Handles _FixScreen.TransactionFixed
        LoadTransactionGrid()
        BindTransactionGrid()
    End Sub

    ''' <summary>
    ''' Reloads the grid when the new-transfer screen reports completion.
    ''' </summary>
    Private Sub _ReleaseGroupScreen_ResidentsReleased() Handles _DebtTransferScreen.TransferComplete
        LoadTransactionGrid()
        BindTransactionGrid()
    End Sub


    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Closes this screen through the parent form's display stack.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
