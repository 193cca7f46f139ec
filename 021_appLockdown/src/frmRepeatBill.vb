' Shows one saved repeat bill in a dialog, lets the user edit its name, amount, comment and who it
' is visible to, and then saves or deletes it. The caller sets RepeatBill, which fills every
' control, sets the visibility choices by admin rights and rebuilds the user list. Save checks the
' input, copies it back into the same object, picks the owning UserID and then inserts or updates
' the bill. Changing the visibility option shows or hides the user combo.
Imports clDatabase
Imports libLockdown
Imports libLockdown.Globals

Public Class frmRepeatBill


#Region " Controls "

#Region " Windows Form Designer generated code "

#End Region

#End Region

#Region " Routines "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Icon = My.Resources.RecycleIcon
    End Sub


#End Region

#Region " Fields "
    ''' <summary>
    ''' The bill being edited. The controls stay empty until RepeatBill is set.
    ''' </summary>
    Private _RepeatBill As SavedTransaction
    Private _Users As UserList = New UserList()

#End Region

#Region " Methods "
    ''' <summary>
    ''' Setting this property refreshes the whole form at once. Setting it to Nothing leaves the
    ''' controls as they were.
    ''' </summary>
    Public Property RepeatBill() As SavedTransaction
        Get
            Return _RepeatBill
        End Get
        Set(ByVal RepeatBill As SavedTransaction)
            _RepeatBill = RepeatBill
            UpdateDisplay()
        End Set
    End Property

    Private Sub UpdateDisplay()
        If Not _RepeatBill Is Nothing Then
            Dim f_list As FinancialEntityList = New FinancialEntityList()
            ' Looks up the bill's entity by EntityID and shows the first match's display name. If
            ' there is no match, it shows "UNKNOWN".
            f_list.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _RepeatBill.EntityID)

            If f_list.Count > 0 Then
                lblFundName.Text = f_list(0).DisplayName
            Else
                lblFundName.Text = "UNKNOWN"
            End If

            Me.txtName.Text = _RepeatBill.Name
            ' The amount is stored as an integer. Save converts it back with CInt, which rounds to
            ' the nearest whole number, with halves to even: 12.5 becomes 12.
            Me.nmAmount.Value = _RepeatBill.Amount
            Me.txtComment.Text = _RepeatBill.Comment

            ' Admins see the visibility option and can always save or delete. Options map as 0 for
            ' all users (UserID below 1), 1 for the current user and 2 for another user.
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                Me.lblVisibleToLabel.Visible = True
                Me.cmdSave.Enabled = True
                Me.cmdDelete.Enabled = True
                Me.optVisibility.Visible = True

                ' A positive UserID shows as "Me Only" for the current user's own bills, and as
                ' "User" when the bill belongs to a different user.
                If _RepeatBill.UserID < 1 Then
                    optVisibility.CheckedIndex = 0
                ElseIf _RepeatBill.UserID = CInt(GlobalSettings.CurrentUser.UserID) Then
                    optVisibility.CheckedIndex = 1
                Else
                    optVisibility.CheckedIndex = 2
                End If
            Else
                ' For non-admins the option is fixed at index 1 and hidden. Bills with UserID 0 or
                ' less cannot be saved or deleted by them.
                optVisibility.CheckedIndex = 1
                optVisibility.Visible = False
                lblVisibleToLabel.Visible = False

                If _RepeatBill.UserID > 0 Then
                    cmdSave.Enabled = True
                    cmdDelete.Enabled = True
                Else
                    cmdSave.Enabled = False
                    cmdDelete.Enabled = False
                End If
            End If

            ' Reloads the active users each time, so the combo can preselect the bill's owner.
            _Users.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
            LoadUserCombo()
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If _RepeatBill Is Nothing Then
            MsgBox("There is no repeat bill to update.", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' A name of only spaces is rejected, but the text is stored untrimmed.
            If Me.txtName.Text.Trim.Length() < 1 Then
                MsgBox("Enter a name to use for this repeat billing.", MsgBoxStyle.Exclamation, "No Name")
                Exit Sub
            End If

            If Me.nmAmount.Value <= 0 Then
                MsgBox("Enter an amount greater than zero.", MsgBoxStyle.Exclamation, "Bad Amount")
                Exit Sub
            End If

            _RepeatBill.Name = Me.txtName.Text
            _RepeatBill.Amount = CInt(Me.nmAmount.Value)
            _RepeatBill.Comment = Me.txtComment.Text

            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
                ' Index 0 stores 0, meaning all users. Index 2 stores the user chosen in the
                ' combo. Anything else stores the current user.
                If Me.optVisibility.CheckedIndex = 0 Then
                    _RepeatBill.UserID = 0
                ElseIf Me.optVisibility.CheckedIndex = 2 Then

                    _RepeatBill.UserID = CInt(cmbUsers.SelectedItem.DataValue)

                Else
                    _RepeatBill.UserID = CInt(GlobalSettings.CurrentUser.UserID)
                End If
            Else
                ' Non-admins always save the bill under their own UserID.
                _RepeatBill.UserID = CInt(GlobalSettings.CurrentUser.UserID)
            End If
        End If

        ' IsNew chooses between inserting and updating.
        If _RepeatBill.IsNew() Then
            _RepeatBill.DBNew(Nothing)
        Else
            _RepeatBill.DBUpdate(Nothing)
        End If

        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Calls Delete on the bill and then DBUpdate, with no confirmation, before closing.
        _RepeatBill.Delete()
        _RepeatBill.DBUpdate(Nothing)
        Me.Close()
    End Sub

    Private Sub LoadUserCombo()
        cmbUsers.Items.Clear()

        Dim vli As Infragistics.Win.ValueListItem

        ' "All", with value 0, comes first and is selected by default, matching UserID 0.
        vli = New Infragistics.Win.ValueListItem()
        vli.DisplayText = "All"
        vli.DataValue = 0
        cmbUsers.Items.Add(vli)

        cmbUsers.SelectedIndex = 0

        Dim u As User
        ' Counter follows each user's combo index and starts at 1 because "All" holds index 0. For
        ' example, the third user by name lands at index 3.
        Dim Counter As Integer = 1
        ' Sorts the users by UserName while they are added. The filter is removed after the loop.
        _Users.ActivateFilter("", "UserName ASC", DataViewRowState.CurrentRows)

        For Each u In _Users
            vli = New Infragistics.Win.ValueListItem()
            vli.DisplayText = u.UserName
            vli.DataValue = u.UserID
            cmbUsers.Items.Add(vli)

            If Not _RepeatBill Is Nothing Then
                If _RepeatBill.UserID = u.UserID Then
                    cmbUsers.SelectedIndex = Counter
                End If
            End If
            Counter = Counter + 1

        Next

        _Users.DeactivateFilter()
    End Sub


    Public Sub optVisibility_Changed(sender As Object, e As System.EventArgs) Handles optVisibility.ValueChanged

        ' The user combo is shown only for index 2, the only option whose save reads the combo.
        If Me.optVisibility.CheckedIndex() = 2 Then
            Me.lblUsers.Visible = True
            Me.cmbUsers.Visible = True
        Else
            Me.lblUsers.Visible = False
            Me.cmbUsers.Visible = False
        End If


    End Sub

#End Region

End Class
