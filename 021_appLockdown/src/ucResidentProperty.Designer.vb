<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucResidentProperty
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
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents gridProperty As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DsResidentProperty1 As clDatabase.dsResidentProperty
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblOpenStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbSearchBy As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cmdBulk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRetire As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbInventoryLocation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblInventoryLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdFix As Infragistics.Win.Misc.UltraButton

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
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResidentProperty", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPropertyID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemDescription")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoid")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReceived")
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReleased")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Resident")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAmount")
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayInmate")
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastUser")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNumber")
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Inmate", 0)
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BatchNumber", 1)
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReleasedTo", 2)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NotCommitted", 3)
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SignInSignatureGUID", 4)
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SignOutSignatureGUID", 5)
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Condition", 6)
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName", 7)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucResidentProperty))
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.cmdFix = New Infragistics.Win.Misc.UltraButton()
        Me.lblInventoryLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventoryLocation = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdRetire = New Infragistics.Win.Misc.UltraButton()
        Me.cmdBulk = New Infragistics.Win.Misc.UltraButton()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.lblOpenStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbSearchBy = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton()
        Me.lblView = New Infragistics.Win.Misc.UltraLabel()
        Me.gridProperty = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.cmbInventoryLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSearchBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.cmdFix)
        Me.Fill_Panel.Controls.Add(Me.lblInventoryLocation)
        Me.Fill_Panel.Controls.Add(Me.cmbInventoryLocation)
        Me.Fill_Panel.Controls.Add(Me.cmdRetire)
        Me.Fill_Panel.Controls.Add(Me.cmdBulk)
        Me.Fill_Panel.Controls.Add(Me.txtFilter)
        Me.Fill_Panel.Controls.Add(Me.lblOpenStatus)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.cmbSearchBy)
        Me.Fill_Panel.Controls.Add(Me.cmdNew)
        Me.Fill_Panel.Controls.Add(Me.lblView)
        Me.Fill_Panel.Controls.Add(Me.picViewTriangle)
        Me.Fill_Panel.Controls.Add(Me.gridProperty)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel13)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 528)
        Me.Fill_Panel.TabIndex = 233
        '
        'cmdFix
        '
        Me.cmdFix.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.Resources.band_aid24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdFix.Appearance = Appearance1
        Me.cmdFix.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010TabClient
        Me.cmdFix.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFix.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFix.Location = New System.Drawing.Point(376, 480)
        Me.cmdFix.Name = "cmdFix"
        Me.cmdFix.Size = New System.Drawing.Size(96, 40)
        Me.cmdFix.TabIndex = 6
        Me.cmdFix.Text = "Fix"
        Me.cmdFix.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblInventoryLocation
        '
        Me.lblInventoryLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Right"
        Me.lblInventoryLocation.Appearance = Appearance2
        Me.lblInventoryLocation.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryLocation.Location = New System.Drawing.Point(320, 11)
        Me.lblInventoryLocation.Name = "lblInventoryLocation"
        Me.lblInventoryLocation.Size = New System.Drawing.Size(88, 16)
        Me.lblInventoryLocation.TabIndex = 316
        Me.lblInventoryLocation.Text = "Inventory:"
        Me.lblInventoryLocation.Visible = False
        '
        'cmbInventoryLocation
        '
        Me.cmbInventoryLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryLocation.Appearance = Appearance3
        Me.cmbInventoryLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventoryLocation.ButtonAppearance = Appearance4
        Me.cmbInventoryLocation.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryLocation.Location = New System.Drawing.Point(408, 8)
        Me.cmbInventoryLocation.Name = "cmbInventoryLocation"
        Me.cmbInventoryLocation.Size = New System.Drawing.Size(160, 22)
        Me.cmbInventoryLocation.TabIndex = 0
        Me.cmbInventoryLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbInventoryLocation.Visible = False
        '
        'cmdRetire
        '
        Me.cmdRetire.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.Resources.garbage_empty_24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdRetire.Appearance = Appearance5
        Me.cmdRetire.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010TabClient
        Me.cmdRetire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetire.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRetire.Location = New System.Drawing.Point(256, 480)
        Me.cmdRetire.Name = "cmdRetire"
        Me.cmdRetire.Size = New System.Drawing.Size(96, 40)
        Me.cmdRetire.TabIndex = 5
        Me.cmdRetire.Text = "Retire"
        Me.cmdRetire.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdBulk
        '
        Me.cmdBulk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.Image = My.Resources.Resources.box_24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdBulk.Appearance = Appearance6
        Me.cmdBulk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010TabClient
        Me.cmdBulk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBulk.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdBulk.Location = New System.Drawing.Point(136, 480)
        Me.cmdBulk.Name = "cmdBulk"
        Me.cmdBulk.Size = New System.Drawing.Size(96, 40)
        Me.cmdBulk.TabIndex = 4
        Me.cmdBulk.Text = "Bulk"
        Me.cmdBulk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFilter.Location = New System.Drawing.Point(408, 56)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(160, 20)
        Me.txtFilter.TabIndex = 2
        '
        'lblOpenStatus
        '
        Me.lblOpenStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Right"
        Me.lblOpenStatus.Appearance = Appearance7
        Me.lblOpenStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOpenStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenStatus.Location = New System.Drawing.Point(328, 56)
        Me.lblOpenStatus.Name = "lblOpenStatus"
        Me.lblOpenStatus.Size = New System.Drawing.Size(80, 16)
        Me.lblOpenStatus.TabIndex = 311
        Me.lblOpenStatus.Text = "Search:"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(320, 32)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(88, 16)
        Me.UltraLabel4.TabIndex = 310
        Me.UltraLabel4.Text = "Search By:"
        '
        'cmbSearchBy
        '
        Me.cmbSearchBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSearchBy.Appearance = Appearance9
        Me.cmbSearchBy.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.SystemColors.Control
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSearchBy.ButtonAppearance = Appearance10
        Me.cmbSearchBy.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSearchBy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSearchBy.Location = New System.Drawing.Point(408, 32)
        Me.cmbSearchBy.Name = "cmbSearchBy"
        Me.cmbSearchBy.Size = New System.Drawing.Size(160, 22)
        Me.cmbSearchBy.TabIndex = 1
        Me.cmbSearchBy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.Image = My.Resources.Resources.add24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdNew.Appearance = Appearance11
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010TabClient
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(16, 480)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(96, 40)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblView
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblView.Appearance = Appearance12
        Me.lblView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblView.HotTrackAppearance = Appearance13
        Me.lblView.Location = New System.Drawing.Point(40, 50)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(304, 33)
        Me.lblView.TabIndex = 306
        Me.lblView.Text = "View:  All check transactions"
        Me.lblView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'gridProperty
        '
        Me.gridProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProperty.Cursor = System.Windows.Forms.Cursors.Default
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.gridProperty.DisplayLayout.Appearance = Appearance14
        Me.gridProperty.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 30
        UltraGridColumn2.Header.Caption = "Description"
        UltraGridColumn2.Header.VisiblePosition = 5
        UltraGridColumn2.Width = 92
        UltraGridColumn3.Header.VisiblePosition = 4
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 134
        UltraGridColumn4.Header.VisiblePosition = 6
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 30
        UltraGridColumn5.Header.VisiblePosition = 9
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 34
        UltraGridColumn6.Header.VisiblePosition = 10
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 41
        UltraGridColumn7.Header.VisiblePosition = 11
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 41
        UltraGridColumn8.Header.VisiblePosition = 12
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 47
        UltraGridColumn9.Header.VisiblePosition = 13
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 35
        UltraGridColumn10.Header.VisiblePosition = 14
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 44
        UltraGridColumn11.Header.VisiblePosition = 15
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 93
        UltraGridColumn12.Header.VisiblePosition = 16
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 44
        Appearance85.TextHAlignAsString = "Center"
        UltraGridColumn13.CellAppearance = Appearance85
        UltraGridColumn13.Header.Caption = "Assigned"
        UltraGridColumn13.Header.VisiblePosition = 23
        UltraGridColumn13.Width = 46
        UltraGridColumn14.Header.VisiblePosition = 17
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 48
        UltraGridColumn15.Header.VisiblePosition = 18
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 45
        UltraGridColumn16.Header.VisiblePosition = 19
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 48
        UltraGridColumn17.Header.VisiblePosition = 20
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 55
        UltraGridColumn18.Header.VisiblePosition = 21
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 58
        UltraGridColumn19.Header.VisiblePosition = 22
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 60
        UltraGridColumn20.Header.VisiblePosition = 24
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.Width = 64
        Appearance86.TextHAlignAsString = "Right"
        UltraGridColumn21.CellAppearance = Appearance86
        UltraGridColumn21.Header.Caption = "Value"
        UltraGridColumn21.Header.VisiblePosition = 25
        UltraGridColumn21.Width = 46
        Appearance87.TextHAlignAsString = "Left"
        UltraGridColumn22.CellAppearance = Appearance87
        UltraGridColumn22.Header.Caption = "Resident"
        UltraGridColumn22.Header.VisiblePosition = 1
        UltraGridColumn22.Hidden = True
        UltraGridColumn22.Width = 122
        UltraGridColumn23.Header.VisiblePosition = 26
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 72
        Appearance88.TextHAlignAsString = "Center"
        UltraGridColumn24.CellAppearance = Appearance88
        UltraGridColumn24.Header.Caption = "Item #"
        UltraGridColumn24.Header.VisiblePosition = 8
        UltraGridColumn24.Width = 48
        UltraGridColumn25.Header.Caption = "Resident"
        UltraGridColumn25.Header.VisiblePosition = 2
        UltraGridColumn25.Width = 80
        Appearance89.TextHAlignAsString = "Center"
        UltraGridColumn26.CellAppearance = Appearance89
        UltraGridColumn26.Header.Caption = "Batch"
        UltraGridColumn26.Header.VisiblePosition = 7
        UltraGridColumn26.Width = 42
        UltraGridColumn27.Header.Caption = "Released To"
        UltraGridColumn27.Header.VisiblePosition = 27
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 104
        UltraGridColumn28.DataType = GetType(Boolean)
        UltraGridColumn28.Header.VisiblePosition = 28
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 106
        UltraGridColumn29.Header.VisiblePosition = 29
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 105
        UltraGridColumn30.Header.VisiblePosition = 30
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 74
        UltraGridColumn31.Header.VisiblePosition = 31
        UltraGridColumn31.MaxWidth = 75
        UltraGridColumn31.MinWidth = 75
        UltraGridColumn31.Width = 75
        UltraGridColumn32.Header.Caption = "Type"
        UltraGridColumn32.Header.VisiblePosition = 3
        UltraGridColumn32.Width = 139
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32})
        Me.gridProperty.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridProperty.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridProperty.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridProperty.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProperty.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProperty.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.gridProperty.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Me.gridProperty.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridProperty.DisplayLayout.Override.CellPadding = 0
        Me.gridProperty.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 10.0!
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Center"
        Me.gridProperty.DisplayLayout.Override.HeaderAppearance = Appearance16
        Me.gridProperty.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridProperty.DisplayLayout.Override.RowAlternateAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BorderColor = System.Drawing.Color.LightGray
        Appearance18.TextVAlignAsString = "Middle"
        Me.gridProperty.DisplayLayout.Override.RowAppearance = Appearance18
        Me.gridProperty.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance19.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance19.BorderColor = System.Drawing.Color.Black
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.gridProperty.DisplayLayout.Override.SelectedRowAppearance = Appearance19
        Me.gridProperty.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridProperty.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.gridProperty.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridProperty.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridProperty.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridProperty.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridProperty.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridProperty.Location = New System.Drawing.Point(16, 88)
        Me.gridProperty.Name = "gridProperty"
        Me.gridProperty.Size = New System.Drawing.Size(568, 344)
        Me.gridProperty.TabIndex = 304
        Me.gridProperty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance20.TextHAlignAsString = "Left"
        Me.UltraLabel13.Appearance = Appearance20
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(280, 24)
        Me.UltraLabel13.TabIndex = 302
        Me.UltraLabel13.Text = "Resident Property"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance21.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance21.Image = My.Resources.Resources.delete24
        Appearance21.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance21
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010TabClient
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(496, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 7
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance22.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance22.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraLabel1.Appearance = Appearance22
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 528)
        Me.UltraLabel1.TabIndex = 179
        '
        'picViewTriangle
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picViewTriangle.Appearance = Appearance23
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.Image = CType(resources.GetObject("picViewTriangle.Image"), Object)
        Me.picViewTriangle.Location = New System.Drawing.Point(16, 56)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(23, 23)
        Me.picViewTriangle.TabIndex = 305
        '
        'ucResidentProperty
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Name = "ucResidentProperty"
        Me.Size = New System.Drawing.Size(608, 528)
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.cmbInventoryLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSearchBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
