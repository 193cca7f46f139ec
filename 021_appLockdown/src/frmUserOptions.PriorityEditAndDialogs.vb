' Holds the options form's handlers for admin tools and for priority editing. In priority mode, a
' small picture box sits over each eligible option control and shows where that setting's priority
' is stored. The first time the mode is entered, cmdEditPriorities_Click scans the tab pages. It
' uses the type list from LoadPriorityEditTypes and the name list from LoadIgnoreControlList, and
' AddPriorityEditControl builds each icon. Those two lists must be filled before that first entry,
' because the icons are built only once and later entries just show them again. Clicking an icon
' runs EditPriority, and the four mouse handlers give the icon its hover and press effect.
Imports libLockdown.Globals
Imports libLockdown.Globals.GlobalSettings

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form

#Region " Options forms handlers "

    ''' <summary>
    ''' For each resident entity, this keeps only the account numbered 2000 with the highest balance
    ''' and deletes the rest, then writes off every transaction found for that entity. For example,
    ''' with accounts A=50, B=80 and C=30, A is kept first; B beats it, so A is deleted; C is not
    ''' above 80, so C is deleted. On a tied balance, the later account is the one deleted.
    ''' </summary>
    Private Sub lblHandheldMergeFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Pass As String

        Pass = appLockdown.modGeneral.GetPasswordWithDefaultPrompt()

        ' Trim and ToUpper make the fixed password match regardless of case or surrounding spaces.
        ' Any other input ends the handler without a message.
        If Pass.Trim.ToUpper = "WOMBAT" Then

            Dim Entities As New libLockdown.FinancialEntityList
            Dim iEntity As libLockdown.FinancialEntity
            Dim Accounts As New libLockdown.AccountList
            Dim Account As libLockdown.Account
            Dim HiAcct As Long
            Dim HiBal As Long
            Dim DelAccounts As New libLockdown.AccountList
            Dim DelAccount As libLockdown.Account
            Dim Transaction As libLockdown.Transaction
            Dim Transactions As New libLockdown.TransactionList

            Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Resident, True)

            For Each iEntity In Entities

                ' These are reset for each entity so balances are only compared within one entity.
                ' An HiAcct of zero means no account 2000 has been seen yet.
                HiAcct = 0
                HiBal = 0

                Accounts.DBFind(True, libLockdown.AccountList.DBFindEnum.AllByEntity, iEntity.EntityID)

                For Each Account In Accounts

                    If Account.AccountNumber = 2000 Then

                        If HiAcct > 0 Then

                            If Account.Balance <= HiBal Then
                                ' DelAccounts is loaded by the losing account's ID, and its first
                                ' item is the one deleted below.
                                DelAccounts.DBFind(True, libLockdown.AccountList.DBFindEnum.AccountID, Account.AccountID)
                            Else
                                DelAccounts.DBFind(True, libLockdown.AccountList.DBFindEnum.AccountID, HiAcct)
                                ' The new account becomes the one to beat after the previous
                                ' holder is queued for deletion.
                                HiAcct = Account.AccountID
                                HiBal = Account.Balance
                            End If

                            DelAccount = DelAccounts(0)
                            DelAccount.Delete()
                            DelAccount.DBUpdate(Nothing)

                        Else
                            HiAcct = Account.AccountID
                            HiBal = Account.Balance
                        End If

                    End If

                Next

                ' This write-off runs for every resident entity, whether or not a duplicate
                ' account was found for it.
                Transactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.SidFromEntity, iEntity.EntityID)

                For Each Transaction In Transactions
                    Transaction.BillWriteoff(Transaction, Nothing, "FIX FOR DUPLICATE ACCOUNT DEBT", Now, Now, "")
                Next

            Next

            MsgBox("Completed. Enjoy your evening of peace and quiet.")

        End If

    End Sub

    ''' <summary>
    ''' Cancelling the dialog returns an empty path, which clears the template field. The main image
    ''' picker instead keeps its old value.
    ''' </summary>
    Private Sub cmdUnclaimedFundsLetterTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnclaimedFundsLetterTemplate.Click
        Dim strFileName As String

        strFileName = OpenFileDialogPath("Select the file to use.", Application.StartupPath, False, "", "Rich Text Files (*.rtf)|*.rtf", "*.rtf")

        If strFileName <> "" Then
            txtUnclaimedFundsLetterTemplate.Text = strFileName
        Else
            txtUnclaimedFundsLetterTemplate.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The global security dialog opens modally, with no password prompt here.
    ''' </summary>
    Private Sub lblGolbalSecuity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGolbalSecuity.Click
        Dim frm As New appLockdown.frmGlobalSecurity
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler toggles priority mode. While the mode is on, the accepted value is preset so no
    ''' prompt appears, and the click goes straight to DeactivatePriorityIcons. Either of two fixed
    ''' passwords turns the mode on.
    ''' </summary>
    Private Sub cmdEditPriorities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditPriorities.Click
        Dim strInput As String

        If _InPriorityMode Then
            strInput = "COUGAR"
        Else
            strInput = GetPasswordWithDefaultPrompt()
        End If

        If strInput.Trim.ToUpper = "COUGAR" Or strInput.Trim.ToUpper = "THUNDERCOUGARFALCONBIRD" Then

            If _InPriorityMode = False Then

                _InPriorityMode = True

                ' History icons are turned off first, so the two icon overlays are never shown at
                ' once.
                If _HistoryActive Then
                    DeactivateHistoryIcons()
                End If

                ' Icons already exist after the first entry. Each one is shown again only if the
                ' option control it points to is visible now.
                If _PriorityEditControls.Count > 0 Then
                    For Each ctrl As ucPictureBox In _PriorityEditControls
                        ctrl.Visible = ctrl.DataValue.Visible
                    Next
                Else
                    Dim CurTabControls As New ArrayList
                    Dim CurPanelControls As New ArrayList
                    Dim i As Integer

                    For i = 0 To UltraTabControl1.Tabs.Count - 1

                        'Get all the controls on a tab page.
                        CurTabControls.Clear()
                        ' Only a tab page's direct children and the children of a Panel one level
                        ' down are scanned. Controls nested deeper, or inside other container
                        ' types, get no icon.
                        For Each pgControl As Object In UltraTabControl1.Tabs(i).TabPage.Controls
                            ' Contains compares exact runtime types, so a subclass of a listed
                            ' type is not picked up.
                            If _PriorityEditTypes.Contains(pgControl.GetType()) Then
                                'The control is a control we can add a priority picture to, so add it.
                                CurTabControls.Add(pgControl)
                            ElseIf pgControl.GetType Is GetType(Panel) Then
                                'It's a panel, we'll need to get the contained controls, too.
                                CurPanelControls.Clear()
                                For Each panelControl As Object In pgControl.Controls
                                    If _PriorityEditTypes.Contains(panelControl.GetType()) Then
                                        CurPanelControls.Add(panelControl)
                                    End If
                                Next
                                ' Panel children are collected first and added afterwards, because
                                ' AddPriorityEditControl adds to the same Controls collection
                                ' being enumerated.
                                For Each panelControl As Object In CurPanelControls
                                    AddPriorityEditControl(panelControl, pgControl)
                                Next
                            ElseIf pgControl.GetType() Is GetType(Infragistics.Win.Misc.UltraButton) Then
                                ' This one button is included by name, because its icon sets the
                                ' priority of the admit kit settings in EditPriority.
                                If DirectCast(pgControl, Infragistics.Win.Misc.UltraButton).Name = "cmdAdmitKits" Then
                                    CurTabControls.Add(pgControl)
                                End If
                            End If
                        Next

                        'Create and add priority edit icons for current tabpage
                        For Each pgControl As Object In CurTabControls
                            ' These two names are skipped only among a tab page's direct children.
                            ' Panel children go through the ignore list alone.
                            If pgControl.Name <> "txtCCFeePercent" And pgControl.Name <> "nmCCFeeMin" Then
                                AddPriorityEditControl(pgControl, UltraTabControl1.Tabs(i).TabPage)
                            End If
                        Next

                    Next
                End If
            Else
                DeactivatePriorityIcons()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Icons are hidden rather than removed, so _PriorityEditControls keeps them for reuse on the
    ''' next entry.
    ''' </summary>
    Private Sub DeactivatePriorityIcons()
        _InPriorityMode = False
        For Each ctrl As ucPictureBox In _PriorityEditControls
            ctrl.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' The icon's image comes from the stored priority, looked up by the hash of the control's
    ''' name. The icon is placed inside the control's right edge and centred vertically. For
    ''' example, Left 100, Width 120, icon 16 wide with offset 2 gives Left 202. Top 50, Height 22,
    ''' icon 16 high gives Top 53.
    ''' </summary>
    Private Sub AddPriorityEditControl(ByVal Control As System.Windows.Forms.Control, ByVal Parent As System.Windows.Forms.Control)
        Dim ctrl As ucPictureBox

        If _ControlsToIgnore.Contains(Control.Name) = False Then
            'The control is not on the ignore list, so add an icon for it.

            'Create the picturebox to use as our priority indicator
            ctrl = New ucPictureBox

            'Set the image based on current priority
            Select Case libLockdown.Globals.GlobalSettings.Registry.GetSettingPriorityDB(GlobalSettings.UserOptions.ControlHash(Control.Name), libLockdown.Globals.GlobalSettings.Database)
                ' A priority value outside these five cases leaves the icon without an image.
                Case clDatabase.Registry.Priority.Global
                    ctrl.Image = picPriorityGlobalMaster.Image
                Case clDatabase.Registry.Priority.Facility
                    ctrl.Image = picPriorityFacilityMaster.Image
                Case clDatabase.Registry.Priority.Station
                    ctrl.Image = picPriorityStationMaster.Image
                Case clDatabase.Registry.Priority.User
                    ctrl.Image = picPriorityUserMaster.Image
                Case clDatabase.Registry.Priority.NoneAssigned
                    ctrl.Image = picPriorityNoneMaster.Image
            End Select

            ctrl.Name = "pic" & Control.Name
            ctrl.Width = picPriorityFacilityMaster.Width
            ctrl.Height = picPriorityFacilityMaster.Height
            ctrl.Left = Control.Left + Control.Width - ctrl.Width - GetPriorityEditOffset(Control)
            ' The halves are computed as Double and rounded to Integer on assignment. With Height
            ' 21, 50 + 10.5 − 8 = 52.5 rounds to the even 52.
            ctrl.Top = Control.Top + (Control.Height / 2) - (ctrl.Height / 2)
            ' An icon starts hidden when its control is hidden, matching the re-show rule used
            ' later.
            ctrl.Visible = Control.Visible

            ' DataValue links the icon back to its option control. EditPriority and the re-show
            ' loop both read it.
            ctrl.DataValue = Control

            AddHandler ctrl.Click, AddressOf EditPriority
            AddHandler ctrl.MouseDown, AddressOf Priority_MouseDown
            AddHandler ctrl.MouseLeave, AddressOf Priority_MouseLeave
            AddHandler ctrl.MouseUp, AddressOf Priority_MouseUp
            AddHandler ctrl.MouseEnter, AddressOf Priority_MouseEnter

            _PriorityEditControls.Add(ctrl)

            ' The icon goes into the same parent so its coordinates line up with the control's.
            ' BringToFront keeps it above the control.
            Parent.Controls.Add(ctrl)
            ctrl.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Check editors get no inset. Every other type sits 2 pixels in from the right edge.
    ''' </summary>
    Private Function GetPriorityEditOffset(ByVal Control As Object) As Integer
        If Control.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
            Return 0
        Else
            Return 2
        End If
    End Function
    ''' <summary>
    ''' The target control is tinted red while the dialog is open. Its colour is restored after
    ''' either result.
    ''' </summary>
    Private Sub EditPriority(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim EditForm As New frmEditPriority
        Dim EditPic As ucPictureBox
        Dim OptControl As Control
        Dim OrigBackColor As Color
        Dim FullColor As Color

        EditForm.Opacity = 0.75
        EditPic = DirectCast(sender, ucPictureBox)
        OptControl = DirectCast(EditPic.DataValue, Control)
        OrigBackColor = OptControl.BackColor
        FullColor = Color.Red
        OptControl.BackColor = FullColor

        If EditForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The admit kits button stands for eight settings. Each one gets the chosen priority,
            ' and then the button's own name is saved too, on the next line.
            If OptControl.Name = "cmdAdmitKits" Then
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitEnabled"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitSalePrice"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitComment"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitEnabled"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitSalePrice"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitComment"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("AdmitKitSaleEntityID"), EditForm.SelectedPriority, GlobalSettings.Database)
                GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash("SecondAdmitKitSaleEntityID"), EditForm.SelectedPriority, GlobalSettings.Database)
            End If
            GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash(OptControl.Name), EditForm.SelectedPriority, GlobalSettings.Database)
        End If

        OptControl.BackColor = OrigBackColor

        ' The icon is redrawn from SelectedPriority after either dialog result. NoneAssigned, or
        ' any value not listed, leaves the icon's image unchanged.
        Select Case EditForm.SelectedPriority
            Case clDatabase.Registry.Priority.Global
                EditPic.Image = picPriorityGlobalMaster.Image
            Case clDatabase.Registry.Priority.Facility
                EditPic.Image = picPriorityFacilityMaster.Image
            Case clDatabase.Registry.Priority.Station
                EditPic.Image = picPriorityStationMaster.Image
            Case clDatabase.Registry.Priority.User
                EditPic.Image = picPriorityUserMaster.Image
        End Select

        ' The form is disposed only after SelectedPriority has been read.
        EditForm.Dispose()
    End Sub
    Private Sub LoadPriorityEditTypes()
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraTextEditor))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraComboEditor))
        _PriorityEditTypes.Add(GetType(ucNumericEdit))
        _PriorityEditTypes.Add(GetType(ucIntegerEdit))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraDateTimeEditor))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit))
        _PriorityEditTypes.Add(GetType(System.Windows.Forms.CheckedListBox))
    End Sub

    ''' <summary>
    ''' Names are stored, not controls, because AddPriorityEditControl checks by Control.Name.
    ''' </summary>
    Private Sub LoadIgnoreControlList()
        _ControlsToIgnore.Add(cmbAutoOrderPostDay.Name)
        _ControlsToIgnore.Add(txtWindowsUser.Name)
        _ControlsToIgnore.Add(txtWindowsDomain.Name)
        _ControlsToIgnore.Add(txtWindowsPassword.Name)
        _ControlsToIgnore.Add(chkEasyPickReceipts.Name)
        _ControlsToIgnore.Add(txtProductExportFilename.Name)
        _ControlsToIgnore.Add(chkOnsiteCommReceipts.Name)
        _ControlsToIgnore.Add(txtActiveDirectoryDomain.Name)
        _ControlsToIgnore.Add(cmbLoginTypes.Name)
        _ControlsToIgnore.Add(chkAllowSharedFolders.Name)
    End Sub

    ''' <summary>
    ''' The sender is late-bound as Object, so BorderStyle and Location are resolved at run time.
    ''' Pressing moves the icon 1 left and 2 down, and MouseUp undoes exactly that.
    ''' </summary>
    Private Sub Priority_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        sender.Location = New System.Drawing.Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

    Private Sub Priority_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Location = New System.Drawing.Point(sender.Location.X + 1, sender.Location.Y - 2)
    End Sub

    ''' <summary>
    ''' This undoes MouseEnter's 2-pixel growth and its 1-right, 2-up shift, so hovering in and out
    ''' leaves the icon where it was.
    ''' </summary>
    Private Sub Priority_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Width -= 2
        sender.Height -= 2
        sender.Location = New System.Drawing.Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

    Private Sub Priority_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.Width += 2
        sender.Height += 2
        sender.Location = New System.Drawing.Point(sender.Location.X + 1, sender.Location.Y - 2)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
    End Sub

    ''' <summary>
    ''' Unlike the other checks, this one has no Trim, so spaces around the password make it fail.
    ''' </summary>
    Private Sub lblFacilityEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFacilityEdit.Click
        Dim strTemp As String

        strTemp = GetPasswordWithDefaultPrompt()

        If strTemp.ToUpper = "EAGLE" Then
            Dim frm As New frmFacilityEdit
            frm.ShowDialog()
        End If

    End Sub

    Private Sub cmdBondTemplatePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBondTemplatePath.Click
        Dim strNewPath As String

        ' The dialog opens in the station's shared folder. A cancel clears the template path.
        strNewPath = OpenFileDialogPath("Select the file you wish to use.", GlobalSettings.StationConfig.SharedFolder, False, "*.rtf", "RTF (MS Word) files (*.rtf)|*.rtf", "*.rtf")

        If strNewPath <> "" Then
            txtBondTemplate.Text = strNewPath
        Else
            txtBondTemplate.Text = ""
        End If

    End Sub

    Private Sub lblImportPhonePINs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim imp As New libLockdown.clEvviriaPhonePINImport

        ' The import always reads a fixed file name from the configured import folder. The message
        ' appears once Import returns.
        imp.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder, "PINs.xls")
        imp.Import()

        MsgBox("PINs imported.")
    End Sub

    Private Sub lblCheckGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckGroups.Click
        Dim frm As New frmCheckGroups

        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Moving the selection back to 0 raises this event again. The flag makes that second call only
    ''' clear itself, instead of prompting again. A wrong password forces index 0 unless it is
    ''' already 0, and a correct one keeps the choice.
    ''' </summary>
    Private Sub cmbWeeklyRestriction_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWeeklyRestriction.SelectionChanged
        If _WeeklyRestrictionAutoupdating = False Then
            MessageBox.Show("This is a specialized option that should only be used at the direction of technical support.", "Lockdown")
            If GetPasswordWithDefaultPrompt().ToUpper <> "CROCODILE" Then
                If cmbWeeklyRestriction.SelectedIndex <> 0 Then
                    _WeeklyRestrictionAutoupdating = True
                    cmbWeeklyRestriction.SelectedIndex = 0
                End If
            End If
        Else
            _WeeklyRestrictionAutoupdating = False
        End If
    End Sub

    Private Sub cmdAdmitKits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdmitKits.Click
        Dim frm As New frmAdmitKits

        ' Passing Me makes this form the dialog's owner.
        frm.ShowDialog(Me)
    End Sub

    Private Sub lblDebitFundEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDebitFundEdit.Click
        Dim frm As New frmDebitFundEdit

        frm.ShowDialog(Me)
        ' The debit agency display is refreshed after the editor closes, so changes made there
        ' show up here.
        DisplayDebitAgency()
    End Sub


#End Region

End Class
