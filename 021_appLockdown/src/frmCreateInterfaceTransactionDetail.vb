' Attaches an entered reference number to an existing transaction under a chosen interface type.
' The caller sets TransactionID before showing the form, Load fills the type list, and Save writes
' one detail record from the text box, that ID and the selected type. A web deposit also adds a
' confirmation financial interface record.
Imports libLockdown
Imports libLockdown.FinancialEntity
Imports clDatabase
Imports Infragistics.Win

Public Class frmCreateInterfaceTransactionDetail

    Private _TransactionID As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Icon = My.Resources.NoteNewIcon
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property TransactionID As Integer
        Get
            Return _TransactionID
        End Get
        Set(value As Integer)
            _TransactionID = value
        End Set
    End Property

    Private Sub frmCreateInterfaceTransactionDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load Types
        LoadTypes()
    End Sub

    Private Sub LoadTypes()
        Dim Item As ValueListItem
        Dim Z As FinancialEntity, EntityID As Long

        ' Clearing first keeps a repeated load from duplicating entries.
        cmbType.Items.Clear()

        'Load With Nothing
        Item = New ValueListItem
        ' The blank entry carries value 0, which matches neither interface code, so saving with it
        ' adds no financial interface record.
        Item.DisplayText = " "
        Item.DataValue = 0
        cmbType.Items.Add(Item)

        'Load Interface Codes Used For Creating
        Item = New ValueListItem
        Item.DisplayText = "Web Deposit"
        Item.DataValue = InterfaceTransactionDetail.InterfaceCodes.LockdownWebDeposits
        cmbType.Items.Add(Item)

        Item = New ValueListItem
        Item.DisplayText = "Giftcard Deposit"
        Item.DataValue = InterfaceTransactionDetail.InterfaceCodes.GiftCardTransaction
        cmbType.Items.Add(Item)
    End Sub
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Cancel lets the caller tell a closed form from a saved one, which returns Yes.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        'Save GiftCard Number
        Dim List As New InterfaceTransactionDetailList
        Dim Item As InterfaceTransactionDetail
        Item = List.NewInterfaceTransactionDetail
        Item.InterfaceTransactionID = txtGCNumber.Text
        Item.TransactionID = _TransactionID
        Item.InterfaceCode = CInt(cmbType.Value)
        ' The detail record is written for every type before the web deposit check.
        Item.DBNew()

        ' Only web deposits also add a confirmation record for the same transaction.
        If cmbType.Value = InterfaceTransactionDetail.InterfaceCodes.LockdownWebDeposits Then
            'Update Financial Interface 
            Dim FinInt As New FinancialInterface
            FinInt.TransactionID = _TransactionID
            FinInt.Type = FinancialInterface.FinancialInterfaceTypes.WebDepositConfirmation
            FinInt.DBNew()
        End If
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

End Class
