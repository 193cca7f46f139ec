' Handles the auto-post part of the restriction editor, plus a few grid and form events. Toggling
' Auto Post changes Manual Assign, the regular weekday boxes and the vending options.
' CheckAutoPostConflicts reports any other active restriction at the selected facility that uses
' one of the same auto-post days. User options decide which grid columns show and the default
' posting time.
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class ucRestriction
  Inherits System.Windows.Forms.UserControl

#Region "Local Vars"
#End Region

#Region "Auto Post Related"
  Private Sub chkAutoPost_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoPost.CheckedChanged
    ' The Manual Assign changes are skipped while _SelectingRestriction is True, or when the
    ' commissary option is off. The day and vending steps below still run in those cases.
    If Me._SelectingRestriction = False AndAlso GlobalSettings.UserOptions.CollectCommissaryEnabled("") Then
      If Me.chkAutoPost.Checked Then
        If Me.chkManualAssign.Checked Then
          ' Both No and Cancel count as refusal here.
          If MessageBox.Show("Manual Assign will be disabled on Auto Post Restriction", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
            Me.chkManualAssign.Checked = False
            Me.chkManualAssign.Enabled = False
          Else
            ' Unchecking Auto Post raises this handler again before this call goes on. That nested
            ' call takes the unchecked branch and restores Manual Assign.
            Me.chkAutoPost.Checked = False
          End If
        Else
          Me.chkManualAssign.Checked = False
          Me.chkManualAssign.Enabled = False
        End If
      Else
        ' Manual Assign is restored from the saved restriction, not from what the user last
        ' ticked.
        Me.chkManualAssign.Checked = Me.Restriction.IsManualAssign
        Me.chkManualAssign.Enabled = True
      End If
    End If
    If GlobalSettings.UserOptions.EnforceDayOnAutoPostDay("") Then
      ' Perform day check
      If Me.chkAutoPost.Checked Then
        ' Each regular day copies its auto-post day. A day that is set for auto-post is also
        ' locked. Days not set for auto-post are unchecked but stay editable. Unchecking Auto Post
        ' leaves the days as they are.
        Me.chkMonday.Checked = Me.chkAPMonday.Checked
        Me.chkMonday.Enabled = Not Me.chkAPMonday.Checked
        Me.chkTuesday.Checked = Me.chkAPTuesday.Checked
        Me.chkTuesday.Enabled = Not Me.chkAPTuesday.Checked
        Me.chkWednesday.Checked = Me.chkAPWednesday.Checked
        Me.chkWednesday.Enabled = Not Me.chkAPWednesday.Checked
        Me.chkThursday.Checked = Me.chkAPThursday.Checked
        Me.chkThursday.Enabled = Not Me.chkAPThursday.Checked
        Me.chkFriday.Checked = Me.chkAPFriday.Checked
        Me.chkFriday.Enabled = Not Me.chkAPFriday.Checked
        Me.chkSaturday.Checked = Me.chkAPSaturday.Checked
        Me.chkSaturday.Enabled = Not Me.chkAPSaturday.Checked
        Me.chkSunday.Checked = Me.chkAPSunday.Checked
        Me.chkSunday.Enabled = Not Me.chkAPSunday.Checked
      End If
    End If
    ' On every toggle, both vending options are cleared. They stay disabled while Auto Post or
    ' Only Post Items Within is checked.
    Me.chkApplyVendingOnly.Checked = False
    Me.chkApplyVendingOnly.Enabled = Not (Me.chkAutoPost.Checked Or Me.chkOnlyPostItemsWithin.Checked)
    Me.chkNoVending.Checked = False
    Me.chkNoVending.Enabled = Not (Me.chkAutoPost.Checked Or Me.chkOnlyPostItemsWithin.Checked)
  End Sub
  ''' <summary>
  ''' Returns "" when there is no conflict. Otherwise it returns one "Name: Day" line per clash,
  ''' joined by CRLF. For example, if restriction A auto-posts Monday and Friday and this form
  ''' checks both days, the result is "A: Monday", CRLF, "A: Friday".
  ''' </summary>
  Private Function CheckAutoPostConflicts() As String
    'loop through all restrictions for the given facility and search for conflicts
    Dim List As New RestrictionList
    Dim ret As String = ""
    ' A facility must be selected. If SelectedItem is Nothing, DataValue throws.
    List.dbfind(True, RestrictionList.DBFindEnum.AllActiveForFacility, Me.cmbFacility.SelectedItem.DataValue)

    For Each r As Restriction In List
      ' The restriction being edited is skipped by ID. A new restriction is compared with every
      ' row.
      If Me._Restriction.IsNew OrElse Me._Restriction.RestrictionID <> r.RestrictionID Then
        'if the same auto post day is set on another restriction, we have a conflict
        If Me.chkAPMonday.Checked AndAlso r.AutoPostMonday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Monday", r.Name & ": Monday")
        End If
        If Me.chkAPTuesday.Checked AndAlso r.AutoPostTuesday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Tuesday", r.Name & ": Tuesday")
        End If
        If Me.chkAPWednesday.Checked AndAlso r.AutoPostWednesday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Wednesday", r.Name & ": Wednesday")
        End If
        If Me.chkAPThursday.Checked AndAlso r.AutoPostThursday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Thursday", r.Name & ": Thursday")
        End If
        If Me.chkAPFriday.Checked AndAlso r.AutoPostFriday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Friday", r.Name & ": Friday")
        End If
        If Me.chkAPSaturday.Checked AndAlso r.AutoPostSaturday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Saturday", r.Name & ": Saturday")
        End If
        If Me.chkAPSunday.Checked AndAlso r.AutoPostSunday Then
          ret = If(ret.Length > 0, ret & vbCrLf & r.Name & ": Sunday", r.Name & ": Sunday")
        End If
      End If
    Next
    Return ret
  End Function
#End Region

#Region "Grid Methods"
  Private Sub gridPropertyGroups_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridPropertyGroups.InitializeLayout
    ' When the option is on, the QtyPeriod and Period columns in band 0 are hidden. Both column
    ' keys must exist, or the lookup fails.
    If GlobalSettings.UserOptions.CalculatePropertyInRCheck("") Then
      Me.gridPropertyGroups.DisplayLayout.Bands(0).Columns("QtyPeriod").Hidden = True
      Me.gridPropertyGroups.DisplayLayout.Bands(0).Columns("Period").Hidden = True
    Else
      Me.gridPropertyGroups.DisplayLayout.Bands(0).Columns("QtyPeriod").Hidden = False
      Me.gridPropertyGroups.DisplayLayout.Bands(0).Columns("Period").Hidden = False
    End If
  End Sub
  Private Sub gridPropertyTotals_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridPropertyTotals.InitializeLayout
    ' Same rule as gridPropertyGroups, applied each time this grid initializes its layout.
    If GlobalSettings.UserOptions.CalculatePropertyInRCheck("") Then
      Me.gridPropertyTotals.DisplayLayout.Bands(0).Columns("QtyPeriod").Hidden = True
      Me.gridPropertyTotals.DisplayLayout.Bands(0).Columns("Period").Hidden = True
    Else
      Me.gridPropertyTotals.DisplayLayout.Bands(0).Columns("QtyPeriod").Hidden = False
      Me.gridPropertyTotals.DisplayLayout.Bands(0).Columns("Period").Hidden = False
    End If
  End Sub
#End Region

#Region "Events"
  Private Sub ucRestriction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadFacilityList()
  End Sub

  Private Sub chkEnableAlternatePostingTime_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableAlternatePostingTime.CheckedChanged
    If Me.chkEnableAlternatePostingTime.Checked Then
      Me.tmAutoOrderPostTime.Enabled = True
    Else
      Me.tmAutoOrderPostTime.Enabled = False
      ' Turning the alternate time off resets the control to the global posting time in 12-hour
      ' form. For example, 14:05 becomes "02:05 PM".
      Me.tmAutoOrderPostTime.Value = GlobalSettings.UserOptions.AutoOrderPostingDate("").ToString("hh:mm tt")
    End If
  End Sub
  Private Sub lblPriorityLvl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPriorityLvl.Click
    If MsgBox("Any unsaved changes will be lost. Would you like to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
      ' The dialog is modal and is disposed once it closes. timStart is enabled only when the user
      ' confirms.
      Dim frm As New frmRestrictionPriorityEdit(Me.Restriction)
      frm.ShowDialog()
      frm.Dispose()
      Me.timStart.Enabled = True
    End If
  End Sub
#End Region

End Class
