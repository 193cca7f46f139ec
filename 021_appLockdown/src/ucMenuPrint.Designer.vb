<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMenuPrint
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucMenuPrint))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkPageHeader = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCategoryHeaders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbListType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblAdvancedTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEndNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtBoldEndNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblPrintSize = New Infragistics.Win.Misc.UltraLabel()
        Me.nmColumns = New appLockdown.ucIntegerEdit()
        Me.lblPrintColumns = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrientation = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbOrientation = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblPaperSize = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPaperSize = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdAdvanced = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmCopies = New appLockdown.ucIntegerEdit()
        Me.cmdPersonalPrint = New Infragistics.Win.Misc.UltraButton()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.cmbSortOrder = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblSortOrder = New Infragistics.Win.Misc.UltraLabel()
        Me.chkRestrictionOnMenu = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbRestrictions = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkShortDescriptions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSpanish = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkPageHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCategoryHeaders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbListType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoldEndNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOrientation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPaperSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.cmbSortOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestrictionOnMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShortDescriptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSpanish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPageHeader
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPageHeader.Appearance = Appearance1
        Me.chkPageHeader.BackColor = System.Drawing.Color.White
        Me.chkPageHeader.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPageHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPageHeader.Location = New System.Drawing.Point(56, 424)
        Me.chkPageHeader.Name = "chkPageHeader"
        Me.chkPageHeader.Size = New System.Drawing.Size(248, 16)
        Me.chkPageHeader.TabIndex = 10
        Me.chkPageHeader.Text = "Show Page Header:"
        Me.chkPageHeader.Visible = False
        '
        'chkCategoryHeaders
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCategoryHeaders.Appearance = Appearance2
        Me.chkCategoryHeaders.BackColor = System.Drawing.Color.White
        Me.chkCategoryHeaders.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCategoryHeaders.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCategoryHeaders.Location = New System.Drawing.Point(56, 408)
        Me.chkCategoryHeaders.Name = "chkCategoryHeaders"
        Me.chkCategoryHeaders.Size = New System.Drawing.Size(248, 16)
        Me.chkCategoryHeaders.TabIndex = 9
        Me.chkCategoryHeaders.Text = "Show Category Headers:"
        Me.chkCategoryHeaders.Visible = False
        '
        'cmbListType
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbListType.Appearance = Appearance3
        Me.cmbListType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbListType.ButtonAppearance = Appearance4
        Me.cmbListType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbListType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListType.Location = New System.Drawing.Point(176, 298)
        Me.cmbListType.Name = "cmbListType"
        Me.cmbListType.Size = New System.Drawing.Size(224, 25)
        Me.cmbListType.TabIndex = 5
        Me.cmbListType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbListType.Visible = False
        '
        'lblAdvancedTitle
        '
        Me.lblAdvancedTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance5.TextHAlignAsString = "Left"
        Me.lblAdvancedTitle.Appearance = Appearance5
        Me.lblAdvancedTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAdvancedTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvancedTitle.Location = New System.Drawing.Point(16, 248)
        Me.lblAdvancedTitle.Name = "lblAdvancedTitle"
        Me.lblAdvancedTitle.Size = New System.Drawing.Size(344, 24)
        Me.lblAdvancedTitle.TabIndex = 222
        Me.lblAdvancedTitle.Text = "Advanced Menu Options"
        Me.lblAdvancedTitle.Visible = False
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.monitor24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance6
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 479)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 12
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.Image = My.Resources.Resources.help2_24
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance7
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(323, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 219
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance8.Image = My.Resources.Resources.delete24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance8
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 14
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance9.Image = resources.GetObject("Appearance9.Image")
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance9
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 13
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance10
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 228
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtEndNotes
        '
        Me.txtEndNotes.AcceptsReturn = True
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEndNotes.Appearance = Appearance11
        Me.txtEndNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEndNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndNotes.Location = New System.Drawing.Point(56, 112)
        Me.txtEndNotes.MaxLength = 1000
        Me.txtEndNotes.Multiline = True
        Me.txtEndNotes.Name = "txtEndNotes"
        Me.txtEndNotes.Nullable = False
        Me.txtEndNotes.Size = New System.Drawing.Size(392, 72)
        Me.txtEndNotes.TabIndex = 1
        Me.txtEndNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBoldEndNotes
        '
        Me.txtBoldEndNotes.AcceptsReturn = True
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance12.FontData.BoldAsString = "True"
        Me.txtBoldEndNotes.Appearance = Appearance12
        Me.txtBoldEndNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBoldEndNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoldEndNotes.Location = New System.Drawing.Point(56, 40)
        Me.txtBoldEndNotes.MaxLength = 1000
        Me.txtBoldEndNotes.Multiline = True
        Me.txtBoldEndNotes.Name = "txtBoldEndNotes"
        Me.txtBoldEndNotes.Nullable = False
        Me.txtBoldEndNotes.Size = New System.Drawing.Size(392, 72)
        Me.txtBoldEndNotes.TabIndex = 0
        Me.txtBoldEndNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPrintSize
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance13.TextHAlignAsString = "Left"
        Me.lblPrintSize.Appearance = Appearance13
        Me.lblPrintSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrintSize.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintSize.Location = New System.Drawing.Point(56, 302)
        Me.lblPrintSize.Name = "lblPrintSize"
        Me.lblPrintSize.Size = New System.Drawing.Size(96, 16)
        Me.lblPrintSize.TabIndex = 235
        Me.lblPrintSize.Text = "Print Size:"
        Me.lblPrintSize.Visible = False
        '
        'nmColumns
        '
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.Black
        Appearance14.TextHAlignAsString = "Right"
        Me.nmColumns.Appearance = Appearance14
        Me.nmColumns.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmColumns.CurrencyDisplay = False
        Me.nmColumns.DisplayZero = False
        Me.nmColumns.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmColumns.ForeColor = System.Drawing.Color.Black
        Me.nmColumns.Location = New System.Drawing.Point(176, 376)
        Me.nmColumns.MaxValue = 6.0R
        Me.nmColumns.MinValue = 1.0R
        Me.nmColumns.Name = "nmColumns"
        Me.nmColumns.Size = New System.Drawing.Size(24, 25)
        Me.nmColumns.TabIndex = 7
        Me.nmColumns.Text = "2"
        Me.nmColumns.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmColumns.Value = CType(2, Long)
        Me.nmColumns.Visible = False
        '
        'lblPrintColumns
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance15.TextHAlignAsString = "Left"
        Me.lblPrintColumns.Appearance = Appearance15
        Me.lblPrintColumns.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrintColumns.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintColumns.Location = New System.Drawing.Point(56, 380)
        Me.lblPrintColumns.Name = "lblPrintColumns"
        Me.lblPrintColumns.Size = New System.Drawing.Size(120, 16)
        Me.lblPrintColumns.TabIndex = 237
        Me.lblPrintColumns.Text = "Print Columns:"
        Me.lblPrintColumns.Visible = False
        '
        'lblOrientation
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance16.TextHAlignAsString = "Left"
        Me.lblOrientation.Appearance = Appearance16
        Me.lblOrientation.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrientation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrientation.Location = New System.Drawing.Point(56, 328)
        Me.lblOrientation.Name = "lblOrientation"
        Me.lblOrientation.Size = New System.Drawing.Size(96, 16)
        Me.lblOrientation.TabIndex = 238
        Me.lblOrientation.Text = "Orientation:"
        Me.lblOrientation.Visible = False
        '
        'cmbOrientation
        '
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbOrientation.Appearance = Appearance17
        Me.cmbOrientation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbOrientation.ButtonAppearance = Appearance18
        Me.cmbOrientation.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbOrientation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrientation.Location = New System.Drawing.Point(176, 324)
        Me.cmbOrientation.Name = "cmbOrientation"
        Me.cmbOrientation.Size = New System.Drawing.Size(224, 25)
        Me.cmbOrientation.TabIndex = 6
        Me.cmbOrientation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbOrientation.Visible = False
        '
        'lblPaperSize
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance19.TextHAlignAsString = "Left"
        Me.lblPaperSize.Appearance = Appearance19
        Me.lblPaperSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPaperSize.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaperSize.Location = New System.Drawing.Point(56, 276)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.Size = New System.Drawing.Size(96, 16)
        Me.lblPaperSize.TabIndex = 240
        Me.lblPaperSize.Text = "Paper Size:"
        Me.lblPaperSize.Visible = False
        '
        'cmbPaperSize
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPaperSize.Appearance = Appearance20
        Me.cmbPaperSize.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPaperSize.ButtonAppearance = Appearance21
        Me.cmbPaperSize.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPaperSize.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaperSize.Location = New System.Drawing.Point(176, 272)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.cmbPaperSize.Size = New System.Drawing.Size(224, 25)
        Me.cmbPaperSize.TabIndex = 4
        Me.cmbPaperSize.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbPaperSize.Visible = False
        '
        'cmdAdvanced
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance22.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance22.Image = resources.GetObject("Appearance22.Image")
        Appearance22.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdAdvanced.Appearance = Appearance22
        Me.cmdAdvanced.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdAdvanced.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvanced.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAdvanced.Location = New System.Drawing.Point(240, 280)
        Me.cmdAdvanced.Name = "cmdAdvanced"
        Me.cmdAdvanced.Size = New System.Drawing.Size(136, 40)
        Me.cmdAdvanced.TabIndex = 242
        Me.cmdAdvanced.Text = "Advanced"
        Me.cmdAdvanced.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel8
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance23.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance23
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.CausesValidation = False
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(368, 24)
        Me.UltraLabel8.TabIndex = 243
        Me.UltraLabel8.Text = "Menu Notes"
        '
        'cmdSave
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance24.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance24.Image = resources.GetObject("Appearance24.Image")
        Appearance24.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance24
        Me.cmdSave.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(352, 408)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.Visible = False
        '
        'UltraLabel2
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance25.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance25
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(56, 192)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel2.TabIndex = 246
        Me.UltraLabel2.Text = "Copies:"
        '
        'nmCopies
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.Black
        Appearance26.TextHAlignAsString = "Right"
        Me.nmCopies.Appearance = Appearance26
        Me.nmCopies.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCopies.CurrencyDisplay = False
        Me.nmCopies.DisplayZero = False
        Me.nmCopies.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCopies.ForeColor = System.Drawing.Color.Black
        Me.nmCopies.Location = New System.Drawing.Point(160, 192)
        Me.nmCopies.MaxValue = 100000.0R
        Me.nmCopies.MinValue = 1.0R
        Me.nmCopies.Name = "nmCopies"
        Me.nmCopies.Size = New System.Drawing.Size(56, 25)
        Me.nmCopies.TabIndex = 2
        Me.nmCopies.Text = "1"
        Me.nmCopies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCopies.Value = CType(1, Long)
        '
        'cmdPersonalPrint
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance27.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance27.Image = My.Resources.Resources.users3
        Appearance27.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPersonalPrint.Appearance = Appearance27
        Me.cmdPersonalPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdPersonalPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPersonalPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPersonalPrint.Location = New System.Drawing.Point(288, 184)
        Me.cmdPersonalPrint.Name = "cmdPersonalPrint"
        Me.cmdPersonalPrint.Size = New System.Drawing.Size(160, 40)
        Me.cmdPersonalPrint.TabIndex = 3
        Me.cmdPersonalPrint.Text = "Personal Print"
        Me.cmdPersonalPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.cmbSortOrder)
        Me.Fill_Panel.Controls.Add(Me.lblSortOrder)
        Me.Fill_Panel.Controls.Add(Me.chkRestrictionOnMenu)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.cmbRestrictions)
        Me.Fill_Panel.Controls.Add(Me.chkShortDescriptions)
        Me.Fill_Panel.Controls.Add(Me.chkSpanish)
        Me.Fill_Panel.Controls.Add(Me.cmdPersonalPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.nmCopies)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Fill_Panel.Controls.Add(Me.cmdAdvanced)
        Me.Fill_Panel.Controls.Add(Me.cmbPaperSize)
        Me.Fill_Panel.Controls.Add(Me.lblPaperSize)
        Me.Fill_Panel.Controls.Add(Me.cmbOrientation)
        Me.Fill_Panel.Controls.Add(Me.lblOrientation)
        Me.Fill_Panel.Controls.Add(Me.lblPrintColumns)
        Me.Fill_Panel.Controls.Add(Me.nmColumns)
        Me.Fill_Panel.Controls.Add(Me.lblPrintSize)
        Me.Fill_Panel.Controls.Add(Me.txtBoldEndNotes)
        Me.Fill_Panel.Controls.Add(Me.txtEndNotes)
        Me.Fill_Panel.Controls.Add(Me.chkPageHeader)
        Me.Fill_Panel.Controls.Add(Me.chkCategoryHeaders)
        Me.Fill_Panel.Controls.Add(Me.cmbListType)
        Me.Fill_Panel.Controls.Add(Me.lblAdvancedTitle)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 527)
        Me.Fill_Panel.TabIndex = 247
        '
        'cmbSortOrder
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSortOrder.Appearance = Appearance28
        Me.cmbSortOrder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSortOrder.ButtonAppearance = Appearance29
        Me.cmbSortOrder.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSortOrder.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSortOrder.Location = New System.Drawing.Point(176, 350)
        Me.cmbSortOrder.Name = "cmbSortOrder"
        Me.cmbSortOrder.Size = New System.Drawing.Size(224, 25)
        Me.cmbSortOrder.TabIndex = 251
        Me.cmbSortOrder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbSortOrder.Visible = False
        '
        'lblSortOrder
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance30.TextHAlignAsString = "Left"
        Me.lblSortOrder.Appearance = Appearance30
        Me.lblSortOrder.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSortOrder.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSortOrder.Location = New System.Drawing.Point(56, 354)
        Me.lblSortOrder.Name = "lblSortOrder"
        Me.lblSortOrder.Size = New System.Drawing.Size(96, 16)
        Me.lblSortOrder.TabIndex = 252
        Me.lblSortOrder.Text = "Sort Order:"
        Me.lblSortOrder.Visible = False
        '
        'chkRestrictionOnMenu
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 11.0!
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkRestrictionOnMenu.Appearance = Appearance31
        Me.chkRestrictionOnMenu.BackColor = System.Drawing.Color.White
        Me.chkRestrictionOnMenu.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRestrictionOnMenu.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRestrictionOnMenu.Location = New System.Drawing.Point(56, 456)
        Me.chkRestrictionOnMenu.Name = "chkRestrictionOnMenu"
        Me.chkRestrictionOnMenu.Size = New System.Drawing.Size(248, 16)
        Me.chkRestrictionOnMenu.TabIndex = 250
        Me.chkRestrictionOnMenu.Text = "Show Restriction On Menu:"
        Me.chkRestrictionOnMenu.Visible = False
        '
        'UltraLabel3
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance32.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance32
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(56, 224)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel3.TabIndex = 249
        Me.UltraLabel3.Text = "Restriction:"
        '
        'cmbRestrictions
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRestrictions.Appearance = Appearance33
        Me.cmbRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRestrictions.ButtonAppearance = Appearance34
        Me.cmbRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbRestrictions.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestrictions.Location = New System.Drawing.Point(160, 224)
        Me.cmbRestrictions.Name = "cmbRestrictions"
        Me.cmbRestrictions.Size = New System.Drawing.Size(224, 25)
        Me.cmbRestrictions.TabIndex = 248
        Me.cmbRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkShortDescriptions
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.Name = "Arial"
        Appearance35.FontData.SizeInPoints = 11.0!
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkShortDescriptions.Appearance = Appearance35
        Me.chkShortDescriptions.BackColor = System.Drawing.Color.White
        Me.chkShortDescriptions.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkShortDescriptions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShortDescriptions.Location = New System.Drawing.Point(56, 440)
        Me.chkShortDescriptions.Name = "chkShortDescriptions"
        Me.chkShortDescriptions.Size = New System.Drawing.Size(248, 16)
        Me.chkShortDescriptions.TabIndex = 247
        Me.chkShortDescriptions.Text = "Short Item Descriptions:"
        Me.chkShortDescriptions.Visible = False
        '
        'chkSpanish
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Arial"
        Appearance36.FontData.SizeInPoints = 11.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSpanish.Appearance = Appearance36
        Me.chkSpanish.BackColor = System.Drawing.Color.White
        Me.chkSpanish.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpanish.Location = New System.Drawing.Point(280, 380)
        Me.chkSpanish.Name = "chkSpanish"
        Me.chkSpanish.Size = New System.Drawing.Size(120, 16)
        Me.chkSpanish.TabIndex = 8
        Me.chkSpanish.Text = "Spanish:"
        Me.chkSpanish.Visible = False
        '
        'ucMenuPrint
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucMenuPrint"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.chkPageHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCategoryHeaders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbListType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoldEndNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOrientation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPaperSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.cmbSortOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestrictionOnMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShortDescriptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpanish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmbListType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEndNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBoldEndNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkPageHeader As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCategoryHeaders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmColumns As appLockdown.ucIntegerEdit
    Friend WithEvents cmbOrientation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbPaperSize As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdAdvanced As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdvancedTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaperSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrintSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrintColumns As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrientation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmCopies As appLockdown.ucIntegerEdit
    Friend WithEvents cmdPersonalPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkSpanish As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkShortDescriptions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbRestrictions As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkRestrictionOnMenu As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbSortOrder As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblSortOrder As Infragistics.Win.Misc.UltraLabel
End Class
