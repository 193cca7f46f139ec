<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayrollBarcodeOptions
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
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAssignmentPayType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPeriodLength As ucIntegerEdit
    Friend WithEvents nmPaddingLength As ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAssignmentPayType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPeriodLength = New appLockdown.ucIntegerEdit()
        Me.nmPaddingLength = New appLockdown.ucIntegerEdit()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbAssignmentPayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPeriodLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPaddingLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(328, 225)
        Me.UltraLabel1.TabIndex = 463
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(200, 168)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 466
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(24, 172)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 465
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance4
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(152, 16)
        Me.UltraLabel9.TabIndex = 499
        Me.UltraLabel9.Text = "Assignment Pay Type:"
        '
        'cmbAssignmentPayType
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAssignmentPayType.Appearance = Appearance5
        Me.cmbAssignmentPayType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbAssignmentPayType.ButtonAppearance = Appearance6
        Me.cmbAssignmentPayType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbAssignmentPayType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmbAssignmentPayType.Location = New System.Drawing.Point(48, 40)
        Me.cmbAssignmentPayType.Name = "cmbAssignmentPayType"
        Me.cmbAssignmentPayType.Size = New System.Drawing.Size(248, 19)
        Me.cmbAssignmentPayType.TabIndex = 498
        Me.cmbAssignmentPayType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 80)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(152, 16)
        Me.UltraLabel2.TabIndex = 501
        Me.UltraLabel2.Text = "Default Length:"
        '
        'nmPeriodLength
        '
        Me.nmPeriodLength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlignAsString = "Right"
        Me.nmPeriodLength.Appearance = Appearance8
        Me.nmPeriodLength.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPeriodLength.CurrencyDisplay = False
        Me.nmPeriodLength.DisplayZero = False
        Me.nmPeriodLength.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPeriodLength.ForeColor = System.Drawing.Color.Black
        Me.nmPeriodLength.Location = New System.Drawing.Point(184, 80)
        Me.nmPeriodLength.MaxValue = 31.0R
        Me.nmPeriodLength.MinValue = 1.0R
        Me.nmPeriodLength.Name = "nmPeriodLength"
        Me.nmPeriodLength.Size = New System.Drawing.Size(112, 22)
        Me.nmPeriodLength.TabIndex = 502
        Me.nmPeriodLength.Text = "1"
        Me.nmPeriodLength.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPeriodLength.Value = 1
        '
        'nmPaddingLength
        '
        Me.nmPaddingLength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.TextHAlignAsString = "Right"
        Me.nmPaddingLength.Appearance = Appearance9
        Me.nmPaddingLength.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPaddingLength.CurrencyDisplay = False
        Me.nmPaddingLength.DisplayZero = False
        Me.nmPaddingLength.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPaddingLength.ForeColor = System.Drawing.Color.Black
        Me.nmPaddingLength.Location = New System.Drawing.Point(184, 112)
        Me.nmPaddingLength.MaxValue = 10.0R
        Me.nmPaddingLength.MinValue = 1.0R
        Me.nmPaddingLength.Name = "nmPaddingLength"
        Me.nmPaddingLength.Size = New System.Drawing.Size(112, 22)
        Me.nmPaddingLength.TabIndex = 504
        Me.nmPaddingLength.Text = "1"
        Me.nmPaddingLength.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPaddingLength.Value = 1
        '
        'UltraLabel3
        '
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance10
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 112)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(152, 16)
        Me.UltraLabel3.TabIndex = 503
        Me.UltraLabel3.Text = "Padding Length:"
        '
        'frmPayrollBarcodeOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(328, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.nmPaddingLength)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.nmPeriodLength)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.cmbAssignmentPayType)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayrollBarcodeOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payroll Barcode Options"
        Me.TopMost = True
        CType(Me.cmbAssignmentPayType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPeriodLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPaddingLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
