<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrderButtons
    Inherits System.Windows.Forms.UserControl

    ' UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Friend WithEvents cmdGroup1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup8 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdGroup9 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPreviousPage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNextPage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ucOrderButtons))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdGroup1 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup2 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup3 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup4 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup5 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup6 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup7 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup8 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdGroup9 = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNextPage = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPreviousPage = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'cmdGroup1
        '
        Me.cmdGroup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup1.Appearance = Appearance1
        Me.cmdGroup1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGroup1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup1.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup1.Location = New System.Drawing.Point(8, 0)
        Me.cmdGroup1.Name = "cmdGroup1"
        Me.cmdGroup1.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup1.TabIndex = 3
        Me.cmdGroup1.Text = "Group Name"
        '
        'cmdGroup2
        '
        Me.cmdGroup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup2.Appearance = Appearance2
        Me.cmdGroup2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup2.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup2.Location = New System.Drawing.Point(120, 0)
        Me.cmdGroup2.Name = "cmdGroup2"
        Me.cmdGroup2.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup2.TabIndex = 4
        Me.cmdGroup2.Text = "Group Name"
        '
        'cmdGroup3
        '
        Me.cmdGroup3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup3.Appearance = Appearance3
        Me.cmdGroup3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup3.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup3.Location = New System.Drawing.Point(232, 0)
        Me.cmdGroup3.Name = "cmdGroup3"
        Me.cmdGroup3.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup3.TabIndex = 5
        Me.cmdGroup3.Text = "Group Name"
        '
        'cmdGroup4
        '
        Me.cmdGroup4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup4.Appearance = Appearance4
        Me.cmdGroup4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup4.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup4.Location = New System.Drawing.Point(344, 0)
        Me.cmdGroup4.Name = "cmdGroup4"
        Me.cmdGroup4.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup4.TabIndex = 6
        Me.cmdGroup4.Text = "Group Name"
        '
        'cmdGroup5
        '
        Me.cmdGroup5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup5.Appearance = Appearance5
        Me.cmdGroup5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup5.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup5.Location = New System.Drawing.Point(456, 0)
        Me.cmdGroup5.Name = "cmdGroup5"
        Me.cmdGroup5.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup5.TabIndex = 7
        Me.cmdGroup5.Text = "Group Name"
        '
        'cmdGroup6
        '
        Me.cmdGroup6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup6.Appearance = Appearance6
        Me.cmdGroup6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup6.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup6.Location = New System.Drawing.Point(568, 0)
        Me.cmdGroup6.Name = "cmdGroup6"
        Me.cmdGroup6.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup6.TabIndex = 8
        Me.cmdGroup6.Text = "Group Name"
        '
        'cmdGroup7
        '
        Me.cmdGroup7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance7.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup7.Appearance = Appearance7
        Me.cmdGroup7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup7.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup7.Location = New System.Drawing.Point(680, 0)
        Me.cmdGroup7.Name = "cmdGroup7"
        Me.cmdGroup7.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup7.TabIndex = 9
        Me.cmdGroup7.Text = "Group Name"
        '
        'cmdGroup8
        '
        Me.cmdGroup8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance8.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup8.Appearance = Appearance8
        Me.cmdGroup8.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup8.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup8.Location = New System.Drawing.Point(792, 0)
        Me.cmdGroup8.Name = "cmdGroup8"
        Me.cmdGroup8.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup8.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup8.TabIndex = 10
        Me.cmdGroup8.Text = "Group Name"
        '
        'cmdGroup9
        '
        Me.cmdGroup9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGroup9.Appearance = Appearance9
        Me.cmdGroup9.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdGroup9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup9.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGroup9.Location = New System.Drawing.Point(904, 0)
        Me.cmdGroup9.Name = "cmdGroup9"
        Me.cmdGroup9.Size = New System.Drawing.Size(112, 60)
        Me.cmdGroup9.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdGroup9.TabIndex = 11
        Me.cmdGroup9.Text = "Group Name"
        '
        'cmdNextPage
        '
        Me.cmdNextPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdNextPage.Appearance = Appearance10
        Me.cmdNextPage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextPage.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNextPage.Location = New System.Drawing.Point(566, 720)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.Size = New System.Drawing.Size(164, 40)
        Me.cmdNextPage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdNextPage.TabIndex = 12
        Me.cmdNextPage.Text = "More Items"
        '
        'cmdPreviousPage
        '
        Me.cmdPreviousPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.cmdPreviousPage.Appearance = Appearance11
        Me.cmdPreviousPage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdPreviousPage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviousPage.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPreviousPage.Location = New System.Drawing.Point(288, 720)
        Me.cmdPreviousPage.Name = "cmdPreviousPage"
        Me.cmdPreviousPage.Size = New System.Drawing.Size(164, 40)
        Me.cmdPreviousPage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdPreviousPage.TabIndex = 13
        Me.cmdPreviousPage.Text = "Previous Items"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdCancel.Appearance = Appearance12
        Me.cmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ToolbarButtonFlat
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCancel.Location = New System.Drawing.Point(856, 720)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(164, 40)
        Me.cmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        '
        'ucOrderButtons
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPreviousPage)
        Me.Controls.Add(Me.cmdNextPage)
        Me.Controls.Add(Me.cmdGroup9)
        Me.Controls.Add(Me.cmdGroup8)
        Me.Controls.Add(Me.cmdGroup7)
        Me.Controls.Add(Me.cmdGroup6)
        Me.Controls.Add(Me.cmdGroup5)
        Me.Controls.Add(Me.cmdGroup4)
        Me.Controls.Add(Me.cmdGroup3)
        Me.Controls.Add(Me.cmdGroup2)
        Me.Controls.Add(Me.cmdGroup1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "ucOrderButtons"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.ResumeLayout(False)

    End Sub

End Class
