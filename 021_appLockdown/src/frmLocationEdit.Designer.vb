<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocationEdit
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
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbLocation1 = New System.Windows.Forms.ListBox()
        Me.cmdLoc1Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc1Add = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lbLocation2 = New System.Windows.Forms.ListBox()
        Me.lbLocation3 = New System.Windows.Forms.ListBox()
        Me.lbLocation4 = New System.Windows.Forms.ListBox()
        Me.cmdLoc2Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc2Add = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc3Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc3Add = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc4Del = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLoc4Add = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance1.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(786, 451)
        Me.UltraLabel2.TabIndex = 297
        '
        'lbLocation1
        '
        Me.lbLocation1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation1.ItemHeight = 15
        Me.lbLocation1.Location = New System.Drawing.Point(24, 88)
        Me.lbLocation1.Name = "lbLocation1"
        Me.lbLocation1.Size = New System.Drawing.Size(164, 214)
        Me.lbLocation1.Sorted = True
        Me.lbLocation1.TabIndex = 298
        '
        'cmdLoc1Del
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc1Del.Appearance = Appearance2
        Me.cmdLoc1Del.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc1Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc1Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc1Del.Location = New System.Drawing.Point(72, 314)
        Me.cmdLoc1Del.Name = "cmdLoc1Del"
        Me.cmdLoc1Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc1Del.TabIndex = 302
        Me.cmdLoc1Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc1Add
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance3.Image = My.Resources.Resources.add24
        Appearance3.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc1Add.Appearance = Appearance3
        Me.cmdLoc1Add.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc1Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc1Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc1Add.Location = New System.Drawing.Point(24, 314)
        Me.cmdLoc1Add.Name = "cmdLoc1Add"
        Me.cmdLoc1Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc1Add.TabIndex = 301
        Me.cmdLoc1Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance4.Image = My.Resources.Resources.check24
        Appearance4.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(263, 396)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 303
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance5.Image = My.Resources.Resources.delete24
        Appearance5.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(427, 396)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 304
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbLocation2
        '
        Me.lbLocation2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation2.ItemHeight = 15
        Me.lbLocation2.Location = New System.Drawing.Point(214, 88)
        Me.lbLocation2.Name = "lbLocation2"
        Me.lbLocation2.Size = New System.Drawing.Size(164, 214)
        Me.lbLocation2.Sorted = True
        Me.lbLocation2.TabIndex = 305
        '
        'lbLocation3
        '
        Me.lbLocation3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation3.ItemHeight = 15
        Me.lbLocation3.Location = New System.Drawing.Point(406, 88)
        Me.lbLocation3.Name = "lbLocation3"
        Me.lbLocation3.Size = New System.Drawing.Size(164, 214)
        Me.lbLocation3.Sorted = True
        Me.lbLocation3.TabIndex = 306
        '
        'lbLocation4
        '
        Me.lbLocation4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbLocation4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lbLocation4.ItemHeight = 15
        Me.lbLocation4.Location = New System.Drawing.Point(598, 88)
        Me.lbLocation4.Name = "lbLocation4"
        Me.lbLocation4.Size = New System.Drawing.Size(164, 214)
        Me.lbLocation4.Sorted = True
        Me.lbLocation4.TabIndex = 307
        '
        'cmdLoc2Del
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance6.Image = My.Resources.Resources.delete24
        Appearance6.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc2Del.Appearance = Appearance6
        Me.cmdLoc2Del.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc2Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc2Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc2Del.Location = New System.Drawing.Point(264, 314)
        Me.cmdLoc2Del.Name = "cmdLoc2Del"
        Me.cmdLoc2Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc2Del.TabIndex = 309
        Me.cmdLoc2Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc2Add
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance7.Image = My.Resources.Resources.add24
        Appearance7.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc2Add.Appearance = Appearance7
        Me.cmdLoc2Add.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc2Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc2Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc2Add.Location = New System.Drawing.Point(216, 314)
        Me.cmdLoc2Add.Name = "cmdLoc2Add"
        Me.cmdLoc2Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc2Add.TabIndex = 308
        Me.cmdLoc2Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc3Del
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance8.Image = My.Resources.Resources.delete24
        Appearance8.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc3Del.Appearance = Appearance8
        Me.cmdLoc3Del.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc3Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc3Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc3Del.Location = New System.Drawing.Point(456, 314)
        Me.cmdLoc3Del.Name = "cmdLoc3Del"
        Me.cmdLoc3Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc3Del.TabIndex = 311
        Me.cmdLoc3Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc3Add
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance9.Image = My.Resources.Resources.add24
        Appearance9.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc3Add.Appearance = Appearance9
        Me.cmdLoc3Add.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc3Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc3Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc3Add.Location = New System.Drawing.Point(408, 314)
        Me.cmdLoc3Add.Name = "cmdLoc3Add"
        Me.cmdLoc3Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc3Add.TabIndex = 310
        Me.cmdLoc3Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc4Del
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance10.Image = My.Resources.Resources.delete24
        Appearance10.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc4Del.Appearance = Appearance10
        Me.cmdLoc4Del.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc4Del.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoc4Del.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc4Del.Location = New System.Drawing.Point(648, 314)
        Me.cmdLoc4Del.Name = "cmdLoc4Del"
        Me.cmdLoc4Del.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc4Del.TabIndex = 313
        Me.cmdLoc4Del.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdLoc4Add
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance11.Image = My.Resources.Resources.add24
        Appearance11.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdLoc4Add.Appearance = Appearance11
        Me.cmdLoc4Add.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoc4Add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdLoc4Add.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoc4Add.Location = New System.Drawing.Point(600, 314)
        Me.cmdLoc4Add.Name = "cmdLoc4Add"
        Me.cmdLoc4Add.Size = New System.Drawing.Size(36, 40)
        Me.cmdLoc4Add.TabIndex = 312
        Me.cmdLoc4Add.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance12.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance12.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance12
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 28)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(250, 24)
        Me.UltraLabel5.TabIndex = 314
        Me.UltraLabel5.Text = "Site Housing Locations"
        '
        'frmLocationEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(786, 451)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdLoc4Del)
        Me.Controls.Add(Me.cmdLoc4Add)
        Me.Controls.Add(Me.cmdLoc3Del)
        Me.Controls.Add(Me.cmdLoc3Add)
        Me.Controls.Add(Me.cmdLoc2Del)
        Me.Controls.Add(Me.cmdLoc2Add)
        Me.Controls.Add(Me.lbLocation4)
        Me.Controls.Add(Me.lbLocation3)
        Me.Controls.Add(Me.lbLocation2)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLoc1Del)
        Me.Controls.Add(Me.cmdLoc1Add)
        Me.Controls.Add(Me.lbLocation1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLocationEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Locations"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbLocation1 As System.Windows.Forms.ListBox
    Friend WithEvents cmdLoc1Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc1Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbLocation2 As System.Windows.Forms.ListBox
    Friend WithEvents lbLocation3 As System.Windows.Forms.ListBox
    Friend WithEvents lbLocation4 As System.Windows.Forms.ListBox
    Friend WithEvents cmdLoc2Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc2Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc3Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc3Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc4Add As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdLoc4Del As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
End Class
