<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyLocationEdit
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
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdLoc3Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc3Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc2Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc2Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbLocation3 As System.Windows.Forms.ListBox
    Friend WithEvents lbLocation2 As System.Windows.Forms.ListBox
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc1Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc1Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbLocation1 As System.Windows.Forms.ListBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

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
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdLoc3Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc3Add = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc2Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc2Add = New Infragistics.Win.Misc.UltraButton()
        Me.lbLocation3 = New System.Windows.Forms.ListBox()
        Me.lbLocation2 = New System.Windows.Forms.ListBox()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc1Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc1Add = New Infragistics.Win.Misc.UltraButton()
        Me.lbLocation1 = New System.Windows.Forms.ListBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance1
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 24)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel5.TabIndex = 356
        Me.UltraLabel5.Text = "Property Locations"
        '
        'cmdLoc3Del
        '
        Me.cmdLoc3Del.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdLoc3Del.Appearance = Appearance2
        Me.cmdLoc3Del.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdLoc3Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc3Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc3Del.Location = New System.Drawing.Point(472, 312)
        Me.cmdLoc3Del.Name = "cmdLoc3Del"
        Me.cmdLoc3Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc3Del.TabIndex = 355
        Me.cmdLoc3Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc3Add
        '
        Me.cmdLoc3Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.Image = Global.appLockdown.My.Resources.Resources.add24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdLoc3Add.Appearance = Appearance3
        Me.cmdLoc3Add.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdLoc3Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc3Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc3Add.Location = New System.Drawing.Point(424, 312)
        Me.cmdLoc3Add.Name = "cmdLoc3Add"
        Me.cmdLoc3Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc3Add.TabIndex = 354
        Me.cmdLoc3Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc2Del
        '
        Me.cmdLoc2Del.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance4.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdLoc2Del.Appearance = Appearance4
        Me.cmdLoc2Del.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdLoc2Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc2Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc2Del.Location = New System.Drawing.Point(280, 312)
        Me.cmdLoc2Del.Name = "cmdLoc2Del"
        Me.cmdLoc2Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc2Del.TabIndex = 353
        Me.cmdLoc2Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc2Add
        '
        Me.cmdLoc2Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance5.Image = Global.appLockdown.My.Resources.Resources.add24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdLoc2Add.Appearance = Appearance5
        Me.cmdLoc2Add.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdLoc2Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc2Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc2Add.Location = New System.Drawing.Point(224, 312)
        Me.cmdLoc2Add.Name = "cmdLoc2Add"
        Me.cmdLoc2Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc2Add.TabIndex = 352
        Me.cmdLoc2Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbLocation3
        '
        Me.lbLocation3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbLocation3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation3.ItemHeight = 15
        Me.lbLocation3.Location = New System.Drawing.Point(424, 80)
        Me.lbLocation3.Name = "lbLocation3"
        Me.lbLocation3.Size = New System.Drawing.Size(164, 199)
        Me.lbLocation3.Sorted = True
        Me.lbLocation3.TabIndex = 351
        '
        'lbLocation2
        '
        Me.lbLocation2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbLocation2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation2.ItemHeight = 15
        Me.lbLocation2.Location = New System.Drawing.Point(224, 80)
        Me.lbLocation2.Name = "lbLocation2"
        Me.lbLocation2.Size = New System.Drawing.Size(164, 199)
        Me.lbLocation2.Sorted = True
        Me.lbLocation2.TabIndex = 350
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance6.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(324, 416)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 349
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance7.Image = Global.appLockdown.My.Resources.Resources.check24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance7
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(188, 416)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 348
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc1Del
        '
        Me.cmdLoc1Del.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance8.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdLoc1Del.Appearance = Appearance8
        Me.cmdLoc1Del.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdLoc1Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc1Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc1Del.Location = New System.Drawing.Point(64, 312)
        Me.cmdLoc1Del.Name = "cmdLoc1Del"
        Me.cmdLoc1Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc1Del.TabIndex = 347
        Me.cmdLoc1Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc1Add
        '
        Me.cmdLoc1Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance9.Image = Global.appLockdown.My.Resources.Resources.add24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdLoc1Add.Appearance = Appearance9
        Me.cmdLoc1Add.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdLoc1Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc1Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc1Add.Location = New System.Drawing.Point(16, 312)
        Me.cmdLoc1Add.Name = "cmdLoc1Add"
        Me.cmdLoc1Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc1Add.TabIndex = 346
        Me.cmdLoc1Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbLocation1
        '
        Me.lbLocation1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbLocation1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation1.ItemHeight = 15
        Me.lbLocation1.Location = New System.Drawing.Point(16, 80)
        Me.lbLocation1.Name = "lbLocation1"
        Me.lbLocation1.Size = New System.Drawing.Size(164, 199)
        Me.lbLocation1.Sorted = True
        Me.lbLocation1.TabIndex = 345
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance10
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded3
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(656, 504)
        Me.UltraLabel2.TabIndex = 344
        '
        'frmPropertyLocationEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 470)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdLoc3Del)
        Me.Controls.Add(Me.cmdLoc3Add)
        Me.Controls.Add(Me.cmdLoc2Del)
        Me.Controls.Add(Me.cmdLoc2Add)
        Me.Controls.Add(Me.lbLocation3)
        Me.Controls.Add(Me.lbLocation2)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLoc1Del)
        Me.Controls.Add(Me.cmdLoc1Add)
        Me.Controls.Add(Me.lbLocation1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmPropertyLocationEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Property Locations"
        Me.ResumeLayout(False)

    End Sub

End Class
