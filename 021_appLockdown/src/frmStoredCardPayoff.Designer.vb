<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStoredCardPayoff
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
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.lblPrompt = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbStoredCC = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.nmBondPaymentAmount = New appLockdown.ucIntegerEdit()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTotalAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFeeAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbStoredCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmBondPaymentAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(298, 324)
        Me.UltraLabel2.TabIndex = 297
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(181, 268)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdOK.Appearance = Appearance3
        Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(21, 268)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        '
        'lblPrompt
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance4.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblPrompt.Appearance = Appearance4
        Me.lblPrompt.BackColor = System.Drawing.Color.White
        Me.lblPrompt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.Location = New System.Drawing.Point(8, 16)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(280, 56)
        Me.lblPrompt.TabIndex = 307
        Me.lblPrompt.Text = "Prompt"
        '
        'cmbStoredCC
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbStoredCC.Appearance = Appearance5
        Me.cmbStoredCC.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbStoredCC.ButtonAppearance = Appearance6
        Me.cmbStoredCC.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmbStoredCC.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbStoredCC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStoredCC.Location = New System.Drawing.Point(16, 120)
        Me.cmbStoredCC.Name = "cmbStoredCC"
        Me.cmbStoredCC.Size = New System.Drawing.Size(264, 22)
        Me.cmbStoredCC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbStoredCC.TabIndex = 2
        '
        'nmBondPaymentAmount
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmBondPaymentAmount.Appearance = Appearance7
        Me.nmBondPaymentAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmBondPaymentAmount.CurrencyDisplay = True
        Me.nmBondPaymentAmount.DisplayZero = False
        Me.nmBondPaymentAmount.ForeColor = System.Drawing.Color.Black
        Me.nmBondPaymentAmount.Location = New System.Drawing.Point(16, 88)
        Me.nmBondPaymentAmount.MaxValue = 100000000.0R
        Me.nmBondPaymentAmount.MinValue = 0.0R
        Me.nmBondPaymentAmount.Name = "nmBondPaymentAmount"
        Me.nmBondPaymentAmount.Size = New System.Drawing.Size(120, 19)
        Me.nmBondPaymentAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmBondPaymentAmount.TabIndex = 1
        Me.nmBondPaymentAmount.Text = "$0.00"
        Me.nmBondPaymentAmount.Value = CType(0, Long)
        '
        'UltraLabel1
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.MidnightBlue
        Appearance8.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance8.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.BackColor = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(48, 168)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel1.TabIndex = 310
        Me.UltraLabel1.Text = "Amount:"
        '
        'UltraLabel3
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.MidnightBlue
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance9.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel3.Appearance = Appearance9
        Me.UltraLabel3.BackColor = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(48, 192)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 311
        Me.UltraLabel3.Text = "Fee:"
        '
        'UltraLabel4
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.MidnightBlue
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance10.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel4.Appearance = Appearance10
        Me.UltraLabel4.BackColor = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(48, 216)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(96, 24)
        Me.UltraLabel4.TabIndex = 312
        Me.UltraLabel4.Text = "Total Charge:"
        '
        'lblTotalAmount
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.MidnightBlue
        Appearance11.TextHAlign = Infragistics.Win.HAlign.Right
        Appearance11.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblTotalAmount.Appearance = Appearance11
        Me.lblTotalAmount.BackColor = System.Drawing.Color.White
        Me.lblTotalAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ImageTransparentColor = System.Drawing.Color.White
        Me.lblTotalAmount.Location = New System.Drawing.Point(152, 216)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(96, 24)
        Me.lblTotalAmount.TabIndex = 313
        Me.lblTotalAmount.Text = "$000000.00"
        '
        'lblFeeAmount
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.Maroon
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Right
        Appearance12.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblFeeAmount.Appearance = Appearance12
        Me.lblFeeAmount.BackColor = System.Drawing.Color.White
        Me.lblFeeAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeeAmount.Location = New System.Drawing.Point(152, 192)
        Me.lblFeeAmount.Name = "lblFeeAmount"
        Me.lblFeeAmount.Size = New System.Drawing.Size(96, 24)
        Me.lblFeeAmount.TabIndex = 314
        Me.lblFeeAmount.Text = "$000000.00"
        '
        'lblAmount
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.MidnightBlue
        Appearance13.TextHAlign = Infragistics.Win.HAlign.Right
        Appearance13.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblAmount.Appearance = Appearance13
        Me.lblAmount.BackColor = System.Drawing.Color.White
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(152, 168)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(96, 24)
        Me.lblAmount.TabIndex = 315
        Me.lblAmount.Text = "$000000.00"
        '
        'frmStoredCardPayoff
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(298, 324)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblFeeAmount)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.nmBondPaymentAmount)
        Me.Controls.Add(Me.cmbStoredCC)
        Me.Controls.Add(Me.lblPrompt)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.UltraLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmStoredCardPayoff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stored Credit Card Payment"
        CType(Me.cmbStoredCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmBondPaymentAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbStoredCC As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmBondPaymentAmount As appLockdown.ucIntegerEdit
    Public WithEvents lblPrompt As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblTotalAmount As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblFeeAmount As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
End Class
