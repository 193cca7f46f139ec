Partial Class ucRestriction
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl9.Controls.Add(Me.cmbSavingsAccount)
        Me.UltraTabPageControl9.Controls.Add(Me.lblBankAccount)
        Me.UltraTabPageControl9.Controls.Add(Me.cmbBankAccount)
        Me.UltraTabPageControl9.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl9.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl9.Controls.Add(Me.chkNoMoneyReceipts)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(606, 511)
        '
        'cmbIndigentEmailStatus
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbIndigentEmailStatus.Appearance = Appearance2
        Me.cmbIndigentEmailStatus.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbIndigentEmailStatus.ButtonAppearance = Appearance20
        Me.cmbIndigentEmailStatus.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbIndigentEmailStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndigentEmailStatus.Location = New System.Drawing.Point(160, 452)
        Me.cmbIndigentEmailStatus.Name = "cmbIndigentEmailStatus"
        Me.cmbIndigentEmailStatus.Size = New System.Drawing.Size(200, 22)
        Me.cmbIndigentEmailStatus.TabIndex = 297
        Me.cmbIndigentEmailStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraLabel13.Appearance = Appearance7
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 420)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel13.TabIndex = 296
        Me.UltraLabel13.Text = "Indigent Email"
        '
        'chkNoVideoCommunication
        '
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.chkNoVideoCommunication.Appearance = Appearance21
        Me.chkNoVideoCommunication.BackColor = System.Drawing.Color.Transparent
        Me.chkNoVideoCommunication.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoVideoCommunication.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoVideoCommunication.Location = New System.Drawing.Point(24, 96)
        Me.chkNoVideoCommunication.Name = "chkNoVideoCommunication"
        Me.chkNoVideoCommunication.Size = New System.Drawing.Size(216, 20)
        Me.chkNoVideoCommunication.TabIndex = 295
        Me.chkNoVideoCommunication.Text = "No Video Communication"
        '
        'chkNoVending
        '
        Appearance50.FontData.BoldAsString = "True"
        Appearance50.FontData.Name = "Arial"
        Appearance50.FontData.SizeInPoints = 10.0!
        Appearance50.ForeColor = System.Drawing.Color.DimGray
        Me.chkNoVending.Appearance = Appearance50
        Me.chkNoVending.BackColor = System.Drawing.Color.Transparent
        Me.chkNoVending.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoVending.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoVending.Location = New System.Drawing.Point(24, 146)
        Me.chkNoVending.Name = "chkNoVending"
        Me.chkNoVending.Size = New System.Drawing.Size(216, 20)
        Me.chkNoVending.TabIndex = 294
        Me.chkNoVending.Text = "No Vending"
        '
        'chkNoWebOrders
        '
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.FontData.Name = "Arial"
        Appearance47.FontData.SizeInPoints = 10.0!
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.chkNoWebOrders.Appearance = Appearance47
        Me.chkNoWebOrders.BackColor = System.Drawing.Color.Transparent
        Me.chkNoWebOrders.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoWebOrders.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoWebOrders.Location = New System.Drawing.Point(24, 120)
        Me.chkNoWebOrders.Name = "chkNoWebOrders"
        Me.chkNoWebOrders.Size = New System.Drawing.Size(216, 20)
        Me.chkNoWebOrders.TabIndex = 294
        Me.chkNoWebOrders.Text = "No Web Orders"
        '
        'lblIndigentEmailStatus
        '
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.lblIndigentEmailStatus.Appearance = Appearance23
        Me.lblIndigentEmailStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblIndigentEmailStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndigentEmailStatus.ImageTransparentColor = System.Drawing.Color.Empty
        Me.lblIndigentEmailStatus.Location = New System.Drawing.Point(40, 452)
        Me.lblIndigentEmailStatus.Name = "lblIndigentEmailStatus"
        Me.lblIndigentEmailStatus.Size = New System.Drawing.Size(104, 24)
        Me.lblIndigentEmailStatus.TabIndex = 293
        Me.lblIndigentEmailStatus.Text = "Status:"
        '
        'cmbAutobillingFrequency
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAutobillingFrequency.Appearance = Appearance22
        Me.cmbAutobillingFrequency.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbAutobillingFrequency.ButtonAppearance = Appearance33
        Me.cmbAutobillingFrequency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbAutobillingFrequency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAutobillingFrequency.Location = New System.Drawing.Point(160, 380)
        Me.cmbAutobillingFrequency.Name = "cmbAutobillingFrequency"
        Me.cmbAutobillingFrequency.Size = New System.Drawing.Size(200, 22)
        Me.cmbAutobillingFrequency.TabIndex = 292
        Me.cmbAutobillingFrequency.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbAutobillingFrequency.Visible = False
        '
        'lblAutoBillingRate
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance34.ForeColor = System.Drawing.Color.DimGray
        Me.lblAutoBillingRate.Appearance = Appearance34
        Me.lblAutoBillingRate.BackColorInternal = System.Drawing.Color.White
        Me.lblAutoBillingRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoBillingRate.Location = New System.Drawing.Point(40, 356)
        Me.lblAutoBillingRate.Name = "lblAutoBillingRate"
        Me.lblAutoBillingRate.Size = New System.Drawing.Size(112, 21)
        Me.lblAutoBillingRate.TabIndex = 291
        Me.lblAutoBillingRate.Text = "Billing Amount:"
        '
        'nmAutoBillingRate
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance42.ForeColor = System.Drawing.Color.Black
        Appearance42.TextHAlignAsString = "Right"
        Me.nmAutoBillingRate.Appearance = Appearance42
        Me.nmAutoBillingRate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAutoBillingRate.CurrencyDisplay = True
        Me.nmAutoBillingRate.DisplayZero = False
        Me.nmAutoBillingRate.ForeColor = System.Drawing.Color.Black
        Me.nmAutoBillingRate.Location = New System.Drawing.Point(160, 356)
        Me.nmAutoBillingRate.MaxValue = 1000000.0R
        Me.nmAutoBillingRate.MinValue = 0.0R
        Me.nmAutoBillingRate.Name = "nmAutoBillingRate"
        Me.nmAutoBillingRate.Size = New System.Drawing.Size(88, 22)
        Me.nmAutoBillingRate.TabIndex = 290
        Me.nmAutoBillingRate.Text = "$0.00"
        Me.nmAutoBillingRate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAutoBillingRate.Value = CType(0, Long)
        '
        'txtAutoBillingComment
        '
        Me.txtAutoBillingComment.AcceptsReturn = True
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtAutoBillingComment.Appearance = Appearance43
        Me.txtAutoBillingComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtAutoBillingComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutoBillingComment.Location = New System.Drawing.Point(160, 332)
        Me.txtAutoBillingComment.MaxLength = 100
        Me.txtAutoBillingComment.Name = "txtAutoBillingComment"
        Me.txtAutoBillingComment.Nullable = False
        Me.txtAutoBillingComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAutoBillingComment.Size = New System.Drawing.Size(200, 22)
        Me.txtAutoBillingComment.TabIndex = 287
        Me.txtAutoBillingComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAutoBillingFrequency
        '
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance67.ForeColor = System.Drawing.Color.DimGray
        Me.lblAutoBillingFrequency.Appearance = Appearance67
        Me.lblAutoBillingFrequency.BackColorInternal = System.Drawing.Color.White
        Me.lblAutoBillingFrequency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoBillingFrequency.Location = New System.Drawing.Point(40, 332)
        Me.lblAutoBillingFrequency.Name = "lblAutoBillingFrequency"
        Me.lblAutoBillingFrequency.Size = New System.Drawing.Size(128, 21)
        Me.lblAutoBillingFrequency.TabIndex = 288
        Me.lblAutoBillingFrequency.Text = "Billing Comment:"
        '
        'lblAutoBillingFund
        '
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance68.ForeColor = System.Drawing.Color.DimGray
        Me.lblAutoBillingFund.Appearance = Appearance68
        Me.lblAutoBillingFund.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAutoBillingFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoBillingFund.ImageTransparentColor = System.Drawing.Color.Empty
        Me.lblAutoBillingFund.Location = New System.Drawing.Point(40, 308)
        Me.lblAutoBillingFund.Name = "lblAutoBillingFund"
        Me.lblAutoBillingFund.Size = New System.Drawing.Size(104, 24)
        Me.lblAutoBillingFund.TabIndex = 286
        Me.lblAutoBillingFund.Text = "Billing Fund:"
        '
        'cmbAutoBillingFund
        '
        Appearance69.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbAutoBillingFund.Appearance = Appearance69
        Me.cmbAutoBillingFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbAutoBillingFund.ButtonAppearance = Appearance70
        Me.cmbAutoBillingFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbAutoBillingFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAutoBillingFund.Location = New System.Drawing.Point(160, 308)
        Me.cmbAutoBillingFund.Name = "cmbAutoBillingFund"
        Me.cmbAutoBillingFund.Size = New System.Drawing.Size(200, 22)
        Me.cmbAutoBillingFund.TabIndex = 285
        Me.cmbAutoBillingFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance81.TextHAlignAsString = "Left"
        Me.UltraLabel12.Appearance = Appearance81
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(16, 276)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel12.TabIndex = 284
        Me.UltraLabel12.Text = "Automatic Billing"
        '
        'chkNoEmailCommunication
        '
        Appearance82.FontData.BoldAsString = "True"
        Appearance82.FontData.Name = "Arial"
        Appearance82.FontData.SizeInPoints = 10.0!
        Appearance82.ForeColor = System.Drawing.Color.DimGray
        Me.chkNoEmailCommunication.Appearance = Appearance82
        Me.chkNoEmailCommunication.BackColor = System.Drawing.Color.Transparent
        Me.chkNoEmailCommunication.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoEmailCommunication.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoEmailCommunication.Location = New System.Drawing.Point(24, 72)
        Me.chkNoEmailCommunication.Name = "chkNoEmailCommunication"
        Me.chkNoEmailCommunication.Size = New System.Drawing.Size(216, 20)
        Me.chkNoEmailCommunication.TabIndex = 283
        Me.chkNoEmailCommunication.Text = "No Email Communication"
        '
        'UltraLabel10
        '
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance96.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel10.Appearance = Appearance96
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(24, 236)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(120, 24)
        Me.UltraLabel10.TabIndex = 282
        Me.UltraLabel10.Text = "Savings Account:"
        '
        'cmbSavingsAccount
        '
        Appearance109.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSavingsAccount.Appearance = Appearance109
        Me.cmbSavingsAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance111.BackColor = System.Drawing.Color.White
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSavingsAccount.ButtonAppearance = Appearance111
        Me.cmbSavingsAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbSavingsAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSavingsAccount.Location = New System.Drawing.Point(144, 236)
        Me.cmbSavingsAccount.Name = "cmbSavingsAccount"
        Me.cmbSavingsAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbSavingsAccount.TabIndex = 281
        Me.cmbSavingsAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblBankAccount
        '
        Appearance112.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance112.ForeColor = System.Drawing.Color.DimGray
        Me.lblBankAccount.Appearance = Appearance112
        Me.lblBankAccount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.ImageTransparentColor = System.Drawing.Color.Empty
        Me.lblBankAccount.Location = New System.Drawing.Point(40, 204)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(104, 24)
        Me.lblBankAccount.TabIndex = 280
        Me.lblBankAccount.Text = "Bank Account:"
        '
        'cmbBankAccount
        '
        Appearance129.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance129
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance145.BackColor = System.Drawing.Color.White
        Appearance145.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance145.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance145.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance145
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(144, 204)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 279
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Left"
        Me.UltraLabel9.Appearance = Appearance8
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 172)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel9.TabIndex = 278
        Me.UltraLabel9.Text = "Bank Account Override"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance9.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance9
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(312, 24)
        Me.UltraLabel8.TabIndex = 277
        Me.UltraLabel8.Text = "Resident Accounts"
        '
        'chkNoMoneyReceipts
        '
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 10.0!
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.chkNoMoneyReceipts.Appearance = Appearance10
        Me.chkNoMoneyReceipts.BackColor = System.Drawing.Color.Transparent
        Me.chkNoMoneyReceipts.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoMoneyReceipts.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoMoneyReceipts.Location = New System.Drawing.Point(24, 48)
        Me.chkNoMoneyReceipts.Name = "chkNoMoneyReceipts"
        Me.chkNoMoneyReceipts.Size = New System.Drawing.Size(216, 20)
        Me.chkNoMoneyReceipts.TabIndex = 5
        Me.chkNoMoneyReceipts.Text = "No Money Receipts"
        '
        'UltraLabel1
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 576)
        Me.UltraLabel1.TabIndex = 183
        '
        'war
        '
        Me.war.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWrapDown
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.war.Appearance = Appearance32
        Me.war.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.war.Controls.Add(Me.UltraTabPageControl3)
        Me.war.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.war.Controls.Add(Me.UltraTabPageControl2)
        Me.war.Controls.Add(Me.UltraTabPageControl1)
        Me.war.Controls.Add(Me.UltraTabPageControl4)
        Me.war.Controls.Add(Me.UltraTabPageControl6)
        Me.war.Controls.Add(Me.UltraTabPageControl5)
        Me.war.Controls.Add(Me.UltraTabPageControl7)
        Me.war.Controls.Add(Me.UltraTabPageControl8)
        Me.war.Controls.Add(Me.UltraTabPageControl9)
        Me.war.Controls.Add(Me.UltraTabPageControl10)
        Me.war.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.war.Location = New System.Drawing.Point(0, 0)
        Me.war.Name = "war"
        Me.war.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.war.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.war.Size = New System.Drawing.Size(608, 576)
        Me.war.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.war.TabIndex = 184
        Me.war.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.MultiRowSizingTab
        Me.war.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.VerticalLeft
        Me.war.TabPadding = New System.Drawing.Size(1, 2)
        Appearance73.Image = Global.appLockdown.My.Resources.Resources.warning16
        UltraTab1.Appearance = Appearance73
        UltraTab1.Key = "Restriction"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Restriction"
        Appearance51.Image = Global.appLockdown.My.Resources.Resources.cube_yellow16
        UltraTab2.Appearance = Appearance51
        UltraTab2.Key = "Products"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Products"
        Appearance27.Image = Global.appLockdown.My.Resources.Resources.cubes_yellow16
        UltraTab3.Appearance = Appearance27
        UltraTab3.Key = "Groups"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Groups"
        Appearance36.Image = Global.appLockdown.My.Resources.Resources.gauge16
        UltraTab4.Appearance = Appearance36
        UltraTab4.Key = "Totals"
        UltraTab4.TabPage = Me.UltraTabPageControl6
        UltraTab4.Text = "Totals"
        Appearance40.Image = Global.appLockdown.My.Resources.Resources.book_open16
        UltraTab5.Appearance = Appearance40
        UltraTab5.Key = "Rules"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Rules"
        Appearance65.Image = Global.appLockdown.My.Resources.Resources.box16
        UltraTab6.Appearance = Appearance65
        UltraTab6.Key = "Property"
        UltraTab6.TabPage = Me.UltraTabPageControl10
        UltraTab6.Text = "Property"
        Appearance39.Image = Global.appLockdown.My.Resources.Resources.calendar16
        UltraTab7.Appearance = Appearance39
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Dates"
        Appearance115.Image = Global.appLockdown.My.Resources.Resources.document_text16
        UltraTab8.Appearance = Appearance115
        UltraTab8.Key = "Reports"
        UltraTab8.TabPage = Me.UltraTabPageControl5
        UltraTab8.Text = "Reports"
        Appearance49.Image = Global.appLockdown.My.Resources.Resources.currency_dollar16
        UltraTab9.Appearance = Appearance49
        UltraTab9.Key = "Funds"
        UltraTab9.TabPage = Me.UltraTabPageControl8
        UltraTab9.Text = "Funds"
        Appearance53.Image = Global.appLockdown.My.Resources.Resources.dude4_16
        UltraTab10.Appearance = Appearance53
        UltraTab10.Key = "Residents"
        UltraTab10.TabPage = Me.UltraTabPageControl9
        UltraTab10.Text = "Residents"
        Me.war.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10})
        Me.war.TabSize = New System.Drawing.Size(115, 0)
        Me.war.TabsPerRow = 6
        Me.war.TabStop = False
        Me.war.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(606, 530)
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.war)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 576)
        Me.Fill_Panel.TabIndex = 185
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.SynchronizingObject = Me
        '
        'RestrictionLimits
        '
        Me.RestrictionLimits.DBSaveReload = True
        '
        'chkExcludeFromKioskMenuCheck
        '
        Appearance130.FontData.BoldAsString = "True"
        Appearance130.FontData.Name = "Arial"
        Appearance130.FontData.SizeInPoints = 10.0!
        Appearance130.ForeColor = System.Drawing.Color.DimGray
        Me.chkExcludeFromKioskMenuCheck.Appearance = Appearance130
        Me.chkExcludeFromKioskMenuCheck.BackColor = System.Drawing.Color.Transparent
        Me.chkExcludeFromKioskMenuCheck.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkExcludeFromKioskMenuCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExcludeFromKioskMenuCheck.Location = New System.Drawing.Point(152, 366)
        Me.chkExcludeFromKioskMenuCheck.Name = "chkExcludeFromKioskMenuCheck"
        Me.chkExcludeFromKioskMenuCheck.Size = New System.Drawing.Size(252, 20)
        Me.chkExcludeFromKioskMenuCheck.TabIndex = 248
        Me.chkExcludeFromKioskMenuCheck.Text = "Exclude From Kiosk Menu Check:"
        '
        'ucRestriction
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucRestriction"
        Me.Size = New System.Drawing.Size(608, 576)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.chkApplyVendingOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemoveOnRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTransactionalRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnlyPostItemsWithin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOverridable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSiteCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPricelist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPretax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeriodType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkScanReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkManualAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmManualAssignDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.gridProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.gridTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udsTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.txtRuleFieldHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.gridPropertyGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPropertyTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udsPropertyTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.cmbFacility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPSunday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPSaturday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPFriday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPThursday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPWednesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPTuesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAPMonday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaturday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFriday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThursday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWednesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTuesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMonday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.chkRPTAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.gridRestrictionFunds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        CType(Me.cmbIndigentEmailStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoVideoCommunication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoVending, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoWebOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAutobillingFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAutoBillingRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutoBillingComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAutoBillingFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoEmailCommunication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSavingsAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.war, System.ComponentModel.ISupportInitialize).EndInit()
        Me.war.ResumeLayout(False)
        Me.Fill_Panel.ResumeLayout(False)
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExcludeFromKioskMenuCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
