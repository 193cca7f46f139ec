Partial Class frmUserSecurity
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It is recommended that it be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmUserSecurity))
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance55.FontData.BoldAsString = "True"
        Appearance55.FontData.Name = "Arial"
        Appearance55.FontData.SizeInPoints = 11.0!
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTransactionReports.Appearance = Appearance55
        Me.chkTransactionReports.BackColor = System.Drawing.Color.White
        Me.chkTransactionReports.BackColorInternal = System.Drawing.Color.White
        Me.chkTransactionReports.Location = New System.Drawing.Point(272, 407)
        Me.chkTransactionReports.Name = "chkTransactionReports"
        Me.chkTransactionReports.Size = New System.Drawing.Size(216, 13)
        Me.chkTransactionReports.TabIndex = 314
        Me.chkTransactionReports.Text = "Transaction Reports"
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance56.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance56.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance56.TextHAlignAsString = "Center"
        Me.UltraLabel7.Appearance = Appearance56
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(264, 326)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(248, 153)
        Me.UltraLabel7.TabIndex = 315
        Me.UltraLabel7.Text = "Reports"
        Appearance71.BackColor = System.Drawing.Color.White
        Appearance71.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance71.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance71.FontData.BoldAsString = "True"
        Appearance71.FontData.Name = "Arial"
        Appearance71.FontData.SizeInPoints = 11.0!
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkBookingIDEditing.Appearance = Appearance71
        Me.chkBookingIDEditing.BackColor = System.Drawing.Color.White
        Me.chkBookingIDEditing.BackColorInternal = System.Drawing.Color.White
        Me.chkBookingIDEditing.Location = New System.Drawing.Point(13, 156)
        Me.chkBookingIDEditing.Name = "chkBookingIDEditing"
        Me.chkBookingIDEditing.Size = New System.Drawing.Size(216, 20)
        Me.chkBookingIDEditing.TabIndex = 310
        Me.chkBookingIDEditing.Text = "Edit BookingIDs"
        Appearance72.BackColor = System.Drawing.Color.White
        Appearance72.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance72.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance72.FontData.BoldAsString = "True"
        Appearance72.FontData.Name = "Arial"
        Appearance72.FontData.SizeInPoints = 11.0!
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkResetPhonePIN.Appearance = Appearance72
        Me.chkResetPhonePIN.BackColor = System.Drawing.Color.White
        Me.chkResetPhonePIN.BackColorInternal = System.Drawing.Color.White
        Me.chkResetPhonePIN.Location = New System.Drawing.Point(13, 136)
        Me.chkResetPhonePIN.Name = "chkResetPhonePIN"
        Me.chkResetPhonePIN.Size = New System.Drawing.Size(216, 20)
        Me.chkResetPhonePIN.TabIndex = 309
        Me.chkResetPhonePIN.Text = "Reset Phone PINs"
        Appearance73.BackColor = System.Drawing.Color.White
        Appearance73.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance73.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance73.FontData.BoldAsString = "True"
        Appearance73.FontData.Name = "Arial"
        Appearance73.FontData.SizeInPoints = 11.0!
        Appearance73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkTagEdit.Appearance = Appearance73
        Me.chkTagEdit.BackColor = System.Drawing.Color.White
        Me.chkTagEdit.BackColorInternal = System.Drawing.Color.White
        Me.chkTagEdit.Location = New System.Drawing.Point(13, 96)
        Me.chkTagEdit.Name = "chkTagEdit"
        Me.chkTagEdit.Size = New System.Drawing.Size(216, 20)
        Me.chkTagEdit.TabIndex = 307
        Me.chkTagEdit.Text = "Edit Tags"
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance74.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance74.FontData.BoldAsString = "True"
        Appearance74.FontData.Name = "Arial"
        Appearance74.FontData.SizeInPoints = 11.0!
        Appearance74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkChangeOwnPassword.Appearance = Appearance74
        Me.chkChangeOwnPassword.BackColor = System.Drawing.Color.White
        Me.chkChangeOwnPassword.BackColorInternal = System.Drawing.Color.White
        Me.chkChangeOwnPassword.Location = New System.Drawing.Point(13, 76)
        Me.chkChangeOwnPassword.Name = "chkChangeOwnPassword"
        Me.chkChangeOwnPassword.Size = New System.Drawing.Size(200, 20)
        Me.chkChangeOwnPassword.TabIndex = 304
        Me.chkChangeOwnPassword.Text = "Change Own Password"
        Appearance131.BackColor = System.Drawing.Color.GhostWhite
        Appearance131.BackColor2 = System.Drawing.Color.Lavender
        Appearance131.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance131.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance131.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance131.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel14.Appearance = Appearance131
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(32, 48)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel14.TabIndex = 306
        Appearance132.BackColor = System.Drawing.Color.White
        Appearance132.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance132.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance132.FontData.BoldAsString = "True"
        Appearance132.FontData.Name = "Arial"
        Appearance132.FontData.SizeInPoints = 11.0!
        Appearance132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPerDiem.Appearance = Appearance132
        Me.chkPerDiem.BackColor = System.Drawing.Color.White
        Me.chkPerDiem.BackColorInternal = System.Drawing.Color.White
        Me.chkPerDiem.Location = New System.Drawing.Point(13, 56)
        Me.chkPerDiem.Name = "chkPerDiem"
        Me.chkPerDiem.Size = New System.Drawing.Size(216, 20)
        Me.chkPerDiem.TabIndex = 303
        Me.chkPerDiem.Text = "Per Diem Management"
        Appearance133.BackColor = System.Drawing.Color.White
        Appearance133.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance133.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance133.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance133.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance133.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance133.TextHAlignAsString = "Center"
        Me.UltraLabel13.Appearance = Appearance133
        Me.UltraLabel13.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(248, 316)
        Me.UltraLabel13.TabIndex = 305
        Me.UltraLabel13.Text = "Miscellaneous"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.chkModifyInmatesOnVisits)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitSignInOverride)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitSignOut)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVoidedVisitReports)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitingReports)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitorReports)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitVoid)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitEditing)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitView)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitorEditing)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel29)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel28)
        Me.UltraTabPageControl3.Controls.Add(Me.chkVisitorView)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel27)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(776, 498)
        '
        'chkModifyInmatesOnVisits
        '
        Appearance134.BackColor = System.Drawing.Color.White
        Appearance134.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance134.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance134.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance134.FontData.BoldAsString = "True"
        Appearance134.FontData.Name = "Arial"
        Appearance134.FontData.SizeInPoints = 11.0!
        Appearance134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkModifyInmatesOnVisits.Appearance = Appearance134
        Me.chkModifyInmatesOnVisits.BackColor = System.Drawing.Color.White
        Me.chkModifyInmatesOnVisits.BackColorInternal = System.Drawing.Color.White
        Me.chkModifyInmatesOnVisits.Location = New System.Drawing.Point(288, 152)
        Me.chkModifyInmatesOnVisits.Name = "chkModifyInmatesOnVisits"
        Me.chkModifyInmatesOnVisits.Size = New System.Drawing.Size(208, 20)
        Me.chkModifyInmatesOnVisits.TabIndex = 283
        Me.chkModifyInmatesOnVisits.Text = "Modify Inmates On Visits"
        '
        'chkVisitSignInOverride
        '
        Appearance135.BackColor = System.Drawing.Color.White
        Appearance135.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance135.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance135.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance135.FontData.BoldAsString = "True"
        Appearance135.FontData.Name = "Arial"
        Appearance135.FontData.SizeInPoints = 11.0!
        Appearance135.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitSignInOverride.Appearance = Appearance135
        Me.chkVisitSignInOverride.BackColor = System.Drawing.Color.White
        Me.chkVisitSignInOverride.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitSignInOverride.Location = New System.Drawing.Point(288, 128)
        Me.chkVisitSignInOverride.Name = "chkVisitSignInOverride"
        Me.chkVisitSignInOverride.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitSignInOverride.TabIndex = 282
        Me.chkVisitSignInOverride.Text = "Override Sign In"
        '
        'chkVisitSignOut
        '
        Appearance153.BackColor = System.Drawing.Color.White
        Appearance153.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance153.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance153.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance153.FontData.BoldAsString = "True"
        Appearance153.FontData.Name = "Arial"
        Appearance153.FontData.SizeInPoints = 11.0!
        Appearance153.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitSignOut.Appearance = Appearance153
        Me.chkVisitSignOut.BackColor = System.Drawing.Color.White
        Me.chkVisitSignOut.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitSignOut.Location = New System.Drawing.Point(288, 104)
        Me.chkVisitSignOut.Name = "chkVisitSignOut"
        Me.chkVisitSignOut.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitSignOut.TabIndex = 281
        Me.chkVisitSignOut.Text = "Sign Out Visits"
        '
        'chkVoidedVisitReports
        '
        Appearance154.BackColor = System.Drawing.Color.White
        Appearance154.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance154.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance154.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance154.FontData.BoldAsString = "True"
        Appearance154.FontData.Name = "Arial"
        Appearance154.FontData.SizeInPoints = 11.0!
        Appearance154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVoidedVisitReports.Appearance = Appearance154
        Me.chkVoidedVisitReports.BackColor = System.Drawing.Color.White
        Me.chkVoidedVisitReports.BackColorInternal = System.Drawing.Color.White
        Me.chkVoidedVisitReports.Location = New System.Drawing.Point(544, 80)
        Me.chkVoidedVisitReports.Name = "chkVoidedVisitReports"
        Me.chkVoidedVisitReports.Size = New System.Drawing.Size(216, 20)
        Me.chkVoidedVisitReports.TabIndex = 280
        Me.chkVoidedVisitReports.Text = "View Voided Visit Reports"
        '
        'chkVisitingReports
        '
        Appearance155.BackColor = System.Drawing.Color.White
        Appearance155.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance155.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance155.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance155.FontData.BoldAsString = "True"
        Appearance155.FontData.Name = "Arial"
        Appearance155.FontData.SizeInPoints = 11.0!
        Appearance155.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitingReports.Appearance = Appearance155
        Me.chkVisitingReports.BackColor = System.Drawing.Color.White
        Me.chkVisitingReports.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitingReports.Location = New System.Drawing.Point(544, 56)
        Me.chkVisitingReports.Name = "chkVisitingReports"
        Me.chkVisitingReports.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitingReports.TabIndex = 279
        Me.chkVisitingReports.Text = "View Visit Reports"
        '
        'chkVisitorReports
        '
        Appearance156.BackColor = System.Drawing.Color.White
        Appearance156.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance156.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance156.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance156.FontData.BoldAsString = "True"
        Appearance156.FontData.Name = "Arial"
        Appearance156.FontData.SizeInPoints = 11.0!
        Appearance156.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitorReports.Appearance = Appearance156
        Me.chkVisitorReports.BackColor = System.Drawing.Color.White
        Me.chkVisitorReports.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitorReports.Location = New System.Drawing.Point(544, 32)
        Me.chkVisitorReports.Name = "chkVisitorReports"
        Me.chkVisitorReports.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitorReports.TabIndex = 278
        Me.chkVisitorReports.Text = "View Visitor Reports"
        '
        'chkVisitVoid
        '
        Appearance157.BackColor = System.Drawing.Color.White
        Appearance157.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance157.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance157.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance157.FontData.BoldAsString = "True"
        Appearance157.FontData.Name = "Arial"
        Appearance157.FontData.SizeInPoints = 11.0!
        Appearance157.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitVoid.Appearance = Appearance157
        Me.chkVisitVoid.BackColor = System.Drawing.Color.White
        Me.chkVisitVoid.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitVoid.Location = New System.Drawing.Point(288, 80)
        Me.chkVisitVoid.Name = "chkVisitVoid"
        Me.chkVisitVoid.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitVoid.TabIndex = 277
        Me.chkVisitVoid.Text = "Void Visits"
        '
        'chkVisitEditing
        '
        Appearance158.BackColor = System.Drawing.Color.White
        Appearance158.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance158.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance158.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance158.FontData.BoldAsString = "True"
        Appearance158.FontData.Name = "Arial"
        Appearance158.FontData.SizeInPoints = 11.0!
        Appearance158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitEditing.Appearance = Appearance158
        Me.chkVisitEditing.BackColor = System.Drawing.Color.White
        Me.chkVisitEditing.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitEditing.Location = New System.Drawing.Point(288, 56)
        Me.chkVisitEditing.Name = "chkVisitEditing"
        Me.chkVisitEditing.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitEditing.TabIndex = 276
        Me.chkVisitEditing.Text = "Add Visits"
        '
        'chkVisitView
        '
        Appearance159.BackColor = System.Drawing.Color.White
        Appearance159.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance159.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance159.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance159.FontData.BoldAsString = "True"
        Appearance159.FontData.Name = "Arial"
        Appearance159.FontData.SizeInPoints = 11.0!
        Appearance159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitView.Appearance = Appearance159
        Me.chkVisitView.BackColor = System.Drawing.Color.White
        Me.chkVisitView.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitView.Location = New System.Drawing.Point(288, 32)
        Me.chkVisitView.Name = "chkVisitView"
        Me.chkVisitView.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitView.TabIndex = 275
        Me.chkVisitView.Text = "View Visits"
        '
        'chkVisitorEditing
        '
        Appearance160.BackColor = System.Drawing.Color.White
        Appearance160.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance160.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance160.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance160.FontData.BoldAsString = "True"
        Appearance160.FontData.Name = "Arial"
        Appearance160.FontData.SizeInPoints = 11.0!
        Appearance160.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitorEditing.Appearance = Appearance160
        Me.chkVisitorEditing.BackColor = System.Drawing.Color.White
        Me.chkVisitorEditing.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitorEditing.Location = New System.Drawing.Point(32, 56)
        Me.chkVisitorEditing.Name = "chkVisitorEditing"
        Me.chkVisitorEditing.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitorEditing.TabIndex = 274
        Me.chkVisitorEditing.Text = "Edit Visitors"
        '
        'UltraLabel29
        '
        Appearance161.BackColor = System.Drawing.Color.White
        Appearance161.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance161.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance161.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance161.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance161.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance161.TextHAlignAsString = "Center"
        Me.UltraLabel29.Appearance = Appearance161
        Me.UltraLabel29.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel29.Location = New System.Drawing.Point(520, 8)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(248, 272)
        Me.UltraLabel29.TabIndex = 273
        Me.UltraLabel29.Text = "Reports"
        '
        'UltraLabel28
        '
        Appearance162.BackColor = System.Drawing.Color.White
        Appearance162.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance162.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance162.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance162.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance162.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance162.TextHAlignAsString = "Center"
        Me.UltraLabel28.Appearance = Appearance162
        Me.UltraLabel28.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel28.Location = New System.Drawing.Point(264, 8)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(248, 272)
        Me.UltraLabel28.TabIndex = 272
        Me.UltraLabel28.Text = "Visits"
        '
        'chkVisitorView
        '
        Appearance163.BackColor = System.Drawing.Color.White
        Appearance163.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance163.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance163.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance163.FontData.BoldAsString = "True"
        Appearance163.FontData.Name = "Arial"
        Appearance163.FontData.SizeInPoints = 11.0!
        Appearance163.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitorView.Appearance = Appearance163
        Me.chkVisitorView.BackColor = System.Drawing.Color.White
        Me.chkVisitorView.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitorView.Location = New System.Drawing.Point(32, 32)
        Me.chkVisitorView.Name = "chkVisitorView"
        Me.chkVisitorView.Size = New System.Drawing.Size(200, 20)
        Me.chkVisitorView.TabIndex = 270
        Me.chkVisitorView.Text = "View Visitors"
        '
        'UltraLabel27
        '
        Appearance167.BackColor = System.Drawing.Color.White
        Appearance167.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance167.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance167.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance167.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance167.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance167.TextHAlignAsString = "Center"
        Me.UltraLabel27.Appearance = Appearance167
        Me.UltraLabel27.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel27.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(248, 272)
        Me.UltraLabel27.TabIndex = 271
        Me.UltraLabel27.Text = "Visitors"
        '
        'UltraLabel1
        '
        Appearance168.BackColor = System.Drawing.Color.White
        Appearance168.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance168.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance168.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance168.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance168
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(792, 586)
        Me.UltraLabel1.TabIndex = 182
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance164.BackColor = System.Drawing.Color.White
        Appearance164.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance164.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance164.Image = CType(resources.GetObject("Appearance164.Image"), Object)
        Appearance164.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = Appearance164
        Me.cmdHelp.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(348, 541)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 185
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance165.BackColor = System.Drawing.Color.White
        Appearance165.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance165.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance165.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance165.Image = CType(resources.GetObject("Appearance165.Image"), Object)
        Appearance165.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance165
        Me.CmdClose.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(536, 541)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 34
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance166.BackColor = System.Drawing.Color.White
        Appearance166.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance166.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance166.Image = CType(resources.GetObject("Appearance166.Image"), Object)
        Appearance166.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance166
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(160, 541)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 33
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(8, 8)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(780, 525)
        Me.UltraTabControl1.TabIndex = 288
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowTabsPerRow
        UltraTab6.Key = "Residents"
        UltraTab6.TabPage = Me.UltraTabPageControl10
        UltraTab6.Text = "Residents"
        UltraTab7.Key = "Bonding"
        UltraTab7.TabPage = Me.UltraTabPageControl2
        UltraTab7.Text = "Bonding"
        UltraTab8.Key = "Inventory"
        UltraTab8.TabPage = Me.UltraTabPageControl6
        UltraTab8.Text = "Inventory"
        UltraTab9.Key = "SecurityGroups"
        UltraTab9.TabPage = Me.UltraTabPageControl1
        UltraTab9.Text = "Security Groups"
        UltraTab10.Key = "Miscellaneous"
        UltraTab10.TabPage = Me.UltraTabPageControl4
        UltraTab10.Text = "Miscellaneous"
        UltraTab11.Key = "Visitation"
        UltraTab11.TabPage = Me.UltraTabPageControl3
        UltraTab11.Text = "Visitation Logs"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab11})
        Me.UltraTabControl1.TabsPerRow = 7
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(776, 498)
        '
        'UltraLabel39
        '
        Appearance96.BackColor = System.Drawing.Color.GhostWhite
        Appearance96.BackColor2 = System.Drawing.Color.Lavender
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance96.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance96.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.UltraLabel39.Appearance = Appearance96
        Me.UltraLabel39.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel39.Location = New System.Drawing.Point(536, 420)
        Me.UltraLabel39.Name = "UltraLabel39"
        Me.UltraLabel39.Size = New System.Drawing.Size(200, 4)
        Me.UltraLabel39.TabIndex = 346
        '
        'chkWRDebitCards
        '
        Appearance97.BackColor = System.Drawing.Color.White
        Appearance97.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance97.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance97.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance97.FontData.BoldAsString = "True"
        Appearance97.FontData.Name = "Arial"
        Appearance97.FontData.SizeInPoints = 11.0!
        Appearance97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkWRDebitCards.Appearance = Appearance97
        Me.chkWRDebitCards.BackColor = System.Drawing.Color.White
        Me.chkWRDebitCards.BackColorInternal = System.Drawing.Color.White
        Me.chkWRDebitCards.Location = New System.Drawing.Point(544, 220)
        Me.chkWRDebitCards.Name = "chkWRDebitCards"
        Me.chkWRDebitCards.Size = New System.Drawing.Size(216, 20)
        Me.chkWRDebitCards.TabIndex = 347
        Me.chkWRDebitCards.Text = "Work Release Debit Cards"
        '
        'frmUserSecurity
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(792, 586)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUserSecurity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Security Options"
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        CType(Me.chkViewClosedAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMassCommissaryCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollectionAgencyDebtTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAbandonedAccountForfeitures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnstashTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStashTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOffsiteWebCreditPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPropertyOverrides, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkManagePropertyKits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOffsiteOrderEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOffsiteOrderPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteCreditEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteCreditPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResIDEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentToResidentBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebitCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACHMoneyReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewCheckbook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayrollJobEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChangeCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayrollPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayrollEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSavingsTransfers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkATMMoneyCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkScheduledPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtWriteOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReleaseChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundReceiveMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAccessLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProgramOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkImportExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteOrderEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnsiteOrderPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOffsiteCreditEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOffsiteCreditPosting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFixAnyTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkATMManagement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreditCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReceiveMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundCashDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSiteFunds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundSweep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckReconcile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFixMyTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFundChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBilling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.chkBondRefund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondRemoval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondViewing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondAgencyEditing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondEditing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBondPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.chkPickerTracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvCreateProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInventoryReorderPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkINVCustomerPricesImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVerifyOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvCustomerInvoiceReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvCustomerPricesUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvCustomerOrderUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvSalesReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvTransactionReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvInventoryAdjustments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvPurchaseOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvInventoryReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvCustomerEditUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvProductEditingUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSiteInventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.chkAuthenticationAuditReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditVendingMachines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditVendingLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPreBookingDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPreBookingVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPreBooking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSettlements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemoveHolds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreateHolds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditWRDeductionRules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGiftCardVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableHelpMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoTransWaivers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditElectronicMonitoring, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditAssignedInmateUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewElectronicMonitoringReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTagTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPhonePinReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOrderReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFinancialReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTransactionReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBookingIDEditing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResetPhonePIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTagEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChangeOwnPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPerDiem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.chkModifyInmatesOnVisits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitSignInOverride, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitSignOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVoidedVisitReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitingReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitorReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitEditing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitorEditing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitorView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.chkWRDebitCards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
