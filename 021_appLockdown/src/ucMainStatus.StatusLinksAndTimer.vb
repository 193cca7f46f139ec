' A user control for the main status screen that reacts to its links by sending the parent Form1's
' DisplayStack to cash drawer, check register and order screens, or by running invoice closing,
' handheld processing and manual backup. The timStatus tick reads Globals.GlobalSettings on every
' firing and re-decides which alerts and shortcut links show: uncounted drawer balances, drawer
' alerts, invoices to close, handheld orders and stale backups. It also runs kiosk transaction
' processing when no service does. Load runs first and sets up the background, facility name and
' error labels. In design mode it disables both timers instead.
Imports libLockdown

Partial Public Class ucMainStatus
    Inherits System.Windows.Forms.UserControl

    Private WithEvents _FileUpload As libLockdown.TransferThreadWrapper

    ''' <summary>
    ''' InitializeComponent must run before anything else, because the Handles clauses below bind to
    ''' the designer-created links, labels and timers it assigns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both the link and its caption label raise Post, so the handler itself does no posting work
    ''' and leaves that to whatever handles the event.
    ''' </summary>
    Private Sub lnkProcessOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkProcessOrders.Click, lblProcessOrders.Click

        RaiseEvent Post()

    End Sub

    ''' <summary>
    ''' ParentForm is assigned to a Form1 variable without a cast, so hosting this control on any
    ''' other form type throws InvalidCastException here. This link passes True and makes no
    ''' follow-up call, unlike the savings, bonding and work release links.
    ''' </summary>
    Private Sub linkCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkCashDrawer.Click
        Dim frm As Form1

        frm = ParentForm
        frm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawer, True)

    End Sub

    ''' <summary>
    ''' Passes False and then starts the returned ucCashDrawer on the drawer ID stored in user
    ''' options, so the same screen type serves several drawers.
    ''' </summary>
    Private Sub linkSavingsCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkSavingsCashDrawer.Click
        Dim frm As Form1
        Dim savingsscreen As ucCashDrawer

        frm = ParentForm
        savingsscreen = frm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawer, False)
        savingsscreen.StartWithPrams(Globals.GlobalSettings.UserOptions.SavingsCashDrawerID(""))

    End Sub

    ''' <summary>
    ''' Same pattern as the savings link but with explicit DirectCast, so a wrong parent form or
    ''' screen type fails at the cast with InvalidCastException.
    ''' </summary>
    Private Sub linkBondingCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkBondingDrawer.Click

        Dim frm As Form1 = DirectCast(ParentForm, Form1)
        Dim bondingscreen As ucCashDrawer = DirectCast(frm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawer, False), ucCashDrawer)
        bondingscreen.StartWithPrams(Globals.GlobalSettings.UserOptions.BondAgencyCashDrawerID(""))

    End Sub
    ''' <summary>
    ''' Opens the shared cash drawer screen for the work release drawer ID in the same way as the
    ''' bonding link.
    ''' </summary>
    Private Sub linkWorkReleaseCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkWorkReleaseDrawer.Click

        Dim frm As Form1 = DirectCast(ParentForm, Form1)
        Dim WorkReleaseScreen As ucCashDrawer = DirectCast(frm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CashDrawer, False), ucCashDrawer)
        WorkReleaseScreen.StartWithPrams(Globals.GlobalSettings.UserOptions.WorkReleaseCashDrawerID(""))
    End Sub
    ''' <summary>
    ''' Opens the check register screen, passing True as the plain cash drawer link does.
    ''' </summary>
    Private Sub linkCheckbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkCheckbook.Click
        Dim frm As Form1

        frm = ParentForm
        frm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.CheckRegister, True)

    End Sub

    Private Sub linkPayInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkPayInvoice.Click

        MsgBox("Future Upgrade")

    End Sub

    ''' <summary>
    ''' Opens the resident orders screen, passing True as the plain cash drawer link does.
    ''' </summary>
    Private Sub linkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkOrder.Click
        Dim frm As Form1

        frm = ParentForm
        frm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.ResidentOrders, True)

    End Sub

    ''' <summary>
    ''' Recomputes every alert from current settings on each tick, so what the screen shows is only
    ''' as fresh as the last tick.
    ''' </summary>
    Private Sub timStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timStatus.Tick

        Dim sdb As Long
        Dim svb As Long
        Dim bbb As Long
        Dim wrd As Long

        Try


            If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CashDrawerEdit) Then
                'make sure the cash drawer is accounted for

                'Cash drawer checks

                sdb = 0
                ' The balances reset each tick so that a drawer that is Nothing counts as zero,
                ' and its label and link are then hidden below.
                svb = 0
                bbb = 0
                wrd = 0

                If Not IsNothing(Globals.GlobalSettings.CashDrawer) Then
                    ' The text is rewritten only for a positive balance. When the balance is zero
                    ' the old text stays, but the visibility step below hides it.
                    sdb = Globals.GlobalSettings.UserOptions.GetCashDrawerBalanceStatus(Globals.GlobalSettings.CashDrawer.CashDrawerID)
                    If sdb > 0 Then
                        lblCashDrawer.Text = "You have " & MoneyFormat(sdb) & " in the cash drawer that hasn't been counted."
                    End If
                End If

                If Not IsNothing(Globals.GlobalSettings.SavingsCashDrawer) Then
                    svb = Globals.GlobalSettings.UserOptions.GetCashDrawerBalanceStatus(Globals.GlobalSettings.SavingsCashDrawer.CashDrawerID)
                    If svb > 0 Then
                        lblSavingsCashDrawer.Text = "You have " & MoneyFormat(svb) & " in the savings cash drawer that hasn't been counted."
                    End If
                End If

                If Not IsNothing(Globals.GlobalSettings.BondAgencyCashDrawer) Then
                    bbb = Globals.GlobalSettings.UserOptions.GetCashDrawerBalanceStatus(Globals.GlobalSettings.BondAgencyCashDrawer.CashDrawerID)
                    If bbb > 0 Then
                        lblBondingCashDrawer.Text = "You have " & MoneyFormat(bbb) & " in the bonding cash drawer that hasn't been counted."
                    End If
                End If

                If Not IsNothing(Globals.GlobalSettings.WorkReleaseCashDrawer) Then
                    wrd = Globals.GlobalSettings.UserOptions.GetCashDrawerBalanceStatus(Globals.GlobalSettings.WorkReleaseCashDrawer.CashDrawerID)
                    If wrd > 0 Then
                        lblWorkReleaseCashDrawer.Text = "You have " & MoneyFormat(wrd) & " in the work release cash drawer that hasn't been counted."
                    End If
                End If


                ' Visibility is decided only after all four balances are known. Example: sdb = 0
                ' hides the main drawer label and link, while sdb = 250 shows them. The savings
                ' pair also hides when the main and savings drawer IDs are equal, even with svb =
                ' 500, so one drawer is not listed twice. Its Or is not short-circuiting, so both
                ' IDs are always read.
                If sdb = 0 Then
                    lblCashDrawer.Visible = False
                    linkCashDrawer.Visible = False
                Else
                    lblCashDrawer.Visible = True
                    linkCashDrawer.Visible = True
                End If


                'savings drawer
                If svb = 0 Or Globals.GlobalSettings.UserOptions.CashDrawerID("") = Globals.GlobalSettings.UserOptions.SavingsCashDrawerID("") Then
                    lblSavingsCashDrawer.Visible = False
                    linkSavingsCashDrawer.Visible = False
                Else
                    lblSavingsCashDrawer.Visible = True
                    linkSavingsCashDrawer.Visible = True
                End If
                If bbb = 0 Then
                    lblBondingCashDrawer.Visible = False
                    linkBondingDrawer.Visible = False
                Else
                    lblBondingCashDrawer.Visible = True
                    linkBondingDrawer.Visible = True
                End If
                If wrd = 0 Then
                    lblWorkReleaseCashDrawer.Visible = False
                    linkWorkReleaseDrawer.Visible = False
                Else
                    lblWorkReleaseCashDrawer.Visible = True
                    linkWorkReleaseDrawer.Visible = True
                End If


            Else
                'can't do these functions, wouldn't see them anyway
                lblCashDrawer.Visible = False
                linkCashDrawer.Visible = False
                lblSavingsCashDrawer.Visible = False
                linkSavingsCashDrawer.Visible = False
                lblBondingCashDrawer.Visible = False
                linkBondingDrawer.Visible = False
                lblWorkReleaseCashDrawer.Visible = False
                linkWorkReleaseDrawer.Visible = False
            End If 'allowed cashdrawers


            ' For users with neither flag the alert label is left as it was. Otherwise it shows
            ' exactly when GetAlertLabelText returns non-empty text.
            If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CashDrawerEdit) OrElse Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.MoneyCount) Then
                lblCashDrawerAlert.Text = CashDrawerList.GetAlertLabelText
                If lblCashDrawerAlert.Text <> "" Then
                    lblCashDrawerAlert.Visible = True
                Else
                    lblCashDrawerAlert.Visible = False
                End If
            End If

            ' These must be reset before the checks below, because they only ever switch the
            ' close-invoices pair on. Without the reset the pair would stay visible after the
            ' invoices were closed.
            lblCloseInvoices.Visible = False
            linkCloseInvoices.Visible = False

            ' This Catch logs and contains every exception from the sales, backup and kiosk steps,
            ' SqlException included. The outer handler only sees errors from the cash drawer and
            ' alert checks.
            Try
                If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteOrderPost) OrElse Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CustomerOrders) Then
                    ' When handhelds are disabled, the handheld link and label keep whatever
                    ' visibility they already had on this tick.
                    If Globals.GlobalSettings.UserOptions.HandheldEnable("") Then
                        If Globals.GlobalSettings.UserOptions.HandheldUnpostedCountStatus("") Then
                            lblCloseInvoices.Visible = True
                            linkCloseInvoices.Visible = True
                            lnkProcessHandheldOrders.Visible = True
                            lblProcessHandheldOrders.Visible = True
                        Else
                            lnkProcessHandheldOrders.Visible = False
                            lblProcessHandheldOrders.Visible = False
                        End If
                    End If

                    If Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteOrderPost) OrElse Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.CustomerOrders) Then
                        If Globals.GlobalSettings.UserOptions.OpenUnfinalizedInvoiceStatus("") Then
                            lblCloseInvoices.Visible = True
                            linkCloseInvoices.Visible = True
                        End If
                    End If


                    ' This backup check sits inside the order-permission block, so users without
                    ' order permissions never see the backup warning. It applies only when a
                    ' backup mode is on and warnings are enabled.
                    If Globals.GlobalSettings.UserOptions.DBBackupDaily("") OrElse Globals.GlobalSettings.UserOptions.DBBackupOnExit("") OrElse Globals.GlobalSettings.UserOptions.InactiveBackups("") Then
                        If Globals.GlobalSettings.UserOptions.DBBackupWarning("") Then
                            Dim LastBackup As DateTime = Globals.GlobalSettings.LastBackupDate()
                            ' Today is midnight, so the time of day counts. A backup six days ago
                            ' warns. A backup five days ago at 09:00 is later than midnight five
                            ' days back, so it does not warn.
                            If LastBackup < Today.AddDays(-5) Then
                                ' Any date at or before 1/1/1900 is treated as no backup ever
                                ' having been made.
                                If LastBackup > CDate("1/1/1900") Then
                                    lblBackupProblem.Text = "Last Backup:  " & LastBackup.ToLongDateString
                                Else
                                    lblBackupProblem.Text = "Last Backup:  NEVER"
                                End If
                                lblBackupProblem.Visible = True
                                linkBackupNow.Visible = True
                            Else
                                lblBackupProblem.Visible = False
                                linkBackupNow.Visible = False
                            End If
                        End If
                    End If

                End If

                ' Unless a service handles kiosk transactions, they are processed and then
                ' exported on this UI timer. Any failure is logged by the Catch below.
                If Not Globals.GlobalSettings.UserOptions.KioskProcessWithService("") Then
                    KioskTransaction.ProcessKioskTransactions()
                    KioskTransaction.ExportKioskTransactions()
                End If
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Status timer exception: ", EventLogType.Error, ex)
            End Try
        Catch Ex As SqlClient.SqlException
            ' A SqlException from the drawer or alert checks is logged and the tick ends early
            ' when timer exceptions are hidden. Otherwise it is rethrown out of the Tick handler
            ' onto the UI thread. Other exception types in that part are not caught at all.
            If Globals.GlobalSettings.UserOptions.HideTimerExceptions("") Then
                EventLogEntry(Me.GetType, "Generic Sql Exception: ", EventLogType.Error, Ex)
                Exit Sub
            Else
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The DesignMode check keeps the designer from touching Globals.GlobalSettings, which the
    ''' runtime branch relies on.
    ''' </summary>
    Private Sub ucMainStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            If Not Globals.GlobalSettings.CurrentUser.IsPersonalAllowed(User.UserAccessFlag.BondoutRemoval) Then
                lblRemoveFromList.Visible = False
            End If

            ' Either failed check turns on the shared contact-admin label, so it shows if one or
            ' both checks fail.
            If Not CheckBankAccount() Then
                lblBankAccountError.Visible = True
                lblContactAdmin.Visible = True
            End If

            If Not CheckCashDrawer() Then
                lblCashDrawerError.Visible = True
                lblContactAdmin.Visible = True
            End If

            If Not IsNothing(Globals.GlobalSettings.CashDrawer) Then
                ' The text is seeded once at load, but whether it is visible is left to the status
                ' timer.
                Dim Bal As Integer = Globals.GlobalSettings.UserOptions.GetCashDrawerBalanceStatus(Globals.GlobalSettings.CashDrawer.CashDrawerID)
                If Bal > 0 Then
                    lblCashDrawer.Text = "You have " & MoneyFormat(Bal) & " in the cash drawer that hasn't been counted."
                End If

            End If

            LoadBackground()
            LoadFacilityName()
            CheckForNewFacilities()

            ' SendToBack moves each control to the back in turn, so Label1 ends rearmost, then
            ' picBackground, then picWatermark behind all other controls.
            picWatermark.SendToBack()
            picBackground.SendToBack()
            Label1.SendToBack()
        Else

            timStatus.Enabled = False
            timMinuteStatus.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Public so it can be called again to refresh the background. A non-empty MainStatusImage
    ''' setting loads either a file from disk, when shared folders are allowed, or a shared document
    ''' chosen by priority. Any failure, or a blank setting, restores the watermark and centre
    ''' labels. The training indicators are set afterwards regardless of how the image load went.
    ''' </summary>
    Public Sub LoadBackground()
        Dim tmp As System.Drawing.Image
        If Globals.GlobalSettings.UserOptions.MainStatusImage("").Trim.Length > 0 Then
            picWatermark.Visible = False
            picBackground.Visible = True
            lblStatusCenter1.Visible = False
            lblStatusCenter2.Visible = False

            Try
                If Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso IO.File.Exists(Globals.GlobalSettings.UserOptions.MainStatusImage("")) Then
                    picBackground.Image = System.Drawing.Image.FromFile(Globals.GlobalSettings.UserOptions.MainStatusImage(""))
                ElseIf Not Globals.GlobalSettings.StationConfig.AllowSharedFolders AndAlso SharedDocument.Exists(SharedDocument.GenericTemplateFileNames.MainStatusImage, SharedDocument.FileTypes.GenericTemplate, Globals.GlobalSettings.UserOptions.MainStatusImagePriority()) Then
                    tmp = System.Drawing.Image.FromStream(SharedDocument.GetDataByNameAndTypeAndPriority(SharedDocument.GenericTemplateFileNames.MainStatusImage, SharedDocument.FileTypes.GenericTemplate, Globals.GlobalSettings.UserOptions.MainStatusImagePriority()))
                    picBackground.Image = tmp
                Else
                    ' Reached when the file is missing while shared folders are allowed, or when
                    ' no shared document exists while they are not. The fallback matches the Catch
                    ' branch.
                    MsgBoxLog("Image Error", ErrorMsgType.PopupError, "", "Could not load background image " & Globals.GlobalSettings.UserOptions.MainStatusImage("") & ".")
                    picWatermark.Visible = True
                    lblStatusCenter1.Visible = True
                    lblStatusCenter2.Visible = True
                    picBackground.Visible = False
                End If
            Catch ex As Exception
                MsgBoxLog("Image Error", ErrorMsgType.PopupError, "", "Could not load background image " & Globals.GlobalSettings.UserOptions.MainStatusImage("") & "." & CrLf & CrLf & ex.Message)
                picWatermark.Visible = True
                lblStatusCenter1.Visible = True
                lblStatusCenter2.Visible = True
                picBackground.Visible = False
            End Try
        Else
            picWatermark.Visible = True
            picBackground.Visible = False
            lblStatusCenter1.Visible = True
            lblStatusCenter2.Visible = True
        End If
        ' Independent of the image outcome, the training picture and labels follow the site's
        ' training flag.
        If Globals.GlobalSettings.Site.IsTraining Then
            picTraining.Visible = True
            lblTrainingLabel.Visible = True
            lblTrainingBox.Visible = True
        Else
            picTraining.Visible = False
            lblTrainingLabel.Visible = False
            lblTrainingBox.Visible = False
        End If

    End Sub

    Private Sub linkCloseInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkCloseInvoices.Click

        ' Only Yes proceeds. No and Cancel both leave the invoices untouched.
        If MsgBox("This will permanently close any open invoices.  Resident orders cannot be added to closed invoices.  Any further orders will be added to a new invoice." & CrLf & CrLf & "Are you sure?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            Dim tfGlobalsInstance As New TFGlobals
            ' Finalizing goes through the shared TFGlobals.MainForm rather than this control's
            ' parent form.
            Call TFGlobals.MainForm.AttemptFinalizeInvoices(True)
        End If

    End Sub

    Private Sub lnkProcessHandheldOrders_Click(sender As Object, e As EventArgs) Handles lnkProcessHandheldOrders.Click
        ' Fails with InvalidCastException if the control is not hosted on Form1.
        Dim frm As Form1 = DirectCast(Me.ParentForm, Form1)

        frm.ProcessHandheldOrders()

    End Sub


    Private Sub linkBackupNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkBackupNow.Click

        Dim filename As String = ""

        Cursor.Current = Cursors.WaitCursor

        Try
            ' The name is the trimmed site code plus a fixed suffix, so a code of " AB " produces
            ' AB_MAN.bak in DBBackupPath.
            filename = Globals.GlobalSettings.Site.Code.Trim & "_MAN.bak"
            ' If Backup throws, the LastBackupDate update and the success message are skipped and
            ' only the failure box shows.
            Globals.GlobalSettings.Database.Backup(Globals.GlobalSettings.Site.DBName, filename, Globals.GlobalSettings.SiteOptions.DBBackupPath, libLockdown.Site.BackupPassword)

            'update last backup
            Globals.GlobalSettings.UserOptions.LastBackupDate("") = Now

            'show successful
            MsgBox("Backup of " & Globals.GlobalSettings.Site.Name & " successful." & CrLf & CrLf & "Backup File: " & IO.Path.Combine(Globals.GlobalSettings.SiteOptions.DBBackupPath, filename), MsgBoxStyle.OkOnly)

        Catch ex As Exception
            MsgBox("BACKUP FAILED." & CrLf & ex.Message, MsgBoxStyle.Critical)

        End Try

        ' Runs after both the success and the failure path, since the Catch does not leave the
        ' method.
        Cursor.Current = Cursors.Default

    End Sub


End Class
