<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNonResidentBondPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel
        Me.lblLastName = New Infragistics.Win.Misc.UltraLabel
        Me.txtLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblFirstName = New Infragistics.Win.Misc.UltraLabel
        Me.txtFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblResidentID = New Infragistics.Win.Misc.UltraLabel
        Me.txtResidentID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCounty = New Infragistics.Win.Misc.UltraLabel
        Me.afCounty = New ucAccountFind
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel
        Me.nmAmount = New ucIntegerEdit
        Me.chkChargeFee = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.nmFeeAmount = New ucIntegerEdit
        Me.lblCaseNumber = New Infragistics.Win.Misc.UltraLabel
        Me.txtCaseNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblWarrantNumber = New Infragistics.Win.Misc.UltraLabel
        Me.txtWarrantNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCitationNumber = New Infragistics.Win.Misc.UltraLabel
        Me.txtCitationNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFeeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarrantNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCitationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.TabIndex = 100
        Me.lblTitle.Text = "Nonresident Bond"
        '
        'lblLastName
        '
        Me.lblLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(16, 48)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(128, 24)
        Me.lblLastName.TabIndex = 101
        Me.lblLastName.Text = "Last Name:"
        '
        'txtLastName
        '
        Me.txtLastName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(152, 48)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(264, 22)
        Me.txtLastName.TabIndex = 0
        '
        'lblFirstName
        '
        Me.lblFirstName.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(16, 76)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(128, 24)
        Me.lblFirstName.TabIndex = 102
        Me.lblFirstName.Text = "First Name:"
        '
        'txtFirstName
        '
        Me.txtFirstName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(152, 76)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(264, 22)
        Me.txtFirstName.TabIndex = 1
        '
        'lblResidentID
        '
        Me.lblResidentID.BackColor = System.Drawing.Color.Transparent
        Me.lblResidentID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidentID.Location = New System.Drawing.Point(16, 104)
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Size = New System.Drawing.Size(128, 24)
        Me.lblResidentID.TabIndex = 103
        Me.lblResidentID.Text = "ID:"
        '
        'txtResidentID
        '
        Me.txtResidentID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtResidentID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidentID.Location = New System.Drawing.Point(152, 104)
        Me.txtResidentID.Name = "txtResidentID"
        Me.txtResidentID.Size = New System.Drawing.Size(160, 22)
        Me.txtResidentID.TabIndex = 2
        '
        'lblCounty
        '
        Me.lblCounty.BackColor = System.Drawing.Color.Transparent
        Me.lblCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.Location = New System.Drawing.Point(16, 140)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(128, 24)
        Me.lblCounty.TabIndex = 104
        Me.lblCounty.Text = "Agency:"
        '
        'afCounty
        '
        Me.afCounty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.afCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afCounty.Location = New System.Drawing.Point(152, 140)
        Me.afCounty.Name = "afCounty"
        Me.afCounty.ShowBondSiteFunds = True
        Me.afCounty.ShowResidents = False
        Me.afCounty.ShowSiteFunds = False
        Me.afCounty.Size = New System.Drawing.Size(264, 22)
        Me.afCounty.TabIndex = 3
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(16, 168)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(128, 24)
        Me.lblAmount.TabIndex = 105
        Me.lblAmount.Text = "Bond Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = True
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.Location = New System.Drawing.Point(152, 168)
        Me.nmAmount.MaxValue = 15000000.0R
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmAmount.TabIndex = 4
        Me.nmAmount.Value = 0L
        '
        'chkChargeFee
        '
        Me.chkChargeFee.BackColor = System.Drawing.Color.Transparent
        Me.chkChargeFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChargeFee.Location = New System.Drawing.Point(16, 196)
        Me.chkChargeFee.Name = "chkChargeFee"
        Me.chkChargeFee.Size = New System.Drawing.Size(128, 20)
        Me.chkChargeFee.TabIndex = 5
        Me.chkChargeFee.Text = "Bond Fee:"
        '
        'nmFeeAmount
        '
        Me.nmFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFeeAmount.CurrencyDisplay = True
        Me.nmFeeAmount.DisplayZero = True
        Me.nmFeeAmount.Enabled = False
        Me.nmFeeAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmFeeAmount.Location = New System.Drawing.Point(152, 196)
        Me.nmFeeAmount.MaxValue = 15000000.0R
        Me.nmFeeAmount.MinValue = 0.0R
        Me.nmFeeAmount.Name = "nmFeeAmount"
        Me.nmFeeAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmFeeAmount.TabIndex = 6
        Me.nmFeeAmount.Value = 0L
        '
        'lblCaseNumber
        '
        Me.lblCaseNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaseNumber.Location = New System.Drawing.Point(16, 232)
        Me.lblCaseNumber.Name = "lblCaseNumber"
        Me.lblCaseNumber.Size = New System.Drawing.Size(128, 24)
        Me.lblCaseNumber.TabIndex = 106
        Me.lblCaseNumber.Text = "Case #:"
        '
        'txtCaseNumber
        '
        Me.txtCaseNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCaseNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseNumber.Location = New System.Drawing.Point(152, 232)
        Me.txtCaseNumber.Name = "txtCaseNumber"
        Me.txtCaseNumber.Size = New System.Drawing.Size(160, 22)
        Me.txtCaseNumber.TabIndex = 7
        '
        'lblWarrantNumber
        '
        Me.lblWarrantNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblWarrantNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarrantNumber.Location = New System.Drawing.Point(16, 260)
        Me.lblWarrantNumber.Name = "lblWarrantNumber"
        Me.lblWarrantNumber.Size = New System.Drawing.Size(128, 24)
        Me.lblWarrantNumber.TabIndex = 107
        Me.lblWarrantNumber.Text = "Warrant #:"
        '
        'txtWarrantNumber
        '
        Me.txtWarrantNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWarrantNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarrantNumber.Location = New System.Drawing.Point(152, 260)
        Me.txtWarrantNumber.Name = "txtWarrantNumber"
        Me.txtWarrantNumber.Size = New System.Drawing.Size(160, 22)
        Me.txtWarrantNumber.TabIndex = 8
        '
        'lblCitationNumber
        '
        Me.lblCitationNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCitationNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCitationNumber.Location = New System.Drawing.Point(16, 288)
        Me.lblCitationNumber.Name = "lblCitationNumber"
        Me.lblCitationNumber.Size = New System.Drawing.Size(128, 24)
        Me.lblCitationNumber.TabIndex = 108
        Me.lblCitationNumber.Text = "Citation #:"
        '
        'txtCitationNumber
        '
        Me.txtCitationNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCitationNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCitationNumber.Location = New System.Drawing.Point(152, 288)
        Me.txtCitationNumber.Name = "txtCitationNumber"
        Me.txtCitationNumber.Size = New System.Drawing.Size(160, 22)
        Me.txtCitationNumber.TabIndex = 9
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.Location = New System.Drawing.Point(16, 316)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(128, 24)
        Me.lblComment.TabIndex = 109
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(152, 316)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(264, 22)
        Me.txtComment.TabIndex = 10
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(216, 356)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 32)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "&Save"
        '
        'CmdClose
        '
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(320, 356)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 32)
        Me.CmdClose.TabIndex = 12
        Me.CmdClose.Text = "&Close"
        '
        'frmNonResidentBondPayment
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(436, 404)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.txtCitationNumber)
        Me.Controls.Add(Me.lblCitationNumber)
        Me.Controls.Add(Me.txtWarrantNumber)
        Me.Controls.Add(Me.lblWarrantNumber)
        Me.Controls.Add(Me.txtCaseNumber)
        Me.Controls.Add(Me.lblCaseNumber)
        Me.Controls.Add(Me.nmFeeAmount)
        Me.Controls.Add(Me.chkChargeFee)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.afCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.txtResidentID)
        Me.Controls.Add(Me.lblResidentID)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNonResidentBondPayment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Nonresident Bond"
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWarrantNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCitationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLastName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFirstName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblResidentID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtResidentID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCounty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents afCounty As ucAccountFind
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents chkChargeFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmFeeAmount As ucIntegerEdit
    Friend WithEvents lblCaseNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCaseNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWarrantNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWarrantNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCitationNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCitationNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
End Class
