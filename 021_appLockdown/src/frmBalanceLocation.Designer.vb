<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalanceLocation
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
    Friend WithEvents cmdOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbLocation4 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbLocation1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lbl1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl4 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanceLocation))
        Me.cmdOk = New Infragistics.Win.Misc.UltraButton()
        Me.lbl = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbLocation4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbLocation3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbLocation2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbLocation1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lbl1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl4 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbLocation4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = My.Resources.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdOk.Appearance = Appearance1
        Me.cmdOk.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.cmdOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOk.Location = New System.Drawing.Point(184, 152)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(112, 45)
        Me.cmdOk.TabIndex = 342
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Appearance2.TextHAlignAsString = "Center"
        Me.lbl.Appearance = Appearance2
        Me.lbl.BackColorInternal = System.Drawing.Color.Transparent
        Me.lbl.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.Location = New System.Drawing.Point(48, 16)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(264, 24)
        Me.lbl.TabIndex = 345
        Me.lbl.Text = "Select  Location to Filter By"
        '
        'UltraLabel1
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(462, 216)
        Me.UltraLabel1.TabIndex = 347
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbLocation4
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbLocation4.Appearance = Appearance10
        Me.cmbLocation4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbLocation4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbLocation4.Location = New System.Drawing.Point(352, 88)
        Me.cmbLocation4.Name = "cmbLocation4"
        Me.cmbLocation4.Size = New System.Drawing.Size(104, 27)
        Me.cmbLocation4.TabIndex = 351
        Me.cmbLocation4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbLocation3
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbLocation3.Appearance = Appearance3
        Me.cmbLocation3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbLocation3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbLocation3.Location = New System.Drawing.Point(240, 88)
        Me.cmbLocation3.Name = "cmbLocation3"
        Me.cmbLocation3.Size = New System.Drawing.Size(104, 27)
        Me.cmbLocation3.TabIndex = 350
        Me.cmbLocation3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbLocation2
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbLocation2.Appearance = Appearance4
        Me.cmbLocation2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbLocation2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbLocation2.Location = New System.Drawing.Point(128, 88)
        Me.cmbLocation2.Name = "cmbLocation2"
        Me.cmbLocation2.Size = New System.Drawing.Size(104, 27)
        Me.cmbLocation2.TabIndex = 349
        Me.cmbLocation2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbLocation1
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbLocation1.Appearance = Appearance5
        Me.cmbLocation1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbLocation1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbLocation1.Location = New System.Drawing.Point(16, 88)
        Me.cmbLocation1.Name = "cmbLocation1"
        Me.cmbLocation1.Size = New System.Drawing.Size(104, 27)
        Me.cmbLocation1.TabIndex = 348
        Me.cmbLocation1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl1
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Appearance6.TextHAlignAsString = "Center"
        Me.lbl1.Appearance = Appearance6
        Me.lbl1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lbl1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(40, 56)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(40, 24)
        Me.lbl1.TabIndex = 352
        Me.lbl1.Text = "1"
        '
        'lbl2
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Appearance7.TextHAlignAsString = "Center"
        Me.lbl2.Appearance = Appearance7
        Me.lbl2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lbl2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(160, 56)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(40, 24)
        Me.lbl2.TabIndex = 353
        Me.lbl2.Text = "2"
        '
        'lbl3
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Appearance8.TextHAlignAsString = "Center"
        Me.lbl3.Appearance = Appearance8
        Me.lbl3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lbl3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(264, 56)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(40, 24)
        Me.lbl3.TabIndex = 354
        Me.lbl3.Text = "3"
        '
        'lbl4
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Appearance11.TextHAlignAsString = "Center"
        Me.lbl4.Appearance = Appearance11
        Me.lbl4.BackColorInternal = System.Drawing.Color.Transparent
        Me.lbl4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(376, 56)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(40, 24)
        Me.lbl4.TabIndex = 355
        Me.lbl4.Text = "4"
        '
        'frmBalanceLocation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 20)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(462, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.cmbLocation4)
        Me.Controls.Add(Me.cmbLocation3)
        Me.Controls.Add(Me.cmbLocation2)
        Me.Controls.Add(Me.cmbLocation1)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBalanceLocation"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select a location"
        Me.TopMost = True
        CType(Me.cmbLocation4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
