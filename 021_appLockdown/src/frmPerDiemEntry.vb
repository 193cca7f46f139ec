' Shows one resident's per diem history in a grid, with buttons to add, edit and delete entries.
' Setting Resident updates the header and enables a timer. The timer's Tick reloads the entries
' from the database and binds them to the grid. The Load handler fills the customer site and user
' lists, which InitializeRow uses to turn stored IDs into display names. Each edit dialog or
' delete re-enables the timer, so the grid refreshes on the next tick.
Imports libLockdown
Imports clDatabase
Imports Infragistics.Win

Public Class frmPerDiemEntry

    Private _Resident As FinancialEntity

    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
            lblPerDiemHeader.Text = "Per Diem History for " & _Resident.DisplayName
            ' The entries are not loaded here. Enabling the timer makes its Tick run
            ' LoadPerDiemEntries once.
            timLoadGrid.Enabled = True

        End Set
    End Property

    Private Sub LoadPerDiemEntries()
        ' With no resident the list is emptied, so BindGrid hides the grid instead of binding it.
        If _Resident IsNot Nothing Then
            PerDiemEntries.DBFind(True, PerDiemList.DBFindEnum.ByEntityID, _Resident.EntityID)
        Else
            PerDiemEntries.Clear()
        End If
        BindGrid()
    End Sub

    Private _CustomerSites As New FinancialEntityList()
    Private _Users As New UserList()

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' DataBind is called only on the first bind that has entries. Later loads just replace
    ''' DataSource.
    ''' </summary>
    Private _IsFirstLoad As Boolean = True

    Private Function BindGrid()
        ' An empty list hides the grid rather than showing an empty one.
        If PerDiemEntries.Count > 0 Then
            gridPerDiem.BeginUpdate()
            ' Selected rows belong to the old list, so they are cleared before the DataSource is
            ' swapped.
            If gridPerDiem.Selected IsNot Nothing Then
                If gridPerDiem.Selected.Rows.Count > 0 Then
                    gridPerDiem.Selected.Rows.Clear()

                End If
            End If
            gridPerDiem.Visible = True
            gridPerDiem.DataSource = PerDiemEntries.ToList
            If _IsFirstLoad = True Then
                _IsFirstLoad = False
                gridPerDiem.DataBind()
            End If

            gridPerDiem.EndUpdate()
        Else
            gridPerDiem.Visible = False
        End If
    End Function

    Private Sub timLoadGrid_Tick(sender As Object, e As EventArgs) Handles timLoadGrid.Tick
        ' Switching the timer off first means each enable produces exactly one reload.
        timLoadGrid.Enabled = False
        LoadPerDiemEntries()

    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim objEntity As PerDiem
        objEntity = _PerDiemEntries.NewPerDiem()
        objEntity.EntityID = _Resident.EntityID
        objEntity.IsClosed = True
        Dim frmPerDiem As New frmPerDiemEdit()
        frmPerDiem.Resident = _Resident
        ' PerDiemID 0 opens the dialog for a new entry. The grid is refreshed from the database
        ' once the dialog closes.
        frmPerDiem.PerDiemID = 0
        frmPerDiem.ShowDialog()
        timLoadGrid.Enabled = True

    End Sub

    Private Sub gridPerDiem_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridPerDiem.InitializeRow
        ' The payer is resolved in this order: 0 gives "None"; the resident's own ID gives the
        ' resident's name; any other ID is looked up among the customer sites, giving "UNKNOWN" if
        ' it is not found.
        Dim tmpPerDiemEntityID As Integer = e.Row.Cells("PerDiemEntityID").Value
        Dim tmpPayer As String

        If tmpPerDiemEntityID = 0 Then
            tmpPayer = "None"
        Else
            If tmpPerDiemEntityID = _Resident.EntityID Then
                tmpPayer = _Resident.DisplayName
            Else
                Dim FacilityEntry As FinancialEntity
                FacilityEntry = _CustomerSites.Find(tmpPerDiemEntityID)
                If FacilityEntry Is Nothing Then
                    tmpPayer = "UNKNOWN"
                Else
                    tmpPayer = FacilityEntry.DisplayName
                End If

            End If
        End If
        e.Row.Cells("PerDiemPayer").Value = tmpPayer

        ' UserIDOpen is matched against the users loaded in frmPerDiemEntry_Load.
        Dim UserEntry As User = _Users.Find(CInt(e.Row.Cells("UserIDOpen").Value))
        Dim tmpUserName As String
        If UserEntry Is Nothing Then
            tmpUserName = "UNKNOWN"
        Else
            tmpUserName = UserEntry.DisplayName
        End If
        e.Row.Cells("User").Value = tmpUserName
        ' Open entries (IsClosed false) have their DateEnd cell hidden.
        If Not CBool(e.Row.Cells("IsClosed").Value) Then
            e.Row.Cells("DateEnd").Hidden = True
        End If

    End Sub

    Private Sub frmPerDiemEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These lookup lists are loaded once per form load and are only read by InitializeRow.
        _CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

    End Sub

    Private Sub gridPerDiem_DoubleClick(sender As Object, e As EventArgs) Handles gridPerDiem.DoubleClick
        If gridPerDiem.Selected.Rows.Count > 0 Then
            Dim frmPerDiem As New frmPerDiemEdit()
            frmPerDiem.Resident = _Resident
            frmPerDiem.PerDiemID = CInt(gridPerDiem.Selected.Rows(0).Cells("PerDiemID").Value)
            frmPerDiem.ShowDialog()
            Me.BringToFront()
            timLoadGrid.Enabled = True
        End If

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If gridPerDiem.Selected.Rows.Count > 0 Then
            ' Only Yes goes ahead. No and Cancel leave the entry untouched.
            Dim msg As MsgBoxResult = MsgBox("You are about to permanently delete a per diem entry." & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.YesNoCancel, "Confirm Delete")
            If msg = MsgBoxResult.Yes Then
                Dim c As New PerDiemList()
                ' The entry is fetched again by ID so that the check uses its stored IsClosed
                ' value, not the grid's copy.
                c.DBFind(True, PerDiemList.DBFindEnum.ByID, CInt(gridPerDiem.Selected.Rows(0).Cells("PerDiemID").Value))
                If c.Count > 0 Then
                    Dim d = c.Item(0)
                    If d.IsClosed = False Then
                        MsgBox("Open per diem entries cannot be deleted.", vbExclamation)
                    Else
                        d.Delete()
                        d.DBUpdate(Nothing)
                        timLoadGrid.Enabled = True
                    End If
                Else
                    ' No match for the ID means the row is out of date, so the grid is reloaded to
                    ' drop it.
                    timLoadGrid.Enabled = True
                End If


            End If
        Else
            MsgBox("Please select a per diem entry first.", vbExclamation, "No Selection")
        End If
    End Sub
End Class
