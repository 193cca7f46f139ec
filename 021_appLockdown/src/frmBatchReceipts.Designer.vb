<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchReceipts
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
        Me.lblFrom = New Infragistics.Win.Misc.UltraLabel()
        Me.nmFrom = New appLockdown.ucIntegerEdit()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.nmTo = New appLockdown.ucIntegerEdit()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(12, 16)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(110, 22)
        Me.lblFrom.TabIndex = 10
        Me.lblFrom.Text = "From receipt #:"
        '
        'nmFrom
        '
        Me.nmFrom.Location = New System.Drawing.Point(126, 14)
        Me.nmFrom.MaxValue = 999999999999.0R
        Me.nmFrom.MinValue = 0.0R
        Me.nmFrom.Name = "nmFrom"
        Me.nmFrom.Size = New System.Drawing.Size(110, 22)
        Me.nmFrom.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(12, 46)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(110, 22)
        Me.lblTo.TabIndex = 11
        Me.lblTo.Text = "To receipt #:"
        '
        'nmTo
        '
        Me.nmTo.Location = New System.Drawing.Point(126, 44)
        Me.nmTo.MaxValue = 999999999999.0R
        Me.nmTo.MinValue = 0.0R
        Me.nmTo.Name = "nmTo"
        Me.nmTo.Size = New System.Drawing.Size(110, 22)
        Me.nmTo.TabIndex = 1
        '
        'cmdPrint
        '
        Me.cmdPrint.Appearance.Image = My.Resources.printer24
        Me.cmdPrint.Location = New System.Drawing.Point(30, 84)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 2
        Me.cmdPrint.Text = "Print"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Location = New System.Drawing.Point(136, 84)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        '
        'frmBatchReceipts
        '
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(260, 136)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.nmTo)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.nmFrom)
        Me.Controls.Add(Me.lblFrom)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchReceipts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Batch Receipt Print"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFrom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFrom As appLockdown.ucIntegerEdit
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmTo As appLockdown.ucIntegerEdit
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
