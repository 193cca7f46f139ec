<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVCustomerOrders
    Inherits System.Windows.Forms.UserControl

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
        Me.lblCustomer = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbCustomer = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblShowFinalized = New Infragistics.Win.Misc.UltraLabel()
        Me.gridOrders = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblOrderLines = New Infragistics.Win.Misc.UltraLabel()
        Me.gridLines = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 7)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 0
        Me.UltraLabel5.Text = "Customer Orders"
        '
        'lblCustomer
        '
        Me.lblCustomer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(8, 44)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(72, 16)
        Me.lblCustomer.TabIndex = 1
        Me.lblCustomer.Text = "Customer:"
        '
        'cmbCustomer
        '
        Me.cmbCustomer.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomer.Location = New System.Drawing.Point(88, 40)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(280, 24)
        Me.cmbCustomer.TabIndex = 2
        '
        'lblShowFinalized
        '
        Me.lblShowFinalized.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblShowFinalized.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblShowFinalized.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblShowFinalized.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowFinalized.Location = New System.Drawing.Point(456, 44)
        Me.lblShowFinalized.Name = "lblShowFinalized"
        Me.lblShowFinalized.Size = New System.Drawing.Size(144, 16)
        Me.lblShowFinalized.TabIndex = 3
        Me.lblShowFinalized.Text = "Show Finalized"
        '
        'gridOrders
        '
        Me.gridOrders.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gridOrders.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridOrders.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridOrders.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridOrders.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridOrders.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridOrders.Location = New System.Drawing.Point(8, 72)
        Me.gridOrders.Name = "gridOrders"
        Me.gridOrders.Size = New System.Drawing.Size(592, 200)
        Me.gridOrders.TabIndex = 4
        '
        'lblOrderLines
        '
        Me.lblOrderLines.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrderLines.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderLines.Location = New System.Drawing.Point(8, 280)
        Me.lblOrderLines.Name = "lblOrderLines"
        Me.lblOrderLines.Size = New System.Drawing.Size(376, 16)
        Me.lblOrderLines.TabIndex = 5
        Me.lblOrderLines.Text = "Order Lines"
        '
        'gridLines
        '
        Me.gridLines.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gridLines.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridLines.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridLines.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridLines.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridLines.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridLines.Location = New System.Drawing.Point(8, 300)
        Me.gridLines.Name = "gridLines"
        Me.gridLines.Size = New System.Drawing.Size(592, 168)
        Me.gridLines.TabIndex = 6
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(384, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 7
        Me.CmdClose.Text = "Close"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 8
        '
        'ucINVCustomerOrders
        '
        Me.Size = New System.Drawing.Size(608, 527)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lblShowFinalized)
        Me.Controls.Add(Me.gridOrders)
        Me.Controls.Add(Me.lblOrderLines)
        Me.Controls.Add(Me.gridLines)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucINVCustomerOrders"
        CType(Me.cmbCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCustomer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbCustomer As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblShowFinalized As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridOrders As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblOrderLines As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridLines As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
End Class
