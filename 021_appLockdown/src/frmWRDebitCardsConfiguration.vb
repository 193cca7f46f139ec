' Lets a user view and save the work release debit card settings held in
' GlobalSettings.UserOptions, and lets them mark each setting's priority level or open its change
' history. On Load, each control is filled from the stored option; the combos get a "<None>" entry
' plus list items from the database, and the stored ID is preselected. Save checks FormValid,
' writes every control back, then adjusts the maximum card count when the library changes. Two
' modes, priority and history, each overlay a small icon on eligible controls. Turning one on
' hides the other's icons, and the icons are built once and then only shown or hidden.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmWRDebitCardsConfiguration

    ''' <summary>
    ''' True while the priority icons are showing. cmdEditPriorities_Click uses it to decide whether
    ''' to prompt or to close the mode.
    ''' </summary>
    Private _InPriorityMode As Boolean = False
    ''' <summary>
    ''' ucPictureBox icons created by AddPriorityEditControl. Once filled, later activations only
    ''' toggle their visibility instead of rebuilding them.
    ''' </summary>
    Private _PriorityEditControls As New ArrayList
    ''' <summary>
    ''' Exact control types that get priority and history icons, filled by LoadPriorityEditTypes.
    ''' Matching uses Contains on GetType, so subclasses of these types do not match.
    ''' </summary>
    Private _PriorityEditTypes As New ArrayList
    ''' <summary>
    ''' Control Names that never get a priority icon. History icons do not consult this list.
    ''' </summary>
    Private _ControlsToIgnore As New ArrayList
    ''' <summary>
    ''' History icons built on the first history activation. Each one's DataValue holds the control
    ''' it annotates.
    ''' </summary>
    Private _HistoryControls As New List(Of ucPictureBox)
    ''' <summary>
    ''' True while history icons are showing; kept mutually exclusive with _InPriorityMode.
    ''' </summary>
    Private _HistoryActive As Boolean = False

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The type and ignore lists are filled before any icon mode can be entered. Each UserOptions
    ''' read passes the control's Name as the property argument.
    ''' </summary>
    Public Sub frmWRDebitCardsConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadPriorityEditTypes()
        LoadIgnoreControlList()

        nmPhysicalLoad.Value = GlobalSettings.UserOptions.WRPhysicalCardAmount(nmPhysicalLoad.Name)
        nmWeeklyFee.Value = GlobalSettings.UserOptions.WRDebitFee(nmWeeklyFee.Name)

        txtAgentNumber.Text = GlobalSettings.UserOptions.TransysaAgentNumber(txtAgentNumber.Name)
        txtANI.Text = GlobalSettings.UserOptions.TransysaANI(txtANI.Name)
        txtTransysaClientID.Text = GlobalSettings.UserOptions.TransysaClientID(txtTransysaClientID.Name)
        txtVirtualAgentNumber.Text = GlobalSettings.UserOptions.TransysaVirtualAgentNumber(txtVirtualAgentNumber.Name)
        txtVirtualANI.Text = GlobalSettings.UserOptions.TransysaVirtualANI(txtVirtualANI.Name)

        chkEnableWorkReleaseDebitCards.Checked = GlobalSettings.UserOptions.DebitWorkReleaseEnabled(chkEnableWorkReleaseDebitCards.Name)
        chkUseSiteAddress.Checked = GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases(chkUseSiteAddress.Name)

        chkAutoTopOff.Checked = GlobalSettings.UserOptions.WorkReleaseDebitCardAutoTopOff(chkAutoTopOff.Name)
        chkAllowDebtCollectionDD.Checked = GlobalSettings.UserOptions.AllowDebtCollectionOnDDTransfers(chkAllowDebtCollectionDD.Name)

        ' The combo loaders come last; each adds a "<None>" entry where it has one and preselects
        ' the item whose DataValue matches the stored option.
        LoadRestrictions()
        LoadBillingMethods()
        LoadCardLibraries()
        LoadFunds()
        LoadDebitFunds()
        LoadPropertyGroups()

    End Sub


    Public Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Captured before the library option is overwritten, so the change check below can compare
        ' old against new.
        Dim PreviousLib As libDebitCards.ModGeneral.DebitLibrary

        ' If validation fails, a message has already been shown and the dialog stays open with
        ' nothing saved.
        If FormValid() Then

            PreviousLib = GlobalSettings.UserOptions.DebitCardLibrary

            GlobalSettings.UserOptions.WRPhysicalCardAmount = nmPhysicalLoad.Value
            GlobalSettings.UserOptions.WRDebitFee = nmWeeklyFee.Value

            GlobalSettings.UserOptions.TransysaAgentNumber = txtAgentNumber.Text
            GlobalSettings.UserOptions.TransysaANI = txtANI.Text
            GlobalSettings.UserOptions.TransysaVirtualAgentNumber = txtVirtualAgentNumber.Text
            GlobalSettings.UserOptions.TransysaVirtualANI = txtVirtualANI.Text
            GlobalSettings.UserOptions.TransysaClientID = txtTransysaClientID.Text

            ' These casts read DataValue from the selected item. The loaders put -1 or 0 on the
            ' "<None>" entries, so "none" is saved as that number.
            GlobalSettings.UserOptions.WRDebitCardBillingRestriction = CType(cmbBillingRestriction.SelectedItem.DataValue, Integer)
            GlobalSettings.UserOptions.WRDebitCardBillingMethod = CType(cmbBillingMethod.SelectedItem.DataValue, Integer)

            ' The library is stored as the combo index, not the DataValue, so it relies on
            ' LoadCardLibraries adding the items in enum order (index 0 first, index 1 second).
            GlobalSettings.UserOptions.DebitCardLibrary = cmbDebitLibrary.SelectedIndex
            GlobalSettings.UserOptions.WRDebitCardBillingFund = CType(cmbFeeCollectionFund.SelectedItem.DataValue, Integer)
            GlobalSettings.UserOptions.WRDebitCardIBFFund = CType(cmbIBFFund.SelectedItem.DataValue, Integer)
            GlobalSettings.UserOptions.DebitWorkReleaseEnabled = chkEnableWorkReleaseDebitCards.Checked() ' Enable for Rapid or Caldenex

            GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases = chkUseSiteAddress.Checked()

            GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID = CType(cmbWRCPropertyGroup.SelectedItem.DataValue, Integer)
            GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID = CType(cmbDDCPropertyGroup.SelectedItem.DataValue, Integer)
            GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID = CType(cmbWRDebitCardFund.SelectedItem.DataValue, Integer)

            GlobalSettings.UserOptions.WorkReleaseDebitCardAutoTopOff = chkAutoTopOff.Checked
            GlobalSettings.UserOptions.AllowDebtCollectionOnDDTransfers = chkAllowDebtCollectionDD.Checked

            'Change the Physical and Virtual card settings to defaults if the
            'library has changed.  Does not require a logout to take effect.
            'REFERENCE TASK #23630
            If PreviousLib <> GlobalSettings.UserOptions.DebitCardLibrary Then
                ' Only when the library actually changed: index 0 gets a maximum of 1 debit card,
                ' and any other index gets 0.
                If GlobalSettings.UserOptions.DebitCardLibrary = 0 Then
                    'Caldenex
                    GlobalSettings.UserOptions.MaximumDebitCards = 1
                Else
                    'Rapid
                    GlobalSettings.UserOptions.MaximumDebitCards = 0
                End If
            End If

            ' The DebitLibrary member compared here is the one added at index 0 in
            ' LoadCardLibraries. For it, release verbiage is switched on, and it is never switched
            ' off here.
            If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
                GlobalSettings.UserOptions.ReleaseVerbiageEnabled = True
            End If

            ' Setting DialogResult on a modally shown form closes it and returns OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        End If
    End Sub


    ''' <summary>
    ''' Fills the billing restriction combo with restrictions from the DBFindNonCrimAndWorkRelease
    ''' query. "&lt;None&gt;" (DataValue -1) is selected first and replaced only if a restriction's
    ''' ID equals the stored value.
    ''' </summary>
    Public Sub LoadRestrictions()

        Dim ResList As New RestrictionList
        Dim Res As New Restriction
        Dim NoneItem As New Infragistics.Win.ValueListItem
        Dim CurrRestriction As Integer = GlobalSettings.UserOptions.WRDebitCardBillingRestriction(cmbBillingRestriction.Name)
        ' The Restriction created above is only a loop variable; each iteration rebinds it to an
        ' element of ResList.
        ResList.dbfind(True, RestrictionList.DBFindEnum.DBFindNonCrimAndWorkRelease, 0)

        NoneItem.DisplayText = "<None>"
        NoneItem.DataValue = -1
        cmbBillingRestriction.Items.Add(NoneItem)
        cmbBillingRestriction.SelectedItem = NoneItem

        For Each Res In ResList

            Dim RestrictionItem As New Infragistics.Win.ValueListItem

            RestrictionItem.DisplayText = Res.Name
            RestrictionItem.DataValue = Res.RestrictionID
            cmbBillingRestriction.Items.Add(RestrictionItem)

            If (CurrRestriction = Res.RestrictionID) Then
                cmbBillingRestriction.SelectedItem = RestrictionItem
            End If

        Next


    End Sub

    ''' <summary>
    ''' Builds the four fixed billing method entries from the WRBillingMethod enum and selects
    ''' whichever equals the stored method. If none match, nothing is selected.
    ''' </summary>
    Public Sub LoadBillingMethods()

        Dim BillingMethodItem As New Infragistics.Win.ValueListItem
        Dim BillingMethod As Integer = GlobalSettings.UserOptions.WRDebitCardBillingMethod(cmbBillingMethod.Name)

        BillingMethodItem.DisplayText = "<None>"
        BillingMethodItem.DataValue = libDebitCards.ModGeneral.WRBillingMethod.None
        cmbBillingMethod.Items.Add(BillingMethodItem)

        If BillingMethodItem.DataValue = BillingMethod Then
            cmbBillingMethod.SelectedItem = BillingMethodItem
        End If

        ' A fresh ValueListItem is needed for each entry. Changing the properties of the one
        ' already added would alter that entry instead of adding a new one.
        BillingMethodItem = New Infragistics.Win.ValueListItem
        BillingMethodItem.DisplayText = "Inmate Card Billing"
        BillingMethodItem.DataValue = libDebitCards.ModGeneral.WRBillingMethod.CardBilling
        cmbBillingMethod.Items.Add(BillingMethodItem)

        If BillingMethodItem.DataValue = BillingMethod Then
            cmbBillingMethod.SelectedItem = BillingMethodItem
        End If

        BillingMethodItem = New Infragistics.Win.ValueListItem
        BillingMethodItem.DisplayText = "Inmate Account Billing"
        BillingMethodItem.DataValue = libDebitCards.ModGeneral.WRBillingMethod.InmateAccountBilling
        cmbBillingMethod.Items.Add(BillingMethodItem)

        If BillingMethodItem.DataValue = BillingMethod Then
            cmbBillingMethod.SelectedItem = BillingMethodItem
        End If

        BillingMethodItem = New Infragistics.Win.ValueListItem
        BillingMethodItem.DisplayText = "IBF Billing"
        BillingMethodItem.DataValue = libDebitCards.ModGeneral.WRBillingMethod.IBFBilling
        cmbBillingMethod.Items.Add(BillingMethodItem)

        If BillingMethodItem.DataValue = BillingMethod Then
            cmbBillingMethod.SelectedItem = BillingMethodItem
        End If
    End Sub

    ''' <summary>
    ''' Offers the two debit libraries. The stored option is used directly as the SelectedIndex, so
    ''' it must be 0 or 1 to select an entry.
    ''' </summary>
    Public Sub LoadCardLibraries()
        Dim CardLibraryItem As New Infragistics.Win.ValueListItem

        CardLibraryItem.DisplayText = "Caldenex"
        CardLibraryItem.DataValue = libDebitCards.ModGeneral.DebitLibrary.Caldenex
        cmbDebitLibrary.Items.Add(CardLibraryItem)

        CardLibraryItem = New Infragistics.Win.ValueListItem
        CardLibraryItem.DisplayText = "Rapid"
        CardLibraryItem.DataValue = libDebitCards.ModGeneral.DebitLibrary.Rapid
        cmbDebitLibrary.Items.Add(CardLibraryItem)

        cmbDebitLibrary.SelectedIndex = GlobalSettings.UserOptions.DebitCardLibrary(cmbDebitLibrary.Name)

    End Sub


    ''' <summary>
    ''' Cancel is returned without touching UserOptions, so nothing from the form is saved.
    ''' </summary>
    Public Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the fee collection and IBF fund combos from the same site fund list. Index 0 is
    ''' "&lt;None&gt;" with DataValue 0 in both.
    ''' </summary>
    Public Sub LoadFunds()

        Dim NoneItem As New Infragistics.Win.ValueListItem
        Dim NewFund As Infragistics.Win.ValueListItem
        Dim Funds As New FinancialEntityList
        Dim Fund As FinancialEntity
        ' Counts each fund's combo index. It starts at 1 because "<None>" occupies index 0, so the
        ' third fund sits at index 3.
        Dim i As Integer = 1
        Dim CurrentIBFFund As Integer = GlobalSettings.UserOptions.WRDebitCardIBFFund(cmbIBFFund.Name)
        Dim CurrentBillingFund As Integer = GlobalSettings.UserOptions.WRDebitCardBillingFund(cmbFeeCollectionFund.Name)
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, FinancialEntity.EntityGroupEnum.SiteFund, FinancialEntity.FundSubGroups.None)

        ' Items.Add(value, text) creates the item from a data value and display text; the fee
        ' combo's loop below builds its item objects explicitly instead.
        cmbFeeCollectionFund.Items.Add(0, "<None>")
        cmbIBFFund.Items.Add(0, "<None>")
        cmbFeeCollectionFund.SelectedIndex = 0
        cmbIBFFund.SelectedIndex = 0

        For Each Fund In Funds
            NewFund = New Infragistics.Win.ValueListItem
            NewFund.DisplayText = Fund.DisplayName
            NewFund.DataValue = Fund.EntityID
            cmbFeeCollectionFund.Items.Add(NewFund)
            cmbIBFFund.Items.Add(Fund.EntityID, Fund.DisplayName)
            ' The IBF combo is selected by index and the fee combo by item reference, because only
            ' the fee combo keeps a reference to its item.
            If CurrentIBFFund = Fund.EntityID Then cmbIBFFund.SelectedIndex = i
            If CurrentBillingFund = Fund.EntityID Then cmbFeeCollectionFund.SelectedItem = NewFund

            i += 1
        Next

    End Sub


    ''' <summary>
    ''' Fills the work release debit card fund combo with active, non-bond site funds sorted by
    ''' name. If the stored fund is not among them, "&lt;None&gt;" stays selected.
    ''' </summary>
    Private Sub LoadDebitFunds()
        Dim NewFund As Infragistics.Win.ValueListItem
        Dim Funds As New FinancialEntityList
        Dim Fund As FinancialEntity

        Dim i As Long = 1
        Dim CurrentWorkRelease As Integer = GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID(cmbWRDebitCardFund.Name)

        ' The combo is cleared first, so calling this again does not duplicate entries.
        cmbWRDebitCardFund.Items.Clear()
        cmbWRDebitCardFund.Items.Add(0, "<None>")

        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, FinancialEntity.EntityGroupEnum.SiteFund, FinancialEntity.FundSubGroups.None)
        ' The filter and sort apply to the enumeration below. This means the index counter i
        ' follows the filtered, name-sorted order rather than the raw query order.
        Funds.ActivateFilter("IsActive = 1 and IsBondFund=0", "Name ASC", System.Data.DataViewRowState.CurrentRows)

        For Each Fund In Funds
            NewFund = New Infragistics.Win.ValueListItem
            NewFund.DisplayText = Fund.Name
            NewFund.DataValue = Fund.EntityID
            Me.cmbWRDebitCardFund.Items.Add(NewFund)

            If Fund.EntityID = CurrentWorkRelease Then
                Me.cmbWRDebitCardFund.SelectedIndex = i
            End If
            i += 1
        Next

        ' This fallback covers a stored fund that is inactive, a bond fund, or missing; it selects
        ' "<None>" at index 0.
        If cmbWRDebitCardFund.SelectedItem Is Nothing Then
            cmbWRDebitCardFund.SelectedIndex = 0
        End If


    End Sub

    ''' <summary>
    ''' One property group list feeds both the direct deposit and work release group combos. Each
    ''' combo starts with "&lt;None&gt;" (DataValue 0) and then selects the group matching its own
    ''' stored ID.
    ''' </summary>
    Public Sub LoadPropertyGroups()
        Dim Groups As New PropertyGroupList()
        Dim Group As PropertyGroup
        Dim DGG As Integer = GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID(cmbWRCPropertyGroup.Name)
        Dim DDC As Integer = GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID(cmbDDCPropertyGroup.Name)

        Groups.DBFind(PropertyGroupList.DBFindEnum.All, "")

        Me.cmbDDCPropertyGroup.Items.Add(0, "<None>")
        Me.cmbDDCPropertyGroup.SelectedIndex = 0
        Me.cmbWRCPropertyGroup.Items.Add(0, "<None>")
        Me.cmbWRCPropertyGroup.SelectedIndex = 0

        For Each Group In Groups

            ' Separate ValueListItem objects are created for each combo so the two lists do not
            ' share an item.
            Dim itmDDC As New Infragistics.Win.ValueListItem
            itmDDC.DisplayText = Group.GroupName
            itmDDC.DataValue = Group.PropertyGroupID
            Me.cmbDDCPropertyGroup.Items.Add(itmDDC)

            If DDC = Group.PropertyGroupID Then Me.cmbDDCPropertyGroup.SelectedItem = itmDDC

            Dim itmWRC As New Infragistics.Win.ValueListItem
            itmWRC.DisplayText = Group.GroupName
            itmWRC.DataValue = Group.PropertyGroupID
            Me.cmbWRCPropertyGroup.Items.Add(itmWRC)

            If DGG = Group.PropertyGroupID Then Me.cmbWRCPropertyGroup.SelectedItem = itmWRC

        Next


    End Sub

    ''' <summary>
    ''' Only with library index 0 and work release cards enabled does it require both property
    ''' groups to be set and different, and the debit card fund to be set. The checks run in order,
    ''' so only the first failure is reported.
    ''' </summary>
    Private Function FormValid() As Boolean

        ' The result starts as True, and any check that fails sets it to False.
        FormValid = True

        If cmbDebitLibrary.SelectedIndex = 0 AndAlso chkEnableWorkReleaseDebitCards.Checked Then
            If cmbDDCPropertyGroup.SelectedItem Is Nothing OrElse cmbDDCPropertyGroup.SelectedItem.DataValue = 0 Then
                FormValid = False
                MessageBox.Show("Direct Deposit Card Property Group must be set.")
            ElseIf cmbWRCPropertyGroup.SelectedItem Is Nothing OrElse cmbWRCPropertyGroup.SelectedItem.DataValue = 0 Then
                FormValid = False
                MessageBox.Show("Work Release Card Property Group must be set.")
            ElseIf cmbWRCPropertyGroup.SelectedItem.DataValue = cmbDDCPropertyGroup.SelectedItem.DataValue Then
                FormValid = False
                MessageBox.Show("Work Release Card and Direct Deposit Card Propert Groups must be different.")
            ElseIf cmbWRDebitCardFund.SelectedItem Is Nothing OrElse cmbWRDebitCardFund.SelectedItem.DataValue = 0 Then
                FormValid = False
                MessageBox.Show("Work Release Debit Card Fund must be set.")
            End If
        End If
    End Function

    ''' <summary>
    ''' Caps the physical card load amount for the selected library: 1000 for index 0 and 1,000,000
    ''' otherwise.
    ''' </summary>
    Private Sub cmbDebitLibrary_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDebitLibrary.SelectionChanged

        If cmbDebitLibrary.SelectedIndex = 0 Then
            nmPhysicalLoad.MaxValue = 1000.0
        Else
            nmPhysicalLoad.MaxValue = 1000000.0
        End If

    End Sub

