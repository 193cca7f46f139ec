' Dialog for picking a bond status as the reason for cancelling a bond. On load it fills the
' reason combo with five statuses and preselects the first. Select stores the chosen status and
' closes the form. Cancel closes it without storing anything. Callers read SelectedReason after
' the form closes, where None means nothing was chosen.
Imports System.Windows.Forms
Imports libLockdown.TransactionDetail

Public Class frmBondCancel

    ''' <summary>
    ''' Stays None unless Select is clicked, so the caller can tell a dismissal from a real choice.
    ''' </summary>
    Private _SelectedReason As BondStatuses = BondStatuses.None

    Public ReadOnly Property SelectedReason As BondStatuses
        Get
            Return _SelectedReason
        End Get
    End Property

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

    Private Sub frmBondCancel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadCancelReasons()

    End Sub

    Private Sub LoadCancelReasons()

        Dim nitm As New Infragistics.Win.ValueListItem
        nitm.DisplayText = "Released to Agency"
        ' Each item shows a label but carries the enum value, which Select reads back.
        nitm.DataValue = BondStatuses.ReleasedToAgency
        cmbCancelReason.Items.Add(nitm)

        nitm = New Infragistics.Win.ValueListItem
        nitm.DisplayText = "Paid at Clerk"
        nitm.DataValue = BondStatuses.PaidAtClerk
        cmbCancelReason.Items.Add(nitm)

        nitm = New Infragistics.Win.ValueListItem
        nitm.DisplayText = "Paid Elsewhere"
        nitm.DataValue = BondStatuses.PaidElsewhere
        cmbCancelReason.Items.Add(nitm)

        nitm = New Infragistics.Win.ValueListItem
        nitm.DisplayText = "Cancel"

        nitm.DataValue = BondStatuses.Cancelled
        cmbCancelReason.Items.Add(nitm)

        nitm = New Infragistics.Win.ValueListItem
        nitm.DisplayText = "Converted to Signature"
        nitm.DataValue = BondStatuses.ConvertedToSignature
        cmbCancelReason.Items.Add(nitm)

        ' Preselecting "Released to Agency" means an item is already selected if Select is clicked
        ' straight away.
        cmbCancelReason.SelectedIndex = 0

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        ' The item's DataValue is an Object and is converted back to BondStatuses here.
        _SelectedReason = cmbCancelReason.SelectedItem.DataValue

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Leaves _SelectedReason unchanged, so it remains None.
        Me.Close()

    End Sub

End Class
