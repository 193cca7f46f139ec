' Copies the admin options shown on the form into the shared Globals.GlobalSettings objects (Site,
' SiteOptions, StationConfig and UserOptions), then sends four interface values to a kiosk service
' and closes the form. Most lines copy one control into one property. The site record, the station
' record, StationConfig and, when an e-mail fund is chosen, SiteFunds are written to the database
' partway through. Their position therefore decides what is already stored if a later line throws.
' Two checked lists are walked to pick a current interface and, for the first list, to set one
' enable flag per row.
Imports Infragistics.Win
Imports libLockdown
Imports OptionEnums = libLockdown.TFOrderIO
Imports UserOptionEnums = libLockdown.UserOptions

Partial Public Class frmAdminOptions
    Inherits Form

    ''' <summary>
    ''' Copies every control on the screen into Globals.GlobalSettings, pushes the photo and
    ''' interface flags to the kiosk service, then closes the form. The two steps sit in separate
    ''' Try blocks. An exception in the first stops the remaining assignments at that point, shows the
    ''' error and returns, so the kiosk push and CloseForm are skipped and the form stays open. Anything
    ''' assigned before the exception stays in the settings objects.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Four database writes sit inside this block: the site record, the station record,
        ' StationConfig and, on one branch, SiteFunds. No transaction wraps them here, so an
        ' exception after any of them cannot undo it. The Catch only reports the error and
        ' returns. A maintainer moving a line across one of these writes changes which values are
        ' already stored when a later line fails.
        Try
            ' Site.Name is assigned again a few lines down from the same text box. Nothing in
            ' between changes the box, so the record written by Site.DBUpdate carries this text
            ' either way. The name is stored untrimmed, so surrounding spaces typed in the box
            ' become part of the site name.
            Globals.GlobalSettings.Site.Name = txtSiteName.Text
            ' An empty box leaves the stored backup path unchanged, so a backup path can be
            ' changed here but never cleared. The offsite path on the next line follows the same
            ' rule.
            If txtBackupFolder.Text.Length > 0 Then Globals.GlobalSettings.SiteOptions.DBBackupPath = txtBackupFolder.Text
            ' Both path checks test Length, not a trimmed length. A box holding only spaces
            ' therefore passes, and the spaces are stored as the path. Neither path is checked for
            ' existence or write access here, so a mistyped folder is stored without a message.
            If txtOffsiteBackupFolder.Text.Length > 0 Then Globals.GlobalSettings.SiteOptions.DBOffsiteBackupPath = txtOffsiteBackupFolder.Text
            ' From here on, checkboxes are copied as Booleans with no guard, so an unchecked box
            ' stores False. Unlike the two backup paths above, these options can be switched off
            ' by a save. The four backup flags below are stored independently of one another, and
            ' this method does not refuse any combination of them.
            Globals.GlobalSettings.UserOptions.AccountForfeitureExcelExportEnabled = chkEnableAccountForfeitureExport.Checked
            Globals.GlobalSettings.UserOptions.DBBackupOnExit = chkDBBackupOnExit.Checked
            Globals.GlobalSettings.UserOptions.DBBackupDaily = chkDBBackupDaily.Checked
            Globals.GlobalSettings.UserOptions.DBBackupWarning = chkDBBackupWarning.Checked
            Globals.GlobalSettings.UserOptions.InactiveBackups = chkInactiveBackups.Checked
            Globals.GlobalSettings.Site.Name = txtSiteName.Text
            ' The code is stored as typed, without Trim, unlike PartnerCode below. Any surrounding
            ' spaces become part of the site record written by the DBUpdate call that follows. The
            ' training flag on the next line is stored in the same record by that same call.
            Globals.GlobalSettings.Site.Code = txtSiteCode.Text
            Globals.GlobalSettings.Site.IsTraining = chkTrainingSite.Checked
            ' Site.DBUpdate writes the site record immediately, so Name, Code and IsTraining must
            ' be assigned above it. The record stays written even if a later line throws.
            Globals.GlobalSettings.Site.DBUpdate()

            ' UserOptions receives its values only as property assignments. No UserOptions
            ' DBUpdate is called anywhere in this method, unlike the site record, the station
            ' record, StationConfig and SiteFunds, which are written where their DBUpdate calls
            ' appear.
            Globals.GlobalSettings.UserOptions.HideTimerExceptions = chkHideTimerExceptions.Checked
            ' Trim removes leading and trailing white space, so "  AB12 " is stored as "AB12". A
            ' box of only spaces clears the partner code instead of keeping the old one, the
            ' opposite of the rule used for the backup paths.
            Globals.GlobalSettings.UserOptions.PartnerCode = txtPartnerCode.Text.Trim()

            ' The server flag is kept in two places: StationConfig and the station record returned
            ' by GetStation. Both are set from the same checkbox so they agree after a save. The
            ' station record is written at once by its DBUpdate; StationConfig is written further
            ' down together with the shared folders.
            Globals.GlobalSettings.StationConfig.IsServer = chkIsServer.Checked
            ' Should GetStation return Nothing, setting MachineIsServer throws a
            ' NullReferenceException and the save stops at the Catch. The site record written just
            ' above then stays written, while StationConfig.IsServer holds the new flag only in
            ' memory.
            Dim stat = Globals.GlobalSettings.GetStation()
            stat.MachineIsServer = chkIsServer.Checked
            ' This write happens before StationConfig.DBUpdate below. If anything between the two
            ' throws, the stored station record and the stored StationConfig can disagree on the
            ' server flag until the next successful save.
            stat.DBUpdate()

            ' The numeric editor's Value is assigned with no range check in this method, so
            ' whatever the editor holds becomes the resident purchase limit. Any bounds come only
            ' from how the editor itself is set up.
            Globals.GlobalSettings.UserOptions.ResidentMaxPurchaseAmount = nmMaxResidentPurchaseAmount.Value
            ' A combo is read only when SelectedIndex >= 0. With no selection, the previous ID is
            ' kept rather than cleared. Each fund, restriction and agency combo guarded this way
            ' below behaves the same.
            If cmbSites.SelectedIndex >= 0 Then Globals.GlobalSettings.SiteOptions.DefaultSiteID = cmbSites.SelectedItem.DataValue

            ' Both shared folder paths are stored as typed, untrimmed and unchecked. They reach
            ' the database only through the StationConfig.DBUpdate call below. Moving these two
            ' lines after that call would leave them in memory only, because StationConfig is not
            ' written again in this method.
            Globals.GlobalSettings.StationConfig.SharedFolder = txtSharedFolder.Text
            Globals.GlobalSettings.StationConfig.ServerSharedFolder = txtServerSharedFolder.Text
            ' StationConfig is written before the customer sites and resident restriction rules
            ' are reloaded. The reload therefore runs after DefaultSiteID, the server flag and the
            ' shared folders are in place.
            Globals.GlobalSettings.StationConfig.DBUpdate()
            ' If either reload throws, the site, station and StationConfig writes stay in the
            ' database. Every option below, the interface flags included, then keeps its old
            ' in-memory value because the Catch is reached before them.
            Globals.GlobalSettings.LoadCustomerSites()
            Globals.GlobalSettings.LoadResidentRestrictionRules()

            Globals.GlobalSettings.UserOptions.UseSecureFileDialog = chkUseSecureFileDialog.Checked

            ' The stats update flag is saved even when the frequency beside it is refused. The
            ' flag can therefore turn on while the old frequency stays in place, and the user gets
            ' no message about the refused text.
            Globals.GlobalSettings.UserOptions.SQLStatsUpdate = chkSQLStatsUpdate.Checked
            ' The frequency is taken only when the text is numeric and its CInt value is 1 to 30;
            ' anything else keeps the old value without a message. CInt rounds half to even, so
            ' "12.5" stores 12 and "30.4" stores 30. "0", "31" and "abc" are ignored.
            If IsNumeric(txtSQLStatUpdateFrequency.Text) AndAlso CInt(txtSQLStatUpdateFrequency.Text) <= 30 AndAlso CInt(txtSQLStatUpdateFrequency.Text) > 0 Then
                ' The same CInt rounding runs in the test and here, so the stored number is the
                ' one that passed. For example, "0.6" rounds to 1 and is stored as 1, while "0.4"
                ' rounds to 0 and is refused. Likewise "30.5" rounds to 30 and is stored, while
                ' "31.5" rounds to 32 and is refused.
                Globals.GlobalSettings.UserOptions.SQLStatsUpdateFrequency = CInt(txtSQLStatUpdateFrequency.Text)
            End If

            ' i is shared by the interface loop and the charge-interface loop below.
            Dim i = 0

            ' Reset to None before the loop so that, when no interface is checked, none is
            ' current. If several rows are checked, the loop runs in list order and the last
            ' checked one ends up current.
            Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.None
            ' The generic template path and the database user name and password beside it are
            ' copied untrimmed. A stray space typed in the password box becomes part of the stored
            ' password. These values are stored whether or not the matching interface row in the
            ' checked list is checked.
            Globals.GlobalSettings.UserOptions.GenericLANDAVELTemplatePath = txtGenericLANDAVELTemplatePath.Text
            Globals.GlobalSettings.UserOptions.GenericJMSDBPassword = txtGenericLANDAVELPassword.Text
            Globals.GlobalSettings.UserOptions.GenericJMSDBUserName = txtGenericLANDAVELUsername.Text
            Globals.GlobalSettings.UserOptions.BlockPostingUntilBalanceImport = chkGenericBlockPostingBalanceImport.Checked

            ' The agency and facility codes are stored as raw text. This method does not split,
            ' validate or check the agency list, so whatever separator the user types is kept
            ' exactly as entered.
            Globals.GlobalSettings.UserOptions.PRITANIXFederalInmateAgencies = txtPRITANIXFederalAgencies.Text
            Globals.GlobalSettings.UserOptions.WVIMISLocation = txtWVIMISFacilityCode.Text

            ' Among the import and export folders in this method, only this one is trimmed. Every
            ' other folder path further down keeps any surrounding spaces the user typed.
            Globals.GlobalSettings.UserOptions.ImportFolder = txtImportFolder.Text.Trim()
            Globals.GlobalSettings.UserOptions.SmartInterfaceReferenceID = chkSmartRefID.Checked
            Globals.GlobalSettings.UserOptions.EmergitechInterfaceRefID = chkEmergitechRefID.Checked
            Globals.GlobalSettings.UserOptions.GoldenEagleResidentsOnly = chkEagleResidentsOnly.Checked
            Globals.GlobalSettings.UserOptions.UseEagleSONumber = chkUseEagleSO.Checked
            Globals.GlobalSettings.UserOptions.GoldenEagleDisableOnImport = chkEagleDisableOnImport.Checked
            Globals.GlobalSettings.UserOptions.SwapGoldenEagleIDs = chkSwapGoldenEagleIDs.Checked
            ' The forced balance is taken from the numeric editor's Value as is. It is stored even
            ' when the matching interface row is left unchecked, as are the other
            ' interface-specific options in this block. Unchecking an interface therefore keeps
            ' its options for when it is checked again.
            Globals.GlobalSettings.UserOptions.WITSForceBalance = nmWITSForceBalance.Value
            Globals.GlobalSettings.UserOptions.WITSImportCode = txtWITSImportCode.Text
            Globals.GlobalSettings.UserOptions.WITSExpandedBalance = chkWITSExpandedBalance.Checked
            Globals.GlobalSettings.UserOptions.DSIImportStation = chkDSIImportStation.Checked
            ' The five filter boxes and the error e-mail box are stored exactly as typed. No
            ' format check, no address check and no trimming is done here, so an empty box
            ' overwrites the stored filter.
            Globals.GlobalSettings.UserOptions.QuanerenHaircutFilter = txtQuanerenHaircut.Text
            Globals.GlobalSettings.UserOptions.QuanerenCableFilter = txtQuanerenCable.Text
            Globals.GlobalSettings.UserOptions.QuanerenTVFilter = txtQuanerenTV.Text
            Globals.GlobalSettings.UserOptions.QuanerenGenMerchFilter = txtQuanerenGenMerch.Text
            Globals.GlobalSettings.UserOptions.QuanerenTicketFilter = txtQuanerenTicket.Text
            Globals.GlobalSettings.UserOptions.QuanerenErrorEmail = txtErrorEmail.Text
            Globals.GlobalSettings.UserOptions.OdysseyInterfaceEndpoint = txtOdysseyEndpoint.Text
            Globals.GlobalSettings.UserOptions.OdysseyInterfaceSiteCode = txtOdysseySiteCode.Text
            Globals.GlobalSettings.UserOptions.WeltarexInterfaceEndpoint = txtWeltarexInterfaceEndpoint.Text
            Globals.GlobalSettings.UserOptions.WeltarexPhotoAddress = txtPhotoEndpoint.Text

            ' This bonding flag has its own checkbox and is independent of the interface row for
            ' the same system in the checked list below. Each value is stored separately, so the
            ' bonding flag can be True while the interface row is unchecked, or the reverse.
            Globals.GlobalSettings.UserOptions.ILEADSBondingInterfaceEnabled = chkILEADSEnableBondingInterface.Checked
            Globals.GlobalSettings.UserOptions.JailManagement2kFacilityID = txtJailManagement2kFacilityID.Text

            Globals.GlobalSettings.UserOptions.XJailImportPIN = chkXJailImportPIN.Checked
            Globals.GlobalSettings.UserOptions.XJailAgencyCodeList = txtXJailAgencyList.Text
            Globals.GlobalSettings.UserOptions.XJailConfineCodeList = txtXJailConfineCodeList.Text
            ' The hygiene kit amount comes from a numeric editor, while its fund is chosen by a
            ' guarded combo much further down. The amount is saved even if that combo has no
            ' selection, in which case the earlier fund ID stays paired with the new amount.
            Globals.GlobalSettings.UserOptions.XJailHygieneKitAmount = nmXJailHygieneFee.Value
            Globals.GlobalSettings.UserOptions.XJailDelayedReopen = chkXJailDelayedReopen.Checked
            Globals.GlobalSettings.UserOptions.XJailAgencyCodeInList = chkXJailAgencyInList.Checked
            Globals.GlobalSettings.UserOptions.XJailConfineCodeInList = chkXJailConfineCodeInList.Checked
            Globals.GlobalSettings.UserOptions.XJailAutoBillOnBookinDate = chkXJailBookinDateBilling.Checked
            Globals.GlobalSettings.UserOptions.AutoBillOnBookin = chkAutoBillOnBookin.Checked

            Globals.GlobalSettings.UserOptions.SouthernSoftwareAppendPinEnabled = chkSouthernSoftwarePinImport.Checked
            Globals.GlobalSettings.UserOptions.SouthernSofwareCloseAccountsWithBalance = chkSSDisregardBalanceClosing.Checked
            Globals.GlobalSettings.UserOptions.SouthernSoftwareUseInmateNumber = chkSouthernSoftwareUseInmateNumber.Checked
            Globals.GlobalSettings.UserOptions.EISAdmitKitsOnMinors = chkEISAllowAdmitsOnMinors.Checked

            Globals.GlobalSettings.UserOptions.HDIWSEndpoint = txtHDIEndpoint.Text

            Globals.GlobalSettings.UserOptions.ICONUseInmateNumber = chkICONUseInmateNumber.Checked
            Globals.GlobalSettings.UserOptions.ICONUseLocalID = chkICONUseLocalID.Checked
            Globals.GlobalSettings.UserOptions.PoliceCentral2NoBalanceRelease = chkPoliceCentral2NoBalanceRelease.Checked
            Globals.GlobalSettings.UserOptions.PoliceCentral2NewFormat = chkNewPoliceCentral2Format.Checked
            Globals.GlobalSettings.UserOptions.PTSFacilityIdentifier = txtPTSFacilityIdentifier.Text

            Globals.GlobalSettings.UserOptions.eForceWebInterfaceEndPoint = txtEForceEndPoint.Text
            ' Like most passwords in this method, the pass key is stored untrimmed. Only the two
            ' credential groups further down that call Trim lose surrounding spaces.
            Globals.GlobalSettings.UserOptions.eForceWebInterfacePassKey = txtEForcePassKey.Text

            ' The fee amount, comment and folder here are saved together only in the sense that
            ' they are assigned in the same pass. The fee fund is set by a guarded combo further
            ' down, so with that combo empty the amount changes while the previous fund ID
            ' remains.
            Globals.GlobalSettings.UserOptions.JailTrackerFeeAmount = nmJailTrackerFeeAmount.Value
            Globals.GlobalSettings.UserOptions.JailTrackerFeeComment = txtJailTrackerFeeComment.Text
            Globals.GlobalSettings.UserOptions.JailTrackerAutogeneratePINs = chkJailTrackerAutoGeneratePIN.Checked
            Globals.GlobalSettings.UserOptions.JailTrackerLocationCode = txtJailTrackerLocationCode.Text
            Globals.GlobalSettings.UserOptions.JailTrackerBondImportFolder = txtJailTrackerBondImportFolder.Text
            Globals.GlobalSettings.UserOptions.JailTrackerUsePhoneOrderID = chkJailTrackerUsePhoneOrderID.Checked

            ' The second-version options are separate properties from the first-version ones
            ' above. The two versions can therefore hold different PIN, location and order ID
            ' settings, and saving one group does not copy values into the other.
            Globals.GlobalSettings.UserOptions.JailTrackerV2AutogeneratePINs = chkJailTrackerV2AutoGeneratePIN.Checked
            Globals.GlobalSettings.UserOptions.JailTrackerV2LocationCode = txtJailTrackerV2LocationCode.Text
            Globals.GlobalSettings.UserOptions.JailTrackerV2UsePhoneOrderID = chkJailTrackerV2UsePhoneOrderID.Checked

            ' The five connection values are stored untrimmed and are not tested against any
            ' server in this method. An empty box overwrites the stored value rather than keeping
            ' it.
            Globals.GlobalSettings.UserOptions.Tac10Instance = txtTac10Instance.Text
            Globals.GlobalSettings.UserOptions.Tac10Server = txtTac10ServerName.Text
            Globals.GlobalSettings.UserOptions.Tac10DBUser = txtTac10DBUsername.Text
            Globals.GlobalSettings.UserOptions.Tac10DBPassword = txtTac10DBPassword.Text
            Globals.GlobalSettings.UserOptions.Tac10Database = txtTac10Database.Text

            ' The fee fund follows the guarded-combo rule: with no selection, the earlier fund ID
            ' stays, even though the fee amount above was just overwritten from its editor.
            If cmbJailTrackerFeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID = cmbJailTrackerFeeFund.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.WellaTecCloseAccounts = chkWellaTecCloseAccounts.Checked
            Globals.GlobalSettings.UserOptions.WellaTecUsePins = chkWellaTecUsePins.Checked

            ' SelectedItem.DataValue is typed Object, so each guarded assignment relies on
            ' implicit conversion to the property's type. A value that cannot convert throws and
            ' ends the save at the Catch, leaving every later option unassigned for this save.
            If cmbBluhorseContractRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BluHorseContractRestrictionID = cmbBluhorseContractRestriction.SelectedItem.DataValue
            If cmbBluhorseDiabeticRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BluHorseDiabeticRestrictionID = cmbBluhorseDiabeticRestriction.SelectedItem.DataValue
            If cmbSouthernSoftwareSyncDefaultBondAgency.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.SouthernSoftwareDefaultBondingAgency = cmbSouthernSoftwareSyncDefaultBondAgency.SelectedItem.DataValue
            If cmbBluhorseDefaultBondAgency.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BluHorseDefaultBondingAgency = cmbBluhorseDefaultBondAgency.SelectedItem.DataValue
            If cmbJailTrackerDefaultAgency.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.JailTrackerDefaultBondingAgency = cmbJailTrackerDefaultAgency.SelectedItem.DataValue

            Globals.GlobalSettings.UserOptions.SouthernSoftwareSyncUseLocalID = chkSouthernSoftwareSyncUseLocalID.Checked

            ' Every row in the list is visited, checked or not, so each mapped flag is written
            ' True or False on every save. Unchecking a row therefore switches its interface off.
            For i = 0 To clbInterfaces.Items.Count - 1
                ' The "= False" initializer matters. A VB local declared inside a loop without an
                ' initializer keeps its value from the previous pass, so a checked row would carry
                ' True into the next unchecked one.
                Dim setItem = False
                ' On a single-line If, every statement after Then joined by ":" belongs to the
                ' Then part. So CurrentLANDAVELInterface is set only for checked rows, never for
                ' unchecked ones.
                If clbInterfaces.CheckedIndices.Contains(i) Then setItem = True : Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = CType(clbInterfaces.Items(i), modGeneral.ClbItem).DataValue
                ' A row whose value has no Case here changes no enable flag, but it can still
                ' become CurrentLANDAVELInterface above. An interface added to the list needs a Case
                ' here before its own flag is written.
                Select Case CType(CType(clbInterfaces.Items(i), modGeneral.ClbItem).DataValue, libLockdown.TFFileIOBase.Interfaces)
                    ' Select Case runs only the first Case whose value matches. Each row therefore
                    ' writes at most one enable flag, and a row whose value matches no Case writes
                    ' none.
                    Case libLockdown.TFFileIOBase.Interfaces.Cashless
                        ' If the list held two rows with the same value, the later row's checked
                        ' state would win, because both rows write this same property in turn.
                        Globals.GlobalSettings.UserOptions.CashlessImportEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Comnetix
                        Globals.GlobalSettings.UserOptions.ComnetixInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Iberia
                        Globals.GlobalSettings.UserOptions.IberiaLANDAVELImport = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ETS
                        Globals.GlobalSettings.UserOptions.EtsInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Denton
                        Globals.GlobalSettings.UserOptions.DentonInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.LANDAVEL
                        ' The LANDAVEL row writes GardeNixGenericLANDAVELInterfaceEnabled, not a
                        ' property named after the enum member. The template path and credentials
                        ' assigned near the top are saved whether or not this row is checked.
                        Globals.GlobalSettings.UserOptions.GardeNixGenericLANDAVELInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.GoldenEagle
                        Globals.GlobalSettings.UserOptions.GoldenEagleInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NetData
                        Globals.GlobalSettings.UserOptions.NetDataInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NewWorld
                        Globals.GlobalSettings.UserOptions.NewWorldInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Smart
                        Globals.GlobalSettings.UserOptions.SmartInterfaceEnable = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.CJMS
                        Globals.GlobalSettings.UserOptions.CJMSInterfaceEnable = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SouthernSoftware
                        Globals.GlobalSettings.UserOptions.SouthernSoftwareInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SouthernSoftwareSync
                        Globals.GlobalSettings.UserOptions.SouthernSoftwareSyncInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SRWits
                        ' SRWits and WITS are separate enum members with separate flags. Checking
                        ' one row leaves the other's flag to follow its own row, so both can be
                        ' True after one save.
                        Globals.GlobalSettings.UserOptions.EnableSRWitsImport = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SunGardOSSI
                        ' The options for this interface written after the loop are stored
                        ' regardless of this flag. Unchecking the row therefore keeps them, and
                        ' they are still in place when the row is checked again.
                        Globals.GlobalSettings.UserOptions.SunGardOSSIInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.PortsmouthOSSI
                        Globals.GlobalSettings.UserOptions.PortsmouthOSSIInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SynergisticSoftware
                        Globals.GlobalSettings.UserOptions.SynergisticInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Prinebex
                        Globals.GlobalSettings.UserOptions.PrinebexInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Tiburon
                        Globals.GlobalSettings.UserOptions.TiberonInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Wise
                        Globals.GlobalSettings.UserOptions.WiseInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.WITS
                        Globals.GlobalSettings.UserOptions.WITSImportEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.WTH
                        Globals.GlobalSettings.UserOptions.WTHInterfaceEnable = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Prevatech
                        Globals.GlobalSettings.UserOptions.PrevatechInterfaceEnable = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Selridex
                        Globals.GlobalSettings.UserOptions.SelridexInterfaceEnable = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NorthLasVegas
                        Globals.GlobalSettings.UserOptions.NorthLasVegasInterfacesEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.RalvotecGCD
                        Globals.GlobalSettings.UserOptions.RalvotecGCDInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.InterSLam
                        Globals.GlobalSettings.UserOptions.InterSLamInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Portage
                        Globals.GlobalSettings.UserOptions.PortageInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.TFGeneric
                        ' TFGeneric maps to LockdownGenericLANDAVELWithDeposits. A search for a
                        ' flag named after TFGeneric will not find the setting this row controls.
                        Globals.GlobalSettings.UserOptions.LockdownGenericLANDAVELWithDeposits = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Spillman
                        Globals.GlobalSettings.UserOptions.SpillmanInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SpillmanWS
                        Globals.GlobalSettings.UserOptions.SpillmanWSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SpillmanWS46
                        Globals.GlobalSettings.UserOptions.SpillmanWS46InterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SpillmanWS62Plus
                        Globals.GlobalSettings.UserOptions.SpillmanWS62PlusInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Dapro
                        ' Dapro and DaProSync further down are separate enum members with separate
                        ' flags. Each follows its own row, so both can be on at once.
                        Globals.GlobalSettings.UserOptions.DaproInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Odyssey
                        Globals.GlobalSettings.UserOptions.OdysseyInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ILEADS
                        Globals.GlobalSettings.UserOptions.ILEADSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Weltarex
                        ' The value set here, True or False, is what the kiosk push after the Try
                        ' block sends under the key WeltarexInterfaceEnabled. If the save block
                        ' throws before that push, the service is not sent anything by this save.
                        Globals.GlobalSettings.UserOptions.WeltarexInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.JMSXMLInterface
                        ' JMSXMLInterface writes CISInterfaceEnabled. The flag's name does not
                        ' follow the enum member's name, so both names must be searched when
                        ' tracing this setting.
                        Globals.GlobalSettings.UserOptions.CISInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.PoliceCentral
                        ' PoliceCentral and PoliceCentral2 further down are distinct members with
                        ' distinct flags. The two option checkboxes assigned earlier carry the
                        ' PoliceCentral2 prefix and are stored whatever either row shows.
                        Globals.GlobalSettings.UserOptions.PoliceCentralInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.VisionairRMS
                        Globals.GlobalSettings.UserOptions.VisionairRMSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Emergitech
                        Globals.GlobalSettings.UserOptions.EmergitechInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.VisionairXML
                        Globals.GlobalSettings.UserOptions.VisionairXMLInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.BluHorse
                        Globals.GlobalSettings.UserOptions.BluHorseInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.LEMS
                        Globals.GlobalSettings.UserOptions.LEMSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.DSIEvolutionDirect
                        Globals.GlobalSettings.UserOptions.DSIEvolutionDirectInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.LanrerelInterface
                        ' Like the Weltarex flag, this value is sent to the kiosk service after
                        ' the save, so unchecking the row also sends "False" there.
                        Globals.GlobalSettings.UserOptions.LanrerelInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Renovo
                        Globals.GlobalSettings.UserOptions.RenovoInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Dorvador
                        Globals.GlobalSettings.UserOptions.DorvadorInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SmartCop
                        Globals.GlobalSettings.UserOptions.SmartCopInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Northpointe
                        Globals.GlobalSettings.UserOptions.NorthpointeInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.EIS
                        Globals.GlobalSettings.UserOptions.EISInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Zuercher
                        Globals.GlobalSettings.UserOptions.ZuercherWSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SouthernSoftwareAlt
                        Globals.GlobalSettings.UserOptions.SouthernSoftwareAltInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ICON
                        Globals.GlobalSettings.UserOptions.ICONJMSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NewWorld2
                        Globals.GlobalSettings.UserOptions.NewWorld2InterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ProPhoenix
                        Globals.GlobalSettings.UserOptions.ProPhoenixInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Syvetra
                        Globals.GlobalSettings.UserOptions.SyvetraInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Visions
                        Globals.GlobalSettings.UserOptions.VisionsInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.GEO1
                        ' GEO1 and GEONoPadding further down are separate rows with separate
                        ' flags. Checking one does not clear the other, and the last checked of
                        ' them in list order can become the current interface.
                        Globals.GlobalSettings.UserOptions.GEO1InterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.PoliceCentral2
                        Globals.GlobalSettings.UserOptions.PoliceCentral2InterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.LANTEBEX
                        Globals.GlobalSettings.UserOptions.LANTEBEXInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.JalteLin
                        Globals.GlobalSettings.UserOptions.JalteLinSoftwareEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.HDI
                        Globals.GlobalSettings.UserOptions.HDIResidentInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SoutheasternSoftware1
                        Globals.GlobalSettings.UserOptions.SoutheasternSoftware1InterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SmartJail
                        Globals.GlobalSettings.UserOptions.SmartJAILInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Tiburon
                        Globals.GlobalSettings.UserOptions.TiburonInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.IXVELIO
                        Globals.GlobalSettings.UserOptions.IXVELIOInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Paragon
                        ' Paragon and Paragon2 are separate members with separate flags. Each row
                        ' sets only its own flag, so both can be stored True by one save.
                        Globals.GlobalSettings.UserOptions.ParagonInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ElreNix
                        Globals.GlobalSettings.UserOptions.ElreNixInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Paragon2
                        Globals.GlobalSettings.UserOptions.Paragon2InterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.FenbedexGenericInterface
                        ' FenbedexGenericInterface writes FenbedexInterfaceEnabled, dropping
                        ' "Generic" from the name.
                        Globals.GlobalSettings.UserOptions.FenbedexInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.PTS
                        Globals.GlobalSettings.UserOptions.PTSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.GEONoPadding
                        Globals.GlobalSettings.UserOptions.GEONoPaddingInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NewWorldMSD
                        Globals.GlobalSettings.UserOptions.NewWorldMSDInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SynergisticSync
                        Globals.GlobalSettings.UserOptions.SynergisticSyncInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NewWorldMD
                        Globals.GlobalSettings.UserOptions.NewWorldTelrozaMDInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.JailGuardianIO
                        Globals.GlobalSettings.UserOptions.JailGuardianIOInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.SunGardGAIO
                        Globals.GlobalSettings.UserOptions.SunGardGAIOInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Obvotro
                        Globals.GlobalSettings.UserOptions.ObvotroInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.EvtarixZuercher
                        Globals.GlobalSettings.UserOptions.EvtarixZuercherInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.DaProSync
                        Globals.GlobalSettings.UserOptions.DaproSyncInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.WellaTecInterface
                        ' The two WellaTec option checkboxes near the top are stored whatever this
                        ' row shows. Turning the interface off keeps its close and PIN options.
                        Globals.GlobalSettings.UserOptions.WellaTecInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.TiburonLANDAVELInterface
                        Globals.GlobalSettings.UserOptions.TiburonLANDAVELInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.NCICJMS
                        Globals.GlobalSettings.UserOptions.NCICJMSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ARMMSInterface
                        Globals.GlobalSettings.UserOptions.ARMMSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.ASGDC
                        Globals.GlobalSettings.UserOptions.ASGDCInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Legacy
                        ' Legacy maps to LegacyLANDAVELInterfaceEnabled. The strip-leading-zeroes
                        ' option for the same interface is assigned after the loop from its own
                        ' checkbox.
                        Globals.GlobalSettings.UserOptions.LegacyLANDAVELInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Wings
                        ' The close-accounts option for Wings is assigned after the loop from its
                        ' own checkbox, independent of this enable flag.
                        Globals.GlobalSettings.UserOptions.WingsInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.DRABEVOBulkOMS
                        ' The two DRABEVOBulkOMS combos read right after the charge loop belong to
                        ' this interface. They must still hold a selection when this row is
                        ' unchecked, because they are read on every save.
                        Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.eForceWeb
                        Globals.GlobalSettings.UserOptions.eForceWebInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.BeeCCS
                        Globals.GlobalSettings.UserOptions.BeeCCSInterfaceEnabled = setItem

                    Case libLockdown.TFFileIOBase.Interfaces.Tac10
                        ' Tac10 is the final Case. Its connection fields assigned earlier are
                        ' stored whether this row is checked or not.
                        Globals.GlobalSettings.UserOptions.Tac10InterfaceEnabled = setItem

                End Select
            Next

            ' These options are written after the interface loop but do not depend on its result.
            ' They are stored from their checkboxes whatever the matching row shows.
            Globals.GlobalSettings.UserOptions.SunGardOSSIVerifyChangesBeforeUpdate = chkSunGardOssiUpdateChangesOnly.Checked
            Globals.GlobalSettings.UserOptions.SunGardOSSIUseSSNForID = chkSunGardOSSIUseSSN.Checked
            Globals.GlobalSettings.UserOptions.SunGardOSSIUseLocalID = chkSunGardOSSIUseLocalID.Checked
            Globals.GlobalSettings.UserOptions.SunGardOSSITrimLeadingZeros = chkSunGardOSSITrimLeadingZeros.Checked
            Globals.GlobalSettings.UserOptions.SungardOSSIUseBookingID = chkSunGardOSSIUseBookingID.Checked
            Globals.GlobalSettings.UserOptions.OSSINoImportForLocation = chkOSSINoImportLocation.Checked
            ' The location text is stored even when the checkbox on the line above is off.
            Globals.GlobalSettings.UserOptions.OSSIJuvenileLocation = txtOSSINoImportLocation.Text
            Globals.GlobalSettings.UserOptions.SunGardOSSIPINImportEnabled = chkSunGardOSSIAutoGeneratePINs.Checked

            Globals.GlobalSettings.UserOptions.SmartCopBondingInterfaceEnabled = chkSmartCopEnableBonding.Checked
            Globals.GlobalSettings.UserOptions.LegacyLANDAVELStripLeadingZeroes = chkLegacyStripLeadingZeroes.Checked

            Globals.GlobalSettings.UserOptions.TiburonEnableBirthyearPINs = chkTiburonEnableBirthyearPINs.Checked
            Globals.GlobalSettings.UserOptions.BluHorseBondingInterfaceEnabled = chkBluHorseBondingEnabled.Checked
            Globals.GlobalSettings.UserOptions.BluHorseBondingImportFolder = txtBluHorseBondingFolder.Text
            Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeAmount = nmBluHorseProcessingFee.Value

            Globals.GlobalSettings.UserOptions.DSIUseRBExcludeField = chkDSIUseRBExclude.Checked
            ' The exclude level comes straight from the numeric editor's Value. It is stored
            ' whether or not the exclude checkbox above is on, and no range check is made here.
            Globals.GlobalSettings.UserOptions.DSIRBExcludeLevel = nmDSIRBExcludeLevel.Value
            Globals.GlobalSettings.UserOptions.DSIServerName = txtDSIServerName.Text
            Globals.GlobalSettings.UserOptions.DSIUserName = txtDSIUserName.Text
            ' The credentials for both direct database connections in this part of the method are
            ' stored untrimmed and are not tried against a server here. An empty password box
            ' overwrites the stored password.
            Globals.GlobalSettings.UserOptions.DSIPassword = txtDSIPassword.Text
            Globals.GlobalSettings.UserOptions.DSIImportInactiveResidents = chkDSIImportInactiveResidents.Checked
            Globals.GlobalSettings.UserOptions.DSIImportBalances = chkDSIImportBalances.Checked
            Globals.GlobalSettings.UserOptions.DSIReleaseOnNoHousing = chkDSINoHousingRelease.Checked
            Globals.GlobalSettings.UserOptions.DSIRemoveDashes = chkDSIRemoveDashes.Checked
            Globals.GlobalSettings.UserOptions.DSIEvolutionInterfaceUser = txtDSIEvolutionUsername.Text
            Globals.GlobalSettings.UserOptions.DSIEvolutionInterfacePassword = txtDSIEvolutionPassword.Text
            Globals.GlobalSettings.UserOptions.DSIEvolutionInterfaceServer = txtDSIEvolutionServerName.Text
            Globals.GlobalSettings.UserOptions.DSIEvolutionInterfaceDatabase = txtDSIEvolutionDatabase.Text
            Globals.GlobalSettings.UserOptions.DSIEvolutionUseBookingIDPrimary = chkDSIEvolutionUseBookingID.Checked
            Globals.GlobalSettings.UserOptions.DSIOMSUseRBExcludeField = chkDSIOMSUseExcludeExternal.Checked
            Globals.GlobalSettings.UserOptions.DSIOMSIgnoreTempReleases = chkDSIOMSIgnoreTempRelease.Checked

            Globals.GlobalSettings.UserOptions.OSSIDirectInterfaceUser = txtOSSIDirectUsername.Text
            Globals.GlobalSettings.UserOptions.OSSIDirectInterfacePassword = txtOSSIDirectPassword.Text
            Globals.GlobalSettings.UserOptions.OSSIDirectInterfaceServer = txtOSSIDirectServer.Text
            Globals.GlobalSettings.UserOptions.OSSIDirectInterfaceDatabase = txtOSSIDirectDatabase.Text
            Globals.GlobalSettings.UserOptions.OSSIDirectBondingEnabled = chkOSSIDirectBondingEnabled.Checked

            Globals.GlobalSettings.UserOptions.BratevioDirectInterfaceFacilityCode = txtBratevioDirectFacilityCode.Text
            Globals.GlobalSettings.UserOptions.BratevioDirectInterfacePassword = txtBratevioDirectPassword.Text
            Globals.GlobalSettings.UserOptions.BratevioDirectInterfaceServer = txtBratevioDirectServer.Text
            Globals.GlobalSettings.UserOptions.BratevioDirectInterfaceUser = txtBratevioDirectUser.Text
            Globals.GlobalSettings.UserOptions.SpillmanWSEndpoint = txtSpillmanWSEndpoint.Text
            Globals.GlobalSettings.UserOptions.SpillmanWSPassword = txtSpillmanWSPassword.Text
            Globals.GlobalSettings.UserOptions.SpillmanWSUsername = txtSpillmanWSUserName.Text
            ' Each web-service variant has its own endpoint, delimiter, credentials and auto-close
            ' flag. The variants in this group and the next two are saved independently and can
            ' hold different values.
            Globals.GlobalSettings.UserOptions.SpillmanWSLocationDelimiter = txtSpillmanWSLocationDelimiter.Text
            Globals.GlobalSettings.UserOptions.SpillmanWSAutomaticCloseEnabled = chkSpillmanWSEnableAutoCloses.Checked

            Globals.GlobalSettings.UserOptions.SpillmanWS46Endpoint = txtSpillmanWS46Endpoint.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS46LocationDelimiter = txtSpillmanWS46LocationDelimiter.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS46Password = txtSpillmanWS46Password.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS46Username = txtSpillmanWS46Username.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS46AutomaticCloseEnabled = ttxtSpillmanWS46EnableAutoCloses.Checked
            ' The offset is taken from the numeric editor's Value with no range check in this
            ' method.
            Globals.GlobalSettings.UserOptions.SpillmanWS46UpdateOffsetInMinutes = nmSpillmanWS46UpdateOffsetInMinutes.Value
            Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID = chkSpillmanWS46UseBookingID.Checked

            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusEndpoint = txtSpillmanWS62PlusEndpoint.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusPassword = txtSpillmanWS62PlusPassword.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUsername = txtSpillmanWS62PlusUserName.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusLocationDelimiter = txtSpillmanWS62PlusLocationDelimiter.Text
            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusAutomaticCloseEnabled = chkSpillmanWS62PlusEnableAutoCloses.Checked
            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusCreatePhoneOrderID = chkSpillmanWS62PlusCreatePhoneOrderID.Checked
            Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseCurrentBooking = chkSpillmanWS62PlusUseCurrentBooking.Checked

            Globals.GlobalSettings.UserOptions.ZuercherWSEndpoint = txtZuercherWSEndpoint.Text
            Globals.GlobalSettings.UserOptions.ZuercherWSUser = txtZuercherWSUser.Text
            Globals.GlobalSettings.UserOptions.ZuercherWSPassword = txtZuercherWSPass.Text

            ' The text is trimmed, passwords included, so leading or trailing spaces in the
            ' Visionair password are dropped before it is stored.
            Globals.GlobalSettings.UserOptions.VisionairRMSDatabaseName = txtVisionAirRMSDatabase.Text.Trim()
            Globals.GlobalSettings.UserOptions.VisionairRMSPassword = txtVisionairRMSPassword.Text.Trim()
            Globals.GlobalSettings.UserOptions.VisionairRMSUserName = txtVisionairRMSUser.Text.Trim()
            Globals.GlobalSettings.UserOptions.VisionairRMSServerName = txtVisionAirRMSServerName.Text.Trim()
            Globals.GlobalSettings.UserOptions.VisionAirRMSStripAandJCAFromID = chkVisionairRMSStripAAndJCAFromID.Checked

            Globals.GlobalSettings.UserOptions.NewWorldMSDBondingInterfaceEnabled = chkNewWorldMSDEnableBonding.Checked
            Globals.GlobalSettings.UserOptions.NewWorldMSDBondingImportFolder = txtNewWorldMSDBondingPath.Text
            ' Both fee amounts are stored from their editors here. Their fund IDs are set later by
            ' guarded combos, so an amount can change while its fund stays as before.
            Globals.GlobalSettings.UserOptions.NewWorldMSDUrinalysisFeeAmount = nmNewWorldMSDUrinalysisFee.Value
            Globals.GlobalSettings.UserOptions.NewWorldMSDIDCardFeeAmount = nmNewWorldMSDIDCardFee.Value

            ' Trimmed like the Visionair fields, so the Selvinix password also loses any leading or
            ' trailing spaces.
            Globals.GlobalSettings.UserOptions.SelvinixInterfaceServer = txtSelvinixInterfaceServer.Text.Trim()
            Globals.GlobalSettings.UserOptions.SelvinixInterfaceUser = txtSelvinixInterfaceUser.Text.Trim()
            Globals.GlobalSettings.UserOptions.SelvinixInterfacePassword = txtSelvinixInterfacePassword.Text.Trim()
            Globals.GlobalSettings.UserOptions.SelvinixBondingInterfaceEnabled = chkSelvinixBondingInterface.Checked

            Globals.GlobalSettings.UserOptions.RALSAVIAInterfacePINImportEnabled = chkRALSAVIAImportPhonePIN.Checked
            Globals.GlobalSettings.UserOptions.DisableWiseInterfaceBalance = chkWiseDisableBalanceCheck.Checked
            Globals.GlobalSettings.UserOptions.WingsCloseAccountsEnabled = chkWingsEnableCloses.Checked
            ' The two close flags are independent: the zero-balance flag is stored even when the
            ' auto-close flag on the line above is off.
            Globals.GlobalSettings.UserOptions.SolnotraLANDAVELCloseAccountsEnabled = chkSolnotraLANDAVELAutoClose.Checked
            Globals.GlobalSettings.UserOptions.SolnotraLANDAVELCloseZeroBalance = chkSolnotraLANDAVELCloseZeroBalance.Checked

            ' The three restriction IDs each keep their old value when their own combo has no
            ' selection. One empty combo does not affect the other two or stop the save.
            If cmbSelvinixNoCommissaryRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.SelvinixNoCommissaryRestrictionID = cmbSelvinixNoCommissaryRestriction.SelectedItem.DataValue
            If cmbSelvinixNoVisiationRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.SelvinixNoVisitationRestrictionID = cmbSelvinixNoVisiationRestriction.SelectedItem.DataValue
            If cmbSelvinixNoPhoneRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.SelvinixNoPhoneRestrictionID = cmbSelvinixNoPhoneRestriction.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.VisionAirInterfaceStripJCA = chkVisionAirStripJCA.Checked

            If cmbGardeNixMedRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.GardeNixMedicalFundRestrictionID = cmbGardeNixMedRestriction.SelectedItem.DataValue
            If cmbGardeNixBookingFeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.GardeNixBookingFeeFundID = cmbGardeNixBookingFeeFund.SelectedItem.DataValue
            ' The booking fee amount is read from the editor's Value without a guard, while the
            ' fund beside it is guarded. The per-diem pair below follows the same split, so an
            ' amount can change while its fund ID stays.
            Globals.GlobalSettings.UserOptions.GardeNixBookingFeeAmount = txtGardeNixBookingFeeAmount.Value

            If cmbGardeNixPerDiemFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.GardeNixPerDiemFeeFundID = cmbGardeNixPerDiemFund.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.GardeNixPerDiemFeeAmount = txtGardeNixPerDiemFeeAmount.Value

            Globals.GlobalSettings.UserOptions.EnableXJailBillingCodeRestriction = chkEnableBillingCodes.Checked

            If cmdXJailFeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.XJailFeeFundID = cmdXJailFeeFund.SelectedItem.DataValue
            If cmbXJailInmateWorkerRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.XJailInmateWorkerRestriction = cmbXJailInmateWorkerRestriction.SelectedItem.DataValue
            If cmbBluHorseWeekenderRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BluHorseWeekenderRestrictionID = cmbBluHorseWeekenderRestriction.SelectedItem.DataValue
            If cmbBluHorseHousingRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BluHorseDailyBillingRestrictionID = cmbBluHorseHousingRestriction.SelectedItem.DataValue
            If cmbXJailHygieneFee.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.XJailHygieneKitFund = cmbXJailHygieneFee.SelectedItem.DataValue
            If cmbOSSIBillingFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.OSSIWithBillingFund = cmbOSSIBillingFund.SelectedItem.DataValue
            If cmbNewWorldMSDUrinalysisFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.NewWorldMSDUrinalysisFundID = cmbNewWorldMSDUrinalysisFund.SelectedItem.DataValue
            If cmbNewWorldMSDIDCardFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.NewWorldMSDIDCardFeeFundID = cmbNewWorldMSDIDCardFund.SelectedItem.DataValue
            If cmbBluHorseProcessingFeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID = cmbBluHorseProcessingFeeFund.SelectedItem.DataValue

            If cmbJailTrackerV2BookingRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.JailTrackerV2BookingRestrictionID = cmbJailTrackerV2BookingRestriction.SelectedItem.DataValue
            If cmbJailTrackerV2HousingRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.JailTrackerV2HousingRestrictionID = cmbJailTrackerV2HousingRestriction.SelectedItem.DataValue

            ' Same pattern as the LANDAVEL interfaces. The value is None when nothing is checked;
            ' otherwise it is the last checked row in list order.
            Globals.GlobalSettings.UserOptions.CurrentChargeInterface = TFFileIOBase.ChargeInterfaces.None
            ' i is reused from the first loop. For sets it back to 0 before the first pass, so its
            ' final value from that loop has no effect here.
            For i = 0 To UcChargeInterfaces1.clbChargeInterfaces.Items.Count - 1
                Dim setItem = False
                ' Unlike the Select below, this assignment stores the raw DataValue without a
                ' CType to ChargeInterfaces. The conversion is left to the property's implicit
                ' conversion.
                If UcChargeInterfaces1.clbChargeInterfaces.CheckedIndices.Contains(i) Then setItem = True : Globals.GlobalSettings.UserOptions.CurrentChargeInterface = CType(UcChargeInterfaces1.clbChargeInterfaces.Items(i), modGeneral.ClbItem).DataValue
                ' This Select has no Case branches, so the loop only picks CurrentChargeInterface.
                ' No per-interface enable flags are written for charge interfaces.
                Select Case CType(CType(UcChargeInterfaces1.clbChargeInterfaces.Items(i), modGeneral.ClbItem).DataValue, libLockdown.TFFileIOBase.ChargeInterfaces)

                End Select
            Next

            ' These two combos are read without the SelectedIndex check, so each must have an item
            ' selected. With none, SelectedItem is Nothing and the exception goes straight to the
            ' Catch. Every assignment after this point is then skipped for this save, the bonding
            ' settings included.
            Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSPrimaryID = cmbDRABEVOBulkOMSJMSPrimary.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID = cmbDRABEVOBulkOMSJMSSecondary.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSAutomaticCloseEnabled = chkDRABEVOBulkOMSJMSAutoClose.Checked
            Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSCloseWithZeroBalance = chkDRABEVOBulkOMSJMSCloseZeroBalance.Checked
            Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSUsePhoneOrderID = chkDRABEVOBulkOMSJMSUsePhoneOrderID.Checked
            ' The folders and credentials from here to the sync count sit on the charge-interfaces
            ' user control. They are read from its child controls through UcChargeInterfaces1
            ' rather than from controls on this form.
            Globals.GlobalSettings.UserOptions.ChargeImportFolder = UcChargeInterfaces1.txtChargeImportFolder.Text
            Globals.GlobalSettings.UserOptions.ChargeExportFolder = UcChargeInterfaces1.txtChargeExportFolder.Text
            Globals.GlobalSettings.UserOptions.SelvinixPhoneInterfacePassword = UcChargeInterfaces1.txtSelvinixPhoneInterfacePassword.Text
            Globals.GlobalSettings.UserOptions.SelvinixPhoneInterfaceServer = UcChargeInterfaces1.txtSelvinixPhoneInterfaceServer.Text
            Globals.GlobalSettings.UserOptions.SelvinixPhoneInterfaceUser = UcChargeInterfaces1.txtSelvinixPhoneInterfaceUser.Text
            Globals.GlobalSettings.UserOptions.SyvaRaChargesResidentImportEnabled = UcChargeInterfaces1.chkGalnoVikResidentImport.Checked
            Globals.GlobalSettings.UserOptions.SyvaRaChargesBondImportEnabled = UcChargeInterfaces1.chkGalnoVikBondImport.Checked
            ' The count is stored only when the text parses and is zero or more; blank, negative
            ' or non-numeric text keeps the old value. A number too large for a Long makes CLng
            ' throw, which ends the save at the Catch.
            If IsNumeric(UcChargeInterfaces1.txtNorrofenBondMinSyncCount.Text) AndAlso CLng(UcChargeInterfaces1.txtNorrofenBondMinSyncCount.Text) >= 0 Then Globals.GlobalSettings.UserOptions.NorrofenBondMinimumInmateFullSync = CLng(UcChargeInterfaces1.txtNorrofenBondMinSyncCount.Text)
            ' This flag is stored even when the count on the line above was refused and kept its
            ' old value.
            Globals.GlobalSettings.UserOptions.NorrofenSaveWarrantNumberOnBonds = UcChargeInterfaces1.chkNorrofenSaveWarrantNumberOnBonds.Checked

            ' Both closing flags come from separate boxes. Closing with funds can be stored True
            ' while general closing is False, and this method does not reconcile the two.
            Globals.GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds = chkEnableClosingWithBalance.Checked
            Globals.GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts = chkEnableClosing.Checked

            Globals.GlobalSettings.UserOptions.WVCommissaryInterfaceEnabled = chkWVCommissaryInterface.Checked
            Globals.GlobalSettings.UserOptions.WVOrderImportFolder = txtWVCommissaryImportFolder.Text
            Globals.GlobalSettings.UserOptions.WVResidentExportFolder = txtWVCommissaryExportFolder.Text
            Globals.GlobalSettings.UserOptions.WVCalrevelImportFolder = txtWVCalrevelImportFolder.Text
            Globals.GlobalSettings.UserOptions.CashBondImportFolder = txtCashBondImportFolder.Text
            Globals.GlobalSettings.UserOptions.CashBondInterfaceEnabled = chkCashBondImportEnabled.Checked
            Globals.GlobalSettings.UserOptions.GenericBillingInterfaceEnabled = chkExternalBillingInterfaceEnabled.Checked
            Globals.GlobalSettings.UserOptions.GenericBillingImportFolder = txtExternalBillingInterfaceImportFolder.Text
            Globals.GlobalSettings.UserOptions.GenericBillingExportFolder = txtExternalBillingInterfaceExportFolder.Text
            Globals.GlobalSettings.UserOptions.PrevatekDepositInterfaceEnabled = chkPrevatekDepositInterface.Checked
            Globals.GlobalSettings.UserOptions.PrevatekDepositFolder = txtPrevatekDepositFolder.Text
            ' Folder paths in this block are stored even when the matching enable box is
            ' unchecked, and none is checked for existence here.
            Globals.GlobalSettings.UserOptions.GenericDepositFolder = txtGenericDepositInterface.Text
            Globals.GlobalSettings.UserOptions.GenericDepositInterfaceEnabled = chkGenericDepositInterfaceEnabled.Checked

            Globals.GlobalSettings.UserOptions.ReconciliationIMportPath = txtReconcileImportPath.Text
            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOPath = txtWesternUnionDepositFolder.Text
            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOEnabled = chkWesternUnionDepositEnabled.Checked
            ' The time editor's Text is assigned rather than a parsed value. The order export time
            ' further down differs: it goes through CDate and can stop the save.
            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFullSyncTime = tmWesternUnionDepositFullSync.Text
            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOHourlyUpdatesEnabled = chkWesternUnionDepositHourlyUpdates.Checked
            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFeeAmount = nmWesternUnionDepositFeeAmount.Value
            ' Deposits to closed accounts are allowed only with the WUDI_V1 file format; any other
            ' format stores False whatever the checkbox shows. The format combo must have an item
            ' selected, both here and at the format assignment below.
            If cmbWesternUnionDepositFileFormat.SelectedItem.DataValue = UserOptionEnums.WesternUnionFileFormatEnum.Standard Then Globals.GlobalSettings.UserOptions.WesternUnionResidentIOAllowDepositToClosedAccounts = chkWUDIAllowDepositsToClosedAccounts.Checked Else Globals.GlobalSettings.UserOptions.WesternUnionResidentIOAllowDepositToClosedAccounts = False
            ' The three fund combos here are each guarded, so any of them may be left empty
            ' without stopping the save. The format combo around them is the one that must have a
            ' selection.
            If cmbWesternUnionDepositFeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFeeFundID = cmbWesternUnionDepositFeeFund.SelectedItem.DataValue
            If cmbWesternUnionWebFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.WesternUnionFundID = cmbWesternUnionWebFund.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.WesternUnionWebFeeAmount = nmWesternUnionWebFee.Value
            If cmbWesternUnionWebFeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.WesternUnionFeeFundID = cmbWesternUnionWebFeeFund.SelectedItem.DataValue
            ' The format is read from the same combo that decided the closed-accounts flag above,
            ' so both come from one selection.
            Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFileFormat = cmbWesternUnionDepositFileFormat.SelectedItem.DataValue

            Globals.GlobalSettings.UserOptions.GenericInterfaceBillingPath = txtGenericInterfaceBillingFolder.Text
            Globals.GlobalSettings.UserOptions.GenericInterfaceBillingComment = txtGenericInterfaceBillingCommnet.Text
            Globals.GlobalSettings.UserOptions.GenericInterfaceBillingEnabled = chkGenericInterfaceBilling.Checked
            ' The billing amount, comment, error address and folder are stored whatever the enable
            ' box shows. The fund for this billing is set later by a guarded combo.
            Globals.GlobalSettings.UserOptions.GenericInterfaceBillingAmount = ucGenericInterfaceBilling.Value
            Globals.GlobalSettings.UserOptions.GenericInterfaceBillingBillClosed = chkGenericInterfaceBillingBillClosed.Checked
            Globals.GlobalSettings.UserOptions.GenericInterfaceBillingEmailErrors = txtGenericInterfaceBillingEmailErrors.Text

            If cmbReconcileImport.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.CurrentReconciliationImport = cmbReconcileImport.SelectedItem.DataValue

            ' The controls feeding these four properties carry a different prefix from the
            ' properties themselves. The pairing between on-screen boxes and stored options is
            ' only what these lines show.
            Globals.GlobalSettings.UserOptions.WesternUnionDepositInterfaceEnabled = chkMoneyGramDepositIOEnabled.Checked
            Globals.GlobalSettings.UserOptions.WesternUnionDepositFolder = txtMoneyGramDepositIO.Text
            Globals.GlobalSettings.UserOptions.WesternUnionNewBillingMethod = chkUseBillingMethod.Checked
            Globals.GlobalSettings.UserOptions.WesternUnionAchBatchImportEnabled = chkMoneyGramACHImport.Checked
            Globals.GlobalSettings.UserOptions.MoneyGramDepositV2Enabled = chkMoneyGramDepositV2.Checked
            Globals.GlobalSettings.UserOptions.MoneyGramDepositV2Path = txtMoneyGramDepositV2Path.Text
            Globals.GlobalSettings.UserOptions.MoneyGramV2AllowClosedAccounts = chkMoneyGramV2AllowClosedAccounts.Checked
            Globals.GlobalSettings.UserOptions.MoneyGramV2FeeAmount = ucMoneyGramV2FeeAmount.Value
            Globals.GlobalSettings.UserOptions.MoneyGramV2ResidentExport = chkMoneyGramV2ResidentExport.Checked
            ' The zip password is stored as typed and untrimmed, so surrounding spaces become part
            ' of it.
            Globals.GlobalSettings.UserOptions.MoneyGramV2ZipPassword = txtMoneyGramV2Password.Text


            Globals.GlobalSettings.UserOptions.TelmateCSVProductsExportEnabled = chkTelmateCatalogExportEnabled.Checked
            Globals.GlobalSettings.UserOptions.TelmateCSVBalanceExportEnabled = chkTelmateBalanceExportEnabled.Checked
            Globals.GlobalSettings.UserOptions.TelmateCatalogCSVEXportFolder = txtTelmateCatalogExportPath.Text
            Globals.GlobalSettings.UserOptions.TelmateBalanceCSVEXportFolder = txtTelmateBalanceExportPath.Text
            Globals.GlobalSettings.UserOptions.TelmateOrderCopyFolder = txtTelmateCommissaryExportFolder.Text
            Globals.GlobalSettings.UserOptions.TelmateOrderInterfaceEnabled = chkTelmateCommissaryInterfaceEnabled.Checked
            Globals.GlobalSettings.UserOptions.TelmateOrderInterfaceEndpoint = txtTelmateCommissaryEndpoint.Text
            Globals.GlobalSettings.UserOptions.TelmateOrderInterfaceUserName = txtTelmateCommissaryUsername.Text
            Globals.GlobalSettings.UserOptions.TelmateOrderInterfacePassword = txtTelmateCommissaryPassword.Text
            ' This line passes the numeric editor's Text, not its Value, so the stored frequency
            ' goes through a string conversion to the property's type. The kiosk frequency below
            ' uses Value instead.
            Globals.GlobalSettings.UserOptions.TelmateOrderCheckFrequency = nmTelmateCommissaryCheckFrequency.Text

            Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceEnabled = chkTelmateKioskInterfaceEnabled.Checked
            Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceEndpoint = txtTelmateKioskEndpoint.Text
            Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceUserName = txtTelmateKioskUsername.Text
            Globals.GlobalSettings.UserOptions.TelmateKioskInterfacePassword = txtTelmateKioskPassword.Text
            ' These two kiosk folders are assigned here. The other two folders for the same kiosk
            ' are assigned further down, next to its enable flag.
            Globals.GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFolder = txtSMARTPodKioskTransactionHistoryFolder.Text
            Globals.GlobalSettings.UserOptions.SMARTPodKioskOrderFolder = txtSMARTPodKioskOrderFolder.Text
            Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFreq = nmTelmateKioskFreq.Value

            ' The IP address and port are stored as text with no format or range check in this
            ' method.
            Globals.GlobalSettings.UserOptions.PrinterDirectIP = txtPrinterDirectIP.Text
            Globals.GlobalSettings.UserOptions.PrinterDirectPort = txtPrinterDirectPort.Text
            If cmbMoneyGramBillingFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.MoneyGramBillingFundID = cmbMoneyGramBillingFund.SelectedItem.DataValue

            Globals.GlobalSettings.UserOptions.ResidentXMLExportEnabled = chkResidentXMLExport.Checked
            Globals.GlobalSettings.UserOptions.ResidentXMLExportFolder = txtResidentXMLExport.Text
            Globals.GlobalSettings.UserOptions.ResidentXMLExportUsePhoneOrderID = chkResidentXMLUsePhoneOrderID.Checked
            Globals.GlobalSettings.UserOptions.ResidentXMLCacheClosedAccounts = chkCacheRestrictionAccount.Checked
            Globals.GlobalSettings.UserOptions.PhoneTellBondEnabled = ChkPhoneTellBond.Checked

            Globals.GlobalSettings.UserOptions.NoMoneyReceiptsIncludedInExport = chkIncludeNoMoneyReceipts.Checked
            Globals.GlobalSettings.UserOptions.JuvenileXMLExport = chkJuvenileFacility.Checked

            ' The three export restriction combos are guarded independently. The include, exclude
            ' and sensitive IDs can each keep an older value while the others change.
            If cmbResidentExportRestrictions.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.ResidentXMLExportRestrictionID = cmbResidentExportRestrictions.SelectedItem.DataValue
            If cmbResidentExportRestrictionsExclude.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.ResidentXMLExportRestrictionIDExclude = cmbResidentExportRestrictionsExclude.SelectedItem.DataValue
            If cmbResidentExportRestrictionsSensitiveID.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID = cmbResidentExportRestrictionsSensitiveID.SelectedItem.DataValue
            If cmbEliorOutsideInsideExcludeRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.EliorOutsideInsideRestrictionIDExclude = cmbEliorOutsideInsideExcludeRestriction.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.XMLBondExportEnabled = chkXMLBondExportEnabled.Checked
            Globals.GlobalSettings.UserOptions.XMLBondExportFolder = txtBondXMLExportFolder.Text

            Globals.GlobalSettings.UserOptions.CanteenResidentExportEnabled = chkCanteenResidentExport.Checked
            Globals.GlobalSettings.UserOptions.CanteenResidentExportFolder = txtCanteenResidentExportFolder.Text

            Globals.GlobalSettings.UserOptions.ResidentDepositImport = chkResidentDepositImport.Checked
            Globals.GlobalSettings.UserOptions.ResidentDepositImportFolder = txtDepositImportFolder.Text

            Globals.GlobalSettings.UserOptions.WesternUnionResidentExportEnabled = chkWesternUnionResidentExport.Checked
            Globals.GlobalSettings.UserOptions.WesternUnionResidentExportPath = txtWesternUnionResidentExportPath.Text

            Globals.GlobalSettings.UserOptions.BasicRestrictionExportEnabled = chkBasicRestrictionExport.Checked
            Globals.GlobalSettings.UserOptions.BasicRestrictionExportLOFTS = chkBasicRestrictionExportLOFTS.Checked

            Globals.GlobalSettings.UserOptions.UploadBankingFee1 = chkBankingFee1Upload.Checked
            Globals.GlobalSettings.UserOptions.UploadCommissionFees = chkInvoiceCommissionSync.Checked
            Globals.GlobalSettings.UserOptions.EnableSelvinixAccountForfeitureExport = chkSelvinixAccountForfeitureExport.Checked
            Globals.GlobalSettings.UserOptions.POReceiptImportReview = chkReviewPOReceiptImports.Checked

            Globals.GlobalSettings.UserOptions.FileTransferEnabled = chkFileTransfer.Checked
            Globals.GlobalSettings.UserOptions.WebserviceFileTransferEnabled = chkWebServiceFileTransfer.Checked
            Globals.GlobalSettings.UserOptions.FileTransferDisable100Continue = chkDisableExpect100Continue.Checked
            Globals.GlobalSettings.UserOptions.LOFTSUseFacilityCode = chkLOFTSUseFacilityCode.Checked

            ' The proxy settings go into SiteOptions, not UserOptions, and no SiteOptions DBUpdate
            ' is called in this method. The port is taken as text, with no numeric check.
            Globals.GlobalSettings.SiteOptions.ProxyServer = txtProxyServer.Text
            Globals.GlobalSettings.SiteOptions.ProxyPort = txtProxyPort.Text
            Globals.GlobalSettings.SiteOptions.ProxyUser = txtProxyUser.Text
            Globals.GlobalSettings.SiteOptions.ProxyPassword = txtProxyPass.Text
            Globals.GlobalSettings.SiteOptions.ProxyDomain = txtProxyDomain.Text

            Globals.GlobalSettings.UserOptions.WarehouseCode = txtWarehouseCode.Text
            Globals.GlobalSettings.UserOptions.WarehousePassword = txtWarehousePassword.Text
            Globals.GlobalSettings.UserOptions.InvEnableGTMDOCConvert = chkMDOCConvert.Checked

            Globals.GlobalSettings.UserOptions.ProductPricingImport = chkProductPrice.Checked
            Globals.GlobalSettings.UserOptions.DeactiveItemsOnProductImport = chkDeactivateProductsOnImport.Checked
            Globals.GlobalSettings.UserOptions.ProductImportOnsiteSync = chkOnsitePriceSync.Checked

            Globals.GlobalSettings.UserOptions.VendorProductImport = chkVendorProduct.Checked
            Globals.GlobalSettings.UserOptions.AllowFourDigitSKUs = chkAllow4DigitSku.Checked

            Globals.GlobalSettings.UserOptions.EnablePOExport = chkPOExport.Checked
            Globals.GlobalSettings.UserOptions.EnablePOReceiptExport = chkPOReceiptExport.Checked
            If cmbPOExportFormat.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.POExportFormat = cmbPOExportFormat.SelectedItem.DataValue

            If cmbPOExportVendors.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.POExportVendorID = cmbPOExportVendors.SelectedItem.DataValue

            ' The mail server address is text, while both ports here come from the editors' Value
            ' with no range check in this method.
            Globals.GlobalSettings.UserOptions.LockdownMailServerAddress = txtEmailIPAddress.Text
            Globals.GlobalSettings.UserOptions.LockdownMailServerPort = txtEmailPort.Value
            Globals.GlobalSettings.UserOptions.LockdownProxyServerAddress = txtLockdownProxyEndpoint.Text
            Globals.GlobalSettings.UserOptions.LockdownProxyServerPort = txtLockdownProxyPort.Value
            Globals.GlobalSettings.UserOptions.LockdownProxyServerUsesHttps = chkLockdownServiceProxyUsesHttps.Checked
            ' CInt rounds a fractional Value half to even, so 2.5 becomes 2 and 3.5 becomes 4. A
            ' whole number passes through unchanged.
            Globals.GlobalSettings.UserOptions.EmailSiteCode = CInt(txtEmailCode.Value)
            Globals.GlobalSettings.UserOptions.NumberOfEmailConnectorThreads = nmThreads.Value
            Globals.GlobalSettings.UserOptions.EncryptEmailConnectorTrafficV2 = chkEncryptEmailConnectorTrafficV2.Checked
            ' Choosing an e-mail fund also marks that fund cash-only and writes SiteFunds at once.
            ' Nothing here reverses that: picking a different fund later leaves the old one
            ' cash-only. With no selection, neither the fund ID nor any fund is touched.
            If cmbEmailFund.SelectedIndex >= 0 Then
                ' The fund ID is stored before the lookup, so Find runs on the new ID. The option
                ' keeps that ID even when Find returns Nothing.
                Globals.GlobalSettings.UserOptions.EmailFundID = cmbEmailFund.SelectedItem.DataValue

                Dim entity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.EmailFundID)
                ' Find can return Nothing for an ID that is no longer in SiteFunds. In that case
                ' the flag is not set and SiteFunds is not written.
                If Not IsNothing(entity) Then
                    entity.CashOnlySales = True

                    ' This write is the only database call in the method that depends on a combo
                    ' selection. With the combo empty, SiteFunds is not written by this save.
                    Globals.GlobalSettings.SiteFunds.DBUpdate()
                End If
            End If


            ' The four web deposit options are stored independently of each other. No combination
            ' of them is refused here.
            Globals.GlobalSettings.UserOptions.WebDepositsEnabled = chkWebDepositsEnable.Checked
            Globals.GlobalSettings.UserOptions.WebserviceGCDepositImportingEnabled = chkWebDepositsUseService.Checked
            Globals.GlobalSettings.UserOptions.WebDepositImportFolder = txtWebDepositFolder.Text
            Globals.GlobalSettings.UserOptions.WebDepositsTransSyncEnabled = chkWebDepositsServerConfirmation.Checked

            Globals.GlobalSettings.UserOptions.MoneyOrderDepositImportsEnabled = chkMoneyOrderDepositsEnabled.Checked
            Globals.GlobalSettings.UserOptions.MoneyOrderDepositImportFolder = txtMoneyOrderDepositsImportFolder.Text

            Globals.GlobalSettings.UserOptions.CalrevelDepositsEnabled = chkEnableCalrevelDeposit.Checked


            Globals.GlobalSettings.UserOptions.ADOCCommissaryInterfaceEnabled = chkADOCInterface.Checked

            Globals.GlobalSettings.UserOptions.WVCalrevelInterfaceEnabled = chkWVCalrevelCommissary.Checked
            If cmbWVCalrevelLOPRestriction.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.WVCalrevelLOPRestrictionID = cmbWVCalrevelLOPRestriction.SelectedItem.DataValue


            Globals.GlobalSettings.UserOptions.ICSKioskInterfaceEnabled = chkICSKioskInterface.Checked
            Globals.GlobalSettings.UserOptions.ICSKioskInterfacePath = txtICSKioskInterface.Text
            Globals.GlobalSettings.UserOptions.ICSAgencyID = txtICSAgencyID.Text

            Globals.GlobalSettings.UserOptions.ACEExportPath = txtACECashlessExport.Text
            Globals.GlobalSettings.UserOptions.ACEImportFolder = txtACECashlessImport.Text
            Globals.GlobalSettings.UserOptions.EnableACECashlessInterface = chkEnableACECashless.Checked
            Globals.GlobalSettings.UserOptions.EnableATGInventoryImport = chkEnableATGInventoryImport.Checked
            Globals.GlobalSettings.UserOptions.PickRightExportEnabled = chkEnablePickRightExport.Checked


            Globals.GlobalSettings.UserOptions.DRABEVOExportFolder = txtDRABEVOFlatFileInterfaceExportFolder.Text
            ' The filter and header text are stored as typed. Any format they must follow is not
            ' checked in this method.
            Globals.GlobalSettings.UserOptions.DRABEVOFlatFilePhoneTimeFilter = txtDRABEVOPhoneTimeFlatFileItemFilter.Text
            Globals.GlobalSettings.UserOptions.DRABEVOFlatFilePurchaseExportEnabled = chkDRABEVOPhoneTimeFlatFileEnabled.Checked
            Globals.GlobalSettings.UserOptions.DRABEVOFlatFileHeader = txtDRABEVOFlatFileHeader.Text

            Globals.GlobalSettings.UserOptions.CalrevelMediaSalesExportFolder = txtCalrevelMediaSalesExportFolder.Text
            Globals.GlobalSettings.UserOptions.CalrevelMediaSalesFilter = txtCalrevelMediaSalesItemFilter.Text
            Globals.GlobalSettings.UserOptions.CalrevelMediaSalesPurchaseExportEnabled = chkCalrevelMediaSalesEnabled.Checked

            Globals.GlobalSettings.UserOptions.CommissaryCashEnabled = chkCommissaryCashEnabled.Checked
            Globals.GlobalSettings.UserOptions.CommissaryCashImportfolder = txtCommissaryCashImportFolder.Text
            ' Sender and recipient addresses are stored as plain text, and no address check is
            ' made here.
            Globals.GlobalSettings.UserOptions.AtmFeeReportSendFrom = txtEmailFrom.Text
            Globals.GlobalSettings.UserOptions.AtmFeeReportSendTo = txtEmailTo.Text

            ' Every fund combo in this group is guarded, so any of them can be left empty without
            ' stopping the save. An empty combo keeps that option's earlier ID.
            If cmbICSKioskFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.ICSKioskFundID = cmbICSKioskFund.SelectedItem.DataValue
            If cmbACECashlessImportFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.ACECashlessImportFundID = cmbACECashlessImportFund.SelectedItem.DataValue
            If cmbCommissaryCashImportFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.CommissaryCashEntityID = cmbCommissaryCashImportFund.SelectedItem.DataValue

            If cmbVendors.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.ImportVendor = cmbVendors.SelectedItem.DataValue
            If cmbTelmateKioskFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFund = cmbTelmateKioskFund.SelectedItem.DataValue
            If cmbWesternUnionFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFund = cmbWesternUnionFund.SelectedItem.DataValue
            If cmbGenericInterfaceBilling.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.GenericInterfaceBillingFundID = cmbGenericInterfaceBilling.SelectedItem.DataValue
            If cmbDRABEVODepositFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.DRABEVOFundID = cmbDRABEVODepositFund.SelectedItem.DataValue

            If cmbBellanexBillImportFundID.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.BellanexBillImportFundID = cmbBellanexBillImportFundID.SelectedItem.DataValue
            If cmbJPayFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.JPayFundID = cmbJPayFund.SelectedItem.DataValue
            If cmbCalrevelRealTimeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.CalrevelRealTimeFundID = cmbCalrevelRealTimeFund.SelectedItem.DataValue
            If cmbCorrecTekBillingFundID.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.CorrecTekBillingFundID = cmbCorrecTekBillingFundID.SelectedItem.DataValue
            If cmbMoneyGramV2Fund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.MoneyGramV2FundID = cmbMoneyGramV2Fund.SelectedItem.DataValue
            If cmbMoneyGramV2FeeFund.SelectedIndex >= 0 Then Globals.GlobalSettings.UserOptions.MoneyGramV2FeeFundID = cmbMoneyGramV2FeeFund.SelectedItem.DataValue

            Globals.GlobalSettings.UserOptions.CorrecTekBillingEnabled = chkCorrecTekBillingImport.Checked
            Globals.GlobalSettings.UserOptions.CorrecTekBillingFolder = txtCorrecTekBillingFolder.Text

            Globals.GlobalSettings.UserOptions.CalbemexRosterExportEnabled = chkCalbemexRosterExport.Checked
            Globals.GlobalSettings.UserOptions.CalbemexRosterExportFolder = txtCalbemexRosterExportFolder.Text
            Globals.GlobalSettings.UserOptions.CalbemexRosterExportAppendPhoneOrderID = chkCalbemexRosterExportAppendPhoneOrderID.Checked
            Globals.GlobalSettings.UserOptions.CalbemexRosterExportAppendLocations = chkCalbemexRosterExportAppendLocations.Checked
            ' Stored as the text "Y" or "N", not as a Boolean.
            If chkCalbemexRosterExportFirstCallFree.Checked Then
                Globals.GlobalSettings.UserOptions.CalbemexRosterExportFirstCallFree = "Y"
            Else
                Globals.GlobalSettings.UserOptions.CalbemexRosterExportFirstCallFree = "N"
            End If

            ' Read without a selection check, so this combo must have an item selected.
            Globals.GlobalSettings.UserOptions.TelmerioOrderExportFileType = cmbELVODEXOrderExportFileType.SelectedItem.DataValue

            Globals.GlobalSettings.UserOptions.SMARTPodKioskIntegrationEnabled = chkSMARTPodKioskIntegrationEnabled.Checked
            Globals.GlobalSettings.UserOptions.SmartPodKioskIncludeDebt = chkSmartKioskEnableDebt.Checked
            Globals.GlobalSettings.UserOptions.SMARTPodKioskCatalogFolder = txtSMARTPodKioskCatalogFolder.Text
            Globals.GlobalSettings.UserOptions.SMARTPodKioskResidentFolder = txtSMARTPodKioskResidentFolder.Text

            Globals.GlobalSettings.UserOptions.DRABEVODepositImportEnabled = chkDRABEVODepositInterfaceEnabled.Checked
            Globals.GlobalSettings.UserOptions.DRABEVOFacilityCode = txtDRABEVOFacilityCode.Text
            Globals.GlobalSettings.UserOptions.DRABEVODepositImportLocation = txtDRABEVODepositImportFolderLocation.Text

            Globals.GlobalSettings.UserOptions.DRABEVOResidentExportFolderLocation = txtDRABEVOResidentExportFolderLocation.Text
            Globals.GlobalSettings.UserOptions.DRABEVONoLocationsOnResidentExport = chkDRABEVONoLocationsOnExport.Checked
            ' The export frequencies here and in the two export groups further down come from the
            ' numeric editors' Value. They are not range-checked in this method.
            Globals.GlobalSettings.UserOptions.DRABEVOResidentExportFrequency = nmDRABEVOExportFrequency.Value
            Globals.GlobalSettings.UserOptions.DRABEVOSeparateEMPaymentsEnabled = chkDRABEVOSeparateEMPaymentsEnabled.Checked

            Globals.GlobalSettings.UserOptions.BRISANEXCanteenEnabled = chkBRISANEXCanteenEnabled.Checked
            Globals.GlobalSettings.UserOptions.BRISANEXCanteenEndpoint = txtBRISANEXCanteenEndpoint.Text
            Globals.GlobalSettings.UserOptions.BRISANEXCanteenUserName = txtBRISANEXCanteenUsername.Text
            Globals.GlobalSettings.UserOptions.BRISANEXCanteenPassword = txtBRISANEXCanteenPassword.Text

            ' Each bond import folder is stored next to its own enable flag. A folder saved while
            ' its flag is off stays stored for when the flag is turned on.
            Globals.GlobalSettings.UserOptions.FenmenixBondingImportFolder = txtFenmenixBondImportFolder.Text
            Globals.GlobalSettings.UserOptions.FenmenixBondingInterfaceEnabled = chkFenmenixBondImportEnabled.Checked

            Globals.GlobalSettings.UserOptions.PeltaviaImportFolder = txtPeltaviaBondImportFolder.Text
            Globals.GlobalSettings.UserOptions.PeltaviaBondingInterfaceEnabled = chkPeltaviaBondImportEnabled.Checked
            Globals.GlobalSettings.UserOptions.BellanexBillImportEnabled = chkBellanexBillImportEnabled.Checked

            Globals.GlobalSettings.UserOptions.BellanexBillImportFolder = txtBellanexBillImportFolder.Text
            ' The delay comes from the numeric editor's Value and is not converted or checked
            ' here.
            Globals.GlobalSettings.UserOptions.WebDepositsFileImportDelay = nmWebDepositFileImportOlderThan.Value
            Globals.GlobalSettings.UserOptions.TelmateResidentExportEnabled = chkTelmateResidentExportEnabled.Checked
            Globals.GlobalSettings.UserOptions.TelmateResidentExportFolderLocation = txtTelmateResidentExportPath.Text
            Globals.GlobalSettings.UserOptions.TelmateBailTransactionsEnabled = chkTelmateBailEnabled.Checked
            Globals.GlobalSettings.UserOptions.TelmateBookingDepositsEnabled = chkTelmateBookingDepositsEnabled.Checked

            Globals.GlobalSettings.UserOptions.ZalnoriaBondingImportFolder = txtZalnoriaBondImportFolder.Text
            Globals.GlobalSettings.UserOptions.ZalnoriaBondingInterfaceEnabled = chkZalnoriaBondImportEnabled.Checked

            Globals.GlobalSettings.UserOptions.InventoryAdjustmentInterfaceEnabled = chkInventoryAdjustmentInterface.Checked
            ' The delimiter is stored as typed and untrimmed, so a delimiter made of a space is
            ' kept rather than removed.
            Globals.GlobalSettings.UserOptions.InventoryAdjustmentInterfaceDelimiter = txtInventoryAdjustmentInterfaceDelimiter.Text
            Globals.GlobalSettings.UserOptions.InventoryAdjustmentInterfaceFolder = txtInventoryAdjustmentInterfaceFolder.Text

            Globals.GlobalSettings.UserOptions.JPayImportFolder = txtJPayDepositImportFolder.Text
            Globals.GlobalSettings.UserOptions.JPayExportFolder = txtJPayResidentExportFolder.Text
            Globals.GlobalSettings.UserOptions.JPayInterfaceEnabled = chkJPayInterface.Checked
            ' The two versions of this interface have separate enable flags, so both can be stored
            ' True at once. This method does not make them exclusive.
            Globals.GlobalSettings.UserOptions.JPayV2InterfaceEnabled = chkJPayV2Interface.Checked

            Globals.GlobalSettings.UserOptions.CBMCaresResidentExportEnabled = chkCBMCaresResidentExportEnabled.Checked
            Globals.GlobalSettings.UserOptions.CBMCaresResidentExportFolder = txtCBMCaresResidentExportFolder.Text
            Globals.GlobalSettings.UserOptions.CBMCaresExportFrequency = nmCBMCaresExportFrequency.Value

            Globals.GlobalSettings.UserOptions.EliorOutsideInsideExportEnabled = chkEliorOutsideInsideExportEnabled.Checked
            Globals.GlobalSettings.UserOptions.EliorOutsideInsideExportFolder = txtEliorOutsideInsideExportFolder.Text
            Globals.GlobalSettings.UserOptions.EliorOutsideInsideExportFrequency = nmEliorOutsideInsideExportFrequency.Value

            Globals.GlobalSettings.UserOptions.CalrevelRealTimeEnabled = chkCalrevelRealTimeEnabled.Checked
            ' CDate parses the time editor's text. Text that is not a valid date or time throws,
            ' which ends the save at the Catch and skips the lines below.
            Globals.GlobalSettings.UserOptions.TelmerioOrderExportTime = CDate(tmTelmerioDOCOrdersExportTime.Text)
            Globals.GlobalSettings.UserOptions.TelmerioOrderExportLocation = txtXLSOrderExportFolder.Text
            Globals.GlobalSettings.UserOptions.TelmerioOrderExportEnabled = chkXLSOrderDetailExport.Checked
            Globals.GlobalSettings.UserOptions.TelmerioOrderExportXLSTemplate = txtXLSTemplateLocation.Text
            Globals.GlobalSettings.UserOptions.TelmerioOrderExportSummaryXLSTemplate = txtXLSTemplateLocationSummary.Text

            ' The auto-update flag is only stored here. This method takes no update action on it.
            Globals.GlobalSettings.UserOptions.LockdownAutoUpdatingEnabled = chkAutoUpdate.Checked
            Globals.GlobalSettings.UserOptions.TFGenericBillingEnabled = chkEnableTFGenericBillingInterface.Checked
            Globals.GlobalSettings.UserOptions.TFGenericBillingTemplatePath = txtTFGenericBillingTemplatePath.Text
            Globals.GlobalSettings.UserOptions.TFGenericBillingDBUserName = txtTFGenericBillingUsername.Text
            Globals.GlobalSettings.UserOptions.TFGenericBillingDBPassword = txtTFGenericBillingPassword.Text
            Globals.GlobalSettings.UserOptions.WebExportsEnabled = chkEnableWebsiteExports.Checked
            Globals.GlobalSettings.UserOptions.CalendarEventExportEnabled = chkCalendarEventExport.Checked
            Globals.GlobalSettings.UserOptions.CalendarEventImportPath = txtCalendarEventFolder.Text
            Globals.GlobalSettings.UserOptions.VisitationScheduleUploadEnabled = chkVisitScheduleExport.Checked
            Globals.GlobalSettings.UserOptions.VisitationScheduleImportPath = txtVisitScheduleFolder.Text
            Globals.GlobalSettings.UserOptions.IssueExportEnabled = chkIssueExport.Checked
            Globals.GlobalSettings.UserOptions.IssueExportPath = txtIssueExportFolder.Text

            If chkEnableCactasExport.Checked AndAlso txtCactasExportURL.Text.StartsWith("https://") = False Then
                ' After either message, none of the four export fields is changed, the enabled
                ' flag included. The save still carries on, and the form still closes at the end.
                MessageBox.Show("CACTAS Export must be https. Not saving the setting.")
            ElseIf chkEnableCactasExport.Checked AndAlso txtCactasExportToken.Text.Trim() = "" Then
                MessageBox.Show("CACTAS Token cannot be empty. Not saving the setting.")
            Else
                Globals.GlobalSettings.UserOptions.CactasExportEnabled = chkEnableCactasExport.Checked
                Globals.GlobalSettings.UserOptions.CactasExportURL = txtCactasExportURL.Text
                Globals.GlobalSettings.UserOptions.CactasExportToken = txtCactasExportToken.Text
                ' The booking token is stored with the others but is not tested, so an empty
                ' booking token is accepted.
                Globals.GlobalSettings.UserOptions.CactasBookingExportToken = txtCactasBookingExportToken.Text
            End If

            ' The minute value is stored from the editor with no lower bound here, unlike the
            ' batch size below.
            Globals.GlobalSettings.UserOptions.FinancialInterfacesMinuteMod = txtFIPFrequency.Value

            ' Batch sizes under 25 are rejected with a message, the old size is kept, and the save
            ' continues. For example, 24 is refused and 25 is stored.
            If txtFIPBatchSize.Value >= 25 Then
                Globals.GlobalSettings.UserOptions.FinancialInterfacesBatchSize = txtFIPBatchSize.Value
            Else
                ' This message is not an exception, so the save goes on, the kiosk push runs, and
                ' the form closes with the old batch size still in place.
                MessageBox.Show("Processing Batch Size for Financial Intefaces must be at least 25.")
            End If

            Globals.GlobalSettings.UserOptions.EnableBondVoiding = chkEnableBondVoiding.Checked

            Globals.GlobalSettings.UserOptions.OnsiteInvExportEnabled = chkOnsiteInvExportbyRestriction.Checked
            Globals.GlobalSettings.UserOptions.OnsiteInvExportFolder = txtOnsiteInvExportFolder.Text
            ' The onsite export restriction combo, like the format combos on the next line and in
            ' the posting export below, is read without a selection check. Each of these must have
            ' an item selected, or the save stops at the Catch.
            Globals.GlobalSettings.UserOptions.OnsiteInvExportRestrictionID = cmbOnsiteInvExportRestriction.SelectedItem.DataValue
            ' CType to TFOrderIO.OrderFormatEnum converts the selected value to the enum. A value
            ' that cannot convert throws and ends the save here.
            Globals.GlobalSettings.UserOptions.DefaultOnsiteInvExportFormat = CType(cmbOnsiteInvExportFormat.SelectedItem.DataValue, TFOrderIO.OrderFormatEnum)
            Globals.GlobalSettings.UserOptions.OnsiteInvExportAltSiteCode = txtOnsiteInvExportAltSiteCode.Text

            Globals.GlobalSettings.UserOptions.PostingDetailExportEnabled = chkExportPostingDetails.Checked
            Globals.GlobalSettings.UserOptions.PostingExportFormat = cmbPostingDetailFormat.SelectedItem.DataValue
            Globals.GlobalSettings.UserOptions.PostingDetailExportFolder = txtPostingDetailExportFolder.Text

            ' The bonding-interfaces control saves its own settings last. Any exception on an
            ' earlier line skips it.
            UcBondingInterfaces1.SaveSettings()
        Catch ex As Exception
            ' After this handler shows the error, the method returns without the kiosk push or CloseForm.
            GenericTryAgainError("SAVE ERROR", ex)
            Return
        End Try

        ' Kept in its own Try so that a failure reaching the kiosk service is only logged and does
        ' not stop the form from closing. The values sent are whatever UserOptions holds at this
        ' point. This block is reached only after the save block completed.
        Try
            ' The dictionary is filled only after the save block succeeded. It therefore carries
            ' the enable flags set by the interface loop in this save.
            Dim dict As New Dictionary(Of String, String)
            ' The dictionary holds strings, so the Boolean flags are sent in their string form,
            ' "True" or "False". Each key is added once, because Dictionary.Add throws on a
            ' repeated key.
            dict.Add("WeltarexInterfaceEnabled", Globals.GlobalSettings.UserOptions.WeltarexInterfaceEnabled)
            dict.Add("LanrerelInterfaceEnabled", Globals.GlobalSettings.UserOptions.LanrerelInterfaceEnabled)
            ' The photo address is the text typed in the photo endpoint box near the top, sent
            ' untrimmed.
            dict.Add("WeltarexPhotoAddress", Globals.GlobalSettings.UserOptions.WeltarexPhotoAddress)
            ' LanrerelPhotoAddress is not assigned anywhere in this method, so the value already
            ' held in UserOptions is sent.
            dict.Add("LanrerelPhotoAddress", Globals.GlobalSettings.UserOptions.LanrerelPhotoAddress)

            ' If getting the service object or calling SaveATMSettings throws, the Catch below
            ' logs it and the form still closes. The settings assigned above stay in memory either
            ' way.
            Dim Customers = ServiceWrappers.GetAlvoZaKioskSVC()
            ' The service receives the values under these four literal keys. A key renamed here
            ' changes what SaveATMSettings is given.
            Customers.SaveATMSettings(dict)
        Catch ex As Exception
            ' Failures are written to the event log only; the user sees no message.
            modGeneral.EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
        End Try

        ' Runs whether or not the kiosk push threw.
        CloseForm()
    End Sub
End Class
