' Lists employers in a grid and opens an edit dialog for new or existing ones. Start resets to the
' active-only view and calls LoadEmployers, which fills _Employers with the find mode chosen by
' _ShowInactive, sorts it and hands it to BindEmployerGrid. Every dialog path reloads the list
' after the modal dialog returns, so the grid reflects saved edits.
Imports libLockdown

Public Class ucEmployers
    ''' <summary>
    ''' Chooses the find mode in LoadEmployers; the show-inactive label sets it and Start clears it.
    ''' </summary>
    Private _ShowInactive As Boolean = False

    Private _Employers As New FinancialEntityList

    Public Sub Start()
        cmdNew.Visible = True
        _ShowInactive = False
        LoadEmployers()
        cmdNew.Visible = True
    End Sub

    Public Function LoadEmployers()

        ' The two branches differ only in the find mode passed; both restrict results to the
        ' Employer group.
        If _ShowInactive Then
            _Employers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Employer)
        Else
            _Employers.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Employer)
        End If
        _Employers.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        BindEmployerGrid()


    End Function

    Private Function BindEmployerGrid()

        ' An empty list hides both the grid and the double-click hint instead of binding.
        If _Employers.Count > 0 Then
            gridEmployers.BeginUpdate()
            If gridEmployers.Selected IsNot Nothing Then
                If gridEmployers.Selected.Rows.Count > 0 Then
                    gridEmployers.Selected.Rows.Clear()
                End If
            End If

            gridEmployers.Visible = True
            lblDoubleClick.Visible = True

            gridEmployers.DataSource = _Employers
            gridEmployers.DataBind()
            gridEmployers.EndUpdate()
        Else
            gridEmployers.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function


    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Closing goes through the parent's display stack, so the control must be hosted on a
        ' Form1 or the cast throws.
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim EdEmployer As New frmEmployerEdit
        EdEmployer.Customer = New libLockdown.FinancialEntity()
        EdEmployer.ShowDialog()
        EdEmployer.Dispose()
        LoadEmployers()

    End Sub

    Private Sub cmdNewMult_Click(sender As Object, e As EventArgs)
        Dim EdEmployer As New frmEmployerEdit()
        EdEmployer.Customer = New libLockdown.FinancialEntity()
        EdEmployer.ShowDialog()
        LoadEmployers()
    End Sub

    Private Sub gridEmployers_DoubleClick(sender As Object, e As EventArgs) Handles gridEmployers.DoubleClick
        If gridEmployers.Selected.Rows.Count > 0 Then
            Dim EdEmployer As New frmEmployerEdit()
            ' CLng converts the first selected row's EntityID text to look up the employer in the
            ' loaded list.
            EdEmployer.Customer = _Employers.Find(CLng(gridEmployers.Selected.Rows(0).Cells("EntityID").Text))
            EdEmployer.ShowDialog()
            EdEmployer.Dispose()
            LoadEmployers()
        End If
    End Sub

    Private Sub lblShowInactive_Click(sender As Object, e As EventArgs) Handles lblShowInactive.Click
        _ShowInactive = True
        LoadEmployers()
    End Sub
End Class
