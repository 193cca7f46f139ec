<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINVCustSelect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridCustomers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdSelect = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.gridCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 0
        Me.UltraLabel5.Text = "Select a Customer"
        '
        'gridCustomers
        '
        Me.gridCustomers.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridCustomers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridCustomers.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridCustomers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridCustomers.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gridCustomers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridCustomers.Location = New System.Drawing.Point(8, 40)
        Me.gridCustomers.Name = "gridCustomers"
        Me.gridCustomers.Size = New System.Drawing.Size(376, 232)
        Me.gridCustomers.TabIndex = 1
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdSelect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.Location = New System.Drawing.Point(88, 288)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(96, 40)
        Me.cmdSelect.TabIndex = 2
        Me.cmdSelect.Text = "Select"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(216, 288)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Cancel"
        '
        'frmINVCustSelect
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 340)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.gridCustomers)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "frmINVCustSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Customer"
        CType(Me.gridCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridCustomers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
End Class
