<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBondsmanEdit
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
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFundName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFundName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents afCounty As ucAccountFind
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBondFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNewFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBondsmanEdit))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFundName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblFundName = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.lblBondFund = New Infragistics.Win.Misc.UltraLabel()
        Me.afCounty = New appLockdown.ucAccountFind()
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton()
        Me.lblNewFund = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(720, 218)
        Me.UltraLabel1.TabIndex = 174
        '
        'txtFundName
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFundName.Appearance = Appearance2
        Me.txtFundName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFundName.Location = New System.Drawing.Point(136, 104)
        Me.txtFundName.Name = "txtFundName"
        Me.txtFundName.Size = New System.Drawing.Size(320, 22)
        Me.txtFundName.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtFundName.TabIndex = 0
        '
        'lblFundName
        '
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblFundName.Appearance = Appearance6
        Me.lblFundName.BackColor = System.Drawing.Color.Transparent
        Me.lblFundName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFundName.Location = New System.Drawing.Point(16, 104)
        Me.lblFundName.Name = "lblFundName"
        Me.lblFundName.Size = New System.Drawing.Size(104, 24)
        Me.lblFundName.TabIndex = 187
        Me.lblFundName.Text = "Name:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance7.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance7
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(384, 166)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.CmdClose.TabIndex = 9
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(240, 166)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "Save"
        '
        'lblBondFund
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblBondFund.Appearance = Appearance5
        Me.lblBondFund.BackColor = System.Drawing.Color.Transparent
        Me.lblBondFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBondFund.Location = New System.Drawing.Point(16, 16)
        Me.lblBondFund.Name = "lblBondFund"
        Me.lblBondFund.Size = New System.Drawing.Size(144, 24)
        Me.lblBondFund.TabIndex = 190
        Me.lblBondFund.Text = "Pick a Bondsman:"
        '
        'afCounty
        '
        Me.afCounty.AllowAllIDSearches = True
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.afCounty.Appearance = Appearance3
        Me.afCounty.AutoSelectNextControl = True
        Me.afCounty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.afCounty.ButtonAppearance = Appearance8
        Me.afCounty.ContextMenuDisabled = False
        Me.afCounty.DisplayInactive = True
        Me.afCounty.DisplayMerged = False
        Me.afCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afCounty.FuzzySearch = False
        Me.afCounty.Location = New System.Drawing.Point(136, 16)
        Me.afCounty.Name = "afCounty"
        Me.afCounty.ShowBondSiteFunds = False
        Me.afCounty.ShowBondsmen = False
        Me.afCounty.ShowDebitFunds = False
        Me.afCounty.ShowEmployers = False
        Me.afCounty.ShowFullMenu = True
        Me.afCounty.ShowResidents = False
        Me.afCounty.ShowSiteFunds = False
        Me.afCounty.Size = New System.Drawing.Size(272, 22)
        Me.afCounty.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.afCounty.TabIndex = 189
        '
        'cmdNew
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdNew.Appearance = Appearance9
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(472, 8)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(240, 40)
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.cmdNew.TabIndex = 191
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "Create a New Bondsman"
        '
        'lblNewFund
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Center
        Me.lblNewFund.Appearance = Appearance10
        Me.lblNewFund.BackColor = System.Drawing.Color.Transparent
        Me.lblNewFund.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFund.Location = New System.Drawing.Point(228, 56)
        Me.lblNewFund.Name = "lblNewFund"
        Me.lblNewFund.Size = New System.Drawing.Size(264, 24)
        Me.lblNewFund.TabIndex = 193
        Me.lblNewFund.Text = "Adding New Bondsman"
        Me.lblNewFund.Visible = False
        '
        'UltraLabel3
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Appearance11.TextHAlign = Infragistics.Win.HAlign.Center
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(416, 16)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel3.TabIndex = 192
        Me.UltraLabel3.Text = "OR"
        '
        'chkActive
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance12
        Me.chkActive.Location = New System.Drawing.Point(480, 105)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(88, 20)
        Me.chkActive.TabIndex = 200
        Me.chkActive.TabStop = False
        Me.chkActive.Text = "Active"
        '
        'lblHide
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblHide.Appearance = Appearance13
        Me.lblHide.Location = New System.Drawing.Point(16, 56)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(688, 216)
        Me.lblHide.TabIndex = 202
        '
        'frmBondsmanEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(720, 218)
        Me.Controls.Add(Me.afCounty)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.lblNewFund)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.lblBondFund)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtFundName)
        Me.Controls.Add(Me.lblFundName)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblHide)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBondsmanEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bondsman"
        CType(Me.txtFundName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.afCounty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
