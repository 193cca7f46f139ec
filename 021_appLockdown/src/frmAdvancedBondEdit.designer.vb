<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedBondEdit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCounty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents afCounty As appLockdown.ucAccountFind
    Friend WithEvents nmFeeAmount As appLockdown.ucIntegerEdit
    Friend WithEvents chkChargeFee As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As appLockdown.ucIntegerEdit
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdvancedBondEdit))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.lblCounty = New Infragistics.Win.Misc.UltraLabel()
        Me.afCounty = New appLockdown.ucAccountFind()
        Me.nmFeeAmount = New appLockdown.ucIntegerEdit()
        Me.chkChargeFee = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New appLockdown.ucIntegerEdit()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFeeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackGround
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance2
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(376, 273)
        Me.lblBackGround.TabIndex = 175
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance1.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(272, 224)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 177
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(136, 224)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 176
        Me.cmdSave.Text = "Save"
        '
        'lblCounty
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblCounty.Appearance = Appearance11
        Me.lblCounty.BackColor = System.Drawing.Color.Transparent
        Me.lblCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.Location = New System.Drawing.Point(24, 56)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(104, 24)
        Me.lblCounty.TabIndex = 190
        Me.lblCounty.Text = "Agency:"
        '
        'afCounty
        '
        Me.afCounty.AllowAllIDSearches = True
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.afCounty.Appearance = Appearance4
        Me.afCounty.AutoSelectNextControl = True
        Me.afCounty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.afCounty.ButtonAppearance = Appearance21
        Me.afCounty.ContextMenuDisabled = False
        Me.afCounty.DisplayInactive = False
        Me.afCounty.DisplayMerged = False
        Me.afCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afCounty.FuzzySearch = False
        Me.afCounty.Location = New System.Drawing.Point(104, 56)
        Me.afCounty.Name = "afCounty"
        Me.afCounty.ShowBondSiteFunds = False
        Me.afCounty.ShowBondsmen = False
        Me.afCounty.ShowDebitFunds = False
        Me.afCounty.ShowEmployers = False
        Me.afCounty.ShowFullMenu = True
        Me.afCounty.ShowResidents = False
        Me.afCounty.ShowSiteFunds = False
        Me.afCounty.Size = New System.Drawing.Size(264, 22)
        Me.afCounty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.afCounty.TabIndex = 189
        '
        'nmFeeAmount
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmFeeAmount.Appearance = Appearance9
        Me.nmFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFeeAmount.CurrencyDisplay = True
        Me.nmFeeAmount.DisplayZero = False
        Me.nmFeeAmount.Enabled = False
        Me.nmFeeAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmFeeAmount.ForeColor = System.Drawing.Color.Black
        Me.nmFeeAmount.Location = New System.Drawing.Point(160, 136)
        Me.nmFeeAmount.MaxValue = 1000000.0R
        Me.nmFeeAmount.MinValue = -1000000.0R
        Me.nmFeeAmount.Name = "nmFeeAmount"
        Me.nmFeeAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFeeAmount.TabIndex = 299
        Me.nmFeeAmount.Text = "$0.00"
        Me.nmFeeAmount.Value = CType(0, Long)
        '
        'chkChargeFee
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 10.0!
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.chkChargeFee.Appearance = Appearance23
        Me.chkChargeFee.BackColor = System.Drawing.Color.Transparent
        Me.chkChargeFee.Location = New System.Drawing.Point(26, 136)
        Me.chkChargeFee.Name = "chkChargeFee"
        Me.chkChargeFee.Size = New System.Drawing.Size(128, 20)
        Me.chkChargeFee.TabIndex = 298
        Me.chkChargeFee.Text = "Fee"
        '
        'lblAmount
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblAmount.Appearance = Appearance5
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(24, 112)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(64, 24)
        Me.lblAmount.TabIndex = 300
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmAmount.Appearance = Appearance8
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Enabled = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(160, 112)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.TabIndex = 297
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.Value = CType(0, Long)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.lblTitle.Appearance = Appearance12
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(282, 24)
        Me.lblTitle.TabIndex = 321
        Me.lblTitle.Text = "Resident Bond"
        '
        'frmAdvancedBondEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(376, 273)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.nmFeeAmount)
        Me.Controls.Add(Me.chkChargeFee)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.afCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackGround)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedBondEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bond Edit"
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
