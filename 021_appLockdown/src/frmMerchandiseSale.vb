' Records a resident selling merchandise, either to an outside buyer or to another resident,
' through the base form's PrimaryEntity and bank account. On load the combo is filled with the two
' sale types, and changing the type shows or hides the buyer picker, whose selection sets
' SaleEntity. SaveForm runs ValidForm first; for outside sales that check also swaps SaleEntity
' for the configured Craft Sales site fund. The sale is then posted and ResetForm clears the
' amount, buyer and SaleEntity for the next entry.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmMerchandiseSale
#Region "Local Objects and settings"
    ''' <summary>
    ''' Set by the buyer picker for resident sales or by ValidForm for outside sales, and cleared by
    ''' ResetForm or when an inactive resident is rejected.
    ''' </summary>
    Dim SaleEntity As libLockdown.FinancialEntity    'Entity the is buying the merchandise.
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call

        'Set form icon
        Me.Icon = My.Resources.PaletteIcon
    End Sub

    Private Sub LoadSaleTypes()
        cmbType.Items.Clear()

        Dim veNew As New Infragistics.Win.ValueListItem
        veNew.DisplayText = "Outside Sale"
        veNew.DataValue = libLockdown.FinancialEntity.MerchandiseSaleTypes.OutsideSale
        cmbType.Items.Add(veNew)

        veNew = New Infragistics.Win.ValueListItem
        veNew.DisplayText = "Another Resident"
        veNew.DataValue = libLockdown.FinancialEntity.MerchandiseSaleTypes.ResidentSale
        cmbType.Items.Add(veNew)

        ' Index 1 is the second item added, ResidentSale, so the form opens expecting a resident
        ' buyer with the picker visible.
        cmbType.SelectedIndex = 1
    End Sub

#End Region

#Region "Form Functions"
    Protected Overrides Sub ResetForm()
        Try
            MyBase.ResetForm()
            nmAmount.Enabled = True
            nmAmount.Value = 0
            ' Both the dropdown and the field are cleared so a buyer from the last sale cannot
            ' carry into the next one.
            afSaleEntity.ResetDropdown()
            SaleEntity = Nothing
            cmbType.Enabled = True
            CmdClose.Enabled = True
            lblBatchEntry.Enabled = True
            UcInmateFindDropdown1.Enabled = True
            Me.ControlBox = True
        Catch eX As Exception
        End Try
    End Sub

    Protected Overrides Function ShowFix() As Boolean
        Dim TF As New TFGlobals
        TF.MainForm.ShowFixScreen(Transaction.TransactionType.Add, Transaction.TransactionType.Bill)
    End Function

    Protected Overrides Function SaveForm() As Boolean
        Try
            If ValidForm() Then
                ' Both transaction dates are the current time, and the bank account comes from the
                ' base form's _BankAccount because this form hides its own account picker.
                PrimaryEntity.MerchandiseSale(Nothing, CType(nmAmount.Value, Integer), txtComment.Text.Trim, Date.Now, Date.Now, CType(cmbType.SelectedItem.DataValue, FinancialEntity.MerchandiseSaleTypes), SaleEntity, CInt(_BankAccount.BankAccountID), "")
                ' Reached only if the sale call returns without throwing; on an exception the
                ' entries stay on screen and the function returns False.
                ResetForm()
                Return True
            End If
        Catch exSave As Exception
            MessageBox.Show("Error saving the sale: " & exSave.Message, "Lockdown")
        End Try
    End Function

    Protected Overrides Function ValidForm() As Boolean
        ' Checks run in order and the first failure shows its message and stops, so only one
        ' problem is reported at a time.
        If nmAmount.Value <= 0 Then
            MessageBox.Show("Amount must be greater than zero", "Enter an Amount")
            Return False
        End If

        If PrimaryEntity.EntityID <= 0 Then
            MessageBox.Show("You must select the resident selling the merchandise.", "Select a Resident")
            Return False
        End If

        If SaleEntity Is Nothing AndAlso cmbType.SelectedItem.DataValue = FinancialEntity.MerchandiseSaleTypes.ResidentSale Then
            MessageBox.Show("You must select the resident buying the merchandise", "Select a Resident")
            Return False
        End If

        If txtComment.Text.Trim.Length = 0 Then
            MessageBox.Show("Enter a comment", "Enter a comment")
            Return False
        End If

        'If we are charging a site fund, make sure the site fund is defined.
        If CType(cmbType.SelectedItem.DataValue, FinancialEntity.MerchandiseSaleTypes) = libLockdown.FinancialEntity.MerchandiseSaleTypes.OutsideSale Then
            ' Overwrites any resident picked while the type was ResidentSale, so an outside sale
            ' is always credited to the fund whose ID is CraftSalesFundID.
            SaleEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.CraftSalesFundID)
            If SaleEntity Is Nothing Then
                MessageBox.Show("You must specify a Craft Sales fund in the options before processing outside sales.", "Set Craft Sales Fund")
                Return False
            End If
        End If
        Return True
    End Function
#End Region

#Region "Form Events"

    Private Sub afSaleEntity_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles afSaleEntity.AccountSelected
        ' Only inactive entities in the Resident group are refused, and only when the option is
        ' on; otherwise any selected entity becomes the buyer.
        If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Entity.IsActive = False AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            SaleEntity = Nothing
            afSaleEntity.Clear()
            afSaleEntity.Focus()

        Else
            SaleEntity = Entity
        End If
    End Sub


    Private Sub cmbType_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.SelectionChanged
        'If outside sale, disable entity
        If cmbType.SelectedItem.DataValue = libLockdown.FinancialEntity.MerchandiseSaleTypes.OutsideSale Then
            afSaleEntity.Visible = False
            picSearch2.Visible = False
        Else
            afSaleEntity.Visible = True
            picSearch2.Visible = True
        End If
    End Sub

    Private Sub frmMerchandiseSale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSaleTypes()
        lblBankAccount.Visible = False
        cmbBankAccount.Visible = False
        cmdHelp.Enabled = False
    End Sub
    Private Sub picSearch2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch2.Click
        afSaleEntity.ActivateSearchOptionMenu()
    End Sub

#End Region

End Class
