<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlobalSecurity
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

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPasswordSymbols As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPasswordNumbers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmPasswordMinDigits As appLockdown.ucIntegerEdit
    Friend WithEvents chkPasswordLetters As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.chkPasswordSymbols = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPasswordNumbers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmPasswordMinDigits = New appLockdown.ucIntegerEdit()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPasswordLetters = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmPasswordResetDays = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkRequirePasswordReset = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPasswordResetReminderDays = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkRequirePasswordDifferent = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmDifferentPasswordAmount = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkLockoutAfterFailedAttempts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmFailedAttemptAmount = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.chkPasswordSymbols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPasswordNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPasswordMinDigits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPasswordLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPasswordResetDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequirePasswordReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPasswordResetReminderDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequirePasswordDifferent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDifferentPasswordAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLockoutAfterFailedAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFailedAttemptAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(459, 368)
        Me.UltraLabel1.TabIndex = 0
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance14.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance14.Image = My.Resources.Resources.check24
        Appearance14.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdSave.Appearance = Appearance14
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 306)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(328, 306)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance17.Image = My.Resources.Resources.help2_24
        Appearance17.ImageAlpha = Infragistics.Win.Alpha.Transparent
        Me.cmdHelp.Appearance = Appearance17
        Me.cmdHelp.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(180, 306)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 167
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdHelp.Visible = False
        '
        'chkPasswordSymbols
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 10.0!
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.chkPasswordSymbols.Appearance = Appearance9
        Me.chkPasswordSymbols.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkPasswordSymbols.BackColorInternal = System.Drawing.Color.White
        Me.chkPasswordSymbols.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPasswordSymbols.Location = New System.Drawing.Point(40, 112)
        Me.chkPasswordSymbols.Name = "chkPasswordSymbols"
        Me.chkPasswordSymbols.Size = New System.Drawing.Size(264, 20)
        Me.chkPasswordSymbols.TabIndex = 261
        Me.chkPasswordSymbols.Text = "Require Symbols in Passwords:"
        '
        'chkPasswordNumbers
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.chkPasswordNumbers.Appearance = Appearance13
        Me.chkPasswordNumbers.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkPasswordNumbers.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPasswordNumbers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPasswordNumbers.Location = New System.Drawing.Point(40, 64)
        Me.chkPasswordNumbers.Name = "chkPasswordNumbers"
        Me.chkPasswordNumbers.Size = New System.Drawing.Size(264, 20)
        Me.chkPasswordNumbers.TabIndex = 262
        Me.chkPasswordNumbers.Text = "Require Numbers in Passwords:"
        '
        'nmPasswordMinDigits
        '
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.Black
        Appearance18.TextHAlignAsString = "Right"
        Me.nmPasswordMinDigits.Appearance = Appearance18
        Me.nmPasswordMinDigits.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPasswordMinDigits.CurrencyDisplay = False
        Me.nmPasswordMinDigits.DisplayZero = False
        Me.nmPasswordMinDigits.ForeColor = System.Drawing.Color.Black
        Me.nmPasswordMinDigits.Location = New System.Drawing.Point(204, 34)
        Me.nmPasswordMinDigits.MaxValue = CType(20.0R, Double)
        Me.nmPasswordMinDigits.MinValue = CType(1.0R, Double)
        Me.nmPasswordMinDigits.Name = "nmPasswordMinDigits"
        Me.nmPasswordMinDigits.Size = New System.Drawing.Size(100, 22)
        Me.nmPasswordMinDigits.TabIndex = 263
        Me.nmPasswordMinDigits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPasswordMinDigits.Value = 0L
        '
        'UltraLabel3
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance19
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(40, 37)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(152, 21)
        Me.UltraLabel3.TabIndex = 264
        Me.UltraLabel3.Text = "Password Min Digits:"
        '
        'chkPasswordLetters
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.chkPasswordLetters.Appearance = Appearance21
        Me.chkPasswordLetters.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkPasswordLetters.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPasswordLetters.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPasswordLetters.Location = New System.Drawing.Point(40, 88)
        Me.chkPasswordLetters.Name = "chkPasswordLetters"
        Me.chkPasswordLetters.Size = New System.Drawing.Size(264, 20)
        Me.chkPasswordLetters.TabIndex = 265
        Me.chkPasswordLetters.Text = "Require Letters in Passwords:"
        '
        'nmPasswordResetDays
        '
        Appearance20.TextHAlignAsString = "Center"
        Me.nmPasswordResetDays.Appearance = Appearance20
        Me.nmPasswordResetDays.Location = New System.Drawing.Point(172, 135)
        Me.nmPasswordResetDays.Name = "nmPasswordResetDays"
        Me.nmPasswordResetDays.Size = New System.Drawing.Size(28, 24)
        Me.nmPasswordResetDays.TabIndex = 267
        Me.nmPasswordResetDays.Text = "90"
        '
        'chkRequirePasswordReset
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 10.0!
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.chkRequirePasswordReset.Appearance = Appearance23
        Me.chkRequirePasswordReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkRequirePasswordReset.BackColorInternal = System.Drawing.Color.White
        Me.chkRequirePasswordReset.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRequirePasswordReset.Location = New System.Drawing.Point(40, 138)
        Me.chkRequirePasswordReset.Name = "chkRequirePasswordReset"
        Me.chkRequirePasswordReset.Size = New System.Drawing.Size(264, 20)
        Me.chkRequirePasswordReset.TabIndex = 261
        Me.chkRequirePasswordReset.Text = "Require Reset Every         Days"
        '
        'UltraLabel5
        '
        Appearance27.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 10.0!
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel5.Appearance = Appearance27
        Me.UltraLabel5.Location = New System.Drawing.Point(74, 164)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(192, 23)
        Me.UltraLabel5.TabIndex = 266
        Me.UltraLabel5.Text = "Prompt        Days Before"
        '
        'nmPasswordResetReminderDays
        '
        Appearance26.TextHAlignAsString = "Center"
        Me.nmPasswordResetReminderDays.Appearance = Appearance26
        Me.nmPasswordResetReminderDays.Location = New System.Drawing.Point(125, 160)
        Me.nmPasswordResetReminderDays.Name = "nmPasswordResetReminderDays"
        Me.nmPasswordResetReminderDays.Size = New System.Drawing.Size(28, 24)
        Me.nmPasswordResetReminderDays.TabIndex = 267
        Me.nmPasswordResetReminderDays.Text = "3"
        '
        'chkRequirePasswordDifferent
        '
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 10.0!
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.chkRequirePasswordDifferent.Appearance = Appearance29
        Me.chkRequirePasswordDifferent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkRequirePasswordDifferent.BackColorInternal = System.Drawing.Color.White
        Me.chkRequirePasswordDifferent.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRequirePasswordDifferent.Location = New System.Drawing.Point(40, 194)
        Me.chkRequirePasswordDifferent.Name = "chkRequirePasswordDifferent"
        Me.chkRequirePasswordDifferent.Size = New System.Drawing.Size(264, 20)
        Me.chkRequirePasswordDifferent.TabIndex = 261
        Me.chkRequirePasswordDifferent.Text = "Different From Last        Password(s)"
        '
        'nmDifferentPasswordAmount
        '
        Appearance28.TextHAlignAsString = "Center"
        Me.nmDifferentPasswordAmount.Appearance = Appearance28
        Me.nmDifferentPasswordAmount.Location = New System.Drawing.Point(163, 190)
        Me.nmDifferentPasswordAmount.Name = "nmDifferentPasswordAmount"
        Me.nmDifferentPasswordAmount.Size = New System.Drawing.Size(28, 24)
        Me.nmDifferentPasswordAmount.TabIndex = 267
        Me.nmDifferentPasswordAmount.Text = "3"
        '
        'chkLockoutAfterFailedAttempts
        '
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 10.0!
        Appearance31.ForeColor = System.Drawing.Color.DimGray
        Me.chkLockoutAfterFailedAttempts.Appearance = Appearance31
        Me.chkLockoutAfterFailedAttempts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkLockoutAfterFailedAttempts.BackColorInternal = System.Drawing.Color.White
        Me.chkLockoutAfterFailedAttempts.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLockoutAfterFailedAttempts.Location = New System.Drawing.Point(40, 223)
        Me.chkLockoutAfterFailedAttempts.Name = "chkLockoutAfterFailedAttempts"
        Me.chkLockoutAfterFailedAttempts.Size = New System.Drawing.Size(264, 20)
        Me.chkLockoutAfterFailedAttempts.TabIndex = 261
        Me.chkLockoutAfterFailedAttempts.Text = "Lockout After        Failed Attempt(s)"
        '
        'nmFailedAttemptAmount
        '
        Appearance33.TextHAlignAsString = "Center"
        Me.nmFailedAttemptAmount.Appearance = Appearance33
        Me.nmFailedAttemptAmount.Location = New System.Drawing.Point(128, 220)
        Me.nmFailedAttemptAmount.Name = "nmFailedAttemptAmount"
        Me.nmFailedAttemptAmount.Size = New System.Drawing.Size(28, 24)
        Me.nmFailedAttemptAmount.TabIndex = 267
        Me.nmFailedAttemptAmount.Text = "3"
        '
        'frmGlobalSecurity
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(459, 368)
        Me.Controls.Add(Me.nmPasswordResetReminderDays)
        Me.Controls.Add(Me.nmFailedAttemptAmount)
        Me.Controls.Add(Me.nmDifferentPasswordAmount)
        Me.Controls.Add(Me.nmPasswordResetDays)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.chkPasswordLetters)
        Me.Controls.Add(Me.nmPasswordMinDigits)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.chkPasswordNumbers)
        Me.Controls.Add(Me.chkLockoutAfterFailedAttempts)
        Me.Controls.Add(Me.chkRequirePasswordDifferent)
        Me.Controls.Add(Me.chkRequirePasswordReset)
        Me.Controls.Add(Me.chkPasswordSymbols)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmGlobalSecurity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Global Security"
        CType(Me.chkPasswordSymbols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPasswordNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPasswordMinDigits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPasswordLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPasswordResetDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequirePasswordReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPasswordResetReminderDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequirePasswordDifferent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDifferentPasswordAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLockoutAfterFailedAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFailedAttemptAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nmPasswordResetDays As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkRequirePasswordReset As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPasswordResetReminderDays As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkRequirePasswordDifferent As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmDifferentPasswordAmount As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkLockoutAfterFailedAttempts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmFailedAttemptAmount As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
