<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillingCodeBox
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
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrompt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPrivilegeLevel As appLockdown.ucIntegerEdit
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbBillingCodes As Infragistics.Win.UltraWinEditors.UltraComboEditor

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
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPrompt = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPrivilegeLevel = New appLockdown.ucIntegerEdit()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.cmbBillingCodes = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.nmPrivilegeLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBillingCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(504, 122)
        Me.UltraLabel2.TabIndex = 297
        '
        'lblPrompt
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblPrompt.Appearance = Appearance2
        Me.lblPrompt.BackColorInternal = System.Drawing.Color.White
        Me.lblPrompt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.Location = New System.Drawing.Point(16, 24)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(88, 16)
        Me.lblPrompt.TabIndex = 299
        Me.lblPrompt.Text = "Billing Code:"
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(256, 24)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 16)
        Me.UltraLabel1.TabIndex = 300
        Me.UltraLabel1.Text = "Privilege Level:"
        '
        'nmPrivilegeLevel
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.TextHAlignAsString = "Center"
        Me.nmPrivilegeLevel.Appearance = Appearance4
        Me.nmPrivilegeLevel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPrivilegeLevel.CurrencyDisplay = False
        Me.nmPrivilegeLevel.DisplayZero = True
        Me.nmPrivilegeLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPrivilegeLevel.ForeColor = System.Drawing.Color.Black
        Me.nmPrivilegeLevel.Location = New System.Drawing.Point(368, 24)
        Me.nmPrivilegeLevel.MaxValue = 99.0R
        Me.nmPrivilegeLevel.MinValue = 0R
        Me.nmPrivilegeLevel.Name = "nmPrivilegeLevel"
        Me.nmPrivilegeLevel.Size = New System.Drawing.Size(40, 22)
        Me.nmPrivilegeLevel.TabIndex = 301
        Me.nmPrivilegeLevel.Text = "0"
        Me.nmPrivilegeLevel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPrivilegeLevel.Value = CType(0, Long)
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance5.Image = My.Resources.Resources.check24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance5
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(96, 64)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(128, 40)
        Me.cmdSave.TabIndex = 304
        Me.cmdSave.Text = "Save Code"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdDelete
        '
        Me.CmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.Image = My.Resources.Resources.delete24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdDelete.Appearance = Appearance6
        Me.CmdDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdDelete.Location = New System.Drawing.Point(256, 64)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(120, 40)
        Me.CmdDelete.TabIndex = 305
        Me.CmdDelete.Text = "Delete"
        Me.CmdDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbBillingCodes
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBillingCodes.Appearance = Appearance7
        Me.cmbBillingCodes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbBillingCodes.Location = New System.Drawing.Point(112, 24)
        Me.cmbBillingCodes.Name = "cmbBillingCodes"
        Me.cmbBillingCodes.Size = New System.Drawing.Size(136, 19)
        Me.cmbBillingCodes.TabIndex = 307
        Me.cmbBillingCodes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BillingCodeBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 122)
        Me.Controls.Add(Me.cmbBillingCodes)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.nmPrivilegeLevel)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblPrompt)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "BillingCodeBox"
        Me.Text = "Billing Code Box"
        CType(Me.nmPrivilegeLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBillingCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
