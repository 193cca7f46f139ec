Partial Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim Appearance252 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance253 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance254 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance255 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance256 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance257 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance258 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance259 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance260 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance261 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance262 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance263 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance264 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance265 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance266 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance267 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance268 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance269 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance270 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance271 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance272 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance273 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance274 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance275 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance276 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance277 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance278 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance279 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance280 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance281 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance282 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance283 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance284 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance285 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance286 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance287 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance288 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance289 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance290 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance291 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance292 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance293 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance310 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl6.Controls.Add(Me.chkResBalancesSavings)
        Me.UltraTabPageControl6.Controls.Add(Me.chkResidentSummary)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(580, 333)
        '
        'btnTransactionByCategoryReport
        '
        Me.btnTransactionByCategoryReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance252.BackColor = System.Drawing.Color.White
        Appearance252.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance252.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance252.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance252.Image = Global.appLockdown.My.Resources.Resources.document
        Appearance252.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.btnTransactionByCategoryReport.Appearance = Appearance252
        Me.btnTransactionByCategoryReport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.btnTransactionByCategoryReport.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransactionByCategoryReport.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnTransactionByCategoryReport.Location = New System.Drawing.Point(12, 207)
        Me.btnTransactionByCategoryReport.Name = "btnTransactionByCategoryReport"
        Me.btnTransactionByCategoryReport.Size = New System.Drawing.Size(322, 38)
        Me.btnTransactionByCategoryReport.TabIndex = 1039
        Me.btnTransactionByCategoryReport.Text = "Transactions By Category Reports"
        Me.btnTransactionByCategoryReport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblResidentDetailedBalancesIDSelect
        '
        Appearance253.BackColor = System.Drawing.Color.White
        Appearance253.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance253.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance253.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance253.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance253.TextHAlignAsString = "Right"
        Appearance253.TextVAlignAsString = "Middle"
        Me.lblResidentDetailedBalancesIDSelect.Appearance = Appearance253
        Me.lblResidentDetailedBalancesIDSelect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance254.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblResidentDetailedBalancesIDSelect.HotTrackAppearance = Appearance254
        Me.lblResidentDetailedBalancesIDSelect.Location = New System.Drawing.Point(331, 184)
        Me.lblResidentDetailedBalancesIDSelect.Name = "lblResidentDetailedBalancesIDSelect"
        Me.lblResidentDetailedBalancesIDSelect.Size = New System.Drawing.Size(88, 18)
        Me.lblResidentDetailedBalancesIDSelect.TabIndex = 1038
        Me.lblResidentDetailedBalancesIDSelect.Text = "Resident ID"
        Me.lblResidentDetailedBalancesIDSelect.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblResidentDetailedBalancesExport
        '
        Appearance255.BackColor = System.Drawing.Color.White
        Appearance255.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance255.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance255.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance255.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance255.TextHAlignAsString = "Right"
        Appearance255.TextVAlignAsString = "Middle"
        Me.lblResidentDetailedBalancesExport.Appearance = Appearance255
        Me.lblResidentDetailedBalancesExport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance256.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblResidentDetailedBalancesExport.HotTrackAppearance = Appearance256
        Me.lblResidentDetailedBalancesExport.Location = New System.Drawing.Point(254, 184)
        Me.lblResidentDetailedBalancesExport.Name = "lblResidentDetailedBalancesExport"
        Me.lblResidentDetailedBalancesExport.Size = New System.Drawing.Size(57, 18)
        Me.lblResidentDetailedBalancesExport.TabIndex = 1037
        Me.lblResidentDetailedBalancesExport.Text = "Export"
        Me.lblResidentDetailedBalancesExport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkResidentDetailedBalances
        '
        Appearance257.BackColor = System.Drawing.Color.White
        Appearance257.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance257.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance257.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance257.FontData.BoldAsString = "True"
        Appearance257.FontData.Name = "Arial"
        Appearance257.FontData.SizeInPoints = 11.0!
        Appearance257.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentDetailedBalances.Appearance = Appearance257
        Me.chkResidentDetailedBalances.BackColor = System.Drawing.Color.White
        Me.chkResidentDetailedBalances.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentDetailedBalances.Location = New System.Drawing.Point(16, 182)
        Me.chkResidentDetailedBalances.Name = "chkResidentDetailedBalances"
        Me.chkResidentDetailedBalances.Size = New System.Drawing.Size(238, 20)
        Me.chkResidentDetailedBalances.TabIndex = 1036
        Me.chkResidentDetailedBalances.Text = "Resident Detailed Balances"
        '
        'lblDebtLetterMode
        '
        Appearance258.BackColor = System.Drawing.Color.White
        Appearance258.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance258.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance258.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance258.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance258.TextHAlignAsString = "Right"
        Appearance258.TextVAlignAsString = "Middle"
        Me.lblDebtLetterMode.Appearance = Appearance258
        Me.lblDebtLetterMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance259.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDebtLetterMode.HotTrackAppearance = Appearance259
        Me.lblDebtLetterMode.Location = New System.Drawing.Point(248, 160)
        Me.lblDebtLetterMode.Name = "lblDebtLetterMode"
        Me.lblDebtLetterMode.Size = New System.Drawing.Size(104, 16)
        Me.lblDebtLetterMode.TabIndex = 1028
        Me.lblDebtLetterMode.Text = "Second Letter"
        Me.lblDebtLetterMode.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkReprintDebtLetters
        '
        Appearance260.BackColor = System.Drawing.Color.White
        Appearance260.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance260.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance260.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance260.FontData.BoldAsString = "True"
        Appearance260.FontData.Name = "Arial"
        Appearance260.FontData.SizeInPoints = 11.0!
        Appearance260.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkReprintDebtLetters.Appearance = Appearance260
        Me.chkReprintDebtLetters.BackColor = System.Drawing.Color.White
        Me.chkReprintDebtLetters.BackColorInternal = System.Drawing.Color.White
        Me.chkReprintDebtLetters.Location = New System.Drawing.Point(16, 160)
        Me.chkReprintDebtLetters.Name = "chkReprintDebtLetters"
        Me.chkReprintDebtLetters.Size = New System.Drawing.Size(200, 20)
        Me.chkReprintDebtLetters.TabIndex = 1027
        Me.chkReprintDebtLetters.Text = "Reprint Debt Letters"
        '
        'nmTotalResidentReceipts
        '
        Appearance261.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance261.ForeColor = System.Drawing.Color.Black
        Appearance261.TextHAlignAsString = "Center"
        Me.nmTotalResidentReceipts.Appearance = Appearance261
        Me.nmTotalResidentReceipts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmTotalResidentReceipts.CurrencyDisplay = True
        Me.nmTotalResidentReceipts.DisplayZero = True
        Me.nmTotalResidentReceipts.Enabled = False
        Me.nmTotalResidentReceipts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmTotalResidentReceipts.ForeColor = System.Drawing.Color.Black
        Me.nmTotalResidentReceipts.Location = New System.Drawing.Point(205, 136)
        Me.nmTotalResidentReceipts.MaxValue = 9999.0R
        Me.nmTotalResidentReceipts.MinValue = 0R
        Me.nmTotalResidentReceipts.Name = "nmTotalResidentReceipts"
        Me.nmTotalResidentReceipts.Size = New System.Drawing.Size(64, 22)
        Me.nmTotalResidentReceipts.TabIndex = 1026
        Me.nmTotalResidentReceipts.Text = "$0.00"
        Me.nmTotalResidentReceipts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmTotalResidentReceipts.Value = 0L
        '
        'chkResidentReceiptTotals
        '
        Appearance262.BackColor = System.Drawing.Color.White
        Appearance262.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance262.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance262.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance262.FontData.BoldAsString = "True"
        Appearance262.FontData.Name = "Arial"
        Appearance262.FontData.SizeInPoints = 11.0!
        Appearance262.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentReceiptTotals.Appearance = Appearance262
        Me.chkResidentReceiptTotals.BackColor = System.Drawing.Color.White
        Me.chkResidentReceiptTotals.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentReceiptTotals.Location = New System.Drawing.Point(16, 136)
        Me.chkResidentReceiptTotals.Name = "chkResidentReceiptTotals"
        Me.chkResidentReceiptTotals.Size = New System.Drawing.Size(200, 20)
        Me.chkResidentReceiptTotals.TabIndex = 1017
        Me.chkResidentReceiptTotals.Text = "Total Resident Receipts"
        '
        'lblIncludeFacilityResidentReceiptTotals
        '
        Appearance263.BackColor = System.Drawing.Color.White
        Appearance263.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance263.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance263.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance263.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance263.TextHAlignAsString = "Right"
        Appearance263.TextVAlignAsString = "Middle"
        Me.lblIncludeFacilityResidentReceiptTotals.Appearance = Appearance263
        Me.lblIncludeFacilityResidentReceiptTotals.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance264.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblIncludeFacilityResidentReceiptTotals.HotTrackAppearance = Appearance264
        Me.lblIncludeFacilityResidentReceiptTotals.Location = New System.Drawing.Point(264, 136)
        Me.lblIncludeFacilityResidentReceiptTotals.Name = "lblIncludeFacilityResidentReceiptTotals"
        Me.lblIncludeFacilityResidentReceiptTotals.Size = New System.Drawing.Size(88, 16)
        Me.lblIncludeFacilityResidentReceiptTotals.TabIndex = 1018
        Me.lblIncludeFacilityResidentReceiptTotals.Text = "Include Funds"
        Me.lblIncludeFacilityResidentReceiptTotals.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkResBalanceForDate
        '
        Appearance265.BackColor = System.Drawing.Color.White
        Appearance265.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance265.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance265.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance265.FontData.BoldAsString = "True"
        Appearance265.FontData.Name = "Arial"
        Appearance265.FontData.SizeInPoints = 11.0!
        Appearance265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResBalanceForDate.Appearance = Appearance265
        Me.chkResBalanceForDate.BackColor = System.Drawing.Color.White
        Me.chkResBalanceForDate.BackColorInternal = System.Drawing.Color.White
        Me.chkResBalanceForDate.Location = New System.Drawing.Point(16, 16)
        Me.chkResBalanceForDate.Name = "chkResBalanceForDate"
        Me.chkResBalanceForDate.Size = New System.Drawing.Size(224, 20)
        Me.chkResBalanceForDate.TabIndex = 279
        Me.chkResBalanceForDate.Text = "Resident Balances"
        '
        'chkResBalanceDetails
        '
        Appearance266.BackColor = System.Drawing.Color.White
        Appearance266.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance266.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance266.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance266.FontData.BoldAsString = "True"
        Appearance266.FontData.Name = "Arial"
        Appearance266.FontData.SizeInPoints = 11.0!
        Appearance266.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResBalanceDetails.Appearance = Appearance266
        Me.chkResBalanceDetails.BackColor = System.Drawing.Color.White
        Me.chkResBalanceDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkResBalanceDetails.Location = New System.Drawing.Point(16, 40)
        Me.chkResBalanceDetails.Name = "chkResBalanceDetails"
        Me.chkResBalanceDetails.Size = New System.Drawing.Size(264, 20)
        Me.chkResBalanceDetails.TabIndex = 281
        Me.chkResBalanceDetails.Text = "Resident Balance Details"
        '
        'chkMainResidentBalanceDetails
        '
        Appearance267.BackColor = System.Drawing.Color.White
        Appearance267.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance267.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance267.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance267.FontData.BoldAsString = "True"
        Appearance267.FontData.Name = "Arial"
        Appearance267.FontData.SizeInPoints = 11.0!
        Appearance267.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkMainResidentBalanceDetails.Appearance = Appearance267
        Me.chkMainResidentBalanceDetails.BackColor = System.Drawing.Color.White
        Me.chkMainResidentBalanceDetails.BackColorInternal = System.Drawing.Color.White
        Me.chkMainResidentBalanceDetails.Location = New System.Drawing.Point(16, 64)
        Me.chkMainResidentBalanceDetails.Name = "chkMainResidentBalanceDetails"
        Me.chkMainResidentBalanceDetails.Size = New System.Drawing.Size(254, 20)
        Me.chkMainResidentBalanceDetails.TabIndex = 1015
        Me.chkMainResidentBalanceDetails.Text = "Main Resident Balance Details"
        '
        'lblHousingSort
        '
        Appearance268.BackColor = System.Drawing.Color.White
        Appearance268.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance268.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance268.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance268.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance268.TextHAlignAsString = "Right"
        Appearance268.TextVAlignAsString = "Middle"
        Me.lblHousingSort.Appearance = Appearance268
        Me.lblHousingSort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance269.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblHousingSort.HotTrackAppearance = Appearance269
        Me.lblHousingSort.Location = New System.Drawing.Point(272, 40)
        Me.lblHousingSort.Name = "lblHousingSort"
        Me.lblHousingSort.Size = New System.Drawing.Size(80, 16)
        Me.lblHousingSort.TabIndex = 1013
        Me.lblHousingSort.Text = "Name Sort"
        Me.lblHousingSort.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblHousingSortMainResidentBalanceDetails
        '
        Appearance270.BackColor = System.Drawing.Color.White
        Appearance270.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance270.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance270.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance270.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance270.TextHAlignAsString = "Right"
        Appearance270.TextVAlignAsString = "Middle"
        Me.lblHousingSortMainResidentBalanceDetails.Appearance = Appearance270
        Me.lblHousingSortMainResidentBalanceDetails.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance271.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblHousingSortMainResidentBalanceDetails.HotTrackAppearance = Appearance271
        Me.lblHousingSortMainResidentBalanceDetails.Location = New System.Drawing.Point(272, 64)
        Me.lblHousingSortMainResidentBalanceDetails.Name = "lblHousingSortMainResidentBalanceDetails"
        Me.lblHousingSortMainResidentBalanceDetails.Size = New System.Drawing.Size(80, 16)
        Me.lblHousingSortMainResidentBalanceDetails.TabIndex = 1016
        Me.lblHousingSortMainResidentBalanceDetails.Text = "Name Sort"
        Me.lblHousingSortMainResidentBalanceDetails.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkResBalancesSavings
        '
        Appearance272.BackColor = System.Drawing.Color.White
        Appearance272.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance272.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance272.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance272.FontData.BoldAsString = "True"
        Appearance272.FontData.Name = "Arial"
        Appearance272.FontData.SizeInPoints = 11.0!
        Appearance272.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResBalancesSavings.Appearance = Appearance272
        Me.chkResBalancesSavings.BackColor = System.Drawing.Color.White
        Me.chkResBalancesSavings.BackColorInternal = System.Drawing.Color.White
        Me.chkResBalancesSavings.Location = New System.Drawing.Point(16, 88)
        Me.chkResBalancesSavings.Name = "chkResBalancesSavings"
        Me.chkResBalancesSavings.Size = New System.Drawing.Size(264, 20)
        Me.chkResBalancesSavings.TabIndex = 6
        Me.chkResBalancesSavings.Text = "Resident Balances With Savings"
        '
        'chkResidentSummary
        '
        Appearance273.BackColor = System.Drawing.Color.White
        Appearance273.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance273.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance273.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance273.FontData.BoldAsString = "True"
        Appearance273.FontData.Name = "Arial"
        Appearance273.FontData.SizeInPoints = 11.0!
        Appearance273.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentSummary.Appearance = Appearance273
        Me.chkResidentSummary.BackColor = System.Drawing.Color.White
        Me.chkResidentSummary.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentSummary.Location = New System.Drawing.Point(16, 112)
        Me.chkResidentSummary.Name = "chkResidentSummary"
        Me.chkResidentSummary.Size = New System.Drawing.Size(224, 20)
        Me.chkResidentSummary.TabIndex = 1011
        Me.chkResidentSummary.Text = "Resident Summary"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.chkInventoryValueAvgCost)
        Me.UltraTabPageControl4.Controls.Add(Me.chkInventoryEndValue)
        Me.UltraTabPageControl4.Controls.Add(Me.chkInventoryValueLastCost)
        Me.UltraTabPageControl4.Controls.Add(Me.chkInvoiceProfit)
        Me.UltraTabPageControl4.Controls.Add(Me.chkInvoiceSalesByLocation)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(580, 333)
        '
        'chkInventoryValueAvgCost
        '
        Appearance274.BackColor = System.Drawing.Color.White
        Appearance274.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance274.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance274.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance274.FontData.BoldAsString = "True"
        Appearance274.FontData.Name = "Arial"
        Appearance274.FontData.SizeInPoints = 11.0!
        Appearance274.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInventoryValueAvgCost.Appearance = Appearance274
        Me.chkInventoryValueAvgCost.BackColor = System.Drawing.Color.White
        Me.chkInventoryValueAvgCost.BackColorInternal = System.Drawing.Color.White
        Me.chkInventoryValueAvgCost.Location = New System.Drawing.Point(16, 40)
        Me.chkInventoryValueAvgCost.Name = "chkInventoryValueAvgCost"
        Me.chkInventoryValueAvgCost.Size = New System.Drawing.Size(224, 20)
        Me.chkInventoryValueAvgCost.TabIndex = 277
        Me.chkInventoryValueAvgCost.Text = "Inventory Value (Avg Cost)"
        '
        'chkInventoryEndValue
        '
        Appearance275.BackColor = System.Drawing.Color.White
        Appearance275.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance275.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance275.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance275.FontData.BoldAsString = "True"
        Appearance275.FontData.Name = "Arial"
        Appearance275.FontData.SizeInPoints = 11.0!
        Appearance275.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInventoryEndValue.Appearance = Appearance275
        Me.chkInventoryEndValue.BackColor = System.Drawing.Color.White
        Me.chkInventoryEndValue.BackColorInternal = System.Drawing.Color.White
        Me.chkInventoryEndValue.Location = New System.Drawing.Point(16, 16)
        Me.chkInventoryEndValue.Name = "chkInventoryEndValue"
        Me.chkInventoryEndValue.Size = New System.Drawing.Size(224, 20)
        Me.chkInventoryEndValue.TabIndex = 19
        Me.chkInventoryEndValue.Text = "Inventory End Value"
        '
        'chkInventoryValueLastCost
        '
        Appearance276.BackColor = System.Drawing.Color.White
        Appearance276.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance276.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance276.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance276.FontData.BoldAsString = "True"
        Appearance276.FontData.Name = "Arial"
        Appearance276.FontData.SizeInPoints = 11.0!
        Appearance276.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInventoryValueLastCost.Appearance = Appearance276
        Me.chkInventoryValueLastCost.BackColor = System.Drawing.Color.White
        Me.chkInventoryValueLastCost.BackColorInternal = System.Drawing.Color.White
        Me.chkInventoryValueLastCost.Location = New System.Drawing.Point(16, 64)
        Me.chkInventoryValueLastCost.Name = "chkInventoryValueLastCost"
        Me.chkInventoryValueLastCost.Size = New System.Drawing.Size(224, 20)
        Me.chkInventoryValueLastCost.TabIndex = 278
        Me.chkInventoryValueLastCost.Text = "Inventory Value (Last Cost)"
        '
        'chkInvoiceProfit
        '
        Appearance277.BackColor = System.Drawing.Color.White
        Appearance277.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance277.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance277.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance277.FontData.BoldAsString = "True"
        Appearance277.FontData.Name = "Arial"
        Appearance277.FontData.SizeInPoints = 11.0!
        Appearance277.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvoiceProfit.Appearance = Appearance277
        Me.chkInvoiceProfit.BackColor = System.Drawing.Color.White
        Me.chkInvoiceProfit.BackColorInternal = System.Drawing.Color.White
        Me.chkInvoiceProfit.Location = New System.Drawing.Point(16, 88)
        Me.chkInvoiceProfit.Name = "chkInvoiceProfit"
        Me.chkInvoiceProfit.Size = New System.Drawing.Size(224, 20)
        Me.chkInvoiceProfit.TabIndex = 17
        Me.chkInvoiceProfit.Text = "Invoice Profit"
        '
        'chkInvoiceSalesByLocation
        '
        Appearance278.BackColor = System.Drawing.Color.White
        Appearance278.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance278.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance278.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance278.FontData.BoldAsString = "True"
        Appearance278.FontData.Name = "Arial"
        Appearance278.FontData.SizeInPoints = 11.0!
        Appearance278.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvoiceSalesByLocation.Appearance = Appearance278
        Me.chkInvoiceSalesByLocation.BackColor = System.Drawing.Color.White
        Me.chkInvoiceSalesByLocation.BackColorInternal = System.Drawing.Color.White
        Me.chkInvoiceSalesByLocation.Location = New System.Drawing.Point(16, 112)
        Me.chkInvoiceSalesByLocation.Name = "chkInvoiceSalesByLocation"
        Me.chkInvoiceSalesByLocation.Size = New System.Drawing.Size(224, 20)
        Me.chkInvoiceSalesByLocation.TabIndex = 18
        Me.chkInvoiceSalesByLocation.Text = "Invoice Sales by Location"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.cmbTransactionTypes)
        Me.UltraTabPageControl7.Controls.Add(Me.chkTransactionVoids)
        Me.UltraTabPageControl7.Controls.Add(Me.chkPhoneUsage)
        Me.UltraTabPageControl7.Controls.Add(Me.chkAllReceipts)
        Me.UltraTabPageControl7.Controls.Add(Me.chkInterfaceTransactions)
        Me.UltraTabPageControl7.Controls.Add(Me.chkTrialBalanceCP)
        Me.UltraTabPageControl7.Controls.Add(Me.chkCashProof)
        Me.UltraTabPageControl7.Controls.Add(Me.chkTrialBalanceSubCP)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(580, 333)
        '
        'cmbTransactionTypes
        '
        Appearance279.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbTransactionTypes.Appearance = Appearance279
        Me.cmbTransactionTypes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance280.BackColor = System.Drawing.Color.White
        Appearance280.BackColor2 = System.Drawing.SystemColors.Control
        Appearance280.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance280.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.cmbTransactionTypes.ButtonAppearance = Appearance280
        Me.cmbTransactionTypes.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTransactionTypes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTransactionTypes.Location = New System.Drawing.Point(240, 88)
        Me.cmbTransactionTypes.Name = "cmbTransactionTypes"
        Me.cmbTransactionTypes.Size = New System.Drawing.Size(144, 22)
        Me.cmbTransactionTypes.TabIndex = 1019
        Me.cmbTransactionTypes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkTransactionVoids
        '
        Appearance281.BackColor = System.Drawing.Color.White
        Appearance281.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance281.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance281.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance281.FontData.BoldAsString = "True"
        Appearance281.FontData.Name = "Arial"
        Appearance281.FontData.SizeInPoints = 11.0!
        Appearance281.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTransactionVoids.Appearance = Appearance281
        Me.chkTransactionVoids.BackColor = System.Drawing.Color.White
        Me.chkTransactionVoids.BackColorInternal = System.Drawing.Color.White
        Me.chkTransactionVoids.Location = New System.Drawing.Point(16, 88)
        Me.chkTransactionVoids.Name = "chkTransactionVoids"
        Me.chkTransactionVoids.Size = New System.Drawing.Size(224, 20)
        Me.chkTransactionVoids.TabIndex = 1018
        Me.chkTransactionVoids.Text = "Transaction Voids"
        '
        'chkPhoneUsage
        '
        Appearance282.BackColor = System.Drawing.Color.White
        Appearance282.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance282.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance282.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance282.FontData.BoldAsString = "True"
        Appearance282.FontData.Name = "Arial"
        Appearance282.FontData.SizeInPoints = 11.0!
        Appearance282.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPhoneUsage.Appearance = Appearance282
        Me.chkPhoneUsage.BackColor = System.Drawing.Color.White
        Me.chkPhoneUsage.BackColorInternal = System.Drawing.Color.White
        Me.chkPhoneUsage.Location = New System.Drawing.Point(16, 40)
        Me.chkPhoneUsage.Name = "chkPhoneUsage"
        Me.chkPhoneUsage.Size = New System.Drawing.Size(224, 20)
        Me.chkPhoneUsage.TabIndex = 22
        Me.chkPhoneUsage.Text = "Phone Usage"
        '
        'chkAllReceipts
        '
        Appearance283.BackColor = System.Drawing.Color.White
        Appearance283.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance283.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance283.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance283.FontData.BoldAsString = "True"
        Appearance283.FontData.Name = "Arial"
        Appearance283.FontData.SizeInPoints = 11.0!
        Appearance283.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAllReceipts.Appearance = Appearance283
        Me.chkAllReceipts.BackColor = System.Drawing.Color.White
        Me.chkAllReceipts.BackColorInternal = System.Drawing.Color.White
        Me.chkAllReceipts.Location = New System.Drawing.Point(16, 16)
        Me.chkAllReceipts.Name = "chkAllReceipts"
        Me.chkAllReceipts.Size = New System.Drawing.Size(224, 20)
        Me.chkAllReceipts.TabIndex = 1006
        Me.chkAllReceipts.Text = "All Transactions"
        '
        'chkInterfaceTransactions
        '
        Appearance284.BackColor = System.Drawing.Color.White
        Appearance284.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance284.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance284.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance284.FontData.BoldAsString = "True"
        Appearance284.FontData.Name = "Arial"
        Appearance284.FontData.SizeInPoints = 11.0!
        Appearance284.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInterfaceTransactions.Appearance = Appearance284
        Me.chkInterfaceTransactions.BackColor = System.Drawing.Color.White
        Me.chkInterfaceTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkInterfaceTransactions.Location = New System.Drawing.Point(16, 64)
        Me.chkInterfaceTransactions.Name = "chkInterfaceTransactions"
        Me.chkInterfaceTransactions.Size = New System.Drawing.Size(264, 20)
        Me.chkInterfaceTransactions.TabIndex = 1017
        Me.chkInterfaceTransactions.Text = "Interface Transactions"
        Me.chkInterfaceTransactions.Visible = False
        '
        'chkTrialBalanceCP
        '
        Appearance285.BackColor = System.Drawing.Color.White
        Appearance285.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance285.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance285.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance285.FontData.BoldAsString = "True"
        Appearance285.FontData.Name = "Arial"
        Appearance285.FontData.SizeInPoints = 11.0!
        Appearance285.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTrialBalanceCP.Appearance = Appearance285
        Me.chkTrialBalanceCP.BackColor = System.Drawing.Color.White
        Me.chkTrialBalanceCP.BackColorInternal = System.Drawing.Color.White
        Me.chkTrialBalanceCP.Location = New System.Drawing.Point(16, 272)
        Me.chkTrialBalanceCP.Name = "chkTrialBalanceCP"
        Me.chkTrialBalanceCP.Size = New System.Drawing.Size(248, 20)
        Me.chkTrialBalanceCP.TabIndex = 4
        Me.chkTrialBalanceCP.Text = "Trial Balance   (Period)"
        Me.chkTrialBalanceCP.Visible = False
        '
        'chkCashProof
        '
        Appearance286.BackColor = System.Drawing.Color.White
        Appearance286.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance286.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance286.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance286.FontData.BoldAsString = "True"
        Appearance286.FontData.Name = "Arial"
        Appearance286.FontData.SizeInPoints = 11.0!
        Appearance286.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCashProof.Appearance = Appearance286
        Me.chkCashProof.BackColor = System.Drawing.Color.White
        Me.chkCashProof.BackColorInternal = System.Drawing.Color.White
        Me.chkCashProof.Location = New System.Drawing.Point(16, 296)
        Me.chkCashProof.Name = "chkCashProof"
        Me.chkCashProof.Size = New System.Drawing.Size(224, 20)
        Me.chkCashProof.TabIndex = 21
        Me.chkCashProof.Text = "Cash Proof"
        Me.chkCashProof.Visible = False
        '
        'chkTrialBalanceSubCP
        '
        Appearance287.BackColor = System.Drawing.Color.White
        Appearance287.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance287.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance287.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance287.FontData.BoldAsString = "True"
        Appearance287.FontData.Name = "Arial"
        Appearance287.FontData.SizeInPoints = 11.0!
        Appearance287.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTrialBalanceSubCP.Appearance = Appearance287
        Me.chkTrialBalanceSubCP.BackColor = System.Drawing.Color.White
        Me.chkTrialBalanceSubCP.BackColorInternal = System.Drawing.Color.White
        Me.chkTrialBalanceSubCP.Location = New System.Drawing.Point(16, 248)
        Me.chkTrialBalanceSubCP.Name = "chkTrialBalanceSubCP"
        Me.chkTrialBalanceSubCP.Size = New System.Drawing.Size(336, 20)
        Me.chkTrialBalanceSubCP.TabIndex = 5
        Me.chkTrialBalanceSubCP.Text = "Trial Balance / SubAccounts / Period"
        Me.chkTrialBalanceSubCP.Visible = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance288.BackColor = System.Drawing.Color.White
        Appearance288.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance288.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance288.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance288.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance288.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance288
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(376, 24)
        Me.UltraLabel5.TabIndex = 236
        Me.UltraLabel5.Text = "Select the Period"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance289.BackColor = System.Drawing.Color.White
        Appearance289.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance289.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance289.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance289.Image = Global.appLockdown.My.Resources.Resources.monitor24
        Appearance289.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance289
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(57, 479)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 22
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance290.BackColor = System.Drawing.Color.White
        Appearance290.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance290.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance290.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance290.Image = Global.appLockdown.My.Resources.Resources.help2_24
        Appearance290.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance290
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(323, 479)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 233
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance291.BackColor = System.Drawing.Color.White
        Appearance291.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance291.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance291.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance291.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance291.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance291
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(456, 479)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 25
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance292.BackColor = System.Drawing.Color.White
        Appearance292.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance292.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance292.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance292.Image = Global.appLockdown.My.Resources.Resources.printer24
        Appearance292.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance292
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 479)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 23
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance293.BackColor = System.Drawing.Color.White
        Appearance293.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance293.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance293.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance293.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance293.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance293
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 88)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(224, 24)
        Me.UltraLabel2.TabIndex = 230
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance310.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance310
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
    End Sub

End Class
