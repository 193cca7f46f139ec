''' <summary>
''' Lets the user pick one active site fund and hands it back to the caller through Fund and the
''' dialog result. On load, the combo is filled with the active site-fund group sorted by name, each
''' item carrying its EntityID. Select re-reads the full entity by that ID, stores it, and closes
''' with OK; with nothing chosen it shows a prompt and stays open. Close returns Cancel without
''' setting Fund, so the caller should read Fund only after an OK result.
''' </summary>
Public Class frmFundSelect
    Private _Fund As libLockdown.FinancialEntity

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Icon = My.Resources.CurrencyDollarIcon
        'Add any initialization after the InitializeComponent() call
    End Sub

    Public ReadOnly Property Fund() As libLockdown.FinancialEntity
        Get
            Return Me._Fund
        End Get
    End Property

    Private Sub frmFundSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ImportFunds As New libLockdown.FinancialEntityList

        Me.cmbImportSite.Clear()

        ImportFunds.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ActiveGroup, libLockdown.FinancialEntity.EntityGroupEnum.SiteFund, True)
        ImportFunds.ActivateFilter("", "Name ASC", System.Data.DataViewRowState.CurrentRows)

        For Each tmpImportFund As libLockdown.FinancialEntity In ImportFunds

            Me.cmbImportSite.Items.Add(tmpImportFund.EntityID, tmpImportFund.Name)

        Next

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If Me.cmbImportSite.SelectedItem Is Nothing Then
            MessageBox.Show("Select a Fund.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.None, Windows.Forms.MessageBoxDefaultButton.Button1)
        Else
            Dim ID As Integer = CType(Me.cmbImportSite.SelectedItem.DataValue, Integer)
            Dim tempFunds As New libLockdown.FinancialEntityList
            tempFunds.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, ID)
            Me._Fund = tempFunds.Item(0)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
