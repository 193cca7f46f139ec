<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVReorderPoints
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblInventory = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventory = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.gridReorderPoints = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridReorderPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(128, 480)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(384, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInventory
        '
        Me.lblInventory.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventory.Location = New System.Drawing.Point(8, 44)
        Me.lblInventory.Name = "lblInventory"
        Me.lblInventory.Size = New System.Drawing.Size(72, 16)
        Me.lblInventory.TabIndex = 241
        Me.lblInventory.Text = "Inventory:"
        '
        'cmbInventory
        '
        Me.cmbInventory.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventory.Location = New System.Drawing.Point(88, 40)
        Me.cmbInventory.Name = "cmbInventory"
        Me.cmbInventory.Size = New System.Drawing.Size(240, 24)
        Me.cmbInventory.TabIndex = 3
        '
        'gridReorderPoints
        '
        Me.gridReorderPoints.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gridReorderPoints.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridReorderPoints.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridReorderPoints.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridReorderPoints.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridReorderPoints.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridReorderPoints.Location = New System.Drawing.Point(8, 79)
        Me.gridReorderPoints.Name = "gridReorderPoints"
        Me.gridReorderPoints.Size = New System.Drawing.Size(592, 376)
        Me.gridReorderPoints.TabIndex = 0
        Me.gridReorderPoints.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 7)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 239
        Me.UltraLabel5.Text = "Reorder Points"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 244
        '
        'ucINVReorderPoints
        '
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblInventory)
        Me.Controls.Add(Me.cmbInventory)
        Me.Controls.Add(Me.gridReorderPoints)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucINVReorderPoints"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.cmbInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridReorderPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblInventory As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventory As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents gridReorderPoints As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

End Class
