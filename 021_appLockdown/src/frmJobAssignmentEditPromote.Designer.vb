<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobAssignmentEditPromote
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
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPromotionEffective As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtPromotionEffective As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmdPromote As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDemote As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim CalendarCombo_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobAssignmentEditPromote))
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPromotionEffective = New Infragistics.Win.Misc.UltraLabel()
        Me.dtPromotionEffective = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.cmdPromote = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDemote = New Infragistics.Win.Misc.UltraButton()
        CType(Me.dtPromotionEffective, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance1
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(504, 356)
        Me.lblBackground.TabIndex = 392
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.Resources.delete24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance4
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(168, 304)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(160, 40)
        Me.CmdClose.TabIndex = 394
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblResident
        '
        Me.lblResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance3.TextHAlignAsString = "Left"
        Me.lblResident.Appearance = Appearance3
        Me.lblResident.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResident.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResident.Location = New System.Drawing.Point(24, 16)
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Size = New System.Drawing.Size(448, 24)
        Me.lblResident.TabIndex = 409
        Me.lblResident.Text = "Resident "
        '
        'lblPromotionEffective
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Appearance2.TextHAlignAsString = "Center"
        Me.lblPromotionEffective.Appearance = Appearance2
        Me.lblPromotionEffective.BackColorInternal = System.Drawing.Color.White
        Me.lblPromotionEffective.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromotionEffective.Location = New System.Drawing.Point(40, 80)
        Me.lblPromotionEffective.Name = "lblPromotionEffective"
        Me.lblPromotionEffective.Size = New System.Drawing.Size(424, 16)
        Me.lblPromotionEffective.TabIndex = 423
        Me.lblPromotionEffective.Text = "What date is the change effective?"
        '
        'dtPromotionEffective
        '
        Me.dtPromotionEffective.AllowNull = False
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtPromotionEffective.Appearance = Appearance5
        Me.dtPromotionEffective.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtPromotionEffective.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.ControlToClient
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Me.dtPromotionEffective.DateButtonAppearance = Appearance17
        Me.dtPromotionEffective.DateButtons.Add(CalendarCombo_DateButton1)
        Me.dtPromotionEffective.Format = "MM/dd/yyyy"
        Me.dtPromotionEffective.Location = New System.Drawing.Point(192, 112)
        Me.dtPromotionEffective.Name = "dtPromotionEffective"
        Me.dtPromotionEffective.NonAutoSizeHeight = 23
        Me.dtPromotionEffective.Size = New System.Drawing.Size(120, 21)
        Me.dtPromotionEffective.TabIndex = 424
        Me.dtPromotionEffective.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtPromotionEffective.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
        '
        'cmdPromote
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance19.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance19.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPromote.Appearance = Appearance19
        Me.cmdPromote.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdPromote.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPromote.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPromote.Location = New System.Drawing.Point(168, 176)
        Me.cmdPromote.Name = "cmdPromote"
        Me.cmdPromote.Size = New System.Drawing.Size(160, 40)
        Me.cmdPromote.TabIndex = 425
        Me.cmdPromote.Text = "Promote"
        Me.cmdPromote.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDemote
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDemote.Appearance = Appearance12
        Me.cmdDemote.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdDemote.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDemote.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDemote.Location = New System.Drawing.Point(168, 232)
        Me.cmdDemote.Name = "cmdDemote"
        Me.cmdDemote.Size = New System.Drawing.Size(160, 40)
        Me.cmdDemote.TabIndex = 426
        Me.cmdDemote.Text = "Demote"
        Me.cmdDemote.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmJobAssignmentEditPromote
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 356)
        Me.Controls.Add(Me.cmdDemote)
        Me.Controls.Add(Me.cmdPromote)
        Me.Controls.Add(Me.dtPromotionEffective)
        Me.Controls.Add(Me.lblPromotionEffective)
        Me.Controls.Add(Me.lblResident)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblBackground)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJobAssignmentEditPromote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Promote/Demote"
        CType(Me.dtPromotionEffective, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
