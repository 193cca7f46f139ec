' A dialog that lists deduction rules in an Infragistics grid so the user can pick one to override
' or mark rules as removed. RuleDisplayMode and DeductionRules are meant to be set before the form
' loads, and Load then fills the grid. In Active mode, selecting an overridable rule opens
' frmDeductionRuleEdit in override mode, and the edited rule becomes SelectedRule. In OverrideList
' mode, the chosen rule is returned as is. The Remove and Add buttons toggle rule IDs in
' RemovedDeductionIDs, and those rows are drawn red.
Imports libLockdown

Public Class frmDeductionRuleOverride
#Region "Variables"
    Private _HasRemovedRules As Boolean = False
    ''' <summary>
    ''' True only while Load runs. In OverrideList mode this makes UpdateRulesGrid skip the database
    ''' query, so that mode shows only the rules supplied through DeductionRules.
    ''' </summary>
    Private _InitialLoad As Boolean = False
    Private _DeductionRules As New DeductionRuleList
    Private _DeductionRuleIDs As String
    ''' <summary>
    ''' Holds DeductionRuleID values as strings, added with ToString. Every lookup compares against
    ''' the grid cell's value as a string, so an Integer added here would never match.
    ''' </summary>
    Private _RemovedDeductionIDs As New ArrayList
    Private _SelectedRule As DeductionRule
    Private _RuleDisplayMode As RuleDisplayModeEnum
#End Region

#Region "Enumerations"
    Public Enum RuleDisplayModeEnum
        Active = 0
        OverrideList = 1
    End Enum
#End Region

#Region "Properties"
    Public Property DeductionRules() As DeductionRuleList
        Get
            Return _DeductionRules
        End Get
        Set(ByVal value As DeductionRuleList)
            ' Copies the incoming rows into this form's own list, sorted by PriorityIndex and
            ' limited to current rows. The override hash is then assigned before
            ' ProcessDeductionRules runs on the copied data.
            value.CopyInto(_DeductionRules.BaseDataset, "", "PriorityIndex ASC", DataViewRowState.CurrentRows)
            _DeductionRules.OverrideRuleHash = value.OverrideRuleHash
            _DeductionRules.ProcessDeductionRules()
        End Set
    End Property
    ''' <summary>
    ''' Assigned only by the Select path after a successful override edit and by Cancel, each time
    ''' built from the whole list by BuildList.
    ''' </summary>
    Public ReadOnly Property DeductionRuleIDs() As String
        Get
            Return _DeductionRuleIDs
        End Get
    End Property
    Public Property RemovedDeductionIDs As ArrayList
        Get
            Return _RemovedDeductionIDs
        End Get
        Set(ByVal value As ArrayList)
            _RemovedDeductionIDs = value
        End Set
    End Property
    Public Property SelectedRule() As DeductionRule
        Get
            Return _SelectedRule
        End Get
        Set(ByVal value As DeductionRule)
            _SelectedRule = value
        End Set
    End Property
    Public Property RuleDisplayMode() As RuleDisplayModeEnum
        Get
            Return _RuleDisplayMode
        End Get
        Set(ByVal value As RuleDisplayModeEnum)
            _RuleDisplayMode = value
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub
#End Region

