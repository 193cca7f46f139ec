' Reads the stored settings into the controls of the administrator options form while a non-modal
' wait notice is showing. A load flag is raised and the settings caches are emptied before
' anything is read. Inside a single Try, the method applies the training-site, hide-sites and
' client-station restrictions, then fills the controls one after another, mostly by passing each
' control's Name to a UserOptions getter. A few Visible and Enabled settings copy values read
' earlier, so those reads must stay ahead of them. After the reads the lookup lists are filled,
' and the Finally lowers the flag and raises OptionsLoaded whether the load succeeded or not.
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmAdminOptions
	Inherits Form
    Implements IOptionsForm

    ''' <summary>
    ''' Fills every option control from stored settings when the form opens, then applies role and
    ''' station restrictions and fills the lookup lists. Each UserOptions getter is passed the Name
    ''' of the control it fills, so renaming a control changes the argument that getter receives.
    ''' The whole load runs on the UI thread, and the form does not respond until it ends.
    ''' </summary>
    Private Sub frmAdminOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The wait notice is shown non-modally so this handler keeps running. Refresh paints it at
        ' once, because the UI thread is busy until the load ends and would not process the paint
        ' message before then.
        Dim f As New frmWait With {.Message = "Loading Options"}
        f.Show()
        f.Refresh()

        ' The flag stays True from here until the Finally, so it covers every control assignment
        ' below, including when an exception stops the load partway. Statements placed between
        ' here and the Try are not covered by that Finally, which is what resets the flag and
        ' raises OptionsLoaded.
        _LoadInProgress = True

        ' The control-name hash and both registry caches are emptied before any getter runs, so
        ' the reads below do not start from entries left over from before this load.
        GlobalSettings.UserOptions.ControlHash.Clear()
        GlobalSettings.Registry.ClearAllCacheItems()
        GlobalSettings.SiteRegistry.ClearAllCacheItems()

        ' Any exception from here on ends the load at that statement. Controls not yet reached
        ' keep their designer values, and the lists at the end are not filled. The Catch then
        ' closes the wait notice and reports the error.
        Try
            ' These two loaders run before the design-mode guard, so they also run when the form
            ' is hosted in the designer. They also run before the restriction checks and before
            ' any option read, so an exception from either one skips every step below it,
            ' including the hiding of the Database tab.
            LoadPriorityEditTypes()
            LoadIgnoreControlList()

            'hide LANDAVEL import option
            chkProcessLANDAVELInService.Visible = Not GlobalSettings.UserOptions.ProcessInterfacesInServiceOnly("")
            '############################################################
            'Site Listing
            If GlobalSettings.Site.IsTraining Then
                ' A training site never shows the Database tab or the New Site button.
                UltraTabControl1.Tabs("Database").Visible = False
                ' The tab is looked up by the key "Database", so that key must match the one the
                ' tab carries in the designer for this lookup to reach it.
                cmdNewSite.Visible = False
            End If
            ' This check is independent of the training check, and either condition alone hides
            ' both controls. Nothing in this method shows them again.
            If GlobalSettings.StationConfig.HideSites Then
                UltraTabControl1.Tabs("Database").Visible = False
                cmdNewSite.Visible = False
            End If
            ' Only a station that is not the server and also has shared folders turned off loses
            ' the client features. This runs before any option is read, so Enabled settings made
            ' later in this method are applied after it and win for any control both touch.
            If Not GlobalSettings.StationConfig.IsServer AndAlso Not GlobalSettings.StationConfig.AllowSharedFolders Then
                ' DisableClientFeatures runs while every option control still holds its designer
                ' value. The reads that follow set values only, and the few Enabled lines further
                ' down are the only places in this method that change enabled state after it.
                DisableClientFeatures()
            End If
            ' The site name and code come from the Site object's properties and are written
            ' straight into the text boxes, with no control name passed.
            txtSiteName.Text = GlobalSettings.Site.Name
            txtSiteCode.Text = GlobalSettings.Site.Code
            ' This shows the same IsTraining flag that already decided whether the Database tab
            ' and New Site button are visible.
            chkTrainingSite.Checked = GlobalSettings.Site.IsTraining

            ' The Image reference is shared with the master picture box rather than copied, so
            ' both show the same image object.
            picStationOnly23.Image = picStationOnlyMaster.Image

            ' Everything above this point still runs when the form is hosted in the designer. Only
            ' the option reads and the list filling are skipped there.
            If Not Me.DesignMode Then
                ' oOptions is assigned once here. The reads below go through either oOptions or
                ' GlobalSettings.UserOptions.
                oOptions = GlobalSettings.UserOptions

                ' These first two reads cover bond voiding and an account forfeiture export. This
                ' forfeiture checkbox is separate from chkSelvinixAccountForfeitureExport, which
                ' is filled much further down from its own getter, so the two can hold different
                ' values.
                chkEnableBondVoiding.Checked = GlobalSettings.UserOptions.EnableBondVoiding(chkEnableBondVoiding.Name)
                chkEnableAccountForfeitureExport.Checked = GlobalSettings.UserOptions.AccountForfeitureExcelExportEnabled(chkEnableAccountForfeitureExport.Name)

                ' The backup-on-exit, daily, warning, inactive and offsite switches come from
                ' UserOptions. The backup folder paths they sit beside on the form are read
                ' further down from SiteOptions, so changing how backups load means looking in
                ' both places.
                chkDBBackupOnExit.Checked = GlobalSettings.UserOptions.DBBackupOnExit(chkDBBackupOnExit.Name)
                chkDBBackupDaily.Checked = GlobalSettings.UserOptions.DBBackupDaily(chkDBBackupDaily.Name)
                chkDBBackupWarning.Checked = GlobalSettings.UserOptions.DBBackupWarning(chkDBBackupWarning.Name)
                chkInactiveBackups.Checked = GlobalSettings.UserOptions.InactiveBackups(chkInactiveBackups.Name)
                chkAutoOffsiteBackup.Checked = GlobalSettings.UserOptions.EnableOffsiteBackups(chkAutoOffsiteBackup.Name)

                chkHideTimerExceptions.Checked = GlobalSettings.UserOptions.HideTimerExceptions(chkHideTimerExceptions.Name)

                ' The partner code is shown exactly as the getter returns it, with no trimming or
                ' checking in this method.
                txtPartnerCode.Text = GlobalSettings.UserOptions.PartnerCode(txtPartnerCode.Name)

                ' This shows the same IsServer flag used for the client-feature check above.
                chkIsServer.Checked = GlobalSettings.StationConfig.IsServer

                chkUseSecureFileDialog.Checked = GlobalSettings.UserOptions.UseSecureFileDialog(chkUseSecureFileDialog.Name)

                ' Like ProcessInterfacesInServiceOnly near the top and WebDepositImportFolder
                ' further down, these two getters receive an empty string instead of the Name of
                ' the control they fill. Unlike their neighbours, they therefore do not pass the
                ' filled control's identity.
                chkSQLStatsUpdate.Checked = GlobalSettings.UserOptions.SQLStatsUpdate("")
                ' The update frequency goes into a text box rather than a numeric control, so the
                ' getter's result is shown as text and no numeric range is checked in this method.
                txtSQLStatUpdateFrequency.Text = GlobalSettings.UserOptions.SQLStatsUpdateFrequency("")

                ' This is the first numeric control filled through Value. If the control does not
                ' accept the stored amount, the assignment throws and the load stops on this line,
                ' so every control below keeps its designer value.
                nmMaxResidentPurchaseAmount.Value = GlobalSettings.UserOptions.ResidentMaxPurchaseAmount(nmMaxResidentPurchaseAmount.Name)
                ' These paths come from station and site settings that take no control name,
                ' unlike the UserOptions getters.
                txtSharedFolder.Text = GlobalSettings.StationConfig.SharedFolder
                ' Both shared folder paths come from StationConfig, the same object whose IsServer
                ' and AllowSharedFolders flags decided above whether the client features are
                ' disabled.
                txtServerSharedFolder.Text = GlobalSettings.StationConfig.ServerSharedFolder
                ' These two folder controls are filled through Value rather than Text, and their
                ' paths come from SiteOptions rather than from the StationConfig that supplied the
                ' shared folders.
                txtBackupFolder.Value = GlobalSettings.SiteOptions.DBBackupPath
                txtOffsiteBackupFolder.Value = GlobalSettings.SiteOptions.DBOffsiteBackupPath


                ' From here most reads go through oOptions. Each getter is tied to its control
                ' only by the argument it receives, so a getter and a control can carry different
                ' names, as the next two lines show.
                txtGenericLANDAVELTemplatePath.Text = oOptions.GenericLANDAVELTemplatePath(txtGenericLANDAVELTemplatePath.Name)
                ' The LANDAVEL password and user name boxes are filled from the GenericJMSDB
                ' getters, and each still receives the box's own Name.
                txtGenericLANDAVELPassword.Text = oOptions.GenericJMSDBPassword(txtGenericLANDAVELPassword.Name)
                txtGenericLANDAVELUsername.Text = oOptions.GenericJMSDBUserName(txtGenericLANDAVELUsername.Name)
                chkGenericBlockPostingBalanceImport.Checked = oOptions.BlockPostingUntilBalanceImport(chkGenericBlockPostingBalanceImport.Name)

                txtPRITANIXFederalAgencies.Text = oOptions.PRITANIXFederalInmateAgencies(txtPRITANIXFederalAgencies.Name)

                chkVisionAirStripJCA.Checked = oOptions.VisionAirInterfaceStripJCA(chkVisionAirStripJCA.Name)

                txtWVIMISFacilityCode.Text = oOptions.WVIMISLocation(txtWVIMISFacilityCode.Name)

                chkSmartRefID.Checked = oOptions.SmartInterfaceReferenceID(chkSmartRefID.Name)
                chkEmergitechRefID.Checked = oOptions.EmergitechInterfaceRefID(chkEmergitechRefID.Name)

                chkEagleResidentsOnly.Checked = oOptions.GoldenEagleResidentsOnly(chkEagleResidentsOnly.Name)
                chkUseEagleSO.Checked = oOptions.UseEagleSONumber(chkUseEagleSO.Name)
                chkEagleDisableOnImport.Checked = oOptions.GoldenEagleDisableOnImport(chkEagleDisableOnImport.Name)

                chkSwapGoldenEagleIDs.Checked = oOptions.SwapGoldenEagleIDs(chkSwapGoldenEagleIDs.Name)

                ' The force-balance value goes into a numeric Value, while the two reads after it
                ' fill a checkbox and a text box. The getter must therefore return something the
                ' numeric control accepts, or the load stops here.
                nmWITSForceBalance.Value = oOptions.WITSForceBalance(nmWITSForceBalance.Name)
                chkWITSExpandedBalance.Checked = oOptions.WITSExpandedBalance(chkWITSExpandedBalance.Name)
                txtWITSImportCode.Text = oOptions.WITSImportCode(txtWITSImportCode.Name)
                ' The import folder comes from the general ImportFolder getter rather than a
                ' getter named for one interface.
                txtImportFolder.Text = oOptions.ImportFolder(txtImportFolder.Name)
                ' Visibility was decided near the top of the Try from a separate read of this
                ' option. This line sets only the check state.
                chkProcessLANDAVELInService.Checked = oOptions.ProcessInterfacesInServiceOnly(chkProcessLANDAVELInService.Name)
                chkWellaTecCloseAccounts.Checked = oOptions.WellaTecCloseAccounts(chkWellaTecCloseAccounts.Name)
                chkWellaTecUsePins.Checked = oOptions.WellaTecUsePins(chkWellaTecUsePins.Name)

                txtOdysseyEndpoint.Text = oOptions.OdysseyInterfaceEndpoint(txtOdysseyEndpoint.Name)
                txtOdysseySiteCode.Text = oOptions.OdysseyInterfaceSiteCode(txtOdysseySiteCode.Name)

                chkSunGardOssiUpdateChangesOnly.Checked = oOptions.SunGardOSSIVerifyChangesBeforeUpdate(chkSunGardOssiUpdateChangesOnly.Name)
                chkSunGardOSSIUseSSN.Checked = oOptions.SunGardOSSIUseSSNForID(chkSunGardOSSIUseSSN.Name)
                chkSunGardOSSIUseLocalID.Checked = oOptions.SunGardOSSIUseLocalID(chkSunGardOSSIUseLocalID.Name)
                chkSunGardOSSITrimLeadingZeros.Checked = oOptions.SunGardOSSITrimLeadingZeros(chkSunGardOSSITrimLeadingZeros.Name)
                chkSunGardOSSIUseBookingID.Checked = oOptions.SungardOSSIUseBookingID(chkSunGardOSSIUseBookingID.Name)
                chkOSSINoImportLocation.Checked = oOptions.OSSINoImportForLocation(chkOSSINoImportLocation.Name)

                ' This text box is paired with the OSSIJuvenileLocation option, while the checkbox
                ' above it uses OSSINoImportForLocation.
                txtOSSINoImportLocation.Text = oOptions.OSSIJuvenileLocation(txtOSSINoImportLocation.Name)

                ' The checkbox for auto-generating PINs is filled from the PIN import getter, so
                ' the control's name and the stored option's name describe the setting in
                ' different words.
                chkSunGardOSSIAutoGeneratePINs.Checked = oOptions.SunGardOSSIPINImportEnabled(chkSunGardOSSIAutoGeneratePINs.Name)
                chkPoliceCentral2NoBalanceRelease.Checked = oOptions.PoliceCentral2NoBalanceRelease(chkPoliceCentral2NoBalanceRelease.Name)
                chkNewPoliceCentral2Format.Checked = oOptions.PoliceCentral2NewFormat(chkNewPoliceCentral2Format.Name)

                chkSmartCopEnableBonding.Checked = oOptions.SmartCopBondingInterfaceEnabled(chkSmartCopEnableBonding.Name)

                chkLegacyStripLeadingZeroes.Checked = oOptions.LegacyLANDAVELStripLeadingZeroes(chkLegacyStripLeadingZeroes.Name)

                chkTiburonEnableBirthyearPINs.Checked = oOptions.TiburonEnableBirthyearPINs(chkTiburonEnableBirthyearPINs.Name)

                chkBluHorseBondingEnabled.Checked = oOptions.BluHorseBondingInterfaceEnabled(chkBluHorseBondingEnabled.Name)
                txtBluHorseBondingFolder.Text = oOptions.BluHorseBondingImportFolder(txtBluHorseBondingFolder.Name)
                ' The processing fee is a numeric Value read that sits next to the folder path and
                ' the enable flag. Each of the three comes from its own getter, so none depends on
                ' the others here.
                nmBluHorseProcessingFee.Value = oOptions.BluHorseProcessingFeeAmount(nmBluHorseProcessingFee.Name)

                ' The five filter boxes and the error email box are filled one after another, each
                ' from its own getter, with nothing between them that checks or combines the
                ' values.
                txtQuanerenHaircut.Text = oOptions.QuanerenHaircutFilter(txtQuanerenHaircut.Name)
                txtQuanerenCable.Text = oOptions.QuanerenCableFilter(txtQuanerenCable.Name)
                txtQuanerenGenMerch.Text = oOptions.QuanerenGenMerchFilter(txtQuanerenGenMerch.Name)
                txtQuanerenTV.Text = oOptions.QuanerenTVFilter(txtQuanerenTV.Name)
                txtQuanerenTicket.Text = oOptions.QuanerenTicketFilter(txtQuanerenTicket.Name)
                txtErrorEmail.Text = oOptions.QuanerenErrorEmail(txtErrorEmail.Name)

                chkILEADSEnableBondingInterface.Checked = oOptions.ILEADSBondingInterfaceEnabled(chkILEADSEnableBondingInterface.Name)

                '########################################################################
                'XJail
                chkXJailImportPIN.Checked = oOptions.XJailImportPIN(chkXJailImportPIN.Name)
                txtXJailAgencyList.Text = oOptions.XJailAgencyCodeList(txtXJailAgencyList.Name)
                txtXJailConfineCodeList.Text = oOptions.XJailConfineCodeList(txtXJailConfineCodeList.Name)
                ' The hygiene kit amount is a numeric Value set between checkbox reads. An
                ' exception from it would leave the remaining checkboxes in this group unfilled.
                nmXJailHygieneFee.Value = oOptions.XJailHygieneKitAmount(nmXJailHygieneFee.Name)
                chkXJailDelayedReopen.Checked = oOptions.XJailDelayedReopen(chkXJailDelayedReopen.Name)
                chkXJailAgencyInList.Checked = oOptions.XJailAgencyCodeInList(chkXJailAgencyInList.Name)
                chkXJailConfineCodeInList.Checked = oOptions.XJailConfineCodeInList(chkXJailConfineCodeInList.Name)
                ' Two different getters feed the bill-on-booking checkboxes:
                ' XJailAutoBillOnBookinDate here and AutoBillOnBookin two lines down, so the two
                ' checkboxes can show different states.
                chkXJailBookinDateBilling.Checked = oOptions.XJailAutoBillOnBookinDate(chkXJailBookinDateBilling.Name)
                ' The billing code restriction checkbox reads EnableXJailBillingCodeRestriction,
                ' whose word order differs from the control's name.
                chkEnableBillingCodes.Checked = oOptions.EnableXJailBillingCodeRestriction(chkEnableBillingCodes.Name)
                chkAutoBillOnBookin.Checked = oOptions.AutoBillOnBookin(chkAutoBillOnBookin.Name)

                chkSouthernSoftwarePinImport.Checked = oOptions.SouthernSoftwareAppendPinEnabled(chkSouthernSoftwarePinImport.Name)

                ' The checkbox named for disregarding the balance on closing is filled from the
                ' getter for closing accounts with a balance. That getter's name is used with the
                ' spelling it is declared with.
                chkSSDisregardBalanceClosing.Checked = oOptions.SouthernSofwareCloseAccountsWithBalance(chkSSDisregardBalanceClosing.Name)
                chkSouthernSoftwareUseInmateNumber.Checked = oOptions.SouthernSoftwareUseInmateNumber(chkSouthernSoftwareUseInmateNumber.Name)

                ' This checkbox takes its value from the getter for admit kits on minors, while
                ' the control's name speaks of allowing admits.
                chkEISAllowAdmitsOnMinors.Checked = oOptions.EISAdmitKitsOnMinors(chkEISAllowAdmitsOnMinors.Name)

                txtHDIEndpoint.Text = oOptions.HDIWSEndpoint(txtHDIEndpoint.Name)

                chkICONUseLocalID.Checked = oOptions.ICONUseLocalID(chkICONUseLocalID.Name)
                chkICONUseInmateNumber.Checked = oOptions.ICONUseInmateNumber(chkICONUseInmateNumber.Name)

                txtPTSFacilityIdentifier.Text = oOptions.PTSFacilityIdentifier(txtPTSFacilityIdentifier.Name)

                'JailTracker
                nmJailTrackerFeeAmount.Value = GlobalSettings.UserOptions.JailTrackerFeeAmount(nmJailTrackerFeeAmount.Name)
                ' This group reads through GlobalSettings.UserOptions instead of oOptions, and so
                ' do the endpoint and pass key reads that follow it.
                txtJailTrackerFeeComment.Text = GlobalSettings.UserOptions.JailTrackerFeeComment(txtJailTrackerFeeComment.Name)
                chkJailTrackerAutoGeneratePIN.Checked = GlobalSettings.UserOptions.JailTrackerAutogeneratePINs(chkJailTrackerAutoGeneratePIN.Name)
                txtJailTrackerLocationCode.Text = GlobalSettings.UserOptions.JailTrackerLocationCode(txtJailTrackerLocationCode.Name)
                txtJailTrackerBondImportFolder.Text = GlobalSettings.UserOptions.JailTrackerBondImportFolder(txtJailTrackerBondImportFolder.Name)
                chkJailTrackerUsePhoneOrderID.Checked = GlobalSettings.UserOptions.JailTrackerUsePhoneOrderID(chkJailTrackerUsePhoneOrderID.Name)
                ' The V2 checkboxes and location code have their own getters, so the first and
                ' second versions are stored and shown independently of each other.
                chkJailTrackerV2AutoGeneratePIN.Checked = GlobalSettings.UserOptions.JailTrackerV2AutogeneratePINs(chkJailTrackerV2AutoGeneratePIN.Name)
                txtJailTrackerV2LocationCode.Text = GlobalSettings.UserOptions.JailTrackerV2LocationCode(txtJailTrackerV2LocationCode.Name)
                chkJailTrackerV2UsePhoneOrderID.Checked = GlobalSettings.UserOptions.JailTrackerV2UsePhoneOrderID(chkJailTrackerV2UsePhoneOrderID.Name)

                txtEForceEndPoint.Text = GlobalSettings.UserOptions.eForceWebInterfaceEndPoint(txtEForceEndPoint.Name)
                txtEForcePassKey.Text = GlobalSettings.UserOptions.eForceWebInterfacePassKey(txtEForcePassKey.Name)

                'DSI
                txtDSIServerName.Text = oOptions.DSIServerName(txtDSIServerName.Name)
                txtDSIUserName.Text = oOptions.DSIUserName(txtDSIUserName.Name)
                txtDSIPassword.Text = oOptions.DSIPassword(txtDSIPassword.Name)
                chkDSIImportBalances.Checked = oOptions.DSIImportBalances(chkDSIImportBalances.Name)
                chkDSIImportInactiveResidents.Checked = oOptions.DSIImportInactiveResidents(chkDSIImportInactiveResidents.Name)
                chkDSIImportStation.Checked = oOptions.DSIImportStation(chkDSIImportStation.Name)
                chkDSIUseRBExclude.Checked = oOptions.DSIUseRBExcludeField(chkDSIUseRBExclude.Name)
                ' The exclude level is read right after the checkbox that turns the exclude field
                ' on. Nothing in this method disables the level control when that checkbox is off.
                nmDSIRBExcludeLevel.Value = oOptions.DSIRBExcludeLevel(nmDSIRBExcludeLevel.Name)
                chkDSINoHousingRelease.Checked = oOptions.DSIReleaseOnNoHousing(chkDSINoHousingRelease.Name)
                chkDSIRemoveDashes.Checked = oOptions.DSIRemoveDashes(chkDSIRemoveDashes.Name)
                txtDSIEvolutionUsername.Text = oOptions.DSIEvolutionInterfaceUser(txtDSIEvolutionUsername.Name)
                txtDSIEvolutionDatabase.Text = oOptions.DSIEvolutionInterfaceDatabase(txtDSIEvolutionDatabase.Name)
                txtDSIEvolutionPassword.Text = oOptions.DSIEvolutionInterfacePassword(txtDSIEvolutionPassword.Name)
                txtDSIEvolutionServerName.Text = oOptions.DSIEvolutionInterfaceServer(txtDSIEvolutionServerName.Name)
                chkDSIEvolutionUseBookingID.Checked = oOptions.DSIEvolutionUseBookingIDPrimary(chkDSIEvolutionUseBookingID.Name)
                chkDSIOMSUseExcludeExternal.Checked = oOptions.DSIOMSUseRBExcludeField(chkDSIOMSUseExcludeExternal.Name)
                chkDSIOMSIgnoreTempRelease.Checked = oOptions.DSIOMSIgnoreTempReleases(chkDSIOMSIgnoreTempRelease.Name)

                txtOSSIDirectUsername.Text = oOptions.OSSIDirectInterfaceUser(txtOSSIDirectUsername.Name)
                txtOSSIDirectDatabase.Text = oOptions.OSSIDirectInterfaceDatabase(txtOSSIDirectDatabase.Name)
                txtOSSIDirectPassword.Text = oOptions.OSSIDirectInterfacePassword(txtOSSIDirectPassword.Name)
                txtOSSIDirectServer.Text = oOptions.OSSIDirectInterfaceServer(txtOSSIDirectServer.Name)
                chkOSSIDirectBondingEnabled.Checked = oOptions.OSSIDirectBondingEnabled(chkOSSIDirectBondingEnabled.Name)

                txtBratevioDirectFacilityCode.Text = oOptions.BratevioDirectInterfaceFacilityCode(txtBratevioDirectFacilityCode.Name)
                txtBratevioDirectPassword.Text = oOptions.BratevioDirectInterfacePassword(txtBratevioDirectPassword.Name)
                txtBratevioDirectServer.Text = oOptions.BratevioDirectInterfaceServer(txtBratevioDirectServer.Name)
                txtBratevioDirectUser.Text = oOptions.BratevioDirectInterfaceUser(txtBratevioDirectUser.Name)

                txtSpillmanWSEndpoint.Text = oOptions.SpillmanWSEndpoint(txtSpillmanWSEndpoint.Name)
                txtSpillmanWSUserName.Text = oOptions.SpillmanWSUsername(txtSpillmanWSUserName.Name)
                txtSpillmanWSPassword.Text = oOptions.SpillmanWSPassword(txtSpillmanWSPassword.Name)
                txtSpillmanWSLocationDelimiter.Text = oOptions.SpillmanWSLocationDelimiter(txtSpillmanWSLocationDelimiter.Name)
                chkSpillmanWSEnableAutoCloses.Checked = oOptions.SpillmanWSAutomaticCloseEnabled(chkSpillmanWSEnableAutoCloses.Name)

                txtSpillmanWS46Endpoint.Text = oOptions.SpillmanWS46Endpoint(txtSpillmanWS46Endpoint.Name)
                txtSpillmanWS46LocationDelimiter.Text = oOptions.SpillmanWS46LocationDelimiter(txtSpillmanWS46LocationDelimiter.Name)
                txtSpillmanWS46Password.Text = oOptions.SpillmanWS46Password(txtSpillmanWS46Password.Name)
                txtSpillmanWS46Username.Text = oOptions.SpillmanWS46Username(txtSpillmanWS46Username.Name)
                ' Although its prefix suggests a text box, this control is set through Checked
                ' with the Boolean automatic-close option, like the auto-close checkboxes in the
                ' neighbouring groups.
                ttxtSpillmanWS46EnableAutoCloses.Checked = oOptions.SpillmanWS46AutomaticCloseEnabled(ttxtSpillmanWS46EnableAutoCloses.Name)
                ' The update offset, in minutes by its getter's name, goes into a numeric Value.
                ' It is the only numeric setting in this group.
                nmSpillmanWS46UpdateOffsetInMinutes.Value = oOptions.SpillmanWS46UpdateOffsetInMinutes(nmSpillmanWS46UpdateOffsetInMinutes.Name)
                chkSpillmanWS46UseBookingID.Checked = oOptions.SpillmanWS46UseBookingID(chkSpillmanWS46UseBookingID.Name)

                ' This group has its own getter for every field, so none of its settings is taken
                ' from the two similar groups above.
                txtSpillmanWS62PlusEndpoint.Text = oOptions.SpillmanWS62PlusEndpoint(txtSpillmanWS62PlusEndpoint.Name)
                txtSpillmanWS62PlusUserName.Text = oOptions.SpillmanWS62PlusUsername(txtSpillmanWS62PlusUserName.Name)
                txtSpillmanWS62PlusPassword.Text = oOptions.SpillmanWS62PlusPassword(txtSpillmanWS62PlusPassword.Name)
                txtSpillmanWS62PlusLocationDelimiter.Text = oOptions.SpillmanWS62PlusLocationDelimiter(txtSpillmanWS62PlusLocationDelimiter.Name)
                chkSpillmanWS62PlusEnableAutoCloses.Checked = oOptions.SpillmanWS62PlusAutomaticCloseEnabled(chkSpillmanWS62PlusEnableAutoCloses.Name)
                chkSpillmanWS62PlusCreatePhoneOrderID.Checked = oOptions.SpillmanWS62PlusCreatePhoneOrderID(chkSpillmanWS62PlusCreatePhoneOrderID.Name)
                chkSpillmanWS62PlusUseCurrentBooking.Checked = oOptions.SpillmanWS62PlusUseCurrentBooking(chkSpillmanWS62PlusUseCurrentBooking.Name)

                txtZuercherWSEndpoint.Text = oOptions.ZuercherWSEndpoint(txtZuercherWSEndpoint.Name)
                txtZuercherWSUser.Text = oOptions.ZuercherWSUser(txtZuercherWSUser.Name)
                txtZuercherWSPass.Text = oOptions.ZuercherWSPassword(txtZuercherWSPass.Name)

                txtVisionairRMSUser.Text = oOptions.VisionairRMSUserName(txtVisionairRMSUser.Name)
                txtVisionAirRMSServerName.Text = oOptions.VisionairRMSServerName(txtVisionAirRMSServerName.Name)
                txtVisionAirRMSDatabase.Text = oOptions.VisionairRMSDatabaseName(txtVisionAirRMSDatabase.Name)
                txtVisionairRMSPassword.Text = oOptions.VisionairRMSPassword(txtVisionairRMSPassword.Name)
                chkVisionairRMSStripAAndJCAFromID.Checked = oOptions.VisionAirRMSStripAandJCAFromID(chkVisionairRMSStripAAndJCAFromID.Name)

                txtNewWorldMSDBondingPath.Text = oOptions.NewWorldMSDBondingImportFolder(txtNewWorldMSDBondingPath.Name)
                chkNewWorldMSDEnableBonding.Checked = oOptions.NewWorldMSDBondingInterfaceEnabled(chkNewWorldMSDEnableBonding.Name)
                ' The two fee amounts are separate numeric Value reads. If the first one throws,
                ' the second one and everything after it stay unfilled.
                nmNewWorldMSDIDCardFee.Value = oOptions.NewWorldMSDIDCardFeeAmount(nmNewWorldMSDIDCardFee.Name)
                nmNewWorldMSDUrinalysisFee.Value = oOptions.NewWorldMSDUrinalysisFeeAmount(nmNewWorldMSDUrinalysisFee.Name)

                chkSouthernSoftwareSyncUseLocalID.Checked = oOptions.SouthernSoftwareSyncUseLocalID(chkSouthernSoftwareSyncUseLocalID.Name)

                txtSelvinixInterfaceServer.Text = oOptions.SelvinixInterfaceServer(txtSelvinixInterfaceServer.Name)
                txtSelvinixInterfacePassword.Text = oOptions.SelvinixInterfacePassword(txtSelvinixInterfacePassword.Name)
                txtSelvinixInterfaceUser.Text = oOptions.SelvinixInterfaceUser(txtSelvinixInterfaceUser.Name)
                chkSelvinixBondingInterface.Checked = oOptions.SelvinixBondingInterfaceEnabled(chkSelvinixBondingInterface.Name)

                txtJailManagement2kFacilityID.Text = oOptions.JailManagement2kFacilityID(txtJailManagement2kFacilityID.Name)

                ' These two controls carry a text prefix but are filled through Value, so the fee
                ' getters feed a value property rather than Text.
                txtGardeNixBookingFeeAmount.Value = oOptions.GardeNixBookingFeeAmount(txtGardeNixBookingFeeAmount.Name)
                txtGardeNixPerDiemFeeAmount.Value = oOptions.GardeNixPerDiemFeeAmount(txtGardeNixPerDiemFeeAmount.Name)

                ' The endpoint and photo address switch back to GlobalSettings.UserOptions for two
                ' lines, and the reads after them return to oOptions.
                txtWeltarexInterfaceEndpoint.Text = GlobalSettings.UserOptions.WeltarexInterfaceEndpoint(txtWeltarexInterfaceEndpoint.Name)
                ' The photo endpoint box is filled from the getter for the photo address, so the
                ' control and the getter name the setting differently.
                txtPhotoEndpoint.Text = GlobalSettings.UserOptions.WeltarexPhotoAddress(txtPhotoEndpoint.Name)


                chkRALSAVIAImportPhonePIN.Checked = oOptions.RALSAVIAInterfacePINImportEnabled(chkRALSAVIAImportPhonePIN.Name)


                chkWiseDisableBalanceCheck.Checked = oOptions.DisableWiseInterfaceBalance(chkWiseDisableBalanceCheck.Name)

                chkWingsEnableCloses.Checked = oOptions.WingsCloseAccountsEnabled(chkWingsEnableCloses.Name)

                chkSolnotraLANDAVELAutoClose.Checked = oOptions.SolnotraLANDAVELCloseAccountsEnabled(chkSolnotraLANDAVELAutoClose.Name)
                chkSolnotraLANDAVELCloseZeroBalance.Checked = oOptions.SolnotraLANDAVELCloseZeroBalance(chkSolnotraLANDAVELCloseZeroBalance.Name)


                '########################################################################
                'Charge Interfaces
                chkDRABEVOBulkOMSJMSAutoClose.Checked = oOptions.DRABEVOBulkOMSJMSAutomaticCloseEnabled(chkDRABEVOBulkOMSJMSAutoClose.Name)
                chkDRABEVOBulkOMSJMSCloseZeroBalance.Checked = oOptions.DRABEVOBulkOMSJMSCloseWithZeroBalance(chkDRABEVOBulkOMSJMSCloseZeroBalance.Name)
                chkDRABEVOBulkOMSJMSUsePhoneOrderID.Checked = oOptions.DRABEVOBulkOMSJMSUsePhoneOrderID(chkDRABEVOBulkOMSJMSUsePhoneOrderID.Name)

                ' These fields belong to the UcChargeInterfaces1 user control, but this form fills
                ' them itself. Each getter receives the child control's own Name, which does not
                ' include the user control's name. The bonding user control further down works the
                ' other way and loads its own settings.
                UcChargeInterfaces1.txtChargeImportFolder.Text = oOptions.ChargeImportFolder(UcChargeInterfaces1.txtChargeImportFolder.Name)
                UcChargeInterfaces1.txtChargeExportFolder.Text = oOptions.ChargeExportFolder(UcChargeInterfaces1.txtChargeExportFolder.Name)
                UcChargeInterfaces1.txtSelvinixPhoneInterfacePassword.Text = oOptions.SelvinixPhoneInterfacePassword(UcChargeInterfaces1.txtSelvinixPhoneInterfacePassword.Name)
                UcChargeInterfaces1.txtSelvinixPhoneInterfaceServer.Text = oOptions.SelvinixPhoneInterfaceServer(UcChargeInterfaces1.txtSelvinixPhoneInterfaceServer.Name)
                UcChargeInterfaces1.txtSelvinixPhoneInterfaceUser.Text = oOptions.SelvinixPhoneInterfaceUser(UcChargeInterfaces1.txtSelvinixPhoneInterfaceUser.Name)

                ' These two checkboxes are filled from the SyvaRa charge import options.
                UcChargeInterfaces1.chkGalnoVikResidentImport.Checked = oOptions.SyvaRaChargesResidentImportEnabled(UcChargeInterfaces1.chkGalnoVikResidentImport.Name)
                UcChargeInterfaces1.chkGalnoVikBondImport.Checked = oOptions.SyvaRaChargesBondImportEnabled(UcChargeInterfaces1.chkGalnoVikBondImport.Name)

                ' A minimum count setting is written into a text box here, so whatever the getter
                ' returns is shown as text.
                UcChargeInterfaces1.txtNorrofenBondMinSyncCount.Text = oOptions.NorrofenBondMinimumInmateFullSync(UcChargeInterfaces1.txtNorrofenBondMinSyncCount.Name)
                UcChargeInterfaces1.chkNorrofenSaveWarrantNumberOnBonds.Checked = oOptions.NorrofenSaveWarrantNumberOnBonds(UcChargeInterfaces1.chkNorrofenSaveWarrantNumberOnBonds.Name)

                ' Closing accounts and closing accounts with funds are two independent checkboxes.
                ' Nothing here disables the second when the first is unchecked.
                chkEnableClosing.Checked = oOptions.LANDAVELEnableClosingAccounts(chkEnableClosing.Name)
                chkEnableClosingWithBalance.Checked = oOptions.LANDAVELEnableClosingAccountsWithFunds(chkEnableClosingWithBalance.Name)

                '########################################################################
                'Tac10
                txtTac10Database.Text = oOptions.Tac10Database(txtTac10Database.Name)
                txtTac10DBPassword.Text = oOptions.Tac10DBPassword(txtTac10DBPassword.Name)
                txtTac10DBUsername.Text = oOptions.Tac10DBUser(txtTac10DBUsername.Name)
                txtTac10Instance.Text = oOptions.Tac10Instance(txtTac10Instance.Name)
                txtTac10ServerName.Text = oOptions.Tac10Server(txtTac10ServerName.Name)

                '########################################################################
                'WV
                chkWVCommissaryInterface.Checked = oOptions.WVCommissaryInterfaceEnabled(chkWVCommissaryInterface.Name)
                ' Both labels copy the Checked value set just above, so they must stay after that
                ' assignment. They are set once here, for the loaded value only.
                lblWVResidentBalanceImport.Visible = chkWVCommissaryInterface.Checked
                lblWVDeposits.Visible = chkWVCommissaryInterface.Checked
                ' The import box is filled from the order import folder getter and the export box
                ' from the resident export folder getter, so the controls' names and the getters'
                ' names differ.
                txtWVCommissaryImportFolder.Text = oOptions.WVOrderImportFolder(txtWVCommissaryImportFolder.Name)
                txtWVCommissaryExportFolder.Text = oOptions.WVResidentExportFolder(txtWVCommissaryExportFolder.Name)
                txtWVCalrevelImportFolder.Text = oOptions.WVCalrevelImportFolder(txtWVCalrevelImportFolder.Name)

                '#######################################################################
                'Cash Bond Interface
                txtCashBondImportFolder.Text = oOptions.CashBondImportFolder(txtCashBondImportFolder.Name)
                chkCashBondImportEnabled.Checked = oOptions.CashBondInterfaceEnabled(chkCashBondImportEnabled.Name)

                '########################################################################
                'Generic Billing Interface
                chkExternalBillingInterfaceEnabled.Checked = oOptions.GenericBillingInterfaceEnabled(chkExternalBillingInterfaceEnabled.Name)
                ' The export folder is read before the import folder. Each has its own getter, and
                ' neither read depends on the enable flag above it.
                txtExternalBillingInterfaceExportFolder.Text = oOptions.GenericBillingExportFolder(txtExternalBillingInterfaceExportFolder.Name)
                txtExternalBillingInterfaceImportFolder.Text = oOptions.GenericBillingImportFolder(txtExternalBillingInterfaceImportFolder.Name)

                '########################################################################
                'WU
                chkResidentDepositImport.Checked = oOptions.ResidentDepositImport(chkResidentDepositImport.Name)
                txtDepositImportFolder.Text = oOptions.ResidentDepositImportFolder(txtDepositImportFolder.Name)
                chkWesternUnionResidentExport.Checked = oOptions.WesternUnionResidentExportEnabled(chkWesternUnionResidentExport.Name)
                txtWesternUnionResidentExportPath.Text = oOptions.WesternUnionResidentExportPath(txtWesternUnionResidentExportPath.Name)
                chkUseBillingMethod.Checked = oOptions.WesternUnionNewBillingMethod(chkUseBillingMethod.Name)
                ' This checkbox is filled from the Western Union ACH batch import option.
                chkMoneyGramACHImport.Checked = oOptions.WesternUnionAchBatchImportEnabled(chkMoneyGramACHImport.Name)

                'MoneyGram
                chkMoneyGramDepositV2.Checked = oOptions.MoneyGramDepositV2Enabled(chkMoneyGramDepositV2.Name)
                txtMoneyGramDepositV2Path.Text = oOptions.MoneyGramDepositV2Path(txtMoneyGramDepositV2Path.Name)
                chkMoneyGramV2AllowClosedAccounts.Checked = oOptions.MoneyGramV2AllowClosedAccounts(chkMoneyGramV2AllowClosedAccounts.Name)
                ' The fee amount is set through Value on a control with a uc prefix, using the
                ' amount the getter returns for that control's Name.
                ucMoneyGramV2FeeAmount.Value = oOptions.MoneyGramV2FeeAmount(ucMoneyGramV2FeeAmount.Name)
                chkMoneyGramV2ResidentExport.Checked = oOptions.MoneyGramV2ResidentExport(chkMoneyGramV2ResidentExport.Name)
                ' The password box in this group is filled from a zip password getter, and only
                ' that getter's name ties it to the zip setting.
                txtMoneyGramV2Password.Text = oOptions.MoneyGramV2ZipPassword(txtMoneyGramV2Password.Name)

                '########################################################################
                'ICS
                chkICSKioskInterface.Checked = oOptions.ICSKioskInterfaceEnabled(chkICSKioskInterface.Name)
                txtICSKioskInterface.Text = oOptions.ICSKioskInterfacePath(txtICSKioskInterface.Name)
                txtICSAgencyID.Text = oOptions.ICSAgencyID(txtICSAgencyID.Name)

                '########################################################################
                'Prevatek
                chkPrevatekDepositInterface.Checked = oOptions.PrevatekDepositInterfaceEnabled(chkPrevatekDepositInterface.Name)
                txtPrevatekDepositFolder.Text = oOptions.PrevatekDepositFolder(txtPrevatekDepositFolder.Name)

                '########################################################################
                'Generic
                chkGenericDepositInterfaceEnabled.Checked = oOptions.GenericDepositInterfaceEnabled(chkGenericDepositInterfaceEnabled.Name)
                txtGenericDepositInterface.Text = oOptions.GenericDepositFolder(txtGenericDepositInterface.Name)

                ' The reconcile import path is read with the getter named as declared,
                ' ReconciliationIMportPath.
                txtReconcileImportPath.Text = oOptions.ReconciliationIMportPath(txtReconcileImportPath.Name)

                '########################################################################
                'WUDI
                txtWesternUnionDepositFolder.Text = oOptions.WesternUnionResidentIOPath(txtWesternUnionDepositFolder.Name)
                chkWesternUnionDepositEnabled.Checked = oOptions.WesternUnionResidentIOEnabled(chkWesternUnionDepositEnabled.Name)
                chkWesternUnionDepositHourlyUpdates.Checked = oOptions.WesternUnionResidentIOHourlyUpdatesEnabled(chkWesternUnionDepositHourlyUpdates.Name)
                ' The full-sync time is assigned straight to Text, with no format applied. The
                ' order export time further down is formatted first, so the two time controls can
                ' show times in different forms.
                tmWesternUnionDepositFullSync.Text = oOptions.WesternUnionResidentIOFullSyncTime(tmWesternUnionDepositFullSync.Name)
                nmWesternUnionDepositFeeAmount.Value = oOptions.WesternUnionResidentIOFeeAmount(nmWesternUnionDepositFeeAmount.Name)
                chkWUDIAllowDepositsToClosedAccounts.Checked = oOptions.WesternUnionResidentIOAllowDepositToClosedAccounts(chkWUDIAllowDepositsToClosedAccounts.Name)
                ' The web fee is read from its own getter, separate from the deposit fee two lines
                ' up, so the two fees are stored and shown apart.
                nmWesternUnionWebFee.Value = oOptions.WesternUnionWebFeeAmount(nmWesternUnionWebFee.Name)

                '########################################################################
                'Paypal
                txtGenericInterfaceBillingFolder.Text = oOptions.GenericInterfaceBillingPath(txtGenericInterfaceBillingFolder.Name)
                ' The comment box carries the spelling txtGenericInterfaceBillingCommnet. The last
                ' two reads in this group switch from oOptions to GlobalSettings.UserOptions.
                txtGenericInterfaceBillingCommnet.Text = oOptions.GenericInterfaceBillingComment(txtGenericInterfaceBillingCommnet.Name)
                chkGenericInterfaceBilling.Checked = oOptions.GenericInterfaceBillingEnabled(chkGenericInterfaceBilling.Name)
                ' The billing amount is filled through Value on a control with a uc prefix, after
                ' the enable flag has already been set.
                ucGenericInterfaceBilling.Value = oOptions.GenericInterfaceBillingAmount(ucGenericInterfaceBilling.Name)
                chkGenericInterfaceBillingBillClosed.Checked = GlobalSettings.UserOptions.GenericInterfaceBillingBillClosed(chkGenericInterfaceBillingBillClosed.Name)
                txtGenericInterfaceBillingEmailErrors.Text = GlobalSettings.UserOptions.GenericInterfaceBillingEmailErrors(txtGenericInterfaceBillingEmailErrors.Name)
                '#########################################################################
                'Metavante
                chkMoneyGramDepositIOEnabled.Checked = oOptions.WesternUnionDepositInterfaceEnabled(chkMoneyGramDepositIOEnabled.Name)
                ' Both controls under this heading are filled from deposit-interface getters whose
                ' names differ from the controls' names. Each getter still receives the control's
                ' own Name.
                txtMoneyGramDepositIO.Text = oOptions.WesternUnionDepositFolder(txtMoneyGramDepositIO.Name)

                '#########################################################################
                'Telmate
                chkTelmateBalanceExportEnabled.Checked = oOptions.TelmateCSVBalanceExportEnabled(chkTelmateBalanceExportEnabled.Name)
                ' The balance and catalog exports have separate enable flags and separate folders.
                ' Both flags are read first and the folders after them.
                chkTelmateCatalogExportEnabled.Checked = oOptions.TelmateCSVProductsExportEnabled(chkTelmateCatalogExportEnabled.Name)
                txtTelmateBalanceExportPath.Text = oOptions.TelmateBalanceCSVEXportFolder(txtTelmateBalanceExportPath.Name)
                txtTelmateCatalogExportPath.Text = oOptions.TelmateCatalogCSVEXportFolder(txtTelmateCatalogExportPath.Name)
                txtTelmateCommissaryEndpoint.Text = oOptions.TelmateOrderInterfaceEndpoint(txtTelmateCommissaryEndpoint.Name)
                txtTelmateCommissaryExportFolder.Text = oOptions.TelmateOrderCopyFolder(txtTelmateCommissaryExportFolder.Name)
                txtTelmateCommissaryPassword.Text = oOptions.TelmateOrderInterfacePassword(txtTelmateCommissaryPassword.Name)
                txtTelmateCommissaryUsername.Text = oOptions.TelmateOrderInterfaceUserName(txtTelmateCommissaryUsername.Name)
                ' The order interface enable flag is read last in its group, after its endpoint,
                ' copy folder and credentials. Nothing here disables those fields when the flag is
                ' off.
                chkTelmateCommissaryInterfaceEnabled.Checked = oOptions.TelmateOrderInterfaceEnabled(chkTelmateCommissaryInterfaceEnabled.Name)

                txtTelmateKioskEndpoint.Text = oOptions.TelmateKioskInterfaceEndpoint(txtTelmateKioskEndpoint.Name)
                txtTelmateKioskPassword.Text = oOptions.TelmateKioskInterfacePassword(txtTelmateKioskPassword.Name)
                txtTelmateKioskUsername.Text = oOptions.TelmateKioskInterfaceUserName(txtTelmateKioskUsername.Name)
                chkTelmateKioskInterfaceEnabled.Checked = oOptions.TelmateKioskInterfaceEnabled(chkTelmateKioskInterfaceEnabled.Name)
                ' The kiosk frequency is the only numeric read in the kiosk group and closes it.
                nmTelmateKioskFreq.Value = oOptions.TelmateKioskInterfaceFreq(nmTelmateKioskFreq.Name)


                '#########################################################################
                'SMARTPOD
                txtSMARTPodKioskTransactionHistoryFolder.Text = oOptions.SMARTPodKioskTransactionHistoryFolder(txtSMARTPodKioskTransactionHistoryFolder.Name)
                txtSMARTPodKioskOrderFolder.Text = oOptions.SMARTPodKioskOrderFolder(txtSMARTPodKioskOrderFolder.Name)
                ' The printer IP and port go into text boxes, so the port is shown as text and no
                ' numeric check is made here.
                txtPrinterDirectIP.Text = oOptions.PrinterDirectIP(txtPrinterDirectIP.Name)
                txtPrinterDirectPort.Text = oOptions.PrinterDirectPort(txtPrinterDirectPort.Name)

                '#########################################################################
                'Resident XML
                chkResidentXMLExport.Checked = oOptions.ResidentXMLExportEnabled(chkResidentXMLExport.Name)
                txtResidentXMLExport.Text = oOptions.ResidentXMLExportFolder(txtResidentXMLExport.Name)
                chkResidentXMLUsePhoneOrderID.Checked = oOptions.ResidentXMLExportUsePhoneOrderID(chkResidentXMLUsePhoneOrderID.Name)
                ' This checkbox is filled from ResidentXMLCacheClosedAccounts.
                chkCacheRestrictionAccount.Checked = oOptions.ResidentXMLCacheClosedAccounts(chkCacheRestrictionAccount.Name)
                ChkPhoneTellBond.Checked = oOptions.PhoneTellBondEnabled(ChkPhoneTellBond.Name)
                chkIncludeNoMoneyReceipts.Checked = oOptions.NoMoneyReceiptsIncludedInExport(chkIncludeNoMoneyReceipts.Name)
                ' The juvenile facility checkbox is filled from the juvenile XML export getter.
                chkJuvenileFacility.Checked = oOptions.JuvenileXMLExport(chkJuvenileFacility.Name)
                '#########################################################################
                'Bond XML
                chkXMLBondExportEnabled.Checked = oOptions.XMLBondExportEnabled(chkXMLBondExportEnabled.Name)
                txtBondXMLExportFolder.Text = oOptions.XMLBondExportFolder(txtBondXMLExportFolder.Name)
                chkCanteenResidentExport.Checked = oOptions.CanteenResidentExportEnabled(chkCanteenResidentExport.Name)
                txtCanteenResidentExportFolder.Text = oOptions.CanteenResidentExportFolder(txtCanteenResidentExportFolder.Name)
                chkBasicRestrictionExport.Checked = oOptions.BasicRestrictionExportEnabled(chkBasicRestrictionExport.Name)
                chkBasicRestrictionExportLOFTS.Checked = oOptions.BasicRestrictionExportLOFTS(chkBasicRestrictionExportLOFTS.Name)

                chkBankingFee1Upload.Checked = oOptions.UploadBankingFee1(chkBankingFee1Upload.Name)
                ' The invoice commission sync checkbox reads UploadCommissionFees, so the
                ' checkbox's name and the getter's name differ.
                chkInvoiceCommissionSync.Checked = oOptions.UploadCommissionFees(chkInvoiceCommissionSync.Name)

                ' This forfeiture export flag is independent of chkEnableAccountForfeitureExport,
                ' which was set near the start of the reads.
                chkSelvinixAccountForfeitureExport.Checked = oOptions.EnableSelvinixAccountForfeitureExport(chkSelvinixAccountForfeitureExport.Name)

                chkReviewPOReceiptImports.Checked = oOptions.POReceiptImportReview(chkReviewPOReceiptImports.Name)
                '##################################################################################
                'File Transfer
                chkFileTransfer.Checked = oOptions.FileTransferEnabled(chkFileTransfer.Name)

                ' The web-service transfer flag is read through GlobalSettings.UserOptions and is
                ' not tied to chkFileTransfer. Only the warehouse fields below depend on that
                ' checkbox.
                chkWebServiceFileTransfer.Checked = GlobalSettings.UserOptions.WebserviceFileTransferEnabled(chkWebServiceFileTransfer.Name)

                chkDisableExpect100Continue.Checked = oOptions.FileTransferDisable100Continue(chkDisableExpect100Continue.Name)

                chkLOFTSUseFacilityCode.Checked = oOptions.LOFTSUseFacilityCode(chkLOFTSUseFacilityCode.Name)

                ' The proxy values are SiteOptions properties and take no control name.
                txtProxyServer.Text = GlobalSettings.SiteOptions.ProxyServer
                txtProxyPort.Text = GlobalSettings.SiteOptions.ProxyPort
                txtProxyUser.Text = GlobalSettings.SiteOptions.ProxyUser
                txtProxyPass.Text = GlobalSettings.SiteOptions.ProxyPassword
                txtProxyDomain.Text = GlobalSettings.SiteOptions.ProxyDomain

                ' This block only ever enables the two fields. When file transfer is off, they
                ' keep whatever state they already had. Their text is filled either way, so stored
                ' values still appear in disabled fields.
                If chkFileTransfer.Checked Then
                    txtWarehouseCode.Enabled = True
                    txtWarehousePassword.Enabled = True
                End If
                txtWarehouseCode.Text = oOptions.WarehouseCode(txtWarehouseCode.Name)
                txtWarehousePassword.Text = oOptions.WarehousePassword(txtWarehousePassword.Name)
                '#########################################################################
                'Inventory
                chkMDOCConvert.Checked = oOptions.InvEnableGTMDOCConvert(chkMDOCConvert.Name)
                chkProductPrice.Checked = oOptions.ProductPricingImport(chkProductPrice.Name)
                ' The deactivate-on-import checkbox reads the getter spelled
                ' DeactiveItemsOnProductImport.
                chkDeactivateProductsOnImport.Checked = oOptions.DeactiveItemsOnProductImport(chkDeactivateProductsOnImport.Name)
                chkOnsitePriceSync.Checked = oOptions.ProductImportOnsiteSync(chkOnsitePriceSync.Name)
                chkVendorProduct.Checked = oOptions.VendorProductImport(chkVendorProduct.Name)
                chkAllow4DigitSku.Checked = oOptions.AllowFourDigitSKUs(chkAllow4DigitSku.Name)

                'ACE
                txtACECashlessExport.Text = oOptions.ACEExportPath(txtACECashlessExport.Name)
                txtACECashlessImport.Text = oOptions.ACEImportFolder(txtACECashlessImport.Name)
                ' The enable flag is read after the export and import paths, and the paths are
                ' shown whether or not it is on.
                chkEnableACECashless.Checked = oOptions.EnableACECashlessInterface(chkEnableACECashless.Name)

                'ATG
                chkEnableATGInventoryImport.Checked = oOptions.EnableATGInventoryImport(chkEnableATGInventoryImport.Name)

                'PICKRIGHT
                chkEnablePickRightExport.Checked = oOptions.PickRightExportEnabled(chkEnablePickRightExport.Name)

                'DRABEVO Flat File
                chkDRABEVOPhoneTimeFlatFileEnabled.Checked = oOptions.DRABEVOFlatFilePurchaseExportEnabled(chkDRABEVOPhoneTimeFlatFileEnabled.Name)
                ' The item filter, export folder and header are text reads that follow the enable
                ' flag. Nothing here disables them when the flag is off.
                txtDRABEVOPhoneTimeFlatFileItemFilter.Text = oOptions.DRABEVOFlatFilePhoneTimeFilter(txtDRABEVOPhoneTimeFlatFileItemFilter.Name)
                txtDRABEVOFlatFileInterfaceExportFolder.Text = oOptions.DRABEVOExportFolder(txtDRABEVOFlatFileInterfaceExportFolder.Name)
                txtDRABEVOFlatFileHeader.Text = oOptions.DRABEVOFlatFileHeader(txtDRABEVOFlatFileHeader.Name)

                'CALREVEL MEDIA SALES
                chkCalrevelMediaSalesEnabled.Checked = oOptions.CalrevelMediaSalesPurchaseExportEnabled(chkCalrevelMediaSalesEnabled.Name)
                txtCalrevelMediaSalesExportFolder.Text = oOptions.CalrevelMediaSalesExportFolder(txtCalrevelMediaSalesExportFolder.Name)
                txtCalrevelMediaSalesItemFilter.Text = oOptions.CalrevelMediaSalesFilter(txtCalrevelMediaSalesItemFilter.Name)

                ' In this pair the import folder is read before its enable flag, the reverse of
                ' most groups. The order has no effect because neither read uses the other's
                ' value.
                txtCommissaryCashImportFolder.Text = oOptions.CommissaryCashImportfolder(txtCommissaryCashImportFolder.Name)
                chkCommissaryCashEnabled.Checked = oOptions.CommissaryCashEnabled(chkCommissaryCashEnabled.Name)

                'PO
                chkPOExport.Checked = oOptions.EnablePOExport(chkPOExport.Name)
                chkPOReceiptExport.Checked = oOptions.EnablePOReceiptExport(chkPOReceiptExport.Name)
                ' Like the warehouse fields, this combo is only ever enabled here and never
                ' disabled.
                If chkPOExport.Checked Then
                    cmbPOExportVendors.Enabled = True
                End If

                ' This depends on the vendor product import value read further up, so it must stay
                ' after that read. It only enables the combo and never disables it.
                If chkVendorProduct.Checked Then
                    cmbVendors.Enabled = True
                End If

                '##################################################################################
                'EMAIL
                txtEmailIPAddress.Text = GlobalSettings.UserOptions.LockdownMailServerAddress(txtEmailIPAddress.Name)
                ' The port, site code and thread count go into Value properties, while the server
                ' address above them goes into Text.
                txtEmailPort.Value = GlobalSettings.UserOptions.LockdownMailServerPort(txtEmailPort.Name)
                txtEmailCode.Value = GlobalSettings.UserOptions.EmailSiteCode(txtEmailCode.Name)
                nmThreads.Value = GlobalSettings.UserOptions.NumberOfEmailConnectorThreads(nmThreads.Name)
                chkEncryptEmailConnectorTrafficV2.Checked = GlobalSettings.UserOptions.EncryptEmailConnectorTrafficV2(chkEncryptEmailConnectorTrafficV2.Name)

                txtLockdownProxyEndpoint.Text = GlobalSettings.UserOptions.LockdownProxyServerAddress(txtLockdownProxyEndpoint.Name)
                ' This proxy port is a UserOptions value filled through Value. It is separate from
                ' txtProxyPort, which was filled as text from SiteOptions.
                txtLockdownProxyPort.Value = GlobalSettings.UserOptions.LockdownProxyServerPort(txtLockdownProxyPort.Name)
                chkLockdownServiceProxyUsesHttps.Checked = GlobalSettings.UserOptions.LockdownProxyServerUsesHttps(chkLockdownServiceProxyUsesHttps.Name)

                '##################################################################################
                'ATM Fee Report
                txtEmailFrom.Text = GlobalSettings.UserOptions.AtmFeeReportSendFrom(txtEmailFrom.Name)
                ' The sender and recipient addresses are shown as the getters return them, with no
                ' format check here.
                txtEmailTo.Text = GlobalSettings.UserOptions.AtmFeeReportSendTo(txtEmailTo.Name)


                chkEnableCalrevelDeposit.Checked = GlobalSettings.UserOptions.CalrevelDepositsEnabled(chkEnableCalrevelDeposit.Name)

                '#########################################################################
                'Web Deposits
                chkWebDepositsEnable.Checked = GlobalSettings.UserOptions.WebDepositsEnabled(chkWebDepositsEnable.Name)
                ' This checkbox passes its Name to the getter, while the later re-read of the same
                ' option, which decides whether the folder fields are locked, passes an empty
                ' string.
                chkWebDepositsUseService.Checked = GlobalSettings.UserOptions.WebserviceGCDepositImportingEnabled(chkWebDepositsUseService.Name)
                ' The folder getter is passed an empty string rather than the text box's Name.
                txtWebDepositFolder.Text = GlobalSettings.UserOptions.WebDepositImportFolder("")
                ' The file-age delay is read through oOptions in the middle of a run of
                ' GlobalSettings.UserOptions reads.
                nmWebDepositFileImportOlderThan.Value = oOptions.WebDepositsFileImportDelay(nmWebDepositFileImportOlderThan.Name)

                ' When service importing is on, the folder, its browse button and the file-age
                ' delay are locked. When it is off, nothing here enables them, so they keep their
                ' current state. This condition reads the option again instead of using the
                ' checkbox filled above.
                If GlobalSettings.UserOptions.WebserviceGCDepositImportingEnabled("") Then
                    txtWebDepositFolder.Enabled = False
                    nmWebDepositFileImportOlderThan.Enabled = False
                    cmdWebDepositFolder.Enabled = False
                End If

                chkADOCInterface.Checked = GlobalSettings.UserOptions.ADOCCommissaryInterfaceEnabled(chkADOCInterface.Name)

                chkWVCalrevelCommissary.Checked = GlobalSettings.UserOptions.WVCalrevelInterfaceEnabled(chkWVCalrevelCommissary.Name)

                chkWebDepositsServerConfirmation.Checked = GlobalSettings.UserOptions.WebDepositsTransSyncEnabled(chkWebDepositsServerConfirmation.Name)

                chkMoneyOrderDepositsEnabled.Checked = GlobalSettings.UserOptions.MoneyOrderDepositImportsEnabled(chkMoneyOrderDepositsEnabled.Name)
                txtMoneyOrderDepositsImportFolder.Text = GlobalSettings.UserOptions.MoneyOrderDepositImportFolder(txtMoneyOrderDepositsImportFolder.Name)

                chkCalbemexRosterExport.Checked = GlobalSettings.UserOptions.CalbemexRosterExportEnabled(chkCalbemexRosterExport.Name)
                txtCalbemexRosterExportFolder.Text = GlobalSettings.UserOptions.CalbemexRosterExportFolder(txtCalbemexRosterExportFolder.Name)
                chkCalbemexRosterExportAppendPhoneOrderID.Checked = GlobalSettings.UserOptions.CalbemexRosterExportAppendPhoneOrderID(chkCalbemexRosterExportAppendPhoneOrderID.Name)
                chkCalbemexRosterExportAppendLocations.Checked = GlobalSettings.UserOptions.CalbemexRosterExportAppendLocations(chkCalbemexRosterExportAppendLocations.Name)
                ' The option is stored as a string flag. Only a value exactly equal to "Y" checks
                ' the box, and any other value unchecks it.
                If oOptions.CalbemexRosterExportFirstCallFree(chkCalbemexRosterExportFirstCallFree.Name) = "Y" Then
                    chkCalbemexRosterExportFirstCallFree.Checked = True
                Else
                    chkCalbemexRosterExportFirstCallFree.Checked = False
                End If

                chkSMARTPodKioskIntegrationEnabled.Checked = oOptions.SMARTPodKioskIntegrationEnabled(chkSMARTPodKioskIntegrationEnabled.Name)
                ' The debt checkbox reads SmartPodKioskIncludeDebt, whose capitalisation differs
                ' from the SMARTPodKiosk getters around it.
                chkSmartKioskEnableDebt.Checked = oOptions.SmartPodKioskIncludeDebt(chkSmartKioskEnableDebt.Name)
                txtSMARTPodKioskCatalogFolder.Text = oOptions.SMARTPodKioskCatalogFolder(txtSMARTPodKioskCatalogFolder.Name)
                txtSMARTPodKioskResidentFolder.Text = oOptions.SMARTPodKioskResidentFolder(txtSMARTPodKioskResidentFolder.Name)

                '#########################################################################
                'DRABEVO
                chkDRABEVODepositInterfaceEnabled.Checked = GlobalSettings.UserOptions.DRABEVODepositImportEnabled(chkDRABEVODepositInterfaceEnabled.Name)
                txtDRABEVOFacilityCode.Text = GlobalSettings.UserOptions.DRABEVOFacilityCode(txtDRABEVOFacilityCode.Name)
                txtDRABEVODepositImportFolderLocation.Text = GlobalSettings.UserOptions.DRABEVODepositImportLocation(txtDRABEVODepositImportFolderLocation.Name)
                txtDRABEVOResidentExportFolderLocation.Text = GlobalSettings.UserOptions.DRABEVOResidentExportFolderLocation(txtDRABEVOResidentExportFolderLocation.Name)

                '#########################################################################
                'BRISANEX Canteen
                txtBRISANEXCanteenEndpoint.Text = oOptions.BRISANEXCanteenEndpoint(txtBRISANEXCanteenEndpoint.Name)
                txtBRISANEXCanteenPassword.Text = oOptions.BRISANEXCanteenPassword(txtBRISANEXCanteenPassword.Name)
                txtBRISANEXCanteenUsername.Text = oOptions.BRISANEXCanteenUserName(txtBRISANEXCanteenUsername.Name)
                ' In this group the enable flag is read after the endpoint and credentials.
                chkBRISANEXCanteenEnabled.Checked = oOptions.BRISANEXCanteenEnabled(chkBRISANEXCanteenEnabled.Name)

                chkDRABEVONoLocationsOnExport.Checked = GlobalSettings.UserOptions.DRABEVONoLocationsOnResidentExport(chkDRABEVONoLocationsOnExport.Name)
                ' The export frequency goes into a numeric Value, between two checkbox reads from
                ' the same group.
                nmDRABEVOExportFrequency.Value = GlobalSettings.UserOptions.DRABEVOResidentExportFrequency(nmDRABEVOExportFrequency.Name)
                chkDRABEVOSeparateEMPaymentsEnabled.Checked = GlobalSettings.UserOptions.DRABEVOSeparateEMPaymentsEnabled(chkDRABEVOSeparateEMPaymentsEnabled.Name)

                chkBellanexBillImportEnabled.Checked = oOptions.BellanexBillImportEnabled(chkBellanexBillImportEnabled.Name)
                txtBellanexBillImportFolder.Text = oOptions.BellanexBillImportFolder(txtBellanexBillImportFolder.Name)


                chkCorrecTekBillingImport.Checked = oOptions.CorrecTekBillingEnabled(chkCorrecTekBillingImport.Name)
                txtCorrecTekBillingFolder.Text = oOptions.CorrecTekBillingFolder(txtCorrecTekBillingFolder.Name)

                txtFenmenixBondImportFolder.Text = oOptions.FenmenixBondingImportFolder(txtFenmenixBondImportFolder.Name)
                ' Here too the folder is read before the enable flag, and each comes from its own
                ' getter.
                chkFenmenixBondImportEnabled.Checked = oOptions.FenmenixBondingInterfaceEnabled(chkFenmenixBondImportEnabled.Name)

                txtPeltaviaBondImportFolder.Text = oOptions.PeltaviaImportFolder(txtPeltaviaBondImportFolder.Name)
                chkPeltaviaBondImportEnabled.Checked = oOptions.PeltaviaBondingInterfaceEnabled(chkPeltaviaBondImportEnabled.Name)

                chkTelmateResidentExportEnabled.Checked = oOptions.TelmateResidentExportEnabled(chkTelmateResidentExportEnabled.Name)
                txtTelmateResidentExportPath.Text = oOptions.TelmateResidentExportFolderLocation(txtTelmateResidentExportPath.Name)

                ' This numeric-prefixed control is filled through Text rather than Value, unlike
                ' the other nm controls, so the getter's result is applied as text.
                nmTelmateCommissaryCheckFrequency.Text = oOptions.TelmateOrderCheckFrequency(nmTelmateCommissaryCheckFrequency.Name)
                chkTelmateBookingDepositsEnabled.Checked = oOptions.TelmateBookingDepositsEnabled(chkTelmateBookingDepositsEnabled.Name)
                chkTelmateBailEnabled.Checked = oOptions.TelmateBailTransactionsEnabled(chkTelmateBailEnabled.Name)

                txtZalnoriaBondImportFolder.Text = oOptions.ZalnoriaBondingImportFolder(txtZalnoriaBondImportFolder.Name)
                chkZalnoriaBondImportEnabled.Checked = oOptions.ZalnoriaBondingInterfaceEnabled(chkZalnoriaBondImportEnabled.Name)

                chkInventoryAdjustmentInterface.Checked = GlobalSettings.UserOptions.InventoryAdjustmentInterfaceEnabled(chkInventoryAdjustmentInterface.Name)
                ' The adjustment delimiter is read as text and shown as the getter returns it.
                ' Nothing here checks its length.
                txtInventoryAdjustmentInterfaceDelimiter.Text = GlobalSettings.UserOptions.InventoryAdjustmentInterfaceDelimiter(txtInventoryAdjustmentInterfaceDelimiter.Name)
                txtInventoryAdjustmentInterfaceFolder.Text = GlobalSettings.UserOptions.InventoryAdjustmentInterfaceFolder(txtInventoryAdjustmentInterfaceFolder.Name)

                '#######################################################################
                'JPAY
                txtJPayDepositImportFolder.Text = GlobalSettings.UserOptions.JPayImportFolder(txtJPayDepositImportFolder.Name)
                txtJPayResidentExportFolder.Text = GlobalSettings.UserOptions.JPayExportFolder(txtJPayResidentExportFolder.Name)
                ' The first and second versions have separate checkboxes, and nothing in this
                ' method stops both from being checked at once.
                chkJPayInterface.Checked = GlobalSettings.UserOptions.JPayInterfaceEnabled(chkJPayInterface.Name)
                chkJPayV2Interface.Checked = GlobalSettings.UserOptions.JPayV2InterfaceEnabled(chkJPayV2Interface.Name)

                '#######################################################################
                'CBM Cares
                chkCBMCaresResidentExportEnabled.Checked = GlobalSettings.UserOptions.CBMCaresResidentExportEnabled(chkCBMCaresResidentExportEnabled.Name)
                txtCBMCaresResidentExportFolder.Text = GlobalSettings.UserOptions.CBMCaresResidentExportFolder(txtCBMCaresResidentExportFolder.Name)
                nmCBMCaresExportFrequency.Value = GlobalSettings.UserOptions.CBMCaresExportFrequency(nmCBMCaresExportFrequency.Name)

                '#######################################################################
                'Elior Outside In
                chkEliorOutsideInsideExportEnabled.Checked = GlobalSettings.UserOptions.EliorOutsideInsideExportEnabled(chkEliorOutsideInsideExportEnabled.Name)
                txtEliorOutsideInsideExportFolder.Text = GlobalSettings.UserOptions.EliorOutsideInsideExportFolder(txtEliorOutsideInsideExportFolder.Name)
                nmEliorOutsideInsideExportFrequency.Value = GlobalSettings.UserOptions.EliorOutsideInsideExportFrequency(nmEliorOutsideInsideExportFrequency.Name)
                ' The real-time flag is filled under this heading, although its getter is named
                ' for a different interface than the export reads before it.
                chkCalrevelRealTimeEnabled.Checked = GlobalSettings.UserOptions.CalrevelRealTimeEnabled(chkCalrevelRealTimeEnabled.Name)
                '#######################################################################
                'Telmerio DOC
                chkXLSOrderDetailExport.Checked = oOptions.TelmerioOrderExportEnabled(chkXLSOrderDetailExport.Name)
                ' The order export flag and its folder come first. The detail and summary template
                ' paths follow, each from its own getter.
                txtXLSOrderExportFolder.Text = oOptions.TelmerioOrderExportLocation(txtXLSOrderExportFolder.Name)
                txtXLSTemplateLocation.Text = oOptions.TelmerioOrderExportXLSTemplate(txtXLSTemplateLocation.Name)
                txtXLSTemplateLocationSummary.Text = oOptions.TelmerioOrderExportSummaryXLSTemplate(txtXLSTemplateLocationSummary.Name)
                ' The stored time is shown as 12-hour text with two-digit hours and the current
                ' culture's AM/PM designator. For example, 14:05 becomes "02:05 PM".
                tmTelmerioDOCOrdersExportTime.Text = oOptions.TelmerioOrderExportTime(tmTelmerioDOCOrdersExportTime.Name).ToString("hh:mm tt")


                '###########################################################################
                'autoupdate
                chkAutoUpdate.Checked = oOptions.LockdownAutoUpdatingEnabled(chkAutoUpdate.Name)

                '###########################################################################
                'Generic Billing
                chkEnableTFGenericBillingInterface.Checked = oOptions.TFGenericBillingEnabled(chkEnableTFGenericBillingInterface.Name)
                ' The template path, database user name and password are text reads that follow
                ' the enable flag. None of them is disabled when the flag is off.
                txtTFGenericBillingTemplatePath.Text = oOptions.TFGenericBillingTemplatePath(txtTFGenericBillingTemplatePath.Name)
                txtTFGenericBillingUsername.Text = oOptions.TFGenericBillingDBUserName(txtTFGenericBillingUsername.Name)
                txtTFGenericBillingPassword.Text = oOptions.TFGenericBillingDBPassword(txtTFGenericBillingPassword.Name)

                chkEnableWebsiteExports.Checked = GlobalSettings.UserOptions.WebExportsEnabled(chkEnableWebsiteExports.Name)

                ' The calendar export checkbox is paired with CalendarEventImportPath, and the
                ' visit schedule checkbox with VisitationScheduleImportPath, so these export flags
                ' sit next to getters named as import paths.
                chkCalendarEventExport.Checked = GlobalSettings.UserOptions.CalendarEventExportEnabled(chkCalendarEventExport.Name)
                txtCalendarEventFolder.Text = GlobalSettings.UserOptions.CalendarEventImportPath(txtCalendarEventFolder.Name)
                chkVisitScheduleExport.Checked = GlobalSettings.UserOptions.VisitationScheduleUploadEnabled(chkVisitScheduleExport.Name)
                txtVisitScheduleFolder.Text = GlobalSettings.UserOptions.VisitationScheduleImportPath(txtVisitScheduleFolder.Name)
                chkIssueExport.Checked = GlobalSettings.UserOptions.IssueExportEnabled(chkIssueExport.Name)
                txtIssueExportFolder.Text = GlobalSettings.UserOptions.IssueExportPath(txtIssueExportFolder.Name)

                chkEnableCactasExport.Checked = GlobalSettings.UserOptions.CactasExportEnabled(chkEnableCactasExport.Name)
                txtCactasExportURL.Text = GlobalSettings.UserOptions.CactasExportURL(txtCactasExportURL.Name)
                ' Two separate tokens are read here, a general one and one for booking exports.
                txtCactasExportToken.Text = GlobalSettings.UserOptions.CactasExportToken(txtCactasExportToken.Name)
                txtCactasBookingExportToken.Text = GlobalSettings.UserOptions.CactasBookingExportToken(txtCactasBookingExportToken.Name)

                ' These two numeric values are filled for every user. Whether they can be edited
                ' is decided after the onsite inventory reads below.
                txtFIPFrequency.Value = GlobalSettings.UserOptions.FinancialInterfacesMinuteMod(txtFIPFrequency.Name)
                txtFIPBatchSize.Value = GlobalSettings.UserOptions.FinancialInterfacesBatchSize(txtFIPBatchSize.Name)

                chkOnsiteInvExportbyRestriction.Checked = GlobalSettings.UserOptions.OnsiteInvExportEnabled(chkOnsiteInvExportbyRestriction.Name)
                txtOnsiteInvExportFolder.Text = GlobalSettings.UserOptions.OnsiteInvExportFolder(txtOnsiteInvExportFolder.Name)
                txtOnsiteInvExportAltSiteCode.Text = GlobalSettings.UserOptions.OnsiteInvExportAltSiteCode(txtOnsiteInvExportAltSiteCode.Name)

                ' Any account other than Administrator sees the FIP frequency and batch size as
                ' read-only. Both branches set Enabled explicitly, so the result does not depend
                ' on the designer state. The values are still filled for every user.
                If GlobalSettings.CurrentUser.AccountType <> User.AccountTypeEnum.TFAdmin Then
                    txtFIPFrequency.Enabled = False
                    txtFIPBatchSize.Enabled = False
                Else
                    txtFIPFrequency.Enabled = True
                    txtFIPBatchSize.Enabled = True
                End If

                ' The bonding user control loads its own settings. It sits inside the design-mode
                ' guard and the Try, so its failures are reported like any other in this load.
                UcBondingInterfaces1.LoadSettings()

                ' The posting detail reads come after the bonding control's own load, so an
                ' exception in LoadSettings leaves these two controls unfilled.
                chkExportPostingDetails.Checked = GlobalSettings.UserOptions.PostingDetailExportEnabled(chkExportPostingDetails.Name)
                txtPostingDetailExportFolder.Text = GlobalSettings.UserOptions.PostingDetailExportFolder(txtPostingDetailExportFolder.Name)

                ' The lists are filled only after every option control holds its stored value, and
                ' only if no earlier read failed.
                DisplayLANDAVELInterfaces()
                ' The lists are filled in this fixed order, and an exception in one of them skips
                ' every list after it.
                DisplayChargeInterfaces()
                DisplayRestrictions()
                ' Sites and active sites are filled by two separate calls, one after the other.
                DisplaySites()
                DisplayActiveSites()
                DisplayFunds()
                DisplayConversionTypes()
                DisplayBondAgencies()
                DisplayDRABEVOInputChoices()

                DisplayPOExportFormats()
                DisplayReconcileImportFormats()
                DisplayVendors()
                DisplayTelmerioDOCFileTypes()
                DisplayWesternUnionFileFormats()
                DisplayExportFormats()
                ' This is the last list filled. txtSearch is selected only after this call
                ' returns.
                DisplayPostingExportFormats()
            End If
            ' Focus goes to the search box only when no exception occurred.
            txtSearch.Select()
            ' The notice is closed before the Finally raises OptionsLoaded, so handlers run with
            ' it already gone.
            f.Close()
        Catch ex As Exception
            ' The wait notice is closed here rather than in the Finally so that it is gone before
            ' the error is reported; the Finally runs only after GenericTryAgainError returns.
            f.Close()
            ' The title "LOAD ERROR" and the caught exception are passed on. Nothing in this
            ' method retries the load afterwards, so the form stays open with whatever was filled
            ' before the failure.
            GenericTryAgainError("LOAD ERROR", ex)
        Finally
            ' The flag is cleared before OptionsLoaded is raised, so handlers see the load as
            ' finished. The event is raised after a failed load as well, so handlers cannot assume
            ' every control was filled.
            _LoadInProgress = False
            RaiseEvent OptionsLoaded()
        End Try
    End Sub

End Class
