' Shows a resident's unreleased holds in a grid, lets the user pick some, and hands the choice
' back to the caller through public fields. The caller sets MaxToPay before the form loads,
' because Load formats it into the labels. It then assigns Resident, which fills the grid. Each
' selection change recomputes TotalHolds against MaxToPay. After an OK result, TransactionIDs
' holds the picked IDs as a parenthesised list.
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown

Public Class frmEntityHolds
    ''' <summary>
    ''' Shared loop variable for both the OK handler and the selection handler.
    ''' </summary>
    Private row As UltraGridRow
    Private _Resident As FinancialEntity
    Private _Holds As New TransactionList
    Public TotalHolds As Decimal = 0.00
    Public MaxToPay As Decimal = 0.00
    Public TransactionIDs As String = ""

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.IdCardIcon
    End Sub

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value

            ' When Nothing is assigned, no search runs and the existing _Holds contents are
            ' reloaded and shown.
            If _Resident Is Nothing = False Then
                _Holds.DBFind(False, libLockdown.TransactionList.DBFindEnum.UnreleasedHoldsByEntityID, _Resident.EntityID)
            End If

            _Holds.LoadDetailList()

            gridHolds.BeginUpdate()
            ' Binding an empty list first means the grid drops its old binding before _Holds is
            ' bound again.
            gridHolds.DataSource = New TransactionList
            gridHolds.DataSource = _Holds
            gridHolds.EndUpdate()

        End Set
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If gridHolds.Selected.Rows.Count > 0 Then
                ' The list starts with -1, so selecting IDs 5 and 9 gives "(-1,5,9)". With no
                ' selection the field keeps its earlier value, initially "", and OK is still
                ' returned.
                TransactionIDs = "(-1"
                For Each row In gridHolds.Selected.Rows
                    TransactionIDs &= "," & row.Cells("TransactionID").Value
                Next
                TransactionIDs &= ")"
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("There was an error holding the funds: " & ex.Message, "Could Not Hold Funds")
        End Try

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub gridHolds_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridHolds.InitializeRow
        Dim holdTrans As libLockdown.TransactionDetail = _Holds.Details.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, e.Row.Cells.Item("TransactionID").Value)
        If holdTrans Is Nothing = False Then
            ' A date of 1900-01-01 means no automatic removal date, so the cell is left blank.
            If DateTime.Compare(holdTrans.HoldRemoveDate, New Date(1900, 1, 1)) <> 0 Then
                e.Row.Cells("AutoRemoveDate").Value = holdTrans.HoldRemoveDate.ToShortDateString
            End If
        End If
        ' Amount is derived from ClrAmount on every row, and the selection total sums this cell.
        e.Row.Cells("Amount").Value = MoneyFormat(CLng(e.Row.Cells("ClrAmount").Value))
    End Sub

    Private Sub gridHolds_RowSelected(sender As Object, e As AfterSelectChangeEventArgs) Handles gridHolds.AfterSelectChange
        TotalHolds = 0.00
        For Each row In gridHolds.Selected.Rows
            TotalHolds += row.Cells("Amount").Value
        Next
        lblTotalHolds.Text = FormatCurrency(TotalHolds, 2, TriState.True, TriState.False, TriState.False)
        ' Remaining debt is floored at zero. With MaxToPay 100, holds of 150 show $0.00 and holds
        ' of 40 show $60.00.
        If MaxToPay - TotalHolds < 0 Then
            lblRemainingDebt.Text = FormatCurrency(0, 2, TriState.True, TriState.False, TriState.False)
        Else
            lblRemainingDebt.Text = FormatCurrency(MaxToPay - TotalHolds, 2, TriState.True, TriState.False, TriState.False)
        End If
    End Sub

    Private Sub frmEntityHolds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nothing is selected yet, so remaining debt starts equal to the full MaxToPay.
        lblTotalDebtToPay.Text = FormatCurrency(MaxToPay, 2, TriState.True, TriState.False, TriState.False)
        lblTotalHolds.Text = FormatCurrency(TotalHolds, 2, TriState.True, TriState.False, TriState.False)
        lblRemainingDebt.Text = FormatCurrency(MaxToPay, 2, TriState.True, TriState.False, TriState.False)
    End Sub

End Class
