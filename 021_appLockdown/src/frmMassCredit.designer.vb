<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMassCredit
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

    Friend WithEvents cmbInvoices As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbProducts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nmProduct As ucIntegerEdit
    Friend WithEvents nmInvoice As ucIntegerEdit
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbReason As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblReason As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmbInvoices = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbProducts = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.nmProduct = New appLockdown.ucIntegerEdit()
        Me.nmInvoice = New appLockdown.ucIntegerEdit()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbReason = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblReason = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbInvoices
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInvoices.Appearance = Appearance1
        Me.cmbInvoices.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance24.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance24.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbInvoices.ButtonAppearance = Appearance24
        Me.cmbInvoices.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbInvoices.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvoices.Location = New System.Drawing.Point(40, 48)
        Me.cmbInvoices.Name = "cmbInvoices"
        Me.cmbInvoices.Size = New System.Drawing.Size(336, 22)
        Me.cmbInvoices.TabIndex = 4
        Me.cmbInvoices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance2.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance2
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(372, 24)
        Me.UltraLabel5.TabIndex = 195
        Me.UltraLabel5.Text = "Select or Enter an Invoice"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance3.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance3.TextHAlignAsString = "Left"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 128)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(372, 24)
        Me.UltraLabel1.TabIndex = 196
        Me.UltraLabel1.Text = "Select or Enter a Product"
        '
        'cmbProducts
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbProducts.Appearance = Appearance4
        Me.cmbProducts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance5.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbProducts.ButtonAppearance = Appearance5
        Me.cmbProducts.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbProducts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProducts.Location = New System.Drawing.Point(40, 160)
        Me.cmbProducts.Name = "cmbProducts"
        Me.cmbProducts.Size = New System.Drawing.Size(336, 22)
        Me.cmbProducts.TabIndex = 5
        Me.cmbProducts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance6.Image = My.Resources.Resources.delete24
        Appearance6.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(252, 307)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance7.Image = My.Resources.Resources.check24
        Appearance7.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdOK.Appearance = Appearance7
        Me.cmdOK.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(60, 307)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmProduct
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlignAsString = "Right"
        Me.nmProduct.Appearance = Appearance8
        Me.nmProduct.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmProduct.CurrencyDisplay = False
        Me.nmProduct.DisplayZero = True
        Me.nmProduct.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmProduct.ForeColor = System.Drawing.Color.Black
        Me.nmProduct.Location = New System.Drawing.Point(40, 192)
        Me.nmProduct.MaxValue = 999999.0R
        Me.nmProduct.MinValue = 0.0R
        Me.nmProduct.Name = "nmProduct"
        Me.nmProduct.Size = New System.Drawing.Size(72, 22)
        Me.nmProduct.TabIndex = 1
        Me.nmProduct.Text = "0"
        Me.nmProduct.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmProduct.Value = CType(0, Long)
        '
        'nmInvoice
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.TextHAlignAsString = "Right"
        Me.nmInvoice.Appearance = Appearance9
        Me.nmInvoice.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmInvoice.CurrencyDisplay = False
        Me.nmInvoice.DisplayZero = True
        Me.nmInvoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmInvoice.ForeColor = System.Drawing.Color.Black
        Me.nmInvoice.Location = New System.Drawing.Point(40, 80)
        Me.nmInvoice.MaxValue = 999999.0R
        Me.nmInvoice.MinValue = 0.0R
        Me.nmInvoice.Name = "nmInvoice"
        Me.nmInvoice.Size = New System.Drawing.Size(72, 22)
        Me.nmInvoice.TabIndex = 0
        Me.nmInvoice.Text = "0"
        Me.nmInvoice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmInvoice.Value = CType(0, Long)
        '
        'UltraLabel2
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance23.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance23
        Me.UltraLabel2.BorderStyleOuter = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(400, 361)
        Me.UltraLabel2.TabIndex = 296
        '
        'cmbReason
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbReason.Appearance = Appearance10
        Me.cmbReason.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance11.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbReason.ButtonAppearance = Appearance11
        Me.cmbReason.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbReason.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReason.Location = New System.Drawing.Point(40, 264)
        Me.cmbReason.Name = "cmbReason"
        Me.cmbReason.Size = New System.Drawing.Size(336, 22)
        Me.cmbReason.TabIndex = 297
        Me.cmbReason.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblReason
        '
        Me.lblReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance12.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance12.TextHAlignAsString = "Left"
        Me.lblReason.Appearance = Appearance12
        Me.lblReason.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReason.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReason.Location = New System.Drawing.Point(8, 232)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(372, 24)
        Me.lblReason.TabIndex = 298
        Me.lblReason.Text = "Select a Reason"
        '
        'frmMassCredit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 361)
        Me.Controls.Add(Me.cmbReason)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.nmInvoice)
        Me.Controls.Add(Me.nmProduct)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmbProducts)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbInvoices)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmMassCredit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mass Credit"
        CType(Me.cmbInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
