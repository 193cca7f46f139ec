' Loads a restriction's data into the grids and combos of this restriction editor, builds the
' rules grid's dropdown lists, and checks the page before a save. Setting the Restriction property
' only stores the object and starts a 100 ms timer; it loads nothing itself.
' DisplayRestrictionLimits rebinds the product, group and property group grids, then shows rules
' and total types and refreshes the totals grids. It ends with the column headers, which read
' cmbPeriodType's text, so LoadPeriodType must run first for the headers to show the period unit.
' Start sets up visibility and the tab layout, shows lblHide and enables timStart.
Imports libLockdown

Partial Public Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Private _RestrictionFunds As New RestrictionFundList ' _RestrictionFunds Object
    Private _BankAccounts As New BankAccountList
    ''' <summary>
    ''' Used as the data source of gridPropertyGroups in DisplayRestrictionLimits, so the grid shows
    ''' whatever this list holds when that method runs.
    ''' </summary>
    Private _PropertyGroups As New PropertyGroupList
    Private _CheckIndigentEmailStatus As Boolean = True
    ''' <summary>
    ''' A field initializer, so the user option is read once when the control is built; later
    ''' changes to the option are not seen by this instance.
    ''' </summary>
    Private _CalculatePropertyOnRCheck As Boolean = GlobalSettings.UserOptions.CalculatePropertyInRCheck("")
    Private _SelectingRestriction As Boolean = False

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Property Restriction() As libLockdown.Restriction
        Get
            Return _Restriction
        End Get
        Set(ByVal value As libLockdown.Restriction)
            _Restriction = value
            ' Each assignment makes a new Timer owned by the components container and starts it at
            ' 100 ms, so timer-driven work runs after the setter has returned.
            timRefresh = New Timer(components)
            timRefresh.Interval = 100
            timRefresh.Start()
        End Set
    End Property

    Private Sub LoadFundRestrictions()
        ' Fills the grid's list with all site fund entities, whether or not a restriction is
        ' loaded.
        FinancialEntityList1.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.SiteFund)
        ' The grid shows every fund, and the funds linked to the loaded restriction, if any, are
        ' loaded separately into _RestrictionFunds.
        If Not _Restriction Is Nothing Then _RestrictionFunds.DBFind(True, RestrictionFundList.DBFindEnum.ByRestrictionID, _Restriction.RestrictionID)

        ' BeginUpdate and EndUpdate keep the grid from repainting while its data source is swapped
        ' and bound.
        gridRestrictionFunds.BeginUpdate()
        gridRestrictionFunds.DataSource = FinancialEntityList1
        gridRestrictionFunds.DataBind()
        gridRestrictionFunds.EndUpdate()
    End Sub
    ''' <summary>
    ''' Adds the three items in a fixed order (Days, Weeks, Months) and selects the one whose value
    ''' equals the restriction's PeriodType. For example, PeriodType Weeks selects index 1. With no
    ''' restriction, Days is selected. If PeriodType matches none of the three, no index is set
    ''' here.
    ''' </summary>
    Private Sub LoadPeriodType()
        Dim vli As Infragistics.Win.ValueListItem

        cmbPeriodType.Items.Clear()

        vli = New Infragistics.Win.ValueListItem()
        vli.DisplayText = "Days"
        vli.DataValue = Restriction.RestrictionDateType.Days
        cmbPeriodType.Items.Add(vli)
        If Restriction IsNot Nothing Then
            If Restriction.PeriodType = vli.DataValue Then
                cmbPeriodType.SelectedIndex = 0
            End If
        End If

        vli = New Infragistics.Win.ValueListItem()
        vli.DisplayText = "Weeks"
        vli.DataValue = Restriction.RestrictionDateType.Weeks
        cmbPeriodType.Items.Add(vli)
        If Restriction IsNot Nothing Then
            If Restriction.PeriodType = vli.DataValue Then
                cmbPeriodType.SelectedIndex = 1
            End If
        End If

        vli = New Infragistics.Win.ValueListItem()
        vli.DisplayText = "Months"
        vli.DataValue = Restriction.RestrictionDateType.Months
        cmbPeriodType.Items.Add(vli)
        If Restriction IsNot Nothing Then
            If Restriction.PeriodType = vli.DataValue Then
                cmbPeriodType.SelectedIndex = 2
            End If
        End If

        If Restriction Is Nothing Then
            cmbPeriodType.SelectedIndex = 0
        End If
    End Sub
    Private Sub LoadRestrictionRules()

        ' Always replaces the list, so with no restriction RestrictionRules is an empty list
        ' rather than Nothing, and its Count and grid binding still work.
        RestrictionRules = New RestrictionRuleList

        If _Restriction IsNot Nothing Then
            RestrictionRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, _Restriction.RestrictionID)
        End If

    End Sub
    Private Sub DisplayRestrictionLimits()
        'Load the grid...
        gridProducts.BeginUpdate()
        ' Binding an empty list first makes the next assignment a real change of data source, so
        ' the grid rebinds even when Products is the same object as before.
        gridProducts.DataSource = New libLockdown.ProductList()
        gridProducts.DataSource = Products
        gridProducts.EndUpdate()
        ' Firing InitializeRow for every row reapplies row-level setup against the newly bound
        ' data.
        gridProducts.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)

        gridGroups.BeginUpdate()
        gridGroups.DataSource = New ProductGroupList()
        gridGroups.DataSource = ProductGroups
        gridGroups.EndUpdate()
        gridGroups.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)

        gridPropertyGroups.BeginUpdate()
        gridPropertyGroups.DataSource = New PropertyGroupList
        gridPropertyGroups.DataSource = _PropertyGroups
        gridPropertyGroups.EndUpdate()
        gridPropertyGroups.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)

        DisplayRules()

        ' LoadTotalTypes clears and refills the totals data sources, which is why the refreshes of
        ' the two totals grids must follow it.
        LoadTotalTypes()

        'This has to be done AFTER grids are loaded
        gridTotals.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
        gridPropertyTotals.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)

        ' Done last because the header text depends on the period combo's current text.
        DisplayPeriodHeaders()
    End Sub
    ''' <summary>
    ''' Sets the caption of the "Period" column in band 0 of all five grids, so each grid must have
    ''' that column or the lookup fails.
    ''' </summary>
    Private Sub DisplayPeriodHeaders()

        gridProducts.DisplayLayout.Bands(0).Columns("Period").Header.Caption = PeriodHeaderText()

        gridGroups.DisplayLayout.Bands(0).Columns("Period").Header.Caption = PeriodHeaderText()

        gridTotals.DisplayLayout.Bands(0).Columns("Period").Header.Caption = PeriodHeaderText()

        gridPropertyTotals.DisplayLayout.Bands(0).Columns("Period").Header.Caption = PeriodHeaderText()

        gridPropertyGroups.DisplayLayout.Bands(0).Columns("Period").Header.Caption = PeriodHeaderText()
    End Sub
    ''' <summary>
    ''' With no restriction the caption is two lines, "Time" over "Span". Otherwise it is the period
    ''' combo's display text; for example, with Months selected the caption is "Months".
    ''' </summary>
    Private Function PeriodHeaderText() As String

        PeriodHeaderText = "Time" & vbCrLf & "Span"
        If Restriction Is Nothing Then
            Exit Function
        End If

        Return cmbPeriodType.Text

    End Function
    Private Sub DisplayRules()

        gridRules.BeginUpdate()
        gridRules.DataSource = New RestrictionRuleList()
        gridRules.DataSource = RestrictionRules
        ' Called while the grid update is still suspended, so its changes are painted together
        ' with the new binding.
        UpdateLocationDisplay()

        gridRules.EndUpdate()

    End Sub
    Public Sub Start()

        If GlobalSettings.UserOptions.HandheldEnable Then
            cmbPricelist.Visible = True
            lblPricelist.Visible = True
        Else
            cmbPricelist.Visible = False
            lblPricelist.Visible = False
        End If

        gridProducts.DisplayLayout.Bands(0).Columns("OrderCode").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        ' Needs the control to be hosted on a form, because ParentForm is read directly. Only the
        ' parent's width and height are tested.
        Dim rect As Rectangle = New Rectangle(Me.ParentForm.Location.X, Me.ParentForm.Location.Y, Me.ParentForm.Width, Me.ParentForm.Height)

        ' Both sizes must be strictly greater. A 1024x768 parent puts every tab in one row, while
        ' an 800x600 parent gets 6 tabs per row.
        If rect.Width > 800 And rect.Height > 600 Then
            war.TabsPerRow = war.Tabs.Count
        Else
            war.TabsPerRow = 6
        End If
        lblHide.Visible = True
        lblHide.BringToFront()
        timStart.Enabled = True
    End Sub
    ''' <summary>
    ''' Gives four rules grid columns (IndigentStatus, PropertyGroupID, BillingFundID,
    ''' ResidentIsActive) a DropDownList style with a value list, so cells take only the listed
    ''' values. Each list begins with a catch-all entry.
    ''' </summary>
    Private Sub CreateGridDropdown()

        ' Do the dropdown for Notify and EmailPoint...
        Dim vlIndig As Infragistics.Win.ValueList = New Infragistics.Win.ValueList
        Dim vliIndig As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem

        vliIndig.DisplayText = "*"
        vliIndig.DataValue = RestrictionRule.IndigentStatusOptions.Any
        vlIndig.ValueListItems.Add(vliIndig)
        vliIndig = New Infragistics.Win.ValueListItem
        vliIndig.DisplayText = "Y"
        vliIndig.DataValue = RestrictionRule.IndigentStatusOptions.Indigent
        vlIndig.ValueListItems.Add(vliIndig)
        vliIndig = New Infragistics.Win.ValueListItem
        vliIndig.DisplayText = "N"
        vliIndig.DataValue = RestrictionRule.IndigentStatusOptions.NonIndigent
        vlIndig.ValueListItems.Add(vliIndig)

        gridRules.DisplayLayout.Bands(0).Columns("IndigentStatus").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        gridRules.DisplayLayout.Bands(0).Columns("IndigentStatus").ValueList = vlIndig

        'Set up the property group ListBox
        Dim vliPG As Infragistics.Win.ValueListItem
        Dim oPGList As New PropertyGroupList
        Dim oPG As PropertyGroup
        Dim vlPG As New Infragistics.Win.ValueList()

        vliPG = New Infragistics.Win.ValueListItem
        vliPG.DisplayText = "*"
        ' Value 0 shows as "*" in the property group column; real groups follow with their
        ' PropertyGroupID as value.
        vliPG.DataValue = 0
        vlPG.ValueListItems.Add(vliPG)

        ' Property groups are read through DBFind, while billing funds further down come from
        ' GlobalSettings.SiteFunds.
        oPGList.DBFind(PropertyGroupList.DBFindEnum.All, 0)
        For Each oPG In oPGList
            vliPG = New Infragistics.Win.ValueListItem
            vliPG.DisplayText = oPG.GroupName
            vliPG.DataValue = oPG.PropertyGroupID
            vlPG.ValueListItems.Add(vliPG)
        Next

        gridRules.DisplayLayout.Bands(0).Columns("PropertyGroupID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        gridRules.DisplayLayout.Bands(0).Columns("PropertyGroupID").ValueList = vlPG

        'Set up the Billing Fund ListBox
        Dim vliBF As Infragistics.Win.ValueListItem
        Dim oBFList As FinancialEntityList
        Dim oBF As FinancialEntity
        Dim vlBF As New Infragistics.Win.ValueList()

        vliBF = New Infragistics.Win.ValueListItem
        vliBF.DisplayText = "<Disabled>"
        ' A BillingFundID of 0 shows as "<Disabled>".
        vliBF.DataValue = 0
        vlBF.ValueListItems.Add(vliBF)

        oBFList = New FinancialEntityList
        ' Fills a fresh list from the site funds held in GlobalSettings, then sorts it by Name so
        ' fund entries appear alphabetically.
        GlobalSettings.SiteFunds.CopyInto(oBFList.BaseDataset, "", DataViewRowState.CurrentRows)
        oBFList.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each oBF In oBFList
            vliBF = New Infragistics.Win.ValueListItem
            vliBF.DisplayText = oBF.Name
            vliBF.DataValue = oBF.EntityID
            vlBF.ValueListItems.Add(vliBF)
        Next

        gridRules.DisplayLayout.Bands(0).Columns("BillingFundID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        gridRules.DisplayLayout.Bands(0).Columns("BillingFundID").ValueList = vlBF

        ' Do the dropdown for Resident Active
        Dim vlIsActive As Infragistics.Win.ValueList = New Infragistics.Win.ValueList
        Dim vliIsActive As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem

        vliIsActive.DisplayText = "*"
        vliIsActive.DataValue = RestrictionRule.IsActiveOptions.Any
        vlIsActive.ValueListItems.Add(vliIsActive)
        vliIsActive = New Infragistics.Win.ValueListItem
        vliIsActive.DisplayText = "Y"
        vliIsActive.DataValue = RestrictionRule.IsActiveOptions.Active
        vlIsActive.ValueListItems.Add(vliIsActive)
        vliIsActive = New Infragistics.Win.ValueListItem
        vliIsActive.DisplayText = "N"
        vliIsActive.DataValue = RestrictionRule.IsActiveOptions.Closed
        vlIsActive.ValueListItems.Add(vliIsActive)

        gridRules.DisplayLayout.Bands(0).Columns("ResidentIsActive").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        gridRules.DisplayLayout.Bands(0).Columns("ResidentIsActive").ValueList = vlIsActive

    End Sub
    ''' <summary>
    ''' Both data sources are cleared first, so repeated calls do not duplicate rows. Display order
    ''' follows the order of the Add calls, not the Type numbers, which are stored exactly as given
    ''' with each name.
    ''' </summary>
    Private Sub LoadTotalTypes()
        Dim udr As Infragistics.Win.UltraWinDataSource.UltraDataRow

        udsTotals.Rows.Clear()
        udsPropertyTotals.Rows.Clear()

        udr = udsTotals.Rows.Add()
        udr.Item("Name") = "All Products"
        udr.Item("Type") = 6

        udr = udsTotals.Rows.Add()
        udr.Item("Name") = "Limited Products"
        udr.Item("Type") = 2

        udr = udsTotals.Rows.Add()
        udr.Item("Name") = "Limited Groups"
        udr.Item("Type") = 3

        udr = udsTotals.Rows.Add()
        udr.Item("Name") = "Unlimited Products"
        udr.Item("Type") = 4

        udr = udsTotals.Rows.Add()
        udr.Item("Name") = "Unlimited Groups"
        udr.Item("Type") = 5
        'This is for Property Groups added for CTX-1224
        udr = udsPropertyTotals.Rows.Add()
        udr.Item("Name") = "All Property Groups"
        udr.Item("Type") = 10
        udr = udsPropertyTotals.Rows.Add()
        udr.Item("Name") = "Limited Property Groups"
        udr.Item("Type") = 8
        udr = udsPropertyTotals.Rows.Add()
        udr.Item("Name") = "Unlimited Property Groups"
        udr.Item("Type") = 9

    End Sub
    ''' <summary>
    ''' Lists every restriction sorted by name, storing the Restriction object itself as each item's
    ''' value. i counts the items added, so it is the index of the current item. For example, with
    ''' restrictions A, B and C and B loaded, index 1 is selected.
    ''' </summary>
    Private Sub DisplayRestrictions()
        Dim sel As Infragistics.Win.ValueListItem
        Dim oRestriction As Restriction
        Dim i As Integer

        cmbRestrictions.Items.Clear()
        Restrictions.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each oRestriction In Restrictions
            sel = New Infragistics.Win.ValueListItem
            sel.DisplayText = oRestriction.Name
            sel.DataValue = oRestriction
            cmbRestrictions.Items.Add(sel)

            If Restriction IsNot Nothing AndAlso Restriction.RestrictionID = oRestriction.RestrictionID Then
                cmbRestrictions.SelectedIndex = i
            End If

            i += 1
        Next
        ' Removes the sort so the shared Restrictions list goes back to its unfiltered view for
        ' other code.
        Restrictions.DeactivateFilter()

        'Show first item on list if none selected...
        If cmbRestrictions.SelectedIndex < 0 Then
            ' Falls back to the first entry only when no ID matched and at least one item was
            ' added; an empty list leaves nothing selected.
            If i > 0 Then
                cmbRestrictions.SelectedIndex = 0
            End If
        End If

    End Sub
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Assumes the hosting form is a Form1; any other parent makes the CType throw.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)

    End Sub
    Private Function IsPageValid() As Boolean
        ' Starts as True; each failing check shows a message and returns False at once. Because
        ' the checks are ElseIf branches, entering the auto-post conflict branch skips the
        ' manual-assign branch, even when no conflicts were found.
        IsPageValid = True
        If IsNothing(Restriction) Then
            MsgBox("Select or create a restriction first.", vbExclamation, "No Restriction to Save")
            Return False
        ElseIf RestrictionRules.Count < 1 AndAlso IsAutoPostAutoAssignPost() Then
            MsgBox("Auto posted (Dates tab) restrictions that are auto assigned (Restriction tab) and run on any given day (Dates tab) require at least one rule to be enabled.", vbExclamation, "Rule Required")
            Return False
        ElseIf IsAutoPostAutoAssignPost() AndAlso GlobalSettings.UserOptions.CollectCommissaryEnabled Then
            Dim oemessage As String = ""
            oemessage = CheckAutoPostConflicts()
            If oemessage.Length > 0 Then
                MsgBox("Existing Auto Post Restrictions conflict with dates in this restriction" & vbCrLf & oemessage, vbExclamation, "Conflicted Dates")
                Return False
            End If
        ElseIf chkAutoPost.Checked AndAlso chkManualAssign.Checked AndAlso GlobalSettings.UserOptions.CollectCommissaryEnabled Then
            MsgBox("Auto Post Restrictions can not be Manually Assigned", vbExclamation, "Manual Assign on Auto Post")
            Return False
        End If
        If IsPageValid Then
            Dim oFacilities As New FacilityList
            oFacilities.DBFind(FacilityList.DBFindEnum.All, 0, True)
            ' The facility is required only for auto-posting restrictions when more than one
            ' facility exists. With a single facility this passes whatever is selected. AndAlso
            ' ensures cmbFacility.SelectedItem is read only in the case that needs it.
            If chkAutoPost.Checked AndAlso oFacilities.Count > 1 AndAlso cmbFacility.SelectedItem.DataValue = 0 Then
                MsgBox("Posting Restrictions must have a facility specified (Dates tab).", vbExclamation, "Posting Restrictions Facility")
                Return False
            End If

        End If

    End Function

End Class
