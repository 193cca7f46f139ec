' Windows Forms dialog that creates or edits a deduction rule. On load, the numeric fields are
' seeded from the current rule and each combo is filled from an enum or the fund list.
' UpdateDisplay then shows only the panel that matches the rule type and resizes the form to fit
' it. Save copies the controls back into the rule, creating one if none was given, and writes it
' to the database unless the form is in Override mode. The dialog result tells the caller what
' happened: OK for saved, Cancel for cancelled and No for deleted.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports libLockdown

Public Class frmDeductionRuleEdit


#Region "Enums"

    ''' <summary>
    ''' Normal allows full editing and saves to the database. Override locks the identity fields,
    ''' hides delete and comment editing, and leaves the edited rule in memory only.
    ''' </summary>
    Public Enum RuleDisplayModeEnum
        Normal
        Override
    End Enum

#End Region

#Region "Members"

    ''' <summary>
    ''' The comment is held here rather than on the rule, so a cancelled dialog leaves the rule's
    ''' comment untouched; it is copied into the rule only in cmdSave_Click.
    ''' </summary>
    Private _DefaultComment As String = String.Empty
    ''' <summary>
    ''' Set while Load fills the combos, so selection changes made by code do not trigger
    ''' UpdateDisplay before every control has been loaded.
    ''' </summary>
    Private _bStartup As Boolean = False
#End Region


#Region "Properties"

    Private _CurrentRule As DeductionRule
    ''' <summary>
    ''' The caller sets this before showing the form, or leaves it Nothing for a new rule; after a
    ''' successful save it holds the rule that was created or edited.
    ''' </summary>
    Public Property CurrentRule() As DeductionRule
        Get
            Return _CurrentRule
        End Get
        Set(ByVal value As DeductionRule)
            _CurrentRule = value
        End Set
    End Property

    Private _RuleDisplayMode As RuleDisplayModeEnum
    Public Property RuleDisplayMode() As RuleDisplayModeEnum
        Get
            Return _RuleDisplayMode
        End Get
        Set(ByVal Value As RuleDisplayModeEnum)
            _RuleDisplayMode = Value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon()
    End Sub