#Region " Priorities "

    ''' <summary>
    ''' Toggles priority mode. Entering it asks for a password, and while the mode is on, clicking
    ''' again skips the prompt and turns it off. A rejected password also turns the mode off.
    ''' </summary>
    Private Sub cmdEditPriorities_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditPriorities.Click

        Dim Password As String

        '/* If already in priorities mode auto login (quick close)
        If _InPriorityMode Then
            ' Supplying an accepted value here makes the check below pass without prompting. With
            ' _InPriorityMode already True, control then reaches DeactivatePriorityIcons.
            Password = "COUGAR"
        Else
            Password = GetPasswordWithDefaultPrompt()
        End If

        If (Password.Trim.ToUpper = "COUGAR" Or Password.Trim.ToUpper = "THUNDERCOUGARFALCONBIRD") Then
            If Not _InPriorityMode Then
                _InPriorityMode = True
                ' History icons are hidden first, so the two icon sets never show together.
                If _HistoryActive Then
                    DeactivateHistoryIcons()
                End If
                If _PriorityEditControls.Count > 0 Then
                    Dim PriorityIcon As ucPictureBox
                    For Each PriorityIcon In _PriorityEditControls
                        ' Reused icons copy their target control's current visibility, so hidden
                        ' controls keep hidden icons.
                        PriorityIcon.Visible = PriorityIcon.DataValue.Visible

                    Next
                Else
                    Dim Control As Object
                    Dim ControlList As New ArrayList
                    Dim ControlListCollection As New ArrayList

                    ControlList.Clear()

                    ' Controls are gathered into lists first and icons added afterwards, because
                    ' adding picture boxes to a Controls collection while enumerating it would
                    ' change the collection mid-loop.
                    For Each Control In Me.Controls

                        If _PriorityEditTypes.Contains(Control.GetType) Then
                            ControlList.Add(Control)
                        ElseIf Control.GetType Is GetType(System.Windows.Forms.Panel) Then
                            'We explicitly put this in so we can switch out panels without worrying whether or not
                            'someone will forget to re-add the priorities control
                            ControlListCollection.Clear()

                            Dim Ctrl As Object
                            ' Only one level of panel nesting is searched. Icons for panel
                            ' children are parented to the panel, so their coordinates are
                            ' relative to it.
                            For Each Ctrl In Control.Controls
                                If _PriorityEditTypes.Contains(Ctrl.GetType) Then
                                    ControlListCollection.Add(Ctrl)
                                End If
                            Next

                            Dim objCtrl As Object
                            For Each objCtrl In ControlListCollection
                                AddPriorityEditControl(objCtrl, Control)
                            Next

                        ElseIf Control.GetType Is GetType(Infragistics.Win.Misc.UltraButton) Then
                            ' Of the UltraButtons, only one named cmdAdmitKits gets an icon.
                            If CType(Control, Infragistics.Win.Misc.UltraButton).Name = "cmdAdmitKits" Then
                                ControlList.Add(Control)
                            End If
                        End If

                    Next

                    Dim objButton As Object
                    For Each objButton In ControlList
                        AddPriorityEditControl(objButton, Me)
                    Next
                End If
            Else
                DeactivatePriorityIcons()
            End If
        Else
            DeactivatePriorityIcons()
        End If
    End Sub

    ''' <summary>
    ''' Clears the mode flag and hides the icons without disposing them, so the next activation can
    ''' reuse them.
    ''' </summary>
    Private Sub DeactivatePriorityIcons()
        _InPriorityMode = False
        Dim PriorityIcon As ucPictureBox
        For Each PriorityIcon In _PriorityEditControls
            PriorityIcon.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Creates one priority icon for a control, unless its name is on the ignore list. The icon
    ''' image comes from the control's stored priority, looked up by ControlHash of its name.
    ''' </summary>
    Private Sub AddPriorityEditControl(ByVal Control As System.Windows.Forms.Control, ByVal Parent As System.Windows.Forms.Control)

        If Not _ControlsToIgnore.Contains(Control.Name) Then
            Dim NewPictureBox As New ucPictureBox

            ' A priority value not listed in the cases leaves the icon with no image.
            Select Case (GlobalSettings.Registry.GetSettingPriorityDB(GlobalSettings.UserOptions.ControlHash(Control.Name), GlobalSettings.Database))
                Case clDatabase.Registry.Priority.Global
                    NewPictureBox.Image = picPriorityGlobalMaster.Image
                Case clDatabase.Registry.Priority.Facility
                    NewPictureBox.Image = picPriorityFacilityMaster.Image
                Case clDatabase.Registry.Priority.Station
                    NewPictureBox.Image = picPriorityStationMaster.Image
                Case clDatabase.Registry.Priority.User
                    NewPictureBox.Image = picPriorityUserMaster.Image
                Case clDatabase.Registry.Priority.NoneAssigned
                    NewPictureBox.Image = picPriorityNoneMaster.Image
            End Select

            NewPictureBox.Name = "pic" & Control.Name
            NewPictureBox.Width = picPriorityFacilityMaster.Width
            NewPictureBox.Height = picPriorityFacilityMaster.Height
            ' Places the icon just inside the control's right edge. For example, Left 100, Width
            ' 150, icon width 16 and offset 2 give 100 + 150 - 16 - 2 = 232.
            NewPictureBox.Left = Control.Left + Control.Width - NewPictureBox.Width - GetPriorityEditOffset(Control)
            ' Centers the icon vertically. For example, Top 40, Height 22 and icon height 16 give
            ' 40 + 11 - 8 = 43, and the Double result is rounded to an Integer.
            NewPictureBox.Top = Control.Top + (Control.Height / 2) - (NewPictureBox.Height / 2)
            NewPictureBox.Visible = Control.Visible
            ' The target control is kept in DataValue so that EditPriority and the visibility
            ' refresh can find it from the icon.
            NewPictureBox.DataValue = Control

            AddHandler NewPictureBox.Click, AddressOf EditPriority
            AddHandler NewPictureBox.MouseDown, AddressOf Priority_MouseDown
            AddHandler NewPictureBox.MouseLeave, AddressOf Priority_MouseLeave
            AddHandler NewPictureBox.MouseUp, AddressOf Priority_MouseUp
            AddHandler NewPictureBox.MouseEnter, AddressOf Priority_MouseEnter

            _PriorityEditControls.Add(NewPictureBox)

            Parent.Controls.Add(NewPictureBox)
            ' BringToFront draws the icon above the control it overlaps.
            NewPictureBox.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Lists the editor types that get icons in both modes. The match is on the exact runtime type.
    ''' </summary>
    Private Sub LoadPriorityEditTypes()

        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraTextEditor))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraComboEditor))
        _PriorityEditTypes.Add(GetType(appLockdown.ucNumericEdit))
        _PriorityEditTypes.Add(GetType(appLockdown.ucIntegerEdit))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinEditors.UltraDateTimeEditor))
        _PriorityEditTypes.Add(GetType(Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit))
        _PriorityEditTypes.Add(GetType(System.Windows.Forms.CheckedListBox))

    End Sub

    ''' <summary>
    ''' These names are excluded from priority icons only. lblHistory_Click still gives them history
    ''' icons.
    ''' </summary>
    Private Sub LoadIgnoreControlList()

        _ControlsToIgnore.Add(Me.cmbDebitLibrary.Name)
        _ControlsToIgnore.Add(Me.txtTransysaClientID.Name)
        _ControlsToIgnore.Add(Me.txtAgentNumber.Name)
        _ControlsToIgnore.Add(Me.txtANI.Name)
        _ControlsToIgnore.Add(Me.txtVirtualAgentNumber.Name)
        _ControlsToIgnore.Add(Me.txtVirtualANI.Name)
        _ControlsToIgnore.Add(Me.nmWeeklyFee.Name)
        _ControlsToIgnore.Add(Me.cmbBillingMethod.Name)
        _ControlsToIgnore.Add(Me.cmbBillingRestriction.Name)
        _ControlsToIgnore.Add(Me.cmbFeeCollectionFund.Name)
        _ControlsToIgnore.Add(Me.cmbIBFFund.Name)
        _ControlsToIgnore.Add(Me.chkUseSiteAddress.Name)

    End Sub

    ''' <summary>
    ''' Check editors get no inset, while every other type is inset 2 pixels from its right edge.
    ''' </summary>
    Private Function GetPriorityEditOffset(ByVal Control As Object) As Integer

        If Control.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
            Return 0
        Else
            Return (2)
        End If

    End Function

    ''' <summary>
    ''' Highlights the target control red while the priority dialog is open and restores its
    ''' original color afterwards. The setting is saved only when the dialog returns OK.
    ''' </summary>
    Private Sub EditPriority(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim NewPriorityForm As New frmEditPriority
        Dim PriorityPictureBox As ucPictureBox = CType(sender, ucPictureBox)
        Dim TargetControl As System.Windows.Forms.Control = PriorityPictureBox.DataValue
        Dim BackColor As System.Drawing.Color
        NewPriorityForm.Opacity = 0.75

        BackColor = TargetControl.BackColor
        TargetControl.BackColor = Color.Red

        If NewPriorityForm.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The priority is stored under the same ControlHash key that AddPriorityEditControl
            ' reads.
            GlobalSettings.Registry.SaveSettingPriorityDB(GlobalSettings.UserOptions.ControlHash(TargetControl.Name), NewPriorityForm.SelectedPriority, GlobalSettings.Database)

        End If

        TargetControl.BackColor = BackColor

        '/* Set the picture box display
        Select Case (NewPriorityForm.SelectedPriority)
            Case clDatabase.Registry.Priority.Global
                PriorityPictureBox.Image = Me.picPriorityGlobalMaster.Image
            Case clDatabase.Registry.Priority.Facility
                PriorityPictureBox.Image = Me.picPriorityFacilityMaster.Image
            Case clDatabase.Registry.Priority.Station
                PriorityPictureBox.Image = Me.picPriorityStationMaster.Image
            Case clDatabase.Registry.Priority.User
                PriorityPictureBox.Image = Me.picPriorityUserMaster.Image
        End Select

        NewPriorityForm.Dispose()
    End Sub

    ''' <summary>
    ''' The sender is late-bound. Pressing shifts the icon left 1 and down 2 with an inset border,
    ''' and MouseUp applies the exact reverse.
    ''' </summary>
    Private Sub Priority_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

    Private Sub Priority_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
    End Sub

    ''' <summary>
    ''' This undoes MouseEnter: it shrinks the icon by 2 and shifts it back. The enter and leave
    ''' pairs must stay balanced or the icon drifts from its computed spot.
    ''' </summary>
    Private Sub Priority_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Width -= 2
        sender.Height -= 2
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

    ''' <summary>
    ''' Hover grows the icon by 2 pixels each way and moves it right 1 and up 2 with a raised
    ''' border.
    ''' </summary>
    Private Sub Priority_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Width += 2
        sender.Height += 2
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
    End Sub

#End Region

#Region " History "

    ''' <summary>
    ''' Toggles history mode; entering it turns priority mode off. It uses the same control scan as
    ''' the priority mode, but without the ignore list or the cmdAdmitKits button.
    ''' </summary>
    Private Sub lblHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHistory.Click

        Dim Control As System.Windows.Forms.Control
        Dim ControlList As New ArrayList
        Dim ControlListCollection As New ArrayList

        If Not _HistoryActive Then
            _HistoryActive = True
            If _InPriorityMode Then
                DeactivatePriorityIcons()
            End If

            If _HistoryControls.Count > 0 Then
                Dim HistoryIcon As ucPictureBox
                For Each HistoryIcon In _HistoryControls
                    HistoryIcon.Visible = HistoryIcon.DataValue.visible
                Next
            Else
                ControlList.Clear()

                ' As in priority mode, icons are added only after enumeration ends, so the
                ' Controls collection is not changed while it is being walked.
                For Each Control In Me.Controls

                    If _PriorityEditTypes.Contains(Control.GetType) Then
                        ControlList.Add(Control)
                    ElseIf Control.GetType Is GetType(System.Windows.Forms.Panel) Then
                        'We explicitly put this in so we can switch out panels without worrying whether or not
                        'someone will forget to re-add the priorities control
                        ControlListCollection.Clear()

                        Dim Ctrl As Object
                        For Each Ctrl In Control.Controls
                            If _PriorityEditTypes.Contains(Ctrl.GetType) Then
                                ControlListCollection.Add(Ctrl)
                            End If
                        Next
                        Dim objCtrl As Object
                        For Each objCtrl In ControlListCollection
                            AddHistoryControl(objCtrl, Control)
                        Next
                    End If

                Next

                Dim Ctl As Object
                For Each Ctl In ControlList
                    AddHistoryControl(Ctl, Me)
                Next
            End If

        Else
            DeactivateHistoryIcons()
        End If
    End Sub

    ''' <summary>
    ''' Hides the history icons but keeps them in _HistoryControls for reuse.
    ''' </summary>
    Private Sub DeactivateHistoryIcons()

        _HistoryActive = False
        Dim HistoryIcon As ucPictureBox

        For Each HistoryIcon In _HistoryControls
            HistoryIcon.Visible = False
        Next


    End Sub

    ''' <summary>
    ''' Builds a calendar icon using the same size and placement rules as the priority icons. The
    ''' "picHistory" prefix keeps its name distinct from the priority icon on the same control.
    ''' </summary>
    Private Sub AddHistoryControl(ByVal Control As System.Windows.Forms.Control, ByVal Parent As System.Windows.Forms.Control)

        Dim NewPictureBox As New ucPictureBox
        NewPictureBox.Name = "picHistory" & Control.Name
        NewPictureBox.Width = picPriorityFacilityMaster.Width
        NewPictureBox.Height = picPriorityFacilityMaster.Height
        NewPictureBox.Left = Control.Left + Control.Width - NewPictureBox.Width - GetPriorityEditOffset(Control)
        NewPictureBox.Top = Control.Top + (Control.Height / 2) - (NewPictureBox.Height / 2)
        NewPictureBox.Visible = Control.Visible
        NewPictureBox.DataValue = Control
        NewPictureBox.Image = My.Resources.calendar16

        AddHandler NewPictureBox.Click, AddressOf HistoryClick
        AddHandler NewPictureBox.MouseDown, AddressOf Priority_MouseDown
        AddHandler NewPictureBox.MouseLeave, AddressOf Priority_MouseLeave
        AddHandler NewPictureBox.MouseUp, AddressOf Priority_MouseUp
        AddHandler NewPictureBox.MouseEnter, AddressOf Priority_MouseEnter

        _HistoryControls.Add(NewPictureBox)

        Parent.Controls.Add(NewPictureBox)
        NewPictureBox.BringToFront()

    End Sub

    ''' <summary>
    ''' Opens the option history for the icon's target control, keyed by the same ControlHash that
    ''' the priority settings use, and then disposes the dialog.
    ''' </summary>
    Private Sub HistoryClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Form As New frmOptionHistory(GlobalSettings.UserOptions.ControlHash(DirectCast(sender, ucPictureBox).DataValue.Name))

        Form.ShowDialog()

        Form.Dispose()

    End Sub


#End Region

End Class
