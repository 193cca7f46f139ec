<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentPlanTasks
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
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdReactivatePlan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDeactivatePlan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdEditPlan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbPaymentPlans As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdViewPlan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdConfirmPlan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdComments As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentPlanTasks))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdReactivatePlan = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDeactivatePlan = New Infragistics.Win.Misc.UltraButton()
        Me.cmdEditPlan = New Infragistics.Win.Misc.UltraButton()
        Me.cmbPaymentPlans = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdViewPlan = New Infragistics.Win.Misc.UltraButton()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmdConfirmPlan = New Infragistics.Win.Misc.UltraButton()
        Me.cmdComments = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cmbPaymentPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance1
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(376, 521)
        Me.lblBackground.TabIndex = 395
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(272, 472)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 396
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'cmdNew
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.add24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdNew.Appearance = Appearance3
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(56, 80)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(264, 48)
        Me.cmdNew.TabIndex = 397
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'UltraLabel5
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance4.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(264, 24)
        Me.UltraLabel5.TabIndex = 450
        Me.UltraLabel5.Text = "Payment Agreement Tasks"
        '
        'cmdReactivatePlan
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = resources.GetObject("Appearance5.Image")
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdReactivatePlan.Appearance = Appearance5
        Me.cmdReactivatePlan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdReactivatePlan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReactivatePlan.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReactivatePlan.Location = New System.Drawing.Point(56, 360)
        Me.cmdReactivatePlan.Name = "cmdReactivatePlan"
        Me.cmdReactivatePlan.Size = New System.Drawing.Size(264, 48)
        Me.cmdReactivatePlan.TabIndex = 451
        Me.cmdReactivatePlan.Text = "Reactivate"
        Me.cmdReactivatePlan.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'cmdDeactivatePlan
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdDeactivatePlan.Appearance = Appearance6
        Me.cmdDeactivatePlan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdDeactivatePlan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeactivatePlan.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDeactivatePlan.Location = New System.Drawing.Point(56, 416)
        Me.cmdDeactivatePlan.Name = "cmdDeactivatePlan"
        Me.cmdDeactivatePlan.Size = New System.Drawing.Size(264, 48)
        Me.cmdDeactivatePlan.TabIndex = 452
        Me.cmdDeactivatePlan.Text = "Deactivate"
        Me.cmdDeactivatePlan.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'cmdEditPlan
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.Image = resources.GetObject("Appearance7.Image")
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdEditPlan.Appearance = Appearance7
        Me.cmdEditPlan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdEditPlan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditPlan.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdEditPlan.Location = New System.Drawing.Point(56, 192)
        Me.cmdEditPlan.Name = "cmdEditPlan"
        Me.cmdEditPlan.Size = New System.Drawing.Size(264, 48)
        Me.cmdEditPlan.TabIndex = 453
        Me.cmdEditPlan.Text = "Edit"
        Me.cmdEditPlan.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'cmbPaymentPlans
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPaymentPlans.Appearance = Appearance8
        Me.cmbPaymentPlans.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPaymentPlans.ButtonAppearance = Appearance9
        Me.cmbPaymentPlans.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPaymentPlans.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymentPlans.Location = New System.Drawing.Point(56, 48)
        Me.cmbPaymentPlans.Name = "cmbPaymentPlans"
        Me.cmbPaymentPlans.Size = New System.Drawing.Size(240, 22)
        Me.cmbPaymentPlans.TabIndex = 455
        Me.cmbPaymentPlans.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'cmdViewPlan
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance10.Image = resources.GetObject("Appearance10.Image")
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdViewPlan.Appearance = Appearance10
        Me.cmdViewPlan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdViewPlan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewPlan.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdViewPlan.Location = New System.Drawing.Point(56, 136)
        Me.cmdViewPlan.Name = "cmdViewPlan"
        Me.cmdViewPlan.Size = New System.Drawing.Size(264, 48)
        Me.cmdViewPlan.TabIndex = 1023
        Me.cmdViewPlan.Text = "View"
        Me.cmdViewPlan.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'picSearch
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSearch.Appearance = Appearance11
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(304, 48)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 1024
        '
        'cmdConfirmPlan
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance12.Image = resources.GetObject("Appearance12.Image")
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdConfirmPlan.Appearance = Appearance12
        Me.cmdConfirmPlan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdConfirmPlan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmPlan.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdConfirmPlan.Location = New System.Drawing.Point(56, 304)
        Me.cmdConfirmPlan.Name = "cmdConfirmPlan"
        Me.cmdConfirmPlan.Size = New System.Drawing.Size(264, 48)
        Me.cmdConfirmPlan.TabIndex = 1026
        Me.cmdConfirmPlan.Text = "Confirm Plan"
        Me.cmdConfirmPlan.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'cmdComments
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance13.Image = resources.GetObject("Appearance13.Image")
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdComments.Appearance = Appearance13
        Me.cmdComments.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdComments.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdComments.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdComments.Location = New System.Drawing.Point(56, 248)
        Me.cmdComments.Name = "cmdComments"
        Me.cmdComments.Size = New System.Drawing.Size(264, 48)
        Me.cmdComments.TabIndex = 1025
        Me.cmdComments.Text = "Notes"
        Me.cmdComments.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'frmPaymentPlanTasks
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 521)
        Me.Controls.Add(Me.cmdConfirmPlan)
        Me.Controls.Add(Me.cmdComments)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.cmdViewPlan)
        Me.Controls.Add(Me.cmbPaymentPlans)
        Me.Controls.Add(Me.cmdEditPlan)
        Me.Controls.Add(Me.cmdDeactivatePlan)
        Me.Controls.Add(Me.cmdReactivatePlan)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblBackground)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPaymentPlanTasks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payment Agreement Tasks"
        CType(Me.cmbPaymentPlans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
