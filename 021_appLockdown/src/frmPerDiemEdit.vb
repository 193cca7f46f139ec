' Edits one per diem entry for a resident: the caller sets Resident and optionally PerDiemID, and
' each setter refreshes the controls through UpdateDisplay. On load, the combo is filled with
' None, Self and the site fund entities, then set to match the entry's PerDiemEntityID. Saving
' copies the dates and the combo choice back to the entry and inserts or updates it. Resident must
' be set before the form loads, because both LoadPerDiemCombo and new-entry creation read its
' EntityID.
Imports libLockdown
Imports clDatabase

Public Class frmPerDiemEdit

#Region "Public Variables"
    ''' <summary>
    ''' Holds the result of the ID lookup, and also creates blank entries when no entry is loaded.
    ''' </summary>
    Private _PerDiemEntries As New PerDiemList
    Private _PerDiemEntry As PerDiem
    Private _Resident As FinancialEntity

#End Region

#Region "Constructors and Destructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Icon = My.Resources.LockIcon
    End Sub


#End Region

#Region "Events - cmd"

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Dispose()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' When the entry is Nothing, the click does nothing at all.
        If _PerDiemEntry Is Nothing = False Then

            ' Open entries hide the end date, so the start-before-end check applies only to closed
            ' entries.
            If _PerDiemEntry.IsClosed And dtStartDate.Value > dtEndDate.Value Then
                MsgBox("Start date cannot be after the end date.", MsgBoxStyle.Exclamation, "Bad Dates")
                Exit Sub
            End If

            If cmbPerDiem.SelectedIndex >= 0 Then
                ' "None" stores 0 and "Self" stores the resident's own EntityID.
                _PerDiemEntry.PerDiemEntityID = cmbPerDiem.SelectedItem.DataValue
            End If

            _PerDiemEntry.DateStart = dtStartDate.Value
            _PerDiemEntry.DateEnd = dtEndDate.Value
            Try
                If _PerDiemEntry.IsNew Then
                    _PerDiemEntry.DBNew(Nothing)
                Else
                    _PerDiemEntry.DBUpdate(Nothing)
                End If
                ' The form closes only on success, so the user keeps the entered values if the
                ' save fails.
                Me.Dispose()
            Catch ext As PerDiemOverlapException
                MsgBox("The period for this entry overlaps an existing per diem entry for this resident.  Correct the period and save again.", MsgBoxStyle.Exclamation, "Period Overlap")
            End Try
        End If
    End Sub
#End Region

#Region "Public Properties"


    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
            UpdateDisplay()
        End Set
    End Property

    Public Property PerDiemID() As Integer
        Get
            If _PerDiemEntry Is Nothing Then
                Return 0
            Else
                Return _PerDiemEntry.PerDiemID
            End If
        End Get
        Set(ByVal value As Integer)
            ' If no row has this ID, the entry becomes Nothing, and UpdateDisplay then builds a
            ' new entry for the current resident.
            _PerDiemEntries.DBFind(True, PerDiemList.DBFindEnum.ByID, value)
            If _PerDiemEntries.Count > 0 Then
                _PerDiemEntry = _PerDiemEntries(0)
            Else
                _PerDiemEntry = Nothing
            End If
            UpdateDisplay()
        End Set
    End Property

#End Region

#Region "UI Updates"

    Private Sub UpdateDisplay()
        If _PerDiemEntry Is Nothing Then
            ' New entries start closed, with both dates set to today.
            _PerDiemEntry = _PerDiemEntries.NewPerDiem
            _PerDiemEntry.EntityID = _Resident.EntityID
            _PerDiemEntry.IsClosed = True
            dtEndDate.Value = Date.Today
            dtStartDate.Value = Date.Today
        Else
            dtStartDate.Value = _PerDiemEntry.DateStart
            dtEndDate.Value = _PerDiemEntry.DateEnd

            cmdSave.Enabled = True

            ' An open entry has no end date, so the end picker and the combo are locked.
            If _PerDiemEntry.IsClosed = False Then
                dtEndDate.Visible = False
                lblEndLabel.Visible = False
                cmbPerDiem.Enabled = False

            Else
                dtEndDate.Visible = True
                lblEndLabel.Visible = True
                cmbPerDiem.Enabled = True
            End If

            DisplayPerDiem()

        End If
    End Sub

    Public Sub DisplayPerDiem()
        Dim nCounter As Integer

        ' Default to "None", then pick the last item whose value matches; for example,
        ' PerDiemEntityID 0 stays at index 0.
        cmbPerDiem.SelectedIndex = 0
        For Each oCurItem As Infragistics.Win.ValueListItem In cmbPerDiem.Items
            If oCurItem.DataValue = _PerDiemEntry.PerDiemEntityID Then
                cmbPerDiem.SelectedIndex = nCounter
            End If
            nCounter += 1
        Next

        If _Resident Is Nothing = False Then
            If _Resident.EntityID = _PerDiemEntry.PerDiemEntityID Then
                ' Forces "Self" even when a site fund shares the resident's EntityID, because the
                ' loop would otherwise keep the later fund item.
                cmbPerDiem.SelectedIndex = 1
            End If
        End If
    End Sub

    Public Sub LoadPerDiemCombo()
        Dim nEntitylist As New FinancialEntityList
        Dim oCurEntity As FinancialEntity
        Dim oCurItem As Infragistics.Win.ValueListItem

        cmbPerDiem.Items.Clear()

        oCurItem = New Infragistics.Win.ValueListItem
        oCurItem.DisplayText = "None"
        oCurItem.DataValue = 0
        cmbPerDiem.Items.Add(oCurItem)

        oCurItem = New Infragistics.Win.ValueListItem
        oCurItem.DisplayText = "Self"
        oCurItem.DataValue = _Resident.EntityID
        cmbPerDiem.Items.Add(oCurItem)
        ' The items after "Self" are the site fund entities, sorted by name.
        nEntitylist.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        nEntitylist.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each oCurEntity In nEntitylist
            oCurItem = New Infragistics.Win.ValueListItem
            oCurItem.DisplayText = oCurEntity.DisplayName
            oCurItem.DataValue = oCurEntity.EntityID
            cmbPerDiem.Items.Add(oCurItem)
        Next
        ' Reapplies the entry's selection, since Clear discarded any earlier one.
        DisplayPerDiem()
    End Sub

#End Region

    Private Sub frmPerDiemEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the combo here because UpdateDisplay may run before the form loads, while the
        ' combo is still empty.
        LoadPerDiemCombo()
    End Sub

End Class
