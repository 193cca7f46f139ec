' Lets a user pick a credit reason from a drop-down, add a new local one, or change whether an
' existing one is active. Three toggle menu items, reached from the search picture, decide which
' reasons LoadReasonsDropDown fetches and how it labels them. Choosing an entry runs
' cmbReasons_SelectionChanged, which sets _CurrentCreditReasonID and fills and enables the edit
' controls. cmdSave_Click reads that ID to create or update a reason, checking first with
' ValidForSave or ValidForEdit. After a successful write it calls ExportCreditReasons, which sends
' the reasons to all customers and reloads the drop-down.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.CreditReason

Public Class frmCreditReasons
    Dim _mnuShowInactive As MenuItem
    Dim _mnuShowActive As MenuItem
    Dim _mnuShowNumber As MenuItem

    ''' <summary>
    ''' Holds the edit mode: -1 means nothing is selected and Save does nothing, 0 means a new
    ''' reason is being entered, and any higher value is the ID of the existing reason on screen.
    ''' </summary>
    Private _CurrentCreditReasonID As Integer
    ''' <summary>
    ''' Holds the reasons loaded for the drop-down. The selection handler looks up existing reasons
    ''' here, so it must match the items in cmbReasons.
    ''' </summary>
    Private _CreditReasons As libLockdown.CreditReasonList

    ''' <summary>
    ''' Set after a new reason is saved. The next reload reselects "Add New Reason" and then clears
    ''' this flag.
    ''' </summary>
    Private _JustAdded As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
        ' Runs after InitializeComponent because it uses the designer-created controls.
        InitSettings()

    End Sub

    ''' <summary>
    ''' The order matters. The menu items and the reason list must exist before LoadReasonsDropDown
    ''' reads their Checked state and fills the list. The credit type items must exist before
    ''' DisableAll selects index 0, which is the blank Unspecified entry.
    ''' </summary>
    Private Sub InitSettings()
        _mnuShowInactive = New MenuItem
        _mnuShowActive = New MenuItem
        _mnuShowNumber = New MenuItem

        picSearch.ContextMenu = MenuSearchOptions

        _CreditReasons = New libLockdown.CreditReasonList
        CreateReasonMenu()

        AddHandler _mnuShowInactive.Click, AddressOf mnuShowInactive_Click
        AddHandler _mnuShowActive.Click, AddressOf mnuShowActive_Click
        AddHandler _mnuShowNumber.Click, AddressOf _mnuShowNumber_Click

        LoadReasonsDropDown()
        CreateCreditTypeMenu()

        _CurrentCreditReasonID = -1
        DisableAll()

    End Sub

    ''' <summary>
    ''' Sets the starting filter to active reasons only, with no numbers. All three items go into
    ''' MenuSearchOptions, the context menu attached to picSearch.
    ''' </summary>
    Private Sub CreateReasonMenu()

        With mnuSearchType
            .MenuItems.Clear()

            _mnuShowActive.Checked = True
            _mnuShowActive.Index = 1
            _mnuShowActive.Text = "Show Active"
            MenuSearchOptions.MenuItems.Add(_mnuShowActive)

            _mnuShowInactive.Checked = False
            _mnuShowInactive.Index = 2
            _mnuShowInactive.Text = "Show Inactive"
            MenuSearchOptions.MenuItems.Add(_mnuShowInactive)

            _mnuShowNumber.Checked = False
            _mnuShowNumber.Index = 3
            _mnuShowNumber.Text = "Show Numbers"
            MenuSearchOptions.MenuItems.Add(_mnuShowNumber)

        End With

    End Sub

    ''' <summary>
    ''' Each item's DataValue is a CreditTypes value, and the save code copies it straight into the
    ''' reason. The blank first item maps to Unspecified, which ValidForSave rejects.
    ''' </summary>
    Private Sub CreateCreditTypeMenu()

        cmbCreditType.Items.Clear()

        Dim vli As ValueListItem

        vli = New ValueListItem
        vli.DisplayText = ""
        vli.DataValue = CreditTypes.Unspecified
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Normal Credit Only"
        vli.DataValue = CreditTypes.NormalCredit
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Mass Credit Only"
        vli.DataValue = CreditTypes.MassCredit
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "IXVELIO Auto Credit Only"
        vli.DataValue = CreditTypes.IXVELIOCredit
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Normal and Mass Credit"
        vli.DataValue = CreditTypes.NormalAndMassCredit
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Normal and IXVELIO Auto Credit"
        vli.DataValue = CreditTypes.NormalAndIXVELIOCredit
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Mass and IXVELIO Auto Credit"
        vli.DataValue = CreditTypes.MassAndIXVELIOCredit
        cmbCreditType.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Normal, Mass and IXVELIO Auto Credit"
        vli.DataValue = CreditTypes.NormalAndMassAndIXVELIOCredit
        cmbCreditType.Items.Add(vli)


    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database on every call. The first item is a blank placeholder
    ''' (-1) and the second is "Add New Reason" (0), so real reasons, whose IDs are above 0, can be
    ''' told apart by DataValue in the selection handler.
    ''' </summary>
    Private Sub LoadReasonsDropDown()

        cmbReasons.Items.Clear()

        Dim vli As ValueListItem

        vli = New ValueListItem
        vli.DisplayText = " "
        vli.DataValue = -1
        cmbReasons.Items.Add(vli)

        vli = New ValueListItem
        vli.DisplayText = "Add New Reason"
        vli.DataValue = 0
        cmbReasons.Items.Add(vli)

        ' At this point vli still refers to the "Add New Reason" item, so after a save the form
        ' goes back to entering the next new reason.
        If _JustAdded Then
            cmbReasons.SelectedItem = vli
            cmbReasons.Focus()
            _JustAdded = False

        End If


        ' Maps the two menu checks to a query: both checked loads all local reasons, one checked
        ' loads local reasons with that active state, and neither checked runs the by-ID query
        ' with -1.
        If _mnuShowActive.Checked Then
            If _mnuShowInactive.Checked Then
                _CreditReasons.DBFind(True, CreditReasonList.DBFindEnum.AllLocalCurrent, 0)
            Else
                _CreditReasons.DBFind(True, CreditReasonList.DBFindEnum.LocalCurrentByIsActive, True)
            End If
        Else
            If _mnuShowInactive.Checked Then
                _CreditReasons.DBFind(True, CreditReasonList.DBFindEnum.LocalCurrentByIsActive, False)
            Else
                _CreditReasons.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByCeditReasonID, -1)
            End If
        End If

        ' With numbers shown, the list sorts by code number first and by description second.
        ' Within each, active rows come before inactive ones.
        If _mnuShowNumber.Checked Then
            _CreditReasons.ActivateFilter("", "CodeNumber asc, CodeDescription asc, isActive desc", DataViewRowState.CurrentRows)
        Else
            _CreditReasons.ActivateFilter("", "CodeDescription asc, isActive desc", DataViewRowState.CurrentRows)
        End If

        Dim it As CreditReason
        For Each it In _CreditReasons
            vli = New ValueListItem
            Dim t As String
            If _mnuShowNumber.Checked Then
                t = it.CodeNumber.ToString & "-" & it.CodeDescription
            Else
                t = it.CodeDescription
            End If

            ' The (Active) or (Inactive) label is added only when both states are listed. For
            ' example, inactive code 12 "Damaged" shows as "12-Damaged (Inactive)" with numbers
            ' turned on.
            If _mnuShowActive.Checked And _mnuShowInactive.Checked Then
                If it.IsActive Then
                    vli.DisplayText = t & " " & "(Active)"
                Else
                    vli.DisplayText = t & " " & "(Inactive)"
                End If
            Else
                vli.DisplayText = t
            End If
            vli.DataValue = it.CreditReasonID
            cmbReasons.Items.Add(vli)
        Next
    End Sub

    ''' <summary>
    ''' Each menu handler flips its own check and reloads, so the list always reflects the current
    ''' filter.
    ''' </summary>
    Private Sub mnuShowInactive_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        _mnuShowInactive.Checked = Not _mnuShowInactive.Checked
        LoadReasonsDropDown()

    End Sub

    Private Sub mnuShowActive_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        _mnuShowActive.Checked = Not _mnuShowActive.Checked
        LoadReasonsDropDown()

    End Sub

    Private Sub _mnuShowNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        _mnuShowNumber.Checked = Not _mnuShowNumber.Checked
        LoadReasonsDropDown()

    End Sub

    ''' <summary>
    ''' Opens the filter menu on any mouse button, at the click position relative to the picture
    ''' box.
    ''' </summary>
    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSearch.MouseDown
        Me.picSearch.ContextMenu.Show(Me.picSearch, New Point(e.X, e.Y))

    End Sub

    ''' <summary>
    ''' The active checkbox is always enabled. The other fields are enabled only when adding, so an
    ''' existing reason can only have its active state changed, which is also all the update path in
    ''' cmdSave_Click writes.
    ''' </summary>
    Private Sub EnableForAdd(ByVal Enabled As Boolean)

        chkActive.Enabled = True
        nmNumber.Enabled = Enabled
        txtDescription.Enabled = Enabled
        chkCreditInventory.Enabled = Enabled
        cmbCreditType.Enabled = Enabled

    End Sub

    ''' <summary>
    ''' Clears and locks every field, putting back the defaults of active, credit inventory checked
    ''' and a blank credit type.
    ''' </summary>
    Private Sub DisableAll()

        chkActive.Enabled = False
        chkActive.Checked = True

        nmNumber.Enabled = False
        nmNumber.Text = ""

        txtDescription.Enabled = False
        txtDescription.Text = ""

        chkCreditInventory.Enabled = False
        chkCreditInventory.Checked = True

        cmbCreditType.Enabled = False
        cmbCreditType.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' A DataValue of 0 gives add mode and a value of 1 or more loads that reason. A missing
    ''' selection or the blank -1 item locks the form. For example, picking "Add New Reason" (0)
    ''' passes the &gt;= 0 test and the &lt; 1 test, so it enters add mode.
    ''' </summary>
    Private Sub cmbReasons_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReasons.SelectionChanged

        If Not cmbReasons.SelectedItem Is Nothing AndAlso cmbReasons.SelectedItem.DataValue >= 0 Then
            If cmbReasons.SelectedItem.DataValue < 1 Then
                ' Add new Credit Reason

                _CurrentCreditReasonID = 0

                chkActive.Checked = True

                nmNumber.Text = String.Empty
                nmNumber.Value = 0

                txtDescription.Text = String.Empty

                chkCreditInventory.Checked = True

                ' New reasons default to Normal Credit, so the credit type check in ValidForSave
                ' passes unless the user blanks it.
                cmbCreditType.Value = CreditTypes.NormalCredit

                EnableForAdd(True)

            Else ' Existing Credit Reason

                _CurrentCreditReasonID = cmbReasons.SelectedItem.DataValue

                ' Looks the reason up in the list that filled the drop-down, not in the database.
                Dim cr As CreditReason = _CreditReasons.Find(CreditReasonList.FindEnum.ByCreditReasonID, _CurrentCreditReasonID)

                chkActive.Checked = cr.IsActive

                nmNumber.Text = cr.CodeNumber

                txtDescription.Text = cr.CodeDescription

                chkCreditInventory.Checked = cr.IsCreditInventory

                cmbCreditType.Value = cr.CreditType

                EnableForAdd(False)


            End If
        Else
            _CurrentCreditReasonID = -1
            DisableAll()
        End If


    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Uses _CurrentCreditReasonID to choose between doing nothing, inserting and updating. Any
    ''' exception, including a number that fails to parse, is caught and reported through
    ''' GenericTryAgainError.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim leavingsub As Boolean
        leavingsub = False

        Try

            If _CurrentCreditReasonID = -1 Then

            ElseIf _CurrentCreditReasonID = 0 Then
                ' Create a new Credit Reason

                If ValidForSave() Then

                    ' A new reason always gets a fresh GUID and the Local reason type, and is
                    ' stamped with the current user and time.
                    Dim cr As New CreditReason

                    cr.GUIDRef = Guid.NewGuid()
                    cr.IsActive = chkActive.Checked
                    cr.CodeNumber = Integer.Parse(nmNumber.Text)
                    cr.CodeDescription = txtDescription.Text
                    cr.IsCreditInventory = chkCreditInventory.Checked
                    cr.CreditType = cmbCreditType.SelectedItem.DataValue
                    cr.UserIDUpdate = CInt(GlobalSettings.CurrentUser.UserID)

                    cr.CreditReasonType = CreditReasonTypes.Local
                    cr.DatePosted = DateNow()
                    cr.IsUpdated = False   'create new which updates not necessary

                    cr.DBNew(Nothing)

                    ' Set before the export, because the export reloads the drop-down and that
                    ' reload consumes the flag.
                    _JustAdded = True
                    ExportCreditReasons()

                End If

            Else

                ' Update current Credit Reason
                If ValidForEdit() Then

                    ' Reads the reason fresh from the database and writes only the active flag,
                    ' the user and the date. The update is skipped unless exactly one row comes
                    ' back for the ID.
                    Dim crl As New CreditReasonList
                    crl.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByCeditReasonID, _CurrentCreditReasonID)

                    If crl.Count = 1 Then

                        Dim cr As CreditReason = crl.Find(CreditReasonList.FindEnum.ByCreditReasonID, _CurrentCreditReasonID)
                        cr.IsActive = chkActive.Checked
                        cr.UserIDUpdate = CInt(GlobalSettings.CurrentUser.UserID)

                        cr.DatePosted = DateNow()

                        cr.DBUpdate(Nothing)

                        ExportCreditReasons()

                    End If

                End If

            End If

        Catch ex As Exception
            GenericTryAgainError("SAVE ERROR", ex)

        End Try

    End Sub

    ''' <summary>
    ''' Collects every failure into one message. The duplicate number check runs only when the
    ''' number is above 0.
    ''' </summary>
    Private Function ValidForSave()

        Dim message As String = String.Empty
        Dim allowleave As Boolean = True
        Dim validated As Boolean

        validated = True

        'Text Box Description
        If txtDescription.Text.Trim.Length = 0 Then
            validated = False
            message = message + "A Description required." & vbCrLf
        End If

        'Credit Reason type
        If cmbCreditType.SelectedItem.DataValue = CreditTypes.Unspecified Then
            validated = False
            message = message + "A Credit Type must be selected." & vbCrLf

        End If

        If nmNumber.Value < 1 Then
            validated = False
            message = message + "Number must be greater than 0." & vbCrLf
        Else
            'Check if number already used
            Dim t As New CreditReasonList
            Dim flag As Boolean = False
            ' Matches the entered number against every reason this query returns, setting the flag
            ' on any match.
            t.DBFind(True, CreditReasonList.DBFindEnum.AllLocalCurrent, 1)
            If t.Count > 0 Then
                For Each itt As CreditReason In t
                    If itt.CodeNumber = nmNumber.Value Then
                        flag = True
                    End If
                Next
            End If

            ' The duplicate prompt is shown only when all other checks passed, and the user can
            ' choose to save anyway. Answering No sets allowleave to False, so no extra error box
            ' follows the prompt.
            If flag And validated Then
                Select Case MsgBox("The Number " & nmNumber.Value & " is already used. Save anyway?", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        validated = True

                    Case Else
                        allowleave = False
                        validated = False

                End Select
            End If

        End If

        If allowleave And Not validated Then
            MessageBox.Show(message)
        End If

        Return validated

    End Function

    ''' <summary>
    ''' Only making a reason inactive is checked; saving it as active always passes. The check is
    ''' refused when any customer's first detail record, or the user option, names this reason as a
    ''' default.
    ''' </summary>
    Private Function ValidForEdit()

        Dim allowsave As Boolean = True

        Dim message As String = String.Empty

        ' is Active 
        If chkActive.Checked = False Then

            Dim crType As CreditReason.CreditTypes = cmbCreditType.SelectedItem.DataValue

            Dim fel As New FinancialEntityList
            ' Loads every customer entity and, for each one, that customer's detail list, then
            ' resolves each default reason GUID to an ID for comparison. The work grows with the
            ' number of customers.
            fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer, False)
            fel.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

            For Each t As FinancialEntity In fel
                Dim cd As CustomerDetail
                Dim cdl As Object = New CustomerDetailList
                cdl.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, t.EntityID)
                If cdl.Count > 0 Then
                    cd = cdl(0)
                Else
                    cd = Nothing
                End If

                If Not cd Is Nothing Then

                    If cd.DefaultMassCreditReason <> Guid.Empty Then
                        Dim crl As New CreditReasonList
                        crl.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByGuid, cd.DefaultMassCreditReason)
                        If crl.Count > 0 Then
                            Dim cr As CreditReason
                            cr = crl(0)

                            If cr.CreditReasonID = _CurrentCreditReasonID Then
                                allowsave = False
                                ' Messages build up, so one save attempt can list several
                                ' customers.
                                message = message & "Cannot make inactive as " & t.Name & " is using this for their default Mass Credit Reason ." & vbCrLf
                            End If

                        End If
                    End If

                    If cd.DefaultNormalCreditReason <> Guid.Empty Then
                        Dim crl As New CreditReasonList
                        crl.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByGuid, cd.DefaultNormalCreditReason)
                        If crl.Count > 0 Then
                            Dim cr As CreditReason
                            cr = crl(0)

                            If cr.CreditReasonID = _CurrentCreditReasonID Then
                                allowsave = False
                                message = message & "Cannot make inactive as " & t.Name & " is using this for their default Normal Credit Reason ." & vbCrLf
                            End If

                        End If
                    End If

                End If

            Next

            ' Also blocks deactivation when this reason is the one named by the IXVELIO auto
            ' default in the user options. An empty option value skips this check.
            If GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto("") <> String.Empty Then

                Dim crl As New CreditReasonList
                crl.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByGuid, GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto(""))
                If crl.Count > 0 Then
                    Dim cr As CreditReason
                    cr = crl(0)

                    If cr.CreditReasonID = _CurrentCreditReasonID Then
                        allowsave = False
                        message = message & "Cannot make inactive. This credit reason is used for default on KC DOS Interface." & vbCrLf
                    End If
                End If

            End If

        End If


        ' Save or Dont Save

        If allowsave = False Then
            MessageBox.Show(message)
        End If

        Return allowsave

    End Function

    ''' <summary>
    ''' Runs after every successful insert or update so customers receive the change, then reloads
    ''' the drop-down to show it.
    ''' </summary>
    Private Sub ExportCreditReasons()

        CreditReason.ExportCreditReasonsToAllCustomers()

        LoadReasonsDropDown()

    End Sub

    Private Sub frmCreditReasons_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
