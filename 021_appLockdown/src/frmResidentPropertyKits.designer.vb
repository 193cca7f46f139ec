<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResidentPropertyKits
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmbPropertyKits = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbLoc3 = New System.Windows.Forms.ComboBox()
        Me.cmbLoc2 = New System.Windows.Forms.ComboBox()
        Me.cmbLoc1 = New System.Windows.Forms.ComboBox()
        Me.txtBatchNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEditPropertyLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLocation3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtLocation2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtLocation1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.cmbPropertyKits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBatchNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbPropertyKits
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbPropertyKits.Appearance = Appearance1
        Me.cmbPropertyKits.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPropertyKits.ButtonAppearance = Appearance2
        Me.cmbPropertyKits.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPropertyKits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPropertyKits.Location = New System.Drawing.Point(128, 24)
        Me.cmbPropertyKits.Name = "cmbPropertyKits"
        Me.cmbPropertyKits.Size = New System.Drawing.Size(328, 22)
        Me.cmbPropertyKits.TabIndex = 161
        Me.cmbPropertyKits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(364, 208)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 164
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.check24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(100, 208)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 163
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtComment.Appearance = Appearance5
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(128, 120)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(328, 72)
        Me.txtComment.TabIndex = 165
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbLoc3
        '
        Me.cmbLoc3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmbLoc3.Location = New System.Drawing.Point(363, 64)
        Me.cmbLoc3.Name = "cmbLoc3"
        Me.cmbLoc3.Size = New System.Drawing.Size(96, 24)
        Me.cmbLoc3.TabIndex = 367
        Me.cmbLoc3.Visible = False
        '
        'cmbLoc2
        '
        Me.cmbLoc2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmbLoc2.Location = New System.Drawing.Point(251, 64)
        Me.cmbLoc2.Name = "cmbLoc2"
        Me.cmbLoc2.Size = New System.Drawing.Size(96, 24)
        Me.cmbLoc2.TabIndex = 366
        Me.cmbLoc2.Visible = False
        '
        'cmbLoc1
        '
        Me.cmbLoc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmbLoc1.Location = New System.Drawing.Point(128, 64)
        Me.cmbLoc1.Name = "cmbLoc1"
        Me.cmbLoc1.Size = New System.Drawing.Size(96, 24)
        Me.cmbLoc1.TabIndex = 365
        Me.cmbLoc1.Visible = False
        '
        'txtBatchNo
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance6.TextVAlignAsString = "Middle"
        Me.txtBatchNo.Appearance = Appearance6
        Me.txtBatchNo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBatchNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatchNo.Location = New System.Drawing.Point(128, 96)
        Me.txtBatchNo.MaxLength = 35
        Me.txtBatchNo.Name = "txtBatchNo"
        Me.txtBatchNo.Size = New System.Drawing.Size(328, 22)
        Me.txtBatchNo.TabIndex = 376
        Me.txtBatchNo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Appearance7.TextVAlignAsString = "Top"
        Me.UltraLabel9.Appearance = Appearance7
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel9.Location = New System.Drawing.Point(40, 96)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(64, 16)
        Me.UltraLabel9.TabIndex = 377
        Me.UltraLabel9.Text = "Batch #:"
        '
        'lblBackGround
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.lblBackGround.Appearance = Appearance8
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(558, 265)
        Me.lblBackGround.TabIndex = 384
        '
        'UltraLabel1
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(43, 64)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel1.TabIndex = 385
        Me.UltraLabel1.Text = "Location:"
        '
        'lblEditPropertyLocation
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblEditPropertyLocation.Appearance = Appearance10
        Me.lblEditPropertyLocation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblEditPropertyLocation.HotTrackAppearance = Appearance11
        Me.lblEditPropertyLocation.Location = New System.Drawing.Point(459, 72)
        Me.lblEditPropertyLocation.Name = "lblEditPropertyLocation"
        Me.lblEditPropertyLocation.Size = New System.Drawing.Size(56, 16)
        Me.lblEditPropertyLocation.TabIndex = 386
        Me.lblEditPropertyLocation.Text = "Edit"
        Me.lblEditPropertyLocation.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel2
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 120)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(77, 24)
        Me.UltraLabel2.TabIndex = 387
        Me.UltraLabel2.Text = "Comment:"
        '
        'UltraLabel3
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance13
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(43, 24)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(85, 24)
        Me.UltraLabel3.TabIndex = 388
        Me.UltraLabel3.Text = "Select a Kit:"
        '
        'txtLocation3
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance14.TextVAlignAsString = "Middle"
        Me.txtLocation3.Appearance = Appearance14
        Me.txtLocation3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLocation3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation3.Location = New System.Drawing.Point(360, 64)
        Me.txtLocation3.MaxLength = 100
        Me.txtLocation3.Name = "txtLocation3"
        Me.txtLocation3.Size = New System.Drawing.Size(96, 22)
        Me.txtLocation3.TabIndex = 391
        Me.txtLocation3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtLocation2
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance15.TextVAlignAsString = "Middle"
        Me.txtLocation2.Appearance = Appearance15
        Me.txtLocation2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLocation2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation2.Location = New System.Drawing.Point(248, 64)
        Me.txtLocation2.MaxLength = 100
        Me.txtLocation2.Name = "txtLocation2"
        Me.txtLocation2.Size = New System.Drawing.Size(96, 22)
        Me.txtLocation2.TabIndex = 390
        Me.txtLocation2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtLocation1
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance16.TextVAlignAsString = "Middle"
        Me.txtLocation1.Appearance = Appearance16
        Me.txtLocation1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLocation1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation1.Location = New System.Drawing.Point(136, 64)
        Me.txtLocation1.MaxLength = 100
        Me.txtLocation1.Name = "txtLocation1"
        Me.txtLocation1.Size = New System.Drawing.Size(88, 22)
        Me.txtLocation1.TabIndex = 389
        Me.txtLocation1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmResidentPropertyKits
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(558, 265)
        Me.Controls.Add(Me.cmbPropertyKits)
        Me.Controls.Add(Me.cmbLoc3)
        Me.Controls.Add(Me.cmbLoc2)
        Me.Controls.Add(Me.cmbLoc1)
        Me.Controls.Add(Me.txtLocation3)
        Me.Controls.Add(Me.txtLocation2)
        Me.Controls.Add(Me.txtLocation1)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.lblEditPropertyLocation)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtBatchNo)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackGround)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResidentPropertyKits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resident Property Kits"
        CType(Me.cmbPropertyKits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBatchNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbPropertyKits As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbLoc3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLoc2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBatchNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEditPropertyLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLocation3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtLocation2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtLocation1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