#Region "Form Methods"

    Private Sub frmDeductionRuleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetPanelDefaults runs first, and the rule-type combo is loaded before UpdateDisplay,
        ' because UpdateDisplay reads cmbRuleType.SelectedItem and would fail on an empty combo.
        _bStartup = True
        SetPanelDefaults()
        LoadIncomeTypeCombo()
        LoadOverageTypeCombo()
        LoadRuleTypeCombo()
        LoadFundCombo()
        LoadIntervalTypeCombo()
        If _CurrentRule IsNot Nothing Then
            _DefaultComment = _CurrentRule.DefaultComment
            Me.txtName.Text = _CurrentRule.Name
            Me.chkIsRequired.Checked = _CurrentRule.IsRequired
            Me.chkIsOverrideable.Checked = _CurrentRule.IsOverridable
        Else
            _DefaultComment = String.Empty
            Me.txtName.Text = String.Empty
            Me.chkIsRequired.Checked = False
            Me.chkIsOverrideable.Checked = False
        End If

        UpdateDisplay()
        _bStartup = False
    End Sub

    Private Sub UpdateDisplay()
        ' Every panel is hidden and sent back first, so only the panel chosen below is visible and
        ' on top after a change of type.
        Me.pnlFixedAmount.Visible = False
        pnlFixedAmount.SendToBack()
        Me.pnlFixedAmountInterval.Visible = False
        pnlFixedAmountInterval.SendToBack()
        Me.pnlPercentageAmount.Visible = False
        pnlPercentageAmount.SendToBack()
        Me.pnlPercentageWithMinimum.Visible = False
        pnlPercentageWithMinimum.SendToBack()
        ' Height depends on the type: the interval panel needs 438, the other three panels 390,
        ' and a type with no panel 363.
        Select Case CType(Me.cmbRuleType.SelectedItem.DataValue, DeductionRule.WRDeductionRuleEnum)
            Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount
                Me.Height = 390
                pnlFixedAmount.Visible = True
                pnlFixedAmount.BringToFront()
            Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount_On_Interval
                Me.Height = 438
                pnlFixedAmountInterval.Visible = True
                pnlFixedAmountInterval.BringToFront()
            Case DeductionRule.WRDeductionRuleEnum.Percentage
                Me.Height = 390
                pnlPercentageAmount.Visible = True
                pnlPercentageAmount.BringToFront()
            Case DeductionRule.WRDeductionRuleEnum.Percentage_With_Minimum
                Me.Height = 390
                pnlPercentageWithMinimum.Visible = True
                pnlPercentageWithMinimum.BringToFront()
            Case Else
                Me.Height = 363
        End Select

        Me.DisplayActiveStatus()
        ' Delete is shown only for an existing rule, since a new rule has nothing stored to
        ' remove.
        If _CurrentRule IsNot Nothing Then
            Me.lnkDelete.Visible = True
        End If

        Select Case _RuleDisplayMode
            Case RuleDisplayModeEnum.Normal
            ' The amount panels are not disabled here, so in Override mode only the amounts stay
            ' editable.
            Case RuleDisplayModeEnum.Override
                txtName.Enabled = False
                chkIsRequired.Enabled = False
                chkIsOverrideable.Enabled = False
                cmbCalculateType.Enabled = False
                cmbOverageType.Enabled = False
                cmbFundList.Enabled = False
                lnkDelete.Visible = False
                lnkEditDefaultComment.Visible = False
        End Select
    End Sub

    Private Sub LoadIncomeTypeCombo()
        ' GetNames and GetValues return entries in the same order, so names(i) pairs with
        ' values(i). Underscores become spaces for display, e.g. "Fixed_Amount" shows as "Fixed
        ' Amount".
        Dim names As Array = System.Enum.GetNames(GetType(IDeductionRule.IncomeTypeEnum))
        Dim values As Array = System.Enum.GetValues(GetType(IDeductionRule.IncomeTypeEnum))
        Dim vlItem As ValueListItem
        cmbCalculateType.Items.Clear()
        For i As Integer = 0 To names.Length - 1
            vlItem = New ValueListItem
            vlItem.DisplayText = names(i).ToString.Replace("_", " ")
            vlItem.DataValue = values(i)
            Me.cmbCalculateType.Items.Add(vlItem)
        Next

        If _CurrentRule Is Nothing Then
            cmbCalculateType.SelectedIndex = 0
        Else
            ' The stored enum value is used as the list index, which assumes the enum's values run
            ' from zero in declaration order.
            cmbCalculateType.SelectedIndex = _CurrentRule.IncomeType
        End If
    End Sub


    Private Sub LoadOverageTypeCombo()
        Dim names As Array = System.Enum.GetNames(GetType(IDeductionRule.OverageHandlingTypeEnum))
        Dim values As Array = System.Enum.GetValues(GetType(IDeductionRule.OverageHandlingTypeEnum))
        Dim vlItem As ValueListItem
        cmbOverageType.Items.Clear()
        For i As Integer = 0 To names.Length - 1
            vlItem = New ValueListItem
            vlItem.DisplayText = names(i).ToString.Replace("_", " ")
            vlItem.DataValue = values(i)
            Me.cmbOverageType.Items.Add(vlItem)
        Next

        If _CurrentRule Is Nothing Then
            cmbOverageType.SelectedIndex = 0
        Else
            cmbOverageType.SelectedIndex = _CurrentRule.OverageHandlingType
        End If
    End Sub

    Private Sub LoadIntervalTypeCombo()
        Dim names As Array = System.Enum.GetNames(GetType(IDeductionRule.IntervalTypeEnum))
        Dim values As Array = System.Enum.GetValues(GetType(IDeductionRule.IntervalTypeEnum))
        Dim vlItem As ValueListItem
        cmbFAIIntervalType.Items.Clear()
        For i As Integer = 0 To names.Length - 1
            vlItem = New ValueListItem
            vlItem.DisplayText = names(i).ToString.Replace("_", " ")
            vlItem.DataValue = values(i)
            Me.cmbFAIIntervalType.Items.Add(vlItem)
        Next

        If _CurrentRule Is Nothing Then
            ' A new rule starts on the fourth interval entry.
            cmbFAIIntervalType.SelectedIndex = 3
        Else
            cmbFAIIntervalType.SelectedIndex = _CurrentRule.IntervalType
        End If

        ' The interval type can never be changed in this form, so a save keeps the interval type
        ' that was loaded.
        cmbFAIIntervalType.Enabled = False
    End Sub

    Private Sub LoadRuleTypeCombo()
        Dim names As Array = System.Enum.GetNames(GetType(DeductionRule.WRDeductionRuleEnum))
        Dim values As Array = System.Enum.GetValues(GetType(DeductionRule.WRDeductionRuleEnum))
        Dim vlItem As ValueListItem
        cmbRuleType.Items.Clear()
        For i As Integer = 0 To names.Length - 1
            vlItem = New ValueListItem
            vlItem.DisplayText = names(i).ToString.Replace("_", " ")
            vlItem.DataValue = values(i)
            Me.cmbRuleType.Items.Add(vlItem)
        Next

        If _CurrentRule Is Nothing Then
            cmbRuleType.SelectedIndex = 0
        Else
            cmbRuleType.SelectedIndex = _CurrentRule.DeductionRuleType
        End If
    End Sub

    Private Sub LoadFundCombo()
        Dim vlItem As ValueListItem
        Dim fel As New FinancialEntityList
        Me.cmbFundList.Items.Clear()
        fel.DBFind(True,
                    FinancialEntityList.DBFindEnum.EntityGroup,
                    FinancialEntity.EntityGroupEnum.SiteFund)
        ' Only active, non-bond site funds are listed, sorted by name. If the rule's FundID is not
        ' among them, the blank entry stays selected.
        fel.ActivateFilter("IsActive = 1 and IsBondFund=0", "Name ASC", DataViewRowState.CurrentRows)

        ' The blank first entry carries DataValue 0, so saving with no fund chosen stores FundID
        ' 0.
        vlItem = New ValueListItem
        vlItem.DisplayText = " "
        vlItem.DataValue = 0
        Me.cmbFundList.Items.Add(vlItem)
        cmbFundList.SelectedIndex = 0

        ' c starts at 1 because index 0 is the blank entry. For example, the third fund listed
        ' sits at index 3.
        Dim c As Integer = 1
        For Each fe As FinancialEntity In fel
            vlItem = New ValueListItem
            vlItem.DisplayText = fe.Name
            vlItem.DataValue = fe.EntityID
            Me.cmbFundList.Items.Add(vlItem)
            If _CurrentRule IsNot Nothing AndAlso _CurrentRule.FundID = fe.EntityID Then
                cmbFundList.SelectedIndex = c
            End If
            c = c + 1
        Next
    End Sub

    Private Sub cmbRuleType_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRuleType.SelectionChanged
        ' The null check skips the moment a selection is cleared, when UpdateDisplay would have no
        ' item to read.
        If Not _bStartup AndAlso cmbRuleType.SelectedItem IsNot Nothing Then
            UpdateDisplay()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim bSuccess As Boolean = False

        Try
            If _CurrentRule Is Nothing Then
                ' The new rule is stored in the field, so the caller can read it through
                ' CurrentRule. If a later step throws, the next save reuses this object, which is
                ' still new.
                _CurrentRule = New DeductionRule
            End If
            _CurrentRule.Name = txtName.Text
            _CurrentRule.IsRequired = chkIsRequired.Checked
            _CurrentRule.IsOverridable = chkIsOverrideable.Checked
            _CurrentRule.IncomeType = CType(cmbCalculateType.SelectedItem.DataValue, IDeductionRule.IncomeTypeEnum)
            _CurrentRule.OverageHandlingType = CType(cmbOverageType.SelectedItem.DataValue, IDeductionRule.OverageHandlingTypeEnum)
            _CurrentRule.FundID = CType(cmbFundList.SelectedItem.DataValue, Integer)
            _CurrentRule.DeductionRuleType = CType(cmbRuleType.SelectedItem.DataValue, DeductionRule.WRDeductionRuleEnum)

            ' Only the visible panel's values are written. Fields that belong to the other rule
            ' types keep whatever values the rule already had.
            Select Case _CurrentRule.DeductionRuleType
                Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount
                    _CurrentRule.RuleAmount = nmFixedAmount.Value
                Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount_On_Interval
                    _CurrentRule.RuleAmount = nmFAIAmount.Value
                    _CurrentRule.IntervalLength = nmFAIIntervalLength.Value
                    _CurrentRule.IntervalType = CType(cmbFAIIntervalType.SelectedItem.DataValue, IDeductionRule.IntervalTypeEnum)
                Case DeductionRule.WRDeductionRuleEnum.Percentage
                    ' Percentages are stored as whole numbers scaled by 100, so 12.34 is stored as
                    ' 1234. SetPanelDefaults divides by 100 to reverse this.
                    _CurrentRule.RuleAmount = CInt(Me.nmPercentage.Value * 100)
                Case DeductionRule.WRDeductionRuleEnum.Percentage_With_Minimum
                    _CurrentRule.RuleAmount = CInt(Me.nmPMPercentage.Value * 100)
                    _CurrentRule.RuleMinimum = nmPMMinimum.Value
                Case Else
                    ' The thrown error goes to the Catch below, so the user sees a message and the
                    ' form stays open.
                    Throw New NotImplementedException("Invalid Deduction Rule Type")
            End Select
            _CurrentRule.DefaultComment = _DefaultComment

            ' In Override mode nothing is persisted, but the rule object has still been updated
            ' and the dialog still returns OK, so the caller receives the edited values.
            If Not _RuleDisplayMode = RuleDisplayModeEnum.Override Then
                If _CurrentRule.IsNew Then
                    _CurrentRule.DBNew(Nothing)
                Else
                    _CurrentRule.DBUpdate(Nothing)
                End If
            End If
            bSuccess = True
        Catch ex As Exception
            MsgBox("There was a problem saving the changes to this rule." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The form closes only when every step succeeded. After an error it stays open so the
            ' user can correct the input and retry.
            If bSuccess Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End Try
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "General Methods"

    Private Sub DisplayActiveStatus()
        ' A new rule, with no _CurrentRule, is shown as inactive.
        If _CurrentRule IsNot Nothing AndAlso _CurrentRule.IsActive Then
            picActive.Visible = True
            lblActive.Visible = True
            picInactive.Visible = False
            lblInactive.Visible = False
        Else
            picActive.Visible = False
            lblActive.Visible = False
            picInactive.Visible = True
            lblInactive.Visible = True
        End If
    End Sub

    Private Sub lnkEditDefaultComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkEditDefaultComment.Click
        Dim f As New frmGetInfo

        ' The dialog opens with the current comment. A cancelled dialog keeps the old value, and
        ' the new one reaches the rule only when the user saves.
        f.DisplayText = _DefaultComment

        Dim dlgRes As DialogResult = f.ShowDialog("Please enter the comment you wish to appear on these transactions by default.", "", frmGetInfo.DataType.MultiLineText)

        If dlgRes = Windows.Forms.DialogResult.OK Then
            _DefaultComment = f.UserInput
        End If
    End Sub

    Private Sub lnkDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkDelete.Click
        Dim dlgRes As DialogResult
        dlgRes = MsgBox("This will delete this rule.  This action is not reversible.  Would you like to continue?", MsgBoxStyle.YesNo)
        If dlgRes = Windows.Forms.DialogResult.Yes Then
            ' DeleteRule changes the rule in memory and DBUpdate then persists that change. The
            ' result No lets the caller tell a deletion apart from a save (OK) or a cancel.
            _CurrentRule.DeleteRule()
            _CurrentRule.DBUpdate(Nothing)
            Me.DialogResult = System.Windows.Forms.DialogResult.No
            Me.Close()
        End If

    End Sub

    Private Sub SetPanelDefaults()
        ' All fields are zeroed first, so a new rule, or a type not matched below, starts from 0.
        nmFAIAmount.Value = 0
        nmFixedAmount.Value = 0
        nmPercentage.Value = 0
        nmPMPercentage.Value = 0
        nmPMMinimum.Value = 0
        nmFAIIntervalLength.Value = 0
        If _CurrentRule IsNot Nothing Then
            Select Case _CurrentRule.DeductionRuleType

                ' Both fixed panels get the same amount, and both percentage panels get the same
                ' percentage below. Switching between two related rule types therefore keeps the
                ' value already entered.
                Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount, DeductionRule.WRDeductionRuleEnum.Fixed_Amount_On_Interval
                    nmFixedAmount.Value = _CurrentRule.RuleAmount
                    nmFAIAmount.Value = _CurrentRule.RuleAmount
                    nmFAIIntervalLength.Value = _CurrentRule.IntervalLength
                Case DeductionRule.WRDeductionRuleEnum.Percentage, DeductionRule.WRDeductionRuleEnum.Percentage_With_Minimum
                    ' The stored scaled value is divided by 100, so a stored 1250 appears as 12.5.
                    nmPercentage.Value = _CurrentRule.RuleAmount / 100
                    nmPMPercentage.Value = _CurrentRule.RuleAmount / 100
                    nmPMMinimum.Value = _CurrentRule.RuleMinimum
            End Select
        End If
    End Sub

#End Region

End Class
