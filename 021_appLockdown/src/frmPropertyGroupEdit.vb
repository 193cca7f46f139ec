Imports libLockdown
Imports Infragistics

Public Class frmPropertyGroupEdit

    ''' <summary>
    ''' Property group list supplied by the caller in ShowDialog; the save handler searches and
    ''' reloads it, and LoadTypeCombo lists its groups.
    ''' </summary>
    Private _PropertyGroupList As PropertyGroupList
    ''' <summary>
    ''' Trimmed name of the most recently saved group, read back through GroupName; it stays unset
    ''' if the dialog closes without saving.
    ''' </summary>
    Private _GroupName

    ''' <summary>
    ''' The caller sets this before ShowDialog to prefill the form from an existing group; if it is
    ''' Nothing the form opens with default values.
    ''' </summary>
    Public PropertyEdit As libLockdown.PropertyGroup

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        MyClass.Icon = My.Resources.LockIcon

    End Sub

    Public ReadOnly Property GroupName As String
        Get
            Return _GroupName
        End Get
    End Property


    ''' <summary>
    ''' The list must be stored before LoadTypeCombo runs because that method iterates it. Users
    ''' without ManagePropertyKits rights get a view-only form.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef PropertyGroupList As PropertyGroupList) As DialogResult
        _PropertyGroupList = PropertyGroupList

        ' Taking away save button for
        ' anyone without the rights to save under user status.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ManagePropertyKits) Then
            cmdSave.Visible = False
            txtItemDescription.Enabled = False
        End If

        ' Default for a new group; PropertyEdit overwrites it when present.
        chkGivenResidentOnRelease.Checked = True

        If Not PropertyEdit Is Nothing Then
            txtItemDescription.Text = PropertyEdit.GroupName.Trim
            chkFacilityProvided.Checked = PropertyEdit.IsFacilityProvided
            chkAllowDuplicates.Checked = PropertyEdit.AllowDuplicates
            chkPreBuiltLocations.Checked = PropertyEdit.PreBuiltLocations
            chkZeroValueUponAssignment.Checked = PropertyEdit.IsZeroValueUponAssign
            chkGivenResidentOnRelease.Checked = PropertyEdit.IsGivenResidentOnRelease
            nmReplacementDays.Value = PropertyEdit.ReplacementDays
            chkInventoryTracking.Checked = PropertyEdit.IsInventoryTracked
        End If

        ' Runs after the list is stored so that PropertyEdit's return group can be preselected.
        LoadTypeCombo()

        Return MyBase.ShowDialog()
    End Function


    ''' <summary>
    ''' Keys.Enter is 13, the carriage return that Enter sends, so pressing Enter saves. Marking the
    ''' key handled keeps it out of the text box.
    ''' </summary>
    Public Sub txtItemDescription_Enter(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtItemDescription.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            cmdSave_click(sender, e)
            e.Handled = True
        End If
    End Sub



    ''' <summary>
    ''' If a group with the typed name already exists in the refreshed list, that group is updated
    ''' instead of a new one being created. Setting DialogResult closes the modal dialog with OK.
    ''' </summary>
    Public Sub cmdSave_click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim PG As PropertyGroup


        If txtItemDescription.Text.Trim = "" Then
            MsgBox("The name cannot be blank.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Reloads the list by group name so that Find checks the current records.
        _PropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.ByGroupName, 0)

        PG = _PropertyGroupList.Find(txtItemDescription.Text.Trim)

        If PG Is Nothing Then
            PG = _PropertyGroupList.NewPropertyGroup
        End If

        With PG
            .IsActive = True
            .GroupName = txtItemDescription.Text.Trim
            .IsFacilityProvided = chkFacilityProvided.Checked
            .AllowDuplicates = chkAllowDuplicates.Checked
            .PreBuiltLocations = chkPreBuiltLocations.Checked
            .IsZeroValueUponAssign = chkZeroValueUponAssignment.Checked
            .IsGivenResidentOnRelease = chkGivenResidentOnRelease.Checked
            .ReplacementDays = nmReplacementDays.Value
            .IsInventoryTracked = chkInventoryTracking.Checked
            ' The blank combo entry carries 0, so "no return group" is saved as 0.
            .ReturnPropertyGroupID = CInt(cmbReturnGroup.SelectedItem.DataValue)

            _GroupName = .GroupName.Trim

            If .IsNew Then
                .DBNew(Nothing)
            Else
                .DBUpdate(Nothing)
            End If
        End With
        txtItemDescription.Clear()
        ' Leaves the list loaded with all active groups after the save.
        _PropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.AllActive, 0)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    'Close the form
    Public Sub cmdClose_click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Setting DialogResult closes the modal dialog and returns Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub


    ''' <summary>
    ''' Builds the return-group choices. A blank entry with value 0 comes first and stays selected
    ''' unless a facility-provided group matches PropertyEdit.ReturnPropertyGroupID.
    ''' </summary>
    Private Sub LoadTypeCombo()
        Dim PG As PropertyGroup
        Dim item As Infragistics.Win.ValueListItem

        cmbReturnGroup.Items.Clear()

        item = New Infragistics.Win.ValueListItem()
        item.DisplayText = " "
        item.DataValue = 0

        cmbReturnGroup.Items.Add(item)

        'We're going to default to the first item, and if we can find what we want
        'select it.
        cmbReturnGroup.SelectedItem = item

        For Each PG In _PropertyGroupList
            ' Skips the group configured for credit card storage.
            If PG.PropertyGroupID <> Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID("") Then
                'Don't include a credit card storage property group.
                If PG.IsFacilityProvided Then
                    item = New Infragistics.Win.ValueListItem()
                    item.DisplayText = PG.GroupName.Trim
                    item.DataValue = PG.PropertyGroupID

                    cmbReturnGroup.Items.Add(item)
                    If Not PropertyEdit Is Nothing Then
                        If item.DataValue = PropertyEdit.ReturnPropertyGroupID Then
                            cmbReturnGroup.SelectedItem = item
                        End If
                    End If
                End If
            End If
        Next
    End Sub
End Class
