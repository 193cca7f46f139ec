' Runs the commissary ordering screen's scan, file-import and scan-to-file buttons, and relays
' per-sheet progress to two labels. It also deletes pending orders or credits, previews unposted
' orders as a report, looks up residents by receipt number, and runs a preorder quantity report
' filtered by location. The three scan handlers follow the same order: refuse when BlockOrdering
' is set, call ScanStartup, raise the synchronous or async progress flag, set _bScanning, then
' hand off to myScanMgr. If _bScanning ends up false, the labels are reset. ScanSheetComplete
' raises ScannedSheetUpdate, which this same control handles in UpdateScannedInformation.
Imports libLockdown.Globals
Imports clDatabase.SearchParameterGroup
Imports libLockdown
Imports appLockdown.modScan

Partial Public Class ucResidentOrders
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' ScannedSheetUpdateEventHandler has the same (SheetName, SheetNumber) signature as
    ''' ScanSheetComplete and UpdateScannedInformation, which pass sheet progress through the
    ''' ScannedSheetUpdate event.
    ''' </summary>
    Public Delegate Sub MaximumChangedEventHandler(ByVal Max As Long)
    Public Delegate Sub ProgressUpdateEventHandler(ByVal Value As Long)
    Public Delegate Sub ScannedSheetUpdateEventHandler(ByVal SheetName As String, ByVal SheetNumber As Long)

    Private Sub cmdScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdScan.Click
        ' The BlockOrdering check comes before the cursor change and ScanStartup, so a refused
        ' scan leaves the cursor, the scanner and the progress flags untouched.
        If GlobalSettings.UserOptions.BlockOrdering = True Then
            MsgBox("Commissary ordering has been temporarily disabled.  Please try again later.")
            Exit Sub
        End If
        ' this function handles both initial scanning and subsequent pause/resume situations
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim scanFile As Integer = 0 ' no file passed for OCR scan
        Dim scanType As Integer = 0 ' 0 for standard Canon ImageFormula devices, 1 for Kodak Objects.   2 for use with a direct scan mode.

        Dim o1 As New TFGlobals()
        ' Start up the scanning code, if not already done.  If already done, this call does nothing.

        ScanStartup(TFGlobals.MainForm)

        ' The zero set above is overwritten here, so Scan is called with 2 whatever the initial
        ' value was.
        scanType = 2

        ' Only one of the two progress flags is raised, chosen by mySession.Synchronous, and it is
        ' set before Scan is called.
        If mySession.Synchronous Then
            SynchronousScanningInProgress = True
            ' we'll keep working here until the scanning is 100% done and then drop out
        Else
            AsyncScanningInProgress = True
            ' We'll want the System.Windows.Forms.Timer control to call 
            ' DoEvents to see when the scanning is complete.
        End If
        Try
            ' _bScanning is raised before Scan so the catch below can clear it. Only IOException
            ' is caught, and any other exception leaves this handler with _bScanning still true.
            _bScanning = True
            myScanMgr.Scan(scanType, False)
        Catch ex As IO.IOException
            ' The path in the message is rebuilt from SiteFolder and ScanExportFile rather than
            ' taken from the exception.
            MessageBox.Show("Error opening file " & IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, GlobalSettings.UserOptions.ScanExportFile) & "." & vbCrLf & vbCrLf & ex.Message, "File Error", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            _bScanning = False
        End Try

        ' The labels and cursor are reset only when scanning is not running after the call. While
        ' _bScanning stays true, the wait cursor and the labels are left as they are until
        ' something such as CmdScanStop_Click clears the flag.
        If _bScanning = False Then
            lblScanSheet.Text = "0"
            lblScanResident.Text = ""
            UpdateDisplay()
            'end processing completion steps
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

    End Sub

    Private Sub cmdScanFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImportFile.Click
        If GlobalSettings.UserOptions.BlockOrdering = True Then
            MsgBox("Commissary ordering has been temporarily disabled.  Please try again later.")
            Exit Sub
        End If
        ' this function handles both initial scanning and subsequent pause/resume situations
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim scanFile As Integer = 0 ' no file passed for OCR scan
        Dim scanType As Integer = 0 ' 0 for standard Canon ImageFormula devices, 1 for Kodak Objects.   2 for use with a direct scan mode.

        Dim o1 As New TFGlobals()
        ' Start up the scanning code, if not already done.  If already done, this call does nothing.

        ScanStartup(TFGlobals.MainForm)

        scanType = 2

        If mySession.Synchronous Then
            SynchronousScanningInProgress = True
            ' we'll keep working here until the scanning is 100% done and then drop out
        Else
            AsyncScanningInProgress = True
            ' We'll want the System.Windows.Forms.Timer control to call 
            ' DoEvents to see when the scanning is complete.
        End If

        ' filename is declared outside the Try so the IOException message can name it. It is still
        ' empty if the failure happens before a file is chosen.
        Dim filename As String = String.Empty
        Try
            Dim SiteDir As String = IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, GlobalSettings.CurrentFacility.FacilityCode)
            ' The dialog offers only *.sof files directly inside the facility's folder, which is
            ' SiteFolder combined with FacilityCode. Subfolders such as Archive are not searched.
            Using DialogInstance As frmFileSelect = New frmFileSelect(SiteDir, "*.sof", IO.SearchOption.TopDirectoryOnly)
            ' On Cancel nothing is scanned and _bScanning keeps its earlier value, and that value
            ' decides whether the labels below are reset.
            If DialogInstance.ShowDialog() = Windows.Forms.DialogResult.OK Then
                _bScanning = True
                filename = DialogInstance.SelectedFile
                ' The file is scanned before it is archived. An archiving failure is caught by the
                ' inner handler, which takes any Exception, so it never reaches the IOException
                ' catch.
                myScanMgr.ScanFile(filename)
                Try
                    Dim sofFile As IO.FileInfo = New IO.FileInfo(filename)
                    Dim archiveDir As IO.DirectoryInfo = New IO.DirectoryInfo(IO.Path.Combine(SiteDir, "Archive"))
                    ' Archive is a subfolder of the facility folder and is created the first time
                    ' a file is archived.
                    If archiveDir.Exists = False Then archiveDir.Create()
                    Dim name As String = sofFile.Name
                    ' IndexOf takes the first match of the extension text, and the timestamp goes
                    ' in there, so "batch.sof" becomes "batch-yyyyMMddHHmmss.sof".
                    Dim subpos As Integer = name.IndexOf(sofFile.Extension)
                    Dim archivedName As String = name.Insert(subpos, "-" & DateTime.Now.ToString("yyyyMMddHHmmss"))
                    ' Moving the file into Archive takes it out of the top-level folder the dialog
                    ' lists, so an imported file is not offered again. The timestamp has
                    ' one-second resolution.
                    sofFile.MoveTo(IO.Path.Combine(archiveDir.FullName, archivedName))
                Catch ex As Exception
                    MessageBox.Show("Error archiving file: " & ex.ToString)
                    _bScanning = False
                End Try
            End If
            End Using
        Catch ex As IO.IOException
            ' This catch covers IOExceptions from the dialog or from ScanFile, while errors during
            ' archiving are handled by the inner catch.
            MessageBox.Show("Error opening file " & filename & "." & vbCrLf & vbCrLf & ex.Message, "File Error", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            _bScanning = False
        End Try

        If _bScanning = False Then
            lblScanSheet.Text = "0"
            lblScanResident.Text = ""
            UpdateDisplay()
            'end processing completion steps
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Identical to cmdScan_Click except that Scan receives True as its second argument.
    ''' </summary>
    Private Sub cmdScanToFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdScanToFile.Click
        If GlobalSettings.UserOptions.BlockOrdering = True Then
            MsgBox("Commissary ordering has been temporarily disabled.  Please try again later.")
            Exit Sub
        End If
        ' this function handles both initial scanning and subsequent pause/resume situations
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim scanFile As Integer = 0 ' no file passed for OCR scan
        Dim scanType As Integer = 0 ' 0 for standard Canon ImageFormula devices, 1 for Kodak Objects.   2 for use with a direct scan mode.

        Dim o1 As New TFGlobals()
        ' Start up the scanning code, if not already done.  If already done, this call does nothing.

        ScanStartup(TFGlobals.MainForm)

        scanType = 2
        If mySession.Synchronous Then
            SynchronousScanningInProgress = True
            ' we'll keep working here until the scanning is 100% done and then drop out
        Else
            AsyncScanningInProgress = True
            ' We'll want the System.Windows.Forms.Timer control to call 
            ' DoEvents to see when the scanning is complete.
        End If
        Try
            _bScanning = True
            myScanMgr.Scan(scanType, True)
        Catch ex As IO.IOException
            MessageBox.Show("Error opening file " & IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, GlobalSettings.UserOptions.ScanExportFile) & "." & vbCrLf & vbCrLf & ex.Message, "File Error", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            _bScanning = False
        End Try

        If _bScanning = False Then
            lblScanSheet.Text = "0"
            lblScanResident.Text = ""
            UpdateDisplay()
            'end processing completion steps
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' A public entry that writes the sheet values and the two labels' Visible and Enabled state to
    ''' the debug output, then raises ScannedSheetUpdate so UpdateScannedInformation updates the
    ''' labels.
    ''' </summary>
    Public Sub ScanSheetComplete(ByVal SheetName As String, ByVal SheetNumber As Long)

        System.Diagnostics.Debug.WriteLine("Lockdown -- ucResidentOrders -- updating scan count to " & SheetNumber.ToString & " with sheetname: " & SheetName)
        System.Diagnostics.Debug.WriteLine("Lockdown -- ucResidentOrders -- lblScanSheet is visible: " & lblScanSheet.Visible.ToString & "; enabled: " & lblScanSheet.Enabled.ToString)
        System.Diagnostics.Debug.WriteLine("Lockdown -- ucResidentOrders -- lblScanResident is visible: " & lblScanResident.Visible.ToString & "; enabled: " & lblScanResident.Enabled.ToString)
        RaiseEvent ScannedSheetUpdate(SheetName, SheetNumber)
    End Sub

    ''' <summary>
    ''' Both labels are made visible and brought to the front before their text is set. For example,
    ''' SheetNumber 3 shows "3" in lblScanSheet and SheetName shows in lblScanResident.
    ''' </summary>
    Private Sub UpdateScannedInformation(ByVal SheetName As String, ByVal SheetNumber As Long) Handles Me.ScannedSheetUpdate
        If lblScanSheet.Visible = False Then lblScanSheet.Visible = True
        lblScanSheet.BringToFront()
        If lblScanResident.Visible = False Then lblScanResident.Visible = True
        lblScanResident.BringToFront()
        lblScanSheet.Text = SheetNumber.ToString
        lblScanResident.Text = SheetName
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim result As MsgBoxResult
        Dim EntityID As Long
        If GlobalSettings.UserOptions.BlockOrdering = True Then
            MessageBox.Show("Orders are currently posting. Deleting has been.")
            Exit Sub
        End If
        ' The grid must be visible and have a selected row. Only the first selected row is acted
        ' on, and its EntityID cell text is converted with CLng.
        If gridResidents.Selected.Rows.Count > 0 And gridResidents.Visible = True Then
            result = MsgBox("Delete everything for " & gridResidents.Selected.Rows(0).Cells("Name").Text & "?", MsgBoxStyle.YesNoCancel, "Confirm Delete")
            If result = MsgBoxResult.Yes Then
                ' In credit mode, the entity's pending credit lines are zeroed (quantity, reason
                ' and message) rather than removed. Otherwise every unposted preorder for the
                ' entity is deleted.
                If Me.IsCredit Then
                    Dim idl As New InvoiceDetailList
                    idl.DBFind(True, InvoiceDetailList.DBFindEnum.OrderEntityPendingCredits, CLng(gridResidents.Selected.Rows(0).Cells("EntityID").Text))
                    For Each idtl As InvoiceDetail In idl
                        idtl.QtyPendingCredit = 0
                        idtl.CreditReason = 0
                        idtl.CreditLineMessage = String.Empty
                        idl.DBUpdate()
                    Next
                Else
                    Dim pl As New PreorderList
                    pl.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, CLng(gridResidents.Selected.Rows(0).Cells("EntityID").Text))
                    ' This loop ends only because deleting and updating item 0 takes it out of pl,
                    ' so the next pass sees the new first item and the count reaches zero.
                    Do Until pl.Count = 0
                        pl(0).Delete()
                        pl(0).DBUpdate(Nothing)
                    Loop
                End If
                ' Replacing Residents with a new list and calling Start reloads the screen, so the
                ' grid no longer shows what was just cleared.
                Residents = New FinancialEntityList
                Start()
            End If
        Else
            MsgBox("Please select an order to delete first.")
        End If
    End Sub

    ''' <summary>
    ''' The confirmation is asked once, before the loop, and the same answer applies to every row.
    ''' If it is not Yes, the loop still runs but changes nothing.
    ''' </summary>
    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click
        Dim result As MsgBoxResult
        If GlobalSettings.UserOptions.BlockOrdering = True Then
            MessageBox.Show("Orders are currently posting. Deleting has been.")
            Exit Sub
        End If

        result = MsgBox("This will delete all orders for all inmates.  You will not be able to recover the orders without reentering them. ", MsgBoxStyle.YesNoCancel, "Confirm Delete")

        Dim i As Int32
        Dim l As Int32
        ' With no rows, l is -1 and the loop body never runs. Otherwise rows are visited from the
        ' last index down to 0, each cleared the same way as in cmdDelete_Click.
        l = Me.gridResidents.Rows.Count - 1
        For i = l To 0 Step -1

            If result = MsgBoxResult.Yes Then
                If Me.IsCredit Then
                    Dim idl As New InvoiceDetailList
                    idl.DBFind(True, InvoiceDetailList.DBFindEnum.OrderEntityPendingCredits, CLng(gridResidents.Rows(i).Cells("EntityID").Text))
                    For Each idtl As InvoiceDetail In idl
                        idtl.QtyPendingCredit = 0
                        idtl.CreditReason = 0
                        idtl.CreditLineMessage = String.Empty
                        idl.DBUpdate()
                    Next
                Else
                    Dim pl As New PreorderList
                    pl.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, CLng(gridResidents.Rows(i).Cells("EntityID").Text))
                    Do Until pl.Count = 0
                        pl(0).Delete()
                        pl(0).DBUpdate(Nothing)
                    Loop

                End If
                Residents = New FinancialEntityList
                Start()
            End If
        Next

    End Sub

    Private Sub CmdScanStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdScanStop.Click

        ' StopNow and _bScanning are cleared before StopScan. Quit runs only after the modal
        ' message box is dismissed, and UpdateDisplay runs last.
        StopNow = True
        _bScanning = False
        'this will halt the scanning process
        myScanMgr.StopScan()
        MsgBox("Stopping the scan may result in a sheet being passed through the scanner without being scanned completely.  Ensure the last sheet's order is present or scan the sheet again with the next batch to guarantee accuracy.", MsgBoxStyle.Information)
        'this will quit processing on the scanner
        myScanMgr.Quit()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Scrolling drops the selection, so after a scroll cmdDelete_Click asks for a row to be picked
    ''' again.
    ''' </summary>
    Private Sub gridResidents_AfterRowRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowScrollRegionEventArgs) Handles gridResidents.AfterRowRegionScroll
        If gridResidents.Selected IsNot Nothing Then
            If gridResidents.Selected.Rows.Count > 0 Then
                gridResidents.Selected.Rows.Clear()
            End If
        End If
    End Sub

    Private Sub lblPreviewOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblPreviewOrder.Click
        ShowPreview(True)

    End Sub

    Private Sub lblPreviewSummary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblPreviewSummary.Click
        ShowPreview(False)
    End Sub

    ''' <summary>
    ''' Detail comes from lblPreviewOrder (True) or lblPreviewSummary (False). The report gets
    ''' active residents, their unposted preorders for the default sale entity, and all products.
    ''' </summary>
    Private Sub ShowPreview(ByVal Detail As Boolean)
        Dim tmpList As New libLockdown.FinancialEntityList
        Dim tmpPreorders As New libLockdown.PreorderList
        Dim tmpproducts As New libLockdown.ProductList
        Dim restrictionrules As libLockdown.RestrictionRuleList
        Dim restrictionlist As New libLockdown.RestrictionList

        ' Restriction filters are loaded only for users without Restrictions access. For other
        ' users, an empty RestrictionList and a Nothing rule list are passed to DBFind.
        If Not GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.Restrictions) Then
            restrictionlist.dbfind(libLockdown.RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction)
            restrictionrules = GlobalSettings.PrimaryListRules
        End If
        tmpList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ActiveGroup, libLockdown.FinancialEntity.EntityGroupEnum.Resident, 0, 0, False, restrictionlist, restrictionrules, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
        ' BuildEntityIDListString limits the preorders to the residents found just above, so the
        ' preview covers the same residents as the restriction-filtered list.
        tmpPreorders.DBFind(True, libLockdown.PreorderList.DBFindEnum.UnpostedBySaleEntityAndResidentList, GlobalSettings.UserOptions.DefaultSaleEntityID, tmpList.BuildEntityIDListString)
        tmpproducts.DBFind(True, ProductList.DBFindEnum.All, 0)

        Dim myreport As New rptINVResDetailPreview

        myreport.Residents = tmpList
        myreport.Products = tmpproducts
        myreport.Preorders = tmpPreorders
        ' Date.Today is turned into text by concatenation, so the subtitle uses the current
        ' culture's date format.
        myreport.SubTitle = "Dated: " & Date.Today
        If Detail Then
            myreport.Title = "Order Preview Detail"
        Else
            myreport.Title = "Order Preview Summary"
            myreport.SummaryOnly = True
        End If
        ShowReport(ViewPrintEnum.View, myreport, "", 1)
    End Sub

    Public Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub

    Private Sub txtWarehouseReceipt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWarehouseReceipt.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Every "RC" is removed after upper-casing, not just a leading one, so "rc1234" and
            ' "RC1234" both look up "1234".
            Dim ridstring As String = WarehouseReceipt.GetResidentIDForReceiptNumber(txtWarehouseReceipt.Text.ToUpper.Replace("RC", ""))
            ' A Nothing or empty result counts as not found. Otherwise the ID is put into the
            ' account finder and FindResident is called on it.
            If ridstring Is Nothing OrElse ridstring.Length = 0 Then
                MessageBox.Show("Receipt number not found.")
            Else
                UcAccountFind1.Text = ridstring
                UcAccountFind1.FindResident(ridstring, True, True)
            End If
        End If
    End Sub

    Private Sub txtWarehouseReceipt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWarehouseReceipt.Enter
        ' Clearing on Enter means each receipt is typed or scanned into an empty box.
        txtWarehouseReceipt.Clear()
    End Sub

    Private Sub cmdSend_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSend.ContextMenuChanged
    End Sub

    ''' <summary>
    ''' Each tick refreshes the posting display. The timer is stopped and disposed when this control
    ''' is disposed.
    ''' </summary>
    Private Sub OrderingEnabledCheckTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles OrderingEnabledCheckTimer.Tick
        UpdateCollectPostingDisplay()
    End Sub

    Private Sub PreorderQty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPreOrderQty.Click
        Dim mycombo As New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Dim myselection As Object
        Dim sl As SortedList = New SortedList
        GlobalSettings.Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location1, "Name ASC", DataViewRowState.CurrentRows)
        Dim reslocs As DataSet
        ' Each Location1 value goes into both collections. SortedList.Add throws on a repeated or
        ' null key, so the values loaded here must be distinct and non-null. alLocs keeps load
        ' order and is passed to the report with the choice.
        reslocs = FinancialEntityList.DBLoadDS(libLockdown.FinancialEntityList.DBLoadEnum.Location1, 0, 0, 0)
        Dim alLocs As New ArrayList
        For Each row As DataRow In reslocs.Tables(0).Rows
            alLocs.Add(row("Location1"))
            sl.Add(row("Location1"), row("Location1"))
        Next
        Dim myfrm As New frmGetInfo
        Dim dr As DialogResult = New DialogResult
        dr = myfrm.ShowDialog("Select Location 1. Leave blank for all.", "Select Location", frmGetInfo.DataType.Dropdown, sl)
        If dr = DialogResult.OK Then
            myselection = myfrm.UserInput
            Dim LocationName As String = String.Empty
            ' With no selection, LocationName stays empty, which the prompt describes as meaning
            ' all locations. DataValue is read late-bound from the returned object.
            If Not IsNothing(myselection) Then
                LocationName = myselection.DataValue
            End If
            modReports.RunPreorderQuantityReport(ViewPrintEnum.View, 0, LocationName, alLocs)

        End If
    End Sub

    Private Sub ucResidentOrders_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The timer is stopped and disposed with the control so its Tick no longer calls
        ' UpdateCollectPostingDisplay on a disposed control.
        OrderingEnabledCheckTimer.Stop()
        OrderingEnabledCheckTimer.Dispose()
    End Sub
End Class
