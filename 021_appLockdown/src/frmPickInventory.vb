' Modal dialog for choosing one inventory location. On load it hands the combo to
' LoadInventoryLocationCombo. Each selection change caches the item's FinancialEntity, and OK
' closes with DialogResult.OK only once one is cached. Callers read SelectedInventoryLocation
' after the dialog returns.
Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Public Class frmPickInventory
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.FactoryIcon
    End Sub
    Private _SelectedLocation As FinancialEntity
    Public ReadOnly Property SelectedInventoryLocation As FinancialEntity
        Get
            Return _SelectedLocation
        End Get
    End Property

    Private Sub frmPickInventory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadInventoryLocationCombo(cmbInventoryLocations)
    End Sub

    Private Sub cmbInventoryLocations_SelectionChanged(sender As Object, e As EventArgs) Handles cmbInventoryLocations.SelectionChanged
        ' Clearing the combo's selection resets the cache to Nothing, so OK is refused again until
        ' a new item is picked.
        _SelectedLocation = If(cmbInventoryLocations.SelectedItem Is Nothing, Nothing, CType(cmbInventoryLocations.SelectedItem.DataValue, FinancialEntity))
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If _SelectedLocation Is Nothing Then
            MessageBox.Show("You must select an inventory location to continue.", "Select an Inventory")
            Return
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Clearing here makes a cancelled dialog report Nothing even if a location was picked
        ' before.
        _SelectedLocation = Nothing
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
