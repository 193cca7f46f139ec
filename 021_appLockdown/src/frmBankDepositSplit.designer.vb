<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankDepositSplit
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
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount1 As ucIntegerEdit
    Friend WithEvents dtDate1 As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents dtDate2 As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents nmAmount2 As ucIntegerEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount1 = New appLockdown.ucIntegerEdit()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDate1 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDate2 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.nmAmount2 = New appLockdown.ucIntegerEdit()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmAmount1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = My.Resources.Resources.delete24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(288, 272)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.check24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(88, 272)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance19.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance19
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(328, 24)
        Me.UltraLabel5.TabIndex = 259
        Me.UltraLabel5.Text = "Bank Deposit Split"
        '
        'UltraLabel2
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched3D
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(472, 326)
        Me.UltraLabel2.TabIndex = 263
        '
        'nmAmount1
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Right"
        Me.nmAmount1.Appearance = Appearance3
        Me.nmAmount1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount1.CurrencyDisplay = True
        Me.nmAmount1.DisplayZero = False
        Me.nmAmount1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount1.ForeColor = System.Drawing.Color.Black
        Me.nmAmount1.Location = New System.Drawing.Point(136, 55)
        Me.nmAmount1.MaxValue = 9999999.0R
        Me.nmAmount1.MinValue = -9999999.0R
        Me.nmAmount1.Name = "nmAmount1"
        Me.nmAmount1.Size = New System.Drawing.Size(80, 22)
        Me.nmAmount1.TabIndex = 0
        Me.nmAmount1.Text = "$0.00"
        Me.nmAmount1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount1.Value = 0L
        '
        'UltraLabel4
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance5
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(32, 56)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel4.TabIndex = 269
        Me.UltraLabel4.Text = "1st Amount:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance7
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(136, 176)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(304, 80)
        Me.txtComment.TabIndex = 4
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance12
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(32, 200)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 21)
        Me.UltraLabel8.TabIndex = 279
        Me.UltraLabel8.Text = "Notes:"
        '
        'dtDate1
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 9.75!
        Me.dtDate1.Appearance = Appearance13
        Me.dtDate1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtDate1.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.dtDate1.Location = New System.Drawing.Point(352, 55)
        Me.dtDate1.Name = "dtDate1"
        Me.dtDate1.NonAutoSizeHeight = 22
        Me.dtDate1.Size = New System.Drawing.Size(88, 22)
        Me.dtDate1.TabIndex = 1
        Me.dtDate1.Text = "//"
        Me.dtDate1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance14
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(264, 56)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel1.TabIndex = 281
        Me.UltraLabel1.Text = "Date:"
        '
        'UltraLabel3
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance9
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(264, 96)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel3.TabIndex = 285
        Me.UltraLabel3.Text = "Date:"
        '
        'dtDate2
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 9.75!
        Me.dtDate2.Appearance = Appearance10
        Me.dtDate2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtDate2.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.dtDate2.Location = New System.Drawing.Point(352, 96)
        Me.dtDate2.Name = "dtDate2"
        Me.dtDate2.NonAutoSizeHeight = 22
        Me.dtDate2.Size = New System.Drawing.Size(88, 22)
        Me.dtDate2.TabIndex = 3
        Me.dtDate2.Text = "//"
        Me.dtDate2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmAmount2
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.TextHAlignAsString = "Right"
        Me.nmAmount2.Appearance = Appearance6
        Me.nmAmount2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount2.CurrencyDisplay = True
        Me.nmAmount2.DisplayZero = False
        Me.nmAmount2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount2.ForeColor = System.Drawing.Color.Black
        Me.nmAmount2.Location = New System.Drawing.Point(136, 96)
        Me.nmAmount2.MaxValue = 9999999.0R
        Me.nmAmount2.MinValue = -9999999.0R
        Me.nmAmount2.Name = "nmAmount2"
        Me.nmAmount2.Size = New System.Drawing.Size(80, 22)
        Me.nmAmount2.TabIndex = 2
        Me.nmAmount2.Text = "$0.00"
        Me.nmAmount2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount2.Value = 0L
        '
        'UltraLabel6
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance8
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(32, 96)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel6.TabIndex = 283
        Me.UltraLabel6.Text = "2nd Amount:"
        '
        'frmBankDepositSplit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(472, 326)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.dtDate2)
        Me.Controls.Add(Me.nmAmount2)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.dtDate1)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.nmAmount1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmBankDepositSplit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Deposit Split"
        CType(Me.nmAmount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
