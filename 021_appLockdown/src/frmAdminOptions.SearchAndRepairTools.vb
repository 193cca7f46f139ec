' Adds administrator maintenance actions to the options form, and each one runs from a click only
' after a typed password matches a fixed value once it is upper-cased. The actions install and
' start the Windows service, open the debit card setup, back-fill missing debit release card
' hashes, create a warehouse receipt view, recompute account balances and import transaction
' voids. A search box steps through check editors and labels on the tab pages. HighlightedControl
' and LastControls are shared between search calls, so pressing search again moves on to the next
' match. Two routines fill the reconciliation-import and conversion-format combo boxes with fixed
' display text and enum values.
Imports System.IO
Imports libLockdown
Imports libDebitCards

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

  ''' <summary>
  ''' Holds the control that the last successful search painted LightBlue, so the next search can
  ''' set its BackColor back to Transparent before it looks again.
  ''' </summary>
  Private HighlightedControl As Control


  Private Sub cmdInstallServerService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstallServerService.Click
    MessageBox.Show("This will install the Server service on this computer.  You must be a windows administrator for the install to complete successfully.  It should only be installed on the Lockdown Server.", "Install Service", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)

    Dim vPasswd As String

    ' A password that does not match ends the handler silently, with no message and no install.
    vPasswd = GetPasswordWithDefaultPrompt().Trim.ToUpper

    If vPasswd = "<SERVICE_INSTALL_PASSWORD>" Then
      Dim p As New System.Diagnostics.Process
      ' Looks in the parent of the startup folder for sibling directories named LockdownService*.
      ' If several exist, only the first one returned is used.
      Dim d As DirectoryInfo = New DirectoryInfo(Application.StartupPath).Parent
      Dim ds() As DirectoryInfo = d.GetDirectories("LockdownService*")

      If ds.Length > 0 Then
        ' The executable path is wrapped in quotes so that a folder containing spaces still
        ' reaches installutil as one argument.
        Dim script As String = """" & IO.Path.Combine(ds(0).FullName, "LockdownService.exe") & """"

        'Uninstall first, incase it was laready there
        DeleteService("LockdownService", script)

        ' Runs the .NET 4 installutil from the Windows directory, passing the quoted service
        ' executable as its only argument.
        Dim pi As New ProcessStartInfo("""" & IO.Path.Combine(Environment.GetEnvironmentVariable("WINDIR"), "Microsoft.NET\Framework\v4.0.30319\installutil.exe") & """")
        pi.Arguments = script
        p.StartInfo = pi
        p.Start()

        'Wait until it's done
        Do Until p.HasExited
          ' This polling runs on the UI thread, so the form does not respond until installutil
          ' exits.
          System.Threading.Thread.Sleep(100)
        Loop
        ' If the install did not register the service, or the service fails to start, the
        ' ServiceController call throws. The message shown then includes the exception text.
        Try

          'Start service
          Dim s As New System.ServiceProcess.ServiceController("LockdownService")
          s.Start()
          MessageBox.Show("Lockdown Service is installed and running.")

        Catch ex As Exception
          MessageBox.Show("An error has ocurred.  The service may not have installed correctly. " & vbNewLine & ex.Message, "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

      Else

        MessageBox.Show("Lockdown Service not found.", "Service Install Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

      End If

    End If


  End Sub

  Private Sub lblEnableTRSWR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEnableTRSWR.Click
    'Enable the WR debit cards

    Dim vPasswd As String
    ' The same typed password is tested against two separate values below, so one entry can open
    ' the configuration dialog, run the hash repair, or do neither.
    vPasswd = GetPasswordWithDefaultPrompt()

    If vPasswd.Trim.ToUpper = "<DEBIT_CARD_SETUP_PASSWORD>" Then
      Dim w As New frmWRDebitCardsConfiguration
      w.ShowDialog(Me)
    End If


    'Fix Debit Releases with out cardhash
    If vPasswd.ToUpper = "<DEBIT_FIX_PASSWORD>" Then
      Dim vDebitReleaseList As DebitReleaseList
      Dim vTransactionList As TransactionList
      Dim vList As New Collections.ArrayList
      Dim vDictionary As Hashtable

      vDebitReleaseList = New DebitReleaseList()
      ' Two lookups fill the same list: releases whose card hash is null, and releases found by
      ' the Get_DebitReleaseByCardHash00 query.
      vDebitReleaseList.DBFind(True, DebitReleaseList.DBFindEnum.Get_DebitReleaseByCardHashNull, 0)
      vDebitReleaseList.DBFind(False, DebitReleaseList.DBFindEnum.Get_DebitReleaseByCardHash00, 0)
      Dim vCount As Integer = 0
      Dim vTotCount As Integer = 0
      For Each vDebitRelease As DebitRelease In vDebitReleaseList
        vList.Add(vDebitRelease.CardGUID) 'cards list
        vCount += 1
        vTotCount += 1
        ' Card GUIDs are sent for lookup in batches of up to 100, and the last partial batch is
        ' flushed when vTotCount reaches the list count. For example, 250 releases trigger lookups
        ' at 100, 200 and 250.
        If vCount = 100 OrElse vDebitReleaseList.Count = vTotCount Then
          ' Returns a table keyed by card GUID whose values are the last four digits of each card.
          ' The call uses the site's debit code and a token obtained from the current credentials.
          vDictionary = libDebitCards.ModGeneral.GetLast4DigitCardNumbers(GlobalSettings.UserOptions.DebitCode, vList, WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds))
          'we have the dictionary, fix the store records
          For Each vdebitrelease2Fix As DebitRelease In vDebitReleaseList
            vTransactionList = New TransactionList
            ' Releases whose GUID is not in the current table are left unchanged in this pass.
            If vDictionary(vdebitrelease2Fix.CardGUID) IsNot Nothing Then
              vTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, vdebitrelease2Fix.TransactionID)
              ' The new hash covers the last four digits followed by the text of the transaction's
              ' write amount. For example, "1234" and an amount that prints as "20" hash the
              ' string "123420".
              vdebitrelease2Fix.CardHash = DebitReleaseList.ComputeHashValue(vDictionary(vdebitrelease2Fix.CardGUID) & vTransactionList.Item(0).WriteAmount.ToString)
              vdebitrelease2Fix.DBUpdate()
            End If
          Next
          ' Resetting the batch counter and the GUID list starts the next group of up to 100 from
          ' empty.
          vCount = 0
          vList.Clear()
        End If
      Next
    End If


  End Sub

  Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
    Dim vFound As Boolean

    vFound = False

    ' Clears the previous highlight first, so at most one control stays LightBlue after each
    ' search.
    If HighlightedControl IsNot Nothing Then
      HighlightedControl.BackColor = Color.Transparent
    End If


    'Search for a property on the tabs.  It has to be a checkeditor or label
    If txtSearch.Text.Length > 0 Then
      'Go through the tabs and controls
      For Each vTab As Infragistics.Win.UltraWinTabControl.UltraTabPageControl In UltraTabControl1.Controls

        For Each vControl As Control In vTab.Controls

          ' Controls found by earlier presses are skipped, which makes repeated searches for the
          ' same text advance to the next match instead of finding the first one again.
          If LastControls.Contains(vControl) = False Then
            ' The type test is exact. Subclasses of UltraCheckEditor or UltraLabel are not
            ' searched.
            If vControl.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
              Dim c As Infragistics.Win.UltraWinEditors.UltraCheckEditor = CType(vControl, Infragistics.Win.UltraWinEditors.UltraCheckEditor)
              ' The match is a case-insensitive substring test. Searching "card" matches a label
              ' reading "Enable Debit Cards".
              If c.Text.ToUpper.IndexOf(txtSearch.Text.ToUpper) <> -1 Then
                UltraTabControl1.SelectedTab = CType(c.Parent, Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab
                c.Select()
                vFound = True
                c.BackColor = Color.LightBlue
                HighlightedControl = c
                LastControls.Add(c)
                ' Exit For only leaves the loop over controls on this tab. The vFound check below
                ' then leaves the loop over tabs.
                Exit For
              End If
            ElseIf vControl.GetType Is GetType(Infragistics.Win.Misc.UltraLabel) Then
              Dim c As Infragistics.Win.Misc.UltraLabel = CType(vControl, Infragistics.Win.Misc.UltraLabel)
              If c.Text.ToUpper.IndexOf(txtSearch.Text.ToUpper) <> -1 Then
                UltraTabControl1.SelectedTab = CType(c.Parent, Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab
                c.Select()
                vFound = True
                c.BackColor = Color.LightBlue
                HighlightedControl = c
                LastControls.Add(c)
                Exit For
              End If
            End If
          End If

        Next

        If vFound Then
          Exit For
        End If

      Next

    End If

    ' Focus returns to the search box with its text selected, so pressing Enter again repeats the
    ' search.
    txtSearch.Select()
    txtSearch.SelectAll()

    ' When nothing new is found, the skip list is emptied, so the next search starts again from
    ' the first tab and wraps around.
    If vFound = False Then
      LastControls.Clear()
    End If

  End Sub

  Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
    ' Any edit to the search text forgets earlier matches, so a new term is searched from the
    ' start.
    LastControls.Clear()
  End Sub

  Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
    If e.KeyChar = ChrW(Keys.Enter) Then
      ' The handler does not read sender or e, so passing Nothing for both is enough to run the
      ' same search as the button.
      cmdSearch_Click(Nothing, Nothing)
    End If
  End Sub

  Private Sub lblCreateReceiptView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCreateReceiptView.Click
    'create a view into a site connection
    Dim vPasswd As String

    If MessageBox.Show("This will create a view into the site selected in the active sites dropdown for warehouse receipt matching", "", MessageBoxButtons.OKCancel) = DialogResult.OK Then

      vPasswd = GetPasswordWithDefaultPrompt().Trim.ToUpper

      If vPasswd = "<RECEIPT_VIEW_PASSWORD>" Then
        Try
          ' The site comes from the item selected in cmbActiveSites. If no item is selected, the
          ' resulting exception is reported by the Catch below.
          WarehouseReceipt.CreateView(CInt(CType(cmbActiveSites.SelectedItem.DataValue, libLockdown.Site).SiteID))
          MessageBox.Show("View Created into database " & CType(cmbActiveSites.SelectedItem.DataValue, libLockdown.Site).SiteID)
        Catch ex As Exception
          MessageBox.Show("Could not create View: " & ex.ToString)
        End Try
      End If

    End If
  End Sub

  ''' <summary>
  ''' Recomputes each account's balance from its stored changes and writes back only the balances
  ''' that differ. accType 0 selects every account; any other value selects accounts of that type.
  ''' </summary>
  Private Sub ReconcileAccountDifferences(ByVal accType As Integer)
    Dim vChangeList As New clDatabase.AccountChanges
    vChangeList.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
    Dim vAccounts As AccountList = New AccountList
    If accType <> 0 Then
      vAccounts.DBFind(True, AccountList.DBFindEnum.AllByType, accType)
    Else
      vAccounts.DBFind(True, AccountList.DBFindEnum.All, accType)
    End If
    Dim i As Integer
    For Each vAccount As Account In vAccounts
      ' For example, an account that holds 10.00 when its changes sum to 12.50 is set to 12.50 and
      ' adds one to the count shown at the end.
      If vAccount.BalancePrecise <> vChangeList.GetBalanceChangeByIDPrecise(vAccount.AccountID, vAccount.IsDebitBalance) Then
        i = i + 1
        vAccount.BalancePrecise = vChangeList.GetBalanceChangeByIDPrecise(vAccount.AccountID, vAccount.IsDebitBalance)
      End If
    Next
    ' All accounts in the list are written back in one DBUpdate call after the loop, including
    ' those that did not change.
    vAccounts.DBUpdate()
    MsgBox(i.ToString & " accounts were changed.")
  End Sub

  Private Sub lblFixBalances_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFixBalances.Click
    Dim vbox As DialogResult
    vbox = DialogResult.Yes
    ' The answer is compared against Yes, and the dialog's default button is No, so pressing Enter
    ' cancels.
    If vbox = MessageBox.Show("Are you sure you want to fix account balances?  This can not be undone", "Fix balances", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) Then
      If GetPasswordWithDefaultPrompt().Trim.ToUpper = "<FIX_BALANCE_PASSWORD>" Then
        Dim i As Integer
        ' Input that is not a whole number fails TryParse, and the reconcile is skipped.
        If Integer.TryParse(InputBox("Please enter the account type or 0 for all accounts"), i) Then
          ReconcileAccountDifferences(i)
        End If
      End If
    End If

  End Sub

  Private Sub lblTransactionVoidImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTransactionVoidImport.Click
    Dim vFilename As String
    vFilename = ""

    ' vFilename stays empty when the password does not match, so the length check below skips the
    ' import.
    If GetPasswordWithDefaultPrompt().Trim.ToUpper = "<VOID_IMPORT_PASSWORD>" Then
      vFilename = OpenFileDialogPath("Select a file", GlobalSettings.StationConfig.SiteFolder, False, "", "Voids (*.txt)|*.txt|All files (*.*)|*.*", "*.txt")
    End If

    If vFilename.Length > 0 Then
      ' The wait cursor stays set while TransactionVoidImport reads the chosen file. Any exception
      ' from the import is shown as a critical message.
      Cursor.Current = Cursors.WaitCursor
      Try
        Dim TVI As New TransactionVoidImport()
        TVI.FileName = vFilename
        TVI.Import()
      Catch ex As Exception
        MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
      End Try

    End If
  End Sub

    Private Sub DisplayReconcileImportFormats()
        Dim lvi As Infragistics.Win.ValueListItem

        ' Items are added in a fixed order, so each SelectedIndex below equals the position of the
        ' item that was just added. A saved format that matches none of the four leaves no
        ' selection made here.
        cmbReconcileImport.Items.Clear()

        lvi = New Infragistics.Win.ValueListItem
        lvi.DisplayText = "Default"
        lvi.DataValue = TFFileIOBase.ReconcileImportFormats.DefaultFormat
        cmbReconcileImport.Items.Add(lvi)

        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.DefaultFormat Then
            cmbReconcileImport.SelectedIndex = 0
        End If

        lvi = New Infragistics.Win.ValueListItem
        lvi.DisplayText = "UMB"
        lvi.DataValue = TFFileIOBase.ReconcileImportFormats.UMB
        cmbReconcileImport.Items.Add(lvi)

        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.UMB Then
            cmbReconcileImport.SelectedIndex = 1
        End If

        lvi = New Infragistics.Win.ValueListItem
        lvi.DisplayText = "FNB"
        lvi.DataValue = TFFileIOBase.ReconcileImportFormats.FNB
        cmbReconcileImport.Items.Add(lvi)

        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.FNB Then
            cmbReconcileImport.SelectedIndex = 2
        End If

        lvi = New Infragistics.Win.ValueListItem
        lvi.DisplayText = "1st Source"
        lvi.DataValue = TFFileIOBase.ReconcileImportFormats.FirstSource
        cmbReconcileImport.Items.Add(lvi)

        If GlobalSettings.UserOptions.CurrentReconciliationImport = TFFileIOBase.ReconcileImportFormats.FirstSource Then
            cmbReconcileImport.SelectedIndex = 3
        End If

        _tempLoadObject = GlobalSettings.UserOptions.CurrentReconciliationImport(cmbReconcileImport.Name)
    End Sub


  ''' <summary>
  ''' Display labels differ from the enum names; for example, "Default" is AlriVo and "Generic
  ''' CSV" is Generic2.
  ''' </summary>
  Private Sub DisplayConversionTypes()
    Dim vValueListItem As Infragistics.Win.ValueListItem


    ' The combo is cleared before the list is rebuilt, so calling this again does not duplicate
    ' entries.
    cmbConversionFormat.Clear()

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Default"
    vValueListItem.DataValue = ConversionTypeEnum.AlriVo
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Smart Software"
    vValueListItem.DataValue = ConversionTypeEnum.SmartSoftware
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Generic Excel"
    vValueListItem.DataValue = ConversionTypeEnum.Generic
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Golden Eagle"
    vValueListItem.DataValue = ConversionTypeEnum.GoldenEagle
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "CCW"
    vValueListItem.DataValue = ConversionTypeEnum.CCW
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Coffee XLS"
    vValueListItem.DataValue = ConversionTypeEnum.CoffeeXLS
    cmbConversionFormat.Items.Add(vValueListItem)


    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Cyrelor File Print"
    vValueListItem.DataValue = ConversionTypeEnum.CyrelorFilePrint
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Cactas"
    vValueListItem.DataValue = ConversionTypeEnum.Cactas
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Tiger"
    vValueListItem.DataValue = ConversionTypeEnum.Tiger
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Canteen"
    vValueListItem.DataValue = ConversionTypeEnum.Canteen
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "DSI"
    vValueListItem.DataValue = ConversionTypeEnum.DSI
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Custom LANDAVEL 1"
    vValueListItem.DataValue = ConversionTypeEnum.CustomLANDAVEL1
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "EDOC"
    vValueListItem.DataValue = ConversionTypeEnum.EDOC
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "EvtaTix"
    vValueListItem.DataValue = ConversionTypeEnum.EvtaTix
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Calrevel"
    vValueListItem.DataValue = ConversionTypeEnum.Calrevel
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Northern Access"
    vValueListItem.DataValue = ConversionTypeEnum.NorthernAccess
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Portage"
    vValueListItem.DataValue = ConversionTypeEnum.Portage
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Generic CSV"
    vValueListItem.DataValue = ConversionTypeEnum.Generic2
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "Generic CSV2"
    ' "Generic CSV2" is stored as ConversionTypeEnum.PelteVia, not as a Generic value.
    vValueListItem.DataValue = ConversionTypeEnum.PelteVia
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "ILEADS"
    vValueListItem.DataValue = ConversionTypeEnum.ILEADS
    cmbConversionFormat.Items.Add(vValueListItem)

    vValueListItem = New Infragistics.Win.ValueListItem
    vValueListItem.DisplayText = "KCS"
    ' "KCS" is stored as ConversionTypeEnum.Meldarel.
    vValueListItem.DataValue = ConversionTypeEnum.Meldarel
    cmbConversionFormat.Items.Add(vValueListItem)


    ' Always selects the first entry, whatever format was chosen before.
    cmbConversionFormat.SelectedIndex = 0
  End Sub

End Class
