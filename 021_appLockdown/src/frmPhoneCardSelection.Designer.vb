<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhoneCardSelection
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

    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbPhoneCards As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridProperty As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents nmPhoneCard As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblRemove As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventoryLocation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResidentProperty", -1)
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPropertyID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemDescription")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoid")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReceived")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReleased")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNumber", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastUser")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBNew")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAmount")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayInmate")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BatchNumber", 0)
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhoneCardSelection))
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbPhoneCards = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton
        Me.gridProperty = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.nmPhoneCard = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblRemove = New Infragistics.Win.Misc.UltraLabel
        Me.cmbInventoryLocation = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.cmbPhoneCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPhoneCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInventoryLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance29
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(424, 322)
        Me.UltraLabel2.TabIndex = 297
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance30.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance30
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(328, 24)
        Me.UltraLabel5.TabIndex = 298
        Me.UltraLabel5.Text = "Enter or Choose A Phone Card:"
        '
        'cmbPhoneCards
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPhoneCards.Appearance = Appearance31
        Me.cmbPhoneCards.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPhoneCards.ButtonAppearance = Appearance32
        Me.cmbPhoneCards.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPhoneCards.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPhoneCards.Location = New System.Drawing.Point(24, 64)
        Me.cmbPhoneCards.Name = "cmbPhoneCards"
        Me.cmbPhoneCards.Size = New System.Drawing.Size(336, 22)
        Me.cmbPhoneCards.TabIndex = 1
        Me.cmbPhoneCards.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance33.Image = My.Resources.Resources.check24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOK.Appearance = Appearance33
        Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(24, 276)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(112, 40)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance34.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance34.Image = My.Resources.Resources.add24
        Appearance34.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdAdd.Appearance = Appearance34
        Me.cmdAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAdd.Location = New System.Drawing.Point(24, 116)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(112, 40)
        Me.cmdAdd.TabIndex = 3
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridProperty
        '
        Me.gridProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProperty.Cursor = System.Windows.Forms.Cursors.Default
        Appearance35.BackColor = System.Drawing.Color.White
        Me.gridProperty.DisplayLayout.Appearance = Appearance35
        Me.gridProperty.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn61.Header.VisiblePosition = 0
        UltraGridColumn61.Hidden = True
        UltraGridColumn61.Width = 28
        UltraGridColumn62.Header.Caption = "Description"
        UltraGridColumn62.Header.VisiblePosition = 1
        UltraGridColumn62.Hidden = True
        UltraGridColumn62.Width = 101
        UltraGridColumn63.Header.VisiblePosition = 2
        UltraGridColumn63.Hidden = True
        UltraGridColumn63.Width = 25
        UltraGridColumn64.Header.VisiblePosition = 3
        UltraGridColumn64.Hidden = True
        UltraGridColumn64.Width = 29
        UltraGridColumn65.Header.VisiblePosition = 4
        UltraGridColumn65.Hidden = True
        UltraGridColumn65.Width = 35
        UltraGridColumn66.Header.VisiblePosition = 5
        UltraGridColumn66.Hidden = True
        UltraGridColumn66.Width = 42
        UltraGridColumn67.Header.VisiblePosition = 6
        UltraGridColumn67.Hidden = True
        UltraGridColumn67.Width = 34
        UltraGridColumn68.Header.VisiblePosition = 9
        UltraGridColumn68.Hidden = True
        UltraGridColumn68.Width = 46
        UltraGridColumn69.Header.VisiblePosition = 10
        UltraGridColumn69.Hidden = True
        UltraGridColumn69.Width = 44
        UltraGridColumn70.Header.VisiblePosition = 11
        UltraGridColumn70.Hidden = True
        UltraGridColumn70.Width = 46
        UltraGridColumn71.Header.VisiblePosition = 12
        UltraGridColumn71.Hidden = True
        UltraGridColumn71.Width = 39
        UltraGridColumn72.Header.VisiblePosition = 13
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.Width = 50
        Appearance36.TextHAlignAsString = "Center"
        UltraGridColumn73.CellAppearance = Appearance36
        UltraGridColumn73.Header.Caption = "Received"
        UltraGridColumn73.Header.VisiblePosition = 20
        UltraGridColumn73.Hidden = True
        UltraGridColumn73.Width = 66
        UltraGridColumn74.Header.VisiblePosition = 14
        UltraGridColumn74.Hidden = True
        UltraGridColumn74.Width = 46
        Appearance37.TextHAlignAsString = "Center"
        UltraGridColumn75.CellAppearance = Appearance37
        UltraGridColumn75.Header.Caption = "Item #"
        UltraGridColumn75.Header.VisiblePosition = 8
        UltraGridColumn75.Width = 184
        UltraGridColumn76.Header.VisiblePosition = 15
        UltraGridColumn76.Hidden = True
        UltraGridColumn76.Width = 46
        UltraGridColumn77.Header.VisiblePosition = 16
        UltraGridColumn77.Hidden = True
        UltraGridColumn77.Width = 58
        UltraGridColumn78.Header.VisiblePosition = 17
        UltraGridColumn78.Hidden = True
        UltraGridColumn78.Width = 59
        UltraGridColumn79.Header.VisiblePosition = 18
        UltraGridColumn79.Hidden = True
        UltraGridColumn79.Width = 62
        UltraGridColumn80.Header.VisiblePosition = 19
        UltraGridColumn80.Hidden = True
        UltraGridColumn80.Width = 70
        UltraGridColumn81.Header.VisiblePosition = 21
        UltraGridColumn81.Hidden = True
        UltraGridColumn81.Width = 79
        Appearance38.TextHAlignAsString = "Right"
        UltraGridColumn82.CellAppearance = Appearance38
        UltraGridColumn82.Header.Caption = "Value"
        UltraGridColumn82.Header.VisiblePosition = 22
        UltraGridColumn82.Width = 57
        UltraGridColumn83.Header.VisiblePosition = 23
        UltraGridColumn83.Hidden = True
        UltraGridColumn83.Width = 87
        UltraGridColumn84.Header.VisiblePosition = 24
        UltraGridColumn84.Hidden = True
        UltraGridColumn84.Width = 109
        Appearance39.TextHAlignAsString = "Center"
        UltraGridColumn85.CellAppearance = Appearance39
        UltraGridColumn85.Header.Caption = "Batch"
        UltraGridColumn85.Header.VisiblePosition = 7
        UltraGridColumn85.Width = 76
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85})
        Me.gridProperty.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.gridProperty.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridProperty.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridProperty.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProperty.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProperty.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Me.gridProperty.DisplayLayout.Override.CardAreaAppearance = Appearance40
        Me.gridProperty.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridProperty.DisplayLayout.Override.CellPadding = 0
        Me.gridProperty.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.Name = "Arial"
        Appearance41.FontData.SizeInPoints = 10.0!
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.TextHAlignAsString = "Center"
        Me.gridProperty.DisplayLayout.Override.HeaderAppearance = Appearance41
        Me.gridProperty.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridProperty.DisplayLayout.Override.RowAlternateAppearance = Appearance42
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BorderColor = System.Drawing.Color.LightGray
        Appearance43.TextVAlignAsString = "Middle"
        Me.gridProperty.DisplayLayout.Override.RowAppearance = Appearance43
        Me.gridProperty.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance44.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance44.BorderColor = System.Drawing.Color.Black
        Appearance44.ForeColor = System.Drawing.Color.Black
        Me.gridProperty.DisplayLayout.Override.SelectedRowAppearance = Appearance44
        Me.gridProperty.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridProperty.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook2.Appearance = Appearance45
        Me.gridProperty.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.gridProperty.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridProperty.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridProperty.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridProperty.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridProperty.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridProperty.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridProperty.Location = New System.Drawing.Point(24, 168)
        Me.gridProperty.Name = "gridProperty"
        Me.gridProperty.Size = New System.Drawing.Size(336, 104)
        Me.gridProperty.TabIndex = 304
        Me.gridProperty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmPhoneCard
        '
        Appearance46.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance46.TextVAlignAsString = "Middle"
        Me.nmPhoneCard.Appearance = Appearance46
        Me.nmPhoneCard.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPhoneCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPhoneCard.Location = New System.Drawing.Point(24, 88)
        Me.nmPhoneCard.MaxLength = 15
        Me.nmPhoneCard.Name = "nmPhoneCard"
        Me.nmPhoneCard.Size = New System.Drawing.Size(144, 22)
        Me.nmPhoneCard.TabIndex = 2
        Me.nmPhoneCard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblRemove
        '
        Me.lblRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance47.TextHAlignAsString = "Right"
        Me.lblRemove.Appearance = Appearance47
        Me.lblRemove.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblRemove.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemove.Location = New System.Drawing.Point(264, 272)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(96, 16)
        Me.lblRemove.TabIndex = 319
        Me.lblRemove.Text = "Remove"
        '
        'cmbInventoryLocation
        '
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbInventoryLocation.Appearance = Appearance48
        Me.cmbInventoryLocation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbInventoryLocation.ButtonAppearance = Appearance49
        Me.cmbInventoryLocation.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbInventoryLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInventoryLocation.Location = New System.Drawing.Point(24, 40)
        Me.cmbInventoryLocation.Name = "cmbInventoryLocation"
        Me.cmbInventoryLocation.Size = New System.Drawing.Size(336, 22)
        Me.cmbInventoryLocation.TabIndex = 0
        Me.cmbInventoryLocation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbInventoryLocation.Visible = False
        '
        'frmPhoneCardSelection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 322)
        Me.Controls.Add(Me.cmbInventoryLocation)
        Me.Controls.Add(Me.lblRemove)
        Me.Controls.Add(Me.nmPhoneCard)
        Me.Controls.Add(Me.gridProperty)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmbPhoneCards)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPhoneCardSelection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Phone Cards"
        Me.TopMost = True
        CType(Me.cmbPhoneCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPhoneCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInventoryLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
