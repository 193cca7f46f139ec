' Edits a collection of bonding agency business rules through one form. Loading builds a fresh
' rules object from the library, fills the rule combo box and clears the editor fields. Choosing a
' rule copies its values into the fields; Save validates them, writes them over the selected entry
' and saves the collection, while Add builds a new rule from the fields and appends it. A shared
' changed flag, set by edit events and cleared after each reload, decides what Save does and
' whether Close asks first.
Imports libLockdown.Globals

Public Class frmSelvinixBondingBusinessRules
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Replaced by a new instance on every LoadRules, so its Rules order matches the combo items
    ''' added from it.
    ''' </summary>
    Private _Rules As libLockdown.SelvinixBondingAgencyBusinessRules
    ''' <summary>
    ''' LoadRules and LoadForms clear this after they assign field text, because those assignments
    ''' raise the same TextChanged events that set it.
    ''' </summary>
    Private _HasChanged As Boolean = False
    ''' <summary>
    ''' Rule last committed in the combo box, which LoadForms copies into the fields.
    ''' </summary>
    Private _Rule As libLockdown.SelvinixBondingAgencyBusinessRule

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' With no pending edits, Save only stores the folder path and saves the collection as it
        ' stands, without validating.
        If _HasChanged = False Then
            'We are just saving the root so lets save
            ' copy the rules vars to the options
            GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation = txtSelvinixBusinessRulesFolder.Text
            'Save to disk
            _Rules.SaveBusinessRules()
        Else
            ' ValidateRules runs once as the test and again to build the message, and each call
            ' rebuilds the text from the current fields.
            If ValidateRules.Length > 0 Then
                MessageBox.Show("There was a problem saving." & vbNewLine & ValidateRules)
            ElseIf cmbRules.SelectedIndex < 0 Then
                ' Save overwrites an existing entry by combo index, so a new rule must go through
                ' Add.
                MsgBox("Please select a rule to save first, or press Add to add a new rule.")
            Else
                ' copy the rules vars to the options
                GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation = txtSelvinixBusinessRulesFolder.Text
                'Copy the rule off the interface
                _Rules.Rules(cmbRules.SelectedIndex) = Me.GetRule
                'Save to disk
                _Rules.SaveBusinessRules()
                ' Cleared before the reload, and LoadRules clears it again after resetting the
                ' fields.
                _HasChanged = False
                ' Rebuilds the combo box so a renamed rule shows its new name, and empties the
                ' editor.
                Me.LoadRules()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new rule from the current field values without checking them, so callers run
    ''' ValidateRules first.
    ''' </summary>
    Private Function GetRule() As libLockdown.SelvinixBondingAgencyBusinessRule
        ' copy the rules vars to the options
        Dim r As New libLockdown.SelvinixBondingAgencyBusinessRule
        r.AgencyIDToAssign = afBondAgency.Value.EntityID
        r.CaseNumberContains = txtCaseNumberContains.Text
        r.CaseNumberIsNumeric = chkCaseNumberIsNumeric.Checked
        ' A blank length becomes 0, while text such as "12" is converted to 12.
        If txtCaseNumberLength.Text.Length > 0 Then
            r.CaseNumberLength = txtCaseNumberLength.Text
        Else
            r.CaseNumberLength = 0
        End If
        r.CaseNumberPrefix = txtCaseNumberPrefix.Text
        r.CaseNumberSuffix = txtCaseNumberSuffix.Text
        r.ChargeContains = txtChargeContains.Text
        r.RuleName = txtRuleName.Text
        r.Priority = txtPriority.Text
        Return r
    End Function

    Private Sub UltraTextEditor2_ValueChanged(sender As Object, e As EventArgs) Handles txtCaseNumberPrefix.ValueChanged

    End Sub

    ''' <summary>
    ''' Returns all problems joined into one string, and an empty result means the fields passed.
    ''' </summary>
    Private Function ValidateRules() As String
        Dim s As String = ""
        If txtCaseNumberLength.Text.Length > 0 Then
            If Not IsNumeric(txtCaseNumberLength.Text) OrElse CInt(txtCaseNumberLength.Text) < 0 Then
                s += "Case Number Length Must be Numeric and greater than 0" & vbNewLine
            End If
        End If
        ' Priority must be non-empty, numeric and above zero: "3" passes, and "0", the value
        ' LoadRules puts in the field, fails.
        If Not (txtPriority.Text.Length <> 0 AndAlso IsNumeric(txtPriority.Text)) OrElse Not (CInt(txtPriority.Text) > 0) Then
            s += "Priority must be set and be equal to or greater than 1" & vbNewLine
        End If
        ' The agency picker must hold an entity with a positive EntityID.
        If Me.afBondAgency.Value IsNot Nothing Then
            Dim EntityValue As libLockdown.FinancialEntity = afBondAgency.Value
            If EntityValue Is Nothing OrElse EntityValue.EntityID <= 0 Then
                s += "You must select a bond agency for the rule to apply to"
            End If
        Else
            s += "You must select a bond agency for the rule to apply to"
        End If
        ' Joins the free-text fields so that one IndexOf checks all five for a semicolon.
        Dim SearchText As String = ""
        SearchText += txtCaseNumberContains.Text
        SearchText += txtCaseNumberPrefix.Text
        SearchText += txtCaseNumberSuffix.Text
        SearchText += txtChargeContains.Text
        SearchText += txtRuleName.Text
        Dim Idx As Integer = SearchText.IndexOf(";")
        If Idx >= 0 Then
            s += "Fields must not contain ';'"
        End If
        Return s
    End Function

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Unlike Save, Add needs no combo selection, because the rule is appended.
        If ValidateRules.Length > 0 Then
            MessageBox.Show("There was a problem adding rule." & vbNewLine & ValidateRules)
        Else
            _Rules.Add(GetRule)
            _HasChanged = False
            LoadRules()
        End If
    End Sub

    ''' <summary>
    ''' One handler marks the form as changed for every editable field.
    ''' </summary>
    Private Sub UserChangedItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRuleName.TextChanged, chkCaseNumberIsNumeric.CheckedChanged, txtCaseNumberPrefix.TextChanged, txtCaseNumberSuffix.TextChanged, txtCaseNumberLength.TextChanged, txtCaseNumberContains.TextChanged, txtChargeContains.TextChanged, txtPriority.TextChanged
        _HasChanged = True
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Asks only while edits are pending, and answering No leaves the form open.
        If _HasChanged Then
            If MessageBox.Show("You have changes that are not saved are you sure you want to close", _
                               "Closing", _
                               MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Warning, _
                                MessageBoxDefaultButton.Button1, _
                                MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
            Exit Sub
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets which entity kinds the agency picker offers before the rules and the folder path are
    ''' loaded.
    ''' </summary>
    Private Sub frmSelvinixBondingBusinessRules_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.afBondAgency.ShowBondSiteFunds = True
        Me.afBondAgency.ShowResidents = False
        Me.afBondAgency.ShowSiteFunds = False
        Me.txtSelvinixBusinessRulesFolder.Text = GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation
        LoadRules()
    End Sub

    ''' <summary>
    ''' When Rules is Nothing the combo stays empty. Each item holds the rule object as its value
    ''' and RuleName as its text, and the selection handler reads the object back through DataValue.
    ''' </summary>
    Private Sub LoadRules()
        _Rules = New libLockdown.SelvinixBondingAgencyBusinessRules
        cmbRules.Items.Clear()
        If _Rules.Rules IsNot Nothing Then
            For Each r As libLockdown.SelvinixBondingAgencyBusinessRule In _Rules.Rules
                cmbRules.Items.Add(r, r.RuleName)
            Next
        End If
        txtCaseNumberContains.Text = ""
        txtCaseNumberLength.Text = ""
        txtCaseNumberPrefix.Text = ""
        txtCaseNumberSuffix.Text = ""
        txtChargeContains.Text = ""
        txtPriority.Text = "0"
        txtRuleName.Text = ""
        chkCaseNumberIsNumeric.Checked = False
        ' Resets the agency picker to its first entry.
        afBondAgency.SelectedIndex = 0
        _HasChanged = False
    End Sub

    ''' <summary>
    ''' Copies _Rule into the fields and looks up its agency by ID. If no entity is found, the
    ''' picker keeps its previous value.
    ''' </summary>
    Private Sub LoadForms()
        txtCaseNumberContains.Text = _Rule.CaseNumberContains
        txtCaseNumberLength.Text = _Rule.CaseNumberLength
        txtCaseNumberPrefix.Text = _Rule.CaseNumberPrefix
        txtCaseNumberSuffix.Text = _Rule.CaseNumberSuffix
        txtChargeContains.Text = _Rule.ChargeContains
        txtPriority.Text = _Rule.Priority
        txtRuleName.Text = _Rule.RuleName
        chkCaseNumberIsNumeric.Checked = _Rule.CaseNumberIsNumeric
        Dim fList As New libLockdown.FinancialEntityList
        fList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Rule.AgencyIDToAssign, Nothing, False)
        If fList.Count > 0 Then
            afBondAgency.Value = fList(0)
            afBondAgency.Text = fList(0).Name
        End If
        _HasChanged = False
    End Sub

    Private Sub cmbRules_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbRules.SelectionChangeCommitted
        _Rule = cmbRules.SelectedItem.DataValue
        LoadForms()
    End Sub

    ''' <summary>
    ''' An empty path from the dialog is treated as a cancel. The chosen folder reaches the user
    ''' options only when Save is pressed.
    ''' </summary>
    Private Sub cmdSelvinixBusinessRulesFolder_Click(sender As Object, e As EventArgs) Handles cmdSelvinixBusinessRulesFolder.Click
        'get the path and set text
        Dim RPTFilePath As String = modGeneral.FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If RPTFilePath = "" Then Exit Sub
        Me.txtSelvinixBusinessRulesFolder.Text = RPTFilePath
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Removal is by combo index, which matches the Rules order because LoadRules fills the
        ' combo from Rules in sequence.
        If cmbRules.SelectedIndex < 0 Then
            MsgBox("Please select a rule to delete first.")
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to delete this business rule", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.Yes Then
            ' copy the rules vars to the options
            _Rules.Rules.RemoveAt(cmbRules.SelectedIndex)
            'Save to disk
            _Rules.SaveBusinessRules()
            ' The deletion is saved straight away, then the reload rebuilds the combo and clears
            ' the fields.
            LoadRules()
        End If
    End Sub

    ''' <summary>
    ''' Changing the agency counts as an edit, like the text and checkbox handlers.
    ''' </summary>
    Private Sub afBondAgency_SelectionChanged(sender As Object, e As EventArgs) Handles afBondAgency.SelectionChanged
        _HasChanged = True
    End Sub
End Class
