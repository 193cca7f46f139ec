' Searches for residents by last name and lists them in a grid, raising AccountSelected when a row
' is double-clicked. FindDuplicates only stores the name and starts a timer; the tick handler runs
' the search, sorts by name and binds. An empty result hides the whole control.
Imports libLockdown

Public Class ucResidentList
    Private _LastName As String

    Public Sub FindDuplicates(ByVal LastName As String)
        ' Kept in a field because the search runs later, on the timer tick.
        _LastName = LastName
        timDuplicateSearch.Enabled = True
    End Sub

    Private NewEntities As FinancialEntityList

    Private Sub BindResidentGrid()
        If NewEntities.Count > 0 Then
            gridEntities.BeginUpdate()
            If (Not gridEntities.Selected Is Nothing) AndAlso (gridEntities.Selected.Rows.Count > 0) Then gridEntities.Selected.Rows.Clear()
            gridEntities.Visible = True
            gridEntities.DataSource = NewEntities
            gridEntities.DataBind()
            gridEntities.EndUpdate()
            ' Entities changes only on a non-empty result, so double-click lookups match the bound
            ' list.
            Entities = NewEntities
        Else
            gridEntities.Visible = False
            Visible = False
        End If
    End Sub

    Private Sub gridEntities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridEntities.DoubleClick
        If gridEntities.Selected.Rows.Count > 0 Then
            ' Looks up the first selected row by its EntityID cell text.
            RaiseEvent AccountSelected(Entities.Find(CLng(gridEntities.Selected.Rows(0).Cells("EntityID").Text)))
        End If
    End Sub

    Public Event AccountSelected(ByVal Entity As libLockdown.FinancialEntity)

    Private Sub timDuplicateSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timDuplicateSearch.Tick
        ' Disabled first so each FindDuplicates call searches once.
        timDuplicateSearch.Enabled = False
        NewEntities = New libLockdown.FinancialEntityList
        NewEntities.DBFind(True, FinancialEntityList.DBFindEnum.LastNameAll, _LastName)
        NewEntities.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        BindResidentGrid()
    End Sub
End Class
