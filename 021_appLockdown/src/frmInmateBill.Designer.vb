<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInmateBill
    Inherits appLockdown.frmTransactionEntry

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
    Friend WithEvents UcBill1 As appLockdown.ucBill
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmbRepeatBills As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblSaveRepeatBills As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRepeatBills As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picEditRepeatBill As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picCheckMark As Infragistics.Win.UltraWinEditors.UltraPictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInmateBill))
        Dim FinancialEntity1 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim FinancialEntity2 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UcBill1 = New appLockdown.ucBill()
        Me.lblSaveRepeatBills = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRepeatBills = New Infragistics.Win.Misc.UltraLabel()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmbRepeatBills = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.picEditRepeatBill = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picCheckMark = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        CType(Me.cmbRepeatBills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UcBill1
        '
        Me.UcBill1.Amount = CType(0, Long)
        Me.UcBill1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UcBill1.BackColor = System.Drawing.SystemColors.Control
        Me.UcBill1.Comment = ""
        FinancialEntity1.AllowedUserId = 0
        FinancialEntity1.AllowMedSavingsBillCollect = False
        FinancialEntity1.AllowNegativeBalance = False
        FinancialEntity1.AllowNegativeCashDisbursements = False
        FinancialEntity1.AssignedUserID = 0
        FinancialEntity1.AutoTransactionDebtWriteOff = False
        FinancialEntity1.AvgBalancePayrollCollection = False
        FinancialEntity1.BillingCode = ""
        FinancialEntity1.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.BookInDate = New Date(2017, 9, 29, 14, 27, 7, 304)
        FinancialEntity1.BookingID = "0"
        FinancialEntity1.CashOnlySales = False
        FinancialEntity1.CheckPayTo = ""
        FinancialEntity1.CollectInitialPercentBill = False
        FinancialEntity1.CollectionThresholdAmount = 0
        FinancialEntity1.CollectOnlyWhileClosed = False
        FinancialEntity1.CollectOnRelease = True
        FinancialEntity1.CollectPercent = 100
        FinancialEntity1.CollectPercentInitial = 100
        FinancialEntity1.CollectPriority = 1
        FinancialEntity1.CollectSalesTax = False
        FinancialEntity1.Comment = ""
        FinancialEntity1.CustomerID = 0
        FinancialEntity1.DateClosed = New Date(2017, 9, 29, 14, 27, 7, 304)
        FinancialEntity1.DateOpened = New Date(2017, 9, 29, 14, 27, 7, 304)
        FinancialEntity1.DBSaveReload = True
        FinancialEntity1.DebtWriteOffDays = 0
        FinancialEntity1.District = ""
        FinancialEntity1.DOCNumber = ""
        FinancialEntity1.DriversLicense = ""
        FinancialEntity1.EMType = ""
        FinancialEntity1.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity1.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity1.EthnicCodeInt = 0
        FinancialEntity1.FederalID = ""
        FinancialEntity1.FirstName = ""
        FinancialEntity1.Gender = "M"
        FinancialEntity1.GUIDRef = New System.Guid("826ca796-293a-4725-afcd-fc584145d42b")
        FinancialEntity1.HeldForAgency = ""
        FinancialEntity1.IgnoreNSFCheckDisburse = False
        FinancialEntity1.IndividualBondSweepChecks = False
        FinancialEntity1.InitialCollectionAvgDays = 1
        FinancialEntity1.InventoryID = 0
        FinancialEntity1.IsActive = True
        FinancialEntity1.IsBondFund = False
        FinancialEntity1.IsLANDAVELActive = False
        FinancialEntity1.Jurisdiction = ""
        FinancialEntity1.LastName = ""
        FinancialEntity1.Location1 = ""
        FinancialEntity1.Location2 = ""
        FinancialEntity1.Location3 = ""
        FinancialEntity1.Location4 = ""
        FinancialEntity1.MergeEntityID = CType(0, Long)
        FinancialEntity1.MiddleName = ""
        FinancialEntity1.MinDiscretionaryBalance = 0
        FinancialEntity1.MinimumShippingBalance = CType(0, Long)
        FinancialEntity1.Name = ""
        FinancialEntity1.NegativePIN = 0
        FinancialEntity1.OldDebtWriteOffEnabled = True
        FinancialEntity1.OPUSID = ""
        FinancialEntity1.PayrollCollectionPercent = 100
        FinancialEntity1.PerDiemCustomerID = 0
        FinancialEntity1.PhoneOrderID = ""
        FinancialEntity1.PhonePassword = 0
        FinancialEntity1.PhotoFile = ""
        FinancialEntity1.PrimaryBankAccountID = 0
        FinancialEntity1.PrimarySavingsBankAccountID = 0
        FinancialEntity1.PrivilegeLevel = CType(5, Long)
        FinancialEntity1.Race = ""
        FinancialEntity1.ReleaseDisposition = ""
        FinancialEntity1.ResidentIDString = "0"
        FinancialEntity1.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity1.SalesTaxInPrice = False
        FinancialEntity1.SalesTaxPercent = 0.0R
        FinancialEntity1.SalesTaxRate = 0
        FinancialEntity1.SavingsEnabled = False
        FinancialEntity1.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity1.SocialSecurityID = ""
        FinancialEntity1.SurName = ""
        FinancialEntity1.Tax2CollectionFundID = 0
        FinancialEntity1.Tax3CollectionFundID = 0
        FinancialEntity1.Tax4CollectionFundID = 0
        FinancialEntity1.TaxCollectionFundID = 0
        FinancialEntity1.WriteOffReleaseDebt = False
        Me.UcBill1.Entity = FinancialEntity1
        Me.UcBill1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcBill1.Location = New System.Drawing.Point(10, 55)
        Me.UcBill1.Name = "UcBill1"
        FinancialEntity2.AllowedUserId = 0
        FinancialEntity2.AllowMedSavingsBillCollect = False
        FinancialEntity2.AllowNegativeBalance = False
        FinancialEntity2.AllowNegativeCashDisbursements = False
        FinancialEntity2.AssignedUserID = 0
        FinancialEntity2.AutoTransactionDebtWriteOff = False
        FinancialEntity2.AvgBalancePayrollCollection = False
        FinancialEntity2.BillingCode = ""
        FinancialEntity2.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        FinancialEntity2.BookInDate = New Date(2017, 9, 29, 14, 27, 7, 305)
        FinancialEntity2.BookingID = "0"
        FinancialEntity2.CashOnlySales = False
        FinancialEntity2.CheckPayTo = ""
        FinancialEntity2.CollectInitialPercentBill = False
        FinancialEntity2.CollectionThresholdAmount = 0
        FinancialEntity2.CollectOnlyWhileClosed = False
        FinancialEntity2.CollectOnRelease = True
        FinancialEntity2.CollectPercent = 100
        FinancialEntity2.CollectPercentInitial = 100
        FinancialEntity2.CollectPriority = 1
        FinancialEntity2.CollectSalesTax = False
        FinancialEntity2.Comment = ""
        FinancialEntity2.CustomerID = 0
        FinancialEntity2.DateClosed = New Date(2017, 9, 29, 14, 27, 7, 305)
        FinancialEntity2.DateOpened = New Date(2017, 9, 29, 14, 27, 7, 305)
        FinancialEntity2.DBSaveReload = True
        FinancialEntity2.DebtWriteOffDays = 0
        FinancialEntity2.District = ""
        FinancialEntity2.DOCNumber = ""
        FinancialEntity2.DriversLicense = ""
        FinancialEntity2.EMType = ""
        FinancialEntity2.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        FinancialEntity2.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        FinancialEntity2.EthnicCodeInt = 0
        FinancialEntity2.FederalID = ""
        FinancialEntity2.FirstName = ""
        FinancialEntity2.Gender = "M"
        FinancialEntity2.GUIDRef = New System.Guid("fade6893-94a9-4bc1-85a9-8011e95bcd6e")
        FinancialEntity2.HeldForAgency = ""
        FinancialEntity2.IgnoreNSFCheckDisburse = False
        FinancialEntity2.IndividualBondSweepChecks = False
        FinancialEntity2.InitialCollectionAvgDays = 1
        FinancialEntity2.InventoryID = 0
        FinancialEntity2.IsActive = True
        FinancialEntity2.IsBondFund = False
        FinancialEntity2.IsLANDAVELActive = False
        FinancialEntity2.Jurisdiction = ""
        FinancialEntity2.LastName = ""
        FinancialEntity2.Location1 = ""
        FinancialEntity2.Location2 = ""
        FinancialEntity2.Location3 = ""
        FinancialEntity2.Location4 = ""
        FinancialEntity2.MergeEntityID = CType(0, Long)
        FinancialEntity2.MiddleName = ""
        FinancialEntity2.MinDiscretionaryBalance = 0
        FinancialEntity2.MinimumShippingBalance = CType(0, Long)
        FinancialEntity2.Name = ""
        FinancialEntity2.NegativePIN = 0
        FinancialEntity2.OldDebtWriteOffEnabled = True
        FinancialEntity2.OPUSID = ""
        FinancialEntity2.PayrollCollectionPercent = 100
        FinancialEntity2.PerDiemCustomerID = 0
        FinancialEntity2.PhoneOrderID = ""
        FinancialEntity2.PhonePassword = 0
        FinancialEntity2.PhotoFile = ""
        FinancialEntity2.PrimaryBankAccountID = 0
        FinancialEntity2.PrimarySavingsBankAccountID = 0
        FinancialEntity2.PrivilegeLevel = CType(5, Long)
        FinancialEntity2.Race = ""
        FinancialEntity2.ReleaseDisposition = ""
        FinancialEntity2.ResidentIDString = "0"
        FinancialEntity2.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        FinancialEntity2.SalesTaxInPrice = False
        FinancialEntity2.SalesTaxPercent = 0.0R
        FinancialEntity2.SalesTaxRate = 0
        FinancialEntity2.SavingsEnabled = False
        FinancialEntity2.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        FinancialEntity2.SocialSecurityID = ""
        FinancialEntity2.SurName = ""
        FinancialEntity2.Tax2CollectionFundID = 0
        FinancialEntity2.Tax3CollectionFundID = 0
        FinancialEntity2.Tax4CollectionFundID = 0
        FinancialEntity2.TaxCollectionFundID = 0
        FinancialEntity2.WriteOffReleaseDebt = False
        Me.UcBill1.PayEntity = FinancialEntity2
        Me.UcBill1.Size = New System.Drawing.Size(693, 208)
        Me.UcBill1.TabIndex = 3
        '
        'lblSaveRepeatBills
        '
        Me.lblSaveRepeatBills.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblSaveRepeatBills.Appearance = Appearance14
        Me.lblSaveRepeatBills.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblSaveRepeatBills.HotTrackAppearance = Appearance13
        Me.lblSaveRepeatBills.Location = New System.Drawing.Point(584, 264)
        Me.lblSaveRepeatBills.Name = "lblSaveRepeatBills"
        Me.lblSaveRepeatBills.Size = New System.Drawing.Size(112, 24)
        Me.lblSaveRepeatBills.TabIndex = 247
        Me.lblSaveRepeatBills.Text = "Save Repeat Bill"
        Me.lblSaveRepeatBills.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblRepeatBills
        '
        Me.lblRepeatBills.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblRepeatBills.Appearance = Appearance15
        Me.lblRepeatBills.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblRepeatBills.HotTrackAppearance = Appearance16
        Me.lblRepeatBills.Location = New System.Drawing.Point(576, 36)
        Me.lblRepeatBills.Name = "lblRepeatBills"
        Me.lblRepeatBills.Size = New System.Drawing.Size(104, 16)
        Me.lblRepeatBills.TabIndex = 248
        Me.lblRepeatBills.Text = "Repeat Bills"
        Me.lblRepeatBills.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'picViewTriangle
        '
        Me.picViewTriangle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picViewTriangle.Appearance = Appearance19
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.Image = CType(resources.GetObject("picViewTriangle.Image"), Object)
        Me.picViewTriangle.Location = New System.Drawing.Point(688, 37)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(6, 6)
        Me.picViewTriangle.TabIndex = 249
        '
        'cmbRepeatBills
        '
        Me.cmbRepeatBills.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRepeatBills.Appearance = Appearance1
        Me.cmbRepeatBills.BackColor = System.Drawing.Color.White
        Me.cmbRepeatBills.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRepeatBills.ButtonAppearance = Appearance2
        Me.cmbRepeatBills.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbRepeatBills.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRepeatBills.Location = New System.Drawing.Point(527, 32)
        Me.cmbRepeatBills.Name = "cmbRepeatBills"
        Me.cmbRepeatBills.Size = New System.Drawing.Size(176, 20)
        Me.cmbRepeatBills.TabIndex = 251
        Me.cmbRepeatBills.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbRepeatBills.Visible = False
        '
        'picEditRepeatBill
        '
        Me.picEditRepeatBill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picEditRepeatBill.Appearance = Appearance7
        Me.picEditRepeatBill.BorderShadowColor = System.Drawing.Color.Empty
        Me.picEditRepeatBill.Image = CType(resources.GetObject("picEditRepeatBill.Image"), Object)
        Me.picEditRepeatBill.Location = New System.Drawing.Point(504, 34)
        Me.picEditRepeatBill.Name = "picEditRepeatBill"
        Me.picEditRepeatBill.Size = New System.Drawing.Size(16, 16)
        Me.picEditRepeatBill.TabIndex = 252
        Me.picEditRepeatBill.Visible = False
        '
        'picCheckMark
        '
        Me.picCheckMark.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picCheckMark.Appearance = Appearance3
        Me.picCheckMark.BorderShadowColor = System.Drawing.Color.Empty
        Me.picCheckMark.Image = CType(resources.GetObject("picCheckMark.Image"), Object)
        Me.picCheckMark.Location = New System.Drawing.Point(696, 416)
        Me.picCheckMark.Name = "picCheckMark"
        Me.picCheckMark.Size = New System.Drawing.Size(16, 16)
        Me.picCheckMark.TabIndex = 253
        Me.picCheckMark.Visible = False
        '
        'frmInmateBill
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(712, 518)
        Me.Controls.Add(Me.picCheckMark)
        Me.Controls.Add(Me.picEditRepeatBill)
        Me.Controls.Add(Me.picViewTriangle)
        Me.Controls.Add(Me.lblRepeatBills)
        Me.Controls.Add(Me.cmbRepeatBills)
        Me.Controls.Add(Me.UcBill1)
        Me.Controls.Add(Me.lblSaveRepeatBills)
        Me.Name = "frmInmateBill"
        Me.Text = "Bill Account"
        Me.Controls.SetChildIndex(Me.lblSaveRepeatBills, 0)
        Me.Controls.SetChildIndex(Me.UcBill1, 0)
        Me.Controls.SetChildIndex(Me.cmbRepeatBills, 0)
        Me.Controls.SetChildIndex(Me.lblRepeatBills, 0)
        Me.Controls.SetChildIndex(Me.picViewTriangle, 0)
        Me.Controls.SetChildIndex(Me.picEditRepeatBill, 0)
        Me.Controls.SetChildIndex(Me.picCheckMark, 0)
        CType(Me.cmbRepeatBills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
