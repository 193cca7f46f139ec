<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAdd
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblType = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.lblGrossAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmGrossAmount = New ucIntegerEdit()
        Me.lblNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblReference = New Infragistics.Win.Misc.UltraLabel()
        Me.txtReference = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDepositor = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDepositor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDepositorAddress = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDepositorAddress = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFund = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFund = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkIgnoreDebt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkHoldFunds = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRequireSignature = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWindowReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.SuspendLayout()
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(8, 10)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(84, 20)
        Me.lblType.TabIndex = 100
        Me.lblType.Text = "Type:"
        '
        'cmbType
        '
        Me.cmbType.Location = New System.Drawing.Point(96, 8)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(160, 22)
        Me.cmbType.TabIndex = 0
        Me.cmbType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(8, 40)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(84, 20)
        Me.lblAmount.TabIndex = 101
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.Location = New System.Drawing.Point(96, 38)
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(120, 22)
        Me.nmAmount.TabIndex = 1
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = True
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.MaxValue = 1000000.0R
        '
        'lblGrossAmount
        '
        Me.lblGrossAmount.Location = New System.Drawing.Point(260, 40)
        Me.lblGrossAmount.Name = "lblGrossAmount"
        Me.lblGrossAmount.Size = New System.Drawing.Size(84, 20)
        Me.lblGrossAmount.TabIndex = 102
        Me.lblGrossAmount.Text = "Gross:"
        '
        'nmGrossAmount
        '
        Me.nmGrossAmount.Location = New System.Drawing.Point(348, 38)
        Me.nmGrossAmount.Name = "nmGrossAmount"
        Me.nmGrossAmount.Size = New System.Drawing.Size(120, 22)
        Me.nmGrossAmount.TabIndex = 2
        Me.nmGrossAmount.CurrencyDisplay = True
        Me.nmGrossAmount.DisplayZero = True
        Me.nmGrossAmount.MinValue = 0.0R
        Me.nmGrossAmount.MaxValue = 1000000.0R
        '
        'lblNumber
        '
        Me.lblNumber.Location = New System.Drawing.Point(8, 70)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(84, 20)
        Me.lblNumber.TabIndex = 103
        Me.lblNumber.Text = "Number:"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(96, 68)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(160, 22)
        Me.txtNumber.TabIndex = 3
        '
        'lblReference
        '
        Me.lblReference.Location = New System.Drawing.Point(260, 70)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(84, 20)
        Me.lblReference.TabIndex = 104
        Me.lblReference.Text = "Reference:"
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(348, 68)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(160, 22)
        Me.txtReference.TabIndex = 4
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(8, 100)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(84, 20)
        Me.lblComment.TabIndex = 105
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(96, 98)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(480, 22)
        Me.txtComment.TabIndex = 5
        '
        'lblDepositor
        '
        Me.lblDepositor.Location = New System.Drawing.Point(8, 130)
        Me.lblDepositor.Name = "lblDepositor"
        Me.lblDepositor.Size = New System.Drawing.Size(84, 20)
        Me.lblDepositor.TabIndex = 106
        Me.lblDepositor.Text = "Depositor:"
        '
        'txtDepositor
        '
        Me.txtDepositor.Location = New System.Drawing.Point(96, 128)
        Me.txtDepositor.Name = "txtDepositor"
        Me.txtDepositor.Size = New System.Drawing.Size(240, 22)
        Me.txtDepositor.TabIndex = 6
        '
        'lblDepositorAddress
        '
        Me.lblDepositorAddress.Location = New System.Drawing.Point(8, 160)
        Me.lblDepositorAddress.Name = "lblDepositorAddress"
        Me.lblDepositorAddress.Size = New System.Drawing.Size(84, 20)
        Me.lblDepositorAddress.TabIndex = 107
        Me.lblDepositorAddress.Text = "Address:"
        '
        'txtDepositorAddress
        '
        Me.txtDepositorAddress.Location = New System.Drawing.Point(96, 158)
        Me.txtDepositorAddress.Name = "txtDepositorAddress"
        Me.txtDepositorAddress.Size = New System.Drawing.Size(480, 22)
        Me.txtDepositorAddress.TabIndex = 7
        '
        'lblFund
        '
        Me.lblFund.Location = New System.Drawing.Point(8, 190)
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Size = New System.Drawing.Size(84, 20)
        Me.lblFund.TabIndex = 108
        Me.lblFund.Text = "Pay To:"
        '
        'cmbFund
        '
        Me.cmbFund.Location = New System.Drawing.Point(96, 188)
        Me.cmbFund.Name = "cmbFund"
        Me.cmbFund.Size = New System.Drawing.Size(300, 22)
        Me.cmbFund.TabIndex = 8
        Me.cmbFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'chkIgnoreDebt
        '
        Me.chkIgnoreDebt.Location = New System.Drawing.Point(8, 220)
        Me.chkIgnoreDebt.Name = "chkIgnoreDebt"
        Me.chkIgnoreDebt.Size = New System.Drawing.Size(140, 22)
        Me.chkIgnoreDebt.TabIndex = 9
        Me.chkIgnoreDebt.Text = "Ignore Debt"
        '
        'chkHoldFunds
        '
        Me.chkHoldFunds.Location = New System.Drawing.Point(130, 220)
        Me.chkHoldFunds.Name = "chkHoldFunds"
        Me.chkHoldFunds.Size = New System.Drawing.Size(140, 22)
        Me.chkHoldFunds.TabIndex = 10
        Me.chkHoldFunds.Text = "Hold Funds"
        '
        'chkRequireSignature
        '
        Me.chkRequireSignature.Location = New System.Drawing.Point(252, 220)
        Me.chkRequireSignature.Name = "chkRequireSignature"
        Me.chkRequireSignature.Size = New System.Drawing.Size(140, 22)
        Me.chkRequireSignature.TabIndex = 11
        Me.chkRequireSignature.Text = "Require Signature"
        '
        'chkWindowReceipt
        '
        Me.chkWindowReceipt.Location = New System.Drawing.Point(400, 220)
        Me.chkWindowReceipt.Name = "chkWindowReceipt"
        Me.chkWindowReceipt.Size = New System.Drawing.Size(140, 22)
        Me.chkWindowReceipt.TabIndex = 12
        Me.chkWindowReceipt.Text = "Window Receipt"
        '
        'ucAdd
        '
        Me.Controls.Add(Me.chkWindowReceipt)
        Me.Controls.Add(Me.chkRequireSignature)
        Me.Controls.Add(Me.chkHoldFunds)
        Me.Controls.Add(Me.chkIgnoreDebt)
        Me.Controls.Add(Me.cmbFund)
        Me.Controls.Add(Me.lblFund)
        Me.Controls.Add(Me.txtDepositorAddress)
        Me.Controls.Add(Me.lblDepositorAddress)
        Me.Controls.Add(Me.txtDepositor)
        Me.Controls.Add(Me.lblDepositor)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.lblReference)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.nmGrossAmount)
        Me.Controls.Add(Me.lblGrossAmount)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.lblType)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucAdd"
        Me.Size = New System.Drawing.Size(693, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents lblGrossAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmGrossAmount As ucIntegerEdit
    Friend WithEvents lblNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReference As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtReference As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDepositor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDepositor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDepositorAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDepositorAddress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkIgnoreDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkHoldFunds As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRequireSignature As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWindowReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
