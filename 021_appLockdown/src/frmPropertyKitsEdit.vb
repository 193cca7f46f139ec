' Lets the current user pick, create and edit property kits, and opens a separate dialog for a
' kit's items. LoadPropertyKitCombo fills the combo from _PropertyKits, choosing the query by
' _ShowAllKits and the visible rows by the user's ManagePropertyKits right. Selecting an entry or
' creating a kit sets _CurrentKit, and UpdateDisplay then copies that kit into the editing
' controls. Saving writes the controls back, stores the kit, clears _CurrentKit and reloads the
' combo. The Load handler must set the visibility of chkIsGlobal first, because cmdSave_Click
' reads that visibility to decide whether a kit may be global.
Option Strict Off
Imports libLockdown

Public Class frmPropertyKitsEdit

    Private _PropertyKits As New PropertyKitList
    Private _PropertyKitItems As New PropertyKitItemList
    Private _CurrentKit As PropertyKit
    ''' <summary>
    ''' Toggled by picSearch. When true the query uses AvailableToUserAll, and when false it uses
    ''' AllActive.
    ''' </summary>
    Private _ShowAllKits As Boolean = False

#Region "Form Control"

    Private Function LoadPropertyKitCombo()
        Try
            'LOAD FROM CURRENT USER IF ADMIN NOT ENABLED
            If _ShowAllKits Then
                _PropertyKits.DBFind(True, PropertyKitList.DBFindEnum.AvailableToUserAll, Globals.GlobalSettings.CurrentUser.UserID)
            Else
                _PropertyKits.DBFind(True, PropertyKitList.DBFindEnum.AllActive, Globals.GlobalSettings.CurrentUser.UserID)
            End If

            'CLEAR CONTENT
            Me.cmbPropertyKits.Items.Clear()

            'LOAD CONTENT
            Dim Item As Infragistics.Win.ValueListItem

            'IF ADMIN DO TAKE GLOBALS ELSE DON'T
            If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ManagePropertyKits) Then
                _PropertyKits.ActivateFilter("IsGlobal = 0", "KitName ASC", DataViewRowState.CurrentRows)
            Else
                _PropertyKits.ActivateFilter("", "IsGlobal DESC, KitName ASC", DataViewRowState.CurrentRows)
            End If

            For Each ThisKit As PropertyKit In _PropertyKits
                Item = New Infragistics.Win.ValueListItem
                Dim ItemText As String = ""

                If Not ThisKit.IsActive Then
                    ItemText = "(Inactive) " & ThisKit.KitName
                Else
                    ItemText = ThisKit.KitName
                End If

                ' For example, an inactive global kit named Tools is shown as "(Inactive) Tools
                ' -Global".
                If ThisKit.IsGlobal Then
                    ItemText &= " -Global"
                End If

                Item.DisplayText = ItemText
                ' The kit ID is kept as the item value so that
                ' cmbPropertyKits_SelectionChangeCommitted can find the matching kit again.
                Item.DataValue = ThisKit.PropertyKitID
                Me.cmbPropertyKits.Items.Add(Item)
            Next

            ' The filter applies only while the combo is filled. Other loops over _PropertyKits
            ' see the unfiltered list.
            _PropertyKits.DeactivateFilter()
        Catch ex As Exception
            GenericTryAgainError("LOAD ERROR", ex)
        End Try
    End Function

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCreateNewKit_Click(sender As Object, e As EventArgs) Handles cmdCreateNewKit.Click
        Try
            _CurrentKit = _PropertyKits.NewPropertyKit
            UpdateDisplay()
            Me.txtKitName.Focus()
        Catch ex As Exception
            GenericTryAgainError("CREATE ERROR", ex)
        End Try
    End Sub

    Private Sub UpdateDisplay()
        Try
            ' Clearing the combo text stops a stale selection from staying on screen once the
            ' edited kit changes or is cleared.
            Me.cmbPropertyKits.Text = ""
            If Not _CurrentKit Is Nothing Then
                If _CurrentKit.IsNew Then
                    Me.lblNewKit.Visible = True
                Else
                    Me.lblNewKit.Visible = False
                End If

                Me.txtKitName.Text = _CurrentKit.KitName
                Me.chkActive.Checked = _CurrentKit.IsActive
                Me.txtComment.Text = _CurrentKit.Comment
                Me.chkIsGlobal.Checked = _CurrentKit.IsGlobal
                Me.lblHide.Visible = False
            Else
                Me.txtKitName.Text = ""
                Me.txtComment.Text = ""
                ' With no current kit, lblHide is brought in front of the editing controls to
                ' cover them.
                Me.lblHide.Visible = True
                Me.lblHide.BringToFront()
                Me.lblNewKit.Visible = False
            End If

            ' The items button is hidden while the kit is new, so items can only be edited from
            ' here after the kit has been saved.
            Me.cmdPropertyKitItems.Visible = Not Me.lblNewKit.Visible

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim sMessage As New System.Text.StringBuilder
        If _CurrentKit Is Nothing Then
            MsgBox("Select or create a property kit first.", MsgBoxStyle.Exclamation, "No Kit to Save")
            Exit Sub
        End If

        _CurrentKit.KitName = txtKitName.Text
        _CurrentKit.IsActive = chkActive.Checked
        _CurrentKit.Comment = Me.txtComment.Text
        ' A hidden checkbox means the user lacks the manage right, so the kit is forced to be
        ' non-global.
        If Me.chkIsGlobal.Visible Then
            _CurrentKit.IsGlobal = Me.chkIsGlobal.Checked
        Else
            _CurrentKit.IsGlobal = False
        End If

        ' A kit that is not global is tied to the current user. A global kit set by a manager
        ' keeps whatever UserID it already has.
        If Not Me.chkIsGlobal.Visible OrElse Not Me.chkIsGlobal.Checked Then
            _CurrentKit.UserID = CInt(Globals.GlobalSettings.CurrentUser.UserID)
        End If

        _CurrentKit.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID

        ' ValidationForSave writes its reasons into sMessage, and that text is shown if validation
        ' fails.
        If _CurrentKit.ValidationForSave(sMessage) Then
            If _CurrentKit.IsNew Then
                _CurrentKit.DBNew(Nothing)
                ' The items dialog opens here, before _CurrentKit is cleared, so items can be
                ' added to the new kit right away.
                cmdPropertyKitItems_Click(Me, Nothing)
            Else
                _CurrentKit.DBUpdate(Nothing)
            End If

            _CurrentKit = Nothing
            ' The combo is reloaded so that a new or renamed kit shows up in it.
            LoadPropertyKitCombo()
            UpdateDisplay()
            Me.cmbPropertyKits.Focus()
        Else
            MsgBox(sMessage.ToString, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub cmbPropertyKits_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPropertyKits.SelectionChangeCommitted
        Try
            For Each ThisKit As PropertyKit In _PropertyKits
                Dim Row As Infragistics.Win.ValueListItem = Me.cmbPropertyKits.SelectedItem
                ' With Option Strict Off, SelectedItem is taken as a ValueListItem and DataValue
                ' is compared late-bound. The first kit whose ID matches becomes current.
                If Row.DataValue = ThisKit.PropertyKitID Then
                    _CurrentKit = ThisKit
                    ' The kit's items are loaded before the display is refreshed.
                    _CurrentKit.LoadPropertyKitItems()
                    UpdateDisplay()
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            GenericTryAgainError("LOAD ERROR", ex)
            UpdateDisplay()
        End Try
    End Sub

    Private Sub frmPropertyKitsEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ManagePropertyKits) Then
            Me.chkIsGlobal.Checked = False
            Me.chkIsGlobal.Visible = False
        Else
            Me.chkIsGlobal.Visible = True
        End If

        LoadPropertyKitCombo()
        UpdateDisplay()
    End Sub

    Private Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        ' Each click switches between the two query modes. The current kit is dropped because it
        ' may not be in the reloaded list.
        _ShowAllKits = Not _ShowAllKits
        LoadPropertyKitCombo()
        _CurrentKit = Nothing
        UpdateDisplay()
        If _ShowAllKits Then
            MsgBox("All active and inactive global property kits now shown.", MsgBoxStyle.Information)
        Else
            MsgBox("Only active global property kits now shown.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmdPropertyKitItems_Click(sender As Object, e As EventArgs) Handles cmdPropertyKitItems.Click
        If _CurrentKit Is Nothing Then
            MsgBox("Select or create a property kit first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim frm As New appLockdown.frmPropertyKitItemsEdit
        frm.Kit = _CurrentKit
        frm.ShowDialog(Me)
    End Sub

#End Region

End Class
