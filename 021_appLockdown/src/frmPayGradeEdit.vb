' Dialog form that edits one job pay grade, or creates a new one, for the job in _JobID. The
' caller sets _JobID, _JobPayGradeID, _JobPayGradeList and optionally FirstPayGrade before showing
' it. Load fills the controls from the matching grade, or from defaults with a suggested level one
' above the highest existing level. Leave and check-change handlers normalise the text boxes,
' reject duplicate levels and keep auto promotion and a maximum assignee count from both being on.
' Save validates, writes every control into the grade object and returns OK, while Close returns
' Cancel without changing it.
Imports libLockdown

Public Class frmPayGradeEdit

    Public _JobID As Integer = 0
    ''' <summary>
    ''' A value of 0 means a new grade: Load skips the lookup and txtPayLevel_Changed suggests a
    ''' level instead of restoring a saved one.
    ''' </summary>
    Public _JobPayGradeID As Integer = 0
    ''' <summary>
    ''' Set by Load when the ID is found, otherwise created by cmdSave_Click; LoadPayTypes reads it
    ''' to preselect the pay type.
    ''' </summary>
    Private _JobPayGrade As libLockdown.JobPayGrade
    ''' <summary>
    ''' Must be assigned before the form loads, because Load and txtPayLevel_Changed call CopyInto,
    ''' Count and Find on it without a Nothing check.
    ''' </summary>
    Public _JobPayGradeList As JobPayGradesList
    ''' <summary>
    ''' When True, a new grade is given level 1 even if the list already holds grades.
    ''' </summary>
    Private _FirstPayGrade As Boolean = False

    Public Property FirstPayGrade As Boolean
        Get
            Return _FirstPayGrade
        End Get
        Set(value As Boolean)
            _FirstPayGrade = value
        End Set
    End Property


    Public Sub frmPayGradeEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim foundpaygrade As Boolean = False

        ' Builds a second list ordered by GradeLevel ascending, so its last item holds the highest
        ' level used for the suggestion below.
        Dim PayGradesFiltered As New JobPayGradesList
        _JobPayGradeList.CopyInto(PayGradesFiltered.BaseDataset)
        PayGradesFiltered.ActivateFilter("", "GradeLevel ASC")


        'load the information
        'get the form loaded
        If _JobPayGradeID <> 0 Then
            '----grab the job
            _JobPayGrade = _JobPayGradeList.Find(_JobPayGradeID)
            ' An ID that is not found falls through to the blank form, so saving then creates a
            ' new grade instead of editing.
            If Not _JobPayGrade Is Nothing Then foundpaygrade = True
        End If


        'load the job form info OR create blank valuse
        If foundpaygrade Then
            txtName.Text = _JobPayGrade.Name
            chkAutoPromote.Checked = _JobPayGrade.IsAutoPromote
            txtDaysUntilPromotion.Text = _JobPayGrade.DaysUntilPromotion.ToString
            nmPerDiemRate.Value = _JobPayGrade.PayRateDaily
            txtPayLevel.Text = _JobPayGrade.GradeLevel
            nmPayRateMonthly.Value = _JobPayGrade.PayRateMonthly
            nmPayRateHourly.Value = _JobPayGrade.PayRateHourly
            nmPayRateHourlyOvertime.Value = _JobPayGrade.PayRateOvertimeHourly
            nmPayRateHourlyBonus.Value = _JobPayGrade.PayRateBonusHourly
            nmMaxAssignments.Value = _JobPayGrade.MaxAssignments
        Else
            'blank form values
            txtName.Text = ""
            chkAutoPromote.Checked = False
            txtDaysUntilPromotion.Text = "0"
            nmPerDiemRate.Value = 0
            nmPayRateMonthly.Value = 0
            nmPayRateHourly.Value = 0
            nmPayRateHourlyOvertime.Value = 0
            nmPayRateHourlyBonus.Value = 0
            nmMaxAssignments.Value = 0

            ' Example: existing levels 1, 2 and 5 sort with 5 last, so the new grade is offered
            ' level 6; an empty list or FirstPayGrade gives 1.
            If _JobPayGradeList.Count > 0 And Not _FirstPayGrade Then
                If IsNumeric(PayGradesFiltered.Item(PayGradesFiltered.Count - 1).GradeLevel) Then
                    txtPayLevel.Text = (PayGradesFiltered.Item(PayGradesFiltered.Count - 1).GradeLevel + 1).ToString
                Else
                    txtPayLevel.Text = ""
                End If
            Else
                txtPayLevel.Text = "1"
            End If
        End If

        If chkAutoPromote.Checked = False Then txtDaysUntilPromotion.Enabled = False

        ' Runs after _JobPayGrade is resolved so the combo can preselect the grade's saved pay
        ' type.
        LoadPayTypes()
    End Sub


    ''' <summary>
    ''' Unchecking inside this handler raises CheckedChanged again, and that second pass re-enables
    ''' nmMaxAssignments and disables the days box.
    ''' </summary>
    Public Sub chkAutoPromote_CheckChanged(sender As Object, e As EventArgs) Handles chkAutoPromote.CheckedChanged
        nmMaxAssignments.Enabled = Not chkAutoPromote.Checked

        If chkAutoPromote.Checked AndAlso nmMaxAssignments.Value > 0 Then
            MsgBox("You can not enable auto promotion while a maximum number of assignees is set.  This is currently not supported.", MsgBoxStyle.Information)
            chkAutoPromote.Checked = False
            Exit Sub
        End If

        txtDaysUntilPromotion.Enabled = chkAutoPromote.Checked
    End Sub


    Public Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Once created here the object stays in _JobPayGrade, so a save that fails a check below
        ' reuses it on the next attempt.
        If _JobPayGrade Is Nothing Then _JobPayGrade = _JobPayGradeList.NewJobPayGrades

        ' Index 0 is DaysWorked and -1 means nothing selected, so both end up as DaysWorked.
        If cmbPayType.SelectedIndex > 0 Then
            _JobPayGrade.PayType = cmbPayType.SelectedItem.DataValue
        Else
            _JobPayGrade.PayType = JobPayGrade.PayTypes.DaysWorked
        End If

        ' Only the daily, monthly and hourly rates count here; an overtime or bonus rate alone
        ' does not pass, and BonusOnly grades are exempt.
        If nmPerDiemRate.Value <= 0 And nmPayRateMonthly.Value <= 0 And nmPayRateHourly.Value <= 0 And Not _JobPayGrade.PayType = JobPayGrade.PayTypes.BonusOnly Then
            MsgBox("Paygrades may not have a pay rate of $0.")
            Exit Sub
        End If

        If txtName.Text = "" Then
            MsgBox("Paygrade name may not be blank.")
            Exit Sub
        End If

        ' A days value of exactly "0" turns auto promotion off instead of failing the save.
        If chkAutoPromote.Checked = True Then
            If IsNumeric(txtDaysUntilPromotion.Text) Then
                If txtDaysUntilPromotion.Text = "0" Then
                    chkAutoPromote.Checked = False
                End If
            End If
        End If

        If chkAutoPromote.Checked AndAlso nmMaxAssignments.Value > 0 Then
            MsgBox("Auto-promotion is not currently supported with maximum assignments.  Please uncheck auto-promotion or remove the limit on maximum assignments.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Relies on txtPayLevel holding a number; CInt raises an exception on blank or non-numeric
        ' text.
        _JobPayGrade.GradeLevel = CInt(txtPayLevel.Text)

        ' A BonusOnly grade has every rate cleared, including the hourly bonus rate.
        If _JobPayGrade.PayType <> JobPayGrade.PayTypes.BonusOnly Then
            _JobPayGrade.PayRateDaily = nmPerDiemRate.Value
            _JobPayGrade.PayRateMonthly = nmPayRateMonthly.Value
            _JobPayGrade.PayRateHourly = nmPayRateHourly.Value
            _JobPayGrade.PayRateOvertimeHourly = nmPayRateHourlyOvertime.Value
            _JobPayGrade.PayRateBonusHourly = nmPayRateHourlyBonus.Value
        Else
            _JobPayGrade.PayRateDaily = 0
            _JobPayGrade.PayRateMonthly = 0
            _JobPayGrade.PayRateHourly = 0
            _JobPayGrade.PayRateOvertimeHourly = 0
            _JobPayGrade.PayRateBonusHourly = 0
        End If

        _JobPayGrade.Name = txtName.Text
        _JobPayGrade.IsAutoPromote = chkAutoPromote.Checked
        _JobPayGrade.DaysUntilPromotion = CInt(txtDaysUntilPromotion.Text)
        _JobPayGrade.JobID = _JobID
        _JobPayGrade.MaxAssignments = nmMaxAssignments.Value

        ' Setting DialogResult closes a modal dialog and reports OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Non-numeric text becomes "0"; numeric text is rounded by CInt, so "7.6" becomes "8" and
    ''' "2.5" becomes "2" because halves round to even.
    ''' </summary>
    Public Sub txtDaysUntilPromotion_Changed(sender As Object, e As EventArgs) Handles txtDaysUntilPromotion.Leave
        If Not IsNumeric(txtDaysUntilPromotion.Text) Then
            txtDaysUntilPromotion.Text = "0"
        Else
            txtDaysUntilPromotion.Text = CInt(txtDaysUntilPromotion.Text).ToString
        End If
    End Sub


    ''' <summary>
    ''' Accepts a level only if it is numeric and below 1000 and no other active grade of this job
    ''' uses it.
    ''' </summary>
    Public Sub txtPayLevel_Changed(sender As Object, e As EventArgs) Handles txtPayLevel.Leave
        Dim PayGradesFiltered As New JobPayGradesList
        _JobPayGradeList.CopyInto(PayGradesFiltered.BaseDataset)
        PayGradesFiltered.ActivateFilter("", "GradeLevel ASC")

        If IsNumeric(txtPayLevel.Text) AndAlso CInt(txtPayLevel.Text) < 1000 Then
            Dim dupe As JobPayGrade = _JobPayGradeList.Find(txtPayLevel.Text, _JobID)
            ' The level in use by the grade being edited does not count as a duplicate, nor does
            ' one used only by an inactive grade.
            If Not dupe Is Nothing AndAlso dupe.PayGradeID <> _JobPayGradeID AndAlso dupe.IsActive Then
                If _JobPayGradeList.Count > 0 Then
                    ' The replacement level is the highest level plus one for a new
                    ' grade, the saved level for an edited grade, and 0 otherwise.
                    If IsNumeric(PayGradesFiltered.Item(PayGradesFiltered.Count - 1).GradeLevel) AndAlso _JobPayGradeID = 0 Then
                        txtPayLevel.Text = (PayGradesFiltered.Item(PayGradesFiltered.Count - 1).GradeLevel + 1).ToString
                    ElseIf _JobPayGradeID > 0 AndAlso Not _JobPayGrade Is Nothing Then
                        txtPayLevel.Text = _JobPayGrade.GradeLevel
                    Else
                        txtPayLevel.Text = 0
                    End If
                Else
                    txtPayLevel.Text = "1"
                End If

                MsgBox("Cannot have two paygrades for the same job with the same level.")
            End If
        Else
            ' Invalid or out-of-range input gets the same replacement as a duplicate but no
            ' message; for example "abc" on a new grade whose highest level is 4 becomes "5".
            If _JobPayGradeList.Count > 0 Then
                If IsNumeric(PayGradesFiltered.Item(PayGradesFiltered.Count - 1).GradeLevel) AndAlso _JobPayGradeID = 0 Then
                    txtPayLevel.Text = (PayGradesFiltered.Item(PayGradesFiltered.Count - 1).GradeLevel + 1).ToString
                ElseIf _JobPayGradeID > 0 AndAlso Not _JobPayGrade Is Nothing Then
                    txtPayLevel.Text = _JobPayGrade.GradeLevel
                Else
                    txtPayLevel.Text = 0
                End If
            Else
                txtPayLevel.Text = "1"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Once the text, minus any selected characters, is three long, any further non-control key is
    ''' dropped, and letters are dropped at any length. Example: with "123" and nothing selected a
    ''' fourth digit is refused, but with "3" selected the typed digit replaces it. Punctuation
    ''' still gets through, which the Leave handler catches.
    ''' </summary>
    Public Sub txtPayLevel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPayLevel.KeyPress
        If (txtPayLevel.Text.Length - txtPayLevel.SelectionLength >= 3 AndAlso Not Char.IsControl(e.KeyChar)) OrElse Char.IsLetter(CChar(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds the six pay types in a fixed order; cmdSave_Click relies on DaysWorked staying at index
    ''' 0. cnt tracks the index of the item just added, so the grade's current type is selected, and
    ''' a new grade is left with no selection.
    ''' </summary>
    Private Sub LoadPayTypes()
        Dim vli2 As New Infragistics.Win.ValueListItem
        vli2.DataValue = JobPayGrade.PayTypes.DaysWorked
        vli2.DisplayText = "By Days Worked"
        Me.cmbPayType.Items.Add(vli2)
        Dim cnt As Integer
        If Not _JobPayGrade Is Nothing AndAlso _JobPayGrade.PayType = JobPayGrade.PayTypes.DaysWorked Then
            Me.cmbPayType.SelectedIndex = cnt
        End If

        cnt = cnt + 1
        vli2 = New Infragistics.Win.ValueListItem
        vli2.DataValue = JobPayGrade.PayTypes.DaysAssigned
        vli2.DisplayText = "By Days Assigned"
        Me.cmbPayType.Items.Add(vli2)
        If Not _JobPayGrade Is Nothing AndAlso _JobPayGrade.PayType = JobPayGrade.PayTypes.DaysAssigned Then
            Me.cmbPayType.SelectedIndex = cnt
        End If

        cnt = cnt + 1
        vli2 = New Infragistics.Win.ValueListItem
        vli2.DataValue = JobPayGrade.PayTypes.HoursWorked
        vli2.DisplayText = "By Hours Worked"
        Me.cmbPayType.Items.Add(vli2)
        If Not _JobPayGrade Is Nothing AndAlso _JobPayGrade.PayType = JobPayGrade.PayTypes.HoursWorked Then
            Me.cmbPayType.SelectedIndex = cnt
        End If

        cnt = cnt + 1
        vli2 = New Infragistics.Win.ValueListItem
        vli2.DataValue = JobPayGrade.PayTypes.MonthsAssigned
        vli2.DisplayText = "By Months Assigned"
        Me.cmbPayType.Items.Add(vli2)
        If Not _JobPayGrade Is Nothing AndAlso _JobPayGrade.PayType = JobPayGrade.PayTypes.MonthsAssigned Then
            Me.cmbPayType.SelectedIndex = cnt
        End If

        cnt = cnt + 1
        vli2 = New Infragistics.Win.ValueListItem
        vli2.DataValue = JobPayGrade.PayTypes.MonthsOverrideable
        vli2.DisplayText = "By Months (Overrideable)"
        Me.cmbPayType.Items.Add(vli2)
        If Not _JobPayGrade Is Nothing AndAlso _JobPayGrade.PayType = JobPayGrade.PayTypes.MonthsOverrideable Then
            Me.cmbPayType.SelectedIndex = cnt
        End If

        cnt = cnt + 1
        vli2 = New Infragistics.Win.ValueListItem
        vli2.DataValue = JobPayGrade.PayTypes.BonusOnly
        vli2.DisplayText = "Bonus Only"
        Me.cmbPayType.Items.Add(vli2)
        If Not _JobPayGrade Is Nothing AndAlso _JobPayGrade.PayType = JobPayGrade.PayTypes.BonusOnly Then
            Me.cmbPayType.SelectedIndex = cnt
        End If
    End Sub

    ''' <summary>
    ''' A positive maximum disables the auto-promote box; if auto promotion is already checked, the
    ''' user is warned and the assignment count check is skipped.
    ''' </summary>
    Private Sub nmMaxAssignments_Leave(sender As Object, e As EventArgs) Handles nmMaxAssignments.Leave
        If nmMaxAssignments.Value > 0 Then
            chkAutoPromote.Enabled = False
        Else
            chkAutoPromote.Enabled = True
        End If

        If chkAutoPromote.Checked Then
            MsgBox("Maximum Assignees is not supported with auto promotion, disable it to proceed.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not IsNumeric(nmMaxAssignments.Value) Then
            nmMaxAssignments.Value = 0
        ElseIf nmMaxAssignments.Value > 0 And Not _JobPayGrade Is Nothing Then
            Dim InmateAssignments As New JobAssignmentsList
            InmateAssignments.DBFind(True, JobAssignmentsList.DBFindEnum.ByJobPaygradeID, _JobPayGrade.PayGradeID, Globals.GlobalSettings.CurrentFacility.FacilityID)

            If InmateAssignments.Count > nmMaxAssignments.Value Then
                MsgBox("You can not lower the maximum assignments below the number of currently assigned inmates. Please remove an inmate from the paygrade before continuing.")
                nmMaxAssignments.Value = _JobPayGrade.MaxAssignments
            End If
        End If
    End Sub

End Class