#Region "Events"
    Private Sub gridDeductionRules_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridDeductionRules.InitializeRow
        Dim objItem As DeductionRule
        ' The row's rule is looked up by ID and used below without a Nothing check, so every bound
        ' row must match a rule in _DeductionRules.
        objItem = _DeductionRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, CInt(e.Row.Cells.Item("DeductionRuleID").Value))

        ' Rows whose IDs were already removed are painted red each time the grid binds. For
        ' example, if "12" is in the list, rule 12 shows red.
        For Each strID As String In _RemovedDeductionIDs
            If strID = e.Row.Cells("DeductionRuleID").Value Then
                e.Row.CellAppearance.ForeColor = Color.Red
            End If
        Next

        ' The display columns are filled from the rule object, not from the bound data.
        e.Row.Cells("DisplayAmount").Value = objItem.DisplayAmount
        e.Row.Cells("DisplayName").Value = objItem.DisplayName
    End Sub
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim objResult As DialogResult

        If gridDeductionRules.Selected.Rows.Count > 0 Then
            ' Only the first selected row is used, even if several are selected.
            _SelectedRule = _DeductionRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, CInt(gridDeductionRules.Selected.Rows(0).Cells("DeductionRuleID").Value))

            If Not _SelectedRule Is Nothing Then
                Select Case _RuleDisplayMode
                    ' No checks here: the rule goes straight to the OK-and-close step below.
                    Case RuleDisplayModeEnum.OverrideList

                    Case RuleDisplayModeEnum.Active

                        'If the rule is overridable
                        If _SelectedRule.IsOverridable = True Then

                            'Create an instance of the edit form
                            Dim frmEdit As New frmDeductionRuleEdit
                            'Set our display mode to overriding
                            frmEdit.RuleDisplayMode = frmDeductionRuleEdit.RuleDisplayModeEnum.Override
                            'Set the current rule, which will populate the display
                            frmEdit.CurrentRule = _SelectedRule

                            'Display the edit form
                            objResult = frmEdit.ShowDialog(Me)

                            'If the OK button was selected, AND there is a current rule
                            If objResult = Windows.Forms.DialogResult.OK AndAlso Not frmEdit.CurrentRule Is Nothing Then
                                'Set our deduction IDs string
                                _DeductionRuleIDs = _DeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID)
                                'Set the new selected rule
                                _SelectedRule = frmEdit.CurrentRule
                            Else
                                'Clean up
                                gridDeductionRules.Selected.Rows.Clear()
                                ' Cancelling the edit form clears the selection and returns
                                ' without a result, so this dialog stays open for another pick.
                                _SelectedRule = Nothing
                                Exit Sub
                            End If
                        Else
                            ' A rule that is not overridable also leaves the dialog open.
                            MsgBox("The selected rule can not be overridden.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                End Select

                ' Reached only in OverrideList mode, or after the edit form returned OK with a
                ' rule.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("There was a problem selecting this rule. Please try again later.", MsgBoxStyle.Critical)
            End If
        Else
            MsgBox("You must select a rule first.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        ' Cancel still rebuilds the ID list, then disposes the form without setting DialogResult.
        _DeductionRuleIDs = _DeductionRules.BuildList(DeductionRuleList.BuildListEnum.ByDeductionRuleID)
        Me.Dispose()
    End Sub
    Private Sub frmDeductionRuleOverride_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _InitialLoad = True

        Select Case _RuleDisplayMode
            Case RuleDisplayModeEnum.Active
                lblInstructions.Visible = True
                ' The Remove button is made visible only in Active mode. Otherwise the buttons
                ' keep their designer visibility until a selection change calls
                ' UpdateButtonDisplay.
                cmdRemoveRule.Visible = True

            Case Else
                lblInstructions.Visible = False
        End Select

        UpdateRulesGrid()
        _InitialLoad = False
    End Sub
    Private Sub UpdateRulesGrid()
        'If our datasource is empty
        If _DeductionRules.Count = 0 Then
            ' The database is queried only when the list is empty, so a list supplied through
            ' DeductionRules is shown unchanged.
            Select Case _RuleDisplayMode
                Case RuleDisplayModeEnum.Active
                    ' Loads all active rules for the current facility.
                    _DeductionRules.DBFind1(True, DeductionRuleList.DBFind1Enum.AllActive, Globals.GlobalSettings.CurrentFacility.FacilityID)
                Case RuleDisplayModeEnum.OverrideList
                    'Check if this is the first time loading the form or not
                    If _HasRemovedRules = False And _InitialLoad = False Then
                        _DeductionRules.DBFind2(True, DeductionRuleList.DBFind2Enum.IsOverridablePlusDeletedForFacility, False, Globals.GlobalSettings.CurrentFacility.FacilityID)
                    End If
            End Select
        End If

        ' Uses the same PriorityIndex sort and row state as the DeductionRules setter, so both
        ' sources appear in the same order.
        _DeductionRules.ActivateFilter("", "PriorityIndex ASC", DataViewRowState.CurrentRows)
        ' Rebinding between BeginUpdate and EndUpdate holds off repainting while DataBind raises
        ' InitializeRow for each row.
        gridDeductionRules.BeginUpdate()
        gridDeductionRules.DataSource = _DeductionRules
        gridDeductionRules.DataBind()
        gridDeductionRules.EndUpdate()
    End Sub
    Private Sub cmdRemoveRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveRule.Click
        If gridDeductionRules.Selected.Rows.Count > 0 Then
            _SelectedRule = _DeductionRules.Find(DeductionRuleList.FindEnum.ByDeductionRuleID, CInt(gridDeductionRules.Selected.Rows(0).Cells("DeductionRuleID").Value))

            If Not _SelectedRule Is Nothing Then
                ' Required rules can never be marked removed. Only optional ones reach the list.
                If _SelectedRule.IsRequired = False Then
                    ' The Contains check keeps each ID in the list at most once, so a second
                    ' Remove click on the same rule changes nothing.
                    If _RemovedDeductionIDs.Contains(_SelectedRule.DeductionRuleID.ToString) = False Then
                        _RemovedDeductionIDs.Add(_SelectedRule.DeductionRuleID.ToString)
                    End If

                    ' Swaps the Remove and Add buttons and recolours the selected row to match the
                    ' new list state.
                    UpdateButtonDisplay()
                    UpdateRowColor()
                Else
                    MsgBox("The selected rule is required and can not be removed.", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("There was a problem selecting this rule. Please try again later.", MsgBoxStyle.Critical)
            End If
        Else
            MsgBox("You must select a rule first.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub UltraButton1_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Keeps the Remove and Add buttons in step with whichever row is now selected.
    ''' </summary>
    Private Sub gridDeductionRules_AfterSelectChange(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles gridDeductionRules.AfterSelectChange
        UpdateButtonDisplay()
    End Sub
    Private Sub cmdAddRule_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddRule.Click
        If gridDeductionRules.Selected.Rows.Count > 0 Then
            ' The cell value is converted to a string so it matches the stored IDs. Clicking Add
            ' on rule 12 takes "12" out of the list, and its row turns black.
            Dim strDeductionRuleID As String = gridDeductionRules.Selected.Rows(0).Cells("DeductionRuleID").Value
            If _RemovedDeductionIDs.Contains(strDeductionRuleID) = True Then
                _RemovedDeductionIDs.Remove(strDeductionRuleID)
            End If

            UpdateButtonDisplay()
            UpdateRowColor()
        Else
            MsgBox("You must select a rule first.", MsgBoxStyle.OkOnly)
        End If
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Shows exactly one of Remove or Add for the selected row: Add if its ID is in the removed
    ''' list, Remove if not. With no selection, the buttons are left as they were.
    ''' </summary>
    Private Sub UpdateButtonDisplay()
        If gridDeductionRules.Selected.Rows.Count > 0 Then
            Dim strDeductionRuleID As String = gridDeductionRules.Selected.Rows(0).Cells("DeductionRuleID").Value
            If _RemovedDeductionIDs.Contains(strDeductionRuleID) = True Then
                cmdRemoveRule.Visible = False
                cmdAddRule.Visible = True
            Else
                cmdRemoveRule.Visible = True
                cmdAddRule.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the selected row is recoloured, and black is set explicitly here because InitializeRow
    ''' only ever paints rows red.
    ''' </summary>
    Private Sub UpdateRowColor()
        If gridDeductionRules.Selected.Rows.Count > 0 Then
            Dim strDeductionRuleID As String = gridDeductionRules.Selected.Rows(0).Cells("DeductionRuleID").Value
            If _RemovedDeductionIDs.Contains(strDeductionRuleID) = True Then
                gridDeductionRules.Selected.Rows(0).CellAppearance.ForeColor = Color.Red
            Else
                gridDeductionRules.Selected.Rows(0).CellAppearance.ForeColor = Color.Black
            End If
        End If
    End Sub
#End Region

End Class
