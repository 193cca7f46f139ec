Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInmate))
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance321 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance322 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand19 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResidentProperty", -1)
        Dim UltraGridColumn333 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPropertyID")
        Dim UltraGridColumn334 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemDescription")
        Dim UltraGridColumn335 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn336 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn337 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn338 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoid")
        Dim UltraGridColumn339 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location1")
        Dim UltraGridColumn340 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location2")
        Dim UltraGridColumn341 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Location3")
        Dim UltraGridColumn342 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn343 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount")
        Dim UltraGridColumn344 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn345 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReceived")
        Dim Appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn346 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReleased")
        Dim UltraGridColumn347 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNumber")
        Dim Appearance271 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn348 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastUser")
        Dim UltraGridColumn349 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBNew")
        Dim UltraGridColumn350 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn351 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn352 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn353 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn354 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAmount")
        Dim Appearance331 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn355 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayInmate")
        Dim UltraGridColumn356 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn357 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BatchNumber", 0)
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn358 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReleasedTo", 1)
        Dim UltraGridColumn359 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Condition", 2)
        Dim Appearance323 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn360 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SignInSignatureGUID", 3)
        Dim UltraGridColumn361 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SignOutSignatureGUID", 4)
        Dim UltraGridColumn362 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName", 5)
        Dim UltraGridColumn363 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsSigned", 6)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance109 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance372 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand20 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("RestrictionAssignmentList", -1)
        Dim UltraGridColumn364 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RestrictionAssignmentID")
        Dim UltraGridColumn365 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RestrictionID")
        Dim UltraGridColumn366 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn367 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn368 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateAssigned", -1, Nothing, 700800844, 2, 0)
        Dim UltraGridColumn369 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateRemove", -1, Nothing, 700800844, 4, 0)
        Dim UltraGridColumn370 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsAutoRemove")
        Dim UltraGridColumn371 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment", -1, Nothing, 700800844, 3, 0)
        Dim UltraGridColumn372 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RemovedOn")
        Dim UltraGridColumn373 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RemovedByUserID")
        Dim UltraGridColumn374 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn375 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn376 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn377 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn378 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn379 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Restriction", 0, Nothing, 700800844, 0, 0)
        Dim UltraGridColumn380 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("User", 1, Nothing, 700800844, 1, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridGroup9 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 700800844)
        Dim Appearance373 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance374 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance375 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance376 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance377 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance378 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance379 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance380 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance381 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance382 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance383 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmbLoc3.Name = "cmbLoc3"
        Me.cmbLoc3.Size = New System.Drawing.Size(HighResPosOffset4, HighResPosOffset1)
        Me.cmbLoc3.TabIndex = 367
        '
        'cmbLoc2
        '
        Me.cmbLoc2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLoc2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmbLoc2.Location = New System.Drawing.Point(688, 45)
        Me.cmbLoc2.Name = "cmbLoc2"
        Me.cmbLoc2.Size = New System.Drawing.Size(HighResPosOffset4, HighResPosOffset1)
        Me.cmbLoc2.TabIndex = 366
        '
        'cmbLoc1
        '
        Me.cmbLoc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLoc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmbLoc1.Location = New System.Drawing.Point(576, 45)
        Me.cmbLoc1.Name = "cmbLoc1"
        Me.cmbLoc1.Size = New System.Drawing.Size(104, HighResPosOffset1)
        Me.cmbLoc1.TabIndex = 365
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance131.BackColor = System.Drawing.Color.White
        Appearance131.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance131.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance131.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance131.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel14.Appearance = Appearance131
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(496, 49)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(HighResPosOffset3, 16)
        Me.UltraLabel14.TabIndex = 368
        Me.UltraLabel14.Text = "Location:"
        '
        'lblView
        '
        Me.lblView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance132.BackColor = System.Drawing.Color.White
        Appearance132.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance132.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance132.TextVAlignAsString = "Middle"
        Me.lblView.Appearance = Appearance132
        Me.lblView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance321.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblView.HotTrackAppearance = Appearance321
        Me.lblView.Location = New System.Drawing.Point(32, 42)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(448, 33)
        Me.lblView.TabIndex = 301
        Me.lblView.Text = "View:  All check transactions"
        Me.lblView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'picViewTriangle
        '
        Appearance322.BackColor = System.Drawing.Color.White
        Appearance322.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance322.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance322.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picViewTriangle.Appearance = Appearance322
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.Image = resources.GetObject("picViewTriangle.Image")
        Me.picViewTriangle.Location = New System.Drawing.Point(8, 47)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(23, 23)
        Me.picViewTriangle.TabIndex = 300
        '
        'gridProperty
        '
        Me.gridProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProperty.Cursor = System.Windows.Forms.Cursors.Default
        Appearance13.BackColor = System.Drawing.Color.White
        Me.gridProperty.DisplayLayout.Appearance = Appearance13
        Me.gridProperty.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn333.Header.VisiblePosition = 0
        UltraGridColumn333.Hidden = True
        UltraGridColumn333.Width = 28
        UltraGridColumn334.Header.Caption = "Description"
        UltraGridColumn334.Header.VisiblePosition = 3
        UltraGridColumn334.Width = 122
        UltraGridColumn335.Header.VisiblePosition = 4
        UltraGridColumn335.Hidden = True
        UltraGridColumn335.Width = 25
        UltraGridColumn336.Header.VisiblePosition = 5
        UltraGridColumn336.Hidden = True
        UltraGridColumn336.Width = 29
        UltraGridColumn337.Header.VisiblePosition = 6
        UltraGridColumn337.Hidden = True
        UltraGridColumn337.Width = 35
        UltraGridColumn338.Header.VisiblePosition = 7
        UltraGridColumn338.Hidden = True
        UltraGridColumn338.Width = 42
        UltraGridColumn339.Header.VisiblePosition = 8
        UltraGridColumn339.Hidden = True
        UltraGridColumn339.Width = 34
        UltraGridColumn340.Header.VisiblePosition = 11
        UltraGridColumn340.Hidden = True
        UltraGridColumn340.Width = 46
        UltraGridColumn341.Header.VisiblePosition = 12
        UltraGridColumn341.Hidden = True
        UltraGridColumn341.Width = 44
        UltraGridColumn342.Header.VisiblePosition = 13
        UltraGridColumn342.Hidden = True
        UltraGridColumn342.Width = 46
        UltraGridColumn343.Header.VisiblePosition = 14
        UltraGridColumn343.Hidden = True
        UltraGridColumn343.Width = 39
        UltraGridColumn344.Header.VisiblePosition = 15
        UltraGridColumn344.Hidden = True
        UltraGridColumn344.Width = 50
        Appearance191.TextHAlignAsString = "Center"
        UltraGridColumn345.CellAppearance = Appearance191
        UltraGridColumn345.Header.Caption = "Assigned"
        UltraGridColumn345.Header.VisiblePosition = 22
        UltraGridColumn345.Width = 103
        UltraGridColumn346.Header.VisiblePosition = 16
        UltraGridColumn346.Hidden = True
        UltraGridColumn346.Width = 46
        Appearance271.TextHAlignAsString = "Center"
        UltraGridColumn347.CellAppearance = Appearance271
        UltraGridColumn347.Header.Caption = "Item #"
        UltraGridColumn347.Header.VisiblePosition = 10
        UltraGridColumn347.Width = 176
        UltraGridColumn348.Header.VisiblePosition = 17
        UltraGridColumn348.Hidden = True
        UltraGridColumn348.Width = 46
        UltraGridColumn349.Header.VisiblePosition = 18
        UltraGridColumn349.Hidden = True
        UltraGridColumn349.Width = 58
        UltraGridColumn350.Header.VisiblePosition = 19
        UltraGridColumn350.Hidden = True
        UltraGridColumn350.Width = 59
        UltraGridColumn351.Header.VisiblePosition = 20
        UltraGridColumn351.Hidden = True
        UltraGridColumn351.Width = 62
        UltraGridColumn352.Header.VisiblePosition = 21
        UltraGridColumn352.Hidden = True
        UltraGridColumn352.Width = 70
        UltraGridColumn353.Header.VisiblePosition = 23
        UltraGridColumn353.Hidden = True
        UltraGridColumn353.Width = 79
        Appearance331.TextHAlignAsString = "Right"
        UltraGridColumn354.CellAppearance = Appearance331
        UltraGridColumn354.Header.Caption = "Value"
        UltraGridColumn354.Header.VisiblePosition = HighResPosOffset1
        UltraGridColumn354.Width = 84
        UltraGridColumn355.Header.VisiblePosition = 25
        UltraGridColumn355.Hidden = True
        UltraGridColumn355.Width = 87
        UltraGridColumn356.Header.VisiblePosition = 26
        UltraGridColumn356.Hidden = True
        UltraGridColumn356.Width = 109
        Appearance133.TextHAlignAsString = "Center"
        UltraGridColumn357.CellAppearance = Appearance133
        UltraGridColumn357.Header.Caption = "Batch"
        UltraGridColumn357.Header.VisiblePosition = 9
        UltraGridColumn357.Width = 131
        UltraGridColumn358.Header.VisiblePosition = 27
        UltraGridColumn358.Hidden = True
        UltraGridColumn358.Width = 92
        Appearance323.TextHAlignAsString = "Center"
        UltraGridColumn359.CellAppearance = Appearance323
        UltraGridColumn359.Header.VisiblePosition = 28
        UltraGridColumn359.MaxWidth = 75
        UltraGridColumn359.MinWidth = 75
        UltraGridColumn359.Width = 75
        UltraGridColumn360.Header.VisiblePosition = 29
        UltraGridColumn360.Hidden = True
        UltraGridColumn360.Width = 112
        UltraGridColumn361.Header.VisiblePosition = 30
        UltraGridColumn361.Hidden = True
        UltraGridColumn361.Width = 113
        UltraGridColumn362.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn362.Header.Caption = "Type"
        UltraGridColumn362.Header.VisiblePosition = 2
        UltraGridColumn362.MaxWidth = 150
        UltraGridColumn362.MinWidth = 150
        UltraGridColumn362.Width = 150
        UltraGridColumn363.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        UltraGridColumn363.CellAppearance = Appearance14
        UltraGridColumn363.Header.Caption = ""
        UltraGridColumn363.Header.VisiblePosition = 1
        UltraGridColumn363.MaxWidth = 20
        UltraGridColumn363.MinWidth = 20
        UltraGridColumn363.TabStop = False
        UltraGridColumn363.Width = 20
        UltraGridBand19.Columns.AddRange(New Object() {UltraGridColumn333, UltraGridColumn334, UltraGridColumn335, UltraGridColumn336, UltraGridColumn337, UltraGridColumn338, UltraGridColumn339, UltraGridColumn340, UltraGridColumn341, UltraGridColumn342, UltraGridColumn343, UltraGridColumn344, UltraGridColumn345, UltraGridColumn346, UltraGridColumn347, UltraGridColumn348, UltraGridColumn349, UltraGridColumn350, UltraGridColumn351, UltraGridColumn352, UltraGridColumn353, UltraGridColumn354, UltraGridColumn355, UltraGridColumn356, UltraGridColumn357, UltraGridColumn358, UltraGridColumn359, UltraGridColumn360, UltraGridColumn361, UltraGridColumn362, UltraGridColumn363})
        Me.gridProperty.DisplayLayout.BandsSerializer.Add(UltraGridBand19)
        Me.gridProperty.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridProperty.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridProperty.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProperty.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridProperty.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance104.BackColor = System.Drawing.Color.Transparent
        Me.gridProperty.DisplayLayout.Override.CardAreaAppearance = Appearance104
        Me.gridProperty.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridProperty.DisplayLayout.Override.CellPadding = 0
        Me.gridProperty.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance105.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance105.FontData.BoldAsString = "True"
        Appearance105.FontData.Name = "Arial"
        Appearance105.FontData.SizeInPoints = 10.0!
        Appearance105.ForeColor = System.Drawing.Color.White
        Appearance105.TextHAlignAsString = "Center"
        Me.gridProperty.DisplayLayout.Override.HeaderAppearance = Appearance105
        Me.gridProperty.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance106.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridProperty.DisplayLayout.Override.RowAlternateAppearance = Appearance106
        Appearance107.BackColor = System.Drawing.Color.White
        Appearance107.BorderColor = System.Drawing.Color.LightGray
        Appearance107.TextVAlignAsString = "Middle"
        Me.gridProperty.DisplayLayout.Override.RowAppearance = Appearance107
        Me.gridProperty.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance108.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance108.BorderColor = System.Drawing.Color.Black
        Appearance108.ForeColor = System.Drawing.Color.Black
        Me.gridProperty.DisplayLayout.Override.SelectedRowAppearance = Appearance108
        Me.gridProperty.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridProperty.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridProperty.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance372.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance109.Appearance = Appearance372
        Me.gridProperty.DisplayLayout.ScrollBarLook = Appearance109
        Me.gridProperty.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridProperty.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridProperty.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridProperty.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridProperty.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridProperty.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridProperty.Location = New System.Drawing.Point(8, 80)
        Me.gridProperty.Name = "gridProperty"
        Me.gridProperty.Size = New System.Drawing.Size(880, 204)
        Me.gridProperty.TabIndex = 299
        Me.gridProperty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNewProperty
        '
        Me.btnNewProperty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance110.BackColor = System.Drawing.Color.White
        Appearance110.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance110.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance110.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance110.Image = My.Resources.Resources.add24
        Appearance110.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.btnNewProperty.Appearance = Appearance110
        Me.btnNewProperty.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnNewProperty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewProperty.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.btnNewProperty.Location = New System.Drawing.Point(8, 300)
        Me.btnNewProperty.Name = "btnNewProperty"
        Me.btnNewProperty.ShowFocusRect = False
        Me.btnNewProperty.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.btnNewProperty.TabIndex = 298
        Me.btnNewProperty.Text = "New"
        Me.btnNewProperty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance111.BackColor = System.Drawing.Color.White
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance111.TextHAlignAsString = "Left"
        Me.UltraLabel13.Appearance = Appearance111
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(616, HighResPosOffset1)
        Me.UltraLabel13.TabIndex = 293
        Me.UltraLabel13.Text = "Resident Property"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.dtRestrictionRemove)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRestrictionRemoveOn)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl1.Controls.Add(Me.nmManualAssignDays)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRestrictionRemoveAfter)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbRestrictions)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdAssignRestriction)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdDeleteRestriction)
        Me.UltraTabPageControl1.Controls.Add(Me.gridRestrictions)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(894, 479)
        '
        'dtRestrictionRemove
        '
        Appearance112.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtRestrictionRemove.Appearance = Appearance112
        Me.dtRestrictionRemove.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtRestrictionRemove.DateTime = New Date(2018, 4, 26, 0, 0, 0, 0)
        Me.dtRestrictionRemove.FormatString = "MM/dd/yyyy"
        Me.dtRestrictionRemove.Location = New System.Drawing.Point(400, HighResPosOffset2)
        Me.dtRestrictionRemove.Name = "dtRestrictionRemove"
        Me.dtRestrictionRemove.Size = New System.Drawing.Size(104, 22)
        Me.dtRestrictionRemove.TabIndex = 295
        Me.dtRestrictionRemove.Value = New Date(2018, 4, 26, 0, 0, 0, 0)
        '
        'lblRestrictionRemoveOn
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.ForeColor = System.Drawing.Color.DimGray
        Me.lblRestrictionRemoveOn.Appearance = Appearance41
        Me.lblRestrictionRemoveOn.BackColorInternal = System.Drawing.Color.White
        Me.lblRestrictionRemoveOn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestrictionRemoveOn.Location = New System.Drawing.Point(315, HighResPosOffset2)
        Me.lblRestrictionRemoveOn.Name = "lblRestrictionRemoveOn"
        Me.lblRestrictionRemoveOn.Size = New System.Drawing.Size(88, 21)
        Me.lblRestrictionRemoveOn.TabIndex = 260
        Me.lblRestrictionRemoveOn.Text = "Remove on:"
        Me.lblRestrictionRemoveOn.Visible = False
        '
        'UltraLabel7
        '
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance55.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance55
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(456, HighResPosOffset2)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(40, 21)
        Me.UltraLabel7.TabIndex = 258
        Me.UltraLabel7.Text = "days"
        '
        'nmManualAssignDays
        '
        Appearance113.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance113.ForeColor = System.Drawing.Color.Black
        Appearance113.TextHAlignAsString = "Right"
        Me.nmManualAssignDays.Appearance = Appearance113
        Me.nmManualAssignDays.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmManualAssignDays.CurrencyDisplay = False
        Me.nmManualAssignDays.DisplayZero = False
        Me.nmManualAssignDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmManualAssignDays.ForeColor = System.Drawing.Color.Black
        Me.nmManualAssignDays.Location = New System.Drawing.Point(416, 47)
        Me.nmManualAssignDays.MaxValue = 999.0R
        Me.nmManualAssignDays.MinValue = 0.0R
        Me.nmManualAssignDays.Name = "nmManualAssignDays"
        Me.nmManualAssignDays.Size = New System.Drawing.Size(32, 22)
        Me.nmManualAssignDays.TabIndex = 256
        Me.nmManualAssignDays.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmManualAssignDays.Value = CType(0, Long)
        '
        'lblRestrictionRemoveAfter
        '
        Appearance114.BackColor = System.Drawing.Color.White
        Appearance114.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance114.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance114.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance114.ForeColor = System.Drawing.Color.DimGray
        Me.lblRestrictionRemoveAfter.Appearance = Appearance114
        Me.lblRestrictionRemoveAfter.BackColorInternal = System.Drawing.Color.White
        Me.lblRestrictionRemoveAfter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestrictionRemoveAfter.Location = New System.Drawing.Point(320, HighResPosOffset2)
        Me.lblRestrictionRemoveAfter.Name = "lblRestrictionRemoveAfter"
        Me.lblRestrictionRemoveAfter.Size = New System.Drawing.Size(HighResPosOffset4, 21)
        Me.lblRestrictionRemoveAfter.TabIndex = 257
        Me.lblRestrictionRemoveAfter.Text = "Remove after"
        '
        'cmbRestrictions
        '
        Appearance115.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRestrictions.Appearance = Appearance115
        Me.cmbRestrictions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance116.BackColor = System.Drawing.Color.White
        Appearance116.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance116.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRestrictions.ButtonAppearance = Appearance116
        Me.cmbRestrictions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbRestrictions.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestrictions.Location = New System.Drawing.Point(120, 46)
        Me.cmbRestrictions.Name = "cmbRestrictions"
        Me.cmbRestrictions.Size = New System.Drawing.Size(192, 25)
        Me.cmbRestrictions.TabIndex = 254
        Me.cmbRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance117.BackColor = System.Drawing.Color.White
        Appearance117.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance117.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance117.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance117.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance117
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(16, HighResPosOffset2)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(HighResPosOffset4, 21)
        Me.UltraLabel1.TabIndex = 255
        Me.UltraLabel1.Text = " Restriction:"
        '
        'cmdAssignRestriction
        '
        Me.cmdAssignRestriction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance118.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance118.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance118.Image = My.Resources.Resources.add24
        Appearance118.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdAssignRestriction.Appearance = Appearance118
        Me.cmdAssignRestriction.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdAssignRestriction.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAssignRestriction.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdAssignRestriction.Location = New System.Drawing.Point(790, 38)
        Me.cmdAssignRestriction.Name = "cmdAssignRestriction"
        Me.cmdAssignRestriction.ShowFocusRect = False
        Me.cmdAssignRestriction.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdAssignRestriction.TabIndex = 253
        Me.cmdAssignRestriction.Text = "Assign"
        Me.cmdAssignRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdDeleteRestriction
        '
        Me.cmdDeleteRestriction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance119.BackColor = System.Drawing.Color.White
        Appearance119.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance119.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance119.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance119.Image = My.Resources.Resources.forbidden24
        Appearance119.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDeleteRestriction.Appearance = Appearance119
        Me.cmdDeleteRestriction.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdDeleteRestriction.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteRestriction.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdDeleteRestriction.Location = New System.Drawing.Point(790, 300)
        Me.cmdDeleteRestriction.Name = "cmdDeleteRestriction"
        Me.cmdDeleteRestriction.ShowFocusRect = False
        Me.cmdDeleteRestriction.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdDeleteRestriction.TabIndex = 252
        Me.cmdDeleteRestriction.Text = "Delete"
        Me.cmdDeleteRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridRestrictions
        '
        Me.gridRestrictions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridRestrictions.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridRestrictions.DataSource = Me.RestrictionAssignments
        Appearance120.BackColor = System.Drawing.Color.White
        Me.gridRestrictions.DisplayLayout.Appearance = Appearance120
        Me.gridRestrictions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn364.Header.VisiblePosition = 2
        UltraGridColumn365.Header.VisiblePosition = 8
        UltraGridColumn366.Header.VisiblePosition = 9
        UltraGridColumn367.Header.VisiblePosition = 14
        UltraGridColumn367.Hidden = True
        UltraGridColumn368.Header.Caption = "Assigned"
        UltraGridColumn368.MaxWidth = 75
        UltraGridColumn368.MinWidth = 75
        UltraGridColumn368.Width = 75
        UltraGridColumn369.Header.Caption = "Remove"
        UltraGridColumn369.MaxWidth = 75
        UltraGridColumn369.MinWidth = 75
        UltraGridColumn369.Width = 75
        UltraGridColumn370.Header.Caption = ""
        UltraGridColumn370.Header.VisiblePosition = 11
        UltraGridColumn370.MaxWidth = 20
        UltraGridColumn370.MinWidth = 20
        UltraGridColumn370.Width = 20
        UltraGridColumn371.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn371.Header.Caption = "Reason"
        UltraGridColumn371.Width = 301
        UltraGridColumn372.Header.VisiblePosition = 16
        UltraGridColumn373.Header.VisiblePosition = 12
        UltraGridColumn374.Header.VisiblePosition = 10
        UltraGridColumn374.Hidden = True
        UltraGridColumn375.Header.VisiblePosition = 13
        UltraGridColumn375.Hidden = True
        UltraGridColumn376.Header.VisiblePosition = 15
        UltraGridColumn376.Hidden = True
        UltraGridColumn377.Header.VisiblePosition = 0
        UltraGridColumn378.Header.VisiblePosition = 7
        UltraGridColumn379.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn379.MinWidth = 150
        UltraGridColumn379.Width = 247
        UltraGridColumn380.Header.Caption = "Assigned By"
        UltraGridColumn380.MinWidth = 100
        UltraGridColumn380.Width = 163
        UltraGridBand20.Columns.AddRange(New Object() {UltraGridColumn364, UltraGridColumn365, UltraGridColumn366, UltraGridColumn367, UltraGridColumn368, UltraGridColumn369, UltraGridColumn370, UltraGridColumn371, UltraGridColumn372, UltraGridColumn373, UltraGridColumn374, UltraGridColumn375, UltraGridColumn376, UltraGridColumn377, UltraGridColumn378, UltraGridColumn379, UltraGridColumn380})
        UltraGridBand20.GroupHeadersVisible = False
        UltraGridGroup9.Header.Caption = "Restrictions"
        UltraGridGroup9.Key = "Receipt"
        UltraGridBand20.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup9})
        Me.gridRestrictions.DisplayLayout.BandsSerializer.Add(UltraGridBand20)
        Me.gridRestrictions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridRestrictions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridRestrictions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRestrictions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRestrictions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance373.BackColor = System.Drawing.Color.Transparent
        Me.gridRestrictions.DisplayLayout.Override.CardAreaAppearance = Appearance373
        Me.gridRestrictions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridRestrictions.DisplayLayout.Override.CellPadding = 0
        Me.gridRestrictions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance374.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance374.FontData.BoldAsString = "True"
        Appearance374.FontData.Name = "Arial"
        Appearance374.FontData.SizeInPoints = 10.0!
        Appearance374.ForeColor = System.Drawing.Color.White
        Appearance374.TextHAlignAsString = "Center"
        Me.gridRestrictions.DisplayLayout.Override.HeaderAppearance = Appearance374
        Me.gridRestrictions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance375.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridRestrictions.DisplayLayout.Override.RowAlternateAppearance = Appearance375
        Appearance376.BackColor = System.Drawing.Color.White
        Appearance376.BorderColor = System.Drawing.Color.LightGray
        Appearance376.TextVAlignAsString = "Middle"
        Me.gridRestrictions.DisplayLayout.Override.RowAppearance = Appearance376
        Me.gridRestrictions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance377.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance377.BorderColor = System.Drawing.Color.Black
        Appearance377.ForeColor = System.Drawing.Color.Black
        Me.gridRestrictions.DisplayLayout.Override.SelectedRowAppearance = Appearance377
        Me.gridRestrictions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRestrictions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRestrictions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridRestrictions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance379.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance378.Appearance = Appearance379
        Me.gridRestrictions.DisplayLayout.ScrollBarLook = Appearance378
        Me.gridRestrictions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridRestrictions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridRestrictions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridRestrictions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridRestrictions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridRestrictions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridRestrictions.Location = New System.Drawing.Point(8, 80)
        Me.gridRestrictions.Name = "gridRestrictions"
        Me.gridRestrictions.Size = New System.Drawing.Size(880, 220)
        Me.gridRestrictions.TabIndex = 1
        Me.gridRestrictions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'RestrictionAssignments
        '
        Me.RestrictionAssignments.DBSaveReload = True
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance380.BackColor = System.Drawing.Color.White
        Appearance380.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance380.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance380.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance380.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance380.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance380
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Dashed
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(880, HighResPosOffset2)
        Me.UltraLabel4.TabIndex = 259
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.lblJobShowAll)
        Me.UltraTabPageControl10.Controls.Add(Me.lblJobEdit)
        Me.UltraTabPageControl10.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl10.Controls.Add(Me.cmdNewJobAssignment)
        Me.UltraTabPageControl10.Controls.Add(Me.gridJobs)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(894, 479)
        '
        'lblJobShowAll
        '
        Appearance381.BackColor = System.Drawing.Color.White
        Appearance381.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance381.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance381.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance381.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance381.TextHAlignAsString = "Left"
        Me.lblJobShowAll.Appearance = Appearance381
        Me.lblJobShowAll.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblJobShowAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance382.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblJobShowAll.HotTrackAppearance = Appearance382
        Me.lblJobShowAll.Location = New System.Drawing.Point(8, 64)
        Me.lblJobShowAll.Name = "lblJobShowAll"
        Me.lblJobShowAll.Size = New System.Drawing.Size(152, 16)
        Me.lblJobShowAll.TabIndex = 302
        Me.lblJobShowAll.Text = "Showing Current"
        Me.lblJobShowAll.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblJobEdit
        '
        Me.lblJobEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance383.BackColor = System.Drawing.Color.White
        Appearance383.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance383.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance383.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance383.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance383.TextHAlignAsString = "Center"
        Me.lblJobEdit.Appearance = Appearance383
        Me.lblJobEdit.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblJobEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobEdit.Location = New System.Drawing.Point(166, 64)
        Me.lblJobEdit.Name = "lblJobEdit"
        Me.lblJobEdit.Size = New System.Drawing.Size(564, 16)
        Me.lblJobEdit.TabIndex = 301
        Me.lblJobEdit.Text = "Double-click on a Job to Edit"
        '
        'UltraLabel17
        '
        Me.UltraLabel17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
