' Edits three lists of property location names, one list box per location type. On load, every
' location record is fetched into the shared _Locations list and copied into the list boxes by
' filtering on type. The add and delete buttons change only the list boxes. Nothing reaches the
' database until Save, which replaces all stored locations with the current list box contents
' inside a transaction.
Imports libLockdown
Public Class frmPropertyLocationEdit

    ''' <summary>
    ''' Shared by Load and Save. Save fetches it again rather than relying on what Load left in it.
    ''' </summary>
    Private _Locations As LocationList = New LocationList
    Private _Location As Location

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        'Set Icon
        Me.Icon = My.Resources.LockIcon

    End Sub

   
    Private Sub cmdLoc1Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoc1Add.Click, cmdLoc2Add.Click, cmdLoc3Add.Click
        Dim frmGetInfo As New frmGetInfo
        ' Caps a location name at 25 characters.
        frmGetInfo.MaxInputLength = 25
        frmGetInfo.ShowDialog("Enter the Location Name", "Enter the Location", frmGetInfo.DataType.Text)
        ' A cancelled dialog, or input that is empty or only whitespace after trimming, adds
        ' nothing.
        If frmGetInfo.DialogResult <> Windows.Forms.DialogResult.Cancel AndAlso frmGetInfo.UserInput.Trim.Length > 0 Then
            ' One handler serves all three add buttons, and the sender's identity picks the target
            ' list box.
            If sender Is cmdLoc1Add Then
                lbLocation1.Items.Add(frmGetInfo.UserInput.Trim)
            ElseIf sender Is cmdLoc2Add Then
                lbLocation2.Items.Add(frmGetInfo.UserInput.Trim)
            ElseIf sender Is cmdLoc3Add Then
                lbLocation3.Items.Add(frmGetInfo.UserInput.Trim)
            End If
        End If
        ' Disposed only after UserInput and DialogResult have been read.
        frmGetInfo.Dispose()
    End Sub

    Private Sub ucPropertyLocationEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim m_Location As Location
        _Locations.DBFind(True, LocationList.DBFindEnum.All, 0)

        ' Limits the rows to one type and orders them by name, so each list box starts sorted. For
        ' example, "Shed" and "Attic" load as Attic, then Shed. Each filter is deactivated after
        ' its loop, before the next type's filter is applied.
        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.PropertyLocation1, "Name ASC", DataViewRowState.CurrentRows)
        For Each m_Location In _Locations
            Me.lbLocation1.Items.Add(m_Location.Name)
        Next
        _Locations.DeactivateFilter()

        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.PropertyLocation2, "Name ASC", DataViewRowState.CurrentRows)
        For Each m_Location In _Locations
            Me.lbLocation2.Items.Add(m_Location.Name)
        Next
        _Locations.DeactivateFilter()

        _Locations.ActivateFilter("Type = " & libLockdown.Location.LocationType.PropertyLocation3, "Name ASC", DataViewRowState.CurrentRows)
        For Each m_Location In _Locations
            Me.lbLocation3.Items.Add(m_Location.Name)
        Next
        _Locations.DeactivateFilter()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim m_Loc As Location
        Try
            ' The delete and re-create steps below share this transaction, so a failure part way
            ' leaves the stored locations as they were.
            libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

            'Delete all location records
            _Locations.DBFind(True, LocationList.DBFindEnum.All, 0)
            ' Marks every existing location of all three types deleted and writes each one, so the
            ' saved result matches the list boxes exactly.
            For i As Integer = _Locations.Count - 1 To 0 Step -1
                _Locations.Item(i).Delete()
                _Locations.Item(i).DBUpdate()
            Next

            ' Records are created in list box order, each tagged with the type that belongs to its
            ' box.
            For Each strItem As String In Me.lbLocation1.Items
                m_Loc = _Locations.NewLocation
                m_Loc.Name = strItem
                m_Loc.Type = libLockdown.Location.LocationType.PropertyLocation1
                m_Loc.DBNew()
            Next

            For Each strItem As String In Me.lbLocation2.Items
                m_Loc = _Locations.NewLocation
                m_Loc.Name = strItem
                m_Loc.Type = libLockdown.Location.LocationType.PropertyLocation2
                m_Loc.DBNew()
            Next

            For Each strItem As String In Me.lbLocation3.Items
                m_Loc = _Locations.NewLocation
                m_Loc.Name = strItem
                m_Loc.Type = libLockdown.Location.LocationType.PropertyLocation3
                m_Loc.DBNew()
            Next

            _Locations.DBUpdate()
            ' Refreshes the global location data from the new records before the commit.
            libLockdown.Globals.GlobalSettings.LoadLocations()
            libLockdown.Globals.GlobalSettings.Database.CommitTransaction()

        Catch exError As Exception
            ' On any error, everything since JoinTransaction is undone and the form stays open
            ' with its edits.
            libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show("There was an error saving the Locations.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Closing discards any list box changes that were not saved.
        Me.Hide()
        Dispose()

    End Sub

    Private Sub cmdLoc1Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoc1Del.Click, cmdLoc2Del.Click, cmdLoc3Del.Click
        ' Without a selection in the matching list box, the click does nothing.
        If sender Is Me.cmdLoc1Del Then
            If Not lbLocation1.SelectedItem Is Nothing Then
                lbLocation1.Items.Remove(lbLocation1.SelectedItem)
            End If
        ElseIf sender Is cmdLoc2Del Then
            If Not lbLocation2.SelectedItem Is Nothing Then
                lbLocation2.Items.Remove(lbLocation2.SelectedItem)
            End If
        ElseIf sender Is cmdLoc3Del Then
            If Not lbLocation3.SelectedItem Is Nothing Then
                lbLocation3.Items.Remove(lbLocation3.SelectedItem)
            End If
        End If
    End Sub

End Class
