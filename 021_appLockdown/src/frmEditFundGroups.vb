''' <summary>
''' A form for creating or editing fund groups. On load, the group dropdown is filled with every
''' fund group, ordered by name, and each item carries its FundGroupID. Choosing a group fetches it
''' and fills the name and checkboxes, while the create button sets the ID to 0 and applies
''' defaults. _SelectedFundGroupID links the two paths to Save. Save sends that ID and the field
''' values to CreateOrEditFundGroup, closes on success and shows the error otherwise.
''' </summary>
Public Class frmEditFundGroups

    ''' <summary>
    ''' Member order sets the tab order: the constructor assigns each member's integer value, 0
    ''' through 6, as a control's TabIndex.
    ''' </summary>
    Private Enum ItemLayout
        GroupDropdown
        CreateNewButton
        Name
        IsActive
        PreventSweep
        Save
        Close
    End Enum

    ''' <summary>
    ''' Holds 0 for a new group, or the ID of the group picked in the dropdown, and is read by Save.
    ''' </summary>
    Private _SelectedFundGroupID As Integer = 0

    ''' <summary>
    ''' Initialize data and user interface functionality
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Icon = My.Resources.NotePinnedIcon

        ddlGroup.TabIndex = ItemLayout.GroupDropdown
        cmdCreateGroup.TabIndex = ItemLayout.CreateNewButton
        txtGroupName.TabIndex = ItemLayout.Name
        chkIsActive.TabIndex = ItemLayout.IsActive
        chkPreventSweep.TabIndex = ItemLayout.PreventSweep
        cmdSave.TabIndex = ItemLayout.Save
        CmdClose.TabIndex = ItemLayout.Close

    End Sub

    Private Sub frmEditFundGroups_Load(sender As Object, e As EventArgs) Handles Me.Load
        DoLoad()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        DoSaveClick()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        CloseAndDispose()
    End Sub

    Private Sub cmdCreateGroup_Click(sender As Object, e As EventArgs) Handles cmdCreateGroup.Click
        DoCreateGroupClick()
    End Sub

    Private Sub ddlGroup_SelectionChanged(sender As Object, e As EventArgs) Handles ddlGroup.SelectionChanged
        LoadFundGroupDetails()
    End Sub

    ''' <summary>
    ''' Initialize User Interface with existing items in database.
    ''' </summary>
    Private Sub DoLoad()
        Dim items As New List(Of Infragistics.Win.ValueListItem)

        Dim list As New libLockdown.FundGroupsList
        list.DBFind(libLockdown.FundGroupsList.DBFindEnum.All_OrderedByName, "")
        For Each group As libLockdown.FundGroup In list
            ' The FundGroupID is stored as the item's DataValue, which LoadFundGroupDetails reads
            ' back.
            items.Add(New Infragistics.Win.ValueListItem(group.FundGroupID, group.Name))
        Next

        ddlGroup.Items.Clear()
        ddlGroup.Items.AddRange(items.ToArray)

    End Sub

    Private Sub DoCreateGroupClick()

        pnlHidden.Visible = True
        _SelectedFundGroupID = 0 'We are creating a new group

        lblNewGroup.Visible = True
        txtGroupName.Text = String.Empty
        chkIsActive.Checked = True
        chkPreventSweep.Checked = False

        Me.Update()
    End Sub

    Private Sub DoSaveClick()

        Try
            libLockdown.FundGroup.CreateOrEditFundGroup(_SelectedFundGroupID, txtGroupName.Text, chkIsActive.Checked, chkPreventSweep.Checked)
            CloseAndDispose()
        Catch ex As Exception
            ' The form stays open with its entries intact so the user can retry.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Saving Fund Group")
        End Try

    End Sub

    Private Sub CloseAndDispose()
        Close()
    End Sub

    Private Sub LoadFundGroupDetails()

        ' DataValue is the FundGroupID stored by DoLoad.
        _SelectedFundGroupID = ddlGroup.SelectedItem.DataValue
        Dim group = libLockdown.FundGroup.GetFundGroupByID(_SelectedFundGroupID)

        pnlHidden.Visible = True
        lblNewGroup.Visible = False
        txtGroupName.Text = group.Name
        chkIsActive.Checked = group.IsActive
        chkPreventSweep.Checked = group.PreventSweep

        Me.Update()
    End Sub

End Class
