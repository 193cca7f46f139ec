Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInmate))
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("JobAssignmentsList", -1)
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateAssigned", -1, Nothing, 700800844, 2, 0)
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsUserDeleted")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsTimesheet")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidDaysWorked")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidHoursWorked")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidOTHoursWorked")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidBonusHoursWorked")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidBonusAmount")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobPayGradeID")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignUserID")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TerminateUserID")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeleteUserID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateTerminated", -1, Nothing, 700800844, 3, 0)
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateDeleted")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacilityID")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk1Hours")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk2Hours")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk3Hours")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk4Hours")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk5Hours")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk6Hours")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayrollComment")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedStationID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobName", 0, Nothing, 700800844, 0, 0)
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Paygrade", 1, Nothing, 700800844, 1, 0)
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DaysAssigned", 2)
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup3 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Unpaid Assignments", 700800844)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance45.TextHAlignAsString = "Left"
        UltraLabel17.Appearance = Appearance45
        UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel17.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraLabel17.Location = New System.Drawing.Point(8, 16)
        UltraLabel17.Name = "UltraLabel17"
        UltraLabel17.Size = New System.Drawing.Size(616, HighResPosOffset1)
        UltraLabel17.TabIndex = 300
        UltraLabel17.Text = "Jobs"
        cmdNewJobAssignment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance46.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance46.Image = My.Resources.Resources.add24
        Appearance46.ImageAlpha = Infragistics.Win.Alpha.Opaque
        cmdNewJobAssignment.Appearance = Appearance46
        cmdNewJobAssignment.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        cmdNewJobAssignment.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdNewJobAssignment.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        cmdNewJobAssignment.Location = New System.Drawing.Point(8, 300)
        cmdNewJobAssignment.Name = "cmdNewJobAssignment"
        cmdNewJobAssignment.ShowFocusRect = False
        cmdNewJobAssignment.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        cmdNewJobAssignment.TabIndex = 299
        cmdNewJobAssignment.Text = "New"
        cmdNewJobAssignment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        gridJobs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        gridJobs.Cursor = System.Windows.Forms.Cursors.Default
        gridJobs.DataSource = Me.JobAssignments
        Appearance47.BackColor = System.Drawing.Color.White
        gridJobs.DisplayLayout.Appearance = Appearance47
        gridJobs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn34.Header.VisiblePosition = 9
        UltraGridColumn34.Width = 39
        UltraGridColumn35.Header.VisiblePosition = 16
        UltraGridColumn35.Width = 35
        UltraGridColumn36.Header.VisiblePosition = 11
        UltraGridColumn36.Width = 35
        Appearance48.TextHAlignAsString = "Center"
        UltraGridColumn37.CellAppearance = Appearance48
        UltraGridColumn37.Header.Caption = "Assigned"
        UltraGridColumn37.MaxWidth = 100
        UltraGridColumn37.MinWidth = 100
        UltraGridColumn37.Width = 100
        UltraGridColumn38.Header.VisiblePosition = 29
        UltraGridColumn39.Header.VisiblePosition = 0
        UltraGridColumn40.Header.VisiblePosition = 23
        UltraGridColumn41.Header.VisiblePosition = 31
        UltraGridColumn42.Header.VisiblePosition = 30
        UltraGridColumn43.Header.VisiblePosition = 20
        UltraGridColumn44.Header.VisiblePosition = 12
        UltraGridColumn45.Header.VisiblePosition = 7
        UltraGridColumn46.Header.VisiblePosition = 17
        UltraGridColumn46.Width = 39
        UltraGridColumn47.Header.VisiblePosition = 8
        UltraGridColumn48.Header.VisiblePosition = 28
        UltraGridColumn49.Header.VisiblePosition = 15
        Appearance49.TextHAlignAsString = "Center"
        UltraGridColumn50.CellAppearance = Appearance49
        UltraGridColumn50.Header.Caption = "Terminated"
        UltraGridColumn50.MaxWidth = 100
        UltraGridColumn50.MinWidth = 100
        UltraGridColumn50.Width = 100
        UltraGridColumn51.Header.VisiblePosition = 19
        UltraGridColumn52.Header.VisiblePosition = 10
        UltraGridColumn53.Header.VisiblePosition = 21
        UltraGridColumn54.Header.VisiblePosition = 35
        UltraGridColumn55.Header.VisiblePosition = 18
        UltraGridColumn56.Header.VisiblePosition = 22
        UltraGridColumn57.Header.VisiblePosition = 13
        UltraGridColumn58.Header.VisiblePosition = 6
        UltraGridColumn59.Header.VisiblePosition = 26
        UltraGridColumn60.Header.VisiblePosition = 5
        UltraGridColumn61.Header.VisiblePosition = 32
        UltraGridColumn62.Header.VisiblePosition = 14
        UltraGridColumn63.Header.VisiblePosition = 33
        UltraGridColumn64.Header.VisiblePosition = 25
        UltraGridColumn65.Header.VisiblePosition = 34
        UltraGridColumn66.Header.VisiblePosition = HighResPosOffset1
        UltraGridColumn67.Header.Caption = "Job"
        UltraGridColumn67.Width = 371
        UltraGridColumn68.DataType = GetType(Object)
        UltraGridColumn68.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
        UltraGridColumn68.Width = 290
        Appearance50.TextHAlignAsString = "Right"
        UltraGridColumn69.CellAppearance = Appearance50
        UltraGridColumn69.Header.Caption = "Days"
        UltraGridColumn69.Header.VisiblePosition = 27
        UltraGridColumn69.Width = 40
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69})
        UltraGridBand3.GroupHeadersVisible = False
        UltraGridGroup3.Header.Caption = "Recurring Assignments"
        UltraGridGroup3.Key = "Unpaid Assignments"
        UltraGridBand3.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup3})
        gridJobs.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        gridJobs.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        gridJobs.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        gridJobs.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        gridJobs.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.Transparent
        gridJobs.DisplayLayout.Override.CardAreaAppearance = Appearance5
        gridJobs.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        gridJobs.DisplayLayout.Override.CellPadding = 0
        gridJobs.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.TextHAlignAsString = "Center"
        gridJobs.DisplayLayout.Override.HeaderAppearance = Appearance21
        gridJobs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        gridJobs.DisplayLayout.Override.RowAlternateAppearance = Appearance31
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.LightGray
        Appearance8.TextVAlignAsString = "Middle"
        gridJobs.DisplayLayout.Override.RowAppearance = Appearance8
        gridJobs.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance11.BorderColor = System.Drawing.Color.Black
        Appearance11.ForeColor = System.Drawing.Color.Black
        gridJobs.DisplayLayout.Override.SelectedRowAppearance = Appearance11
        gridJobs.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        gridJobs.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        gridJobs.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        gridJobs.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook3.Appearance = Appearance16
        gridJobs.DisplayLayout.ScrollBarLook = ScrollBarLook3
        gridJobs.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        gridJobs.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        gridJobs.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        gridJobs.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        gridJobs.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        gridJobs.Font = New System.Drawing.Font("Arial", 9.75!)
        gridJobs.Location = New System.Drawing.Point(8, 80)
        gridJobs.Name = "gridJobs"
        gridJobs.RightToLeft = System.Windows.Forms.RightToLeft.No
        gridJobs.Size = New System.Drawing.Size(880, 220)
        gridJobs.TabIndex = 1
        gridJobs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.JobAssignments.DBSaveReload = True
        UltraTabPageControl6.Controls.Add(Panel1)
        UltraTabPageControl6.Controls.Add(picBankAccount)
        UltraTabPageControl6.Controls.Add(cmbBankAccount)
        UltraTabPageControl6.Controls.Add(lblAllDates)
        UltraTabPageControl6.Controls.Add(UltraLabel3)
        UltraTabPageControl6.Controls.Add(dtEndDate)
        UltraTabPageControl6.Controls.Add(dtStartDate)
        UltraTabPageControl6.Controls.Add(UltraLabel5)
        UltraTabPageControl6.Controls.Add(UltraLabel2)
        UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabPageControl6.Name = "UltraTabPageControl6"
        UltraTabPageControl6.Size = New System.Drawing.Size(894, 479)
        Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Panel1.AutoScroll = True
        Panel1.Controls.Add(nmMonthsOfPrisonerAccount)
        Panel1.Controls.Add(lblMonthly)
        Panel1.Controls.Add(chkCertificateOfAccount)
        Panel1.Controls.Add(chkAverageBalanceUseDates)
        Panel1.Controls.Add(chkResidentAvgBalance)
        Panel1.Controls.Add(chkRestrictionHistory)
        Panel1.Controls.Add(chkAllTripsDebt)
        Panel1.Controls.Add(lblDebtLetterMode)
        Panel1.Controls.Add(chkRetiredProperty)
        Panel1.Controls.Add(chkReturnedProperty)
        Panel1.Controls.Add(chkTripDebtReport)
        Panel1.Controls.Add(chkPinHistory)
        Panel1.Controls.Add(lblDebtLetterPeriod)
        Panel1.Controls.Add(chkSimpleMainBalanceDetails)
        Panel1.Controls.Add(chkSimpleBalanceDetails)
        Panel1.Controls.Add(chkDebitCardReleases)
        Panel1.Controls.Add(chkBalanceDetailsSavings)
        Panel1.Controls.Add(picBankAccount6)
        Panel1.Controls.Add(chkMoneyReceiptsWithGiftCard)
        Panel1.Controls.Add(picBankAccount5)
        Panel1.Controls.Add(picBankAccount4)
        Panel1.Controls.Add(picBankAccount3)
        Panel1.Controls.Add(picBankAccount2)
        Panel1.Controls.Add(chkWorkSignOuts)
        Panel1.Controls.Add(chkPropertyIntake)
        Panel1.Controls.Add(chkReleasedProperty)
        Panel1.Controls.Add(chkResidentProperty)
        Panel1.Controls.Add(chkPropertyLocation)
        Panel1.Controls.Add(chkIndividualProperty)
        Panel1.Controls.Add(lblAllDebtByFund)
        Panel1.Controls.Add(chkMainBalanceDetails)
        Panel1.Controls.Add(chkDebtWriteoff)
        Panel1.Controls.Add(chkDebtLetter)
        Panel1.Controls.Add(chkIDHistory)
        Panel1.Controls.Add(chkHousingHistory)
        Panel1.Controls.Add(chkProductSales)
        Panel1.Controls.Add(chkRestrictions)
        Panel1.Controls.Add(chkMoneyReceipts)
        Panel1.Controls.Add(chkChecks)
        Panel1.Controls.Add(chkUnpaidDebt)
        Panel1.Controls.Add(chkAllDebt)
        Panel1.Controls.Add(chkBalanceDetails)
        Panel1.Controls.Add(cmdView)
        Panel1.Controls.Add(cmdPrint)
        Panel1.Controls.Add(chkBalance)
        Panel1.Controls.Add(chkMainBalance)
        Panel1.Controls.Add(UltraLabel15)
        Panel1.Location = New System.Drawing.Point(8, 104)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(584, 248)
        Panel1.TabIndex = 325
        Appearance57.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance57.ForeColor = System.Drawing.Color.Black
        Appearance57.TextHAlignAsString = "Right"
        nmMonthsOfPrisonerAccount.Appearance = Appearance57
        nmMonthsOfPrisonerAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        nmMonthsOfPrisonerAccount.CurrencyDisplay = False
        nmMonthsOfPrisonerAccount.DisplayZero = False
        nmMonthsOfPrisonerAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        nmMonthsOfPrisonerAccount.ForeColor = System.Drawing.Color.Black
        nmMonthsOfPrisonerAccount.Location = New System.Drawing.Point(382, 406)
        nmMonthsOfPrisonerAccount.MaxValue = 99.0R
        nmMonthsOfPrisonerAccount.MinValue = 1.0R
        nmMonthsOfPrisonerAccount.Name = "nmMonthsOfPrisonerAccount"
        nmMonthsOfPrisonerAccount.Size = New System.Drawing.Size(32, 22)
        nmMonthsOfPrisonerAccount.TabIndex = 367
        nmMonthsOfPrisonerAccount.Text = "6"
        nmMonthsOfPrisonerAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        nmMonthsOfPrisonerAccount.Value = 6L
        nmMonthsOfPrisonerAccount.Visible = False
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance58.FontData.Name = "Arial"
        Appearance58.FontData.SizeInPoints = 11.0!
        Appearance58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance58.TextHAlignAsString = "Left"
        lblMonthly.Appearance = Appearance58
        lblMonthly.BackColorInternal = System.Drawing.Color.White
        lblMonthly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMonthly.Location = New System.Drawing.Point(420, 409)
        lblMonthly.Name = "lblMonthly"
        lblMonthly.Size = New System.Drawing.Size(59, 19)
        lblMonthly.TabIndex = 366
        lblMonthly.Text = "Months"
        lblMonthly.Visible = False
        Appearance59.BackColor = System.Drawing.Color.White
        Appearance59.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance59.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance59.FontData.BoldAsString = "True"
        Appearance59.FontData.Name = "Arial"
        Appearance59.FontData.SizeInPoints = 11.0!
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkCertificateOfAccount.Appearance = Appearance59
        chkCertificateOfAccount.BackColor = System.Drawing.Color.White
        chkCertificateOfAccount.BackColorInternal = System.Drawing.Color.White
        chkCertificateOfAccount.Location = New System.Drawing.Point(76, 408)
        chkCertificateOfAccount.Name = "chkCertificateOfAccount"
        chkCertificateOfAccount.Size = New System.Drawing.Size(300, 20)
        chkCertificateOfAccount.TabIndex = 364
        chkCertificateOfAccount.Text = "Official Certificate of Prisoner Account"
        chkCertificateOfAccount.Visible = False
        Appearance60.BackColor = System.Drawing.Color.White
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance60.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance60.FontData.BoldAsString = "True"
        Appearance60.FontData.Name = "Arial"
        Appearance60.FontData.SizeInPoints = 11.0!
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkAverageBalanceUseDates.Appearance = Appearance60
        chkAverageBalanceUseDates.BackColor = System.Drawing.Color.White
        chkAverageBalanceUseDates.BackColorInternal = System.Drawing.Color.White
        chkAverageBalanceUseDates.Enabled = False
        chkAverageBalanceUseDates.Location = New System.Drawing.Point(306, 384)
        chkAverageBalanceUseDates.Name = "chkAverageBalanceUseDates"
        chkAverageBalanceUseDates.Size = New System.Drawing.Size(HighResPosOffset4, 20)
        chkAverageBalanceUseDates.TabIndex = 363
        chkAverageBalanceUseDates.Text = "Use Dates"
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance61.FontData.BoldAsString = "True"
        Appearance61.FontData.Name = "Arial"
        Appearance61.FontData.SizeInPoints = 11.0!
        Appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkResidentAvgBalance.Appearance = Appearance61
        chkResidentAvgBalance.BackColor = System.Drawing.Color.White
        chkResidentAvgBalance.BackColorInternal = System.Drawing.Color.White
        chkResidentAvgBalance.Location = New System.Drawing.Point(76, 384)
        chkResidentAvgBalance.Name = "chkResidentAvgBalance"
        chkResidentAvgBalance.Size = New System.Drawing.Size(224, 20)
        chkResidentAvgBalance.TabIndex = 362
        chkResidentAvgBalance.Text = "Average Balance Statement"
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance62.FontData.BoldAsString = "True"
        Appearance62.FontData.Name = "Arial"
        Appearance62.FontData.SizeInPoints = 11.0!
        Appearance62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkRestrictionHistory.Appearance = Appearance62
        chkRestrictionHistory.BackColor = System.Drawing.Color.White
        chkRestrictionHistory.BackColorInternal = System.Drawing.Color.White
        chkRestrictionHistory.Location = New System.Drawing.Point(76, 360)
        chkRestrictionHistory.Name = "chkRestrictionHistory"
        chkRestrictionHistory.Size = New System.Drawing.Size(220, 20)
        chkRestrictionHistory.TabIndex = 361
        chkRestrictionHistory.Text = "Manual Restriction History"
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.FontData.Name = "Arial"
        Appearance63.FontData.SizeInPoints = 11.0!
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkAllTripsDebt.Appearance = Appearance63
        chkAllTripsDebt.BackColor = System.Drawing.Color.White
        chkAllTripsDebt.BackColorInternal = System.Drawing.Color.White
        chkAllTripsDebt.Location = New System.Drawing.Point(306, 336)
        chkAllTripsDebt.Name = "chkAllTripsDebt"
        chkAllTripsDebt.Size = New System.Drawing.Size(248, 20)
        chkAllTripsDebt.TabIndex = 360
        chkAllTripsDebt.Text = "All TRIPS Debts"
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance64.TextHAlignAsString = "Right"
        Appearance64.TextVAlignAsString = "Middle"
        lblDebtLetterMode.Appearance = Appearance64
        lblDebtLetterMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        lblDebtLetterMode.HotTrackAppearance = Appearance65
        lblDebtLetterMode.Location = New System.Drawing.Point(471, 146)
        lblDebtLetterMode.Name = "lblDebtLetterMode"
        lblDebtLetterMode.Size = New System.Drawing.Size(104, 16)
        lblDebtLetterMode.TabIndex = 359
        lblDebtLetterMode.Text = "1st Letter"
        lblDebtLetterMode.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance66.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance66.FontData.BoldAsString = "True"
        Appearance66.FontData.Name = "Arial"
        Appearance66.FontData.SizeInPoints = 11.0!
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkRetiredProperty.Appearance = Appearance66
        chkRetiredProperty.BackColor = System.Drawing.Color.White
        chkRetiredProperty.BackColorInternal = System.Drawing.Color.White
        chkRetiredProperty.Location = New System.Drawing.Point(76, 336)
        chkRetiredProperty.Name = "chkRetiredProperty"
        chkRetiredProperty.Size = New System.Drawing.Size(212, 20)
        chkRetiredProperty.TabIndex = 309
        chkRetiredProperty.Text = "Retired Property"
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance67.FontData.BoldAsString = "True"
        Appearance67.FontData.Name = "Arial"
        Appearance67.FontData.SizeInPoints = 11.0!
        Appearance67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkReturnedProperty.Appearance = Appearance67
        chkReturnedProperty.BackColor = System.Drawing.Color.White
        chkReturnedProperty.BackColorInternal = System.Drawing.Color.White
        chkReturnedProperty.Location = New System.Drawing.Point(76, 312)
        chkReturnedProperty.Name = "chkReturnedProperty"
        chkReturnedProperty.Size = New System.Drawing.Size(212, 20)
        chkReturnedProperty.TabIndex = 308
        chkReturnedProperty.Text = "Returned Property"
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance68.FontData.BoldAsString = "True"
        Appearance68.FontData.Name = "Arial"
        Appearance68.FontData.SizeInPoints = 11.0!
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkTripDebtReport.Appearance = Appearance68
        chkTripDebtReport.BackColor = System.Drawing.Color.White
        chkTripDebtReport.BackColorInternal = System.Drawing.Color.White
        chkTripDebtReport.Location = New System.Drawing.Point(306, 312)
        chkTripDebtReport.Name = "chkTripDebtReport"
        chkTripDebtReport.Size = New System.Drawing.Size(220, 20)
        chkTripDebtReport.TabIndex = 323
        chkTripDebtReport.Text = "TRIP Debt"
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance69.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance69.FontData.BoldAsString = "True"
        Appearance69.FontData.Name = "Arial"
        Appearance69.FontData.SizeInPoints = 11.0!
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkPinHistory.Appearance = Appearance69
        chkPinHistory.BackColor = System.Drawing.Color.White
        chkPinHistory.BackColorInternal = System.Drawing.Color.White
        chkPinHistory.Location = New System.Drawing.Point(306, 240)
        chkPinHistory.Name = "chkPinHistory"
        chkPinHistory.Size = New System.Drawing.Size(248, 20)
        chkPinHistory.TabIndex = 320
        chkPinHistory.Text = "Pin History"
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance70.TextHAlignAsString = "Right"
        Appearance70.TextVAlignAsString = "Middle"
        lblDebtLetterPeriod.Appearance = Appearance70
        lblDebtLetterPeriod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        lblDebtLetterPeriod.HotTrackAppearance = Appearance71
        lblDebtLetterPeriod.Location = New System.Drawing.Point(408, 146)
        lblDebtLetterPeriod.Name = "lblDebtLetterPeriod"
        lblDebtLetterPeriod.Size = New System.Drawing.Size(56, 16)
        lblDebtLetterPeriod.TabIndex = 358
        lblDebtLetterPeriod.Text = "All Dates"
        lblDebtLetterPeriod.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Appearance72.BackColor = System.Drawing.Color.White
        Appearance72.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance72.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance72.FontData.BoldAsString = "True"
        Appearance72.FontData.Name = "Arial"
        Appearance72.FontData.SizeInPoints = 11.0!
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkSimpleMainBalanceDetails.Appearance = Appearance72
        chkSimpleMainBalanceDetails.BackColor = System.Drawing.Color.White
        chkSimpleMainBalanceDetails.BackColorInternal = System.Drawing.Color.White
        chkSimpleMainBalanceDetails.Location = New System.Drawing.Point(76, 122)
        chkSimpleMainBalanceDetails.Name = "chkSimpleMainBalanceDetails"
        chkSimpleMainBalanceDetails.Size = New System.Drawing.Size(228, 20)
        chkSimpleMainBalanceDetails.TabIndex = 300
        chkSimpleMainBalanceDetails.Text = "Simple Main Balance Details"
        Appearance73.BackColor = System.Drawing.Color.White
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance73.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance73.FontData.BoldAsString = "True"
        Appearance73.FontData.Name = "Arial"
        Appearance73.FontData.SizeInPoints = 11.0!
        Appearance73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkSimpleBalanceDetails.Appearance = Appearance73
        chkSimpleBalanceDetails.BackColor = System.Drawing.Color.White
        chkSimpleBalanceDetails.BackColorInternal = System.Drawing.Color.White
        chkSimpleBalanceDetails.Location = New System.Drawing.Point(76, 100)
        chkSimpleBalanceDetails.Name = "chkSimpleBalanceDetails"
        chkSimpleBalanceDetails.Size = New System.Drawing.Size(212, 20)
        chkSimpleBalanceDetails.TabIndex = 299
        chkSimpleBalanceDetails.Text = "Simple Balance Details"
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance74.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance74.FontData.BoldAsString = "True"
        Appearance74.FontData.Name = "Arial"
        Appearance74.FontData.SizeInPoints = 11.0!
        Appearance74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkDebitCardReleases.Appearance = Appearance74
        chkDebitCardReleases.BackColor = System.Drawing.Color.White
        chkDebitCardReleases.BackColorInternal = System.Drawing.Color.White
        chkDebitCardReleases.Location = New System.Drawing.Point(306, 216)
        chkDebitCardReleases.Name = "chkDebitCardReleases"
        chkDebitCardReleases.Size = New System.Drawing.Size(248, 20)
        chkDebitCardReleases.TabIndex = 319
        chkDebitCardReleases.Text = "Debit Card Releases"
        Appearance75.BackColor = System.Drawing.Color.White
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance75.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance75.FontData.BoldAsString = "True"
        Appearance75.FontData.Name = "Arial"
        Appearance75.FontData.SizeInPoints = 11.0!
        Appearance75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkBalanceDetailsSavings.Appearance = Appearance75
        chkBalanceDetailsSavings.BackColor = System.Drawing.Color.White
        chkBalanceDetailsSavings.BackColorInternal = System.Drawing.Color.White
        chkBalanceDetailsSavings.Location = New System.Drawing.Point(306, 264)
        chkBalanceDetailsSavings.Name = "chkBalanceDetailsSavings"
        chkBalanceDetailsSavings.Size = New System.Drawing.Size(220, 20)
        chkBalanceDetailsSavings.TabIndex = 321
        chkBalanceDetailsSavings.Text = "Balance Details w/Savings"
        Appearance76.BackColor = System.Drawing.Color.White
        Appearance76.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance76.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance76.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        picBankAccount6.Appearance = Appearance76
        picBankAccount6.BorderShadowColor = System.Drawing.Color.Empty
        picBankAccount6.Image = CType(resources.GetObject("picBankAccount6.Image"), Object)
        picBankAccount6.Location = New System.Drawing.Point(558, 34)
        picBankAccount6.Name = "picBankAccount6"
        picBankAccount6.Size = New System.Drawing.Size(16, 16)
        picBankAccount6.TabIndex = 352
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance77.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.FontData.Name = "Arial"
        Appearance77.FontData.SizeInPoints = 11.0!
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkMoneyReceiptsWithGiftCard.Appearance = Appearance77
        chkMoneyReceiptsWithGiftCard.BackColor = System.Drawing.Color.White
        chkMoneyReceiptsWithGiftCard.BackColorInternal = System.Drawing.Color.White
        chkMoneyReceiptsWithGiftCard.Location = New System.Drawing.Point(306, 32)
        chkMoneyReceiptsWithGiftCard.Name = "chkMoneyReceiptsWithGiftCard"
        chkMoneyReceiptsWithGiftCard.Size = New System.Drawing.Size(268, 20)
        chkMoneyReceiptsWithGiftCard.TabIndex = 311
        chkMoneyReceiptsWithGiftCard.Text = "Money Receipts with Gift Cards"
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance78.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        picBankAccount5.Appearance = Appearance78
        picBankAccount5.BorderShadowColor = System.Drawing.Color.Empty
        picBankAccount5.Image = CType(resources.GetObject("picBankAccount5.Image"), Object)
        picBankAccount5.Location = New System.Drawing.Point(442, 10)
        picBankAccount5.Name = "picBankAccount5"
        picBankAccount5.Size = New System.Drawing.Size(16, 16)
        picBankAccount5.TabIndex = 349
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance79.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        picBankAccount4.Appearance = Appearance79
        picBankAccount4.BorderShadowColor = System.Drawing.Color.Empty
        picBankAccount4.Image = CType(resources.GetObject("picBankAccount4.Image"), Object)
        picBankAccount4.Location = New System.Drawing.Point(157, 194)
        picBankAccount4.Name = "picBankAccount4"
        picBankAccount4.Size = New System.Drawing.Size(16, 16)
        picBankAccount4.TabIndex = 348
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance80.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        picBankAccount3.Appearance = Appearance80
        picBankAccount3.BorderShadowColor = System.Drawing.Color.Empty
        picBankAccount3.Image = CType(resources.GetObject("picBankAccount3.Image"), Object)
        picBankAccount3.Location = New System.Drawing.Point(196, 34)
        picBankAccount3.Name = "picBankAccount3"
        picBankAccount3.Size = New System.Drawing.Size(16, 16)
        picBankAccount3.TabIndex = 347
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        picBankAccount2.Appearance = Appearance81
        picBankAccount2.BorderShadowColor = System.Drawing.Color.Empty
        picBankAccount2.Image = CType(resources.GetObject("picBankAccount2.Image"), Object)
        picBankAccount2.Location = New System.Drawing.Point(156, 10)
        picBankAccount2.Name = "picBankAccount2"
        picBankAccount2.Size = New System.Drawing.Size(16, 16)
        picBankAccount2.TabIndex = 346
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance82.FontData.BoldAsString = "True"
        Appearance82.FontData.Name = "Arial"
        Appearance82.FontData.SizeInPoints = 11.0!
        Appearance82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        chkWorkSignOuts.Appearance = Appearance82
        chkWorkSignOuts.BackColor = System.Drawing.Color.White
        chkWorkSignOuts.BackColorInternal = System.Drawing.Color.White
        chkWorkSignOuts.Location = New System.Drawing.Point(306, 192)
        chkWorkSignOuts.Name = "chkWorkSignOuts"
        chkWorkSignOuts.Size = New System.Drawing.Size(248, 20)
        chkWorkSignOuts.TabIndex = 318
        chkWorkSignOuts.Text = "Work Signouts"

    End Sub


End Class
