<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPreBooking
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
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblDoubleClick As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridPreBookings As Infragistics.Win.UltraWinGrid.UltraGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PreBooking", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreBookingID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOfBirth")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCreated", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstName")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastName")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Suffix")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Status")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Balance")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPreBooking))
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton()
        Me.lblDoubleClick = New Infragistics.Win.Misc.UltraLabel()
        Me.gridPreBookings = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdAddFunds = New Infragistics.Win.Misc.UltraButton()
        Me.cmdMerge = New Infragistics.Win.Misc.UltraButton()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSearch = New Infragistics.Win.Misc.UltraLabel()
        Me.PreBookingListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmdVoid = New Infragistics.Win.Misc.UltraButton()
        Me.cmdDisburse = New Infragistics.Win.Misc.UltraButton()
        Me.picClose = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        CType(Me.gridPreBookings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreBookingListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = My.Resources.Resources.add24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdNew.Appearance = Appearance1
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(14, 480)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(96, 40)
        Me.cmdNew.TabIndex = 294
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDoubleClick
        '
        Me.lblDoubleClick.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Center"
        Me.lblDoubleClick.Appearance = Appearance2
        Me.lblDoubleClick.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDoubleClick.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoubleClick.Location = New System.Drawing.Point(162, 63)
        Me.lblDoubleClick.Name = "lblDoubleClick"
        Me.lblDoubleClick.Size = New System.Drawing.Size(284, 16)
        Me.lblDoubleClick.TabIndex = 298
        Me.lblDoubleClick.Text = "Double-click on a Pre-Book to Edit"
        '
        'gridPreBookings
        '
        Me.gridPreBookings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75
        Me.gridPreBookings.DisplayLayout.Appearance = Appearance3
        Me.gridPreBookings.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 92
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn2.Width = 112
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Width = 103
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 46
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 49
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 53
        UltraGridColumn7.Header.VisiblePosition = 9
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 58
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Width = 92
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 92
        UltraGridColumn10.Header.VisiblePosition = 1
        UltraGridColumn10.Width = 187
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Width = 98
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 41
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 39
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 34
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 58
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 93
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16})
        Me.gridPreBookings.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridPreBookings.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridPreBookings.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridPreBookings.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPreBookings.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.gridPreBookings.DisplayLayout.Override.CardAreaAppearance = Appearance4
        Me.gridPreBookings.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridPreBookings.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridPreBookings.DisplayLayout.Override.HeaderAppearance = Appearance5
        Me.gridPreBookings.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.gridPreBookings.DisplayLayout.Override.RowSelectorAppearance = Appearance6
        Me.gridPreBookings.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridPreBookings.DisplayLayout.Override.SelectedRowAppearance = Appearance7
        Me.gridPreBookings.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPreBookings.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPreBookings.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridPreBookings.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridPreBookings.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridPreBookings.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridPreBookings.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridPreBookings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPreBookings.Location = New System.Drawing.Point(8, 79)
        Me.gridPreBookings.Name = "gridPreBookings"
        Me.gridPreBookings.Size = New System.Drawing.Size(592, 376)
        Me.gridPreBookings.TabIndex = 293
        Me.gridPreBookings.TabStop = False
        Me.gridPreBookings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPreBookings.Visible = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance8
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 7)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(592, 24)
        Me.UltraLabel5.TabIndex = 297
        Me.UltraLabel5.Text = "Pre-Booking"
        '
        'UltraLabel1
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 528)
        Me.UltraLabel1.TabIndex = 299
        '
        'cmdAddFunds
        '
        Me.cmdAddFunds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.Image = My.Resources.Resources.currency_dollar24
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdAddFunds.Appearance = Appearance10
        Me.cmdAddFunds.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdAddFunds.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdAddFunds.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAddFunds.Location = New System.Drawing.Point(132, 480)
        Me.cmdAddFunds.Name = "cmdAddFunds"
        Me.cmdAddFunds.Size = New System.Drawing.Size(96, 40)
        Me.cmdAddFunds.TabIndex = 300
        Me.cmdAddFunds.Text = "Add Funds"
        Me.cmdAddFunds.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdMerge
        '
        Me.cmdMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance11.Image = My.Resources.Resources.safe_into24
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdMerge.Appearance = Appearance11
        Me.cmdMerge.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdMerge.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMerge.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdMerge.Location = New System.Drawing.Point(502, 480)
        Me.cmdMerge.Name = "cmdMerge"
        Me.cmdMerge.Size = New System.Drawing.Size(96, 40)
        Me.cmdMerge.TabIndex = 301
        Me.cmdMerge.Text = "Merge"
        Me.cmdMerge.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdMerge.Visible = False
        '
        'txtSearch
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSearch.Appearance = Appearance12
        Me.txtSearch.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSearch.Location = New System.Drawing.Point(70, 37)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(192, 19)
        Me.txtSearch.TabIndex = 303
        Me.txtSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSearch
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Appearance13.BorderColor = System.Drawing.Color.White
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSearch.Appearance = Appearance13
        Me.lblSearch.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(14, 37)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(56, 24)
        Me.lblSearch.TabIndex = 302
        Me.lblSearch.Text = "Search:"
        '
        'PreBookingListBindingSource
        '
        Me.PreBookingListBindingSource.DataSource = GetType(Global.libLockdown.PreBookingList)
        '
        'cmdVoid
        '
        Me.cmdVoid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance14.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance14.Image = My.Resources.Resources.band_aid24
        Appearance14.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdVoid.Appearance = Appearance14
        Me.cmdVoid.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdVoid.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoid.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdVoid.Location = New System.Drawing.Point(250, 480)
        Me.cmdVoid.Name = "cmdVoid"
        Me.cmdVoid.Size = New System.Drawing.Size(96, 40)
        Me.cmdVoid.TabIndex = 304
        Me.cmdVoid.Text = "Void"
        Me.cmdVoid.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDisburse
        '
        Me.cmdDisburse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance15.Image = My.Resources.Resources.hand_money24
        Appearance15.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDisburse.Appearance = Appearance15
        Me.cmdDisburse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.cmdDisburse.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdDisburse.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDisburse.Location = New System.Drawing.Point(368, 480)
        Me.cmdDisburse.Name = "cmdDisburse"
        Me.cmdDisburse.Size = New System.Drawing.Size(112, 40)
        Me.cmdDisburse.TabIndex = 305
        Me.cmdDisburse.Text = "Disburse"
        Me.cmdDisburse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75
        Me.picClose.Appearance = Appearance16
        Me.picClose.BorderShadowColor = System.Drawing.Color.Empty
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), Object)
        Me.picClose.Location = New System.Drawing.Point(574, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(24, 24)
        Me.picClose.TabIndex = 306
        '
        'ucPreBooking
        '
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.cmdDisburse)
        Me.Controls.Add(Me.cmdVoid)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.cmdMerge)
        Me.Controls.Add(Me.cmdAddFunds)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.lblDoubleClick)
        Me.Controls.Add(Me.gridPreBookings)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucPreBooking"
        Me.Size = New System.Drawing.Size(608, 528)
        CType(Me.gridPreBookings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreBookingListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PreBookingListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmdAddFunds As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdMerge As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSearch As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdVoid As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdDisburse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picClose As Infragistics.Win.UltraWinEditors.UltraPictureBox

End Class
