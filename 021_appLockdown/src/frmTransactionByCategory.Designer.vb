<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionByCategory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chkListTransactionType = New System.Windows.Forms.CheckedListBox()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.chkSummary = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMerge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.lblTransactionsIDSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.btnSelectAll = New Infragistics.Win.Misc.UltraButton()
        Me.btnUnselectAll = New Infragistics.Win.Misc.UltraButton()
        Me.btnDefaultCategories = New Infragistics.Win.Misc.UltraButton()
        Me.lblSaveSettings = New Infragistics.Win.Misc.UltraLabel()
        Me.tmTo = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmFrom = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkShowZeroDollarOpensAndReleases = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowZeroDollarOpensAndReleases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkListTransactionType
        '
        Me.chkListTransactionType.CheckOnClick = True
        Me.chkListTransactionType.FormattingEnabled = True
        Me.chkListTransactionType.Location = New System.Drawing.Point(12, 155)
        Me.chkListTransactionType.Name = "chkListTransactionType"
        Me.chkListTransactionType.Size = New System.Drawing.Size(209, 109)
        Me.chkListTransactionType.TabIndex = 0
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance1.Image = My.Resources.Resources.monitor24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance1
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(12, 347)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(122, 40)
        Me.cmdView.TabIndex = 268
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(268, 347)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(122, 40)
        Me.CmdClose.TabIndex = 271
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkSummary
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 11.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSummary.Appearance = Appearance6
        Me.chkSummary.BackColor = System.Drawing.Color.White
        Me.chkSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkSummary.Location = New System.Drawing.Point(227, 154)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(125, 20)
        Me.chkSummary.TabIndex = 274
        Me.chkSummary.Text = "Summary"
        '
        'chkDetails
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkDetails.Appearance = Appearance7
        Me.chkDetails.BackColor = System.Drawing.Color.White
        Me.chkDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkDetails.Location = New System.Drawing.Point(227, 180)
        Me.chkDetails.Name = "chkDetails"
        Me.chkDetails.Size = New System.Drawing.Size(125, 20)
        Me.chkDetails.TabIndex = 275
        Me.chkDetails.Text = "Details"
        '
        'chkMerge
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMerge.Appearance = Appearance12
        Me.chkMerge.BackColor = System.Drawing.Color.White
        Me.chkMerge.BackColorInternal = System.Drawing.Color.White
        Me.chkMerge.Location = New System.Drawing.Point(247, 206)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(125, 20)
        Me.chkMerge.TabIndex = 276
        Me.chkMerge.Text = "Merge"
        '
        'UltraLabel2
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance13
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(409, 399)
        Me.UltraLabel2.TabIndex = 277
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance14.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance14
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(251, 24)
        Me.UltraLabel5.TabIndex = 278
        Me.UltraLabel5.Text = "Select the Period"
        '
        'UltraLabel3
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance15.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance15
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(132, 42)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 1009
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance22
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.SystemColors.Control
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance23
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance17.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance17
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(172, 42)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 1008
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance18
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance19
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Appearance3.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance3
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(12, 42)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 1007
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance8.Image = My.Resources.Resources.printer24
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.btnPrint.Appearance = Appearance8
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnPrint.Location = New System.Drawing.Point(140, 347)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(122, 40)
        Me.btnPrint.TabIndex = 269
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTransactionsIDSelect
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblTransactionsIDSelect.Appearance = Appearance4
        Me.lblTransactionsIDSelect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTransactionsIDSelect.HotTrackAppearance = Appearance5
        Me.lblTransactionsIDSelect.Location = New System.Drawing.Point(302, 47)
        Me.lblTransactionsIDSelect.Name = "lblTransactionsIDSelect"
        Me.lblTransactionsIDSelect.Size = New System.Drawing.Size(88, 18)
        Me.lblTransactionsIDSelect.TabIndex = 1033
        Me.lblTransactionsIDSelect.Text = "Resident ID"
        Me.lblTransactionsIDSelect.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnSelectAll
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.btnSelectAll.Appearance = Appearance9
        Me.btnSelectAll.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectAll.Location = New System.Drawing.Point(12, 96)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(87, 23)
        Me.btnSelectAll.TabIndex = 271
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnUnselectAll
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.btnUnselectAll.Appearance = Appearance10
        Me.btnUnselectAll.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnUnselectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnselectAll.Location = New System.Drawing.Point(105, 96)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(117, 23)
        Me.btnUnselectAll.TabIndex = 1034
        Me.btnUnselectAll.Text = "Unselect All"
        Me.btnUnselectAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDefaultCategories
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.btnDefaultCategories.Appearance = Appearance11
        Me.btnDefaultCategories.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnDefaultCategories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultCategories.Location = New System.Drawing.Point(228, 96)
        Me.btnDefaultCategories.Name = "btnDefaultCategories"
        Me.btnDefaultCategories.Size = New System.Drawing.Size(125, 23)
        Me.btnDefaultCategories.TabIndex = 1035
        Me.btnDefaultCategories.Text = "Default Categories"
        Me.btnDefaultCategories.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSaveSettings
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblSaveSettings.Appearance = Appearance16
        Me.lblSaveSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSaveSettings.HotTrackAppearance = Appearance29
        Me.lblSaveSettings.Location = New System.Drawing.Point(11, 296)
        Me.lblSaveSettings.Name = "lblSaveSettings"
        Me.lblSaveSettings.Size = New System.Drawing.Size(88, 18)
        Me.lblSaveSettings.TabIndex = 1036
        Me.lblSaveSettings.Text = "Save Settings"
        Me.lblSaveSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'tmTo
        '
        Me.tmTo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTimeValue
        Me.tmTo.InputMask = "{LOC}hh:mm tt"
        Me.tmTo.Location = New System.Drawing.Point(196, 69)
        Me.tmTo.Name = "tmTo"
        Me.tmTo.NonAutoSizeHeight = 20
        Me.tmTo.Size = New System.Drawing.Size(80, 20)
        Me.tmTo.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmTo.TabIndex = 1038
        Me.tmTo.Text = "11:59 PM"
        '
        'tmFrom
        '
        Me.tmFrom.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTimeValue
        Me.tmFrom.InputMask = "{LOC}hh:mm tt"
        Me.tmFrom.Location = New System.Drawing.Point(36, 69)
        Me.tmFrom.Name = "tmFrom"
        Me.tmFrom.NonAutoSizeHeight = 20
        Me.tmFrom.Size = New System.Drawing.Size(80, 20)
        Me.tmFrom.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmFrom.TabIndex = 1037
        Me.tmFrom.Text = "12:00 AM"
        '
        'UltraLabel1
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance20.TextHAlignAsString = "Left"
        Appearance20.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance20
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel1.HotTrackAppearance = Appearance21
        Me.UltraLabel1.Location = New System.Drawing.Point(11, 320)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(228, 18)
        Me.UltraLabel1.TabIndex = 1039
        Me.UltraLabel1.Text = "Transactions by Category Details Export"
        Me.UltraLabel1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance24.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance24
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel4.Location = New System.Drawing.Point(228, 134)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(149, 21)
        Me.UltraLabel4.TabIndex = 1040
        Me.UltraLabel4.Text = "Choose the Reports"
        '
        'UltraLabel6
        '
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.Transparent
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance25
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel6.Location = New System.Drawing.Point(12, 131)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(209, 24)
        Me.UltraLabel6.TabIndex = 1041
        Me.UltraLabel6.Text = "Transaction Types to Show"
        '
        'chkShowZeroDollarOpensAndReleases
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance26.FontData.Name = "default"
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.chkShowZeroDollarOpensAndReleases.Appearance = Appearance26
        Me.chkShowZeroDollarOpensAndReleases.BackColor = System.Drawing.Color.Transparent
        Me.chkShowZeroDollarOpensAndReleases.BackColorInternal = System.Drawing.Color.White
        Me.chkShowZeroDollarOpensAndReleases.Location = New System.Drawing.Point(11, 270)
        Me.chkShowZeroDollarOpensAndReleases.Name = "chkShowZeroDollarOpensAndReleases"
        Me.chkShowZeroDollarOpensAndReleases.Size = New System.Drawing.Size(378, 20)
        Me.chkShowZeroDollarOpensAndReleases.TabIndex = 1042
        Me.chkShowZeroDollarOpensAndReleases.Text = "Show Zero Dollar Opens and Releases"
        '
        'frmTransactionByCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 399)
        Me.Controls.Add(Me.chkShowZeroDollarOpensAndReleases)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.tmTo)
        Me.Controls.Add(Me.tmFrom)
        Me.Controls.Add(Me.lblSaveSettings)
        Me.Controls.Add(Me.btnDefaultCategories)
        Me.Controls.Add(Me.btnUnselectAll)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.lblTransactionsIDSelect)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.chkMerge)
        Me.Controls.Add(Me.chkDetails)
        Me.Controls.Add(Me.chkSummary)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.chkListTransactionType)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmTransactionByCategory"
        Me.Text = "Transactions By Category Reports"
        CType(Me.chkSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowZeroDollarOpensAndReleases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkListTransactionType As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkSummary As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMerge As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTransactionsIDSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSelectAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUnselectAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDefaultCategories As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSaveSettings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmTo As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmFrom As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkShowZeroDollarOpensAndReleases As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
