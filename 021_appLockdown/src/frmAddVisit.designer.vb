<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddVisit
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

    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents timStartup As System.Windows.Forms.Timer
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBadgeNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtVisitPurpose As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtAreaVisiting As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdMulti As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddVisit))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBadgeNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.timStartup = New System.Windows.Forms.Timer(Me.components)
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtVisitPurpose = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtAreaVisiting = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdMulti = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtBadgeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVisitPurpose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAreaVisiting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackGround
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlossyAlphaTopLeft
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance1
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(370, 199)
        Me.lblBackGround.TabIndex = 174
        '
        'lblAmount
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.GlossyAlphaTopLeft
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblAmount.Appearance = Appearance2
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(32, 48)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(128, 24)
        Me.lblAmount.TabIndex = 296
        Me.lblAmount.Text = "Badge Number:"
        '
        'txtBadgeNumber
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBadgeNumber.Appearance = Appearance5
        Me.txtBadgeNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBadgeNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBadgeNumber.Location = New System.Drawing.Point(176, 48)
        Me.txtBadgeNumber.Name = "txtBadgeNumber"
        Me.txtBadgeNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtBadgeNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtBadgeNumber.TabIndex = 1
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsSoftPopup
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(256, 136)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 48)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsSoftPopup
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(144, 136)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 48)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        '
        'timStartup
        '
        '
        'UltraLabel5
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.GlossyAlphaTopLeft
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel5.TabIndex = 320
        Me.UltraLabel5.Text = "Create Visit"
        '
        'UltraLabel1
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.GlossyAlphaTopLeft
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance12
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 99)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(144, 24)
        Me.UltraLabel1.TabIndex = 343
        Me.UltraLabel1.Text = "Purpose for Visiting:"
        '
        'UltraLabel2
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlossyAlphaTopLeft
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 73)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel2.TabIndex = 344
        Me.UltraLabel2.Text = "Area Visiting:"
        '
        'txtVisitPurpose
        '
        Me.txtVisitPurpose.AcceptsReturn = True
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVisitPurpose.Appearance = Appearance8
        Me.txtVisitPurpose.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtVisitPurpose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVisitPurpose.Location = New System.Drawing.Point(176, 99)
        Me.txtVisitPurpose.Name = "txtVisitPurpose"
        Me.txtVisitPurpose.Size = New System.Drawing.Size(168, 22)
        Me.txtVisitPurpose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtVisitPurpose.TabIndex = 3
        '
        'txtAreaVisiting
        '
        Me.txtAreaVisiting.AcceptsReturn = True
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAreaVisiting.Appearance = Appearance10
        Me.txtAreaVisiting.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAreaVisiting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaVisiting.Location = New System.Drawing.Point(176, 73)
        Me.txtAreaVisiting.Name = "txtAreaVisiting"
        Me.txtAreaVisiting.Size = New System.Drawing.Size(168, 22)
        Me.txtAreaVisiting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtAreaVisiting.TabIndex = 2
        '
        'cmdMulti
        '
        Me.cmdMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdMulti.Appearance = Appearance11
        Me.cmdMulti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsSoftPopup
        Me.cmdMulti.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMulti.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdMulti.Location = New System.Drawing.Point(16, 136)
        Me.cmdMulti.Name = "cmdMulti"
        Me.cmdMulti.Size = New System.Drawing.Size(120, 48)
        Me.cmdMulti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdMulti.TabIndex = 350
        Me.cmdMulti.Text = "Save and New"
        '
        'frmAddVisit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(370, 199)
        Me.Controls.Add(Me.cmdMulti)
        Me.Controls.Add(Me.txtAreaVisiting)
        Me.Controls.Add(Me.txtVisitPurpose)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtBadgeNumber)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddVisit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visit"
        CType(Me.txtBadgeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVisitPurpose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAreaVisiting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
