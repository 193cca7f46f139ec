Imports libLockdown
Imports System.Data.SqlClient
Imports libLockdown.SystemClass
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win

Partial Public Class frmUserSecurity
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim Appearance199 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance194 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserSecurity))
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'UltraLabel19
        '
        Appearance199.BackColor = System.Drawing.Color.GhostWhite
        Appearance199.BackColor2 = System.Drawing.Color.Lavender
        Appearance199.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance199.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance199.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance199.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel19.Appearance = Appearance199
        Me.UltraLabel19.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(288, 40)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel19.TabIndex = 290
        '
        'chkInvProductEditingUI
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.FontData.SizeInPoints = 11.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkInvProductEditingUI.Appearance = Appearance8
        Me.chkInvProductEditingUI.BackColor = System.Drawing.Color.White
        Me.chkInvProductEditingUI.BackColorInternal = System.Drawing.Color.White
        Me.chkInvProductEditingUI.Location = New System.Drawing.Point(32, 64)
        Me.chkInvProductEditingUI.Name = "chkInvProductEditingUI"
        Me.chkInvProductEditingUI.Size = New System.Drawing.Size(216, 20)
        Me.chkInvProductEditingUI.TabIndex = 0
        Me.chkInvProductEditingUI.Text = "Product Editing UI"
        '
        'chkSiteInventory
        '
        Appearance192.BackColor = System.Drawing.Color.White
        Appearance192.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance192.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance192.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance192.FontData.BoldAsString = "True"
        Appearance192.FontData.Name = "Arial"
        Appearance192.FontData.SizeInPoints = 11.0!
        Appearance192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSiteInventory.Appearance = Appearance192
        Me.chkSiteInventory.BackColor = System.Drawing.Color.White
        Me.chkSiteInventory.BackColorInternal = System.Drawing.Color.White
        Me.chkSiteInventory.Location = New System.Drawing.Point(48, 384)
        Me.chkSiteInventory.Name = "chkSiteInventory"
        Me.chkSiteInventory.Size = New System.Drawing.Size(216, 20)
        Me.chkSiteInventory.TabIndex = 32
        Me.chkSiteInventory.Text = "Site Inventory"
        Me.chkSiteInventory.Visible = False
        '
        'UltraLabel18
        '
        Appearance193.BackColor = System.Drawing.Color.GhostWhite
        Appearance193.BackColor2 = System.Drawing.Color.Lavender
        Appearance193.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance193.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance193.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance193.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance193.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel18.Appearance = Appearance193
        Me.UltraLabel18.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel18.Location = New System.Drawing.Point(32, 40)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel18.TabIndex = 284
        '
        'UltraLabel17
        '
        Appearance194.BackColor = System.Drawing.Color.White
        Appearance194.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance194.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance194.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance194.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance194.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance194.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance194.TextHAlignAsString = "Center"
        Me.UltraLabel17.Appearance = Appearance194
        Me.UltraLabel17.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(248, 256)
        Me.UltraLabel17.TabIndex = 283
        Me.UltraLabel17.Text = "Products"
        '
        'UltraLabel20
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance35.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance35.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance35.TextHAlignAsString = "Center"
        Me.UltraLabel20.Appearance = Appearance35
        Me.UltraLabel20.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel20.Location = New System.Drawing.Point(264, 16)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(248, 256)
        Me.UltraLabel20.TabIndex = 289
        Me.UltraLabel20.Text = "Customer Sites"
        '
        'UltraLabel22
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance34.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance34.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance34.TextHAlignAsString = "Center"
        Me.UltraLabel22.Appearance = Appearance34
        Me.UltraLabel22.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel22.Location = New System.Drawing.Point(520, 16)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(248, 256)
        Me.UltraLabel22.TabIndex = 292
        Me.UltraLabel22.Text = "Reports"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.picWatermark)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel25)
        Me.UltraTabPageControl1.Controls.Add(Me.clbGroups)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel24)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(776, 498)
        '
        'picWatermark
        '
        Me.picWatermark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.AlphaLevel = CType(90, Short)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.picWatermark.Appearance = Appearance1
        Me.picWatermark.BorderShadowColor = System.Drawing.Color.Empty
        Me.picWatermark.Image = CType(resources.GetObject("picWatermark.Image"), Object)
        Me.picWatermark.Location = New System.Drawing.Point(463, 173)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.ScaleImage = Infragistics.Win.ScaleImage.Never
        Me.picWatermark.Size = New System.Drawing.Size(208, 208)
        Me.picWatermark.TabIndex = 295
        Me.picWatermark.Visible = False
        '
        'UltraLabel25
        '
        Appearance117.BackColor = System.Drawing.Color.GhostWhite
        Appearance117.BackColor2 = System.Drawing.Color.Lavender
        Appearance117.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance117.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance117.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance117.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel25.Appearance = Appearance117
        Me.UltraLabel25.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel25.Location = New System.Drawing.Point(48, 48)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel25.TabIndex = 294
        '
        'clbGroups
        '
        Me.clbGroups.Location = New System.Drawing.Point(56, 64)
        Me.clbGroups.Name = "clbGroups"
        Me.clbGroups.Size = New System.Drawing.Size(192, 242)
        Me.clbGroups.TabIndex = 0
        '
        'UltraLabel24
        '
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance118.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance118.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance118.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance118.TextHAlignAsString = "Center"
        Me.UltraLabel24.Appearance = Appearance118
        Me.UltraLabel24.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel24.Location = New System.Drawing.Point(24, 24)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(256, 320)
        Me.UltraLabel24.TabIndex = 273
        Me.UltraLabel24.Text = "Groups"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.chkAuthenticationAuditReports)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel38)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEditVendingMachines)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEditVendingLocations)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel37)
        Me.UltraTabPageControl4.Controls.Add(Me.chkPreBookingDisburse)
        Me.UltraTabPageControl4.Controls.Add(Me.chkPreBookingVoid)
        Me.UltraTabPageControl4.Controls.Add(Me.chkPreBooking)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel36)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel35)
        Me.UltraTabPageControl4.Controls.Add(Me.chkSettlements)
        Me.UltraTabPageControl4.Controls.Add(Me.chkRemoveHolds)
        Me.UltraTabPageControl4.Controls.Add(Me.chkCreateHolds)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel33)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel34)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEditWRDeductionRules)
        Me.UltraTabPageControl4.Controls.Add(Me.chkGiftCardVoid)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEnableHelpMenu)
        Me.UltraTabPageControl4.Controls.Add(Me.chkAutoTransWaivers)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEditElectronicMonitoring)
        Me.UltraTabPageControl4.Controls.Add(Me.chkEditAssignedInmateUsers)
        Me.UltraTabPageControl4.Controls.Add(Me.chkViewElectronicMonitoringReports)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTagTransactions)
        Me.UltraTabPageControl4.Controls.Add(Me.chkPhonePinReports)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl4.Controls.Add(Me.chkResidentReports)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOrderReports)
        Me.UltraTabPageControl4.Controls.Add(Me.chkFinancialReports)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTransactionReports)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl4.Controls.Add(Me.chkBookingIDEditing)
        Me.UltraTabPageControl4.Controls.Add(Me.chkResetPhonePIN)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTagEdit)
        Me.UltraTabPageControl4.Controls.Add(Me.chkChangeOwnPassword)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel14)
        Me.UltraTabPageControl4.Controls.Add(Me.chkPerDiem)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(776, 498)
        '
        'chkAuthenticationAuditReports
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAuthenticationAuditReports.Appearance = Appearance2
        Me.chkAuthenticationAuditReports.BackColor = System.Drawing.Color.White
        Me.chkAuthenticationAuditReports.BackColorInternal = System.Drawing.Color.White
        Me.chkAuthenticationAuditReports.Location = New System.Drawing.Point(272, 454)
        Me.chkAuthenticationAuditReports.Name = "chkAuthenticationAuditReports"
        Me.chkAuthenticationAuditReports.Size = New System.Drawing.Size(232, 13)
        Me.chkAuthenticationAuditReports.TabIndex = 343
        Me.chkAuthenticationAuditReports.Text = "Authentication Audit Reports"
        '
        'UltraLabel38
        '
        Appearance3.BackColor = System.Drawing.Color.GhostWhite
        Appearance3.BackColor2 = System.Drawing.Color.Lavender
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance3.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel38.Appearance = Appearance3
        Me.UltraLabel38.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel38.Location = New System.Drawing.Point(288, 256)
        Me.UltraLabel38.Name = "UltraLabel38"
        Me.UltraLabel38.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel38.TabIndex = 342
        '
        'chkEditVendingMachines
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 11.0!
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkEditVendingMachines.Appearance = Appearance4
        Me.chkEditVendingMachines.BackColor = System.Drawing.Color.White
        Me.chkEditVendingMachines.BackColorInternal = System.Drawing.Color.White
        Me.chkEditVendingMachines.Location = New System.Drawing.Point(272, 287)
        Me.chkEditVendingMachines.Name = "chkEditVendingMachines"
        Me.chkEditVendingMachines.Size = New System.Drawing.Size(192, 20)
        Me.chkEditVendingMachines.TabIndex = 341
        Me.chkEditVendingMachines.Text = "Edit Vending Machines"
        '
        'chkEditVendingLocations
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkEditVendingLocations.Appearance = Appearance5
        Me.chkEditVendingLocations.BackColor = System.Drawing.Color.White
        Me.chkEditVendingLocations.BackColorInternal = System.Drawing.Color.White
        Me.chkEditVendingLocations.Location = New System.Drawing.Point(272, 266)
        Me.chkEditVendingLocations.Name = "chkEditVendingLocations"
        Me.chkEditVendingLocations.Size = New System.Drawing.Size(192, 20)
        Me.chkEditVendingLocations.TabIndex = 340
        Me.chkEditVendingLocations.Text = "Edit Vending Locations"
        '
        'UltraLabel37
        '
        Appearance119.BackColor = System.Drawing.Color.White
        Appearance119.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance119.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance119.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance119.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance119.TextHAlignAsString = "Center"
        Me.UltraLabel37.Appearance = Appearance119
        Me.UltraLabel37.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel37.Location = New System.Drawing.Point(264, 230)
        Me.UltraLabel37.Name = "UltraLabel37"
        Me.UltraLabel37.Size = New System.Drawing.Size(248, 90)
        Me.UltraLabel37.TabIndex = 339
        Me.UltraLabel37.Text = "Vending Machines"
        '
        'chkPreBookingDisburse
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPreBookingDisburse.Appearance = Appearance7
        Me.chkPreBookingDisburse.BackColor = System.Drawing.Color.White
        Me.chkPreBookingDisburse.BackColorInternal = System.Drawing.Color.White
        Me.chkPreBookingDisburse.Location = New System.Drawing.Point(272, 196)
        Me.chkPreBookingDisburse.Name = "chkPreBookingDisburse"
        Me.chkPreBookingDisburse.Size = New System.Drawing.Size(235, 20)
        Me.chkPreBookingDisburse.TabIndex = 338
        Me.chkPreBookingDisburse.Text = "Pre-Booking Disbursements"
        '
        'chkPreBookingVoid
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPreBookingVoid.Appearance = Appearance9
        Me.chkPreBookingVoid.BackColor = System.Drawing.Color.White
        Me.chkPreBookingVoid.BackColorInternal = System.Drawing.Color.White
        Me.chkPreBookingVoid.Location = New System.Drawing.Point(272, 176)
        Me.chkPreBookingVoid.Name = "chkPreBookingVoid"
        Me.chkPreBookingVoid.Size = New System.Drawing.Size(192, 20)
        Me.chkPreBookingVoid.TabIndex = 337
        Me.chkPreBookingVoid.Text = "Pre-Booking Void"
        '
        'chkPreBooking
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPreBooking.Appearance = Appearance10
        Me.chkPreBooking.BackColor = System.Drawing.Color.White
        Me.chkPreBooking.BackColorInternal = System.Drawing.Color.White
        Me.chkPreBooking.Location = New System.Drawing.Point(272, 155)
        Me.chkPreBooking.Name = "chkPreBooking"
        Me.chkPreBooking.Size = New System.Drawing.Size(192, 20)
        Me.chkPreBooking.TabIndex = 334
        Me.chkPreBooking.Text = "Pre-Booking"
        '
        'UltraLabel36
        '
        Appearance13.BackColor = System.Drawing.Color.GhostWhite
        Appearance13.BackColor2 = System.Drawing.Color.Lavender
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance13.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel36.Appearance = Appearance13
        Me.UltraLabel36.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel36.Location = New System.Drawing.Point(288, 146)
        Me.UltraLabel36.Name = "UltraLabel36"
        Me.UltraLabel36.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel36.TabIndex = 336
        '
        'UltraLabel35
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance14.TextHAlignAsString = "Center"
        Me.UltraLabel35.Appearance = Appearance14
        Me.UltraLabel35.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel35.Location = New System.Drawing.Point(264, 118)
        Me.UltraLabel35.Name = "UltraLabel35"
        Me.UltraLabel35.Size = New System.Drawing.Size(248, 106)
        Me.UltraLabel35.TabIndex = 335
        Me.UltraLabel35.Text = "Pre-Booking"
        '
        'chkSettlements
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 11.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSettlements.Appearance = Appearance11
        Me.chkSettlements.BackColor = System.Drawing.Color.White
        Me.chkSettlements.BackColorInternal = System.Drawing.Color.White
        Me.chkSettlements.Location = New System.Drawing.Point(13, 294)
        Me.chkSettlements.Name = "chkSettlements"
        Me.chkSettlements.Size = New System.Drawing.Size(192, 20)
        Me.chkSettlements.TabIndex = 333
        Me.chkSettlements.Text = "Settlements"
        '
        'chkRemoveHolds
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 11.0!
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkRemoveHolds.Appearance = Appearance12
        Me.chkRemoveHolds.BackColor = System.Drawing.Color.White
        Me.chkRemoveHolds.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkRemoveHolds.Location = New System.Drawing.Point(272, 80)
        Me.chkRemoveHolds.Name = "chkRemoveHolds"
        Me.chkRemoveHolds.Size = New System.Drawing.Size(235, 20)
        Me.chkRemoveHolds.TabIndex = 332
        Me.chkRemoveHolds.Text = "Remove Holds"
        '
        'chkCreateHolds
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkCreateHolds.Appearance = Appearance15
        Me.chkCreateHolds.BackColor = System.Drawing.Color.White
        Me.chkCreateHolds.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkCreateHolds.Location = New System.Drawing.Point(272, 56)
        Me.chkCreateHolds.Name = "chkCreateHolds"
        Me.chkCreateHolds.Size = New System.Drawing.Size(235, 20)
        Me.chkCreateHolds.TabIndex = 331
        Me.chkCreateHolds.Text = "Create Holds"
        '
        'UltraLabel33
        '
        Appearance16.BackColor = System.Drawing.Color.GhostWhite
        Appearance16.BackColor2 = System.Drawing.Color.Lavender
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance16.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel33.Appearance = Appearance16
        Me.UltraLabel33.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel33.Location = New System.Drawing.Point(288, 48)
        Me.UltraLabel33.Name = "UltraLabel33"
        Me.UltraLabel33.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel33.TabIndex = 330
        '
        'UltraLabel34
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance17.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance17.TextHAlignAsString = "Center"
        Me.UltraLabel34.Appearance = Appearance17
        Me.UltraLabel34.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel34.Location = New System.Drawing.Point(264, 24)
        Me.UltraLabel34.Name = "UltraLabel34"
        Me.UltraLabel34.Size = New System.Drawing.Size(248, 88)
        Me.UltraLabel34.TabIndex = 329
        Me.UltraLabel34.Text = "Holds"
        '
        'chkEditWRDeductionRules
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 11.0!
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkEditWRDeductionRules.Appearance = Appearance18
        Me.chkEditWRDeductionRules.BackColor = System.Drawing.Color.White
        Me.chkEditWRDeductionRules.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkEditWRDeductionRules.Location = New System.Drawing.Point(13, 275)
        Me.chkEditWRDeductionRules.Name = "chkEditWRDeductionRules"
        Me.chkEditWRDeductionRules.Size = New System.Drawing.Size(235, 20)
        Me.chkEditWRDeductionRules.TabIndex = 326
        Me.chkEditWRDeductionRules.Text = "Edit WR Deduction Rules"
        '
        'chkGiftCardVoid
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Arial"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkGiftCardVoid.Appearance = Appearance19
        Me.chkGiftCardVoid.BackColor = System.Drawing.Color.White
        Me.chkGiftCardVoid.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkGiftCardVoid.Location = New System.Drawing.Point(13, 256)
        Me.chkGiftCardVoid.Name = "chkGiftCardVoid"
        Me.chkGiftCardVoid.Size = New System.Drawing.Size(235, 20)
        Me.chkGiftCardVoid.TabIndex = 325
        Me.chkGiftCardVoid.Text = "Gift Card Void"
        '
        'chkEnableHelpMenu
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkEnableHelpMenu.Appearance = Appearance20
        Me.chkEnableHelpMenu.BackColor = System.Drawing.Color.White
        Me.chkEnableHelpMenu.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkEnableHelpMenu.Location = New System.Drawing.Point(13, 236)
        Me.chkEnableHelpMenu.Name = "chkEnableHelpMenu"
        Me.chkEnableHelpMenu.Size = New System.Drawing.Size(235, 20)
        Me.chkEnableHelpMenu.TabIndex = 324
        Me.chkEnableHelpMenu.Text = "Enable Help Menu"
        '
        'chkAutoTransWaivers
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkAutoTransWaivers.Appearance = Appearance21
        Me.chkAutoTransWaivers.BackColor = System.Drawing.Color.White
        Me.chkAutoTransWaivers.BackColorInternal = System.Drawing.Color.White
        Me.chkAutoTransWaivers.Location = New System.Drawing.Point(13, 216)
        Me.chkAutoTransWaivers.Name = "chkAutoTransWaivers"
        Me.chkAutoTransWaivers.Size = New System.Drawing.Size(235, 20)
        Me.chkAutoTransWaivers.TabIndex = 323
        Me.chkAutoTransWaivers.Text = "Scheduled Payment Waivers"
        '
        'chkEditElectronicMonitoring
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 11.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkEditElectronicMonitoring.Appearance = Appearance22
        Me.chkEditElectronicMonitoring.BackColor = System.Drawing.Color.White
        Me.chkEditElectronicMonitoring.BackColorInternal = System.Drawing.Color.White
        Me.chkEditElectronicMonitoring.Location = New System.Drawing.Point(13, 196)
        Me.chkEditElectronicMonitoring.Name = "chkEditElectronicMonitoring"
        Me.chkEditElectronicMonitoring.Size = New System.Drawing.Size(216, 20)
        Me.chkEditElectronicMonitoring.TabIndex = 322
        Me.chkEditElectronicMonitoring.Text = "Edit Electronic Monitoring"
        '
        'chkEditAssignedInmateUsers
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 11.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkEditAssignedInmateUsers.Appearance = Appearance23
        Me.chkEditAssignedInmateUsers.BackColor = System.Drawing.Color.White
        Me.chkEditAssignedInmateUsers.BackColorInternal = System.Drawing.Color.White
        Me.chkEditAssignedInmateUsers.Location = New System.Drawing.Point(13, 176)
        Me.chkEditAssignedInmateUsers.Name = "chkEditAssignedInmateUsers"
        Me.chkEditAssignedInmateUsers.Size = New System.Drawing.Size(216, 20)
        Me.chkEditAssignedInmateUsers.TabIndex = 321
        Me.chkEditAssignedInmateUsers.Text = "Edit Assigned Users"
        '
        'chkViewElectronicMonitoringReports
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.FontData.Name = "Arial"
        Appearance24.FontData.SizeInPoints = 11.0!
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkViewElectronicMonitoringReports.Appearance = Appearance24
        Me.chkViewElectronicMonitoringReports.BackColor = System.Drawing.Color.White
        Me.chkViewElectronicMonitoringReports.BackColorInternal = System.Drawing.Color.White
        Me.chkViewElectronicMonitoringReports.Location = New System.Drawing.Point(272, 439)
        Me.chkViewElectronicMonitoringReports.Name = "chkViewElectronicMonitoringReports"
        Me.chkViewElectronicMonitoringReports.Size = New System.Drawing.Size(232, 13)
        Me.chkViewElectronicMonitoringReports.TabIndex = 320
        Me.chkViewElectronicMonitoringReports.Text = "Electronic Monitoring Report"
        '
        'chkTagTransactions
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTagTransactions.Appearance = Appearance25
        Me.chkTagTransactions.BackColor = System.Drawing.Color.White
        Me.chkTagTransactions.BackColorInternal = System.Drawing.Color.White
        Me.chkTagTransactions.Location = New System.Drawing.Point(13, 116)
        Me.chkTagTransactions.Name = "chkTagTransactions"
        Me.chkTagTransactions.Size = New System.Drawing.Size(216, 20)
        Me.chkTagTransactions.TabIndex = 308
        Me.chkTagTransactions.Text = "Tag Transactions"
        '
        'chkPhonePinReports
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 11.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPhonePinReports.Appearance = Appearance26
        Me.chkPhonePinReports.BackColor = System.Drawing.Color.White
        Me.chkPhonePinReports.BackColorInternal = System.Drawing.Color.White
        Me.chkPhonePinReports.Location = New System.Drawing.Point(272, 423)
        Me.chkPhonePinReports.Name = "chkPhonePinReports"
        Me.chkPhonePinReports.Size = New System.Drawing.Size(216, 13)
        Me.chkPhonePinReports.TabIndex = 317
        Me.chkPhonePinReports.Text = "Phone Pin Reports"
        '
        'UltraLabel12
        '
        Appearance27.BackColor = System.Drawing.Color.GhostWhite
        Appearance27.BackColor2 = System.Drawing.Color.Lavender
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance27.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance27.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel12.Appearance = Appearance27
        Me.UltraLabel12.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(288, 350)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel12.TabIndex = 316
        '
        'chkResidentReports
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 11.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResidentReports.Appearance = Appearance28
        Me.chkResidentReports.BackColor = System.Drawing.Color.White
        Me.chkResidentReports.BackColorInternal = System.Drawing.Color.White
        Me.chkResidentReports.Location = New System.Drawing.Point(272, 390)
        Me.chkResidentReports.Name = "chkResidentReports"
        Me.chkResidentReports.Size = New System.Drawing.Size(216, 17)
        Me.chkResidentReports.TabIndex = 313
        Me.chkResidentReports.Text = "Resident Reports"
        '
        'chkOrderReports
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 11.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkOrderReports.Appearance = Appearance29
        Me.chkOrderReports.BackColor = System.Drawing.Color.White
        Me.chkOrderReports.BackColorInternal = System.Drawing.Color.White
        Me.chkOrderReports.Location = New System.Drawing.Point(272, 374)
        Me.chkOrderReports.Name = "chkOrderReports"
        Me.chkOrderReports.Size = New System.Drawing.Size(216, 20)
        Me.chkOrderReports.TabIndex = 312
        Me.chkOrderReports.Text = "Order Reports"
        '
        'chkFinancialReports
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 11.0!
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkFinancialReports.Appearance = Appearance30
        Me.chkFinancialReports.BackColor = System.Drawing.Color.White
        Me.chkFinancialReports.BackColorInternal = System.Drawing.Color.White
        Me.chkFinancialReports.Location = New System.Drawing.Point(272, 358)
        Me.chkFinancialReports.Name = "chkFinancialReports"
        Me.chkFinancialReports.Size = New System.Drawing.Size(216, 20)
        Me.chkFinancialReports.TabIndex = 311
        Me.chkFinancialReports.Text = "Financial Reports"
    End Sub


End Class
