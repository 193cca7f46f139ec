<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTagSweep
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
  Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
  Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
  Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
  Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
  Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents chkPrintCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents gridTags As Infragistics.Win.UltraWinGrid.UltraGrid
  Friend WithEvents cmbFunds As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents chkOneCheckPerTag As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents Tags As libLockdown.TagList
  Friend WithEvents lblCheckPaidTo As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents txtCheckPaidTo As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Friend WithEvents lblCheckNumber As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents nmCheckNumber As appLockdown.ucIntegerEdit
  Friend WithEvents chkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents lblTagCollectionBreakdown As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents cmbQuarter As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
  Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
  Friend WithEvents cmdLoad As Infragistics.Win.Misc.UltraButton
  Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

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
    Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
    Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TagList", -1)
    Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagID")
    Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name")
    Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
    Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckPaidTo")
    Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckMemo")
    Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
    Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
    Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
    Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
    Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
    Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
    Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Include", 0)
    Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Balance", 1)
    Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
    Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
    Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
    Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
    Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
    Me.Fill_Panel = New System.Windows.Forms.Panel()
    Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
    Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
    Me.cmdLoad = New Infragistics.Win.Misc.UltraButton()
    Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
    Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
    Me.cmbQuarter = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
    Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
    Me.lblTagCollectionBreakdown = New Infragistics.Win.Misc.UltraLabel()
    Me.chkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
    Me.nmCheckNumber = New appLockdown.ucIntegerEdit()
    Me.txtCheckPaidTo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.lblCheckPaidTo = New Infragistics.Win.Misc.UltraLabel()
    Me.chkOneCheckPerTag = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
    Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
    Me.cmbFunds = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
    Me.gridTags = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.Tags = New libLockdown.TagList()
    Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
    Me.chkPrintCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
    Me.lblCheckNumber = New Infragistics.Win.Misc.UltraLabel()
    Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
    Me.Fill_Panel.SuspendLayout()
    CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbQuarter, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nmCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCheckPaidTo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkOneCheckPerTag, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbFunds, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gridTags, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkPrintCheck, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'UltraLabel1
    '
    Appearance1.BackColor = System.Drawing.Color.White
    Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
    Me.UltraLabel1.Appearance = Appearance1
    Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
    Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
    Me.UltraLabel1.Name = "UltraLabel1"
    Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
    Me.UltraLabel1.TabIndex = 182
    '
    'cmdSave
    '
    Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance2.BackColor = System.Drawing.Color.White
    Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
    Appearance2.Image = My.Resources.Resources.check24
    Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
    Me.cmdSave.Appearance = Appearance2
    Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
    Me.cmdSave.Location = New System.Drawing.Point(92, 479)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(96, 40)
    Me.cmdSave.TabIndex = 2
    Me.cmdSave.Text = "Save"
    Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'cmdHelp
    '
    Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance3.BackColor = System.Drawing.Color.White
    Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
    Appearance3.Image = My.Resources.Resources.help2_24
    Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
    Me.cmdHelp.Appearance = Appearance3
    Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.cmdHelp.Enabled = False
    Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
    Me.cmdHelp.Location = New System.Drawing.Point(256, 479)
    Me.cmdHelp.Name = "cmdHelp"
    Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
    Me.cmdHelp.TabIndex = 246
    Me.cmdHelp.TabStop = False
    Me.cmdHelp.Text = "Help"
    Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'CmdClose
    '
    Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance4.BackColor = System.Drawing.Color.White
    Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
    Appearance4.Image = My.Resources.Resources.delete24
    Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
    Me.CmdClose.Appearance = Appearance4
    Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
    Me.CmdClose.Location = New System.Drawing.Point(420, 479)
    Me.CmdClose.Name = "CmdClose"
    Me.CmdClose.Size = New System.Drawing.Size(96, 40)
    Me.CmdClose.TabIndex = 3
    Me.CmdClose.Text = "Close"
    Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'Fill_Panel
    '
    Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
    Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
    Me.Fill_Panel.Controls.Add(Me.cmdLoad)
    Me.Fill_Panel.Controls.Add(Me.dtStartDate)
    Me.Fill_Panel.Controls.Add(Me.dtEndDate)
    Me.Fill_Panel.Controls.Add(Me.cmbQuarter)
    Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
    Me.Fill_Panel.Controls.Add(Me.lblTagCollectionBreakdown)
    Me.Fill_Panel.Controls.Add(Me.chkSelectAll)
    Me.Fill_Panel.Controls.Add(Me.nmCheckNumber)
    Me.Fill_Panel.Controls.Add(Me.txtCheckPaidTo)
    Me.Fill_Panel.Controls.Add(Me.lblCheckPaidTo)
    Me.Fill_Panel.Controls.Add(Me.chkOneCheckPerTag)
    Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
    Me.Fill_Panel.Controls.Add(Me.cmbFunds)
    Me.Fill_Panel.Controls.Add(Me.gridTags)
    Me.Fill_Panel.Controls.Add(Me.txtComment)
    Me.Fill_Panel.Controls.Add(Me.lblComment)
    Me.Fill_Panel.Controls.Add(Me.chkPrintCheck)
    Me.Fill_Panel.Controls.Add(Me.lblCheckNumber)
    Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
    Me.Fill_Panel.Controls.Add(Me.cmdSave)
    Me.Fill_Panel.Controls.Add(Me.cmdHelp)
    Me.Fill_Panel.Controls.Add(Me.CmdClose)
    Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
    Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
    Me.Fill_Panel.Name = "Fill_Panel"
    Me.Fill_Panel.Size = New System.Drawing.Size(608, 527)
    Me.Fill_Panel.TabIndex = 250
    '
    'UltraLabel6
    '
    Appearance5.BackColor = System.Drawing.Color.White
    Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance5.ForeColor = System.Drawing.Color.DimGray
    Me.UltraLabel6.Appearance = Appearance5
    Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel6.Location = New System.Drawing.Point(312, 48)
    Me.UltraLabel6.Name = "UltraLabel6"
    Me.UltraLabel6.Size = New System.Drawing.Size(40, 16)
    Me.UltraLabel6.TabIndex = 435
    Me.UltraLabel6.Text = "End:"
    '
    'UltraLabel4
    '
    Appearance6.BackColor = System.Drawing.Color.White
    Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance6.ForeColor = System.Drawing.Color.DimGray
    Me.UltraLabel4.Appearance = Appearance6
    Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel4.Location = New System.Drawing.Point(312, 24)
    Me.UltraLabel4.Name = "UltraLabel4"
    Me.UltraLabel4.Size = New System.Drawing.Size(40, 16)
    Me.UltraLabel4.TabIndex = 434
    Me.UltraLabel4.Text = "Start:"
    '
    'cmdLoad
    '
    Appearance7.BackColor = System.Drawing.Color.White
    Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
    Appearance7.Image = My.Resources.Resources.recycle24
    Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
    Me.cmdLoad.Appearance = Appearance7
    Me.cmdLoad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.cmdLoad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdLoad.ImageSize = New System.Drawing.Size(24, 24)
    Me.cmdLoad.Location = New System.Drawing.Point(480, 24)
    Me.cmdLoad.Name = "cmdLoad"
    Me.cmdLoad.Size = New System.Drawing.Size(104, 40)
    Me.cmdLoad.TabIndex = 433
    Me.cmdLoad.Text = "Load"
    Me.cmdLoad.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'dtStartDate
    '
    Me.dtStartDate.AllowNull = False
    Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.dtStartDate.Appearance = Appearance8
    Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Appearance9.BackColor = System.Drawing.Color.White
    Appearance9.BackColor2 = System.Drawing.SystemColors.Control
    Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.dtStartDate.DateButtonAppearance = Appearance9
    Me.dtStartDate.DateButtons.Add(DateButton1)
    Appearance10.BackColor = System.Drawing.Color.White
    Me.dtStartDate.DropDownAppearance = Appearance10
    Me.dtStartDate.Format = "MM/dd/yyyy"
    Me.dtStartDate.Location = New System.Drawing.Point(360, 24)
    Me.dtStartDate.Name = "dtStartDate"
    Me.dtStartDate.NonAutoSizeHeight = 23
    Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
    Me.dtStartDate.TabIndex = 431
    Me.dtStartDate.TabStop = False
    Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.dtStartDate.Visible = False
    '
    'dtEndDate
    '
    Me.dtEndDate.AllowNull = False
    Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.dtEndDate.Appearance = Appearance11
    Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Appearance12.BackColor = System.Drawing.Color.White
    Appearance12.BackColor2 = System.Drawing.SystemColors.Control
    Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.dtEndDate.DateButtonAppearance = Appearance12
    Me.dtEndDate.DateButtons.Add(DateButton2)
    Appearance13.BackColor = System.Drawing.Color.White
    Me.dtEndDate.DropDownAppearance = Appearance13
    Me.dtEndDate.Format = "MM/dd/yyyy"
    Me.dtEndDate.Location = New System.Drawing.Point(360, 48)
    Me.dtEndDate.Name = "dtEndDate"
    Me.dtEndDate.NonAutoSizeHeight = 23
    Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
    Me.dtEndDate.TabIndex = 430
    Me.dtEndDate.TabStop = False
    Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.dtEndDate.Visible = False
    '
    'cmbQuarter
    '
    Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.cmbQuarter.Appearance = Appearance14
    Me.cmbQuarter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance15.BackColor = System.Drawing.Color.White
    Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.cmbQuarter.ButtonAppearance = Appearance15
    Me.cmbQuarter.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.cmbQuarter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbQuarter.Location = New System.Drawing.Point(368, 48)
    Me.cmbQuarter.Name = "cmbQuarter"
    Me.cmbQuarter.Size = New System.Drawing.Size(216, 22)
    Me.cmbQuarter.TabIndex = 428
    Me.cmbQuarter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'UltraLabel2
    '
    Appearance16.BackColor = System.Drawing.Color.White
    Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance16.ForeColor = System.Drawing.Color.DimGray
    Me.UltraLabel2.Appearance = Appearance16
    Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel2.Location = New System.Drawing.Point(312, 53)
    Me.UltraLabel2.Name = "UltraLabel2"
    Me.UltraLabel2.Size = New System.Drawing.Size(72, 16)
    Me.UltraLabel2.TabIndex = 429
    Me.UltraLabel2.Text = "Quarter:"
    '
    'lblTagCollectionBreakdown
    '
    Appearance17.BackColor = System.Drawing.Color.White
    Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
    Appearance17.TextHAlignAsString = "Center"
    Appearance17.TextVAlignAsString = "Middle"
    Me.lblTagCollectionBreakdown.Appearance = Appearance17
    Me.lblTagCollectionBreakdown.BackColorInternal = System.Drawing.SystemColors.Control
    Me.lblTagCollectionBreakdown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
    Me.lblTagCollectionBreakdown.HotTrackAppearance = Appearance18
    Me.lblTagCollectionBreakdown.Location = New System.Drawing.Point(24, 80)
    Me.lblTagCollectionBreakdown.Name = "lblTagCollectionBreakdown"
    Me.lblTagCollectionBreakdown.Size = New System.Drawing.Size(152, 16)
    Me.lblTagCollectionBreakdown.TabIndex = 427
    Me.lblTagCollectionBreakdown.Text = "Selected Tags Breakdown"
    Me.lblTagCollectionBreakdown.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    '
    'chkSelectAll
    '
    Me.chkSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance19.BackColor = System.Drawing.Color.White
    Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance19.FontData.BoldAsString = "True"
    Appearance19.FontData.Name = "Arial"
    Appearance19.FontData.SizeInPoints = 10.0!
    Appearance19.ForeColor = System.Drawing.Color.DimGray
    Me.chkSelectAll.Appearance = Appearance19
    Me.chkSelectAll.BackColor = System.Drawing.Color.White
    Me.chkSelectAll.BackColorInternal = System.Drawing.SystemColors.Control
    Me.chkSelectAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkSelectAll.Checked = True
    Me.chkSelectAll.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkSelectAll.Location = New System.Drawing.Point(472, 80)
    Me.chkSelectAll.Name = "chkSelectAll"
    Me.chkSelectAll.Size = New System.Drawing.Size(112, 16)
    Me.chkSelectAll.TabIndex = 426
    Me.chkSelectAll.Text = "Select All:"
    Me.chkSelectAll.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
    '
    'nmCheckNumber
    '
    Me.nmCheckNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Appearance20.ForeColor = System.Drawing.Color.Black
    Appearance20.TextHAlignAsString = "Right"
    Me.nmCheckNumber.Appearance = Appearance20
    Me.nmCheckNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.nmCheckNumber.CurrencyDisplay = False
    Me.nmCheckNumber.DisplayZero = False
    Me.nmCheckNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.nmCheckNumber.ForeColor = System.Drawing.Color.Black
    Me.nmCheckNumber.Location = New System.Drawing.Point(184, 384)
    Me.nmCheckNumber.MaxValue = 1000000.0R
    Me.nmCheckNumber.MinValue = 1.0R
    Me.nmCheckNumber.Name = "nmCheckNumber"
    Me.nmCheckNumber.Size = New System.Drawing.Size(84, 22)
    Me.nmCheckNumber.TabIndex = 425
    Me.nmCheckNumber.TabStop = False
    Me.nmCheckNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.nmCheckNumber.Value = 0
    '
    'txtCheckPaidTo
    '
    Me.txtCheckPaidTo.AcceptsReturn = True
    Me.txtCheckPaidTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.txtCheckPaidTo.Appearance = Appearance21
    Me.txtCheckPaidTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.txtCheckPaidTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCheckPaidTo.Location = New System.Drawing.Point(184, 408)
    Me.txtCheckPaidTo.MaxLength = 8000
    Me.txtCheckPaidTo.Name = "txtCheckPaidTo"
    Me.txtCheckPaidTo.Nullable = False
    Me.txtCheckPaidTo.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtCheckPaidTo.Size = New System.Drawing.Size(240, 22)
    Me.txtCheckPaidTo.TabIndex = 424
    Me.txtCheckPaidTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.txtCheckPaidTo.Visible = False
    '
    'lblCheckPaidTo
    '
    Me.lblCheckPaidTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance22.BackColor = System.Drawing.Color.White
    Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance22.ForeColor = System.Drawing.Color.DimGray
    Me.lblCheckPaidTo.Appearance = Appearance22
    Me.lblCheckPaidTo.BackColorInternal = System.Drawing.Color.White
    Me.lblCheckPaidTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCheckPaidTo.Location = New System.Drawing.Point(24, 408)
    Me.lblCheckPaidTo.Name = "lblCheckPaidTo"
    Me.lblCheckPaidTo.Size = New System.Drawing.Size(152, 16)
    Me.lblCheckPaidTo.TabIndex = 423
    Me.lblCheckPaidTo.Text = "Paid To:"
    Me.lblCheckPaidTo.Visible = False
    '
    'chkOneCheckPerTag
    '
    Me.chkOneCheckPerTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance23.BackColor = System.Drawing.Color.White
    Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance23.FontData.BoldAsString = "True"
    Appearance23.FontData.Name = "Arial"
    Appearance23.FontData.SizeInPoints = 10.0!
    Appearance23.ForeColor = System.Drawing.Color.DimGray
    Me.chkOneCheckPerTag.Appearance = Appearance23
    Me.chkOneCheckPerTag.BackColor = System.Drawing.Color.White
    Me.chkOneCheckPerTag.BackColorInternal = System.Drawing.SystemColors.Control
    Me.chkOneCheckPerTag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkOneCheckPerTag.Checked = True
    Me.chkOneCheckPerTag.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkOneCheckPerTag.Location = New System.Drawing.Point(432, 408)
    Me.chkOneCheckPerTag.Name = "chkOneCheckPerTag"
    Me.chkOneCheckPerTag.Size = New System.Drawing.Size(152, 16)
    Me.chkOneCheckPerTag.TabIndex = 417
    Me.chkOneCheckPerTag.Text = "One Check per Tag"
    Me.chkOneCheckPerTag.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
    '
    'UltraLabel3
    '
    Appearance24.BackColor = System.Drawing.Color.White
    Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance24.ForeColor = System.Drawing.Color.DimGray
    Me.UltraLabel3.Appearance = Appearance24
    Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
    Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel3.Location = New System.Drawing.Point(24, 53)
    Me.UltraLabel3.Name = "UltraLabel3"
    Me.UltraLabel3.Size = New System.Drawing.Size(96, 16)
    Me.UltraLabel3.TabIndex = 416
    Me.UltraLabel3.Text = "Select a fund:"
    '
    'cmbFunds
    '
    Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.cmbFunds.Appearance = Appearance25
    Me.cmbFunds.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance26.BackColor = System.Drawing.Color.White
    Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.cmbFunds.ButtonAppearance = Appearance26
    Me.cmbFunds.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.cmbFunds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbFunds.Location = New System.Drawing.Point(120, 48)
    Me.cmbFunds.Name = "cmbFunds"
    Me.cmbFunds.Size = New System.Drawing.Size(184, 22)
    Me.cmbFunds.TabIndex = 415
    Me.cmbFunds.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'gridTags
    '
    Me.gridTags.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gridTags.Cursor = System.Windows.Forms.Cursors.Default
    Me.gridTags.DataSource = Me.Tags
    Appearance27.BackColor = System.Drawing.Color.White
    Me.gridTags.DisplayLayout.Appearance = Appearance27
    Me.gridTags.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    UltraGridColumn1.Header.VisiblePosition = 2
    UltraGridColumn1.Hidden = True
    UltraGridColumn1.Width = 16
    UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
    UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn2.Header.VisiblePosition = 4
    UltraGridColumn2.Hidden = True
    UltraGridColumn2.MinWidth = 300
    UltraGridColumn2.Width = 300
    UltraGridColumn3.Header.VisiblePosition = 7
    UltraGridColumn3.Hidden = True
    UltraGridColumn3.Width = 61
    UltraGridColumn4.Header.VisiblePosition = 0
    UltraGridColumn4.Hidden = True
    UltraGridColumn4.Width = 34
    UltraGridColumn5.Header.VisiblePosition = 3
    UltraGridColumn5.Hidden = True
    UltraGridColumn5.Width = 48
    UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
    UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn6.Header.VisiblePosition = 10
    UltraGridColumn6.MinWidth = 300
    UltraGridColumn6.Width = 398
    UltraGridColumn7.Header.VisiblePosition = 1
    UltraGridColumn7.Hidden = True
    UltraGridColumn7.Width = 25
    UltraGridColumn8.Header.VisiblePosition = 8
    UltraGridColumn8.Hidden = True
    UltraGridColumn8.Width = 84
    UltraGridColumn9.Header.VisiblePosition = 6
    UltraGridColumn9.Hidden = True
    UltraGridColumn9.Width = 50
    UltraGridColumn10.Header.VisiblePosition = 9
    UltraGridColumn10.Hidden = True
    UltraGridColumn10.Width = 198
    UltraGridColumn11.Header.VisiblePosition = 5
    UltraGridColumn11.Hidden = True
    UltraGridColumn11.Width = 62
    UltraGridColumn12.DataType = GetType(Boolean)
    UltraGridColumn12.Header.VisiblePosition = 12
    UltraGridColumn12.MaxWidth = 60
    UltraGridColumn12.MinWidth = 60
    UltraGridColumn12.Width = 60
    UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
    UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn13.Header.VisiblePosition = 11
    UltraGridColumn13.MaxWidth = 100
    UltraGridColumn13.MinWidth = 100
    UltraGridColumn13.Width = 100
    UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13})
    Me.gridTags.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
    Me.gridTags.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
    Me.gridTags.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
    Me.gridTags.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
    Me.gridTags.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
    Me.gridTags.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
    Appearance28.BackColor = System.Drawing.Color.Transparent
    Me.gridTags.DisplayLayout.Override.CardAreaAppearance = Appearance28
    Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
    Appearance29.FontData.BoldAsString = "True"
    Appearance29.FontData.Name = "Arial"
    Appearance29.FontData.SizeInPoints = 10.0!
    Appearance29.ForeColor = System.Drawing.Color.White
    Appearance29.TextHAlignAsString = "Center"
    Me.gridTags.DisplayLayout.Override.HeaderAppearance = Appearance29
    Me.gridTags.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
    Me.gridTags.DisplayLayout.Override.RowAlternateAppearance = Appearance30
    Appearance31.BorderColor = System.Drawing.Color.LightGray
    Appearance31.TextVAlignAsString = "Middle"
    Me.gridTags.DisplayLayout.Override.RowAppearance = Appearance31
    Me.gridTags.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
    Me.gridTags.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
    Appearance32.BackColor = System.Drawing.Color.LightSteelBlue
    Appearance32.BorderColor = System.Drawing.Color.Black
    Appearance32.FontData.BoldAsString = "True"
    Appearance32.ForeColor = System.Drawing.Color.White
    Me.gridTags.DisplayLayout.Override.SelectedRowAppearance = Appearance32
    Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
    ScrollBarLook1.Appearance = Appearance33
    Me.gridTags.DisplayLayout.ScrollBarLook = ScrollBarLook1
    Me.gridTags.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gridTags.Location = New System.Drawing.Point(24, 96)
    Me.gridTags.Name = "gridTags"
    Me.gridTags.Size = New System.Drawing.Size(560, 272)
    Me.gridTags.TabIndex = 414
    Me.gridTags.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'Tags
    '
    Me.Tags.DBSaveReload = True
    '
    'txtComment
    '
    Me.txtComment.AcceptsReturn = True
    Me.txtComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.txtComment.Appearance = Appearance34
    Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtComment.Location = New System.Drawing.Point(184, 432)
    Me.txtComment.MaxLength = 8000
    Me.txtComment.Multiline = True
    Me.txtComment.Name = "txtComment"
    Me.txtComment.Nullable = False
    Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtComment.Size = New System.Drawing.Size(400, 40)
    Me.txtComment.TabIndex = 412
    Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'lblComment
    '
    Me.lblComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance35.BackColor = System.Drawing.Color.White
    Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance35.ForeColor = System.Drawing.Color.DimGray
    Me.lblComment.Appearance = Appearance35
    Me.lblComment.BackColorInternal = System.Drawing.Color.White
    Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblComment.Location = New System.Drawing.Point(24, 432)
    Me.lblComment.Name = "lblComment"
    Me.lblComment.Size = New System.Drawing.Size(104, 21)
    Me.lblComment.TabIndex = 413
    Me.lblComment.Text = "Receipt Notes:"
    '
    'chkPrintCheck
    '
    Me.chkPrintCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance36.BackColor = System.Drawing.Color.White
    Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance36.FontData.BoldAsString = "True"
    Appearance36.FontData.Name = "Arial"
    Appearance36.FontData.SizeInPoints = 10.0!
    Appearance36.ForeColor = System.Drawing.Color.DimGray
    Me.chkPrintCheck.Appearance = Appearance36
    Me.chkPrintCheck.BackColor = System.Drawing.Color.White
    Me.chkPrintCheck.BackColorInternal = System.Drawing.SystemColors.Control
    Me.chkPrintCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkPrintCheck.Checked = True
    Me.chkPrintCheck.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkPrintCheck.Location = New System.Drawing.Point(432, 384)
    Me.chkPrintCheck.Name = "chkPrintCheck"
    Me.chkPrintCheck.Size = New System.Drawing.Size(152, 16)
    Me.chkPrintCheck.TabIndex = 411
    Me.chkPrintCheck.Text = "Print Check"
    Me.chkPrintCheck.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
    '
    'lblCheckNumber
    '
    Me.lblCheckNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance37.BackColor = System.Drawing.Color.White
    Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance37.ForeColor = System.Drawing.Color.DimGray
    Me.lblCheckNumber.Appearance = Appearance37
    Me.lblCheckNumber.BackColorInternal = System.Drawing.Color.White
    Me.lblCheckNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCheckNumber.Location = New System.Drawing.Point(24, 384)
    Me.lblCheckNumber.Name = "lblCheckNumber"
    Me.lblCheckNumber.Size = New System.Drawing.Size(152, 16)
    Me.lblCheckNumber.TabIndex = 306
    Me.lblCheckNumber.Text = "First Check Number:"
    '
    'UltraLabel5
    '
    Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance38.BackColor = System.Drawing.Color.White
    Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
    Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
    Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
    Appearance38.TextHAlignAsString = "Left"
    Me.UltraLabel5.Appearance = Appearance38
    Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
    Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraLabel5.Location = New System.Drawing.Point(24, 16)
    Me.UltraLabel5.Name = "UltraLabel5"
    Me.UltraLabel5.Size = New System.Drawing.Size(464, 24)
    Me.UltraLabel5.TabIndex = 248
    Me.UltraLabel5.Text = "Collected Tagged Payments"
    '
    'ucTagSweep
    '
    Me.AutoScroll = True
    Me.Controls.Add(Me.Fill_Panel)
    Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Name = "ucTagSweep"
    Me.Size = New System.Drawing.Size(608, 527)
    Me.Fill_Panel.ResumeLayout(False)
    Me.Fill_Panel.PerformLayout()
    CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbQuarter, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nmCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCheckPaidTo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkOneCheckPerTag, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbFunds, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.gridTags, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkPrintCheck, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
