<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEmployerEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployerEdit))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPerDiemLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPerDiemRate = New ucIntegerEdit()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UcContactList1 = New ucContactList()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMaxFee = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMaxFee = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblMaxFeePercent = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFeeLimit = New Infragistics.Win.Misc.UltraLabel()
        Me.nmFeeLimit = New ucIntegerEdit()
        Me.cmbIntervalWorkedType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblIntervalWorkedType = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmPerDiemRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFeeLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIntervalWorkedType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(250, 0, 0)
        Appearance1.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance1
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(648, 8)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(104, 32)
        Me.lblInactive.TabIndex = 354
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(0, 192, 0)
        Appearance2.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance2
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(648, 8)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(80, 32)
        Me.lblActive.TabIndex = 357
        Me.lblActive.Text = "Active"
        Me.lblActive.Visible = False
        '
        'lblPerDiemLabel
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.lblPerDiemLabel.Appearance = Appearance3
        Me.lblPerDiemLabel.BackColorInternal = System.Drawing.Color.White
        Me.lblPerDiemLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerDiemLabel.Location = New System.Drawing.Point(16, 88)
        Me.lblPerDiemLabel.Name = "lblPerDiemLabel"
        Me.lblPerDiemLabel.Size = New System.Drawing.Size(104, 21)
        Me.lblPerDiemLabel.TabIndex = 349
        Me.lblPerDiemLabel.Text = "Per Diem Rate:"
        Me.lblPerDiemLabel.Visible = False
        '
        'nmPerDiemRate
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.TextHAlignAsString = "Right"
        Me.nmPerDiemRate.Appearance = Appearance4
        Me.nmPerDiemRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPerDiemRate.CurrencyDisplay = True
        Me.nmPerDiemRate.DisplayZero = False
        Me.nmPerDiemRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPerDiemRate.ForeColor = System.Drawing.Color.Black
        Me.nmPerDiemRate.Location = New System.Drawing.Point(136, 88)
        Me.nmPerDiemRate.MaxValue = 1000000.0R
        Me.nmPerDiemRate.MinValue = 0R
        Me.nmPerDiemRate.Name = "nmPerDiemRate"
        Me.nmPerDiemRate.Size = New System.Drawing.Size(80, 22)
        Me.nmPerDiemRate.TabIndex = 317
        Me.nmPerDiemRate.Text = "$0.00"
        Me.nmPerDiemRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPerDiemRate.Value = CType(0, Long)
        Me.nmPerDiemRate.Visible = False
        '
        'UltraLabel3
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Appearance5.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(264, 200)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(232, 21)
        Me.UltraLabel3.TabIndex = 338
        Me.UltraLabel3.Text = "Contact Information:"
        '
        'UcContactList1
        '
        Me.UcContactList1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcContactList1.BackColor = System.Drawing.SystemColors.Control
        Me.UcContactList1.IsDuringDisbursement = False
        Me.UcContactList1.IsNewEntity = False
        Me.UcContactList1.Location = New System.Drawing.Point(8, 224)
        Me.UcContactList1.Mode = ucContactList.ContactMode.Standard
        Me.UcContactList1.Name = "UcContactList1"
        Me.UcContactList1.Size = New System.Drawing.Size(754, 128)
        Me.UcContactList1.TabIndex = 321
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.delete24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance6
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(376, 376)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 323
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.Image = My.Resources.check24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance7
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(232, 376)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 322
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Appearance8.TextHAlignAsString = "Center"
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(540, 40)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(96, 21)
        Me.UltraLabel1.TabIndex = 335
        Me.UltraLabel1.Text = "Notes:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtComment.Appearance = Appearance9
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(424, 64)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(328, 120)
        Me.txtComment.TabIndex = 320
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance10.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(402, 24)
        Me.UltraLabel5.TabIndex = 334
        Me.UltraLabel5.Text = "Employer"
        '
        'lblID
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance11
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(16, 65)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(112, 21)
        Me.lblID.TabIndex = 333
        Me.lblID.Text = "Employer Name:"
        '
        'txtName
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtName.Appearance = Appearance12
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(136, 64)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Nullable = False
        Me.txtName.Size = New System.Drawing.Size(272, 22)
        Me.txtName.TabIndex = 316
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picInactive.Appearance = Appearance13
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = resources.GetObject("picInactive.Image")
        Me.picInactive.Location = New System.Drawing.Point(624, 8)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 324
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picActive.Appearance = Appearance14
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = resources.GetObject("picActive.Image")
        Me.picActive.Location = New System.Drawing.Point(624, 8)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 356
        '
        'UltraLabel2
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel2.Appearance = Appearance15
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(768, 422)
        Me.UltraLabel2.TabIndex = 337
        '
        'lblMaxFee
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.lblMaxFee.Appearance = Appearance16
        Me.lblMaxFee.BackColorInternal = System.Drawing.Color.White
        Me.lblMaxFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxFee.Location = New System.Drawing.Point(16, 112)
        Me.lblMaxFee.Name = "lblMaxFee"
        Me.lblMaxFee.Size = New System.Drawing.Size(112, 21)
        Me.lblMaxFee.TabIndex = 359
        Me.lblMaxFee.Text = "Max Fee:"
        '
        'txtMaxFee
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance17.TextHAlignAsString = "Right"
        Me.txtMaxFee.Appearance = Appearance17
        Me.txtMaxFee.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMaxFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxFee.Location = New System.Drawing.Point(136, 112)
        Me.txtMaxFee.MaxLength = 50
        Me.txtMaxFee.Name = "txtMaxFee"
        Me.txtMaxFee.Nullable = False
        Me.txtMaxFee.Size = New System.Drawing.Size(56, 22)
        Me.txtMaxFee.TabIndex = 318
        Me.txtMaxFee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMaxFeePercent
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.lblMaxFeePercent.Appearance = Appearance18
        Me.lblMaxFeePercent.BackColorInternal = System.Drawing.Color.White
        Me.lblMaxFeePercent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxFeePercent.Location = New System.Drawing.Point(192, 114)
        Me.lblMaxFeePercent.Name = "lblMaxFeePercent"
        Me.lblMaxFeePercent.Size = New System.Drawing.Size(24, 21)
        Me.lblMaxFeePercent.TabIndex = 361
        Me.lblMaxFeePercent.Text = "%"
        '
        'lblFeeLimit
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.lblFeeLimit.Appearance = Appearance19
        Me.lblFeeLimit.BackColorInternal = System.Drawing.Color.White
        Me.lblFeeLimit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeeLimit.Location = New System.Drawing.Point(16, 136)
        Me.lblFeeLimit.Name = "lblFeeLimit"
        Me.lblFeeLimit.Size = New System.Drawing.Size(112, 21)
        Me.lblFeeLimit.TabIndex = 362
        Me.lblFeeLimit.Text = "Fee Limit:"
        Me.lblFeeLimit.Visible = False
        '
        'nmFeeLimit
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance20.ForeColor = System.Drawing.Color.Black
        Appearance20.TextHAlignAsString = "Right"
        Me.nmFeeLimit.Appearance = Appearance20
        Me.nmFeeLimit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFeeLimit.CurrencyDisplay = True
        Me.nmFeeLimit.DisplayZero = False
        Me.nmFeeLimit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmFeeLimit.ForeColor = System.Drawing.Color.Black
        Me.nmFeeLimit.Location = New System.Drawing.Point(136, 136)
        Me.nmFeeLimit.MaxValue = 1000000.0R
        Me.nmFeeLimit.MinValue = 0R
        Me.nmFeeLimit.Name = "nmFeeLimit"
        Me.nmFeeLimit.Size = New System.Drawing.Size(80, 22)
        Me.nmFeeLimit.TabIndex = 319
        Me.nmFeeLimit.Text = "$0.00"
        Me.nmFeeLimit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFeeLimit.Value = CType(0, Long)
        Me.nmFeeLimit.Visible = False
        '
        'cmbIntervalWorkedType
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbIntervalWorkedType.Appearance = Appearance21
        Me.cmbIntervalWorkedType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbIntervalWorkedType.ButtonAppearance = Appearance22
        Me.cmbIntervalWorkedType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbIntervalWorkedType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIntervalWorkedType.Location = New System.Drawing.Point(136, 160)
        Me.cmbIntervalWorkedType.Name = "cmbIntervalWorkedType"
        Me.cmbIntervalWorkedType.Size = New System.Drawing.Size(264, 22)
        Me.cmbIntervalWorkedType.TabIndex = 363
        Me.cmbIntervalWorkedType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblIntervalWorkedType
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.lblIntervalWorkedType.Appearance = Appearance23
        Me.lblIntervalWorkedType.BackColorInternal = System.Drawing.Color.White
        Me.lblIntervalWorkedType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntervalWorkedType.Location = New System.Drawing.Point(16, 160)
        Me.lblIntervalWorkedType.Name = "lblIntervalWorkedType"
        Me.lblIntervalWorkedType.Size = New System.Drawing.Size(112, 21)
        Me.lblIntervalWorkedType.TabIndex = 364
        Me.lblIntervalWorkedType.Text = "Interval Worked:"
        '
        'frmEmployerEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(768, 422)
        Me.Controls.Add(Me.lblIntervalWorkedType)
        Me.Controls.Add(Me.cmbIntervalWorkedType)
        Me.Controls.Add(Me.nmFeeLimit)
        Me.Controls.Add(Me.lblFeeLimit)
        Me.Controls.Add(Me.lblMaxFeePercent)
        Me.Controls.Add(Me.txtMaxFee)
        Me.Controls.Add(Me.lblMaxFee)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.lblPerDiemLabel)
        Me.Controls.Add(Me.nmPerDiemRate)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UcContactList1)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmEmployerEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Employer Edit"
        CType(Me.nmPerDiemRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFeeLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIntervalWorkedType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInactive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPerDiemLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPerDiemRate As ucIntegerEdit
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcContactList1 As ucContactList
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents picInactive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picActive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFeeLimit As ucIntegerEdit
    Friend WithEvents txtMaxFee As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbIntervalWorkedType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblIntervalWorkedType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMaxFee As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFeeLimit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMaxFeePercent As Infragistics.Win.Misc.UltraLabel
End Class
