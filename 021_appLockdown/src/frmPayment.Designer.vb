<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lblPayTo = New Infragistics.Win.Misc.UltraLabel()
        Me.ucPayAccount = New ucAccountFind()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.lblPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPeriodType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblStart = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.lblEnd = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.nmTotalAmount = New ucIntegerEdit()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkByTotal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblPayTo
        '
        Me.lblPayTo.Location = New System.Drawing.Point(12, 10)
        Me.lblPayTo.Name = "lblPayTo"
        Me.lblPayTo.Size = New System.Drawing.Size(84, 20)
        Me.lblPayTo.TabIndex = 100
        Me.lblPayTo.Text = "Pay To:"
        '
        'ucPayAccount
        '
        Me.ucPayAccount.Location = New System.Drawing.Point(100, 8)
        Me.ucPayAccount.Name = "ucPayAccount"
        Me.ucPayAccount.Size = New System.Drawing.Size(300, 22)
        Me.ucPayAccount.TabIndex = 0
        Me.ucPayAccount.ShowResidents = False
        Me.ucPayAccount.ShowSiteFunds = True
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(12, 40)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(84, 20)
        Me.lblAmount.TabIndex = 101
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.Location = New System.Drawing.Point(100, 38)
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(120, 22)
        Me.nmAmount.TabIndex = 1
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = True
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.MaxValue = 1000000.0R
        '
        'lblPeriod
        '
        Me.lblPeriod.Location = New System.Drawing.Point(12, 70)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(84, 20)
        Me.lblPeriod.TabIndex = 102
        Me.lblPeriod.Text = "Every:"
        '
        'cmbPeriodType
        '
        Me.cmbPeriodType.Location = New System.Drawing.Point(100, 68)
        Me.cmbPeriodType.Name = "cmbPeriodType"
        Me.cmbPeriodType.Size = New System.Drawing.Size(160, 22)
        Me.cmbPeriodType.TabIndex = 2
        Me.cmbPeriodType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(12, 100)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(84, 20)
        Me.lblStart.TabIndex = 103
        Me.lblStart.Text = "Start:"
        '
        'dtStart
        '
        Me.dtStart.Location = New System.Drawing.Point(100, 98)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(160, 22)
        Me.dtStart.TabIndex = 3
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblEnd
        '
        Me.lblEnd.Location = New System.Drawing.Point(12, 130)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(84, 20)
        Me.lblEnd.TabIndex = 104
        Me.lblEnd.Text = "End:"
        '
        'dtEnd
        '
        Me.dtEnd.Location = New System.Drawing.Point(100, 128)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(160, 22)
        Me.dtEnd.TabIndex = 4
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(12, 160)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(84, 20)
        Me.lblTotal.TabIndex = 105
        Me.lblTotal.Text = "Total:"
        '
        'nmTotalAmount
        '
        Me.nmTotalAmount.Location = New System.Drawing.Point(100, 158)
        Me.nmTotalAmount.Name = "nmTotalAmount"
        Me.nmTotalAmount.Size = New System.Drawing.Size(120, 22)
        Me.nmTotalAmount.TabIndex = 5
        Me.nmTotalAmount.CurrencyDisplay = True
        Me.nmTotalAmount.DisplayZero = True
        Me.nmTotalAmount.MinValue = 0.0R
        Me.nmTotalAmount.MaxValue = 1000000.0R
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(12, 190)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(84, 20)
        Me.lblComment.TabIndex = 106
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(100, 188)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(380, 22)
        Me.txtComment.TabIndex = 6
        '
        'chkByTotal
        '
        Me.chkByTotal.Location = New System.Drawing.Point(280, 160)
        Me.chkByTotal.Name = "chkByTotal"
        Me.chkByTotal.Size = New System.Drawing.Size(200, 22)
        Me.chkByTotal.TabIndex = 7
        Me.chkByTotal.Text = "Stop at the total amount"
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(100, 218)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(200, 22)
        Me.chkActive.TabIndex = 8
        Me.chkActive.Text = "Active"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(100, 252)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(210, 252)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Text = "Close"
        '
        'frmPayment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(500, 306)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.chkByTotal)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.nmTotalAmount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.dtEnd)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.cmbPeriodType)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.ucPayAccount)
        Me.Controls.Add(Me.lblPayTo)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recurring Payment"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPayTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucPayAccount As ucAccountFind
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents lblPeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPeriodType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblStart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEnd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmTotalAmount As ucIntegerEdit
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkByTotal As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
