<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBondListing
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.gridBonds = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.chkShowVoids = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdEdit = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Text = "Bond Listing"
        '
        'gridBonds
        '
        Me.gridBonds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridBonds.Location = New System.Drawing.Point(8, 40)
        Me.gridBonds.Size = New System.Drawing.Size(880, 384)
        Me.gridBonds.TabIndex = 0
        '
        'chkShowVoids
        '
        Me.chkShowVoids.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowVoids.Location = New System.Drawing.Point(8, 440)
        Me.chkShowVoids.Size = New System.Drawing.Size(200, 20)
        Me.chkShowVoids.TabIndex = 1
        Me.chkShowVoids.Text = "Show Voided Bonds"
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(704, 432)
        Me.cmdEdit.Size = New System.Drawing.Size(88, 32)
        Me.cmdEdit.TabIndex = 2
        Me.cmdEdit.Text = "Edit"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdClose.Location = New System.Drawing.Point(800, 432)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        '
        'ucBondListing
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.gridBonds, Me.chkShowVoids, Me.cmdEdit, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Name = "ucBondListing"
        Me.Size = New System.Drawing.Size(896, 472)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridBonds As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents chkShowVoids As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
