<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHoldFunds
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPrompt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDays As ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCurrentBalance As Infragistics.Win.Misc.UltraLabel
      <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
    Me.nmAmount = New appLockdown.ucIntegerEdit()
    Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
    Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
    Me.lblPrompt = New Infragistics.Win.Misc.UltraLabel()
    Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
    Me.nmDays = New appLockdown.ucIntegerEdit()
    Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
    Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
    Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
    Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.lblCurrentBalance = New Infragistics.Win.Misc.UltraLabel()
    CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nmDays, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'UltraLabel2
    '
    Appearance1.BackColor = System.Drawing.Color.White
    Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
    Me.UltraLabel2.Appearance = Appearance1
    Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
    Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
    Me.UltraLabel2.Name = "UltraLabel2"
    Me.UltraLabel2.Size = New System.Drawing.Size(376, 292)
    Me.UltraLabel2.TabIndex = 297
    '
    'nmAmount
    '
    Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Appearance2.ForeColor = System.Drawing.Color.Black
    Appearance2.TextHAlignAsString = "Right"
    Me.nmAmount.Appearance = Appearance2
    Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.nmAmount.CurrencyDisplay = True
    Me.nmAmount.DisplayZero = False
    Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.nmAmount.ForeColor = System.Drawing.Color.Black
    Me.nmAmount.Location = New System.Drawing.Point(120, 80)
    Me.nmAmount.MaxValue = 1000000.0R
    Me.nmAmount.MinValue = 0.0R
    Me.nmAmount.Name = "nmAmount"
    Me.nmAmount.Size = New System.Drawing.Size(72, 22)
    Me.nmAmount.TabIndex = 304
    Me.nmAmount.Text = "$0.00"
    Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.nmAmount.Value = CType(0, Long)
    '
    'CmdClose
    '
    Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance3.BackColor = System.Drawing.Color.White
    Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
    Appearance3.Image = Global.appLockdown.My.Resources.Resources.delete24
    Appearance3.ImageAlpha = Infragistics.Win.Alpha.Transparent
    Me.CmdClose.Appearance = Appearance3
    Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
    Me.CmdClose.Location = New System.Drawing.Point(204, 240)
    Me.CmdClose.Name = "CmdClose"
    Me.CmdClose.Size = New System.Drawing.Size(96, 40)
    Me.CmdClose.TabIndex = 303
    Me.CmdClose.Text = "Cancel"
    Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'cmdOK
    '
    Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance4.BackColor = System.Drawing.Color.White
    Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
    Appearance4.Image = Global.appLockdown.My.Resources.Resources.check24
    Appearance4.ImageAlpha = Infragistics.Win.Alpha.Transparent
    Me.cmdOK.Appearance = Appearance4
    Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
    Me.cmdOK.Location = New System.Drawing.Point(76, 240)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(96, 40)
    Me.cmdOK.TabIndex = 302
    Me.cmdOK.Text = "OK"
    Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'lblPrompt
    '
    Appearance5.BackColor = System.Drawing.Color.White
    Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance5.ForeColor = System.Drawing.Color.DimGray
    Appearance5.TextHAlignAsString = "Left"
    Appearance5.TextVAlignAsString = "Middle"
    Me.lblPrompt.Appearance = Appearance5
    Me.lblPrompt.BackColorInternal = System.Drawing.Color.White
    Me.lblPrompt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPrompt.Location = New System.Drawing.Point(16, 80)
    Me.lblPrompt.Name = "lblPrompt"
    Me.lblPrompt.Size = New System.Drawing.Size(80, 24)
    Me.lblPrompt.TabIndex = 305
    Me.lblPrompt.Text = "Amount:"
    '
    'UltraLabel1
    '
    Appearance7.BackColor = System.Drawing.Color.White
    Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance7.ForeColor = System.Drawing.Color.DimGray
    Appearance7.TextHAlignAsString = "Left"
    Appearance7.TextVAlignAsString = "Middle"
    Me.UltraLabel1.Appearance = Appearance7
    Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel1.Location = New System.Drawing.Point(16, 112)
    Me.UltraLabel1.Name = "UltraLabel1"
    Me.UltraLabel1.Size = New System.Drawing.Size(104, 24)
    Me.UltraLabel1.TabIndex = 307
    Me.UltraLabel1.Text = "Remove after"
    '
    'nmDays
    '
    Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Appearance10.ForeColor = System.Drawing.Color.Black
    Appearance10.TextHAlignAsString = "Right"
    Me.nmDays.Appearance = Appearance10
    Me.nmDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.nmDays.CurrencyDisplay = False
    Me.nmDays.DisplayZero = False
    Me.nmDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.nmDays.ForeColor = System.Drawing.Color.Black
    Me.nmDays.Location = New System.Drawing.Point(120, 112)
    Me.nmDays.MaxValue = 1000000.0R
    Me.nmDays.MinValue = 0.0R
    Me.nmDays.Name = "nmDays"
    Me.nmDays.Size = New System.Drawing.Size(72, 22)
    Me.nmDays.TabIndex = 306
    Me.nmDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.nmDays.Value = CType(0, Long)
    '
    'UltraLabel3
    '
    Appearance13.BackColor = System.Drawing.Color.White
    Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance13.ForeColor = System.Drawing.Color.DimGray
    Appearance13.TextHAlignAsString = "Left"
    Appearance13.TextVAlignAsString = "Middle"
    Me.UltraLabel3.Appearance = Appearance13
    Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel3.Location = New System.Drawing.Point(200, 112)
    Me.UltraLabel3.Name = "UltraLabel3"
    Me.UltraLabel3.Size = New System.Drawing.Size(104, 24)
    Me.UltraLabel3.TabIndex = 308
    Me.UltraLabel3.Text = "days"
    '
    'UltraLabel5
    '
    Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance14.BackColor = System.Drawing.Color.White
    Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
    Appearance14.TextHAlignAsString = "Left"
    Me.UltraLabel5.Appearance = Appearance14
    Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
    Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel5.Location = New System.Drawing.Point(16, 8)
    Me.UltraLabel5.Name = "UltraLabel5"
    Me.UltraLabel5.Size = New System.Drawing.Size(288, 24)
    Me.UltraLabel5.TabIndex = 309
    Me.UltraLabel5.Text = "Hold Resident Funds"
    '
    'UltraLabel4
    '
    Appearance8.BackColor = System.Drawing.Color.White
    Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance8.ForeColor = System.Drawing.Color.DimGray
    Me.UltraLabel4.Appearance = Appearance8
    Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel4.Location = New System.Drawing.Point(16, 144)
    Me.UltraLabel4.Name = "UltraLabel4"
    Me.UltraLabel4.Size = New System.Drawing.Size(80, 21)
    Me.UltraLabel4.TabIndex = 311
    Me.UltraLabel4.Text = "Comment:"
    '
    'txtComment
    '
    Me.txtComment.AcceptsReturn = True
    Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.txtComment.Appearance = Appearance6
    Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtComment.Location = New System.Drawing.Point(120, 144)
    Me.txtComment.MaxLength = 1000
    Me.txtComment.Multiline = True
    Me.txtComment.Name = "txtComment"
    Me.txtComment.Nullable = False
    Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtComment.Size = New System.Drawing.Size(240, 72)
    Me.txtComment.TabIndex = 310
    Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'lblCurrentBalance
    '
    Appearance9.BackColor = System.Drawing.Color.White
    Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance9.ForeColor = System.Drawing.Color.DimGray
    Appearance9.TextHAlignAsString = "Left"
    Appearance9.TextVAlignAsString = "Middle"
    Me.lblCurrentBalance.Appearance = Appearance9
    Me.lblCurrentBalance.BackColorInternal = System.Drawing.Color.White
    Me.lblCurrentBalance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCurrentBalance.Location = New System.Drawing.Point(16, 40)
    Me.lblCurrentBalance.Name = "lblCurrentBalance"
    Me.lblCurrentBalance.Size = New System.Drawing.Size(328, 24)
    Me.lblCurrentBalance.TabIndex = 312
    Me.lblCurrentBalance.Text = "Current Balance is $0.00"
    '
    'frmHoldFunds
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(376, 292)
    Me.Controls.Add(Me.lblCurrentBalance)
    Me.Controls.Add(Me.UltraLabel4)
    Me.Controls.Add(Me.txtComment)
    Me.Controls.Add(Me.UltraLabel5)
    Me.Controls.Add(Me.UltraLabel3)
    Me.Controls.Add(Me.UltraLabel1)
    Me.Controls.Add(Me.nmDays)
    Me.Controls.Add(Me.lblPrompt)
    Me.Controls.Add(Me.nmAmount)
    Me.Controls.Add(Me.CmdClose)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.UltraLabel2)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmHoldFunds"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Hold Funds"
    CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nmDays, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
