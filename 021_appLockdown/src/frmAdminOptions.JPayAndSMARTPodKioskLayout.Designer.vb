Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart18()
        Dim Appearance562 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance563 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance564 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance565 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance566 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance567 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance568 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance569 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance570 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance571 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance572 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance573 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance574 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance575 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance576 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance577 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance578 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance579 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance580 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance581 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance582 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance583 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance584 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance585 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance586 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance587 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance588 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance589 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance590 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance591 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance592 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance593 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance594 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance595 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance596 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance597 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance598 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance599 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance600 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance601 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance602 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance603 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance604 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance605 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance606 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance607 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance608 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance609 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'cmdCBMCaresResidentExportFolder
        '
        Appearance562.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance562.Image = My.Resources.Resources.folder16
        Me.cmdCBMCaresResidentExportFolder.Appearance = Appearance562
        Me.cmdCBMCaresResidentExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdCBMCaresResidentExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdCBMCaresResidentExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCBMCaresResidentExportFolder.Location = New System.Drawing.Point(672, 2400)
        Me.cmdCBMCaresResidentExportFolder.Name = "cmdCBMCaresResidentExportFolder"
        Me.cmdCBMCaresResidentExportFolder.ShowFocusRect = False
        Me.cmdCBMCaresResidentExportFolder.ShowOutline = False
        Me.cmdCBMCaresResidentExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdCBMCaresResidentExportFolder.TabIndex = 871
        Me.cmdCBMCaresResidentExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCBMCaresResidentExportFolder
        '
        Appearance563.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtCBMCaresResidentExportFolder.Appearance = Appearance563
        Me.txtCBMCaresResidentExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCBMCaresResidentExportFolder.Location = New System.Drawing.Point(520, 2400)
        Me.txtCBMCaresResidentExportFolder.Name = "txtCBMCaresResidentExportFolder"
        Me.txtCBMCaresResidentExportFolder.Size = New System.Drawing.Size(152, 22)
        Me.txtCBMCaresResidentExportFolder.TabIndex = 870
        Me.txtCBMCaresResidentExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkCBMCaresResidentExportEnabled
        '
        Appearance564.FontData.BoldAsString = "True"
        Appearance564.FontData.Name = "Arial"
        Appearance564.FontData.SizeInPoints = 10.0!
        Appearance564.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCBMCaresResidentExportEnabled.Appearance = Appearance564
        Me.chkCBMCaresResidentExportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkCBMCaresResidentExportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCBMCaresResidentExportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCBMCaresResidentExportEnabled.Location = New System.Drawing.Point(416, 2376)
        Me.chkCBMCaresResidentExportEnabled.Name = "chkCBMCaresResidentExportEnabled"
        Me.chkCBMCaresResidentExportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkCBMCaresResidentExportEnabled.TabIndex = 869
        Me.chkCBMCaresResidentExportEnabled.Text = "CC Resident Export:"
        '
        'UltraLabel67
        '
        Appearance565.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel67.Appearance = Appearance565
        Me.UltraLabel67.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel67.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel67.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel67.Location = New System.Drawing.Point(408, 2368)
        Me.UltraLabel67.Name = "UltraLabel67"
        Me.UltraLabel67.Size = New System.Drawing.Size(290, 82)
        Me.UltraLabel67.TabIndex = 868
        '
        'cmbJPayFund
        '
        Appearance566.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbJPayFund.Appearance = Appearance566
        Me.cmbJPayFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance567.BackColor = System.Drawing.Color.White
        Appearance567.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance567.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance567.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbJPayFund.ButtonAppearance = Appearance567
        Me.cmbJPayFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbJPayFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbJPayFund.Location = New System.Drawing.Point(488, 2328)
        Me.cmbJPayFund.Name = "cmbJPayFund"
        Me.cmbJPayFund.Size = New System.Drawing.Size(200, 22)
        Me.cmbJPayFund.TabIndex = 866
        Me.cmbJPayFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel68
        '
        Appearance568.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel68.Appearance = Appearance568
        Me.UltraLabel68.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel68.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel68.Location = New System.Drawing.Point(424, 2328)
        Me.UltraLabel68.Name = "UltraLabel68"
        Me.UltraLabel68.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel68.TabIndex = 867
        Me.UltraLabel68.Text = "Fund:"
        '
        'UltraLabel69
        '
        Appearance569.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel69.Appearance = Appearance569
        Me.UltraLabel69.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel69.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel69.Location = New System.Drawing.Point(424, 2304)
        Me.UltraLabel69.Name = "UltraLabel69"
        Me.UltraLabel69.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel69.TabIndex = 865
        Me.UltraLabel69.Text = "Export Folder:"
        '
        'cmdJPayResidentExportFolder
        '
        Appearance570.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance570.Image = My.Resources.Resources.folder16
        Me.cmdJPayResidentExportFolder.Appearance = Appearance570
        Me.cmdJPayResidentExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdJPayResidentExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdJPayResidentExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJPayResidentExportFolder.Location = New System.Drawing.Point(672, 2304)
        Me.cmdJPayResidentExportFolder.Name = "cmdJPayResidentExportFolder"
        Me.cmdJPayResidentExportFolder.ShowFocusRect = False
        Me.cmdJPayResidentExportFolder.ShowOutline = False
        Me.cmdJPayResidentExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdJPayResidentExportFolder.TabIndex = 864
        Me.cmdJPayResidentExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtJPayResidentExportFolder
        '
        Appearance571.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtJPayResidentExportFolder.Appearance = Appearance571
        Me.txtJPayResidentExportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtJPayResidentExportFolder.Location = New System.Drawing.Point(520, 2304)
        Me.txtJPayResidentExportFolder.Name = "txtJPayResidentExportFolder"
        Me.txtJPayResidentExportFolder.Size = New System.Drawing.Size(152, 22)
        Me.txtJPayResidentExportFolder.TabIndex = 863
        Me.txtJPayResidentExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel70
        '
        Appearance572.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel70.Appearance = Appearance572
        Me.UltraLabel70.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel70.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel70.Location = New System.Drawing.Point(424, 2280)
        Me.UltraLabel70.Name = "UltraLabel70"
        Me.UltraLabel70.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel70.TabIndex = 862
        Me.UltraLabel70.Text = "Import Folder:"
        '
        'cmdJPayDepositImportFolder
        '
        Appearance573.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance573.Image = My.Resources.Resources.folder16
        Me.cmdJPayDepositImportFolder.Appearance = Appearance573
        Me.cmdJPayDepositImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdJPayDepositImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdJPayDepositImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJPayDepositImportFolder.Location = New System.Drawing.Point(672, 2280)
        Me.cmdJPayDepositImportFolder.Name = "cmdJPayDepositImportFolder"
        Me.cmdJPayDepositImportFolder.ShowFocusRect = False
        Me.cmdJPayDepositImportFolder.ShowOutline = False
        Me.cmdJPayDepositImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdJPayDepositImportFolder.TabIndex = 861
        Me.cmdJPayDepositImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtJPayDepositImportFolder
        '
        Appearance574.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtJPayDepositImportFolder.Appearance = Appearance574
        Me.txtJPayDepositImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtJPayDepositImportFolder.Location = New System.Drawing.Point(520, 2280)
        Me.txtJPayDepositImportFolder.Name = "txtJPayDepositImportFolder"
        Me.txtJPayDepositImportFolder.Size = New System.Drawing.Size(152, 22)
        Me.txtJPayDepositImportFolder.TabIndex = 860
        Me.txtJPayDepositImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkJPayInterface
        '
        Appearance575.FontData.BoldAsString = "True"
        Appearance575.FontData.Name = "Arial"
        Appearance575.FontData.SizeInPoints = 10.0!
        Appearance575.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkJPayInterface.Appearance = Appearance575
        Me.chkJPayInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkJPayInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkJPayInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJPayInterface.Location = New System.Drawing.Point(416, 2232)
        Me.chkJPayInterface.Name = "chkJPayInterface"
        Me.chkJPayInterface.Size = New System.Drawing.Size(272, 20)
        Me.chkJPayInterface.TabIndex = 859
        Me.chkJPayInterface.Text = "External CC Interface:"
        '
        'UltraLabel105
        '
        Appearance576.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel105.Appearance = Appearance576
        Me.UltraLabel105.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel105.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel105.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel105.Location = New System.Drawing.Point(408, 2224)
        Me.UltraLabel105.Name = "UltraLabel105"
        Me.UltraLabel105.Size = New System.Drawing.Size(290, 132)
        Me.UltraLabel105.TabIndex = 858
        '
        'UltraLabel100
        '
        Appearance577.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel100.Appearance = Appearance577
        Me.UltraLabel100.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel100.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel100.Location = New System.Drawing.Point(424, 2192)
        Me.UltraLabel100.Name = "UltraLabel100"
        Me.UltraLabel100.Size = New System.Drawing.Size(192, 20)
        Me.UltraLabel100.TabIndex = 857
        Me.UltraLabel100.Text = "Field Delimiter:"
        '
        'txtInventoryAdjustmentInterfaceDelimiter
        '
        Appearance578.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtInventoryAdjustmentInterfaceDelimiter.Appearance = Appearance578
        Me.txtInventoryAdjustmentInterfaceDelimiter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtInventoryAdjustmentInterfaceDelimiter.Location = New System.Drawing.Point(640, 2192)
        Me.txtInventoryAdjustmentInterfaceDelimiter.Name = "txtInventoryAdjustmentInterfaceDelimiter"
        Me.txtInventoryAdjustmentInterfaceDelimiter.Size = New System.Drawing.Size(48, 22)
        Me.txtInventoryAdjustmentInterfaceDelimiter.TabIndex = 856
        Me.txtInventoryAdjustmentInterfaceDelimiter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel99
        '
        Appearance579.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel99.Appearance = Appearance579
        Me.UltraLabel99.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel99.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel99.Location = New System.Drawing.Point(424, 2168)
        Me.UltraLabel99.Name = "UltraLabel99"
        Me.UltraLabel99.Size = New System.Drawing.Size(56, 16)
        Me.UltraLabel99.TabIndex = 855
        Me.UltraLabel99.Text = "Folder:"
        '
        'cmdInventoryAdjustInterfaceExportFolder
        '
        Appearance580.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance580.Image = My.Resources.Resources.folder16
        Me.cmdInventoryAdjustInterfaceExportFolder.Appearance = Appearance580
        Me.cmdInventoryAdjustInterfaceExportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdInventoryAdjustInterfaceExportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdInventoryAdjustInterfaceExportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInventoryAdjustInterfaceExportFolder.Location = New System.Drawing.Point(664, 2168)
        Me.cmdInventoryAdjustInterfaceExportFolder.Name = "cmdInventoryAdjustInterfaceExportFolder"
        Me.cmdInventoryAdjustInterfaceExportFolder.ShowFocusRect = False
        Me.cmdInventoryAdjustInterfaceExportFolder.ShowOutline = False
        Me.cmdInventoryAdjustInterfaceExportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdInventoryAdjustInterfaceExportFolder.TabIndex = 854
        Me.cmdInventoryAdjustInterfaceExportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtInventoryAdjustmentInterfaceFolder
        '
        Appearance581.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtInventoryAdjustmentInterfaceFolder.Appearance = Appearance581
        Me.txtInventoryAdjustmentInterfaceFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtInventoryAdjustmentInterfaceFolder.Location = New System.Drawing.Point(480, 2168)
        Me.txtInventoryAdjustmentInterfaceFolder.Name = "txtInventoryAdjustmentInterfaceFolder"
        Me.txtInventoryAdjustmentInterfaceFolder.Size = New System.Drawing.Size(189, 22)
        Me.txtInventoryAdjustmentInterfaceFolder.TabIndex = 853
        Me.txtInventoryAdjustmentInterfaceFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkInventoryAdjustmentInterface
        '
        Appearance582.FontData.BoldAsString = "True"
        Appearance582.FontData.Name = "Arial"
        Appearance582.FontData.SizeInPoints = 10.0!
        Appearance582.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkInventoryAdjustmentInterface.Appearance = Appearance582
        Me.chkInventoryAdjustmentInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkInventoryAdjustmentInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInventoryAdjustmentInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInventoryAdjustmentInterface.Location = New System.Drawing.Point(416, 2144)
        Me.chkInventoryAdjustmentInterface.Name = "chkInventoryAdjustmentInterface"
        Me.chkInventoryAdjustmentInterface.Size = New System.Drawing.Size(272, 20)
        Me.chkInventoryAdjustmentInterface.TabIndex = 852
        Me.chkInventoryAdjustmentInterface.Text = "Inventory Adjustment Interface:"
        '
        'UltraLabel71
        '
        Appearance583.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel71.Appearance = Appearance583
        Me.UltraLabel71.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel71.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel71.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel71.Location = New System.Drawing.Point(408, 2128)
        Me.UltraLabel71.Name = "UltraLabel71"
        Me.UltraLabel71.Size = New System.Drawing.Size(290, 88)
        Me.UltraLabel71.TabIndex = 851
        '
        'UltraLabel176
        '
        Appearance584.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel176.Appearance = Appearance584
        Me.UltraLabel176.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel176.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel176.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel176.Location = New System.Drawing.Point(56, 2630)
        Me.UltraLabel176.Name = "UltraLabel176"
        Me.UltraLabel176.Size = New System.Drawing.Size(290, 128)
        Me.UltraLabel176.TabIndex = 901
        '
        'chkTelmateBailEnabled
        '
        Appearance585.FontData.BoldAsString = "True"
        Appearance585.FontData.Name = "Arial"
        Appearance585.FontData.SizeInPoints = 10.0!
        Appearance585.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTelmateBailEnabled.Appearance = Appearance585
        Me.chkTelmateBailEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkTelmateBailEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTelmateBailEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTelmateBailEnabled.Location = New System.Drawing.Point(440, 1768)
        Me.chkTelmateBailEnabled.Name = "chkTelmateBailEnabled"
        Me.chkTelmateBailEnabled.Size = New System.Drawing.Size(248, 20)
        Me.chkTelmateBailEnabled.TabIndex = 850
        Me.chkTelmateBailEnabled.Text = "Bail Transactions Enabled:"
        '
        'chkTelmateBookingDepositsEnabled
        '
        Appearance586.FontData.BoldAsString = "True"
        Appearance586.FontData.Name = "Arial"
        Appearance586.FontData.SizeInPoints = 10.0!
        Appearance586.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTelmateBookingDepositsEnabled.Appearance = Appearance586
        Me.chkTelmateBookingDepositsEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkTelmateBookingDepositsEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTelmateBookingDepositsEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTelmateBookingDepositsEnabled.Location = New System.Drawing.Point(440, 1744)
        Me.chkTelmateBookingDepositsEnabled.Name = "chkTelmateBookingDepositsEnabled"
        Me.chkTelmateBookingDepositsEnabled.Size = New System.Drawing.Size(248, 20)
        Me.chkTelmateBookingDepositsEnabled.TabIndex = 849
        Me.chkTelmateBookingDepositsEnabled.Text = "Booking Deposits Enabled:"
        '
        'UltraLabel27
        '
        Appearance587.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance587.TextVAlignAsString = "Middle"
        Me.UltraLabel27.Appearance = Appearance587
        Me.UltraLabel27.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel27.Location = New System.Drawing.Point(424, 1888)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel27.TabIndex = 848
        Me.UltraLabel27.Text = "Import:"
        '
        'cmdZalnoriaBondImportFolder
        '
        Appearance588.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance588.Image = My.Resources.Resources.folder16
        Me.cmdZalnoriaBondImportFolder.Appearance = Appearance588
        Me.cmdZalnoriaBondImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdZalnoriaBondImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdZalnoriaBondImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZalnoriaBondImportFolder.Location = New System.Drawing.Point(672, 1888)
        Me.cmdZalnoriaBondImportFolder.Name = "cmdZalnoriaBondImportFolder"
        Me.cmdZalnoriaBondImportFolder.ShowFocusRect = False
        Me.cmdZalnoriaBondImportFolder.ShowOutline = False
        Me.cmdZalnoriaBondImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdZalnoriaBondImportFolder.TabIndex = 847
        Me.cmdZalnoriaBondImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtZalnoriaBondImportFolder
        '
        Appearance589.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtZalnoriaBondImportFolder.Appearance = Appearance589
        Me.txtZalnoriaBondImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtZalnoriaBondImportFolder.Location = New System.Drawing.Point(480, 1888)
        Me.txtZalnoriaBondImportFolder.Name = "txtZalnoriaBondImportFolder"
        Me.txtZalnoriaBondImportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtZalnoriaBondImportFolder.TabIndex = 846
        Me.txtZalnoriaBondImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkZalnoriaBondImportEnabled
        '
        Appearance590.FontData.BoldAsString = "True"
        Appearance590.FontData.Name = "Arial"
        Appearance590.FontData.SizeInPoints = 10.0!
        Appearance590.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkZalnoriaBondImportEnabled.Appearance = Appearance590
        Me.chkZalnoriaBondImportEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkZalnoriaBondImportEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkZalnoriaBondImportEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZalnoriaBondImportEnabled.Location = New System.Drawing.Point(416, 1864)
        Me.chkZalnoriaBondImportEnabled.Name = "chkZalnoriaBondImportEnabled"
        Me.chkZalnoriaBondImportEnabled.Size = New System.Drawing.Size(272, 20)
        Me.chkZalnoriaBondImportEnabled.TabIndex = 845
        Me.chkZalnoriaBondImportEnabled.Text = "Zalnoria Bond Import Enabled:"
        '
        'chkSmartKioskEnableDebt
        '
        Appearance591.FontData.BoldAsString = "True"
        Appearance591.FontData.Name = "Arial"
        Appearance591.FontData.SizeInPoints = 10.0!
        Appearance591.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSmartKioskEnableDebt.Appearance = Appearance591
        Me.chkSmartKioskEnableDebt.BackColor = System.Drawing.Color.Transparent
        Me.chkSmartKioskEnableDebt.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSmartKioskEnableDebt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSmartKioskEnableDebt.Location = New System.Drawing.Point(64, 2182)
        Me.chkSmartKioskEnableDebt.Name = "chkSmartKioskEnableDebt"
        Me.chkSmartKioskEnableDebt.Size = New System.Drawing.Size(272, 20)
        Me.chkSmartKioskEnableDebt.TabIndex = 844
        Me.chkSmartKioskEnableDebt.Text = "SMART Pod Kiosk Debt Enabled: "
        '
        'UltraLabel30
        '
        Appearance592.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance592.TextVAlignAsString = "Middle"
        Me.UltraLabel30.Appearance = Appearance592
        Me.UltraLabel30.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel30.Location = New System.Drawing.Point(72, 2350)
        Me.UltraLabel30.Name = "UltraLabel30"
        Me.UltraLabel30.Size = New System.Drawing.Size(152, 24)
        Me.UltraLabel30.TabIndex = 842
        Me.UltraLabel30.Text = "Order Import Folder:"
        '
        'cmdSMARTPodKioskOrderFolder
        '
        Appearance593.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance593.Image = My.Resources.Resources.folder16
        Me.cmdSMARTPodKioskOrderFolder.Appearance = Appearance593
        Me.cmdSMARTPodKioskOrderFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSMARTPodKioskOrderFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdSMARTPodKioskOrderFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSMARTPodKioskOrderFolder.Location = New System.Drawing.Point(320, 2374)
        Me.cmdSMARTPodKioskOrderFolder.Name = "cmdSMARTPodKioskOrderFolder"
        Me.cmdSMARTPodKioskOrderFolder.ShowFocusRect = False
        Me.cmdSMARTPodKioskOrderFolder.ShowOutline = False
        Me.cmdSMARTPodKioskOrderFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdSMARTPodKioskOrderFolder.TabIndex = 841
        Me.cmdSMARTPodKioskOrderFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSMARTPodKioskOrderFolder
        '
        Appearance594.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSMARTPodKioskOrderFolder.Appearance = Appearance594
        Me.txtSMARTPodKioskOrderFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMARTPodKioskOrderFolder.Location = New System.Drawing.Point(72, 2374)
        Me.txtSMARTPodKioskOrderFolder.Name = "txtSMARTPodKioskOrderFolder"
        Me.txtSMARTPodKioskOrderFolder.Size = New System.Drawing.Size(248, 22)
        Me.txtSMARTPodKioskOrderFolder.TabIndex = 840
        Me.txtSMARTPodKioskOrderFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel31
        '
        Appearance595.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance595.TextVAlignAsString = "Middle"
        Me.UltraLabel31.Appearance = Appearance595
        Me.UltraLabel31.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel31.Location = New System.Drawing.Point(72, 2302)
        Me.UltraLabel31.Name = "UltraLabel31"
        Me.UltraLabel31.Size = New System.Drawing.Size(232, 24)
        Me.UltraLabel31.TabIndex = 839
        Me.UltraLabel31.Text = "Transaction History Export Folder:"
        '
        'cmdSMARTPodKioskTransactionHistoryFolder
        '
        Appearance596.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance596.Image = My.Resources.Resources.folder16
        Me.cmdSMARTPodKioskTransactionHistoryFolder.Appearance = Appearance596
        Me.cmdSMARTPodKioskTransactionHistoryFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSMARTPodKioskTransactionHistoryFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdSMARTPodKioskTransactionHistoryFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSMARTPodKioskTransactionHistoryFolder.Location = New System.Drawing.Point(320, 2326)
        Me.cmdSMARTPodKioskTransactionHistoryFolder.Name = "cmdSMARTPodKioskTransactionHistoryFolder"
        Me.cmdSMARTPodKioskTransactionHistoryFolder.ShowFocusRect = False
        Me.cmdSMARTPodKioskTransactionHistoryFolder.ShowOutline = False
        Me.cmdSMARTPodKioskTransactionHistoryFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdSMARTPodKioskTransactionHistoryFolder.TabIndex = 838
        Me.cmdSMARTPodKioskTransactionHistoryFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSMARTPodKioskTransactionHistoryFolder
        '
        Appearance597.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSMARTPodKioskTransactionHistoryFolder.Appearance = Appearance597
        Me.txtSMARTPodKioskTransactionHistoryFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMARTPodKioskTransactionHistoryFolder.Location = New System.Drawing.Point(72, 2326)
        Me.txtSMARTPodKioskTransactionHistoryFolder.Name = "txtSMARTPodKioskTransactionHistoryFolder"
        Me.txtSMARTPodKioskTransactionHistoryFolder.Size = New System.Drawing.Size(248, 22)
        Me.txtSMARTPodKioskTransactionHistoryFolder.TabIndex = 837
        Me.txtSMARTPodKioskTransactionHistoryFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel32
        '
        Appearance598.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance598.TextVAlignAsString = "Middle"
        Me.UltraLabel32.Appearance = Appearance598
        Me.UltraLabel32.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel32.Location = New System.Drawing.Point(72, 2254)
        Me.UltraLabel32.Name = "UltraLabel32"
        Me.UltraLabel32.Size = New System.Drawing.Size(216, 24)
        Me.UltraLabel32.TabIndex = 836
        Me.UltraLabel32.Text = "Resident Balance Export Folder:"
        '
        'cmdSMARTPodKioskResidentFolder
        '
        Appearance599.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance599.Image = My.Resources.Resources.folder16
        Me.cmdSMARTPodKioskResidentFolder.Appearance = Appearance599
        Me.cmdSMARTPodKioskResidentFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSMARTPodKioskResidentFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdSMARTPodKioskResidentFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSMARTPodKioskResidentFolder.Location = New System.Drawing.Point(320, 2278)
        Me.cmdSMARTPodKioskResidentFolder.Name = "cmdSMARTPodKioskResidentFolder"
        Me.cmdSMARTPodKioskResidentFolder.ShowFocusRect = False
        Me.cmdSMARTPodKioskResidentFolder.ShowOutline = False
        Me.cmdSMARTPodKioskResidentFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdSMARTPodKioskResidentFolder.TabIndex = 835
        Me.cmdSMARTPodKioskResidentFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSMARTPodKioskResidentFolder
        '
        Appearance600.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSMARTPodKioskResidentFolder.Appearance = Appearance600
        Me.txtSMARTPodKioskResidentFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMARTPodKioskResidentFolder.Location = New System.Drawing.Point(72, 2278)
        Me.txtSMARTPodKioskResidentFolder.Name = "txtSMARTPodKioskResidentFolder"
        Me.txtSMARTPodKioskResidentFolder.Size = New System.Drawing.Size(248, 22)
        Me.txtSMARTPodKioskResidentFolder.TabIndex = 834
        Me.txtSMARTPodKioskResidentFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel33
        '
        Appearance601.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance601.TextVAlignAsString = "Middle"
        Me.UltraLabel33.Appearance = Appearance601
        Me.UltraLabel33.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel33.Location = New System.Drawing.Point(72, 2206)
        Me.UltraLabel33.Name = "UltraLabel33"
        Me.UltraLabel33.Size = New System.Drawing.Size(208, 24)
        Me.UltraLabel33.TabIndex = 833
        Me.UltraLabel33.Text = "Product Catalog Export Folder:"
        '
        'cmdSMARTPodKioskCatalogFolder
        '
        Appearance602.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance602.Image = My.Resources.Resources.folder16
        Me.cmdSMARTPodKioskCatalogFolder.Appearance = Appearance602
        Me.cmdSMARTPodKioskCatalogFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdSMARTPodKioskCatalogFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.cmdSMARTPodKioskCatalogFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSMARTPodKioskCatalogFolder.Location = New System.Drawing.Point(320, 2230)
        Me.cmdSMARTPodKioskCatalogFolder.Name = "cmdSMARTPodKioskCatalogFolder"
        Me.cmdSMARTPodKioskCatalogFolder.ShowFocusRect = False
        Me.cmdSMARTPodKioskCatalogFolder.ShowOutline = False
        Me.cmdSMARTPodKioskCatalogFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdSMARTPodKioskCatalogFolder.TabIndex = 832
        Me.cmdSMARTPodKioskCatalogFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSMARTPodKioskCatalogFolder
        '
        Appearance603.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSMARTPodKioskCatalogFolder.Appearance = Appearance603
        Me.txtSMARTPodKioskCatalogFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMARTPodKioskCatalogFolder.Location = New System.Drawing.Point(72, 2230)
        Me.txtSMARTPodKioskCatalogFolder.Name = "txtSMARTPodKioskCatalogFolder"
        Me.txtSMARTPodKioskCatalogFolder.Size = New System.Drawing.Size(248, 22)
        Me.txtSMARTPodKioskCatalogFolder.TabIndex = 831
        Me.txtSMARTPodKioskCatalogFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkSMARTPodKioskIntegrationEnabled
        '
        Appearance604.FontData.BoldAsString = "True"
        Appearance604.FontData.Name = "Arial"
        Appearance604.FontData.SizeInPoints = 10.0!
        Appearance604.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSMARTPodKioskIntegrationEnabled.Appearance = Appearance604
        Me.chkSMARTPodKioskIntegrationEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkSMARTPodKioskIntegrationEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSMARTPodKioskIntegrationEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSMARTPodKioskIntegrationEnabled.Location = New System.Drawing.Point(64, 2150)
        Me.chkSMARTPodKioskIntegrationEnabled.Name = "chkSMARTPodKioskIntegrationEnabled"
        Me.chkSMARTPodKioskIntegrationEnabled.Size = New System.Drawing.Size(272, 32)
        Me.chkSMARTPodKioskIntegrationEnabled.TabIndex = 830
        Me.chkSMARTPodKioskIntegrationEnabled.Text = "SMART Pod Kiosk Integration Enabled: "
        '
        'UltraLabel34
        '
        Appearance605.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel34.Appearance = Appearance605
        Me.UltraLabel34.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel34.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel34.Location = New System.Drawing.Point(56, 2142)
        Me.UltraLabel34.Name = "UltraLabel34"
        Me.UltraLabel34.Size = New System.Drawing.Size(290, 270)
        Me.UltraLabel34.TabIndex = 843
        '
        'chkCalbemexRosterExportFirstCallFree
        '
        Appearance606.FontData.BoldAsString = "True"
        Appearance606.FontData.Name = "Arial"
        Appearance606.FontData.SizeInPoints = 10.0!
        Appearance606.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCalbemexRosterExportFirstCallFree.Appearance = Appearance606
        Me.chkCalbemexRosterExportFirstCallFree.BackColor = System.Drawing.Color.Transparent
        Me.chkCalbemexRosterExportFirstCallFree.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCalbemexRosterExportFirstCallFree.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCalbemexRosterExportFirstCallFree.Location = New System.Drawing.Point(424, 2040)
        Me.chkCalbemexRosterExportFirstCallFree.Name = "chkCalbemexRosterExportFirstCallFree"
        Me.chkCalbemexRosterExportFirstCallFree.Size = New System.Drawing.Size(264, 20)
        Me.chkCalbemexRosterExportFirstCallFree.TabIndex = 829
        Me.chkCalbemexRosterExportFirstCallFree.Text = "First Call Free:"
        '
        'chkCalbemexRosterExportAppendPhoneOrderID
        '
        Appearance607.FontData.BoldAsString = "True"
        Appearance607.FontData.Name = "Arial"
        Appearance607.FontData.SizeInPoints = 10.0!
        Appearance607.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCalbemexRosterExportAppendPhoneOrderID.Appearance = Appearance607
        Me.chkCalbemexRosterExportAppendPhoneOrderID.BackColor = System.Drawing.Color.Transparent
        Me.chkCalbemexRosterExportAppendPhoneOrderID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCalbemexRosterExportAppendPhoneOrderID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCalbemexRosterExportAppendPhoneOrderID.Location = New System.Drawing.Point(424, 2064)
        Me.chkCalbemexRosterExportAppendPhoneOrderID.Name = "chkCalbemexRosterExportAppendPhoneOrderID"
        Me.chkCalbemexRosterExportAppendPhoneOrderID.Size = New System.Drawing.Size(264, 20)
        Me.chkCalbemexRosterExportAppendPhoneOrderID.TabIndex = 828
        Me.chkCalbemexRosterExportAppendPhoneOrderID.Text = "Append Phone Order ID:"
        '
        'chkCalbemexRosterExportAppendLocations
        '
        Appearance608.FontData.BoldAsString = "True"
        Appearance608.FontData.Name = "Arial"
        Appearance608.FontData.SizeInPoints = 10.0!
        Appearance608.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCalbemexRosterExportAppendLocations.Appearance = Appearance608
        Me.chkCalbemexRosterExportAppendLocations.BackColor = System.Drawing.Color.Transparent
        Me.chkCalbemexRosterExportAppendLocations.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCalbemexRosterExportAppendLocations.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCalbemexRosterExportAppendLocations.Location = New System.Drawing.Point(424, 2088)
        Me.chkCalbemexRosterExportAppendLocations.Name = "chkCalbemexRosterExportAppendLocations"
        Me.chkCalbemexRosterExportAppendLocations.Size = New System.Drawing.Size(264, 20)
        Me.chkCalbemexRosterExportAppendLocations.TabIndex = 827
        Me.chkCalbemexRosterExportAppendLocations.Text = "Append Locations:"
        '
        'UltraLabel38
        '
        Appearance609.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel38.Appearance = Appearance609
        Me.UltraLabel38.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
