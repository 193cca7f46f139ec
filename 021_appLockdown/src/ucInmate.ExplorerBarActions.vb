' Runs whichever action-bar item was clicked on the resident screen by matching its Key in one
' large Select Case, after a re-entry flag and a check that a saved resident is loaded. Most cases
' read the selected rows of the bond, debt, hold or payment grid, reload the matching transactions
' from the database, run a dialog or a Transaction method, print receipts and then redraw the
' affected grid through DisplayDebt, DisplayBonds, DisplayHolds or DisplayPayments. Release runs a
' chain of checks, then a property step, and hands the last step to the main form's
' ResidentReleaseDisburse, clearing the screen only on OK. Close runs a shorter chain, calls
' ReleaseResidentOrig and then clears the screen. Two flags, _bExplorerBarToolClicked and
' Transaction._ReleaseInProgress, are shared state that the Finally resets on every exit. After
' any action that leaves a saved resident loaded, the PreRelease item, the release display, the
' status panel and the open transaction list are refreshed.
Imports libLockdown
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports clDatabase
Imports System.ComponentModel
Imports System.IO
Imports Infragistics.Win

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs the action menu item clicked on the resident screen. Every action except PreBookingEdit
    ''' needs a saved resident. Afterwards, while a resident remains loaded, the PreRelease item,
    ''' the release display and the status panel are refreshed.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' The guard, the resident check and every case sit inside this one Try. An exception from
        ' any action that does not catch it locally reaches the Catch below, and the Finally still
        ' resets both shared flags.
        Try

            ' This is a re-entry guard. A click that arrives while this handler is still running
            ' (its modal dialogs keep pumping messages) is ignored. The Finally block resets the
            ' flag on every path, including each Exit Sub.
            If _bExplorerBarToolClicked = False Then
                _bExplorerBarToolClicked = True

                ' An EntityID below 1 means no saved resident is loaded. PreBookingEdit is exempt
                ' because it can open without one.
                If Me._Inmate.EntityID < 1 AndAlso e.Item.Key <> "PreBookingEdit" Then
                    ' IsSSNValid separates a resident who was entered but not saved from no
                    ' resident at all.
                    If Me._Inmate.IsSSNValid Then
                        ' Both messages stop the action before the Select. No case runs, the
                        ' refresh that closes the method is skipped, and only the Finally
                        ' executes.
                        MsgBox("Save the resident first.", MsgBoxStyle.Information)
                    Else
                        MsgBox("Please select a resident first.", MsgBoxStyle.Information)
                    End If
                    Exit Sub
                End If

                ' Each Case string must equal the Key given to the item on the action bar, exactly
                ' as spelled. Other handlers also call this method directly: the bond grid's
                ' double-click passes the View Bond item, and the debt Export link builds a bare
                ' item keyed ExportDebt. A key with no matching Case does nothing, but the refresh
                ' after the Select still runs.
                Select Case e.Item.Key
                    Case "Receive Money"
                        ' Receive Money, Receive And Bill and Kiosk Entry all pass the resident to
                        ' the main form's InmateAdd. Each uses the Deposit task, and the sixth
                        ' argument is the opposite of EnableHoldInterface. They differ only in the
                        ' trailing arguments: Receive And Bill adds False and True, and Kiosk
                        ' Entry adds True.
                        CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, Nothing, False, False, Not Globals.GlobalSettings.UserOptions.EnableHoldInterface, frmAdd.PaymentTasks.Deposit)
                        ' The screen is refreshed after a deposit only when payment plans are
                        ' enabled.
                        If _PaymentPlansEnabled Then
                            ' When payment plans are off the screen is not reloaded here. The
                            ' common refresh after the Select still updates the release display,
                            ' the status panel and the open transaction list.
                            Me.DisplayInmateInfo()
                        End If

                    Case "Receive And Bill"
                        CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, Nothing, False, False, Not Globals.GlobalSettings.UserOptions.EnableHoldInterface, frmAdd.PaymentTasks.Deposit, False, True)
                    Case "Write Checks"
                        ' InmateCheck, like InmateBill and ResidentBillCombo below, runs on the
                        ' main form with the resident and True. Nothing here redraws the grids
                        ' afterwards apart from the common refresh.
                        CType(Me.ParentForm, Form1).InmateCheck(_Inmate, True)
                    Case "Debit Disburse"
                        ' The main form stays faded while the modal disbursement dialog is open
                        ' and is restored once the dialog returns.
                        CType(Me.ParentForm, Form1).DisplayFade()
                        Dim dlg As New frmDebitDisburse
                        dlg.Resident = _Inmate
                        dlg.SetPrimaryEntity(_Inmate, True)
                        dlg.ShowDialog(Me)
                        CType(Me.ParentForm, Form1).RemoveFade()

                    Case "Billing"
                        CType(Me.ParentForm, Form1).InmateBill(_Inmate, True)
                    Case "Combo Bill"
                        CType(Me.ParentForm, Form1).ResidentBillCombo(_Inmate, True)
                    Case "Sell Crafts"
                        Try
                            ' This case catches its own errors. A failed sale shows a short sale
                            ' message with the exception's Message, rather than the full exception
                            ' text the outer Catch would print.
                            Dim payDlg As New appLockdown.frmMerchandiseSale
                            payDlg.SingleEntry = True
                            payDlg.SetPrimaryEntity(Inmate, True)
                            payDlg.ShowDialog()
                        Catch ex As Exception
                            MessageBox.Show("There was an error processing the sale: " & ex.Message, "Lockdown")
                        End Try
                    Case "Release"
                        ' The flag is set for the whole release and cleared at the end of the
                        ' case. The Finally block also clears it, so every Exit Sub below leaves
                        ' it False.
                        Transaction._ReleaseInProgress = True
                        Dim residentList As New FinancialEntityList()
                        Dim rl As New RestrictionList()
                        ' The lookup is limited to the primary resident restriction. No match
                        ' means the resident is outside the user's facility, and nothing else is
                        ' attempted.
                        rl.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
                        ' The search looks for this resident's EntityID alone, filtered by the
                        ' restriction loaded just above. The only thing read from the result is
                        ' the number of matches.
                        residentList.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityID, Inmate.EntityID, Nothing, Nothing, rl)
                        If residentList.Count = 0 Then
                            MessageBox.Show("This resident is not in your facility.  Contact a user at that facility, or an administrator to release this resident.")
                        Else
                            ' The counter and the name list gather every account outside the cash
                            ' drawer that still holds money. They feed the message shown before
                            ' the confirmation.
                            Dim iNumWithSavings As Integer = 0
                            Dim sWithSavings As String = ""
                            'check for a smart card that is currently assigned and allow the user to release it
                            Dim smartcard As ResidentProperty = modSmartCards.GetAssignedSmartCard(Inmate)
                            ' The removal dialog is offered once, and the card is looked up again
                            ' afterwards. If a card is still assigned, the release stops.
                            If smartcard IsNot Nothing Then
                                MsgBox("The resident has a Smart Card currently assigned to their account.  You must remove it prior to releasing the resident.")
                                ' The removal dialog opens with the resident set, centred on its
                                ' parent. Its result is not read. The card assignment is looked up
                                ' again instead, so closing the dialog without removing the card
                                ' is caught by the second check.
                                Dim frm As New frmResidentSmartCardRelease
                                frm.Resident = _Inmate
                                frm.StartPosition = FormStartPosition.CenterParent
                                frm.ShowDialog(Me)
                                smartcard = modSmartCards.GetAssignedSmartCard(Inmate)
                                If smartcard IsNot Nothing Then
                                    MsgBox("The resident has a Smart Card currently assigned to their account.  You must remove it prior to releasing the resident.")
                                    ' Leaving here means the resident is not released and nothing
                                    ' has changed. The Finally clears _ReleaseInProgress.
                                    Exit Sub
                                End If
                            End If
                            'Forcing user to pay off per diem card when releasing a resident.
                            Dim propertyGroupID As Integer = Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID
                            Dim perDiemProperty As ResidentPropertyList
                            ' A group ID of zero or less turns the per diem check off.
                            If propertyGroupID > 0 Then
                                ' Any item this call returns for the per diem group forces the
                                ' graduation question below. With an empty list the release goes
                                ' straight on to the savings scan.
                                perDiemProperty = _Inmate.GetActivePropertyByGroup(propertyGroupID)
                                If perDiemProperty.Count > 0 Then
                                    ' Declining graduation ends the release. Without a direct
                                    ' deposit card, a Yes answer goes straight on to the rest of
                                    ' the release and nothing is graduated.
                                    If MessageBox.Show("This resident has an active Per Diem Debit card and must go through the program graduation before being released.  Would you like to do this now?", "Per Diem Cards", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                        'First we need to check if they have a direct deposit card
                                        Dim directDepositProperty As ResidentPropertyList = _Inmate.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID)
                                        ' The graduation prompt and steps here match the Graduate
                                        ' case further down, so a change to one should be made to
                                        ' the other.
                                        If directDepositProperty.Count > 0 Then
                                            Dim cardVoid As DialogResult = MessageBox.Show("This will void the resident's per diem card and move its remaining funds to the residents balance in Lockdown. " & vbCrLf &
                                                                                           "It will then graduate the resident's direct deposit card to a standard release card." & vbCrLf &
                                                                                           "Are you sure you want to do this?", "Graduate", MessageBoxButtons.YesNo)
                                            If cardVoid = DialogResult.Yes Then
                                                ' The steps run in the order the prompt describes:
                                                ' the per diem card is unloaded before the direct
                                                ' deposit card is graduated. Only the first direct
                                                ' deposit card in the list is graduated.
                                                _Inmate.UnloadWorkReleaseCardCaldenex(Nothing)
                                                libLockdown.DebitCardsTokenized.WorkReleaseGraduate(directDepositProperty.Item(0).ItemNumber)
                                                MessageBox.Show("Work Release graduation complete.")
                                            Else
                                                ' Answering No to the void prompt also ends the
                                                ' release. When a direct deposit card is present,
                                                ' both questions must be answered Yes for the
                                                ' release to continue.
                                                Exit Sub
                                            End If
                                        End If
                                    Else
                                        Exit Sub
                                    End If
                                End If
                            End If

                            'check for savings
                            For Each bank As BankAccount In Globals.GlobalSettings.BankAccountsAll
                                ' The cash drawer's account is left out of the scan, so only other
                                ' bank accounts can appear in the message.
                                If Not bank.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID Then
                                    ' The resident's primary savings account is tested with
                                    ' GetPrimaryAccountBalance and counts for any value other than
                                    ' zero, negative included. Continue For then skips the
                                    ' release-balance test below for that account.
                                    If Inmate.PrimarySavingsBankAccountID = bank.BankAccountID Then
                                        If Inmate.GetPrimaryAccountBalance(bank.BankAccountID) <> 0 Then
                                            iNumWithSavings += 1
                                            sWithSavings = sWithSavings & vbLf & bank.AccountName
                                        End If
                                        Continue For
                                    End If
                                    ' Every other account counts only when GetReleaseBalance is
                                    ' above zero. Example: a primary savings balance of 1500 and
                                    ' another account with a release balance of 200 list both
                                    ' names and use the plural message. A release balance of -50
                                    ' would not be counted.
                                    If Inmate.GetReleaseBalance(bank.BankAccountID, 0, False) > 0 Then
                                        iNumWithSavings += 1
                                        sWithSavings = sWithSavings & vbLf & bank.AccountName
                                    End If
                                End If
                            Next
                            ' This is informational only; funds in other accounts do not block the
                            ' release. Each account name was prefixed with a line feed, so the
                            ' list starts on its own line.
                            If iNumWithSavings > 0 Then
                                ' The two wordings differ only in "account" versus "accounts". The
                                ' names follow on separate lines because each was added after a
                                ' line feed.
                                If iNumWithSavings > 1 Then
                                    MessageBox.Show("This Resident has funds in the accounts " & sWithSavings & ".", "Lockdown")
                                Else
                                    MessageBox.Show("This Resident has funds in the account " & sWithSavings & ".", "Lockdown")
                                End If
                            End If

                            ' No and Cancel both end the release without a message.
                            Dim releaseResult As MsgBoxResult = MsgBox("Release resident " & _Inmate.DisplayName & "?", MsgBoxStyle.YesNoCancel, "Confirm Release")
                            ' A Yes here only starts the remaining checks. The payroll, deposit
                            ' and bond checks can still stop the release, and none of them changes
                            ' anything before the property step.
                            If releaseResult = MsgBoxResult.Yes Then
                                'first check for unpaid payroll
                                Dim proplist As New ResidentPropertyList
                                ' bCanContinue collects the payroll and deposit results. Once a
                                ' check sets it False, it stays False for the rest of the case.
                                Dim bCanContinue As Boolean = True

                                ' The property list is loaded up front for the property step. It
                                ' holds every item, including the card groups that are filtered
                                ' out later.
                                proplist.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityID, _Inmate.EntityID, 0, 0)

                                If Globals.GlobalSettings.UserOptions.RequirePayrollBeforeRelease Then


                                    ' Unpaid payroll blocks the release and opens the payment
                                    ' screen with this resident set for release. The release is
                                    ' not resumed from here.
                                    If Inmate.HasUnpaidPayroll Then
                                        ' The payroll block does not exit; it only clears
                                        ' bCanContinue. The deposit check below therefore still
                                        ' runs and shows its own messages before the release
                                        ' stops.
                                        bCanContinue = False
                                        MessageBox.Show("This resident has unpaid payroll that must be paid before release.")
                                        ' DirectCast requires ShowScreen to return a
                                        ' ucResidentWorkerPayment; any other type throws to the
                                        ' outer Catch. The resident is set as ResidentForRelease
                                        ' before Start is called, and this handler does not wait
                                        ' for the payment to finish.
                                        Dim pay As ucResidentWorkerPayment = DirectCast(TFGlobals.MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.JobPayment, False), ucResidentWorkerPayment)
                                        pay.ResidentForRelease = Inmate
                                        pay.Start()
                                    End If
                                End If
                                ' The DepositTransactionsByParentEntityToBeRanned query loads this
                                ' resident's deposits for the check below. An empty list skips the
                                ' check entirely.
                                Dim trndepranned As New TransactionList
                                trndepranned.DBFind(True, TransactionList.DBFindEnum.DepositTransactionsByParentEntityToBeRanned, _Inmate.EntityID)

                                ' we have a deposit transaction with a rann check/
                                If trndepranned.Count > 0 Then

                                    Dim trnList As New TransactionList
                                    Dim trnDetailList As New TransactionDetailList
                                    Dim paymentError As String = String.Empty

                                    ' Only cleared deposits are checked. The loop keeps going
                                    ' after an error, so every message is shown before the release
                                    ' is blocked.
                                    For Each trndepposit As Transaction In trndepranned
                                        If trndepposit.IsCleared Then
                                            ' CheckForMissingPayments returns String.Empty when
                                            ' nothing is missing and otherwise the text shown to
                                            ' the user. Two failing cleared deposits therefore
                                            ' give two messages.
                                            paymentError = trndepposit.CheckForMissingPayments(_Inmate, Nothing)
                                            If paymentError <> String.Empty Then
                                                MsgBox(paymentError, MsgBoxStyle.Exclamation, "Release Not Allowed")
                                                bCanContinue = False
                                            End If

                                        End If
                                    Next
                                End If

                                ' AndAlso short-circuits here. Once an earlier check has blocked
                                ' the release, CheckActiveBondsAndSettings is never called, so
                                ' none of its prompts or messages appear.
                                bCanContinue = bCanContinue AndAlso CheckActiveBondsAndSettings("Release")

                                If bCanContinue Then
                                    'this section added to alert users if there is an bond cancelled within the last hour
                                    Dim bondCancellationTransaction As New TransactionList
                                    ' The BondsRecentlyCancelledByEntityID query decides which
                                    ' cancellations count as recent. The prompt tells the user
                                    ' this means within the last hour.
                                    bondCancellationTransaction.DBFind(True, TransactionList.DBFindEnum.BondsRecentlyCancelledByEntityID, _Inmate.EntityID)

                                    ' Any row returned needs an explicit confirmation, and only
                                    ' Yes continues.
                                    If bondCancellationTransaction.Count > 0 Then
                                        Dim reply As MsgBoxResult
                                        reply = Nothing
                                        reply = MsgBox("The resident has had a bond cancelled on their account within the last hour.  If this bond was cancelled outside of Lockdown then payments may not have been applied toward it.  " &
                                                       "Are you sure you would like to release this resident?", MsgBoxStyle.YesNo)
                                        If reply = MsgBoxResult.Yes Then
                                            'Continue to release the resident
                                        Else
                                            ' Declining here ends the release after every check
                                            ' has passed, but before any property, signature or
                                            ' disbursement step has run.
                                            Exit Sub
                                        End If
                                    End If
                                    Dim tl As New TransactionList
                                    ' The unreleased holds are loaded fresh from the database for
                                    ' this warning, rather than reusing the Holds list shown on
                                    ' the Holds tab.
                                    tl.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByEntityID, Inmate.EntityID)
                                    ' Unreleased holds are reported but do not stop the release.
                                    If tl.Count > 0 Then
                                        MessageBox.Show("This inmate has unreleased holds.", "Lockdown")
                                    End If
                                    ' The released credit cards message appears here, before
                                    ' property is handled. The Close case shows the same message
                                    ' after its release call succeeds.
                                    DisplayReleasedCreditCardsMessage()
                                    ' Stored credit cards and both work release card groups are
                                    ' filtered out. They are not counted for the prompt, and the
                                    ' loop below neither releases nor returns them.
                                    proplist.ActivateFilter(String.Format("PropertyGroupID NOT IN ({0}, {1}, {2})", Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID, Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID, Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID), "", DataViewRowState.CurrentRows)
                                    'checks if the resident has any property assigned to them in Lockdown
                                    ' if they have property assigned to them and the property release warning is 
                                    ' set to true they will be prompted to release the property.  If not, then their 
                                    ' property is automatically released.
                                    If Not (proplist.Count >= 1 AndAlso Globals.GlobalSettings.UserOptions.PropertyReleaseWarning) OrElse
                                        MessageBox.Show("This resident has property.  Would you like to release " &
                                                        "the property as well?", "Release Resident", MessageBoxButtons.YesNo,
                                                        MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                                        ' The If above is entered when no question is needed (no
                                        ' filtered items, or the warning option is off) or when
                                        ' the user answers Yes. This test then skips all property
                                        ' work when the filtered list is empty. Example: with the
                                        ' warning off and three items, no question is asked and
                                        ' all three are handled.
                                        If proplist.Count > 0 Then
                                            Dim bResidentPropertyReleased As Boolean = False
                                            ' One date and two batch GUIDs are shared by every
                                            ' item, so each receipt printed below covers its whole
                                            ' batch.
                                            Dim dtReturnedBatchDate As Date = DateNow()
                                            ' Items given to the resident are recorded under
                                            ' guidReleaseBatch, and items returned to inventory
                                            ' under guidReturnBatch. Each batch has its own
                                            ' receipt below.
                                            Dim guidReleaseBatch As Guid = Guid.NewGuid
                                            Dim guidReturnBatch As Guid = Guid.NewGuid
                                            ' At this point the flag carries the
                                            ' RequireSignatureForProperty setting.
                                            bResidentPropertyReleased = Globals.GlobalSettings.UserOptions.RequireSignatureForProperty

                                            ' When signatures are required, a station without a
                                            ' signature device can go on only for a user with the
                                            ' AcceptMilitaryFormattedForms flag. For anyone else
                                            ' the release ends here.
                                            If bResidentPropertyReleased AndAlso Not Globals.GlobalSettings.UserOptions.SignatureDeviceAttached AndAlso Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PropertyOverrides) Then
                                                ' The user flag tested is PropertyOverrides. A user
                                                ' who holds it skips this message and reaches the
                                                ' signature step with no device attached.
                                                MsgBox("This station does not have a signature device attached.  You need to either attach one or use a different station to continue.")
                                                Exit Sub
                                            End If

                                            ' Release property
                                            Dim groups As New PropertyGroupList
                                            ' Group rows are loaded only for the group IDs that
                                            ' appear in the filtered list. Each item's group must
                                            ' be found here, because pg is used below without a
                                            ' Nothing check.
                                            groups.DBFind(PropertyGroupList.DBFindEnum.ByIDList, proplist.BuildIDList(ResidentPropertyList.IDListTypeEnum.PropertyGroupID))
                                            Dim sbIventoryTrackedGroups As New System.Text.StringBuilder
                                            For Each grp As PropertyGroup In groups
                                                ' Tracked group names are added to the builder one
                                                ' per line, and a non-empty builder is what raises
                                                ' the inventory question. Groups named Tools and
                                                ' Radios would appear on two lines under the prompt.
                                                If grp.IsInventoryTracked Then
                                                    sbIventoryTrackedGroups.Append(grp.GroupName & vbCrLf)
                                                End If
                                            Next

                                            ' This stays Nothing when no inventory tracked group
                                            ' is involved. Nothing matches neither Yes nor No, so
                                            ' no inventory destination is picked below and the No
                                            ' branch on the release condition does not apply.
                                            Dim result2 As MsgBoxResult = Nothing
                                            If sbIventoryTrackedGroups.ToString.Length > 0 Then
                                                result2 = MsgBox("There is property assigned to the resident that are part of the" &
                                                            " following inventory tracked groups.  Do you wish to release this property back into inventory?" & vbCrLf & vbCrLf &
                                                            sbIventoryTrackedGroups.ToString, MsgBoxStyle.YesNoCancel)
                                                ' Yes sends tracked property back into inventory. No
                                                ' hands it to the resident. Cancel ends the release
                                                ' and leaves the property in place.
                                                If result2 = MsgBoxResult.No Then

                                                ElseIf result2 = MsgBoxResult.Yes Then
                                                Else
                                                    ' A YesNoCancel MsgBox returns Cancel when it is
                                                    ' closed without choosing Yes or No. Closing the box
                                                    ' therefore also leaves the property and the
                                                    ' resident in place.
                                                    If result2 = MsgBoxResult.Cancel Then
                                                        MsgBox("The resident has not been released and the property has been left on the resident's account.")
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If

                                            'Get resident's signature once for all properties being released
                                            If Not CapturePropertySignature(guidReleaseBatch, "Sign for property.") Then
                                                ' A False result from the signature capture ends the
                                                ' release before any property changes and before the
                                                ' disbursement step.
                                                Exit Sub
                                            End If
                                            Try
                                                'copy release signature to return signature
                                                If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                                                    ' With shared folders, the signature is a .dat file
                                                    ' named by its batch GUID in the station's shared
                                                    ' signature folder. The copy's source is the
                                                    ' release-batch file and its target is the
                                                    ' return-batch file, whatever the local variable
                                                    ' names suggest. A missing source file is skipped
                                                    ' without error.
                                                    Dim sHoldingFolder As String = Globals.GlobalSettings.StationConfig.SharedSignatureFolder
                                                    Dim sreturnImage As String = sHoldingFolder & "\" & guidReleaseBatch.ToString & ".dat"
                                                    Dim sReleaseImage As String = sHoldingFolder & "\" & guidReturnBatch.ToString & ".dat"

                                                    If File.Exists(sreturnImage) Then
                                                        ' File.Copy without an overwrite flag throws when
                                                        ' the target already exists. The Catch below then
                                                        ' reports it and ends the release.
                                                        File.Copy(sreturnImage, sReleaseImage)
                                                    End If
                                                Else
                                                    ' Without shared folders, the signature is stored as
                                                    ' a shared document of type Signature. The
                                                    ' release-batch copy is read back by name and stored
                                                    ' again under the return-batch name.
                                                    Dim stream As Stream = SharedDocument.GetDataByNameAndType(guidReleaseBatch.ToString & ".dat", SharedDocument.FileTypes.Signature)
                                                    ' A missing stored signature is turned into an
                                                    ' exception so that the same Catch reports it and
                                                    ' ends the release.
                                                    If stream Is Nothing Then Throw New Exception("No image found")
                                                    Try
                                                        SharedDocument.Update(stream, guidReturnBatch.ToString & ".dat", SharedDocument.FileTypes.Signature, #1/1/1900#)
                                                    Finally
                                                        ' The stream is closed even when Update throws.
                                                        stream.Close()
                                                    End Try
                                                End If
                                            Catch ex As Exception
                                                MsgBox("Error saving return signature." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Signature Error")
                                                ' A failure here ends the whole release; no property
                                                ' has been released or returned yet.
                                                Return
                                            End Try

                                            ' These two flags start False and are set only inside
                                            ' the item loop. They decide which of the two receipts
                                            ' print.
                                            Dim bReleasedProperty As Boolean = False
                                            Dim bReturnedProperty As Boolean = False
                                            ' The inventory list is loaded at most once per
                                            ' release: here on the Yes path, or inside the loop
                                            ' for the first item that names an inventory.
                                            Dim inventories As New FinancialEntityList
                                            ' dest is set only on the Yes path. Returns made on
                                            ' any other path pass Nothing as their destination.
                                            Dim dest As FinancialEntity

                                            If result2 = MsgBoxResult.Yes Then
                                                inventories.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Inventory, True)
                                                ' When exactly one inventory is visible to the user,
                                                ' it is used without asking.
                                                If inventories.Count = 1 Then
                                                    dest = inventories(0)
                                                Else
                                                    Dim inventoryPickDlg As New frmPickInventory
                                                    inventoryPickDlg.lblPrompt.Text = "Which Inventory will the property will be returned to?"
                                                    ' This loops until the dialog returns OK, so closing
                                                    ' or cancelling the picker just shows it again. The
                                                    ' user cannot back out of the release at this point.
                                                    While (inventoryPickDlg.DialogResult <> DialogResult.OK)
                                                        inventoryPickDlg.ShowDialog()
                                                    End While
                                                    ' The chosen location is read while the dialog still
                                                    ' exists, before it is disposed.
                                                    dest = inventoryPickDlg.SelectedInventoryLocation
                                                    inventoryPickDlg.Dispose()
                                                End If
                                            End If
                                            ' This flag is set when an item names an inventory
                                            ' that is missing from the loaded list. Such items
                                            ' stay active and are skipped, and one warning after
                                            ' the loop covers all of them.
                                            Dim bTrackedPropertyWithoutBalance = False
                                            For Each prop As ResidentProperty In proplist
                                                Dim pg As PropertyGroup = groups.Find(prop.PropertyGroupID)
                                                Dim bReleaseProperty As Boolean = True
                                                'See if we can find the inventory the property was assigned from
                                                If prop.InventoryEntityID > 0 Then
                                                    ' The inventory list is loaded here only if the Yes
                                                    ' path above did not already load it.
                                                    If inventories.Count < 1 Then
                                                        inventories.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Inventory, True)
                                                    End If
                                                    Dim inventory As FinancialEntity = inventories.Find(prop.InventoryEntityID)
                                                    'inventory will be nothing if the logged-in user does not have access to it or if it has neen deleted
                                                    If inventory Is Nothing Then
                                                        bTrackedPropertyWithoutBalance = True
                                                        bReleaseProperty = False
                                                    End If
                                                End If
                                                If bReleaseProperty Then
                                                    ' Groups given to the resident on release always go
                                                    ' to "Self", and tracked groups go the same way when
                                                    ' the user chose No. Everything else is validated
                                                    ' and returned to the chosen inventory under the
                                                    ' return batch.
                                                    If pg.IsGivenResidentOnRelease OrElse (pg.IsInventoryTracked AndAlso result2 = MsgBoxResult.No) Then
                                                        ' Release takes "Self" as the recipient text, along
                                                        ' with the shared batch date and the release batch
                                                        ' GUID. Every item handled here therefore lands on
                                                        ' the same released-property receipt.
                                                        prop.Release("Self", dtReturnedBatchDate, guidReleaseBatch)
                                                        bReleasedProperty = True
                                                    Else
                                                        Dim sReason As String = ""
                                                        ' A failed validation reports the reasons for this
                                                        ' item only. The loop goes on with the other items,
                                                        ' and the release still proceeds.
                                                        If prop.ValidateForReturn(pg, sReason) Then
                                                            ' ReturnProperty takes the shared date, the chosen
                                                            ' inventory, the item's group and the return batch
                                                            ' GUID. Every returned item therefore lands on the
                                                            ' same returned-property receipt.
                                                            prop.ReturnProperty(dtReturnedBatchDate, dest, pg, guidReturnBatch)
                                                            bReturnedProperty = True
                                                        Else
                                                            MsgBox("The property " & prop.ItemDescription & " could not be returned for the following reasons and needs to be addressed manually: " & vbCrLf & sReason)
                                                        End If
                                                    End If
                                                End If
                                            Next
                                            If bTrackedPropertyWithoutBalance Then
                                                MsgBox("The resident has property on their account assigned to tracked inventory that you do not have access to.  That property was left on the resident's account as active and must be handled by someone with access to that inventory.", MsgBoxStyle.Critical)
                                            End If
                                            ' Each receipt prints only when at least one item
                                            ' landed in its batch.
                                            If Globals.GlobalSettings.UserOptions.PropertyReleasePrintReceipts Then
                                                If bReleasedProperty Then
                                                    ' The batch GUID, passed as text, selects the items
                                                    ' this receipt covers. Receipts print only when
                                                    ' PropertyReleasePrintReceipts is on.
                                                    RunReleasedPropertyReceiptReport(ViewPrintEnum.Print, _Inmate, guidReleaseBatch.ToString)
                                                End If
                                                If bReturnedProperty Then
                                                    RunReturnedPropertyReceiptReport(ViewPrintEnum.Print, _Inmate, guidReturnBatch.ToString)
                                                End If
                                            End If
                                        End If
                                    End If

                                    ' Only an OK result from the disbursement step clears the
                                    ' screen; any other result keeps the resident loaded. This
                                    ' step runs even when the property step was skipped.
                                    If CType(Me.ParentForm, Form1).ResidentReleaseDisburse(_Inmate, True) = Windows.Forms.DialogResult.OK Then
                                        ' Replacing _Inmate with an empty FinancialEntity clears
                                        ' the screen, and focus moves to the account search for
                                        ' the next resident.
                                        _Inmate = New FinancialEntity
                                        DisplayInmateInfo()
                                        UcAccountFind1.Focus()
                                    Else
                                        ' Otherwise the display is refreshed only when phone time
                                        ' purchases and refunds are both enabled.
                                        If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds Then
                                            DisplayInmateInfo()
                                        End If

                                    End If

                                End If
                            End If
                        End If
                        Transaction._ReleaseInProgress = False


                    Case "Close"
                        ' Close raises the same release flag as Release for its whole run.
                        Transaction._ReleaseInProgress = True
                        Dim inmateList As New FinancialEntityList()
                        Dim rl As New RestrictionList()
                        rl.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
                        ' As with Release, a resident outside the primary resident restriction
                        ' cannot be closed here, and nothing else is attempted.
                        inmateList.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityID, Inmate.EntityID, Nothing, Nothing, rl)
                        If inmateList.Count = 0 Then
                            MessageBox.Show("This resident is not in your facility.  Contact a user at that facility, or an administrator to release this resident.")
                        Else
                            'First check for smart cards assigned to the resident
                            Dim smartcard As ResidentProperty = modSmartCards.GetAssignedSmartCard(Inmate)
                            ' Unlike release, close offers no removal dialog; an assigned card
                            ' simply stops it.
                            If smartcard IsNot Nothing Then
                                ' An assigned card ends the close at once, and the Finally clears
                                ' _ReleaseInProgress.
                                MsgBox("The resident has a Smart Card currently assigned to their account.  You must remove it prior to closing the resident.")
                                Exit Sub
                            End If
                            ' Close skips the per diem, savings and payroll checks that release
                            ' runs.
                            Dim releaseResult As MsgBoxResult = MsgBox("This will close the resident's account.  If the resident needs a money disbursement, a release should be run." & vbCrLf &
                                                                       "Close resident " & _Inmate.DisplayName & "?", MsgBoxStyle.YesNoCancel, "Confirm Close")
                            ' A Yes leads into the same deposit check as Release, followed by the
                            ' bond and settings check. "Close" is passed to that check so it can
                            ' tell the two actions apart.
                            If releaseResult = MsgBoxResult.Yes Then

                                Dim bCanContinue As Boolean = True

                                Dim trndepranned As New TransactionList
                                trndepranned.DBFind(True, TransactionList.DBFindEnum.DepositTransactionsByParentEntityToBeRanned, _Inmate.EntityID)

                                ' we have a deposit transaction with a rann check/
                                If trndepranned.Count > 0 Then

                                    Dim trnList As New TransactionList
                                    Dim trnDetailList As New TransactionDetailList
                                    Dim paymentError As String = String.Empty

                                    For Each trndepposit As Transaction In trndepranned
                                        If trndepposit.IsCleared Then
                                            paymentError = trndepposit.CheckForMissingPayments(_Inmate, Nothing)
                                            If paymentError <> String.Empty Then
                                                MsgBox(paymentError, MsgBoxStyle.Exclamation, "Release Not Allowed")
                                                bCanContinue = False
                                            End If
                                        End If
                                    Next
                                End If


                                ' This short-circuits the same way as on release. A close that is
                                ' already blocked never reaches the bond and settings check.
                                bCanContinue = bCanContinue AndAlso CheckActiveBondsAndSettings("Close")
                                If bCanContinue Then

                                    Dim creditList As New InvoiceDetailList()
                                    ' This loads the invoice detail rows ordered by the resident.
                                    ' The message calls them pending credits and asks for them to
                                    ' be posted or deleted first.
                                    creditList.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, _Inmate.EntityID)
                                    ' Any invoice detail row for the resident blocks the close.
                                    ' The Finally block still clears _ReleaseInProgress.
                                    If creditList.Count > 0 Then
                                        MessageBox.Show("This Resident has pending credits.  Please Post or Delete the credits before releasing this Resident.", "Lockdown")
                                        Exit Sub
                                    End If

                                    'we need to get the release balance in case we need to print a release receipt. After the financial entity release method is called the balance would be gone.
                                    Dim releaseBalance As Long = _Inmate.GetReleaseBalance(0, 0, False)
                                    Dim retID As Long = 0
                                    Try
                                        ' If this throws, the error is shown and retID stays 0.
                                        ' The receipt, debt letter and screen reset below still
                                        ' run.
                                        retID = _Inmate.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Close, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", False, True, True)
                                        ' This message shows only when the close call returns
                                        ' normally; an exception skips it.
                                        DisplayReleasedCreditCardsMessage()
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                    ' A receipt prints for any positive balance captured before
                                    ' the close, or for a zero balance when ShowZeroReleaseReceipt
                                    ' is on.
                                    If Globals.GlobalSettings.UserOptions.ShowZeroReleaseReceipt OrElse releaseBalance > 0 Then
                                        PrintReceipt(ViewPrintEnum.Print, retID, False, False)
                                    End If

                                    'Debt Letter prints upon close of resident account
                                    If Globals.GlobalSettings.UserOptions.DebtLetterAtRelease AndAlso _Inmate.GetTotalDebt > 0 Then
                                        ' A failure while printing the debt letter is reported on
                                        ' its own and does not stop the screen reset that follows.
                                        Try
                                            Dim fl As New FinancialEntityList
                                            ' The resident is loaded into a one-item list because
                                            ' the debt letter report takes a FinancialEntityList.
                                            fl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Inmate.EntityID)
                                            RunDebtLetterReport(ViewPrintEnum.Print, fl)
                                        Catch ex As Exception
                                            MsgBox("Error printing debt letter." & vbCrLf & ex.Message)
                                        End Try
                                    End If
                                    ' The screen is cleared whether or not the close call
                                    ' succeeded.
                                    _Inmate = New FinancialEntity
                                    DisplayInmateInfo()
                                    UcAccountFind1.Focus()
                                End If
                            End If
                        End If
                        Transaction._ReleaseInProgress = False

                    Case "Reopen"
                        ' Only Yes reopens. No and Cancel skip the admit kit questions, the reopen
                        ' itself and the receipt.
                        Dim trnsresult As MsgBoxResult = MsgBox("Reopen resident " & _Inmate.DisplayName & "?", MsgBoxStyle.YesNoCancel, "Confirm Reopen")
                        If trnsresult = MsgBoxResult.Yes Then

                            ' Both admit kit choices default to not billing, and each question is
                            ' asked only when its option is enabled.
                            Dim bAdmitKit As Boolean = False
                            Dim bSecondAdmitKit As Boolean = False

                            Dim handleadmitkit As MsgBoxResult
                            ' The two admit kit prompts are independent; either, both or neither
                            ' may be billed.
                            If Globals.GlobalSettings.UserOptions.AdmitKitEnabled Then
                                handleadmitkit = MsgBox("Do you want to bill for an admit kit?", MsgBoxStyle.YesNo)
                                If handleadmitkit = MsgBoxResult.Yes Then
                                    bAdmitKit = True
                                End If
                            End If
                            If Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled Then
                                handleadmitkit = MsgBox("Do you want to bill for a secondary admit kit?", MsgBoxStyle.YesNo)
                                If handleadmitkit = MsgBoxResult.Yes Then
                                    bSecondAdmitKit = True
                                End If
                            End If
                            ' The Spillman46Atlas interface step runs before the entity is
                            ' reopened.
                            If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.SpillmanWS46 Then
                                Spillman46Reopen()
                            End If
                            ' ReopenEntity takes the two admit kit choices and returns a
                            ' transaction ID. The receipt below prints that ID when
                            ' ShowReopenReceipts is on.
                            Dim TrnID As Long = _Inmate.ReopenEntity(bAdmitKit, bSecondAdmitKit)

                            If Globals.GlobalSettings.UserOptions.ShowReopenReceipts Then PrintReceipt(ViewPrintEnum.Print, TrnID, False, False)
                            ' Pay-for-stay follows the resident's active state after reopening.
                            Me.cmbPayForStay.Enabled = Me.Inmate.IsActive
                            Me.DisplayInmateInfo()
                        End If
                        ' This block runs whatever the answer to the reopen prompt was. It only
                        ' ever turns payment plans on, never off.
                        If Globals.GlobalSettings.UserOptions.PaymentPlansEnabled AndAlso Globals.GlobalSettings.UserOptions.ResidentAddressTracked AndAlso Globals.GlobalSettings.UserOptions.UseNewAddressTracking AndAlso Globals.GlobalSettings.UserOptions.ResidentSSNTracked AndAlso Globals.GlobalSettings.UserOptions.ResidentDriversLicenseTracked AndAlso Globals.GlobalSettings.Site.GetPrimaryContact IsNot Nothing Then
                            ' Plans turn on only when payment plans, address tracking with the new
                            ' tracking, SSN tracking and driver's license tracking are all enabled
                            ' and the site has a primary contact. If any one is missing, the field
                            ' keeps its previous value.
                            _PaymentPlansEnabled = True
                        End If
                        If Not _PaymentPlansEnabled Then
                            ' The plan item and the active plan label are hidden together, so
                            ' neither shows while plans are off.
                            UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = False
                            Me.lblActivePlan.Visible = False
                        Else
                            ' The plan agreement item shows only for inactive residents, which
                            ' matches the check in the Plan Agreement Form case.
                            If Not _Inmate.IsActive Then
                                UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = True
                                ' The screen is redrawn so the plan state shown matches the
                                ' inactive resident.
                                Me.DisplayInmateInfo()

                            Else
                                UltraExplorerBar1.Groups("Transactions").Items("Plan Agreement Form").Visible = False
                                Me.lblActivePlan.Visible = False

                            End If
                        End If

                    Case "Payments"
                        ShowPayments()
                    Case "Pay Stub"
                        Dim trList As New TransactionList
                        ' Pay Stub reads the selection from the transaction list control,
                        ' whichever tab is showing.
                        If UcTransactionList1.SelectedTransaction Is Nothing Then
                            MsgBox("Select a payroll payment to view the pay stub.")
                        Else
                            trList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, UcTransactionList1.SelectedTransaction.TransactionID)
                            ' Several selected rows are rejected, even though only the first
                            ' transaction was looked up.
                            If UcTransactionList1.gridTransactions.Selected.Rows.Count > 1 Then
                                MsgBox("Select a single payroll transaction to view a pay stub.")
                            ElseIf trList(0).Type <> Transaction.TransactionType.Bill Or trList(0).BillType <> Transaction.BillTypeEnum.ResidentPayroll Then
                                MsgBox("You must select a payroll payment to view a pay stub")
                            Else
                                RunPayStubReport(ViewPrintEnum.View, trList)
                            End If
                        End If
                    Case "PreBookingDetails"
                        If UcTransactionList1.SelectedTransaction Is Nothing Then
                            MsgBox("Select a pre-booking credit to view the details.")
                        Else
                            ' The selected transaction and the resident are passed to the report
                            ' as they are.
                            RunPreBookingDetailsReport(ViewPrintEnum.View, UcTransactionList1.SelectedTransaction, _Inmate)
                        End If
                    Case "ExportDebt"
                        Dim trList As New TransactionList
                        If UcTransactionList1.SelectedTransaction Is Nothing Then
                            MsgBox("First click on the debt transfer transaction you want to export.")
                        Else
                            trList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, UcTransactionList1.SelectedTransaction.TransactionID)
                            If trList(0).Type <> Transaction.TransactionType.ResidentDebtTransfer Then
                                MsgBox("You must select a debt transfer transaction to export to the collection agency.")
                            End If
                        End If

                    Case "ViewTransaction"
                        ' View and Print choose their report from the selected tab's key. Any tab
                        ' not named here, including Transactions, falls through to
                        ' ShowTransactions.
                        If UltraTabControl1.SelectedTab.Key = "Orders" Then
                            UcOrderList1.ShowOrderReceipt(ViewPrintEnum.View)
                        ElseIf UltraTabControl1.SelectedTab.Key = "Reports" Then
                            RunReports(ViewPrintEnum.View)
                        ElseIf UltraTabControl1.SelectedTab.Key = "Payments" Then
                            ' Only the first selected payment schedule is used.
                            If gridPayments.Selected.Rows.Count > 0 Then
                                ' AutoTransactionID in the first selected payments row identifies
                                ' the schedule the report shows.
                                RunPaymentScheduleReport(ViewPrintEnum.View, Inmate, CLng(gridPayments.Selected.Rows(0).Cells("AutoTransactionID").Value))
                            Else
                                MsgBox("Pick a payment schedule first.", MsgBoxStyle.Exclamation, "No Payment Selected")
                            End If
                        ElseIf UltraTabControl1.SelectedTab.Key = "Holds" Then
                            ShowHoldTransaction(ViewPrintEnum.View)
                        Else
                            ShowTransactions(ViewPrintEnum.View)
                        End If
                    Case "PrintTransaction"
                        If UltraTabControl1.SelectedTab.Key = "Orders" Then
                            UcOrderList1.ShowOrderReceipt(ViewPrintEnum.Print)
                        ElseIf UltraTabControl1.SelectedTab.Key = "Reports" Then
                            RunReports(ViewPrintEnum.Print)
                        ElseIf UltraTabControl1.SelectedTab.Key = "Payments" Then
                            If gridPayments.Selected.Rows.Count > 0 Then
                                RunPaymentScheduleReport(ViewPrintEnum.Print, Inmate, CLng(gridPayments.Selected.Rows(0).Cells("AutoTransactionID").Value))
                            Else
                                MsgBox("Pick a payment schedule first.", MsgBoxStyle.Exclamation, "No Payment Selected")
                            End If
                        ElseIf UltraTabControl1.SelectedTab.Key = "Holds" Then
                            ShowHoldTransaction(ViewPrintEnum.Print)
                        Else
                            ' Printing from the transaction list passes an extra True that viewing
                            ' leaves out.
                            ShowTransactions(ViewPrintEnum.Print, True)
                        End If
                    Case "Window Receipt"
                        ' Window Receipt always prints from the transaction list, whichever tab is
                        ' showing, with both extra flags set to True.
                        ShowTransactions(ViewPrintEnum.Print, True, True)
                    Case "CreditTransaction"
                        If UltraTabControl1.SelectedTab.Key = "Orders" Then
                            UcOrderList1.ShowOrderReceipt(ViewPrintEnum.View)
                            Exit Select
                        End If
                        If UcTransactionList1.SelectedTransaction Is Nothing Then
                            MsgBox("First click on the transaction you want to fix.")
                            Exit Select
                        End If
                        ' A voided transaction with a cleared amount of zero counts as completely
                        ' voided.
                        If UcTransactionList1.SelectedTransaction.IsVoided And UcTransactionList1.SelectedTransaction.ClrAmount = 0 Then
                            MsgBox("This transaction has already been completely voided.")
                            Exit Select
                        End If

                        MsgBox("unhandled")
                        Exit Select

                    Case "FixTransaction"
                        If UltraTabControl1.SelectedTab.Key = "Orders" Then
                            ' On the Orders tab, Fix only shows the order receipt.
                            UcOrderList1.ShowOrderReceipt(ViewPrintEnum.View)
                        ElseIf UltraTabControl1.SelectedTab.Key = "Payments" Then
                            MsgBox("To fix payments that have been made through automatic billing, find the transactions on the resident's transaction list and fix them individually.", MsgBoxStyle.Information, "Fixing Automatic Billing")

                        ElseIf UltraTabControl1.SelectedTab.Key = "Holds" Then
                            ' Only the first selected hold is checked.
                            If gridHolds.Selected.Rows.Count = 0 Then
                                MessageBox.Show("Select a hold to fix", "Lockdown")
                            Else
                                ' The hold's bank account must be in the user's BankAccounts list;
                                ' otherwise the user is told to find someone with access.
                                If Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, gridHolds.Selected.Rows(0).Cells("BankAccountID").Value) IsNot Nothing Then
                                    ' FixHold reloads the hold by TransactionID, opens the main
                                    ' form's fix screen and attaches both TransactionsFixed and
                                    ' HoldsFixed. HoldsFixed detaches itself after redrawing the
                                    ' holds.
                                    FixHold()
                                Else
                                    MessageBox.Show("You do not have access to the bank account this hold is created on.  Contact someone with access or an administrator to remove this hold.", "Lockdown")
                                End If
                            End If

                        ElseIf UltraTabControl1.SelectedTab.Key = "Debt" Then
                            If gridDebt.Selected.Rows.Count = 0 Then
                                MsgBox("First click on the transaction you want to fix.")
                            Else
                                Dim trList As New TransactionList
                                ' This builds a parenthesised ID list for the DebtChildren query;
                                ' selected rows 12 and 15 give "(12,15)". The trailing comma is
                                ' trimmed before the closing parenthesis is added.
                                Dim trindex As String = "("
                                For Each row As UltraGridRow In gridDebt.Selected.Rows
                                    trindex &= row.Cells("TransactionID").Value & ","
                                Next
                                trindex = trindex.TrimEnd(","c)
                                trindex &= ")"
                                ' TransactionIDInList receives the bracketed list as text. Pay
                                ' With Hold feeds the same query with the IDs from the holds
                                ' dialog.
                                trList.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, trindex)
                                If trList.Count = 0 Then
                                    MsgBox("First click on the transaction you want to fix.")
                                Else
                                    ' Only a single child transaction is accepted at a time.
                                    If trList.Count > 1 Then
                                        MsgBox("You can only void collections for one bill at a time.")
                                    Else
                                        ' The returned screen is kept in _FixScreen, the same
                                        ' field that FixHold uses.
                                        _FixScreen = CType(Me.ParentForm, Form1).ShowFixTransactionsScreen(trList)
                                        ' TransactionsFixed is attached to each screen opened
                                        ' here.
                                        AddHandler _FixScreen.TransactionsFixed, AddressOf TransactionsFixed
                                    End If
                                End If
                            End If

                        Else
                            ' Any other tab, including Transactions, hands the fix to the
                            ' transaction list control.
                            UcTransactionList1.FixTransaction()
                        End If

                    Case "Reprint Agreement"
                        ' With no transaction selected, the case ends without a message.
                        If UcTransactionList1.SelectedTransaction Is Nothing Then Exit Select

                        ' The convenience fee is recomputed from the transaction's write amount,
                        ' not read back from a stored value.
                        Dim convfee As Integer = CreditCard.GetConvenienceFee(UcTransactionList1.SelectedTransaction.WriteAmount)

                        ' The agreement prints with the write amount, the recomputed fee and the
                        ' voided state. The last two arguments are empty strings.
                        RunCreditAgreementReport(ViewPrintEnum.Print, _Inmate, UcTransactionList1.SelectedTransaction.WriteAmount, convfee, UcTransactionList1.SelectedTransaction.IsVoided, "", "")

                    Case "PickTicket"
                        Try
                            ' bPickTicketHandled stops a second click from printing while a ticket
                            ' is in progress. The Finally block resets it on every path.
                            If UcOrderList1.SelectedInvoice IsNot Nothing AndAlso bPickTicketHandled = False Then
                                bPickTicketHandled = True

                                ' CloseWait in the Finally runs on every path, including the one
                                ' where no order was selected and no wait box was opened.
                                ShowWaitBox("Printing Pick Ticket")

                                Dim fl As New FinancialEntityList
                                Dim invd As New InvoiceDetailList

                                ' The report takes the resident as a one-item FinancialEntityList,
                                ' together with the selected invoice's detail rows.
                                fl.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, _Inmate.EntityID)
                                invd.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, UcOrderList1.SelectedInvoice.InvoiceID)

                                RunPrintInvoiceReceipts(ViewPrintEnum.Print, modReports.SortOrder.ByID, UcOrderList1.SelectedInvoice, fl, invd)
                            Else
                                MsgBox("You must select an Order to print a Pick Ticket.")
                            End If
                        Finally
                            bPickTicketHandled = False
                            CloseWait()
                        End Try

                    Case "Release Hold"
                        Try
                            ' Release Hold works from the Transactions tab or the Holds tab; any
                            ' other tab only gets the select message. Any exception inside is
                            ' shown with its Message alone.
                            If UltraTabControl1.SelectedTab.Key = "Transactions" Then
                                ' With nothing selected on this tab, nothing happens.
                                If UcTransactionList1.SelectedTransaction Is Nothing Then

                                Else
                                    ' Only one InvoiceHold at a time can be released from the
                                    ' transaction list.
                                    If UcTransactionList1.gridTransactions.Selected.Rows.Count > 1 Then
                                        MsgBox("Select a single hold transaction.")
                                    Else
                                        If UcTransactionList1.SelectedTransaction.Type <> Transaction.TransactionType.HeldFundsXFER Then
                                            MsgBox("Only Hold transactions can be released this way.", MsgBoxStyle.Exclamation)
                                        Else
                                            ' ReleaseHold returns the ID of the release
                                            ' transaction, which is printed at once. Enabling
                                            ' timUpdate refreshes the status panel.
                                            PrintReceipt(ViewPrintEnum.Print, UcTransactionList1.SelectedTransaction.ReleaseHold(Nothing, "Hold released manually from resident account", Now, Now, ""), False, False)
                                            DisplayHolds()
                                            UcInmateStatus1.timUpdate.Enabled = True
                                        End If
                                    End If
                                End If
                            ElseIf UltraTabControl1.SelectedTab.Key = "Holds" Then
                                If Me.gridHolds.Selected.Rows.Count = 0 Then
                                    MessageBox.Show("Select a hold to release.", "Select a hold")
                                Else
                                    Dim TransactionList1 As New TransactionList
                                    ' The hold is reloaded from the database using the first
                                    ' selected row's ID.
                                    TransactionList1.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridHolds.Selected.Rows(0).Cells("TransactionID").Value)
                                    If TransactionList1.Count = 0 Then
                                        MessageBox.Show("Couldn't find the selected transaction in the database.", "Error")
                                    Else
                                        ' The reason text differs slightly between the two tabs:
                                        ' "manually released" here, "released manually" on the
                                        ' Transactions tab.
                                        PrintReceipt(ViewPrintEnum.Print, TransactionList1(0).ReleaseHold(Nothing, "Hold manually released from resident account", Now, Now, ""), False, False)
                                        DisplayHolds()
                                        UcInmateStatus1.timUpdate.Enabled = True
                                    End If
                                End If
                            Else
                                MessageBox.Show("Select a hold to release.", "Select a hold")
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Lockdown")
                        End Try

                    Case "Release All Holds"
                        ' bError starts True and, in this case, means go ahead. A No answer or an
                        ' empty Holds list sets it False, and holds are released only while it is
                        ' True.
                        Dim bError As Boolean = True
                        Try
                            Dim result As DialogResult = MessageBox.Show("Are you sure you want to release all holds for the resident?", "Release All Holds", MessageBoxButtons.YesNo)
                            If result = DialogResult.Yes Then
                            Else
                                bError = False
                            End If

                            If Holds Is Nothing Then
                                Holds.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByEntityID, Inmate.EntityID)
                            End If

                            If Holds.Count = 0 Then
                                bError = False
                                MessageBox.Show("No Holds to Release.", "Error")
                            End If
                            If bError Then
                                ' Each hold gets its own release receipt.
                                For Each trn As Transaction In Holds
                                    PrintReceipt(ViewPrintEnum.Print, trn.ReleaseHold(Nothing, "Hold manually released from resident account", Now, Now, ""), False, False)
                                Next
                                ' The holds grid and the status panel are refreshed once, after
                                ' every receipt has printed.
                                DisplayHolds()
                                UcInmateStatus1.timUpdate.Enabled = True

                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Lockdown")
                        End Try
                    Case "Export Deposit"
                        If UcTransactionList1.SelectedTransaction Is Nothing Then
                            MessageBox.Show("Please select a transaction.", "Lockdown")
                        ElseIf UcTransactionList1.gridTransactions.Selected.Rows.Count > 1 Then
                            MsgBox("Please select a single transaction.")
                        ElseIf UcTransactionList1.SelectedTransaction.Type <> Transaction.TransactionType.Add And (UcTransactionList1.SelectedTransaction.Type = Transaction.TransactionType.Bill And UcTransactionList1.SelectedTransaction.BillType <> Transaction.BillTypeEnum.TransferSSACombo) Then
                            MessageBox.Show("Please select an Add transaction to export.")
                        Else

                            ' The default button is Button3 (Cancel), so pressing Enter does not
                            ' resend. A resend may credit the resident a second time.
                            If MessageBox.Show("This will resend the deposit transaction to the external system.  If it has been exported already, the inmate may receive credit again.  Are you sure you want to export it again?", "Confirm Export", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3) = DialogResult.Yes Then
                                ' Any exception from the chosen export is caught here and shown
                                ' with its message.
                                Try
                                    ' Only the first enabled interface is used, tested in this
                                    ' order.
                                    If Globals.GlobalSettings.UserOptions.PrevatekDepositInterfaceEnabled Then
                                        Dim inter As New PrevatekDepositIO()
                                        inter.Export(UcTransactionList1.SelectedTransaction)
                                    ElseIf Globals.GlobalSettings.UserOptions.GenericDepositInterfaceEnabled Then
                                        Dim inter As New GenericDepositIO()
                                        inter.Export(UcTransactionList1.SelectedTransaction)
                                    ElseIf Globals.GlobalSettings.UserOptions.JailTrackerDepositInterfaceEnabled Then
                                        Dim inter As New clJailTrackerDepositIO()
                                        inter.Export(UcTransactionList1.SelectedTransaction)
                                    End If
                                    MessageBox.Show("Transaction exported.", "Lockdown")
                                Catch ex As Exception
                                    MessageBox.Show("Error exporting transaction: " & ex.Message, "Lockdown")
                                End Try
                            End If
                        End If

                    Case "Balance"
                        ' These report cases also test IsSSNValid, on top of the EntityID check at
                        ' the top. They therefore need a resident with a valid SSN.
                        If Not _Inmate.IsSSNValid Then
                            MsgBox("Please select a resident first.")
                            Exit Sub
                        End If
                        ' LoadDefaultReportDates runs before the pickers are read, so the report
                        ' uses whatever dates that call leaves in them.
                        LoadDefaultReportDates()
                        ' The range covers whole days: the start date runs from midnight and the
                        ' end date up to 11:59:59 PM. Picking the same day for both covers that
                        ' entire day.
                        RunBalanceReport(ViewPrintEnum.View, _Inmate, CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM"), CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM"), False, Globals.GlobalSettings.CashDrawer.BankAccountID)

                    Case "Balance Detail"
                        If Not _Inmate.IsSSNValid Then
                            MsgBox("Please select a resident first.")
                            Exit Sub
                        End If
                        LoadDefaultReportDates()
                        ' Balance Detail uses the same whole-day range. It passes the
                        ' ShowSpendingBalanceOnBalanceDetailsReport option and a last argument of
                        ' 0, where Balance passes the cash drawer account.
                        RunBalanceDetailReport(ViewPrintEnum.View, _Inmate, CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM"), CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM"), Globals.GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport, 0)

                    Case "Unpaid Debt"
                        If Not _Inmate.IsSSNValid Then
                            MsgBox("Please select a resident first.")
                            Exit Sub
                        End If
                        ' This report always runs from the fixed start date in the code up to
                        ' today, and it overwrites the on-screen date pickers with that range.
                        dtEndDate.Value = Date.Now
                        dtStartDate.Value = CDate("1/1/1990")
                        RunUnpaidDebtReport(ViewPrintEnum.View, _Inmate, CDate(CDate(dtStartDate.Value).ToShortDateString & " 12:00:00 AM"), CDate(CDate(dtEndDate.Value).ToShortDateString & " 11:59:59 PM"))

                    Case "Merge History"
                        If Not _Inmate.IsSSNValid Then
                            MsgBox("Please select a resident first.")
                            Exit Sub
                        End If
                        RunResidentMergeHistoryReport(ViewPrintEnum.View, Inmate)

                    Case "Print Phone Pin"
                        If Not _Inmate.IsSSNValid Then
                            MsgBox("Please select an inmate first")
                            Exit Sub
                        End If
                        ' Printing a PIN also needs a resident with a valid SSN.
                        ' ChooseAndRunPinReport picks the report itself.
                        ChooseAndRunPinReport(ViewPrintEnum.Print, _Inmate)

                    Case "View Debt"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            ' One receipt is produced for each selected bill.
                            For Each row As UltraGridRow In gridDebt.Selected.Rows
                                ' Debt receipts pass True as the fourth argument, as the
                                ' collection receipt does; payment receipts pass False.
                                PrintReceipt(ViewPrintEnum.View, CLng(row.Cells("TransactionID").Value), False, True)
                            Next
                        Else
                            MsgBox("Select a bill first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Print Debt"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            For Each row As UltraGridRow In gridDebt.Selected.Rows
                                ' Printing adds a fifth True argument that viewing leaves out.
                                PrintReceipt(ViewPrintEnum.Print, CLng(row.Cells("TransactionID").Value), False, True, True)
                            Next
                        Else
                            MsgBox("Select a bill first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Pay Off"
                        If UltraTabControl1.SelectedTab.Key = "Debt" Then
                            If gridDebt.Selected.Rows.Count > 0 Then
                                ' With no funds in the cash drawer account there is nothing to
                                ' apply, and no amount is asked for.
                                If Inmate.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID) = 0 Then
                                    MsgBox("There are no funds that can be applied to the bill.", MsgBoxStyle.Exclamation)
                                Else
                                    Dim amountDlg As New frmGetInfo
                                    ' Balances are kept in cents, so MaxValue divides by 100 to
                                    ' give dollars. A balance of 2550 allows at most 25.50.
                                    amountDlg.nmData.MaxValue = Inmate.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID) / 100
                                    amountDlg.nmData.Value = Inmate.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID)
                                    amountDlg.ShowDialog("Enter the amount of the resident's balance to use for paying bills.", "Enter Amount", frmGetInfo.DataType.Money)
                                    ' And evaluates both tests. An OK with zero entered pays
                                    ' nothing and goes straight to the redraw.
                                    If amountDlg.DialogResult = DialogResult.OK And amountDlg.UserInput <> 0 Then
                                        Dim bWindowReceipt As Boolean = False
                                        If Globals.GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt Then
                                            ' Button2 (No) is the default, so pressing Enter skips
                                            ' the window receipt.
                                            If MessageBox.Show("Do you want to print a window receipt?", "Window Receipt", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then bWindowReceipt = True
                                        End If
                                        ' amountLeft is tested before each bill. The loop stops at
                                        ' the first bill where it is no longer positive, and the
                                        ' message appears only when a single bill is selected.
                                        Dim amountLeft As Long = CLng(amountDlg.UserInput)
                                        For Each row As UltraGridRow In gridDebt.Selected.Rows
                                            Dim bills As New TransactionList
                                            Dim feeAmount As Long = 0
                                            bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                            If bills.Count > 0 Then
                                                Dim bill As Transaction = bills(0)
                                                ' Each bill is offered the whole of amountLeft. The
                                                ' test before the next bill sees whatever value
                                                ' amountLeft holds once BillPayment returns.
                                                If Not amountLeft > 0 Then
                                                    If gridDebt.Selected.Rows.Count < 2 Then MsgBox("There are no funds that can be applied to bill " & bill.TransactionID, MsgBoxStyle.Exclamation)
                                                    Exit For
                                                End If
                                                ' feeAmount starts at 0 for each bill. The payment
                                                ' is drawn from the cash drawer's bank account, and
                                                ' PayoffIgnoresMinimumBalance is passed through
                                                ' unchanged.
                                                Dim paymentID As Long = bill.BillPayment(bill, Nothing, amountLeft, Now, Now, feeAmount, Globals.GlobalSettings.CashDrawer.BankAccountID, False, Globals.GlobalSettings.UserOptions.PayoffIgnoresMinimumBalance)
                                                ' When a window receipt was chosen, it prints before
                                                ' the standard receipt.
                                                If bWindowReceipt Then PrintReceipt(ViewPrintEnum.Print, paymentID, True, False)
                                                PrintReceipt(ViewPrintEnum.Print, paymentID, False, False)
                                            Else
                                                MsgBox("Cannot find original bill.", MsgBoxStyle.Critical)
                                            End If
                                        Next
                                    End If
                                    ' The debt grid is redrawn whenever the resident had funds,
                                    ' whether or not the amount dialog was confirmed.
                                    DisplayDebt()
                                End If
                            Else
                                MsgBox("Select a bill first.", MsgBoxStyle.Exclamation)
                            End If
                        ElseIf UltraTabControl1.SelectedTab.Key = "Payments" Then
                            ' The Payments tab needs exactly one selected schedule.
                            If gridPayments.Selected.Rows.Count = 1 Then
                                Dim row As UltraGridRow = gridPayments.Selected.Rows(0)
                                Dim autoList As New AutoTransactionList
                                ' The schedule is reloaded by its AutoTransactionID instead of
                                ' being read from the grid row.
                                autoList.DBFind(AutoTransactionList.DBFindEnum.ByID, row.Cells("AutoTransactionID").Value)
                                If autoList.Count = 0 Then
                                    MessageBox.Show("Could not find the selected transaction.")
                                Else
                                    Dim autoTrn As AutoTransaction = autoList(0)
                                    ' Extra payments are allowed only on active schedules of type
                                    ' TotalAmount.
                                    If autoTrn.ProcessingMethod <> AutoTransaction.ProcessingMethods.ByTotalAmount Then
                                        MessageBox.Show("Extra Payments can only be made on scheduled payments of type Total Amount.")
                                    ElseIf Not autoTrn.IsActive Then
                                        MessageBox.Show("You cannot make payments on a disabled transaction.")
                                    Else
                                        Dim amountDlg As New frmGetInfo
                                        amountDlg.nmData.MaxValue = Inmate.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID) / 100
                                        amountDlg.nmData.Value = Inmate.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID)
                                        amountDlg.ShowDialog("Enter the amount of the resident's balance to use for paying this transaction.", "Enter Amount", frmGetInfo.DataType.Money)
                                        If amountDlg.DialogResult = DialogResult.OK And amountDlg.UserInput <> 0 Then
                                            ' The entered amount is narrowed to Integer with CInt
                                            ' before it is compared with the amount remaining.
                                            Dim payAmount As Integer = CInt(amountDlg.UserInput)
                                            Dim amountRemaining As Integer = autoTrn.GetAmountRemaining
                                            ' The payment is capped at what the schedule still
                                            ' needs; entering 5000 against 3000 remaining pays
                                            ' 3000.
                                            If payAmount > amountRemaining Then payAmount = amountRemaining
                                            ' MakeExtraPayment returns the payment's ID, which
                                            ' prints as a receipt before the payments grid is
                                            ' redrawn.
                                            Dim paymentID As Integer = CInt(autoTrn.MakeExtraPayment(Nothing, payAmount, ""))
                                            PrintReceipt(ViewPrintEnum.Print, paymentID, False, False)
                                            DisplayPayments()
                                        End If
                                    End If
                                End If
                            Else
                                MessageBox.Show("Please select a single payment")
                            End If
                        End If

                    Case "Pay With Hold"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            ' Nothing for a Decimal is zero, so the sum starts at 0.
                            Dim totalOwed As Decimal = Nothing
                            For Each row As UltraGridRow In gridDebt.Selected.Rows
                                ' A single remitted bill (one whose SecEntityID is the debt
                                ' collection fund) cancels the whole action before any hold is
                                ' touched.
                                If Globals.GlobalSettings.UserOptions.DebtCollectionFundID = row.Cells("SecEntityID").Value Then
                                    MsgBox("Remitted debt can not be paid with held funds.", MsgBoxStyle.Exclamation)
                                    Exit Select
                                End If
                                ' Owe is the cell that the debt grid's InitializeRow fills for
                                ' each row, so the sum follows what the grid shows.
                                totalOwed = totalOwed + row.Cells("Owe").Value
                            Next
                            Dim holdsDlg As New frmEntityHolds
                            holdsDlg.Resident = Inmate
                            ' The total of the selected debt goes to the holds dialog as MaxToPay.
                            ' The code below compares it with the TotalHolds the user picked.
                            holdsDlg.MaxToPay = totalOwed
                            holdsDlg.ShowDialog()
                            If holdsDlg.DialogResult = DialogResult.OK AndAlso holdsDlg.TotalHolds <> 0 Then
                                Dim bContinue As Boolean = True
                                ' When the chosen holds exceed the selected debt, the user must
                                ' agree to the leftover being put in a new hold.
                                If holdsDlg.TotalHolds > holdsDlg.MaxToPay Then
                                    ' Example: with holds of 80 picked against 50 owed, the
                                    ' message names 30 as the amount for the new hold. Cancel
                                    ' stops before any hold is touched.
                                    Dim confirm As MsgBoxResult = MsgBox("All selected holds will be released. The " & FormatCurrency(holdsDlg.TotalHolds - holdsDlg.MaxToPay, 2, TriState.True, TriState.False, TriState.False) & " remaining after paying selected debts will be placed in a single hold.", MsgBoxStyle.OkCancel)
                                    If confirm <> MsgBoxResult.Ok Then bContinue = False
                                End If
                                If bContinue Then
                                    ' The dialog's TransactionIDs string goes straight to
                                    ' TransactionIDInList, the same query the debt fix builds its
                                    ' bracketed list for.
                                    Dim holdIDs As String = holdsDlg.TransactionIDs
                                    Dim holdList As New TransactionList
                                    holdList.DBFind(False, TransactionList.DBFindEnum.TransactionIDInList, holdIDs)
                                    If holdList.Count > 0 Then
                                        ' Details are loaded so that each hold's HoldRemoveDate
                                        ' can be read in the loop below.
                                        holdList.LoadDetailList()
                                        Dim bWindowReceipt As Boolean = False
                                        If Globals.GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt Then
                                            If MessageBox.Show("Do you want to print a window receipt?", "Window Receipt", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then bWindowReceipt = True
                                        End If
                                        Dim holdTotal As Long = 0
                                        Dim holdRemoveDate As Date = DateNow()
                                        Dim db As Database = Globals.GlobalSettings.Database
                                        ' Releasing the holds, paying the bills and re-holding the
                                        ' remainder share one database transaction, so any failure
                                        ' rolls all of them back together.
                                        Try
                                            ' JoinTransaction starts the shared transaction before
                                            ' the first hold is released. Every path out of the
                                            ' Try ends it with either the commit or the rollback
                                            ' below.
                                            db.JoinTransaction()
                                            For Each hold As Transaction In holdList
                                                ' This keeps the latest remove date among the holds,
                                                ' starting from today, so a hold ending before today
                                                ' changes nothing. A hold whose remove date is
                                                ' DefaultDate replaces any date and is then kept.
                                                ' Holds ending 5 and 10 days from now give the
                                                ' day-10 date.
                                                If (hold.Detail.HoldRemoveDate > holdRemoveDate OrElse hold.Detail.HoldRemoveDate = DefaultDate) AndAlso holdRemoveDate <> DefaultDate Then holdRemoveDate = hold.Detail.HoldRemoveDate
                                                ' holdTotal sums the cleared amounts of the released
                                                ' holds; holds of 3000 and 2000 give 5000.
                                                holdTotal += hold.ClrAmount
                                                ' This is the only ReleaseHold call in the method
                                                ' that passes a trailing True.
                                                hold.ReleaseHold(Nothing, "Hold released for bill payment.", Date.Now, Date.Now, "", True)
                                            Next
                                            ' This is the day count from today to the date chosen
                                            ' above; the day-10 example gives 10.
                                            Dim holdDays As Long = DateDiff(DateInterval.Day, DateNow(), holdRemoveDate)
                                            Dim paymentIDs As New List(Of Long)
                                            For Each row As UltraGridRow In gridDebt.Selected.Rows
                                                Dim bills As New TransactionList
                                                Dim feeAmount As Long = 0
                                                bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                                If bills.Count > 0 Then
                                                    Dim bill As Transaction = bills(0)
                                                    ' Once holdTotal is no longer positive the loop
                                                    ' stops. The message appears only when a single bill
                                                    ' is selected.
                                                    If Not holdTotal > 0 Then
                                                        If gridDebt.Selected.Rows.Count < 2 Then MsgBox("There are no funds that can be applied to bill " & bill.TransactionID, MsgBoxStyle.Exclamation)
                                                        Exit For
                                                    End If
                                                    ' Each bill is offered holdTotal, just as Pay Off
                                                    ' offers amountLeft.
                                                    Dim paymentID As Long = bill.BillPayment(bill, Nothing, holdTotal, Now, Now, feeAmount, Globals.GlobalSettings.CashDrawer.BankAccountID, False, Globals.GlobalSettings.UserOptions.PayoffIgnoresMinimumBalance)
                                                    paymentIDs.Add(paymentID)
                                                Else
                                                    MsgBox("Cannot find original bill.", MsgBoxStyle.Critical)
                                                End If
                                            Next
                                            ' Whatever holdTotal still holds after the payments
                                            ' goes back into a single hold on the cash drawer
                                            ' account, with the day count from above.
                                            If holdTotal > 0 Then
                                                ' CInt narrows the amount and the day count for
                                                ' HoldFunds. The new hold is placed on the cash
                                                ' drawer's bank account.
                                                Inmate.HoldFunds(Nothing, CInt(holdTotal), CInt(holdDays), "Automatic hold after bill payment.", DateNow(), DateNow(), "", Globals.GlobalSettings.CashDrawer.BankAccountID)
                                            End If
                                            db.CommitTransaction()
                                            ' Receipts print only after the commit, so a rollback
                                            ' never leaves printed receipts for payments that were
                                            ' undone.
                                            For Each paymentID As Long In paymentIDs
                                                If bWindowReceipt Then PrintReceipt(ViewPrintEnum.Print, paymentID, True, False)
                                                PrintReceipt(ViewPrintEnum.Print, paymentID, False, False)
                                            Next
                                        Catch ex As Exception
                                            ' RollbackTransaction undoes every hold release, bill
                                            ' payment and new hold made since JoinTransaction.
                                            db.RollbackTransaction()
                                            MsgBox("There was a problem paying debt with holds. " & ex.Message, MsgBoxStyle.Critical)
                                        End Try
                                    Else
                                        MsgBox("Cannot find holds to release.", MsgBoxStyle.Exclamation)
                                    End If
                                End If
                            End If
                            ' The debt grid is redrawn on every path of this case except the
                            ' remitted-debt exit.
                            DisplayDebt()
                        Else
                            MsgBox("Select a bill first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Payment"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            ' VB array bounds are upper indexes, so Count - 1 gives one slot per
                            ' row; three rows fill indexes 0 to 2.
                            Dim trnID(gridDebt.Selected.Rows.Count - 1) As Long
                            For i As Integer = 0 To gridDebt.Selected.Rows.Count - 1
                                trnID(i) = gridDebt.Selected.Rows(i).Cells("TransactionID").Value
                            Next
                            ' The selected bill IDs go to the main form's InmateAdd with the
                            ' Deposit task. The debt grid is redrawn after it returns.
                            CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, trnID, False, False, True, frmAdd.PaymentTasks.Deposit)
                            DisplayDebt()
                        Else
                            MessageBox.Show("You must select at least one bill to make a payment", "Lockdown")
                        End If

                    Case "Waive"
                        If gridPayments.Selected.Rows.Count = 1 Then
                            Dim row As UltraGridRow = gridPayments.Selected.Rows(0)
                            Dim autoList As New AutoTransactionList
                            autoList.DBFind(AutoTransactionList.DBFindEnum.ByID, row.Cells("AutoTransactionID").Value)
                            If autoList.Count = 0 Then
                                MessageBox.Show("Could not find the selected transaction.")
                            Else
                                Dim autoTrn As AutoTransaction = autoList(0)
                                Dim sError As String
                                ' Or runs both validations, with no short-circuit. If either one
                                ' fails, the message shows whatever text sError holds.
                                If Not autoTrn.ValidateTypeForWaiver(sError) Or Not autoTrn.ValidateUserSecurityForWaiver(Globals.GlobalSettings.CurrentUser, sError) Then
                                    MessageBox.Show(sError)
                                Else
                                    Dim amountDlg As New frmGetInfo
                                    amountDlg.ShowDialog("Enter the dollar amount to waive", "Enter the Amount", frmGetInfo.DataType.Money)
                                    If amountDlg.DialogResult = DialogResult.OK Then
                                        ' The waiver amount is narrowed with CInt and checked
                                        ' against the schedule before any comment is asked for.
                                        If Not autoTrn.ValidateWaiveAmount(CInt(amountDlg.UserInput), sError) Then
                                            MessageBox.Show(sError)
                                        Else
                                            Dim sComment As String = ""
                                            ' The comment prompt has no close button and repeats
                                            ' until something is entered. Unlike the write-off
                                            ' prompt, text made only of whitespace is accepted
                                            ' here.
                                            While sComment.Length < 1
                                                Dim commentDlg As New frmGetInfo
                                                commentDlg.DisplayCloseButton = False
                                                commentDlg.ShowDialog("Enter the reason you are performing this waiver.", "Comment Required", frmGetInfo.DataType.MultiLineText)
                                                If commentDlg.DialogResult = DialogResult.OK Then sComment = CStr(commentDlg.UserInput)
                                            End While
                                            ' The comment is stored after a fixed first line of
                                            ' text. The returned ID is an Object and is converted
                                            ' with CLng for the receipt.
                                            Dim waiverID As Object = autoTrn.CreateWaiver(Globals.GlobalSettings.Database, 0, CInt(amountDlg.UserInput), "Auto Transaction Waiver" & vbCrLf & sComment, Date.Now, Date.Now, String.Empty)
                                            ' The window receipt flag comes straight from the
                                            ' print option with no question asked, unlike the
                                            ' pay-off cases.
                                            PrintReceipt(ViewPrintEnum.Print, CLng(waiverID), Globals.GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt, False)
                                            MessageBox.Show("Waiver Successful")
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            MessageBox.Show("Please select a scheduled payment to waive")
                        End If

                    Case "Writeoff"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            ' Only Yes goes on. The reason prompt then repeats until it gets text.
                            Dim answer As MsgBoxResult = MsgBox("This will write-off the remaining debt for the selected items.  No further collections will be performed." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel)
                            If answer = MsgBoxResult.Yes Then
                                Dim sComment As String = ""
                                ' The reason must contain non-whitespace text, and the prompt
                                ' repeats until it does.
                                While sComment.Trim.Length < 1
                                    Dim commentDlg As New frmGetInfo
                                    commentDlg.DisplayCloseButton = False
                                    commentDlg.ShowDialog("Enter the reason why you are writing off this debt.", "Comment Required.", frmGetInfo.DataType.MultiLineText)
                                    If commentDlg.DialogResult = DialogResult.OK Then sComment = CStr(commentDlg.UserInput)
                                End While
                                ' Every selected bill is written off with the same reason text.
                                For Each row As UltraGridRow In gridDebt.Selected.Rows
                                    Dim bills As New TransactionList
                                    bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                    If bills.Count > 0 Then
                                        Dim bill As Transaction = bills(0)
                                        Dim funds As New FinancialEntityList
                                        ' The fund lookup is limited to funds the user can see. No
                                        ' match means no access, and the bill is skipped.
                                        funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, bill.SecEntityID, 0, True)
                                        If funds.Count > 0 Then
                                            ' A failure on one bill is reported, and the loop goes
                                            ' on with the others.
                                            Try
                                                Dim writeoffID As Integer = 0
                                                ' BillWriteoff returns the writeoff ID, which prints
                                                ' as a receipt at once.
                                                writeoffID = CInt(bill.BillWriteoff(bill, Nothing, sComment, Now, Now, ""))
                                                PrintReceipt(ViewPrintEnum.Print, writeoffID, False, False)
                                            Catch ex As Exception
                                                MsgBox(ex.Message)
                                            End Try
                                        Else
                                            MsgBox("You do not have access to the fund that this debt was created from.", MsgBoxStyle.Exclamation)
                                        End If
                                    Else
                                        MsgBox("Cannot find original bill.", MsgBoxStyle.Critical)
                                    End If
                                Next
                                ' The debt grid is redrawn once, after all bills, and only when
                                ' the user answered Yes.
                                DisplayDebt()
                            End If
                        Else
                            MsgBox("Select a bill first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Savings Transfer"
                        ' Transfers are refused only when both savings options are off and both
                        ' savings balances are zero. Money already in savings can still be moved
                        ' after savings is turned off.
                        If Not Inmate.SavingsEnabled AndAlso Not Globals.GlobalSettings.UserOptions.VoluntarySavingsEnabled AndAlso Inmate.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, Inmate.ActualSavingsBankAccountID) = 0 AndAlso Inmate.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, Inmate.ActualSavingsBankAccountID) = 0 Then
                            ' A ticked savings box on an unsaved resident means the setting has
                            ' not been stored yet.
                            If chkSavings.Checked Then
                                MessageBox.Show("Save the resident information first.", "Lockdown")
                            Else
                                MessageBox.Show("This resident does not have savings accounts enabled.", "Lockdown")
                            End If
                        Else
                            ' IsNew is checked after the savings test. Only residents that pass
                            ' both reach the primary-list check.
                            If Inmate.IsNew Then
                                MsgBox("The resident must be saved first.", MsgBoxStyle.Exclamation)
                            Else
                                ' Only residents in the user's primary list can transfer savings.
                                If _InPrimaryList Then
                                    Dim transferDlg As New frmSavingsTransfer
                                    transferDlg.Resident = Inmate
                                    transferDlg.ShowDialog()
                                    ' timUpdate refreshes the status panel after the transfer
                                    ' dialog closes.
                                    UcInmateStatus1.timUpdate.Enabled = True
                                Else
                                    MsgBox("This resident is not in your primary facility.", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        End If

                    Case "SendToCollection"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            If MessageBox.Show("This will transfer the debt to the Collection Agency.  Are you sure?", "Confirm", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                                Dim sExportError As String = String.Empty
                                ' Only the first selected bill is sent.
                                Dim collectionID As Long = Transaction.SendDebtToCollection(CLng(gridDebt.Selected.Rows(0).Cells("TransactionID").Value), _Inmate.EntityID, sExportError)
                                If collectionID > 0 Then
                                    ' The collection receipt prints with True as its fourth
                                    ' argument, as the debt receipts do.
                                    PrintReceipt(ViewPrintEnum.Print, collectionID, False, True)
                                    ' The collection already succeeded at this point; an export
                                    ' problem is reported separately.
                                    If sExportError.Length > 0 Then
                                        ' An export problem gets a header line added and is shown
                                        ' in a message box of its own.
                                        sExportError = "There was a problem exporting Pay My Jailer file:" & vbCrLf & sExportError
                                        MessageBox.Show(sExportError, "Problem Exporting Pay My Jailer")
                                    End If
                                Else
                                    MessageBox.Show("That bill could not be sent to collection.", "Could not Collect")
                                End If
                            End If
                            ' The debt grid is redrawn after any answer to the confirmation.
                            DisplayDebt()
                        Else
                            MessageBox.Show("Select a bill first.", "Lockdown")
                        End If

                    Case "View Bond"
                        ' View Bond and Print Bond need exactly one selected bond. View Payments
                        ' and View Form take the first of several.
                        If gridBonds.Selected.Rows.Count = 1 Then
                            RunBondReport(ViewPrintEnum.View, CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                        Else
                            MsgBox("Select a single bond first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Print Bond"
                        If gridBonds.Selected.Rows.Count = 1 Then
                            RunBondReport(ViewPrintEnum.Print, CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                        Else
                            MsgBox("Select a single bond first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Pay Off Bond"
                        Try
                            If gridBonds.Selected.Rows.Count > 0 Then
                                ' Each selected bond gets its own amount prompt.
                                For Each row As UltraGridRow In gridBonds.Selected.Rows
                                    Dim bondList As New TransactionList
                                    Dim payAmount As Long = 0
                                    Dim feeAmount As Long = 0
                                    Dim bWindowReceipt As Boolean = False
                                    ' Details are loaded into bondList.Details so the fee fields
                                    ' can be read from the bond's detail row.
                                    bondList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                    bondList.LoadDetailList()
                                    If bondList.Count > 0 Then
                                        Dim bond As Transaction = bondList(0)
                                        Dim bondDetail As TransactionDetail = bondList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, bond.TransactionID)
                                        ' And evaluates both flags. Only a bond that is neither
                                        ' cleared nor voided can be paid; the others get the
                                        ' message for their state.
                                        If Not bond.IsCleared And Not bond.IsVoided Then
                                            Dim availableBalance As Integer = 0
                                            ' IncludeSavingsOnBondPayoff widens the usable funds
                                            ' from the cash drawer account balance to the total
                                            ' balance.
                                            If Not Globals.GlobalSettings.UserOptions.IncludeSavingsOnBondPayoff Then
                                                availableBalance = Inmate.GetPrimaryAccountBalance(Globals.GlobalSettings.CashDrawer.BankAccountID)
                                            Else
                                                availableBalance = Inmate.GetTotalBalance
                                            End If
                                            If availableBalance = 0 Then
                                                MessageBox.Show("There are no funds that can be applied to the bond. ", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                            Else
                                                Dim amountDlg As New frmGetInfo
                                                ' As for bills, MaxValue divides the cents balance
                                                ' by 100 to give dollars.
                                                amountDlg.nmData.MaxValue = availableBalance / 100
                                                amountDlg.nmData.Value = availableBalance
                                                amountDlg.ShowDialog("Enter the amount of the resident's balance to use for paying bonds.", "Enter Amount", frmGetInfo.DataType.Money)
                                                If amountDlg.DialogResult = DialogResult.OK And amountDlg.UserInput <> 0 Then
                                                    payAmount = CLng(amountDlg.UserInput)
                                                    If Globals.GlobalSettings.UserOptions.PrintOptions.PrintWindowReceipt Then
                                                        If MessageBox.Show("Do you want to print a window receipt?", "Window Receipt", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then bWindowReceipt = True
                                                    End If
                                                    ' Exit For here skips the remaining selected bonds
                                                    ' as well, not just this one.
                                                    If Not payAmount > 0 Then
                                                        If gridBonds.Selected.Rows.Count < 2 Then MsgBox("There are no funds that can be applied to bond " & bond.TransactionID, MsgBoxStyle.Exclamation)
                                                        Exit For
                                                    End If
                                                    Dim bondPayAmount As Integer
                                                    ' The payment is capped at what the bond still owes:
                                                    ' unpaid principal plus both unpaid fees. Take
                                                    ' WriteAmount 50000, ClrAmount 20000, a fee of 2500
                                                    ' with 500 collected, and a second fee of 1000 with
                                                    ' none collected. That owes 30000 + 2000 + 1000 =
                                                    ' 33000, so entering 40000 pays 33000.
                                                    If payAmount < bond.WriteAmount - bond.ClrAmount + (bondDetail.BondFeeAmount - bondDetail.BondFeeCollected) + (bondDetail.SecondBondFeeAmount - bondDetail.SecondBondFeeCollected) Then
                                                        bondPayAmount = CInt(payAmount)
                                                    Else
                                                        bondPayAmount = CInt(bond.WriteAmount - bond.ClrAmount + (bondDetail.BondFeeAmount - bondDetail.BondFeeCollected) + (bondDetail.SecondBondFeeAmount - bondDetail.SecondBondFeeCollected))
                                                    End If
                                                    ' Permission is checked only after the amount is
                                                    ' entered. A user without it still sees the amount
                                                    ' prompt for each bond.
                                                    If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.BondPayments) Then
                                                        ' The payment is taken against the resident's
                                                        ' primary bank account.
                                                        Dim paymentID As Object = Transaction.BondPayment(bond, Nothing, bondPayAmount, "Bond paid with resident funds.", Date.Now, Date.Now, Inmate.PrimaryBankAccountID, "")
                                                        ' When a window receipt was chosen, it prints before
                                                        ' the standard receipt for the same payment.
                                                        If bWindowReceipt Then PrintReceipt(ViewPrintEnum.Print, CLng(paymentID), True, False)
                                                        PrintReceipt(ViewPrintEnum.Print, CLng(paymentID), False, False)
                                                    Else
                                                        MsgBox("Due to billing restrictions on your account, you may not pay off bonds.", MsgBoxStyle.Exclamation)
                                                    End If
                                                End If
                                            End If
                                        Else
                                            If bond.IsVoided Then
                                                MsgBox("This bond has already been voided.  Please select another bond.", MsgBoxStyle.Information, "Bond Cancelled")
                                            Else
                                                MsgBox("This bond has already been completed.  Please select another bond.", MsgBoxStyle.Information, "Bond Completed.")
                                            End If
                                        End If
                                    Else
                                        MsgBox("Cannot find original bond.", MsgBoxStyle.Critical)
                                    End If
                                Next
                                ' The bond grid is redrawn once, after every selected bond has
                                ' been handled.
                                DisplayBonds()
                            Else
                                MsgBox("Select a bond first.", MsgBoxStyle.Exclamation)
                            End If
                        Catch ex As BondException
                            ' Only BondException is caught here. Any other error reaches the outer
                            ' Catch and is shown with its full text.
                            MessageBox.Show(ex.Message)
                        End Try

                    Case "Bond Payment"
                        Try
                            If gridBonds.Selected.Rows.Count > 0 Then
                                Dim bondIDs(gridBonds.Selected.Rows.Count - 1) As Long
                                Dim bInvalidBond As Boolean = False
                                For i As Integer = 0 To gridBonds.Selected.Rows.Count - 1
                                    ' Every selected bond must show a numeric Owe above zero. The
                                    ' first one that does not rejects the whole selection.
                                    If IsNumeric(gridBonds.Selected.Rows(i).Cells("Owe").Value) Then
                                        ' Owe is the cell that the bond grid's InitializeRow fills
                                        ' from GetBondOwedAmount. A bond with nothing owing
                                        ' therefore rejects the whole selection.
                                        If gridBonds.Selected.Rows(i).Cells("Owe").Value > 0 Then
                                            bondIDs(i) = gridBonds.Selected.Rows(i).Cells("TransactionID").Value
                                        Else
                                            bInvalidBond = True
                                            Exit For
                                        End If
                                    Else
                                        bInvalidBond = True
                                        Exit For
                                    End If
                                Next
                                If bInvalidBond Then
                                    MsgBox("One of the selected bonds is not valid for a payment.", MsgBoxStyle.Exclamation)
                                Else
                                    If bondIDs.Length > 0 Then
                                        ' InmateAdd receives the bond IDs with the Bond task and
                                        ' three True flags. The bond grid is redrawn after it
                                        ' returns.
                                        CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, bondIDs, True, True, True, frmAdd.PaymentTasks.Bond)
                                        DisplayBonds()
                                    Else
                                        MessageBox.Show("No money is owed on the bond(s).")
                                    End If
                                End If
                            Else
                                MessageBox.Show("You must select at least one bond to make a payment", "Lockdown")
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    Case "Bondsman Pay"
                        Try
                            If gridBonds.Selected.Rows.Count = 0 Then
                                MessageBox.Show("Please select a bond first.")
                            Else
                                ' Bondsman Pay works on the bond object from the grid's data
                                ' source, not on a fresh database copy.
                                Dim bond As Transaction = CType(gridBonds.DataSource, TransactionList).Find(CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                                If bond Is Nothing Then
                                    MessageBox.Show("Could not find bond in database.")
                                Else
                                    Dim sError As String
                                    ' When ValidateBondForBondsmanPay returns False, sError holds
                                    ' the reason that is shown.
                                    Dim bValid As Boolean = bond.ValidateBondForBondsmanPay(sError)
                                    If Not bValid Then
                                        MessageBox.Show(sError)
                                    Else
                                        Dim bondsmanDlg As New frmBondsmanPay
                                        bondsmanDlg.Bond = bond
                                        bondsmanDlg.ShowDialog()
                                        DisplayBonds()
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    ' This case repeats Bond Payment, except that it passes the kiosk flag to
                    ' InmateAdd.
                    Case "Bond Payment Kisok"
                        Try
                            If gridBonds.Selected.Rows.Count > 0 Then
                                Dim bondIDs(gridBonds.Selected.Rows.Count - 1) As Long
                                Dim bInvalidBond As Boolean = False
                                For i As Integer = 0 To gridBonds.Selected.Rows.Count - 1
                                    If IsNumeric(gridBonds.Selected.Rows(i).Cells("Owe").Value) Then
                                        If gridBonds.Selected.Rows(i).Cells("Owe").Value > 0 Then
                                            bondIDs(i) = gridBonds.Selected.Rows(i).Cells("TransactionID").Value
                                        Else
                                            bInvalidBond = True
                                            Exit For
                                        End If
                                    Else
                                        bInvalidBond = True
                                        Exit For
                                    End If
                                Next
                                If bInvalidBond Then
                                    MsgBox("One of the selected bonds is not valid for a payment.", MsgBoxStyle.Exclamation)
                                Else
                                    If bondIDs.Length > 0 Then
                                        Dim bKiosk As Boolean = False
                                        ' Kiosk mode needs both UseBookingKioskWithBonding and
                                        ' EnableBookingKiosk.
                                        If Globals.GlobalSettings.UserOptions.UseBookingKioskWithBonding And Globals.GlobalSettings.UserOptions.EnableBookingKiosk Then bKiosk = True
                                        CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, bondIDs, True, True, True, frmAdd.PaymentTasks.Bond, bKiosk)
                                        DisplayBonds()
                                    Else
                                        MessageBox.Show("No money is owed on the bond(s).")
                                    End If
                                End If
                            Else
                                MessageBox.Show("You must select at least one bond to make a payment", "Lockdown")
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    Case "Cancel Bond"
                        Try
                            If gridBonds.Selected.Rows.Count > 0 Then
                                ' Both dialogs are created once before the loop, so a chosen
                                ' reason carries over from one bond to the next.
                                Dim cancelDlg As New frmBondCancel
                                Dim multiCancelDlg As New frmMultipleBondCancel
                                Dim answer As MsgBoxResult
                                Dim bSendNotification As Boolean = False
                                ' The two prompts differ only in singular or plural wording.
                                ' Either way the question is asked once for the whole selection.
                                If gridBonds.Selected.Rows.Count = 1 Then
                                    ' One confirmation covers every selected bond. A No answer
                                    ' still walks the rows and reports the bonds that cannot be
                                    ' cancelled.
                                    answer = MsgBox("This will cancel the bond. Any payments will be kept and the bond will be marked complete.  If done incorrectly, the bond will have to be recreated.  " & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Cancel")
                                Else
                                    answer = MsgBox("This will cancel multiple bonds. Any payments will be kept and the bonds will be marked complete.  If done incorrectly, the bonds will have to be recreated.  " & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Cancel")
                                End If
                                For i As Integer = 0 To gridBonds.Selected.Rows.Count - 1
                                    ' The bond is found in the Bonds list by the row's
                                    ' TransactionID instead of being reloaded from the database.
                                    Dim bond As Transaction = Bonds.Find(CLng(gridBonds.Selected.Rows(i).Cells("TransactionID").Value))
                                    If Bonds.Count > 0 Then
                                        Dim bondDetail As TransactionDetail = Bonds.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, bond.TransactionID)
                                        ' Only an Unpaid bond that is not voided can be cancelled.
                                        ' Any other bond gets a message naming its state.
                                        If bondDetail.BondStatus = TransactionDetail.BondStatuses.Unpaid AndAlso Not bond.IsVoided Then
                                            If answer = MsgBoxResult.Yes Then
                                                If gridBonds.Selected.Rows.Count = 1 Then
                                                    cancelDlg.ShowDialog()
                                                Else
                                                    ' Once UseSameReason is set, later bonds reuse that
                                                    ' reason without showing the dialog.
                                                    If Not multiCancelDlg.UseSameReason Then
                                                        ' The second argument counts the bonds still to
                                                        ' come; with three selected, the first bond gets 2.
                                                        multiCancelDlg.AddDetails(bondDetail, gridBonds.Selected.Rows.Count - 1 - i)
                                                        multiCancelDlg.ShowDialog()
                                                    End If
                                                End If
                                                ' Or compares both reasons. Whichever dialog gave a
                                                ' reason above zero cancels the bond; with no
                                                ' reason, the bond stays as it was.
                                                If cancelDlg.SelectedReason > 0 Or multiCancelDlg.SelectedReason > 0 Then
                                                    If cancelDlg.SelectedReason > 0 Then Transaction.CancelBond(bond, bondDetail, cancelDlg.SelectedReason, Date.Now, Date.Now, "")
                                                    If multiCancelDlg.SelectedReason > 0 Then Transaction.CancelBond(bond, bondDetail, multiCancelDlg.SelectedReason, Date.Now, Date.Now, "")
                                                    ' The summary message appears only on the last
                                                    ' selected row.
                                                    If gridBonds.Selected.Rows.Count - 1 = i Then
                                                        If gridBonds.Selected.Rows.Count = 1 Then
                                                            MessageBox.Show("Bond Canceled. ", "Lockdown")
                                                        Else
                                                            MessageBox.Show("Bonds Canceled. ", "Lockdown")
                                                        End If
                                                    End If
                                                End If
                                                ' The notification is armed only after a Yes for a
                                                ' cancellable bond, and only when both the send-to
                                                ' and from addresses are non-blank.
                                                If Not String.IsNullOrWhiteSpace(Globals.GlobalSettings.UserOptions.BondNotificationSendTo) AndAlso Not String.IsNullOrWhiteSpace(Globals.GlobalSettings.UserOptions.BondNotificationFrom) Then bSendNotification = True
                                            End If
                                        Else
                                            If bond.IsVoided Then
                                                MessageBox.Show("This bond has been voided and cannot be cancelled.", "Lockdown")
                                            Else
                                                Select Case bondDetail.BondStatus
                                                    Case TransactionDetail.BondStatuses.Paid, TransactionDetail.BondStatuses.Refunded, TransactionDetail.BondStatuses.Forfeited
                                                        If gridBonds.Selected.Rows.Count = 1 Then
                                                            MessageBox.Show("This bond has already been paid.", "Lockdown")
                                                        Else
                                                            ' With several bonds selected, each refusal names
                                                            ' the bond by its case, warrant, citation, arrest
                                                            ' and cause numbers, so the user can tell which bond
                                                            ' it was.
                                                            MessageBox.Show("The bond with Court Case #: " & bondDetail.CaseNumber & ", Warrant #: " & bondDetail.WarrantNumber & ", Citation #: " & bondDetail.CitationNumber & ", CR/Agency Arrest #:" & bondDetail.ArrestNumber & ", and Cause #: " & bondDetail.CauseNumber & " has already been paid.", "Lockdown")
                                                        End If
                                                    Case TransactionDetail.BondStatuses.ReleasedToAgency
                                                        If gridBonds.Selected.Rows.Count = 1 Then
                                                            MessageBox.Show("This bond has already been released to another agency.", "Lockdown")
                                                        Else
                                                            MessageBox.Show("The bond with Court Case #: " & bondDetail.CaseNumber & ", Warrant #: " & bondDetail.WarrantNumber & ", Citation #: " & bondDetail.CitationNumber & ", CR/Agency Arrest #:" & bondDetail.ArrestNumber & ", and Cause #: " & bondDetail.CauseNumber & " has already been released to another agency.", "Lockdown")
                                                        End If
                                                    Case TransactionDetail.BondStatuses.Cancelled
                                                        If gridBonds.Selected.Rows.Count = 1 Then
                                                            MessageBox.Show("This bond has already been cancelled.", "Lockdown")
                                                        Else
                                                            MessageBox.Show("The bond with Court Case #: " & bondDetail.CaseNumber & ", Warrant #: " & bondDetail.WarrantNumber & ", Citation #: " & bondDetail.CitationNumber & ", CR/Agency Arrest #:" & bondDetail.ArrestNumber & ", and Cause #: " & bondDetail.CauseNumber & " has already been cancelled.", "Lockdown")
                                                        End If
                                                    Case TransactionDetail.BondStatuses.CancelledOnRelease
                                                        If gridBonds.Selected.Rows.Count = 1 Then
                                                            MessageBox.Show("This bond was automatically cancelled on resident release.", "Lockdown")
                                                        Else
                                                            MessageBox.Show(String.Format("The bond with Course Case #: {0}, Warrant #: {1}, Citation #: {2}, CR/Agency Arrest #: {3}, and Cause #: {4} was automatically cancelled on inmate release.", bondDetail.CaseNumber, bondDetail.WarrantNumber, bondDetail.CitationNumber, bondDetail.ArrestNumber, bondDetail.CauseNumber), "Lockdown")
                                                        End If
                                                    Case Else
                                                        If gridBonds.Selected.Rows.Count = 1 Then
                                                            ' Any other status is named with Enum.GetName, so a
                                                            ' status not listed above still gets a readable
                                                            ' message.
                                                            MessageBox.Show("This bond cannot be cancelled due to status " & [Enum].GetName(GetType(TransactionDetail.BondStatuses), bondDetail.BondStatus), "Lockdown")
                                                        Else
                                                            MessageBox.Show("The bond with Court Case #: " & bondDetail.CaseNumber & ", Warrant #: " & bondDetail.WarrantNumber & ", Citation #: " & bondDetail.CitationNumber & ", CR/Agency Arrest #:" & bondDetail.ArrestNumber & ", and Cause #: " & bondDetail.CauseNumber & " cannot be cancelled due to status " & [Enum].GetName(GetType(TransactionDetail.BondStatuses), bondDetail.BondStatus), "Lockdown")
                                                        End If
                                                End Select
                                            End If
                                        End If
                                    Else
                                        MessageBox.Show("Could not find the bond", "Lockdown")
                                    End If
                                Next
                                DisplayBonds()
                                ' Enabling timUpdate refreshes the status panel, as the hold cases
                                ' do.
                                UcInmateStatus1.timUpdate.Enabled = True
                                ' The email is sent only when both addresses are set and, after
                                ' the refresh above, the bond amount label reads "$0.00".
                                If bSendNotification AndAlso lblBondAmount.Text = "$0.00" Then
                                    ' The mail goes to BondNotificationSendTo, from
                                    ' BondNotificationFrom, and names the resident in both subject
                                    ' and body. The True argument is passed as given.
                                    EMail.SendMailTF(Globals.GlobalSettings.UserOptions.BondNotificationSendTo, "Bond canceled for " & _Inmate.Name, _Inmate.Name & "'s bond has been canceled and is pending release.", True, Globals.GlobalSettings.UserOptions.BondNotificationFrom)
                                End If
                            Else
                                MessageBox.Show("Select a bond to cancel", "Lockdown")
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Lockdown")
                        End Try

                    Case "View Payments"
                        If gridBonds.Selected.Rows.Count > 0 Then
                            ' View Payments takes the first selected bond, even when several are
                            ' selected.
                            ViewBondPaymentReport(ViewPrintEnum.View, CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                        Else
                            MsgBox("Select a single bond to view payments.", MsgBoxStyle.Exclamation)
                        End If

                    Case "View Form"
                        If gridBonds.Selected.Rows.Count > 0 Then
                            Try
                                ' A failure while building the form shows a short message here
                                ' instead of reaching the outer Catch.
                                ViewBondForm(Inmate, CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                            Catch ex As Exception
                                MessageBox.Show("Could not create bond form: " & ex.Message)
                            End Try
                        Else
                            MsgBox("Select a single bond to view the form.", MsgBoxStyle.Exclamation)
                        End If

                    Case "Refund"
                        If gridBonds.Selected.Rows.Count > 0 Then
                            ' A bond that is not in the grid's data source throws to the outer
                            ' handler.
                            Dim bond As Transaction = CType(gridBonds.DataSource, TransactionList).Find(CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                            If bond Is Nothing Then Throw New Exception("Could not load bond from grid data source")
                            Dim refundDlg As New frmBondRefund
                            Dim bondList As New TransactionList
                            bondList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridBonds.Selected.Rows(0).Cells("TransactionID").Value)
                            bondList.LoadDetailList()
                            ' The bond is reloaded from the database with its details. The fresh
                            ' copy, not the grid's object, goes to the dialog.
                            If bondList.Count = 0 Then Throw New Exception("Could not load bond")
                            Dim sError As String
                            ' Refund and forfeit share the same validation and dialog; only Mode
                            ' differs.
                            Dim bValid As Boolean = bondList(0).ValidateBondForRefund(sError)
                            If Not bValid Then
                                MsgBox(sError)
                            Else
                                refundDlg.Bond = bondList(0)
                                ' The Refund mode tells the shared dialog which action to take;
                                ' the Forfeit case sets Forfeit on the same form.
                                refundDlg.Mode = frmBondRefund.Modes.Refund
                                refundDlg.ShowDialog()
                                DisplayBonds()
                            End If
                        Else
                            MsgBox("Select a Bond to refund")
                        End If

                    Case "Forfeit"
                        If gridBonds.Selected.Rows.Count > 0 Then
                            Dim bond As Transaction = CType(gridBonds.DataSource, TransactionList).Find(CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                            If bond Is Nothing Then Throw New Exception("Could not load bond from grid data source")
                            Dim forfeitDlg As New frmBondRefund
                            Dim bondList As New TransactionList
                            bondList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, gridBonds.Selected.Rows(0).Cells("TransactionID").Value)
                            bondList.LoadDetailList()
                            If bondList.Count = 0 Then Throw New Exception("Could not load bond")
                            Dim sError As String
                            Dim bValid As Boolean = bondList(0).ValidateBondForRefund(sError)
                            If Not bValid Then
                                MsgBox(sError)
                            Else
                                forfeitDlg.Bond = bondList(0)
                                forfeitDlg.Mode = frmBondRefund.Modes.Forfeit
                                forfeitDlg.ShowDialog()
                                DisplayBonds()
                            End If
                        Else
                            MsgBox("Select a Bond to refund")
                        End If

                    Case "View Refund/Forfeit"
                        If gridBonds.Selected.Rows.Count > 0 Then
                            RunBondRefundReport(ViewPrintEnum.View, CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                        Else
                            MsgBox("Select a Bond to view.")
                        End If

                    Case "View CR203"
                        If gridBonds.Selected.Rows.Count = 1 Then
                            ' The CR203 view needs exactly one selected bond.
                            WisconsonBondingCR203(ViewPrintEnum.View, CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                        Else
                            MsgBox("Select a single bond first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "BondCCPay"
                        If gridBonds.Selected.Rows.Count = 1 Then
                            Dim bond As Transaction = CType(gridBonds.DataSource, TransactionList).Find(CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                            ' GetBondOwedAmount gives the same amount that the bond grid's Owe
                            ' column shows.
                            If bond IsNot Nothing AndAlso bond.GetBondOwedAmount > 0 Then
                                Dim details As New TransactionDetailList
                                ' The bond's detail row is loaded fresh, so its current status is
                                ' the one tested.
                                details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, bond.TransactionID)
                                ' Only an Open bond can be paid with a stored card.
                                If details(0).BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                                    Dim card As New DepositorDetails
                                    ' Only the birth date and SSN go into the DepositorDetails for
                                    ' this check; Store Credit Card also adds a phone number and
                                    ' ZIP.
                                    card.DOB = _Inmate.Birthday
                                    card.SSN = _Inmate.SocialSecurityID
                                    ' The OFAC check uses the resident's name, birth date and SSN.
                                    ' A failure shows its status and stops the payoff.
                                    Dim OFAC As New OFACCheck(_Inmate.FirstName, _Inmate.LastName, card, _Inmate.GUIDRef)
                                    If Not OFAC.OFACCheckPassed() Then
                                        MsgBox(OFAC.StatusMessage)
                                    Else
                                        Dim payoffDlg As New frmStoredCardPayoff
                                        payoffDlg._Resident = _Inmate
                                        ' The dialog gets the bond from a second lookup in the
                                        ' grid's data source.
                                        payoffDlg._BondTransaction = CType(gridBonds.DataSource, TransactionList).Find(CLng(gridBonds.Selected.Rows(0).Cells("TransactionID").Value))
                                        payoffDlg.ShowDialog()
                                    End If
                                Else
                                    MsgBox("The selected bond is not valid for swiped card transactions.")
                                End If
                            Else
                                ' This message also covers a bond that was not found in the grid's
                                ' data source.
                                MsgBox("The selected bond has already been paid.")
                            End If
                            ' Once one bond is selected, the bond grid is redrawn on every path of
                            ' this case.
                            DisplayBonds()
                        Else
                            MsgBox("Select a single bond first.", MsgBoxStyle.Exclamation)
                        End If

                    Case "ReleaseProperty"
                        Try
                            ' ReleaseProperty runs inside its own Try, so a failure shows a
                            ' detailed message first.
                            ReleaseProperty()
                        Catch ex As Exception
                            MessageBox.Show("There was a problem releasing resident property." & vbCrLf & "Detail:" & ex.ToString, "Release Property Problem", MessageBoxButtons.OK)
                            ' The error is shown here and then rethrown, so the outer handler
                            ' shows it a second time.
                            Throw
                        End Try
                    Case "UnassignProperty"
                        UnassignProperty()
                    Case "SignProperty"
                        ' SignProperty signs the resident's receive batch, passing Nothing as the
                        ' first argument.
                        ProcessSignProperty(Nothing, ResidentProperty.PropertyBatchTypes.RecPropertyBatch)
                    Case "RetireProperty"
                        RetireProperty()
                    Case "ActivateProperty"
                        ActivateProperty()
                    Case "ViewPropertyReceipt"
                        PropertyReceipt(False)
                    Case "PrintPropertyReceipt"
                        PropertyReceipt(True)
                    Case "ViewActiveProperty"
                        ' ViewActiveProperty shows the active property locations report for this
                        ' resident only.
                        RunActivePropertyLocationsReport(ViewPrintEnum.View, _Inmate, Nothing, 0)
                    Case "PropertyTransferIn"
                        PropertyTransferIn()
                    Case "Store Credit Card"
                        ' A group ID of zero or less means card storage is not set up, and only
                        ' the error message shows.
                        If Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID > 0 Then
                            Dim cl As New ContactList

                            ' The resident's Primary contacts are loaded to fill in the depositor
                            ' details.
                            cl.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _Inmate.EntityID, Contact.ContactType.Primary)
                            Dim card As New DepositorDetails
                            card.DOB = _Inmate.Birthday
                            card.SSN = _Inmate.SocialSecurityID
                            ' Contact details come from the first primary contact. The home phone
                            ' wins over the mobile phone, and the ZIP is taken either way.
                            If cl.Count > 0 Then
                                ' Example: with a home phone of 555 and a mobile of 777, the phone
                                ' becomes 555. With the home phone blank, it becomes 777.
                                If cl(0).HomePhone.Trim <> String.Empty Then
                                    card.PhoneNumber = cl(0).HomePhone.Trim
                                ElseIf cl(0).MobilePhone.Trim <> String.Empty Then
                                    card.PhoneNumber = cl(0).MobilePhone.Trim
                                End If
                                card.ZIP = cl(0).HomeZIP.Trim
                            End If
                            Dim OFAC As New OFACCheck(_Inmate.FirstName, _Inmate.LastName, card, _Inmate.GUIDRef)

                            If Not OFAC.OFACCheckPassed() Then
                                MsgBox(OFAC.StatusMessage)
                            Else
                                ' The stored card joins the resident's open receive batch.
                                Dim recBatchID As Guid = GetOpenBatchGUID(_Inmate.EntityID, ResidentProperty.PropertyBatchTypes.RecPropertyBatch)

                                ' The dialog gets the resident and the open receive batch GUID, so
                                ' the stored card joins that batch.
                                Dim CCDlg As New frmStoreCC
                                CCDlg.Resident = _Inmate
                                CCDlg.GUIDReceiveBatch = recBatchID
                                CCDlg.ShowDialog()
                                Dim grp As PropertyGroup = _PropertyGroupList.Find(Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID)

                                ' The property list matching the current view is reloaded so the
                                ' new card appears. LoadProperty below runs in every case,
                                ' including when no group is set.
                                If lblView.Text = ViewActivePropertyMenu Then
                                    ' The active view reloads every item for the resident; a group
                                    ' view reloads only the credit card group. For a label reading
                                    ' "Group Cards", Substring(6) gives "Cards", which is compared
                                    ' with the trimmed group name.
                                    _ResidentPropertyList = New ResidentPropertyList()
                                    _ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityID, _Inmate.EntityID, 0, 0)
                                ElseIf lblView.Text.Substring(6) = grp.GroupName.Trim Then
                                    _ResidentPropertyList = New ResidentPropertyList()
                                    _ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupAndEntityID, grp.PropertyGroupID, _Inmate.EntityID, 0)
                                End If

                            End If
                        Else
                            MsgBox("Credit Card Property Group is not set.", MsgBoxStyle.Critical)
                        End If
                        LoadProperty("")
                    Case "Store Card"
                        ' The SSN must be longer than three characters after trimming.
                        If _Inmate IsNot Nothing AndAlso _Inmate.SocialSecurityID.Trim.Length > 3 Then
                            Dim newCard = New appLockdown.frmDebitStoreSwipe
                            newCard.Resident = _Inmate
                            ' Only an OK result shows the stored message. The property grid is
                            ' reloaded either way.
                            If newCard.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                MsgBox("Physical card information assigned and stored for the resident.")
                            End If
                            LoadProperty("")
                        Else
                            MsgBox("Cannot release a card without a valid inmate with a valid social security number.", , "Error Storing Debit Card")
                        End If
                    Case "Enroll"
                        If _Inmate Is Nothing Then Exit Select
                        ' Enrollment works only with barcode scanning; card swipers are refused.
                        If Globals.GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
                            ' Both card lists go to the enrollment dialog, so it receives
                            ' whichever cards the resident already has.
                            Dim workReleaseProperties As ResidentPropertyList = _Inmate.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID)
                            Dim directDepositProperties As ResidentPropertyList = _Inmate.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID)
                            ' The enrollment dialog opens when either card is absent; with both
                            ' cards present, enrollment is refused.
                            If workReleaseProperties.Count < 1 OrElse directDepositProperties.Count < 1 Then
                                Dim frm As New frmWRDebitEnroll
                                frm.Resident = _Inmate
                                frm.WRCards = workReleaseProperties
                                frm.DDCards = directDepositProperties
                                frm.ShowDialog()
                            Else
                                MessageBox.Show("This resident already has both cards registered in the Caldenex work release program.")
                            End If

                        Else
                            MessageBox.Show("This feature does not support card swipers.  Barcode scanning must be enabled.")
                        End If
                    Case "Graduate"
                        If _Inmate Is Nothing Then Exit Select
                        ' Graduation needs a direct deposit card in its configured group. Without
                        ' one, only the message shows.
                        Dim directDepositProperty As ResidentPropertyList = _Inmate.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID)
                        If directDepositProperty.Count > 0 Then
                            Dim cardVoid As DialogResult = MessageBox.Show("This will void the resident's per diem card and move its remaining funds to the residents balance in Lockdown. " & vbCrLf &
                                                                           "It will then graduate the resident's direct deposit card to a standard release card." & vbCrLf &
                                                                           "Are you sure you want to do this?", "Graduate", MessageBoxButtons.YesNo)
                            If cardVoid = DialogResult.Yes Then
                                Try
                                    ' The wait cursor stays up across both card steps.
                                    Cursor.Current = Cursors.WaitCursor
                                    ' The order matches the graduation offered during release. The
                                    ' wait cursor is reset even if a step fails.
                                    _Inmate.UnloadWorkReleaseCardCaldenex(Nothing)
                                    libLockdown.DebitCardsTokenized.WorkReleaseGraduate(directDepositProperty.Item(0).ItemNumber)
                                Finally
                                    Cursor.Current = Cursors.Default
                                End Try
                                MessageBox.Show("Work Release graduation complete.")
                            End If
                        Else
                            MessageBox.Show("This resident does not have a registered direct deposit card to graduate.")
                        End If
                    Case "VoidPerDiemCard"
                        If _Inmate Is Nothing Then Exit Select
                        ' With no item in the per diem group, only the message shows.
                        Dim perDiemProperty As ResidentPropertyList = _Inmate.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID)
                        If perDiemProperty.Count > 0 Then
                            If MessageBox.Show("This will void the resident's work release per diem debit card and return the remaining funds to the resident's account.  Do you want to proceed?", "Per Diem Void", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                Try
                                    Cursor.Current = Cursors.WaitCursor
                                    ' Unlike graduation, the first card of the per diem list is passed here.
                                    _Inmate.UnloadWorkReleaseCardCaldenex(perDiemProperty(0))
                                Finally
                                    Cursor.Current = Cursors.Default
                                End Try
                                MessageBox.Show("The per diem card has been voided.")
                            End If
                        Else
                            MessageBox.Show("This resident does not have a per diem card to void.")
                        End If
                    Case "Assign Smart Card"
                        If _Inmate Is Nothing Then Exit Select
                        Dim scardEnroll As New frmResidentSmartCard
                        scardEnroll.Resident = _Inmate
                        scardEnroll.Mode = ISmartCard.SmartCardModeEnum.Assign
                        scardEnroll.StartPosition = FormStartPosition.CenterParent
                        ' The dialog opens in Assign mode, centred on its parent, and the property
                        ' grid is reloaded after it closes.
                        scardEnroll.ShowDialog(Me)
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' disposed here.
                        scardEnroll.Dispose()
                        LoadProperty("")
                    Case "Remove Smart Card"
                        If _Inmate Is Nothing Then Exit Select
                        Dim scardRelease As New frmResidentSmartCardRelease
                        scardRelease.Resident = _Inmate
                        scardRelease.StartPosition = FormStartPosition.CenterParent
                        ' This is the same removal dialog that the release offers for an assigned
                        ' card. The property grid is reloaded after it closes.
                        scardRelease.ShowDialog(Me)
                        LoadProperty("")

                    Case "MoveMoney"
                        If _Inmate Is Nothing Then Exit Select
                        Dim moneyxferdlg As New frmBalanceTransfer
                        moneyxferdlg.Resident = _Inmate
                        'The money transfer dialog can only handle one work release card
                        'per resident.
                        If Globals.GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
                            ' With the Caldenex library, the dialog opens only if the resident has a
                            ' work release card list. Other libraries open the dialog directly.
                            Dim cards As New ResidentPropertyList
                            ' With that library, the resident's items in the per diem card group
                            ' are loaded and passed to the dialog as WRProperty.
                            cards.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupAndEntityID, Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID, _Inmate.EntityID, 0)
                            If cards.Count > 0 Then
                                moneyxferdlg.WRProperty = cards
                                moneyxferdlg.ShowDialog()
                            Else
                                MessageBox.Show("This resident does not have a registered work release card.")
                            End If
                        Else
                            moneyxferdlg.ShowDialog()
                        End If
                    Case "Kiosk Entry"
                        ' Kiosk Entry is Receive Money with a trailing True added to InmateAdd.
                        CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, Nothing, False, False, Not Globals.GlobalSettings.UserOptions.EnableHoldInterface, frmAdd.PaymentTasks.Deposit, True)

                    Case "Kiosk Entry1"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            Dim trnID(gridDebt.Selected.Rows.Count - 1) As Long
                            For i As Integer = 0 To gridDebt.Selected.Rows.Count - 1
                                trnID(i) = gridDebt.Selected.Rows(i).Cells("TransactionID").Value
                            Next
                            ' Kiosk Entry1 is Payment with a trailing True added to InmateAdd.
                            CType(Me.ParentForm, Form1).InmateAdd(_Inmate, True, trnID, False, False, True, frmAdd.PaymentTasks.Deposit, True)
                            DisplayDebt()
                        Else
                            MessageBox.Show("You must select at least one bill to make a payment", "Lockdown")
                        End If

                    Case "TRIPCertLetter"
                        If gridDebt.Selected.Rows.Count > 0 Then

                            Dim i As Integer = 0
                            ' This list is filled one selected row at a time. It goes to the
                            ' breakdown attachment below as the set of selected rows.
                            Dim secondTripDetailArray As New TransactionList()
                            Dim trnDetail As New TransactionDetailList

                            ' The debt number is taken from the first selected row's parent
                            ' details only.
                            trnDetail.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, gridDebt.Selected.Rows(0).Cells("ParentTransactionID").Value)

                            While i < gridDebt.Selected.Rows.Count
                                ' DBFind is called once per row with False as its first argument.
                                ' The list is then used as the collection of all selected rows.
                                secondTripDetailArray.DBFind(False, TransactionList.DBFindEnum.TransactionByID, gridDebt.Selected.Rows(i).Cells("TransactionID").Value)
                                i = i + 1
                            End While

                            ' A blank debt number on the first row's parent means the selection is
                            ' not a certified debt, and only the message shows.
                            If trnDetail.Count > 0 AndAlso trnDetail(0).DebtNumber <> "" Then

                                Dim tripChildArray As New TransactionList()

                                ' This sums WriteAmount over every child with that debt number for
                                ' this resident, selected or not; children of 1500 and 2500 give
                                ' 4000.
                                tripChildArray.DBFind(True, TransactionList.DBFindEnum.DebtTransfersByDebtNumberAndEntityID, _Inmate.EntityID, trnDetail(0).DebtNumber, 0)

                                Dim tripAmount As Long = 0

                                'Adds all of the TripTransactions Amount
                                For Each trnChildTrip As Transaction In tripChildArray
                                    tripAmount += trnChildTrip.WriteAmount
                                Next

                                ' The letter prints the summed total for the debt number, not just
                                ' the amounts of the selected rows.
                                RunTRIPDebtLetter(ViewPrintEnum.Print, tripAmount, Inmate, Nothing)

                                ' The breakdown attachment lists only the selected rows.
                                If Globals.GlobalSettings.UserOptions.TripDebtBreakdownReport Then

                                    RunTRIPDebtLetterAttachment(ViewPrintEnum.Print, secondTripDetailArray, Inmate, Nothing)
                                End If


                            Else

                                MsgBox("Please select a TRIP Certified Debt.", MsgBoxStyle.Information, "Select a TRIP Certified Debt")

                            End If
                        Else

                            MsgBox("Please select a TRIP Certified Debt.", MsgBoxStyle.Information, "Select a TRIP Certified Debt")
                        End If

                    Case "UncertifyDebt"


                        Try
                            ' The transaction is joined before the selection is checked, so with
                            ' nothing selected an empty transaction is still committed. A failure
                            ' on any row rolls back every row.
                            Globals.GlobalSettings.Database.JoinTransaction()
                            If gridDebt.Selected.Rows.Count > 0 Then
                                For Each row As UltraGridRow In gridDebt.Selected.Rows
                                    Dim trns As New TransactionList
                                    trns.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                    ' Each row's transaction is reloaded and decertified, with a
                                    ' new empty Hashtable passed in.
                                    trns(0).DecertifyTRIPDebt(trns(0), Inmate, New Hashtable)
                                Next
                            Else
                                MsgBox("Please select a debt to uncertify.", MsgBoxStyle.Information, "Uncertify Debt")
                            End If
                            ' The debt grid is redrawn before the commit, while the shared
                            ' transaction is still open.
                            DisplayDebt()
                            Globals.GlobalSettings.Database.CommitTransaction()
                        Catch ex As Exception

                            Globals.GlobalSettings.Database.RollbackTransaction()
                            MsgBox("Uncertifying the TRIP debt failed because: " & ex.Message, MsgBoxStyle.Exclamation, "Uncertifying Debt Failure")
                        End Try


                    Case "MarkToCertify"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            Try
                                ' All selected rows are marked in one transaction, so a failure
                                ' undoes every row.
                                Globals.GlobalSettings.Database.JoinTransaction()
                                For Each row As UltraGridRow In gridDebt.Selected.Rows
                                    Dim trns As New TransactionList
                                    trns.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                    ' Marking moves the debt into the debt collection fund. A debt
                                    ' already in that fund is reported and skipped.
                                    If trns(0).SecEntityID <> Globals.GlobalSettings.UserOptions.DebtCollectionFundID Then
                                        ' The configured debt collection fund must be in
                                        ' SiteFunds. It is looked up again as the target of the
                                        ' transfer.
                                        If Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.DebtCollectionFundID) Is Nothing Then
                                            MsgBox("No debt collection fund set in the Options.", MsgBoxStyle.Information, "No Debt Collection Fund")
                                        Else
                                            ' DebtTransfer moves the debt into the debt collection
                                            ' fund. The later certify step looks for exactly that
                                            ' through SecEntityID.
                                            trns(0).DebtTransfer(Nothing, trns(0), Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.DebtCollectionFundID), "", Date.Now, Date.Now, "")
                                        End If
                                    Else
                                        MsgBox("This debt is already marked for certification or certified.", MsgBoxStyle.Information, "Cannot Mark for Certification")
                                    End If
                                Next
                                Globals.GlobalSettings.Database.CommitTransaction()
                            Catch ex As Exception
                                MsgBox("ERROR: " & ex.Message, MsgBoxStyle.Exclamation)
                                Globals.GlobalSettings.Database.RollbackTransaction()
                            End Try
                            ' The debt grid is redrawn after either the commit or the rollback.
                            DisplayDebt()
                        Else
                            MsgBox("There are no debts selected.", MsgBoxStyle.Information, "Mark for Certification")
                        End If

                    Case "CertifyTRIPDebt"
                        If gridDebt.Selected.Rows.Count > 0 Then
                            Try
                                Globals.GlobalSettings.Database.JoinTransaction()
                                For Each row As UltraGridRow In gridDebt.Selected.Rows
                                    Dim trns As New TransactionList
                                    trns.DBFind(True, TransactionList.DBFindEnum.TransactionByID, row.Cells("TransactionID").Value)
                                    If trns(0).SecEntityID = Globals.GlobalSettings.UserOptions.DebtCollectionFundID Then
                                        ' Details are loaded so that the debt number on this
                                        ' debt's detail can be read and written.
                                        trns.LoadDetailList()
                                        ' The prompt appears only when the debt number is blank,
                                        ' "-1" or "0". Any other value counts as already
                                        ' certified.
                                        If Not (trns(0).Detail.DebtNumber.Trim <> "" AndAlso trns(0).Detail.DebtNumber.Trim <> "-1") OrElse trns(0).Detail.DebtNumber.Trim = "0" Then
                                            ' The string starts from the number 0, and InputBox
                                            ' also offers "0" as its default. Accepting the
                                            ' default therefore fails the above-zero test below.
                                            Dim sDebtNum As String = 0
                                            sDebtNum = InputBox("Enter the debt number.", "Debt Number", "0")
                                            ' The number must be numeric and above zero. It is
                                            ' written to the parent transfer transactions first,
                                            ' then to this debt.
                                            If IsNumeric(sDebtNum) AndAlso sDebtNum > 0 Then
                                                Dim trnDebtTransfer As New TransactionList
                                                ' The parent transaction is loaded by
                                                ' ParentTransactionID. If none is found, the debt
                                                ' was never transferred, and the message says so.
                                                trnDebtTransfer.DBFind(True, TransactionList.DBFindEnum.TransactionByID, trns(0).ParentTransactionID)
                                                trnDebtTransfer.LoadDetailList()
                                                If trnDebtTransfer.Count > 0 Then
                                                    For Each trn As Transaction In trnDebtTransfer
                                                        trn.Detail.DebtNumber = sDebtNum
                                                        trn.Detail.DBUpdate(Nothing)
                                                    Next
                                                    trns(0).Detail.DebtNumber = sDebtNum
                                                    trns(0).Detail.DBUpdate(Nothing)
                                                Else
                                                    MsgBox("No transfers found for this debt.  You cannot certify a debt from the TRIP Fund to itself.", MsgBoxStyle.Exclamation, "No Transfers Found")
                                                End If
                                            Else
                                                MsgBox("Please enter a numeric debt number.", MsgBoxStyle.Information, "Please Enter Numeric Debt Number")
                                            End If
                                        Else
                                            MsgBox("Cannot certify a TRIP debt that already has been certified.", MsgBoxStyle.Information)
                                        End If
                                    Else
                                        MsgBox("Only debts which have already been marked for certification can be TRIP certified.", MsgBoxStyle.Information)
                                    End If
                                Next
                                ' As in the uncertify case, the grid is redrawn before the commit.
                                DisplayDebt()
                                Globals.GlobalSettings.Database.CommitTransaction()
                            Catch ex As Exception
                                MsgBox("ERROR: " & ex.Message, MsgBoxStyle.Exclamation)
                                Globals.GlobalSettings.Database.RollbackTransaction()
                            End Try
                        Else
                            MsgBox("Please select a debt to certify.", MsgBoxStyle.Exclamation)
                        End If
                    Case "PreRelease"
                        ' Only the first matching phone interface runs, tested in this order.
                        If Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
                            Dim pRelease As New CalbemexDebitSCPInterface()
                            ' The export folder is a "released" subfolder of the configured export
                            ' path.
                            Dim sReleaseFolder As String = Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "released")
                            ' The file name is "released", then the resident ID string, then a
                            ' timestamp in MMddyyyyHHmmss form (HH is the 24-hour clock), then
                            ' ".txt".
                            pRelease._NameOfFile = Path.Combine(sReleaseFolder, "released" & _Inmate.ResidentIDString & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")
                            ' The folder is created before the export so the file can be written.
                            If Not Directory.Exists(sReleaseFolder) Then
                                Directory.CreateDirectory(sReleaseFolder)
                            End If
                            pRelease.Export(Inmate, Nothing)
                            ' The message asks the user to allow three minutes for refunds to
                            ' complete. This handler does not wait for them.
                            MsgBox("Pre-Release has been initiated.  Please give all refunds at least three minutes to complete.")
                        ElseIf Globals.GlobalSettings.UserOptions.ICSEnforcerEnabled Then
                            ' Here the cash-out runs only when refunds are allowed. A failed
                            ' cash-out only shows a warning.
                            If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Not ICSEnforcerIO.ProcessICSCashout(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account.  Phone time may not have been refunded.", "Lockdown")
                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled Then
                            ' The Else branch runs when refunds are off or the refund succeeded.
                            ' In either case the phone balance is fetched again.
                            If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Not CysariaDebitTime.GetRefund(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account.  Phone time may not have been refunded.", "Lockdown")
                            Else
                                Try
                                    ' The balance refresh also needs phone time purchases and a
                                    ' valid SSN, and it is skipped while a resident is being
                                    ' added.
                                    If (Globals.GlobalSettings.UserOptions.CysaRiaInterfaceEnabled OrElse Globals.GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled OrElse Globals.GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled) AndAlso Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso _Inmate.IsSSNValid Then
                                        If AddInmateMode = False Then
                                            ' The service is given the resident's ID, the site
                                            ' code and the endpoint before the fetch is queued, as
                                            ' lblPhoneBalance_Click does.
                                            _CysariaDebitService.GetBalanceResidentID = _Inmate.ResidentIDString
                                            _CysariaDebitService.ExportSiteCode = Globals.GlobalSettings.UserOptions.ExportSiteCode
                                            _CysariaDebitService.WSEndpoint = Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceEndpoint
                                            lblPhoneBalanceValue.Visible = True
                                            lblPhoneBalance.Visible = True
                                            Me.lblPhoneBalanceValue.Text = "Loading..."
                                            ' The balance is fetched on a thread pool thread so
                                            ' the window stays responsive. The label shows
                                            ' "Loading..." until the service fills it in.
                                            System.Threading.ThreadPool.QueueUserWorkItem(New System.Threading.WaitCallback(AddressOf _CysariaDebitService.GetBalance))
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                            End If

                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Globals.GlobalSettings.UserOptions.TelmateDebitTimeTransfersEnabled Then
                            ' This warning box has OK and Cancel buttons, but its answer is not
                            ' read.
                            If Not TelmateInterface.GetRefund(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account. Phone time may not have been refunded.", "Lockdown", MessageBoxButtons.OKCancel)
                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Globals.GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled Then
                            If Not HomeWAVInterface.GetRefund(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account. Phone time may not have been refunded.", "Lockdown", MessageBoxButtons.OKCancel)
                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
                            ' This branch is chosen when purchases are allowed; the refund itself
                            ' also needs refunds to be allowed.
                            If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Not CalbemexWebInterface.GetRefund(_Inmate, False) Then
                                MsgBox("There was a problem refunding phone debit time")
                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso Globals.GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
                            ' The Else branch runs when refunds are off or the refund succeeded,
                            ' and it then refreshes the balance.
                            If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Not TurnkeyInterface.GetRefund(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account. Phone time may not have been refunded.", "Lockdown", MessageBoxButtons.OKCancel)
                            Else
                                Try
                                    If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso _Inmate.IsSSNValid Then
                                        If Globals.GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
                                            If AddInmateMode = False Then
                                                _QuaviLiaService.GetBalanceResidentID = _Inmate.ResidentIDString
                                                lblPhoneBalanceValue.Visible = True
                                                lblPhoneBalance.Visible = True
                                                Me.lblPhoneBalanceValue.Text = "Loading..."
                                                ' This works like the CysaRia refresh: the Turnkey
                                                ' balance loads in the background after a successful
                                                ' refund.
                                                System.Threading.ThreadPool.QueueUserWorkItem(New System.Threading.WaitCallback(AddressOf _QuaviLiaService.GetBalance))
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso Globals.GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
                            Dim comAppDebit As New ComAppWebInterface
                            ' The web interface is given the phone service endpoint and the export
                            ' site code before the refund.
                            comAppDebit.ComAppServiceEndpoint = Globals.GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                            comAppDebit.ExportSiteCode = Globals.GlobalSettings.UserOptions.ExportSiteCode
                            If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Not comAppDebit.GetRefund(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account. Phone time may not have been refunded.", "Lockdown", MessageBoxButtons.OKCancel)
                            Else
                                Try
                                    If Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso _Inmate.IsSSNValid Then
                                        If Globals.GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
                                            If AddInmateMode = False Then
                                                _ComAppDebitTimeService.GetBalanceResidentID = _Inmate.ResidentIDString
                                                lblPhoneBalanceValue.Visible = True
                                                lblPhoneBalance.Visible = True
                                                Me.lblPhoneBalanceValue.Text = "Loading..."
                                                ' The ComApp balance likewise loads in the
                                                ' background after a successful refund.
                                                System.Threading.ThreadPool.QueueUserWorkItem(New System.Threading.WaitCallback(AddressOf _ComAppDebitTimeService.GetBalance))
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases AndAlso Globals.GlobalSettings.UserOptions.CSGDebitInterfaceEnabled Then
                            Dim csgWS As New CSGPhoneInterface
                            ' This branch calls the refund whenever it is chosen; the refunds
                            ' option is not part of its test.
                            If Not csgWS.GetRefund(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account. Phone time may not have been refunded.", "Lockdown", MessageBoxButtons.OKCancel)
                            End If
                        ElseIf Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Globals.GlobalSettings.UserOptions.EdovoDebitInterfaceEnabled Then
                            Dim EdovoRelease As New EdovoDebitInterface
                            ' RefundInmate returns False on failure, which shows the same warning
                            ' as the other branches.
                            If Not EdovoRelease.RefundInmate(Inmate) Then
                                MessageBox.Show("There was a problem cashing out the resident's phone account. Phone time may not have been refunded.", "Lockdown", MessageBoxButtons.OKCancel)
                            End If
                        End If
                    Case "Plan Agreement Form"
                        ' A payment plan needs an inactive resident with debt above zero.
                        If Not _Inmate.IsActive Then
                            If _Inmate.GetTotalDebt > 0 Then
                                Dim paymentPlans As New frmPaymentPlanTasks
                                paymentPlans.Resident = _Inmate
                                ' The plans dialog is disposed after it closes, and the screen is
                                ' then redrawn.
                                paymentPlans.ShowDialog(Me)
                                paymentPlans.Dispose()
                                DisplayInmateInfo()
                            Else
                                MsgBox("The resident does not currently have any debt on their account.", MsgBoxStyle.Exclamation)
                            End If
                        Else
                            MsgBox("You can not create a payment plan for an active resident.", MsgBoxStyle.Exclamation)
                        End If
                    Case "PreBookingEdit"
                        Dim f As New frmPreBookingMerge()
                        ' Merge mode is used only when a saved resident is loaded; otherwise the
                        ' dialog opens without one.
                        If Me._Inmate.EntityID > 0 Then
                            ' Merging is set together with the resident's EntityID, so the dialog
                            ' works against that resident.
                            f.Merging = True
                            f.ResidentEntityID = Me._Inmate.EntityID
                        End If
                        ' The pre-booking dialog opens without an owner.
                        f.ShowDialog()

                End Select
                ' After a completed Release or Close, _Inmate is an empty FinancialEntity whose
                ' EntityID is not above zero, so this refresh is skipped for those actions.
                If _Inmate.EntityID > 0 Then
                    ' AndAlso binds tighter than OrElse. This reads as (active and Calbemex, or
                    ' active and ICS with purchases) or (refunds and Edovo). So the Edovo pair
                    ' alone shows PreRelease, whether or not the resident is active.
                    If _Inmate.IsActive AndAlso (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled OrElse (Globals.GlobalSettings.UserOptions.ICSEnforcerEnabled AndAlso Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimePurchases)) OrElse (Globals.GlobalSettings.UserOptions.PhoneAllowPhoneTimeRefunds AndAlso Globals.GlobalSettings.UserOptions.EdovoDebitInterfaceEnabled) Then
                        UltraExplorerBar1.Groups("Transactions").Items("PreRelease").Visible = True
                    Else
                        UltraExplorerBar1.Groups("Transactions").Items("PreRelease").Visible = False
                    End If
                    ' UpdateReleaseDisplay and UpdateDisplay bring the release controls and the
                    ' status panel in line with whatever the action changed.
                    UpdateReleaseDisplay()
                    UcInmateStatus1.UpdateDisplay()
                    ' The open transaction list shows what the task posted, as the balance does.
                    If UltraTabControl1.SelectedTab.Key = "Transactions" Then UcTransactionList1.Start()
                    ' Focus moves to the account search only when
                    ' SetFocusToResidentSearchAfterTransaction is on.
                    If Globals.GlobalSettings.UserOptions.SetFocusToResidentSearchAfterTransaction Then UcAccountFind1.Focus()
                End If

            End If

        Catch ex As Exception
            ' Any exception not handled inside a case ends up here, and its full text is shown.
            MsgBox(ex.ToString)
        Finally
            _bExplorerBarToolClicked = False
            ' This is cleared on every exit, including actions that never set it.
            Transaction._ReleaseInProgress = False
        End Try
    End Sub

End Class
