' Lists a chosen resident's work sign-out entries in a grid and opens frmWorkScheduleEdit to add
' entries over the picked range of days or to change the selected entry. Committing a resident in
' the account finder sets _Resident and reloads _Schedule from the database. Each dialog is shown
' modally, disposed, and then followed by a fresh load, so the grid is rebuilt after every add or
' edit.
Imports libLockdown

''' <summary>
''' A work release resident's work schedule (Residents > Work Release > Work Schedule): their
''' sign-out entries, new ones for a range of days and changes to one, through
''' frmWorkScheduleEdit.
''' </summary>
Public Class ucWorkReleaseSchedule

    Private _Resident As FinancialEntity
    Private _Schedule As WorkSignoutsList

    ''' <summary>
    ''' Run by DisplayStack when the screen opens.
    ''' </summary>
    Public Sub Start()
        dtStartDate.Value = Today
        dtEndDate.Value = Today
        UcAccountFind1.Focus()
    End Sub

    Private Sub UcAccountFind1_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If Committed Then
            _Resident = Entity
            LoadSchedule()
        End If
    End Sub

    ''' <summary>
    ''' A new list is built on every call rather than clearing the old one, so with no resident the
    ''' grid is bound to an empty list and shows nothing.
    ''' </summary>
    Private Sub LoadSchedule()
        _Schedule = New WorkSignoutsList
        If _Resident IsNot Nothing Then
            _Schedule.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityID, _Resident.EntityID)
        End If
        gridSchedule.DataSource = _Schedule
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If _Resident Is Nothing Then
            MsgBox("Select a resident first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim frm As New frmWorkScheduleEdit
        frm.Entity = _Resident
        ' The start and end pickers give the range of days the dialog covers, with .Date dropping
        ' any time part; an end before the start is passed on unchecked.
        frm.WorkScheduleDay = CDate(dtStartDate.Value).Date
        frm.DateEnd = CDate(dtEndDate.Value).Date
        frm.ShowDialog(Me)
        frm.Dispose()
        LoadSchedule()
    End Sub

    Private Sub EditEntry()
        If gridSchedule.ActiveRow Is Nothing Then
            MsgBox("Select a schedule entry first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The row's ListObject is a WorkSignouts bound from _Schedule; its ID makes the dialog
        ' change that entry, and start and end both get its sign-out day, a one-day range.
        Dim Entry As WorkSignouts = CType(gridSchedule.ActiveRow.ListObject, WorkSignouts)
        Dim frm As New frmWorkScheduleEdit
        frm.Entity = _Resident
        frm.WorkScheduleID = Entry.WorkSignoutID
        frm.WorkScheduleDay = Entry.DateOut.Date
        frm.DateEnd = Entry.DateOut.Date
        frm.ShowDialog(Me)
        frm.Dispose()
        LoadSchedule()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        EditEntry()
    End Sub

    Private Sub gridSchedule_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridSchedule.DoubleClickRow
        EditEntry()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' The cast assumes the screen is hosted by Form1 and throws if its parent form is of
        ' another type.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
