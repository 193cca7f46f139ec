<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultipleBondCancel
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
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbCancelReason As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblCancelReason As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCaseNum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWarrantNum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCitationNum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblArrestNum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCauseNum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSameReason As Infragistics.Win.UltraWinEditors.UltraCheckEditor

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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMultipleBondCancel))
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
        Me.lblCancelReason = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSelect = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmbCancelReason = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCaseNum = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWarrantNum = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCitationNum = New Infragistics.Win.Misc.UltraLabel()
        Me.lblArrestNum = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCauseNum = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSameReason = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.cmbCancelReason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(248, 312)
        Me.UltraLabel2.TabIndex = 266
        '
        'lblCancelReason
        '
        Me.lblCancelReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Center
        Me.lblCancelReason.Appearance = Appearance2
        Me.lblCancelReason.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelReason.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelReason.Location = New System.Drawing.Point(20, 16)
        Me.lblCancelReason.Name = "lblCancelReason"
        Me.lblCancelReason.Size = New System.Drawing.Size(188, 24)
        Me.lblCancelReason.TabIndex = 267
        Me.lblCancelReason.Text = "Cancel Reason"
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSelect.Appearance = Appearance3
        Me.cmdSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSelect.Location = New System.Drawing.Point(16, 263)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(96, 40)
        Me.cmdSelect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSelect.TabIndex = 269
        Me.cmdSelect.Text = "Select"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCancel.Appearance = Appearance4
        Me.cmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCancel.Location = New System.Drawing.Point(136, 263)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(96, 40)
        Me.cmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdCancel.TabIndex = 270
        Me.cmdCancel.Text = "Cancel"
        '
        'cmbCancelReason
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCancelReason.Appearance = Appearance5
        Me.cmbCancelReason.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCancelReason.ButtonAppearance = Appearance6
        Me.cmbCancelReason.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbCancelReason.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCancelReason.Location = New System.Drawing.Point(24, 44)
        Me.cmbCancelReason.Name = "cmbCancelReason"
        Me.cmbCancelReason.Size = New System.Drawing.Size(192, 22)
        Me.cmbCancelReason.TabIndex = 272
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Center
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(20, 72)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(188, 24)
        Me.UltraLabel1.TabIndex = 277
        Me.UltraLabel1.Text = "Bond Information:"
        '
        'lblCaseNum
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblCaseNum.Appearance = Appearance8
        Me.lblCaseNum.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaseNum.Location = New System.Drawing.Point(20, 100)
        Me.lblCaseNum.Name = "lblCaseNum"
        Me.lblCaseNum.Size = New System.Drawing.Size(224, 24)
        Me.lblCaseNum.TabIndex = 281
        Me.lblCaseNum.Text = "Court Case #: "
        '
        'lblWarrantNum
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.lblWarrantNum.Appearance = Appearance9
        Me.lblWarrantNum.BackColor = System.Drawing.Color.Transparent
        Me.lblWarrantNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarrantNum.Location = New System.Drawing.Point(20, 120)
        Me.lblWarrantNum.Name = "lblWarrantNum"
        Me.lblWarrantNum.Size = New System.Drawing.Size(224, 24)
        Me.lblWarrantNum.TabIndex = 282
        Me.lblWarrantNum.Text = "Warrant #: "
        '
        'lblCitationNum
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.lblCitationNum.Appearance = Appearance10
        Me.lblCitationNum.BackColor = System.Drawing.Color.Transparent
        Me.lblCitationNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCitationNum.Location = New System.Drawing.Point(20, 140)
        Me.lblCitationNum.Name = "lblCitationNum"
        Me.lblCitationNum.Size = New System.Drawing.Size(224, 24)
        Me.lblCitationNum.TabIndex = 283
        Me.lblCitationNum.Text = "Citation #: "
        '
        'lblArrestNum
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblArrestNum.Appearance = Appearance11
        Me.lblArrestNum.BackColor = System.Drawing.Color.Transparent
        Me.lblArrestNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrestNum.Location = New System.Drawing.Point(20, 160)
        Me.lblArrestNum.Name = "lblArrestNum"
        Me.lblArrestNum.Size = New System.Drawing.Size(224, 24)
        Me.lblArrestNum.TabIndex = 284
        Me.lblArrestNum.Text = "CR/Agency Arrest #: "
        '
        'lblCauseNum
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.lblCauseNum.Appearance = Appearance12
        Me.lblCauseNum.BackColor = System.Drawing.Color.Transparent
        Me.lblCauseNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCauseNum.Location = New System.Drawing.Point(20, 180)
        Me.lblCauseNum.Name = "lblCauseNum"
        Me.lblCauseNum.Size = New System.Drawing.Size(224, 24)
        Me.lblCauseNum.TabIndex = 285
        Me.lblCauseNum.Text = "Cause #: "
        '
        'chkSameReason
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.chkSameReason.Appearance = Appearance13
        Me.chkSameReason.BackColor = System.Drawing.Color.Transparent
        Me.chkSameReason.Location = New System.Drawing.Point(16, 212)
        Me.chkSameReason.Name = "chkSameReason"
        Me.chkSameReason.Size = New System.Drawing.Size(232, 20)
        Me.chkSameReason.TabIndex = 286
        Me.chkSameReason.Text = "Use this reason for the next"
        '
        'frmMultipleBondCancel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(248, 312)
        Me.Controls.Add(Me.chkSameReason)
        Me.Controls.Add(Me.lblCauseNum)
        Me.Controls.Add(Me.lblArrestNum)
        Me.Controls.Add(Me.lblCitationNum)
        Me.Controls.Add(Me.lblWarrantNum)
        Me.Controls.Add(Me.lblCaseNum)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbCancelReason)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.lblCancelReason)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMultipleBondCancel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Cancel Reason"
        CType(Me.cmbCancelReason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
