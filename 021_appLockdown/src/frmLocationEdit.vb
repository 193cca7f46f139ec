' Lets the user edit four lists of location names, one list per location type, and write them back
' to the database. On load, all locations are fetched once, then filtered by type and sorted by
' name to fill each list box, with the filter cleared after each pass. The add buttons share one
' handler and the delete buttons share another, and each handler picks its list box by comparing
' the sender. Saving runs inside a joined transaction. It deletes every stored location, creates
' one record per list box entry with that box's type, reloads the global locations and then
' commits; any exception rolls back, shows a message and leaves the form open.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals

Public Class frmLocationEdit
    ''' <summary>
    ''' Filled on load and refetched by save before it deletes the stored records.
    ''' </summary>
    Private _Locations As New LocationList

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()



        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub

    ''' <summary>
    ''' The sender decides which list box receives the name. Cancel, or input that is blank after
    ''' trimming, adds nothing, and duplicate names are not checked.
    ''' </summary>
    Private Sub cmdLoc1Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoc1Add.Click, cmdLoc2Add.Click, cmdLoc3Add.Click, cmdLoc4Add.Click

        Dim AddControl As frmGetInfo
        AddControl = New frmGetInfo
        ' The prompt dialog is given a maximum input length of 25.
        AddControl.MaxInputLength = 25
        AddControl.ShowDialog("Enter the Location Name", "Enter the Location", frmGetInfo.DataType.Text)
        If AddControl.DialogResult <> Windows.Forms.DialogResult.Cancel Then
            If AddControl.UserInput.Trim.Length > 0 Then
                If sender Is cmdLoc1Add Then
                    lbLocation1.Items.Add(AddControl.UserInput.Trim)
                ElseIf sender Is cmdLoc2Add Then
                    lbLocation2.Items.Add(AddControl.UserInput.Trim)
                ElseIf sender Is cmdLoc3Add Then
                    lbLocation3.Items.Add(AddControl.UserInput.Trim)
                ElseIf sender Is cmdLoc4Add Then
                    lbLocation4.Items.Add(AddControl.UserInput.Trim)
                End If
            End If
        End If
        ' Reached whether the dialog was cancelled or not.
        AddControl.Dispose()


    End Sub

    Private Sub frmLocationEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim L As Location

        ' The four passes below filter this one fetch rather than querying again.
        _Locations.DBFind(True, LocationList.DBFindEnum.All, 0)

        ' Filters to one type sorted by name ascending; DeactivateFilter clears it before the next
        ' type is filtered.
        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location1, "Name ASC", System.Data.DataViewRowState.CurrentRows)
        For Each L In _Locations
            lbLocation1.Items.Add(L.Name)
        Next
        _Locations.DeactivateFilter()

        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location2, "Name ASC", System.Data.DataViewRowState.CurrentRows)
        For Each L In _Locations
            lbLocation2.Items.Add(L.Name)
        Next
        _Locations.DeactivateFilter()

        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location3, "Name ASC", System.Data.DataViewRowState.CurrentRows)
        For Each L In _Locations
            lbLocation3.Items.Add(L.Name)
        Next
        _Locations.DeactivateFilter()

        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.Location4, "Name ASC", System.Data.DataViewRowState.CurrentRows)
        For Each L In _Locations
            lbLocation4.Items.Add(L.Name)
        Next
        _Locations.DeactivateFilter()


    End Sub

    ''' <summary>
    ''' Reused by save for each newly created record.
    ''' </summary>
    Private _Location As Location

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim I As Integer
        Dim Item As String

        Try
            ' The delete-all and reinsert steps share this transaction, so a failure part way
            ' restores the previous set.
            GlobalSettings.Database.JoinTransaction()

            'Remove All Items
            _Locations.DBFind(True, LocationList.DBFindEnum.All, 0)
            ' Walks from the end so the indices still to be visited stay valid if a deletion
            ' shrinks the list.
            For I = _Locations.Count - 1 To 0 Step -1
                _Locations.Item(I).Delete()
                _Locations.Item(I).DBUpdate(Nothing)
            Next


            ' Each list box holds only the trimmed strings added on load or by the add handler, so
            ' they can be read back as String.
            For Each Item In lbLocation1.Items
                _Location = _Locations.NewLocation
                _Location.Name = Item
                _Location.Type = libLockdown.Location.LocationType.Location1
                _Location.DBNew(Nothing)
            Next

            For Each Item In lbLocation2.Items
                _Location = _Locations.NewLocation
                _Location.Name = Item
                _Location.Type = libLockdown.Location.LocationType.Location2
                _Location.DBNew(Nothing)
            Next

            For Each Item In lbLocation3.Items
                _Location = _Locations.NewLocation
                _Location.Name = Item
                _Location.Type = libLockdown.Location.LocationType.Location3
                _Location.DBNew(Nothing)
            Next

            For Each Item In lbLocation4.Items
                _Location = _Locations.NewLocation
                _Location.Name = Item
                _Location.Type = libLockdown.Location.LocationType.Location4
                _Location.DBNew(Nothing)
            Next


            'Save All Changed
            _Locations.DBUpdate()

            'End The Save
            GlobalSettings.LoadLocations()
            ' Commits only after the global locations are reloaded, so an exception during the
            ' reload also rolls back.
            GlobalSettings.Database.CommitTransaction()

            ' Reached only on success; on error the form stays open with the user's edits intact.
            Me.Close()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show("There was an error saving the Locations.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Nothing is written until Save, so closing here discards any list box changes.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Removes only the selected entry of the matching box, and does nothing when nothing is
    ''' selected; the database changes only on Save.
    ''' </summary>
    Private Sub cmdLoc1Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoc1Del.Click, cmdLoc2Del.Click, cmdLoc3Del.Click, cmdLoc4Del.Click
        If sender Is cmdLoc1Del Then
            If lbLocation1.SelectedItem IsNot Nothing Then
                lbLocation1.Items.Remove(lbLocation1.SelectedItem)
            End If
        ElseIf sender Is cmdLoc2Del Then
            If lbLocation2.SelectedItem IsNot Nothing Then
                lbLocation2.Items.Remove(lbLocation2.SelectedItem)
            End If
        ElseIf sender Is cmdLoc3Del Then
            If lbLocation3.SelectedItem IsNot Nothing Then
                lbLocation3.Items.Remove(lbLocation3.SelectedItem)
            End If
        ElseIf sender Is cmdLoc4Del Then
            If lbLocation4.SelectedItem IsNot Nothing Then
                lbLocation4.Items.Remove(lbLocation4.SelectedItem)
            End If

        End If
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbLocation3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Also fires on cmdLoc3Add clicks but does nothing; the shared add handler does the work.
    ''' </summary>
    Private Sub UltraButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoc3Add.Click

    End Sub

    ''' <summary>
    ''' Also fires on cmdLoc4Del clicks but does nothing; the shared delete handler does the work.
    ''' </summary>
    Private Sub UltraButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoc4Del.Click

    End Sub
End Class
