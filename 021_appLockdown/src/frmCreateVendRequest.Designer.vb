<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateVendRequest
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents lblMachine As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMachineGUID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblProduct As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtProductCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblQuantity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkVendSuccess As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdVend As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdComplete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel
        Me.UcAccountFind1 = New ucAccountFind
        Me.lblMachine = New Infragistics.Win.Misc.UltraLabel
        Me.txtMachineGUID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblProduct = New Infragistics.Win.Misc.UltraLabel
        Me.txtProductCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblQuantity = New Infragistics.Win.Misc.UltraLabel
        Me.nmQuantity = New System.Windows.Forms.NumericUpDown
        Me.chkVendSuccess = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cmdVend = New Infragistics.Win.Misc.UltraButton
        Me.cmdComplete = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        Me.lblResident.Location = New System.Drawing.Point(12, 14)
        Me.lblResident.Size = New System.Drawing.Size(100, 20)
        Me.lblResident.Text = "Resident:"
        Me.UcAccountFind1.Location = New System.Drawing.Point(116, 12)
        Me.UcAccountFind1.Size = New System.Drawing.Size(280, 22)
        Me.UcAccountFind1.TabIndex = 0
        Me.lblMachine.Location = New System.Drawing.Point(12, 46)
        Me.lblMachine.Size = New System.Drawing.Size(100, 20)
        Me.lblMachine.Text = "Machine GUID:"
        Me.txtMachineGUID.Location = New System.Drawing.Point(116, 44)
        Me.txtMachineGUID.Size = New System.Drawing.Size(280, 21)
        Me.txtMachineGUID.TabIndex = 1
        Me.lblProduct.Location = New System.Drawing.Point(12, 78)
        Me.lblProduct.Size = New System.Drawing.Size(100, 20)
        Me.lblProduct.Text = "Product Code:"
        Me.txtProductCode.Location = New System.Drawing.Point(116, 76)
        Me.txtProductCode.Size = New System.Drawing.Size(160, 21)
        Me.txtProductCode.TabIndex = 2
        Me.lblQuantity.Location = New System.Drawing.Point(12, 110)
        Me.lblQuantity.Size = New System.Drawing.Size(100, 20)
        Me.lblQuantity.Text = "Quantity:"
        Me.nmQuantity.Location = New System.Drawing.Point(116, 108)
        Me.nmQuantity.Minimum = 1
        Me.nmQuantity.Size = New System.Drawing.Size(60, 21)
        Me.nmQuantity.TabIndex = 3
        Me.nmQuantity.Value = 1
        Me.chkVendSuccess.Checked = True
        Me.chkVendSuccess.Location = New System.Drawing.Point(116, 138)
        Me.chkVendSuccess.Size = New System.Drawing.Size(200, 20)
        Me.chkVendSuccess.TabIndex = 4
        Me.chkVendSuccess.Text = "Machine vended the product"
        Me.cmdVend.Location = New System.Drawing.Point(116, 170)
        Me.cmdVend.Size = New System.Drawing.Size(88, 32)
        Me.cmdVend.TabIndex = 5
        Me.cmdVend.Text = "Vend"
        Me.cmdComplete.Location = New System.Drawing.Point(212, 170)
        Me.cmdComplete.Size = New System.Drawing.Size(88, 32)
        Me.cmdComplete.TabIndex = 6
        Me.cmdComplete.Text = "Complete"
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(308, 170)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 7
        Me.CmdClose.Text = "Close"
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(410, 214)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResident, Me.UcAccountFind1, Me.lblMachine, Me.txtMachineGUID, Me.lblProduct, Me.txtProductCode, Me.lblQuantity, Me.nmQuantity, Me.chkVendSuccess, Me.cmdVend, Me.cmdComplete, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateVendRequest"
        Me.Text = "Create Vend Request"
        Me.ResumeLayout(False)
    End Sub

End Class
