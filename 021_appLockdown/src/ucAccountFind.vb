' Implements a type-ahead account picker. Keystrokes decide when a new lookup is needed, and a
' short timer then runs FindResident or FindEmployer against libLockdown.FinancialEntityList.
' DisplayAccounts turns the matches into dropdown items, and AutoMatch preselects one as the user
' types. ResetDropDownItems loads fixed lists of site, bond and debit funds, employers or bondsmen
' into _Funds, usually through the timLoadDropDown timer that ResetDropdown starts. Selections are
' reported later by timSelectEvent, which raises AccountSelected with the _Committed flag and sets
' _SelectionPending so the search methods return at once while that event runs. The context menu
' built by CreateMenu toggles the closed, merged, fuzzy and all-facility options, and each toggle
' stores its flag and reloads the fixed lists.
Imports Infragistics.Win

Partial Public Class ucAccountFind


    ''' <summary>
    ''' Chosen by FindResident and FindEmployer from the shape of the typed text and passed on to
    ''' DisplayAccounts, where ByID lets inactive entities through even when DisplayInactive is off.
    ''' </summary>
    Private Enum SearchType
        ByID = 0
        ByLastName
        ByName
    End Enum
    ''' <summary>
    ''' These three menu items are built in the constructor and have no WithEvents, so their click
    ''' handlers are attached there with AddHandler. CreateMenu reattaches the same objects each
    ''' time it rebuilds the menu, so they keep their handlers and enabled state.
    ''' </summary>
    Private _mnuMergedAccounts As System.Windows.Forms.MenuItem
    Private _mnuFuzzySearch As System.Windows.Forms.MenuItem
    Private _mnuRestrictedAccounts As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Set by KeyPress when the typed text no longer matches the selected item. Enter or Leave then
    ''' runs a search instead of accepting the current selection. Both search methods clear it
    ''' before their guards, so it is dropped even when the search is skipped.
    ''' </summary>
    Private _bSearchNeeded As Boolean
    ''' <summary>
    ''' These flags pick which kinds of entities are listed. The site, bond, debit, employer and
    ''' bondsman flags make ResetDropDownItems preload _Funds. The resident and employer flags also
    ''' decide which search Enter runs, and DisplayAccounts checks every entity against all of them.
    ''' </summary>
    Private _bShowSiteFunds As Boolean = False
    Private _bShowBondSiteFunds As Boolean = False
    ''' <summary>
    ''' Defaults to True, so the forfeiture fund passes IncludeFund unless a caller turns this off.
    ''' </summary>
    Private _bShowAccountForfeitureSiteFunds As Boolean = True
    Private _bShowResidents As Boolean = True
    Private _bShowEmployers As Boolean = False
    Private _bShowDebitFunds As Boolean = False
    Private _bShowBondsmen As Boolean = False
    ''' <summary>
    ''' Records whether the listed items are the preloaded site funds: set to _bShowSiteFunds after
    ''' a reload and to False whenever a search fills the list.
    ''' </summary>
    Private _bSiteFundsShowing As Boolean = False
    ''' <summary>
    ''' True only while timSelectEvent_Tick raises AccountSelected. FindResident and FindEmployer
    ''' return immediately while it is set, so a handler that changes the text cannot start a nested
    ''' search.
    ''' </summary>
    Private _SelectionPending As Boolean = False
    ''' <summary>
    ''' EntityID of the last entity reported through AccountSelected, with 0 meaning none yet. Leave
    ''' compares against it, so leaving with the same item still selected does not report it again.
    ''' </summary>
    Private _LastEntityID As Integer = 0
    ''' <summary>
    ''' Holds the preloaded funds, employers and bondsmen. ResetDropDownItems refills it, and when
    ''' site funds are shown the search methods list its prefix matches in bold ahead of their
    ''' results.
    ''' </summary>
    Private _Funds As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Passed with AccountSelected to mark a confirmed choice: Enter, Leave, a committed selection
    ''' or a single search hit. timSelectEvent_Tick resets it to False after each raise.
    ''' </summary>
    Private _Committed As Boolean = False
    Private _DisplayInactive As Boolean = False
    Private _DisplayMerged As Boolean = False
    Private _FuzzySearch As Boolean = False
    ''' <summary>
    ''' Count of typed characters, not counting the autocompleted selection, that triggers a name
    ''' lookup. KeyPress runs before the key is inserted, so with 3 the lookup starts when a fourth
    ''' letter is typed after 'SMI', and the timer then searches 'SMIT'.
    ''' </summary>
    Private _SearchChars As Integer = 3
    ''' <summary>
    ''' When True, Enter on a selected item moves focus to the next control, and Leave then reports
    ''' the item. When False, Enter closes the list and reports through timSelectEvent directly.
    ''' </summary>
    Private _AutoSelectNextControl As Boolean = True
    Private _bShowAllAccounts As Boolean = False
    ''' <summary>
    ''' When False, CreateMenu adds only the all-facilities item.
    ''' </summary>
    Private _bShowFullMenu As Boolean = True
    Private _bAllowAllIDSearches As Boolean = True
    Private _bContextMenuDisabled As Boolean = False
    ''' <summary>
    ''' Hides the merged-accounts item in CreateMenu. It does not change _DisplayMerged, so an
    ''' earlier setting still applies to searches.
    ''' </summary>
    Private _bExcludeMergedAccounts As Boolean = False
    ''' <summary>
    ''' Read only by ResetDropDownItems, which drops the gift card fund from the site funds while
    ''' this is True.
    ''' </summary>
    Private _bExcludeGiftCardFund As Boolean = False


    ''' <summary>
    ''' Rebuilds mnuAcctFind from the current flags, copying them into the checked state of the
    ''' three code-built items. It must run after the constructor has created those items, because
    ''' it sets their properties. The all-facilities item is always added, last, and it is the only
    ''' item added when the full menu is off.
    ''' </summary>
    Public Sub CreateMenu()
        ' Clearing first lets setters such as ShowFullMenu and ExcludeMergedAccounts call this
        ' again without adding duplicate items.
        mnuAcctFind.MenuItems.Clear()
        _mnuMergedAccounts.Checked = Me._DisplayMerged
        _mnuMergedAccounts.Index = 2
        _mnuMergedAccounts.Text = "Merged Accounts"
        _mnuFuzzySearch.Checked = Me._FuzzySearch
        _mnuFuzzySearch.Index = 3
        _mnuFuzzySearch.Text = "Sounds Like Search"
        _mnuRestrictedAccounts.Checked = Me._bShowAllAccounts
        _mnuRestrictedAccounts.Index = 4
        _mnuRestrictedAccounts.Text = "Search All Facilities"

        If Me._bShowFullMenu = True Then
            Me.mnuAcctFind.MenuItems.Add(mnuOpenAccounts)
            Me.mnuAcctFind.MenuItems.Add(mnuClosedAccounts)
            If Not Me._bExcludeMergedAccounts Then
                Me.mnuAcctFind.MenuItems.Add(_mnuMergedAccounts)
            End If
            Me.mnuAcctFind.MenuItems.Add(_mnuFuzzySearch)
        End If
        Me.mnuAcctFind.MenuItems.Add(_mnuRestrictedAccounts)

    End Sub

    ''' <summary>
    ''' The three menu fields must be created before CreateMenu runs, because CreateMenu sets their
    ''' properties and adds them to the menu.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me._mnuMergedAccounts = New System.Windows.Forms.MenuItem()
        Me._mnuFuzzySearch = New System.Windows.Forms.MenuItem()
        Me._mnuRestrictedAccounts = New System.Windows.Forms.MenuItem()
        Me.CreateMenu()
        AddHandler Me._mnuMergedAccounts.Click, AddressOf mnuMergedAccounts_Click
        AddHandler Me._mnuFuzzySearch.Click, AddressOf mnuFuzzySearch_Click
        AddHandler Me._mnuRestrictedAccounts.Click, AddressOf mnuRestrictedAccounts_Click
    End Sub


#Region " Public methods "
    ''' <summary>
    ''' When False, FindResident's entity-ID and alternate-ID lookups go through DBFindByRestriction
    ''' with the restriction list instead of the unrestricted DBFind.
    ''' </summary>
    Public Property AllowAllIDSearches() As Boolean
        Get
            Return Me._bAllowAllIDSearches
        End Get
        Set(ByVal Value As Boolean)
            Me._bAllowAllIDSearches = Value
        End Set
    End Property
    ''' <summary>
    ''' Changed only by the all-facilities menu item. While it is False, FindResident loads the
    ''' primary resident restriction before each search.
    ''' </summary>
    Public ReadOnly Property ShowAllAccounts() As Boolean
        Get
            Return Me._bShowAllAccounts
        End Get
    End Property

    Public Property AutoSelectNextControl() As Boolean
        Get
            Return Me._AutoSelectNextControl
        End Get
        Set(ByVal Value As Boolean)
            Me._AutoSelectNextControl = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the closed-accounts menu check in step but does not reload the list, unlike
    ''' the menu click. The new value applies at the next search or reload.
    ''' </summary>
    Public Property DisplayInactive() As Boolean
        Get
            Return Me._DisplayInactive
        End Get
        Set(ByVal Value As Boolean)
            Me._DisplayInactive = Value
            Me.mnuClosedAccounts.Checked = Value
        End Set
    End Property

    ''' <summary>
    ''' Like DisplayInactive, these two setters sync their menu check without reloading. They only
    ''' choose which DBFind variant the next name search uses.
    ''' </summary>
    Public Property DisplayMerged() As Boolean
        Get
            Return Me._DisplayMerged
        End Get
        Set(ByVal Value As Boolean)
            Me._DisplayMerged = Value
            Me._mnuMergedAccounts.Checked = Value
        End Set
    End Property

    Public Property FuzzySearch() As Boolean
        Get
            Return Me._FuzzySearch
        End Get
        Set(ByVal Value As Boolean)
            Me._FuzzySearch = Value
            Me._mnuFuzzySearch.Checked = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing any of the three fund flags closes the list and schedules a reload through
    ''' ResetDropdown. The other Show flags take effect only at the next reload, for example on
    ''' Enter, or at the next search.
    ''' </summary>
    Public Property ShowSiteFunds() As Boolean
        Get
            Return Me._bShowSiteFunds
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowSiteFunds = Value
            Me.ResetDropdown()
        End Set
    End Property
    Public Property ShowBondSiteFunds() As Boolean
        Get
            Return Me._bShowBondSiteFunds
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowBondSiteFunds = Value
            Me.ResetDropdown()
        End Set
    End Property
    Public Property ShowAccountForfeitureSiteFunds() As Boolean
        Get
            Return Me._bShowAccountForfeitureSiteFunds
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowAccountForfeitureSiteFunds = Value
            Me.ResetDropdown()
        End Set
    End Property
    ''' <summary>
    ''' Affects ResetDropDownItems and DisplayAccounts only; no reload is scheduled here.
    ''' </summary>
    Public Property ShowBondsmen() As Boolean
        Get
            Return Me._bShowBondsmen
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowBondsmen = Value
        End Set
    End Property
    Public Property ShowDebitFunds() As Boolean
        Get
            Return Me._bShowDebitFunds
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowDebitFunds = Value
        End Set
    End Property
    Public Property ShowResidents() As Boolean
        Get
            Return Me._bShowResidents
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowResidents = Value
        End Set
    End Property
    Public Property ShowEmployers() As Boolean
        Get
            Return Me._bShowEmployers
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowEmployers = Value
        End Set
    End Property

    ''' <summary>
    ''' The menu is rebuilt only while the context menu is enabled. While it is disabled, the new
    ''' value waits for the next CreateMenu call.
    ''' </summary>
    Public Property ShowFullMenu() As Boolean
        Get
            Return Me._bShowFullMenu
        End Get
        Set(ByVal Value As Boolean)
            Me._bShowFullMenu = Value
            If Not Me._bContextMenuDisabled Then
                Me.CreateMenu()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only items in the menu at the time of the call are enabled or disabled. ShowFullMenu and
    ''' ExcludeMergedAccounts skip their rebuild while this is True, so the menu keeps the contents
    ''' it had when it was disabled.
    ''' </summary>
    Public Property ContextMenuDisabled() As Boolean
        Get
            Return Me._bContextMenuDisabled
        End Get
        Set(ByVal Value As Boolean)
            Me._bContextMenuDisabled = Value
            If Me._mnuAcctFind IsNot Nothing Then
                For Each mitm As MenuItem In Me._mnuAcctFind.MenuItems
                    mitm.Enabled = Not Me._bContextMenuDisabled
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' These write-only setters enable or disable one menu item each, without touching the search
    ''' flag behind it, so a checked option stays in force.
    ''' </summary>
    Public WriteOnly Property SearchAllFacilitiesDisabled() As Boolean
        Set(ByVal Value As Boolean)
            Me._mnuRestrictedAccounts.Enabled = Not Value
        End Set
    End Property
    Public WriteOnly Property SearchInactiveDisabled() As Boolean
        Set(ByVal Value As Boolean)
            Me.mnuClosedAccounts.Enabled = Not Value
        End Set
    End Property
    Public WriteOnly Property SearchMergedDisabled() As Boolean
        Set(ByVal Value As Boolean)
            Me._mnuMergedAccounts.Enabled = Not Value
        End Set
    End Property

    Public Property ExcludeMergedAccounts() As Boolean
        Get
            Return Me._bExcludeMergedAccounts
        End Get
        Set(ByVal Value As Boolean)
            Me._bExcludeMergedAccounts = Value
            If Not Me._bContextMenuDisabled Then
                Me.CreateMenu()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read only by ResetDropDownItems, so a change applies at the next reload.
    ''' </summary>
    Public Property ExcludeGiftCardFund() As Boolean
        Get
            Return Me._bExcludeGiftCardFund
        End Get
        Set(ByVal Value As Boolean)
            Me._bExcludeGiftCardFund = Value
        End Set
    End Property

#End Region

#Region " Public events "
    ''' <summary>
    ''' Handles typing. Enter accepts the selection, runs a pending search or reports a missing
    ''' account. Backspace, space and comma keep the 'Last,  First' separator of a comma and two
    ''' spaces intact. Digits are capped at ResidentIDDigits, and any other key may flag a search
    ''' and start timFindResidentList. Where the handler rewrites Text itself, it sets e.Handled so
    ''' the key is not also inserted.
    ''' </summary>
    Private Sub ucAccountFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        System.Diagnostics.Debug.WriteLine("KeyPress : SearchNeeded = " & Me._bSearchNeeded.ToString)
        System.Diagnostics.Debug.Flush()
        ' Both values are captured before the key is applied. NewText is the typed part without
        ' the autocompleted selection, for example 'SMI' from 'SMITH' with 'TH' selected, and it
        ' stays empty when the whole text is selected.
        Dim OrigText As String = Me.Text
        Dim NewText As String = ""
        If Me.SelectionLength < Me.Text.Length Then
            NewText = Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' A pending search takes priority over the selected item. Residents are checked before
            ' employers, so with both flags on only FindResident runs.
            If Me._bSearchNeeded And Me.ShowResidents Then  'make sure this is the proper search
                ' With an item already selected and fewer than 3 typed characters, Enter just
                ' accepts the item and moves on. Otherwise the typed prefix, without the
                ' autocompleted tail, is searched, and a single hit is selected and committed.
                If Me.SelectedIndex >= 0 And (Me.TextLength - Me.SelectionLength) < 3 Then
                    Me._bSearchNeeded = False
                    If Me._AutoSelectNextControl Then
                        Me.Parent.SelectNextControl(Me, True, True, False, True)
                    End If
                Else
                    Dim SearchField As String = ""
                    If Me.SelectionLength < Me.Text.Length Then
                        SearchField = Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength)
                    Else
                        SearchField = Me.Text
                    End If
                    FindResident(SearchField, True, True)
                End If
            ElseIf Me._bSearchNeeded And Me.ShowEmployers Then  'make sure this is the proper search
                If Me.SelectedIndex >= 0 And (Me.TextLength - Me.SelectionLength) < 3 Then
                    Me._bSearchNeeded = False
                    If Me._AutoSelectNextControl Then
                        Me.Parent.SelectNextControl(Me, True, True, False, True)
                    End If
                Else
                    Dim SearchField As String = ""
                    If Me.SelectionLength < Me.Text.Length Then
                        SearchField = Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength)
                    Else
                        SearchField = Me.Text
                    End If
                    FindEmployer(SearchField, True, True)
                End If
            Else
                ' No search is pending. A selected item is accepted either by moving focus, after
                ' which Leave reports it, or by closing the list and starting timSelectEvent with
                ' _Committed set.
                If Me.SelectedIndex >= 0 Then
                    If Me._AutoSelectNextControl Then
                        Me.Parent.SelectNextControl(Me, True, True, False, True)
                    Else
                        Me.CloseUp()
                        Me._Committed = True
                        Me.timSelectEvent.Enabled = True
                    End If
                Else
                    ' Nothing is selected. With site funds shown the list is reloaded. Otherwise a
                    ' non-empty list is opened, and an empty one raises ResidentNotFound with the
                    ' text, letters stripped when that option is on and the text contains digits.
                    If Me._bShowSiteFunds Then
                        Me.ResetDropdown()
                    Else
                        If Me.Items.Count > 0 Then
                            Me.DropDown()
                        Else
                            Dim vstrSearchCriteria As String = Me.Text
                            If libLockdown.Globals.GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch() Then
                                If modGeneral.ContainsDigits(vstrSearchCriteria) Then
                                    vstrSearchCriteria = modGeneral.StripLetters(vstrSearchCriteria)
                                End If
                            End If
                            RaiseEvent ResidentNotFound(vstrSearchCriteria)
                        End If
                    End If
                End If
            End If
            ' Enter is always consumed and clears the pending flag, including after a search has
            ' run.
            e.Handled = True
            Me._bSearchNeeded = False
        Else
            'be sure deletes remove the ",  " at the end of last name 
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                ' Backspace right after the separator removes all three of its characters at once.
                ' For example, typed 'SMITH,  ' becomes 'SMITH', and AutoSelectAfterChange
                ' rematches it. The text must be longer than 3 characters, so a bare ',  ' is left
                ' to the control.
                If NewText.Length > 3 Then
                    If NewText.Substring(NewText.Length - 3) = ",  " Then
                        Me.Text = NewText.Substring(0, NewText.Length - 3)
                        Me.AutoSelectAfterChange(OrigText)
                        e.Handled = True
                    End If
                End If
            End If

            ' A space right after the separator is swallowed. A space right after a bare comma
            ' pads it to the two-space separator instead of inserting a single space.
            If e.KeyChar.ToString = " " Then
                If NewText.Length > 3 Then
                    If NewText.Substring(NewText.Length - 3) = ",  " Then
                        e.Handled = True
                    End If
                    If NewText.Length > 3 Then
                        If NewText.Substring(NewText.Length - 1) = "," Then
                            Me.AppendText("  ")
                            Me.SelectionStart = Me.Text.Length
                            Me.AutoSelectAfterChange(OrigText)
                            e.Handled = True
                        End If
                    End If
                End If
            End If


            ' A comma always ends up as the separator. With autocompleted text selected and a
            ' comma already present, it only moves the selection past the separator: for 'SMITH,
            ' JOHN', IndexOf gives 5, so the selection starts at 8 with length 12 - 5 - 3 = 4,
            ' selecting 'JOHN'. With no comma, the selection is replaced by the separator; with no
            ' selection, the separator is appended.
            If e.KeyChar.ToString = "," Then
                Dim vintSelectionLen As Integer = Me.SelectionLength
                If vintSelectionLen > 0 Then
                    Dim vintCursoPos As Integer = Me.Text.IndexOf(",")
                    If vintCursoPos >= 0 Then
                        'after the comma...skip past ",  "
                        Me.Select(vintCursoPos + 3, (Me.Text.Length - vintCursoPos - 3))
                        e.Handled = True
                    Else
                        Me.Text = Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength) & ",  "
                        Me.SelectionStart = Me.Text.Length
                        Me.AutoSelectAfterChange(OrigText)
                        e.Handled = True
                    End If
                Else
                    Me.AppendText(",  ")
                    Me.SelectionStart = Me.Text.Length
                    Me.AutoSelectAfterChange(OrigText)
                    e.Handled = True
                End If
            End If

            ' A digit typed into empty text, or after a trailing digit, with nothing selected
            ' counts as part of an ID and is never looked up while typing.
            If Me.SelectionLength < 1 AndAlso IsNumeric(e.KeyChar.ToString) AndAlso (Me.Text.Trim.Length < 1 OrElse IsNumeric(Me.Text.Trim.Substring(Me.Text.Trim.Length - 1))) Then
                Dim vstrSearchCriteria As String = Me.Text
                If libLockdown.Globals.GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch() Then
                    vstrSearchCriteria = modGeneral.StripLetters(vstrSearchCriteria)
                End If
                ' The key is refused with a beep once the text, letters stripped if the option is
                ' on, would exceed ResidentIDDigits. For example, with 6 digits allowed and
                ' '123456' typed, a seventh digit gives 6 + 1 > 6 and is rejected.
                If vstrSearchCriteria.Length + 1 > libLockdown.Globals.GlobalSettings.UserOptions.ResidentIDDigits Then
                    Beep()
                    e.Handled = True
                Else
                    Me._bSearchNeeded = True
                End If
            Else
                ' A new search is flagged while fewer than _SearchChars characters are typed, or
                ' once the text no longer equals the selected item's text (or no item is selected).
                If Me.Text.Trim.Length - Me.SelectionLength < Me._SearchChars _
                    OrElse (Me.SelectedIndex < 0 OrElse Me.Text <> Me.SelectedItem.DisplayText) _
                Then
                    ' Any other key flags a search, so Enter or Leave will search rather than
                    ' accept a stale selection.
                    Me._bSearchNeeded = True
                End If
                'don't load on backspace
                If e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) AndAlso (Me.Text.Trim.Length - Me.SelectionLength = _SearchChars AndAlso modGeneral.ContainsDigits(Me.Text) = False) Then
                    ' Backspace never starts a lookup, and text containing digits is left for
                    ' Enter or Leave rather than searched as a name.
                    Me.timFindResidentList.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Used after KeyPress rewrites Text itself. It puts the caret at the end, preselects the first
    ''' item that matches the new text, and starts a lookup only if the text before the change had
    ''' at most _SearchChars non-blank characters. For example, 'LEE' (3) starts one and 'SMITH' (5)
    ''' does not.
    ''' </summary>
    Private Sub AutoSelectAfterChange(ByVal OrigText As String)
        Me.SelectionStart = Me.Text.Length
        Me.AutoMatch(0)
        If Not OrigText.Trim.Length > Me._SearchChars Then
            Me.timFindResidentList.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Leaving the control runs a pending search on the full text with auto-select. Only
    ''' FindResident is called here, and it returns at once when residents are not shown. Otherwise
    ''' a selected item is reported only if its EntityID differs from the last one reported, and
    ''' text with no selected item is cleared. The designer check keeps all of this from running at
    ''' design time.
    ''' </summary>
    Private Sub ucAccountFind_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If ComponentModel.LicenseManager.UsageMode <> ComponentModel.LicenseUsageMode.Designtime Then
            If Me._bSearchNeeded Then
                FindResident(Me.Text, True, True)
                Me._bSearchNeeded = False
            Else
                If Me.SelectedIndex >= 0 Then
                    If Me._LastEntityID < 1 Then
                        Me._LastEntityID = DirectCast(Me.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID
                        Me._Committed = True
                        Me.timSelectEvent.Enabled = True
                        System.Diagnostics.Debug.WriteLine("Leave (Nothing)")
                        System.Diagnostics.Debug.Flush()
                    Else
                        If DirectCast(Me.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID <> Me._LastEntityID Then
                            Me._Committed = True
                            Me.timSelectEvent.Enabled = True
                            System.Diagnostics.Debug.WriteLine("Leave (Something)")
                            System.Diagnostics.Debug.Flush()
                        End If
                    End If
                Else
                    Me.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the listed item with the given EntityID and marks the choice committed, but does not
    ''' start timSelectEvent itself. If several items share the ID the last one wins, and nothing
    ''' changes when none matches.
    ''' </summary>
    Public Sub FindSiteFund(ByVal EntityID As Integer)
        Dim vitemItem As ValueListItem
        Dim ventEntity As libLockdown.FinancialEntity
        Dim vintIndex As Integer
        Dim vblnFound As Boolean = False

        For Each vitemItem In Me.Items
            ventEntity = CType(vitemItem.DataValue, libLockdown.FinancialEntity)
            If ventEntity.EntityID = EntityID Then
                Me.SelectedItem = vitemItem
                vblnFound = True
            End If
            vintIndex += 1
        Next

        If vblnFound Then
            Me._Committed = True
        End If
    End Sub

    ''' <summary>
    ''' Employer counterpart of FindResident. Text with a colon, or ending in a digit once hyphens
    ''' are removed, counts as an ID; anything else is a name, taken as the part before the first
    ''' comma. Only name searches reach the database here, so ID-shaped text returns without
    ''' changing the list.
    ''' </summary>
    Public Sub FindEmployer(ByVal SearchField As String, ByVal IsActive As Boolean, ByVal AutoSelect As Boolean)
        Dim vSearchType As SearchType = SearchType.ByID
        Dim vstrIDSearch As String = ""
        Dim vstrNameSearch As String = ""
        Dim vblnMatchAll As Boolean
        Dim Entities As New libLockdown.FinancialEntityList

        Me._bSearchNeeded = False
        If Me._SelectionPending = True Or Me._bShowEmployers = False Then
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'Check to see if the search reduces to an ID
        Dim vstrIDPart() As String = SearchField.Split(":"c)
        ' Text containing a colon is matched exactly on what follows the first colon, for example
        ' '42' from 'ACME : 42'. vblnMatchAll then keeps the list closed after loading.
        If vstrIDPart.GetUpperBound(0) > 0 Then
            vstrIDSearch = vstrIDPart(1).Trim
            vSearchType = SearchType.ByID
            vblnMatchAll = True     'Exact search
        Else
            'Meet in-between
            Dim vstrTemp As String = SearchField.Replace("-", "").Trim
            If vstrTemp.Length > 0 AndAlso IsNumeric(vstrTemp.Substring(vstrTemp.Length - 1)) Then
                vstrIDSearch = vstrTemp.Trim
                vSearchType = SearchType.ByID
            Else
                vSearchType = SearchType.ByName
                Dim vstra() As String = vstrTemp.Split(","c)
                vstrNameSearch = vstra(0).Trim
            End If
        End If

        If Trim(vstrNameSearch).Length > 0 Then
            ' The first call passes IsActive True, which searches active records only unless
            ' inactive display is on. An empty result recurses once with IsActive False to search
            ' all records. When DisplayInactive is on, the first call already searches all
            ' records, so the retry repeats the same search.
            If IsActive And Not Me._DisplayInactive Then
                If Me._DisplayMerged Then
                    If Me._FuzzySearch Then
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameActiveOnlyLikeMergeFuzzy, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    Else
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameActiveOnlyLikeMerge, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    End If
                Else
                    If Me._FuzzySearch Then
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameActiveOnlyLikeFuzzy, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    Else
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameActiveOnlyLike, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    End If
                End If
            Else
                If Me._DisplayMerged Then
                    If Me._FuzzySearch Then
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameAllLikeMergeFuzzy, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    Else
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameAllLikeMerge, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    End If
                Else
                    If Me._FuzzySearch Then
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.NameAllLikeFuzzy, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    Else
                        Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityName, vstrNameSearch, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
                    End If
                End If
            End If
            ' Sorts the results by name, then first name, before they are displayed.
            Entities.ActivateFilter("", "Name ASC, FirstName ASC", DataViewRowState.CurrentRows)
        Else
            Exit Sub
        End If

        ' Multiple hits refresh the list only while the user is editing. No hits retry inactive
        ' records once and then report. Exactly one hit is listed and, when AutoSelect is set,
        ' selected and committed.
        Me._bSiteFundsShowing = False
        'set the candidate list, then select if only one is chosen
        If Entities.Count > 1 Then
            If Me.IsInEditMode Then
                ' The typed prefix and selection length are saved before the list is reloaded,
                ' then written back so AutoMatch can reselect with the same tail. With site funds
                ' shown, funds whose names start with the prefix come first in bold, and the
                ' results are appended without clearing.
                Dim strTextBeforeAdd As String = Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength)
                Dim vintSelectLength As Integer = Me.SelectionLength
                If Me._bShowSiteFunds Then
                    Me.DisplayAccounts(Me._Funds, True, True, strTextBeforeAdd, vSearchType)
                    Me.DisplayAccounts(Entities, False, False, "", vSearchType)
                Else
                    Me.DisplayAccounts(Entities, True, False, "", vSearchType)
                End If
                Me.Text = strTextBeforeAdd
                Me.AutoMatch(vintSelectLength)
                If Not vblnMatchAll Then
                    Me.DropDown()
                End If

                'make sure the cursor goes to the end of what user has typed
                If Me.SelectedIndex < 0 Then
                    ' With nothing matched, the caret goes after the typed text. With a match, the
                    ' autocompleted tail after the typed prefix is selected so the next key
                    ' replaces it.
                    Me.Select(Me.Text.Length, 0)
                Else
                    If Me.Text.Length > strTextBeforeAdd.Length Then
                        Me.Select(strTextBeforeAdd.Length, Me.Text.Length - strTextBeforeAdd.Length)
                    End If
                End If

            End If
        ElseIf Entities.Count < 1 Then
            If IsActive Then
                'no accounts right now...try looking for inactive employers
                Me.FindEmployer(SearchField, False, AutoSelect)
            Else
                ' Reached only on the inactive pass. An item that is already selected is accepted;
                ' otherwise ResidentNotFound reports the raw search text.
                If AutoSelect Then
                    If Me.SelectedIndex >= 0 Then
                        Me.CloseUp()
                        Me._Committed = True
                        Me.timSelectEvent.Enabled = True
                    Else
                        RaiseEvent ResidentNotFound(SearchField)
                    End If
                End If
            End If
        Else
            ' A single hit replaces the list. With AutoSelect it is selected, the list is closed
            ' and timSelectEvent reports it as committed.
            DisplayAccounts(Entities, True, False, "", vSearchType)
            If AutoSelect Then
                Me.SelectedIndex = 0
                Me.CloseUp()
                Me._Committed = True
                Me.timSelectEvent.Enabled = True
                System.Diagnostics.Debug.WriteLine("Find")
                System.Diagnostics.Debug.Flush()
            End If
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Resolves the text to an ID search or a last-name search and fills the list. ID text is tried
    ''' as a booking ID when that option is on, then as an entity ID, then as an alternate ID, and
    ''' finally as an SSN pattern for short entries when advanced entry search is on. Name text uses
    ''' one of eight last-name searches chosen by the active, merged and fuzzy flags. Unless all
    ''' facilities are searched, the primary resident restriction limits the restricted searches.
    ''' </summary>
    Public Sub FindResident(ByVal SearchField As String, ByVal IsActive As Boolean, ByVal AutoSelect As Boolean)

        Dim vSearchType As SearchType = SearchType.ByID
        Dim vstrIDSearch As String = ""
        Dim vstrNameSearch As String = ""
        Dim vblnMatchAll As Boolean
        Dim Residents As New libLockdown.FinancialEntityList
        Dim Restrictions As libLockdown.RestrictionList


        ' When all facilities are searched, Restrictions stays Nothing, and that is the value
        ' DBFindByRestriction then receives.
        If Not Me._bShowAllAccounts Then
            Restrictions = New libLockdown.RestrictionList
            Restrictions.dbfind(libLockdown.RestrictionList.DBFindEnum.ByID, libLockdown.Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
        End If

        Me._bSearchNeeded = False
        If Me._SelectionPending = True Or Me._bShowResidents = False Then
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'Check to see if the search reduces to an ID
        Dim vstrIDPart() As String = SearchField.Split(":"c)
        ' Colon text is an exact ID match on the part after the first colon, and it keeps the list
        ' closed.
        If vstrIDPart.GetUpperBound(0) > 0 Then
            vstrIDSearch = vstrIDPart(1).Trim
            vSearchType = SearchType.ByID
            vblnMatchAll = True     'Exact search
        Else
            'Meet in-between

            Dim vstrTemp As String = String.Empty
            ' With the hyphen option on, only the part before the first hyphen is kept, untrimmed,
            ' so '1234-2' gives '1234'. Otherwise hyphens are removed and the text trimmed, so
            ' '1234-2' gives '12342'.
            If libLockdown.Globals.GlobalSettings.UserOptions.StripCharactersAfterHyphenIDOnSearch() Then
                vstrTemp = SearchField.Split("-"c)(0)
            Else
                vstrTemp = SearchField.Replace("-", "").Trim
            End If

            ' Purely numeric text is an ID, and Text is rewritten to the cleaned value.
            If IsNumeric(vstrTemp) Then
                Me.Text = vstrTemp
                vstrIDSearch = vstrTemp.Trim
                vSearchType = SearchType.ByID
            Else
                ' Otherwise, text with any digit is still treated as an ID, with letters stripped
                ' first when that option is on. Only text without digits becomes a last-name
                ' search, on the part before the first comma of the original input: 'SMITH,  JOHN'
                ' searches 'SMITH'.
                If libLockdown.Globals.GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch() Then
                    If modGeneral.ContainsDigits(vstrTemp) Then
                        vstrTemp = modGeneral.StripLetters(vstrTemp)
                    End If
                End If

                If vstrTemp.Length > 0 AndAlso modGeneral.ContainsDigits(vstrTemp) Then
                    vstrIDSearch = vstrTemp.Trim
                    vSearchType = SearchType.ByID
                Else
                    vSearchType = SearchType.ByLastName
                    vstrTemp = SearchField.Trim
                    Dim vstra() As String = vstrTemp.Split(","c)
                    vstrNameSearch = vstra(0).Trim

                End If
            End If

        End If


        If vSearchType = SearchType.ByID Then
            ' A numeric ID below 1 clears the box and stops without searching.
            If IsNumeric(vstrIDSearch) AndAlso CLng(vstrIDSearch) < 1 Then
                Me.Text = ""
                Return
            End If

            ' When booking-ID search is on and finds something, the entity-ID lookup below is
            ' skipped.
            If libLockdown.Globals.GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch() Then
                Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.BookingID, vstrIDSearch) 'get all accounts for resident

            End If
            'if i find the resident by their bookingId, don't look for their entityid
            If Not libLockdown.Globals.GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch() OrElse (libLockdown.Globals.GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch() AndAlso Residents.Count < 1) Then
                ' Get Resident Entity ID to auto find by alt. IDs
                If IsNumeric(vstrIDSearch) AndAlso Not (vstrIDSearch.Length <> vstrIDSearch.Trim("."c).Length OrElse vstrIDSearch.Length <> vstrIDSearch.Trim("$"c).Length) Then

                    ' Reached only when the ID has no leading or trailing '.' or '$', so values
                    ' such as '12.' are not tried as entity IDs. They still fall through to the
                    ' alternate-ID lookup.
                    If Me._bAllowAllIDSearches Then
                        Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, vstrIDSearch) 'get all accounts for resident
                    Else
                        Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, vstrIDSearch, Nothing, Nothing, Restrictions)
                    End If

                End If
            End If

            ' The alternate-ID lookup runs whenever nothing has been found yet, whichever earlier
            ' lookups ran.
            If Residents.Count < 1 Then
                'not found by entityId..look for it by alt. id
                If Me._bAllowAllIDSearches Then
                    Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.Alt_ID, vstrIDSearch)
                Else
                    Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.Alt_ID, vstrIDSearch, Nothing, Nothing, Restrictions)
                End If
                If Residents.Count < 1 Then
                    If libLockdown.Globals.GlobalSettings.UserOptions.ResidentAdvancedEntrySearch() Then
                        ' The SSN search is tried only for entries shorter than
                        ' ResidentIDMinDigits, and always through the restriction list. The
                        ' wildcard goes before the digits or, with the reverse option, after them,
                        ' so '1234' becomes '%1234' or '1234%'.
                        If vstrIDSearch.Length < libLockdown.Globals.GlobalSettings.UserOptions.ResidentIDMinDigits() Then
                            Dim vstrAdvancedSearchString = ""
                            'If its middle or beggining match
                            If libLockdown.Globals.GlobalSettings.UserOptions.ReverseAdvancedSearchOnEntry() Then
                                vstrAdvancedSearchString = vstrIDSearch & "%"
                            Else
                                vstrAdvancedSearchString = "%" & vstrIDSearch
                            End If
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.SSNAdvanced, vstrAdvancedSearchString, Nothing, Nothing, Restrictions)
                        End If
                    End If

                End If
            End If
            ' This filter and sort apply only to ID results. Users without ViewClosedAccounts see
            ' active records only, while name searches rely on the variant chosen below instead.
            If Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.ViewClosedAccounts) Then
                'Only search active sessions if the user is not allowed (in term of access flag)
                Residents.ActivateFilter("IsActive = True", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            Else
                'User gets everything
                Residents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            End If
        Else
            If Trim(vstrNameSearch).Length > 0 Then
                ' The same active/all, merged and fuzzy choice as FindEmployer, but every variant
                ' goes through the restriction list.
                If IsActive And Not Me._DisplayInactive Then
                    If Me._DisplayMerged Then
                        If Me._FuzzySearch Then
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameActiveOnlyLikeMergeFuzzy, vstrNameSearch, Nothing, Nothing, Restrictions)
                        Else
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameActiveOnlyLikeMerge, vstrNameSearch, Nothing, Nothing,
                                    Restrictions)
                        End If
                    Else
                        If Me._FuzzySearch Then
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameActiveOnlyLikeFuzzy, vstrNameSearch, Nothing, Nothing, Restrictions)
                        Else
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameActiveOnlyLike, vstrNameSearch, Nothing, Nothing, Restrictions)
                        End If
                    End If
                Else
                    If Me._DisplayMerged Then
                        If Me._FuzzySearch Then
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameAllLikeMergeFuzzy, vstrNameSearch, Nothing, Nothing, Restrictions)
                        Else
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameAllLikeMerge, vstrNameSearch, Nothing, Nothing, Restrictions)
                        End If
                    Else
                        If Me._FuzzySearch Then
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameAllLikeFuzzy, vstrNameSearch, Nothing, Nothing, Restrictions)
                        Else
                            Residents.DBFindByRestriction(True, libLockdown.FinancialEntityList.DBFindEnum.LastNameAllLike, vstrNameSearch, Nothing, Nothing, Restrictions)
                        End If
                    End If
                End If
                Residents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            Else
                Exit Sub
            End If
        End If

        ' The outcome matches FindEmployer with two differences. The inactive retry happens only
        ' for users allowed to view closed accounts. ResidentNotFound gets the text with letters
        ' stripped when the option is on and the text contains digits.
        Me._bSiteFundsShowing = False
        'set the candidate list, then select if only one is chosen
        If Residents.Count > 1 Then
            If Me.IsInEditMode Then
                Dim New_strTextBeforeAdd As String = Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength)
                Dim New_vintSelectLength As Integer = Me.SelectionLength
                If Me._bShowSiteFunds Then
                    Me.DisplayAccounts(Me._Funds, True, True, New_strTextBeforeAdd, vSearchType)
                    Me.DisplayAccounts(Residents, False, False, "", vSearchType)
                Else
                    Me.DisplayAccounts(Residents, True, False, "", vSearchType)
                End If
                Me.Text = New_strTextBeforeAdd
                Me.AutoMatch(New_vintSelectLength)
                If Not vblnMatchAll Then
                    Me.DropDown()
                End If

                'make sure the cursor goes to the end of what user has typed
                If Me.SelectedIndex < 0 Then
                    Me.Select(Me.Text.Length, 0)
                Else
                    If Me.Text.Length > New_strTextBeforeAdd.Length Then
                        Me.Select(New_strTextBeforeAdd.Length, Me.Text.Length - New_strTextBeforeAdd.Length)
                    End If
                End If

            End If
        ElseIf Residents.Count < 1 Then
            ' Users without ViewClosedAccounts get no inactive retry; their empty result goes
            ' straight to the AutoSelect handling.
            If IsActive = True AndAlso libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.ViewClosedAccounts) Then
                'no accounts right now...try looking for inactive residents
                Me.FindResident(SearchField, False, AutoSelect)
            Else
                If AutoSelect Then
                    If Me.SelectedIndex >= 0 Then
                        Me.CloseUp()
                        Me._Committed = True
                        Me.timSelectEvent.Enabled = True
                    Else
                        Dim vstrSearchCriteria As String = SearchField
                        If libLockdown.Globals.GlobalSettings.UserOptions.StripLettersFromNumericIDsOnSearch() Then
                            If modGeneral.ContainsDigits(vstrSearchCriteria) Then
                                vstrSearchCriteria = modGeneral.StripLetters(vstrSearchCriteria)
                            End If
                        End If
                        RaiseEvent ResidentNotFound(vstrSearchCriteria)
                    End If
                End If
            End If
        Else
            ' A single hit replaces the list. With AutoSelect it is selected and reported as
            ' committed.
            Me.DisplayAccounts(Residents, True, False, "", vSearchType)
            If AutoSelect Then
                Me.SelectedIndex = 0
                Me.CloseUp()
                Me._Committed = True
                Me.timSelectEvent.Enabled = True
                System.Diagnostics.Debug.WriteLine("Find")
                System.Diagnostics.Debug.Flush()
            End If
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Shadows the base Clear, so clearing also schedules a reload of the fixed lists. A call made
    ''' through a reference typed as the base class runs the base Clear only.
    ''' </summary>
    Shadows Sub Clear()
        MyBase.Clear()
        Me.ResetDropdown()
    End Sub

    ''' <summary>
    ''' Closes the list and hands the reload to timLoadDropDown, so several setter calls made before
    ''' the tick lead to a single reload. The timer stays off in the designer.
    ''' </summary>
    Public Sub ResetDropdown()
        Me.CloseUp()
        If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime _
            Or Me.DesignMode Then
            Me.timLoadDropDown.Enabled = False
        Else
            Me.timLoadDropDown.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _Funds from the cached bond and site fund lists plus database lookups for debit
    ''' funds, employers and bondsmen, then lists it sorted by name. With no fund-type flag set, the
    ''' list is just emptied. Runs on Enter, after each menu toggle and from timLoadDropDown.
    ''' </summary>
    Private Sub ResetDropDownItems()
        If ComponentModel.LicenseManager.UsageMode <> ComponentModel.LicenseUsageMode.Designtime Then
            Me.Items.Clear()
            Me._Funds.Clear()
            If Me._bShowBondSiteFunds Then
                Me.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                libLockdown.Globals.GlobalSettings.BondFunds.CopyInto(Me._Funds.BaseDataset, , DataViewRowState.CurrentRows)
            End If
            If Me._bShowSiteFunds Then
                Me.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                libLockdown.Globals.GlobalSettings.SiteFunds.CopyInto(Me._Funds.BaseDataset, , DataViewRowState.CurrentRows)
                Dim vintFund As Integer
                ' Goes from the last index down over every entry in _Funds, bond funds included. A
                ' fund is removed when it is tied to a user (AllowedUserId not 0) who is neither
                ' the current user nor one of their groups and the current user is not an admin,
                ' or when it is the gift card fund and that fund is excluded.
                For vintFund = Me._Funds.Count - 1 To 0 Step -1
                    If (Not Me._Funds.Item(vintFund).AllowedUserId = 0 AndAlso ((libLockdown.Globals.GlobalSettings.CurrentUser.UserID <> Me._Funds.Item(vintFund).AllowedUserId) And (Not libLockdown.Globals.GlobalSettings.CurrentUser.BelongsToGroup(Me._Funds.Item(vintFund).AllowedUserId))) AndAlso Not libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.IsAdmin)) _
                        OrElse (Me._Funds.Item(vintFund).EntityID = libLockdown.Globals.GlobalSettings.UserOptions.GiftCardEntityID AndAlso Me._bExcludeGiftCardFund) Then
                        Me._Funds.RemoveRow(Me._Funds.Item(vintFund).DataRow)
                    End If
                Next
            End If
            If Me._bShowDebitFunds Then
                ' Debit funds are looked up by the site-fund group and the debit-agency subgroup,
                ' and added to whatever is already in _Funds.
                Me._Funds.DBFind(False, libLockdown.FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, libLockdown.FinancialEntity.EntityGroupEnum.SiteFund, libLockdown.FinancialEntity.FundSubGroups.DebitAgency)
            End If

            If Me._bShowEmployers Then
                Me.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                Me._Funds.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityGroup, libLockdown.FinancialEntity.EntityGroupEnum.Employer)
            End If

            If Me._bShowBondsmen Then
                Me.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                Me._Funds.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.All, libLockdown.FinancialEntity.EntityGroupEnum.Bondsman)
            End If

            ' With no fund-type flag set, nothing is listed and the sort style is reset.
            If Not Me._bShowBondSiteFunds And Not Me._bShowSiteFunds And Not Me._bShowDebitFunds And Not Me._bShowEmployers And Not Me._bShowBondsmen Then
                Me.SortStyle = Infragistics.Win.ValueListSortStyle.None
                Me.Items.Clear()
                Me._bSiteFundsShowing = False
            Else
                ' SearchType.ByName means inactive funds are listed only when DisplayInactive is
                ' on.
                Me._Funds.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
                Me.DisplayAccounts(Me._Funds, True, False, "", SearchType.ByName)
                Me._bSiteFundsShowing = Me._bShowSiteFunds
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejects bond funds unless bond funds are shown, and the forfeiture fund unless forfeiture
    ''' funds are shown; every other entity passes.
    ''' </summary>
    Private Function IncludeFund(ByRef Entity As libLockdown.FinancialEntity) As Boolean
        Dim vblnValid As Boolean = True
        If Entity.IsBondFund AndAlso Not Me._bShowBondSiteFunds Then
            vblnValid = False
        End If
        If Entity.EntityID = libLockdown.Globals.GlobalSettings.UserOptions.ForfeitureEntityID AndAlso Not Me._bShowAccountForfeitureSiteFunds Then
            vblnValid = False
        End If
        Return vblnValid
    End Function
    ''' <summary>
    ''' Turns an entity list into dropdown items. An entity is listed when IncludeFund accepts it,
    ''' its group is one the control shows, and it is active, inactive display is on, or the search
    ''' was by ID. Residents get their text from ResidentSearchFormat. Other entities are listed
    ''' only when their DisplayNameID starts with FundMatchText, or always when FundMatchText is
    ''' blank.
    ''' </summary>
    Private Sub DisplayAccounts(ByVal EntityList As libLockdown.FinancialEntityList, ByVal ClearList As Boolean, ByVal Bold As Boolean, ByVal FundMatchText As String, ByVal SearchType As SearchType)
        Dim vbitm As ValueListItem
        Dim Entity As libLockdown.FinancialEntity
        Dim vblnAdd As Boolean = False

        If ClearList Then
            Me.Items.Clear()
        End If
        ' keep a temporary list, so you can add it all to the dropdown at once, as this is much more effecient 
        Dim listTemp As New List(Of ValueListItem)

        For Each Entity In EntityList
            'for each entity
            vblnAdd = False
            If Me.IncludeFund(Entity) Then
                If ((Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident AndAlso _
                        Me._bShowResidents) OrElse _
                    (Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.SiteFund AndAlso Me._bShowSiteFunds) OrElse _
                    (Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.SiteFund AndAlso Me._bShowBondSiteFunds) OrElse _
                    (Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.SiteFund AndAlso Entity.ResidentSubGroup = libLockdown.FinancialEntity.FundSubGroups.DebitAgency AndAlso Me._bShowDebitFunds) OrElse _
                    (Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Employer AndAlso Me._bShowEmployers) OrElse _
                    (Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Bondsman AndAlso Me._bShowBondsmen)) _
                    AndAlso ((Entity.IsActive Or Me._DisplayInactive) Or SearchType = SearchType.ByID) Then
                    'Item is active
                    vbitm = New ValueListItem
                    If Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then
                        Select Case libLockdown.Globals.GlobalSettings.UserOptions.ResidentSearchFormat
                            Case libLockdown.UserOptions.ResidentSearchFormatEnum.DefaultFormat
                                vbitm.DisplayText = Entity.DisplayNameID
                            Case libLockdown.UserOptions.ResidentSearchFormatEnum.FullIDAndName
                                vbitm.DisplayText = Entity.DisplayNameID
                            Case libLockdown.UserOptions.ResidentSearchFormatEnum.FullIDNameAndBirthDay
                                ' Birthdays on or before 1 Jan 1900 are left out of the text;
                                ' later ones are appended as MM/dd/yy.
                                If Entity.Birthday > CDate("1/1/1900") Then
                                    vbitm.DisplayText = Entity.DisplayNameID & " : " & Microsoft.VisualBasic.Format(Entity.Birthday, "MM/dd/yy")
                                Else
                                    vbitm.DisplayText = Entity.DisplayNameID
                                End If

                            Case libLockdown.UserOptions.ResidentSearchFormatEnum.BookingIDAndName
                                vbitm.DisplayText = Entity.DisplayBookingID()
                        End Select
                        vblnAdd = True
                    Else
                        'Entity is site fund...therefore, filter names
                        If FundMatchText.Trim.Length > 0 Then
                            ' The prefix test is case-insensitive because both sides are
                            ' uppercased, so 'gen' matches a name starting 'General'. A match text
                            ' longer than the name never matches.
                            If FundMatchText.Length <= Entity.DisplayNameID.Length Then
                                If FundMatchText.ToUpper = Entity.DisplayNameID.Substring(0, FundMatchText.Length).ToUpper Then
                                    vbitm.DisplayText = Entity.DisplayNameID
                                    vblnAdd = True
                                End If
                            End If
                        Else
                            vbitm.DisplayText = Entity.DisplayNameID
                            vblnAdd = True
                        End If

                    End If
                    vbitm.DataValue = Entity
                    ' Bold is requested only when the search methods list funds ahead of their
                    ' results, which sets the funds apart.
                    If Bold Then
                        vbitm.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End If
                    If vblnAdd Then
                        listTemp.Add(vbitm)
                    End If
                End If
            End If
        Next
        Me.Items.AddRange(listTemp.ToArray)

    End Sub
    ''' <summary>
    ''' Raised only from timSelectEvent_Tick. The entity comes from a new FinancialEntityList built
    ''' from the selected item's DataRow, and Committed tells whether the choice was confirmed.
    ''' </summary>
    Public Event AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean)
    ''' <summary>
    ''' Raised from KeyPress, FindResident and FindEmployer with the search text, letters already
    ''' stripped on some paths.
    ''' </summary>
    Public Event ResidentNotFound(ByVal SearchField As String)

    ''' <summary>
    ''' A selection made in the list is always reported as committed.
    ''' </summary>
    Private Sub ucAccountFind_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SelectionChangeCommitted
        Me._Committed = True
        Me.timSelectEvent.Enabled = True
        System.Diagnostics.Debug.WriteLine("SelectionChangeCommitted")
        System.Diagnostics.Debug.Flush()
    End Sub

    ''' <summary>
    ''' Entering the control always starts with empty text and the control's own autocomplete off;
    ''' KeyPress and AutoMatch do the completion. The fixed lists are reloaded at once, not through
    ''' the timer.
    ''' </summary>
    Private Sub ucAccountFind_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Me.Text = ""
        Me.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        Me.ResetDropDownItems()
    End Sub

    ''' <summary>
    ''' The timer is turned off first, so each enable produces at most one report however many
    ''' events enabled it. _LastEntityID is updated before the raise, so Leave will not report the
    ''' same entity again.
    ''' </summary>
    Private Sub timSelectEvent_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timSelectEvent.Tick
        Me._SelectionPending = True 'necessary to avoid recursive event calls
        Me.timSelectEvent.Enabled = False
        If Me.SelectedIndex >= 0 Then
            Me._LastEntityID = DirectCast(Me.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID
            Dim vvw As New libLockdown.FinancialEntityList
            vvw.AddRow(CType(Me.SelectedItem.DataValue, libLockdown.FinancialEntity).DataRow)
            RaiseEvent AccountSelected(vvw.Item(0), Me._Committed)
            System.Diagnostics.Debug.WriteLine("AccountSelected Committed: " & Me._Committed.ToString)
            System.Diagnostics.Debug.Flush()
            Me._Committed = False
        End If
        Me._SelectionPending = False
    End Sub 'timSelectEvent_Tick

    Private Sub mnuOpenAccounts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenAccounts.Click

    End Sub

    ''' <summary>
    ''' Each menu toggle flips its own check, copies it into the matching flag and reloads the fixed
    ''' lists, which empties the list when no fund type is shown. The new flag applies from the next
    ''' search.
    ''' </summary>
    Private Sub mnuClosedAccounts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClosedAccounts.Click
        Me.mnuClosedAccounts.Checked = Not Me.mnuClosedAccounts.Checked
        Me._DisplayInactive = Me.mnuClosedAccounts.Checked
        Me.ResetDropDownItems()
    End Sub
    Private Sub mnuMergedAccounts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._mnuMergedAccounts.Checked = Not Me._mnuMergedAccounts.Checked
        Me._DisplayMerged = Me._mnuMergedAccounts.Checked
        Me.ResetDropDownItems()
    End Sub
    Private Sub mnuFuzzySearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._mnuFuzzySearch.Checked = Not Me._mnuFuzzySearch.Checked
        Me._FuzzySearch = Me._mnuFuzzySearch.Checked
        Me.ResetDropDownItems()
    End Sub

    ''' <summary>
    ''' While this item is unchecked, FindResident limits its restricted lookups to the primary
    ''' resident restriction.
    ''' </summary>
    Private Sub mnuRestrictedAccounts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._mnuRestrictedAccounts.Checked = Not Me._mnuRestrictedAccounts.Checked
        Me._bShowAllAccounts = Me._mnuRestrictedAccounts.Checked
        Me.ResetDropDownItems()
    End Sub

    ''' <summary>
    ''' A right click shows the context menu at the mouse position within the control.
    ''' </summary>
    Private Sub ucAccountFind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu.Show(Me, New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Shows the same menu at the control's bottom-right corner, for callers that open it from
    ''' code.
    ''' </summary>
    Public Sub ActivateSearchOptionMenu()
        Me.ContextMenu.Show(Me, New System.Drawing.Point(Me.Width, Me.Height))
    End Sub

    ''' <summary>
    ''' Turns itself off first, so each ResetDropdown call triggers at most one reload.
    ''' </summary>
    Private Sub timLoadDropDown_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timLoadDropDown.Tick
        Me.timLoadDropDown.Enabled = False
        If System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Designtime Then
            Me.ResetDropDownItems()
        End If
    End Sub

    ''' <summary>
    ''' Schedules a report without setting _Committed, so it arrives uncommitted unless another path
    ''' has already set the flag.
    ''' </summary>
    Private Sub ucAccountFind_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectionChanged
        Me.timSelectEvent.Enabled = True
        System.Diagnostics.Debug.WriteLine("SelectionChanged")
        System.Diagnostics.Debug.Flush()
    End Sub

    ''' <summary>
    ''' Runs the type-ahead search on the typed prefix without auto-select, with residents taking
    ''' precedence over employers. It then reruns AutoMatch with the selection length captured
    ''' before the search, restoring the autocompleted tail.
    ''' </summary>
    Private Sub timFindResidentList_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timFindResidentList.Tick
        ' The Static flag keeps its value across calls. It drops a tick that arrives while an
        ' earlier one is still running, and Finally clears it even if a search throws.
        Static EventHandled As Boolean = False
        Me.timFindResidentList.Enabled = False
        If Not EventHandled Then
            EventHandled = True
            Try
                Dim vintSearchPos As Integer = Me.SelectionLength
                If Me.ShowResidents Then
                    Me.FindResident(Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength), True, False)
                Else
                    If Me.ShowEmployers Then
                        Me.FindEmployer(Me.Text.Substring(0, Me.Text.Length - Me.SelectionLength), True, False)
                    End If
                End If
                Me.AutoMatch(vintSearchPos)
            Finally
                EventHandled = False
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Selects the first item whose display text starts with the current text, ignoring case. If
    ''' nothing matches, the previous selection is kept. A ForceSelectionLength above 0 replaces the
    ''' current selection length; the search methods and the lookup timer pass the length saved
    ''' before the list was rebuilt.
    ''' </summary>
    Private Sub AutoMatch(ByVal ForceSelectionLength As Integer)
        If Me.Items.Count > 0 Then
            Dim vintTypedText As Integer = Me.Text.Length
            Dim vintSearchPos As Integer = Me.SelectionLength
            'this happens in timFindResidentList after forced search...not anywhere else
            Dim vstrText As String = Me.Text
            Dim vitm As ValueListItem
            Dim vintIndex As Integer = 0
            If ForceSelectionLength > 0 Then
                vintSearchPos = ForceSelectionLength
            End If


            ' Items are scanned in list order, so with several matches the first one wins; for
            ' example 'SMI' picks the first listed name starting 'SMI'.
            For Each vitm In Me.Items
                If vitm.DisplayText.ToUpper.Length >= vintTypedText Then
                    If vitm.DisplayText.ToUpper.Substring(0, vintTypedText) = Me.Text.ToUpper Then
                        Me.SelectedIndex = vintIndex
                        Exit For
                    End If
                End If
                vintIndex += 1
            Next

            ' With a selection length to keep, the last that many characters are selected, but
            ' only if the text is unchanged or the length was forced. Otherwise the selection runs
            ' from the end of the typed characters to the end of the text.
            If Me.SelectedIndex >= 0 Then
                If vintSearchPos > 0 And vintSearchPos <= Me.TextLength Then

                    'If forcing a selection length
                    If Me.Text = vstrText Or ForceSelectionLength > 0 Then
                        Me.Select(Me.Text.Length - vintSearchPos, vintSearchPos)
                    End If
                Else
                    Me.Select(vintTypedText, Me.Text.Length - vintTypedText)
                End If
            End If
        End If
    End Sub
#End Region
End Class
