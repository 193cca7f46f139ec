<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyKitsEdit
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()

        Me.Icon = My.Resources.LockIcon
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblHide As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblComments As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblKitName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtKitName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdCreateNewKit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbPropertyKits As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblNewKit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdPropertyKitItems As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkIsGlobal As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertyKitsEdit))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblComments = New Infragistics.Win.Misc.UltraLabel
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblKitName = New Infragistics.Win.Misc.UltraLabel
        Me.txtKitName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdCreateNewKit = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmbPropertyKits = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblNewKit = New Infragistics.Win.Misc.UltraLabel
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.cmdPropertyKitItems = New Infragistics.Win.Misc.UltraButton
        Me.chkIsGlobal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKitName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPropertyKits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsGlobal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance12
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(456, 465)
        Me.UltraLabel1.TabIndex = 0
        '
        'lblComments
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.lblComments.Appearance = Appearance13
        Me.lblComments.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblComments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.Location = New System.Drawing.Point(32, 256)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(104, 24)
        Me.lblComments.TabIndex = 152
        Me.lblComments.Text = "Comments:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance9
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(152, 256)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(264, 72)
        Me.txtComment.TabIndex = 4
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblKitName
        '
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblKitName.Appearance = Appearance8
        Me.lblKitName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblKitName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKitName.Location = New System.Drawing.Point(32, 192)
        Me.lblKitName.Name = "lblKitName"
        Me.lblKitName.Size = New System.Drawing.Size(104, 24)
        Me.lblKitName.TabIndex = 153
        Me.lblKitName.Text = "Kit Name:"
        '
        'txtKitName
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtKitName.Appearance = Appearance19
        Me.txtKitName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtKitName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKitName.Location = New System.Drawing.Point(152, 192)
        Me.txtKitName.Name = "txtKitName"
        Me.txtKitName.Size = New System.Drawing.Size(264, 22)
        Me.txtKitName.TabIndex = 3
        Me.txtKitName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance16
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel2.TabIndex = 160
        Me.UltraLabel2.Text = "Pick a Kit:"
        '
        'UltraLabel3
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Appearance20.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance20
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(232, 64)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel3.TabIndex = 161
        Me.UltraLabel3.Text = "OR"
        '
        'cmdCreateNewKit
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance29.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance29.Image = My.Resources.product2_24
        Appearance29.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCreateNewKit.Appearance = Appearance29
        Me.cmdCreateNewKit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdCreateNewKit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateNewKit.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCreateNewKit.Location = New System.Drawing.Point(152, 96)
        Me.cmdCreateNewKit.Name = "cmdCreateNewKit"
        Me.cmdCreateNewKit.Size = New System.Drawing.Size(264, 40)
        Me.cmdCreateNewKit.TabIndex = 1
        Me.cmdCreateNewKit.Text = "Create a New Kit"
        Me.cmdCreateNewKit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.check24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance6
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 403)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(328, 403)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 17
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbPropertyKits
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPropertyKits.Appearance = Appearance21
        Me.cmbPropertyKits.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPropertyKits.ButtonAppearance = Appearance23
        Me.cmbPropertyKits.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPropertyKits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPropertyKits.Location = New System.Drawing.Point(152, 32)
        Me.cmbPropertyKits.Name = "cmbPropertyKits"
        Me.cmbPropertyKits.Size = New System.Drawing.Size(264, 22)
        Me.cmbPropertyKits.TabIndex = 0
        Me.cmbPropertyKits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNewKit
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Appearance22.TextHAlignAsString = "Center"
        Me.lblNewKit.Appearance = Appearance22
        Me.lblNewKit.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewKit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewKit.Location = New System.Drawing.Point(152, 136)
        Me.lblNewKit.Name = "lblNewKit"
        Me.lblNewKit.Size = New System.Drawing.Size(264, 24)
        Me.lblNewKit.TabIndex = 169
        Me.lblNewKit.Text = "Adding New Kit"
        Me.lblNewKit.Visible = False
        '
        'lblHide
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblHide.Appearance = Appearance2
        Me.lblHide.Location = New System.Drawing.Point(32, 168)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(392, 224)
        Me.lblHide.TabIndex = 172
        '
        'chkActive
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance18
        Me.chkActive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkActive.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Location = New System.Drawing.Point(32, 224)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(132, 16)
        Me.chkActive.TabIndex = 10
        Me.chkActive.Text = "Active Kit:"
        Me.chkActive.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkActive.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picSearch
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSearch.Appearance = Appearance17
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), Object)
        Me.picSearch.Location = New System.Drawing.Point(416, 35)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 175
        '
        'cmdPropertyKitItems
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.product24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPropertyKitItems.Appearance = Appearance1
        Me.cmdPropertyKitItems.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdPropertyKitItems.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdPropertyKitItems.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPropertyKitItems.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPropertyKitItems.Location = New System.Drawing.Point(272, 336)
        Me.cmdPropertyKitItems.Name = "cmdPropertyKitItems"
        Me.cmdPropertyKitItems.Size = New System.Drawing.Size(144, 40)
        Me.cmdPropertyKitItems.TabIndex = 176
        Me.cmdPropertyKitItems.Text = "Kit Items"
        Me.cmdPropertyKitItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIsGlobal
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 10.0!
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.chkIsGlobal.Appearance = Appearance4
        Me.chkIsGlobal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIsGlobal.BackColorInternal = System.Drawing.SystemColors.Control
        Me.chkIsGlobal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsGlobal.Location = New System.Drawing.Point(280, 224)
        Me.chkIsGlobal.Name = "chkIsGlobal"
        Me.chkIsGlobal.Size = New System.Drawing.Size(132, 16)
        Me.chkIsGlobal.TabIndex = 177
        Me.chkIsGlobal.Text = "Global Kit:"
        Me.chkIsGlobal.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.chkIsGlobal.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmPropertyKitsEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(456, 465)
        Me.Controls.Add(Me.chkIsGlobal)
        Me.Controls.Add(Me.cmdPropertyKitItems)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.lblNewKit)
        Me.Controls.Add(Me.cmbPropertyKits)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCreateNewKit)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtKitName)
        Me.Controls.Add(Me.lblKitName)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblHide)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertyKitsEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Property Kits"
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKitName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPropertyKits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsGlobal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
