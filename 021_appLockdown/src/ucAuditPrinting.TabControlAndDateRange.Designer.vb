Partial Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.SystemColors.Control
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance32
        Me.dtStartDate.DateButtons.Add(DateButton3)
        Appearance33.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance33
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(80, 40)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 0
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance34
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.SystemColors.Control
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance35
        Me.dtEndDate.DateButtons.Add(DateButton4)
        Appearance36.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance36
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(240, 40)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 1
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'UltraLabel3
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance37.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance37
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(200, 40)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 271
        Me.UltraLabel3.Text = "to"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Fill_Panel.Controls.Add(Me.tmTo)
        Me.Fill_Panel.Controls.Add(Me.tmFrom)
        Me.Fill_Panel.Controls.Add(Me.listInventoryLocations)
        Me.Fill_Panel.Controls.Add(Me.cmbBankAccount)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 527)
        Me.Fill_Panel.TabIndex = 272
        '
        'UltraLabel7
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance38
        Me.UltraLabel7.Location = New System.Drawing.Point(584, 145)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel7.Size = New System.Drawing.Size(8, 327)
        Me.UltraLabel7.TabIndex = 1029
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance39
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 136)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel6.Size = New System.Drawing.Size(8, 336)
        Me.UltraLabel6.TabIndex = 1028
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance40
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 473)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel4.Size = New System.Drawing.Size(584, 10)
        Me.UltraLabel4.TabIndex = 1027
        Me.UltraLabel4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl1.Location = New System.Drawing.Point(8, 120)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(584, 360)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Flat
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraTabControl1.TabHeaderAreaAppearance = Appearance41
        Me.UltraTabControl1.TabIndex = 1026
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.MultiRowFixed
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance42.FontData.BoldAsString = "True"
        UltraTab1.ActiveAppearance = Appearance42
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab1.Appearance = Appearance43
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab1.ClientAreaAppearance = Appearance44
        UltraTab1.Key = "Accounts"
        UltraTab1.TabPage = Me.UltraTabPageControl5
        UltraTab1.Text = "Accounts"
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance45.FontData.BoldAsString = "True"
        UltraTab2.ActiveAppearance = Appearance45
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.Appearance = Appearance46
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.ClientAreaAppearance = Appearance47
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab2.HotTrackAppearance = Appearance48
        UltraTab2.Key = "Cash Drawers"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Cash Drawers"
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance49.FontData.BoldAsString = "True"
        UltraTab3.ActiveAppearance = Appearance49
        Appearance50.BackColor = System.Drawing.Color.White
        Appearance50.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab3.Appearance = Appearance50
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab3.ClientAreaAppearance = Appearance51
        UltraTab3.Key = "Checks"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Checks"
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance52.FontData.BoldAsString = "True"
        UltraTab4.ActiveAppearance = Appearance52
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab4.Appearance = Appearance53
        Appearance54.BackColor = System.Drawing.Color.White
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab4.ClientAreaAppearance = Appearance54
        UltraTab4.Key = "Funds"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "Funds"
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance55.FontData.BoldAsString = "True"
        UltraTab5.ActiveAppearance = Appearance55
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab5.Appearance = Appearance56
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance57.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab5.ClientAreaAppearance = Appearance57
        UltraTab5.Key = "Residents"
        UltraTab5.TabPage = Me.UltraTabPageControl6
        UltraTab5.Text = "Residents"
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance58.FontData.BoldAsString = "True"
        UltraTab6.ActiveAppearance = Appearance58
        Appearance59.BackColor = System.Drawing.Color.White
        Appearance59.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance59.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab6.Appearance = Appearance59
        Appearance60.BackColor = System.Drawing.Color.White
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance60.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab6.ClientAreaAppearance = Appearance60
        UltraTab6.Key = "Inventory"
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Inventory"
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance61.FontData.BoldAsString = "True"
        UltraTab7.ActiveAppearance = Appearance61
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab7.Appearance = Appearance62
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab7.ClientAreaAppearance = Appearance63
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab7.HotTrackAppearance = Appearance64
        UltraTab7.Key = "Misc"
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraTab7.SelectedAppearance = Appearance65
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Misc."
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(580, 333)
        '
        'tmTo
        '
        Me.tmTo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmTo.InputMask = "{LOC}hh:mm tt"
        Me.tmTo.Location = New System.Drawing.Point(264, 64)
        Me.tmTo.Name = "tmTo"
        Me.tmTo.NonAutoSizeHeight = 20
        Me.tmTo.Size = New System.Drawing.Size(80, 22)
        Me.tmTo.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmTo.TabIndex = 1010
        Me.tmTo.Text = "11:59 PM"
        '
        'tmFrom
        '
        Me.tmFrom.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmFrom.InputMask = "{LOC}hh:mm tt"
        Me.tmFrom.Location = New System.Drawing.Point(104, 64)
        Me.tmFrom.Name = "tmFrom"
        Me.tmFrom.NonAutoSizeHeight = 20
        Me.tmFrom.Size = New System.Drawing.Size(80, 22)
        Me.tmFrom.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmFrom.TabIndex = 1009
        Me.tmFrom.Text = "12:00 AM"
        '
        'listInventoryLocations
        '
        Me.listInventoryLocations.Location = New System.Drawing.Point(376, 72)
        Me.listInventoryLocations.Name = "listInventoryLocations"
        Me.listInventoryLocations.Size = New System.Drawing.Size(216, 38)
        Me.listInventoryLocations.TabIndex = 1004
        '
        'cmbBankAccount
        '
        Appearance66.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance66
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance67
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(376, 40)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 274
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'UltraLabel1
        '
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance68
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 239
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CashDrawerList1
        '
        Me.CashDrawerList1.DBSaveReload = True
        '
        'chkWRDDTransactions
        '
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance69.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance69.FontData.BoldAsString = "True"
        Appearance69.FontData.Name = "Arial"
        Appearance69.FontData.SizeInPoints = 11.0!
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkWRDDTransactions.Appearance = Appearance69
        Me.chkWRDDTransactions.BackColor = System.Drawing.Color.White
        Me.chkWRDDTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkWRDDTransactions.Location = New System.Drawing.Point(16, 136)
        Me.chkWRDDTransactions.Name = "chkWRDDTransactions"
        Me.chkWRDDTransactions.Size = New System.Drawing.Size(268, 20)
        Me.chkWRDDTransactions.TabIndex = 1021
        Me.chkWRDDTransactions.Text = "WR Direct Deposit Transactions"
        '
        'ucAuditPrinting
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucAuditPrinting"
        Me.Size = New System.Drawing.Size(608, 527)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.chkBankAnalysis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBankAnalysisDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrialBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrialBalanceSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimpleTrialBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimpleTrialBalanceSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceSheetSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProfitLoss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGeneralLedger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmLedgerAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGeneralLedgerSubAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpenseReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.chkMoneyReceiptsWithBillCounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceiptsACHDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDrawerTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReceiptByType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridCashDrawers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDrawerTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDisbursements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceiptAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllMoneyReceiptsGiftCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyCounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDailyMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.chkVoidedCheckListing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckListing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCurrentOutstandingChecksWithAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOutstandingDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOutstandingChecksandACHs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCurrentOutstandingChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckPostings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChecksVoided, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnclearedCheckVoids, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResBalanceDetailswithSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.chkFundSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtWriteoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGiftCardTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnprintedGiftCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkATMFeeReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.chkResidentDetailedBalances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReprintDebtLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmTotalResidentReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReceiptTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResBalanceForDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMainResidentBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResBalancesSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.chkInventoryValueAvgCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInventoryEndValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInventoryValueLastCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoiceProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoiceSalesByLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.cmbTransactionTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTransactionVoids, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPhoneUsage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInterfaceTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrialBalanceCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashProof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrialBalanceSubCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWRDDTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
