<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINVPriceListPrint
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkAverageCost = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.chkSitePrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResidentPrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProfit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBulkPrices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.listInventoryLocations = New System.Windows.Forms.CheckedListBox()
        Me.chkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkAverageCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSitePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResidentPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBulkPrices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance1
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(264, 24)
        Me.UltraLabel5.TabIndex = 264
        Me.UltraLabel5.Text = "Columns to Show"
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BorderStyleOuter = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(448, 225)
        Me.UltraLabel2.TabIndex = 265
        '
        'chkAverageCost
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAverageCost.Appearance = Appearance3
        Me.chkAverageCost.BackColor = System.Drawing.Color.White
        Me.chkAverageCost.Checked = True
        Me.chkAverageCost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAverageCost.Location = New System.Drawing.Point(48, 40)
        Me.chkAverageCost.Name = "chkAverageCost"
        Me.chkAverageCost.Size = New System.Drawing.Size(136, 20)
        Me.chkAverageCost.TabIndex = 266
        Me.chkAverageCost.Text = "Average Cost"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = My.Resources.Resources.monitor24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance4
        Me.cmdView.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(32, 175)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 267
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(312, 175)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 269
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.printer24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance6
        Me.cmdPrint.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(176, 175)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 268
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkSitePrice
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSitePrice.Appearance = Appearance7
        Me.chkSitePrice.BackColor = System.Drawing.Color.White
        Me.chkSitePrice.Checked = True
        Me.chkSitePrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSitePrice.Location = New System.Drawing.Point(48, 64)
        Me.chkSitePrice.Name = "chkSitePrice"
        Me.chkSitePrice.Size = New System.Drawing.Size(192, 20)
        Me.chkSitePrice.TabIndex = 270
        Me.chkSitePrice.Text = "Site Price"
        '
        'chkResidentPrice
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentPrice.Appearance = Appearance8
        Me.chkResidentPrice.BackColor = System.Drawing.Color.White
        Me.chkResidentPrice.Location = New System.Drawing.Point(48, 88)
        Me.chkResidentPrice.Name = "chkResidentPrice"
        Me.chkResidentPrice.Size = New System.Drawing.Size(192, 20)
        Me.chkResidentPrice.TabIndex = 271
        Me.chkResidentPrice.Text = "Resident Price"
        '
        'chkProfit
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkProfit.Appearance = Appearance9
        Me.chkProfit.BackColor = System.Drawing.Color.White
        Me.chkProfit.Checked = True
        Me.chkProfit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProfit.Location = New System.Drawing.Point(48, 112)
        Me.chkProfit.Name = "chkProfit"
        Me.chkProfit.Size = New System.Drawing.Size(192, 20)
        Me.chkProfit.TabIndex = 272
        Me.chkProfit.Text = "Profit"
        '
        'chkBulkPrices
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBulkPrices.Appearance = Appearance10
        Me.chkBulkPrices.BackColor = System.Drawing.Color.White
        Me.chkBulkPrices.Location = New System.Drawing.Point(48, 136)
        Me.chkBulkPrices.Name = "chkBulkPrices"
        Me.chkBulkPrices.Size = New System.Drawing.Size(192, 20)
        Me.chkBulkPrices.TabIndex = 273
        Me.chkBulkPrices.Text = "Bulk Items"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(208, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(264, 24)
        Me.UltraLabel1.TabIndex = 274
        Me.UltraLabel1.Text = "Filter By"
        '
        'chkTax
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTax.Appearance = Appearance12
        Me.chkTax.BackColor = System.Drawing.Color.White
        Me.chkTax.Location = New System.Drawing.Point(216, 128)
        Me.chkTax.Name = "chkTax"
        Me.chkTax.Size = New System.Drawing.Size(192, 20)
        Me.chkTax.TabIndex = 275
        Me.chkTax.Text = "Taxable Only"
        '
        'listInventoryLocations
        '
        Me.listInventoryLocations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listInventoryLocations.Location = New System.Drawing.Point(216, 64)
        Me.listInventoryLocations.Name = "listInventoryLocations"
        Me.listInventoryLocations.Size = New System.Drawing.Size(224, 49)
        Me.listInventoryLocations.TabIndex = 1004
        Me.listInventoryLocations.Visible = False
        '
        'chkSelectAll
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 9.0!
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAll.Appearance = Appearance13
        Me.chkSelectAll.BackColor = System.Drawing.Color.White
        Me.chkSelectAll.Location = New System.Drawing.Point(216, 40)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(128, 16)
        Me.chkSelectAll.TabIndex = 1005
        Me.chkSelectAll.Text = "Select All"
        '
        'frmINVPriceListPrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 225)
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.listInventoryLocations)
        Me.Controls.Add(Me.chkTax)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.chkBulkPrices)
        Me.Controls.Add(Me.chkProfit)
        Me.Controls.Add(Me.chkResidentPrice)
        Me.Controls.Add(Me.chkSitePrice)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.chkAverageCost)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmINVPriceListPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pricelist Print"
        CType(Me.chkAverageCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSitePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBulkPrices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAverageCost As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkSitePrice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentPrice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProfit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBulkPrices As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTax As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents listInventoryLocations As CheckedListBox
    Friend WithEvents chkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
