Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance190 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance194 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance195 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance196 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance197 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance198 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance199 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance200 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance201 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance202 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance203 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance204 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance205 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance206 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance207 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance208 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance209 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance210 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance211 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance212 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance215 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance217 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance218 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance219 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance220 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance221 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance226 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance227 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance228 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance229 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance230 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.txtDSIServerName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDSIServerName.Location = New System.Drawing.Point(132, 12)
        Me.txtDSIServerName.Name = "txtDSIServerName"
        Me.txtDSIServerName.Size = New System.Drawing.Size(152, 22)
        Me.txtDSIServerName.TabIndex = 321
        Me.txtDSIServerName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel165
        '
        Appearance161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel165.Appearance = Appearance161
        Me.UltraLabel165.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel165.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel165.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel165.Name = "UltraLabel165"
        Me.UltraLabel165.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel165.TabIndex = 320
        Me.UltraLabel165.Text = "Server Name:"
        '
        'lblDSIImportBalances
        '
        Me.lblDSIImportBalances.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance185.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance185.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance185.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance185.TextHAlignAsString = "Center"
        Appearance185.TextVAlignAsString = "Middle"
        Me.lblDSIImportBalances.Appearance = Appearance185
        Me.lblDSIImportBalances.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDSIImportBalances.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance186.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDSIImportBalances.HotTrackAppearance = Appearance186
        Me.lblDSIImportBalances.Location = New System.Drawing.Point(80, 200)
        Me.lblDSIImportBalances.Name = "lblDSIImportBalances"
        Me.lblDSIImportBalances.Size = New System.Drawing.Size(136, 24)
        Me.lblDSIImportBalances.TabIndex = 327
        Me.lblDSIImportBalances.Text = "Import Balances"
        Me.lblDSIImportBalances.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkDSIImportBalances
        '
        Appearance187.FontData.BoldAsString = "True"
        Appearance187.FontData.Name = "Arial"
        Appearance187.FontData.SizeInPoints = 10.0!
        Appearance187.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIImportBalances.Appearance = Appearance187
        Me.chkDSIImportBalances.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIImportBalances.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIImportBalances.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIImportBalances.Location = New System.Drawing.Point(20, 28)
        Me.chkDSIImportBalances.Name = "chkDSIImportBalances"
        Me.chkDSIImportBalances.Size = New System.Drawing.Size(264, 20)
        Me.chkDSIImportBalances.TabIndex = 326
        Me.chkDSIImportBalances.Text = "Import Balances:"
        Me.chkDSIImportBalances.Visible = False
        '
        'chkDSIImportInactiveResidents
        '
        Appearance188.FontData.BoldAsString = "True"
        Appearance188.FontData.Name = "Arial"
        Appearance188.FontData.SizeInPoints = 10.0!
        Appearance188.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDSIImportInactiveResidents.Appearance = Appearance188
        Me.chkDSIImportInactiveResidents.BackColor = System.Drawing.Color.Transparent
        Me.chkDSIImportInactiveResidents.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDSIImportInactiveResidents.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSIImportInactiveResidents.Location = New System.Drawing.Point(20, 8)
        Me.chkDSIImportInactiveResidents.Name = "chkDSIImportInactiveResidents"
        Me.chkDSIImportInactiveResidents.Size = New System.Drawing.Size(264, 20)
        Me.chkDSIImportInactiveResidents.TabIndex = 307
        Me.chkDSIImportInactiveResidents.Text = "Import Inactive Residents:"
        Me.chkDSIImportInactiveResidents.Visible = False
        '
        'pnlGardeNixGenericLANDAVEL
        '
        Me.pnlGardeNixGenericLANDAVEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.txtGardeNixPerDiemFeeAmount)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.cmbGardeNixPerDiemFund)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel304)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel305)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel306)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.txtGardeNixBookingFeeAmount)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.cmbGardeNixBookingFeeFund)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel303)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel302)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel301)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.cmbGardeNixMedRestriction)
        Me.pnlGardeNixGenericLANDAVEL.Controls.Add(Me.UltraLabel300)
        Me.pnlGardeNixGenericLANDAVEL.Location = New System.Drawing.Point(400, 128)
        Me.pnlGardeNixGenericLANDAVEL.Name = "pnlGardeNixGenericLANDAVEL"
        Me.pnlGardeNixGenericLANDAVEL.Size = New System.Drawing.Size(304, 272)
        Me.pnlGardeNixGenericLANDAVEL.TabIndex = 323
        Me.pnlGardeNixGenericLANDAVEL.Visible = False
        '
        'txtGardeNixPerDiemFeeAmount
        '
        Appearance189.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance189.ForeColor = System.Drawing.Color.Black
        Appearance189.TextHAlignAsString = "Right"
        Me.txtGardeNixPerDiemFeeAmount.Appearance = Appearance189
        Me.txtGardeNixPerDiemFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGardeNixPerDiemFeeAmount.CurrencyDisplay = True
        Me.txtGardeNixPerDiemFeeAmount.DisplayZero = True
        Me.txtGardeNixPerDiemFeeAmount.ForeColor = System.Drawing.Color.Black
        Me.txtGardeNixPerDiemFeeAmount.Location = New System.Drawing.Point(95, 128)
        Me.txtGardeNixPerDiemFeeAmount.MaxValue = 9999.0R
        Me.txtGardeNixPerDiemFeeAmount.MinValue = 1.0R
        Me.txtGardeNixPerDiemFeeAmount.Name = "txtGardeNixPerDiemFeeAmount"
        Me.txtGardeNixPerDiemFeeAmount.Size = New System.Drawing.Size(72, 22)
        Me.txtGardeNixPerDiemFeeAmount.TabIndex = 441
        Me.txtGardeNixPerDiemFeeAmount.Text = "$50.00"
        Me.txtGardeNixPerDiemFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtGardeNixPerDiemFeeAmount.Value = CType(5000, Long)
        '
        'cmbGardeNixPerDiemFund
        '
        Appearance190.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbGardeNixPerDiemFund.Appearance = Appearance190
        Me.cmbGardeNixPerDiemFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance191.BackColor = System.Drawing.Color.White
        Appearance191.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance191.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance191.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbGardeNixPerDiemFund.ButtonAppearance = Appearance191
        Me.cmbGardeNixPerDiemFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbGardeNixPerDiemFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGardeNixPerDiemFund.Location = New System.Drawing.Point(95, 104)
        Me.cmbGardeNixPerDiemFund.Name = "cmbGardeNixPerDiemFund"
        Me.cmbGardeNixPerDiemFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbGardeNixPerDiemFund.TabIndex = 440
        Me.cmbGardeNixPerDiemFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel304
        '
        Appearance192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel304.Appearance = Appearance192
        Me.UltraLabel304.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel304.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel304.Location = New System.Drawing.Point(-1, 128)
        Me.UltraLabel304.Name = "UltraLabel304"
        Me.UltraLabel304.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel304.TabIndex = 439
        Me.UltraLabel304.Text = "Amount:"
        '
        'UltraLabel305
        '
        Appearance193.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel305.Appearance = Appearance193
        Me.UltraLabel305.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel305.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel305.Location = New System.Drawing.Point(-1, 104)
        Me.UltraLabel305.Name = "UltraLabel305"
        Me.UltraLabel305.Size = New System.Drawing.Size(48, 24)
        Me.UltraLabel305.TabIndex = 438
        Me.UltraLabel305.Text = "Fund:"
        '
        'UltraLabel306
        '
        Appearance194.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel306.Appearance = Appearance194
        Me.UltraLabel306.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel306.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel306.Location = New System.Drawing.Point(-1, 88)
        Me.UltraLabel306.Name = "UltraLabel306"
        Me.UltraLabel306.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel306.TabIndex = 437
        Me.UltraLabel306.Text = "Per Diem Fees:"
        '
        'txtGardeNixBookingFeeAmount
        '
        Appearance195.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance195.ForeColor = System.Drawing.Color.Black
        Appearance195.TextHAlignAsString = "Right"
        Me.txtGardeNixBookingFeeAmount.Appearance = Appearance195
        Me.txtGardeNixBookingFeeAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGardeNixBookingFeeAmount.CurrencyDisplay = True
        Me.txtGardeNixBookingFeeAmount.DisplayZero = True
        Me.txtGardeNixBookingFeeAmount.ForeColor = System.Drawing.Color.Black
        Me.txtGardeNixBookingFeeAmount.Location = New System.Drawing.Point(96, 64)
        Me.txtGardeNixBookingFeeAmount.MaxValue = 9999.0R
        Me.txtGardeNixBookingFeeAmount.MinValue = 1.0R
        Me.txtGardeNixBookingFeeAmount.Name = "txtGardeNixBookingFeeAmount"
        Me.txtGardeNixBookingFeeAmount.Size = New System.Drawing.Size(72, 22)
        Me.txtGardeNixBookingFeeAmount.TabIndex = 436
        Me.txtGardeNixBookingFeeAmount.Text = "$10.00"
        Me.txtGardeNixBookingFeeAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtGardeNixBookingFeeAmount.Value = CType(1000, Long)
        '
        'cmbGardeNixBookingFeeFund
        '
        Appearance196.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbGardeNixBookingFeeFund.Appearance = Appearance196
        Me.cmbGardeNixBookingFeeFund.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance197.BackColor = System.Drawing.Color.White
        Appearance197.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance197.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance197.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbGardeNixBookingFeeFund.ButtonAppearance = Appearance197
        Me.cmbGardeNixBookingFeeFund.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbGardeNixBookingFeeFund.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGardeNixBookingFeeFund.Location = New System.Drawing.Point(96, 40)
        Me.cmbGardeNixBookingFeeFund.Name = "cmbGardeNixBookingFeeFund"
        Me.cmbGardeNixBookingFeeFund.Size = New System.Drawing.Size(208, 22)
        Me.cmbGardeNixBookingFeeFund.TabIndex = 435
        Me.cmbGardeNixBookingFeeFund.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel303
        '
        Appearance198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel303.Appearance = Appearance198
        Me.UltraLabel303.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel303.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel303.Location = New System.Drawing.Point(0, 64)
        Me.UltraLabel303.Name = "UltraLabel303"
        Me.UltraLabel303.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel303.TabIndex = 434
        Me.UltraLabel303.Text = "Amount:"
        '
        'UltraLabel302
        '
        Appearance199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel302.Appearance = Appearance199
        Me.UltraLabel302.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel302.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel302.Location = New System.Drawing.Point(0, 40)
        Me.UltraLabel302.Name = "UltraLabel302"
        Me.UltraLabel302.Size = New System.Drawing.Size(48, 24)
        Me.UltraLabel302.TabIndex = 433
        Me.UltraLabel302.Text = "Fund:"
        '
        'UltraLabel301
        '
        Appearance200.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel301.Appearance = Appearance200
        Me.UltraLabel301.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel301.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel301.Location = New System.Drawing.Point(0, 24)
        Me.UltraLabel301.Name = "UltraLabel301"
        Me.UltraLabel301.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel301.TabIndex = 432
        Me.UltraLabel301.Text = "Booking Fees:"
        '
        'cmbGardeNixMedRestriction
        '
        Appearance201.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbGardeNixMedRestriction.Appearance = Appearance201
        Me.cmbGardeNixMedRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance202.BackColor = System.Drawing.Color.White
        Appearance202.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance202.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance202.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbGardeNixMedRestriction.ButtonAppearance = Appearance202
        Me.cmbGardeNixMedRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbGardeNixMedRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGardeNixMedRestriction.Location = New System.Drawing.Point(128, 4)
        Me.cmbGardeNixMedRestriction.Name = "cmbGardeNixMedRestriction"
        Me.cmbGardeNixMedRestriction.Size = New System.Drawing.Size(176, 22)
        Me.cmbGardeNixMedRestriction.TabIndex = 431
        Me.cmbGardeNixMedRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel300
        '
        Appearance203.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel300.Appearance = Appearance203
        Me.UltraLabel300.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel300.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel300.Location = New System.Drawing.Point(0, 4)
        Me.UltraLabel300.Name = "UltraLabel300"
        Me.UltraLabel300.Size = New System.Drawing.Size(136, 24)
        Me.UltraLabel300.TabIndex = 430
        Me.UltraLabel300.Text = "Med Fee Restriction"
        '
        'pnlLegacy
        '
        Me.pnlLegacy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLegacy.Controls.Add(Me.chkLegacyStripLeadingZeroes)
        Me.pnlLegacy.Location = New System.Drawing.Point(400, 128)
        Me.pnlLegacy.Name = "pnlLegacy"
        Me.pnlLegacy.Size = New System.Drawing.Size(304, 176)
        Me.pnlLegacy.TabIndex = 351
        '
        'chkLegacyStripLeadingZeroes
        '
        Appearance204.FontData.BoldAsString = "True"
        Appearance204.FontData.Name = "Arial"
        Appearance204.FontData.SizeInPoints = 10.0!
        Appearance204.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLegacyStripLeadingZeroes.Appearance = Appearance204
        Me.chkLegacyStripLeadingZeroes.BackColor = System.Drawing.Color.Transparent
        Me.chkLegacyStripLeadingZeroes.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLegacyStripLeadingZeroes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLegacyStripLeadingZeroes.Location = New System.Drawing.Point(32, 16)
        Me.chkLegacyStripLeadingZeroes.Name = "chkLegacyStripLeadingZeroes"
        Me.chkLegacyStripLeadingZeroes.Size = New System.Drawing.Size(248, 40)
        Me.chkLegacyStripLeadingZeroes.TabIndex = 307
        Me.chkLegacyStripLeadingZeroes.Text = "Strip Leading Zeros from BookingID:"
        '
        'pnlRALSAVIA
        '
        Me.pnlRALSAVIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRALSAVIA.Controls.Add(Me.chkRALSAVIAImportPhonePIN)
        Me.pnlRALSAVIA.Location = New System.Drawing.Point(400, 128)
        Me.pnlRALSAVIA.Name = "pnlRALSAVIA"
        Me.pnlRALSAVIA.Size = New System.Drawing.Size(304, 176)
        Me.pnlRALSAVIA.TabIndex = 352
        '
        'chkRALSAVIAImportPhonePIN
        '
        Appearance205.FontData.BoldAsString = "True"
        Appearance205.FontData.Name = "Arial"
        Appearance205.FontData.SizeInPoints = 10.0!
        Appearance205.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRALSAVIAImportPhonePIN.Appearance = Appearance205
        Me.chkRALSAVIAImportPhonePIN.BackColor = System.Drawing.Color.Transparent
        Me.chkRALSAVIAImportPhonePIN.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRALSAVIAImportPhonePIN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRALSAVIAImportPhonePIN.Location = New System.Drawing.Point(32, 16)
        Me.chkRALSAVIAImportPhonePIN.Name = "chkRALSAVIAImportPhonePIN"
        Me.chkRALSAVIAImportPhonePIN.Size = New System.Drawing.Size(248, 20)
        Me.chkRALSAVIAImportPhonePIN.TabIndex = 307
        Me.chkRALSAVIAImportPhonePIN.Text = "Import Phone PIN:"
        '
        'pnlWise
        '
        Me.pnlWise.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWise.Controls.Add(Me.chkWiseDisableBalanceCheck)
        Me.pnlWise.Location = New System.Drawing.Point(400, 128)
        Me.pnlWise.Name = "pnlWise"
        Me.pnlWise.Size = New System.Drawing.Size(304, 176)
        Me.pnlWise.TabIndex = 353
        '
        'chkWiseDisableBalanceCheck
        '
        Appearance206.FontData.BoldAsString = "True"
        Appearance206.FontData.Name = "Arial"
        Appearance206.FontData.SizeInPoints = 10.0!
        Appearance206.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWiseDisableBalanceCheck.Appearance = Appearance206
        Me.chkWiseDisableBalanceCheck.BackColor = System.Drawing.Color.Transparent
        Me.chkWiseDisableBalanceCheck.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWiseDisableBalanceCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWiseDisableBalanceCheck.Location = New System.Drawing.Point(32, 16)
        Me.chkWiseDisableBalanceCheck.Name = "chkWiseDisableBalanceCheck"
        Me.chkWiseDisableBalanceCheck.Size = New System.Drawing.Size(248, 20)
        Me.chkWiseDisableBalanceCheck.TabIndex = 307
        Me.chkWiseDisableBalanceCheck.Text = "Disable Balance Check:"
        '
        'pnlWings
        '
        Me.pnlWings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWings.Controls.Add(Me.chkWingsEnableCloses)
        Me.pnlWings.Location = New System.Drawing.Point(400, 128)
        Me.pnlWings.Name = "pnlWings"
        Me.pnlWings.Size = New System.Drawing.Size(304, 176)
        Me.pnlWings.TabIndex = 343
        '
        'chkWingsEnableCloses
        '
        Appearance207.FontData.BoldAsString = "True"
        Appearance207.FontData.Name = "Arial"
        Appearance207.FontData.SizeInPoints = 10.0!
        Appearance207.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWingsEnableCloses.Appearance = Appearance207
        Me.chkWingsEnableCloses.BackColor = System.Drawing.Color.Transparent
        Me.chkWingsEnableCloses.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWingsEnableCloses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWingsEnableCloses.Location = New System.Drawing.Point(32, 16)
        Me.chkWingsEnableCloses.Name = "chkWingsEnableCloses"
        Me.chkWingsEnableCloses.Size = New System.Drawing.Size(248, 20)
        Me.chkWingsEnableCloses.TabIndex = 307
        Me.chkWingsEnableCloses.Text = "Enable Auto Closes:"
        '
        'pnlSpillmanWS46
        '
        Me.pnlSpillmanWS46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSpillmanWS46.Controls.Add(Me.chkSpillmanWS46UseBookingID)
        Me.pnlSpillmanWS46.Controls.Add(Me.UltraLabel2)
        Me.pnlSpillmanWS46.Controls.Add(Me.nmSpillmanWS46UpdateOffsetInMinutes)
        Me.pnlSpillmanWS46.Controls.Add(Me.ttxtSpillmanWS46EnableAutoCloses)
        Me.pnlSpillmanWS46.Controls.Add(Me.txtSpillmanWS46LocationDelimiter)
        Me.pnlSpillmanWS46.Controls.Add(Me.UltraLabel28)
        Me.pnlSpillmanWS46.Controls.Add(Me.txtSpillmanWS46Username)
        Me.pnlSpillmanWS46.Controls.Add(Me.UltraLabel29)
        Me.pnlSpillmanWS46.Controls.Add(Me.UltraLabel3)
        Me.pnlSpillmanWS46.Controls.Add(Me.txtSpillmanWS46Endpoint)
        Me.pnlSpillmanWS46.Controls.Add(Me.UltraLabel4)
        Me.pnlSpillmanWS46.Controls.Add(Me.txtSpillmanWS46Password)
        Me.pnlSpillmanWS46.Location = New System.Drawing.Point(400, 128)
        Me.pnlSpillmanWS46.Name = "pnlSpillmanWS46"
        Me.pnlSpillmanWS46.Size = New System.Drawing.Size(304, 200)
        Me.pnlSpillmanWS46.TabIndex = 348
        '
        'chkSpillmanWS46UseBookingID
        '
        Appearance208.FontData.BoldAsString = "True"
        Appearance208.FontData.Name = "Arial"
        Appearance208.FontData.SizeInPoints = 10.0!
        Appearance208.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpillmanWS46UseBookingID.Appearance = Appearance208
        Me.chkSpillmanWS46UseBookingID.BackColor = System.Drawing.Color.Transparent
        Me.chkSpillmanWS46UseBookingID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSpillmanWS46UseBookingID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpillmanWS46UseBookingID.Location = New System.Drawing.Point(16, 156)
        Me.chkSpillmanWS46UseBookingID.Name = "chkSpillmanWS46UseBookingID"
        Me.chkSpillmanWS46UseBookingID.Size = New System.Drawing.Size(268, 20)
        Me.chkSpillmanWS46UseBookingID.TabIndex = 339
        Me.chkSpillmanWS46UseBookingID.Text = "Use Booking ID:"
        '
        'UltraLabel2
        '
        Appearance209.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance209
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 132)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(172, 20)
        Me.UltraLabel2.TabIndex = 338
        Me.UltraLabel2.Text = "Update Offset  in Minutes:"
        '
        'nmSpillmanWS46UpdateOffsetInMinutes
        '
        Appearance210.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance210.ForeColor = System.Drawing.Color.Black
        Appearance210.TextHAlignAsString = "Right"
        Me.nmSpillmanWS46UpdateOffsetInMinutes.Appearance = Appearance210
        Me.nmSpillmanWS46UpdateOffsetInMinutes.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmSpillmanWS46UpdateOffsetInMinutes.CurrencyDisplay = False
        Me.nmSpillmanWS46UpdateOffsetInMinutes.DisplayZero = True
        Me.nmSpillmanWS46UpdateOffsetInMinutes.ForeColor = System.Drawing.Color.Black
        Me.nmSpillmanWS46UpdateOffsetInMinutes.Location = New System.Drawing.Point(200, 132)
        Me.nmSpillmanWS46UpdateOffsetInMinutes.MaxValue = 2147483647.0R
        Me.nmSpillmanWS46UpdateOffsetInMinutes.MinValue = 0.0R
        Me.nmSpillmanWS46UpdateOffsetInMinutes.Name = "nmSpillmanWS46UpdateOffsetInMinutes"
        Me.nmSpillmanWS46UpdateOffsetInMinutes.Size = New System.Drawing.Size(84, 22)
        Me.nmSpillmanWS46UpdateOffsetInMinutes.TabIndex = 337
        Me.nmSpillmanWS46UpdateOffsetInMinutes.Text = "0"
        Me.nmSpillmanWS46UpdateOffsetInMinutes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmSpillmanWS46UpdateOffsetInMinutes.Value = CType(0, Long)
        '
        'ttxtSpillmanWS46EnableAutoCloses
        '
        Appearance211.FontData.BoldAsString = "True"
        Appearance211.FontData.Name = "Arial"
        Appearance211.FontData.SizeInPoints = 10.0!
        Appearance211.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ttxtSpillmanWS46EnableAutoCloses.Appearance = Appearance211
        Me.ttxtSpillmanWS46EnableAutoCloses.BackColor = System.Drawing.Color.Transparent
        Me.ttxtSpillmanWS46EnableAutoCloses.BackColorInternal = System.Drawing.Color.Transparent
        Me.ttxtSpillmanWS46EnableAutoCloses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttxtSpillmanWS46EnableAutoCloses.Location = New System.Drawing.Point(16, 108)
        Me.ttxtSpillmanWS46EnableAutoCloses.Name = "ttxtSpillmanWS46EnableAutoCloses"
        Me.ttxtSpillmanWS46EnableAutoCloses.Size = New System.Drawing.Size(268, 20)
        Me.ttxtSpillmanWS46EnableAutoCloses.TabIndex = 328
        Me.ttxtSpillmanWS46EnableAutoCloses.Text = "Enable Auto Closes:"
        '
        'txtSpillmanWS46LocationDelimiter
        '
        Appearance212.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS46LocationDelimiter.Appearance = Appearance212
        Me.txtSpillmanWS46LocationDelimiter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS46LocationDelimiter.Location = New System.Drawing.Point(232, 84)
        Me.txtSpillmanWS46LocationDelimiter.Name = "txtSpillmanWS46LocationDelimiter"
        Me.txtSpillmanWS46LocationDelimiter.Size = New System.Drawing.Size(52, 22)
        Me.txtSpillmanWS46LocationDelimiter.TabIndex = 327
        Me.txtSpillmanWS46LocationDelimiter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel28
        '
        Appearance213.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel28.Appearance = Appearance213
        Me.UltraLabel28.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel28.Location = New System.Drawing.Point(16, 84)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(206, 20)
        Me.UltraLabel28.TabIndex = 326
        Me.UltraLabel28.Text = "Location Designation Delimiter:"
        '
        'txtSpillmanWS46Username
        '
        Appearance214.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS46Username.Appearance = Appearance214
        Me.txtSpillmanWS46Username.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS46Username.Location = New System.Drawing.Point(120, 36)
        Me.txtSpillmanWS46Username.Name = "txtSpillmanWS46Username"
        Me.txtSpillmanWS46Username.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWS46Username.TabIndex = 325
        Me.txtSpillmanWS46Username.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel29
        '
        Appearance215.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel29.Appearance = Appearance215
        Me.UltraLabel29.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel29.Location = New System.Drawing.Point(16, 36)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel29.TabIndex = 324
        Me.UltraLabel29.Text = "User Name:"
        '
        'UltraLabel3
        '
        Appearance216.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance216
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(16, 60)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel3.TabIndex = 322
        Me.UltraLabel3.Text = "Password:"
        '
        'txtSpillmanWS46Endpoint
        '
        Appearance217.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS46Endpoint.Appearance = Appearance217
        Me.txtSpillmanWS46Endpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS46Endpoint.Location = New System.Drawing.Point(120, 12)
        Me.txtSpillmanWS46Endpoint.Name = "txtSpillmanWS46Endpoint"
        Me.txtSpillmanWS46Endpoint.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWS46Endpoint.TabIndex = 321
        Me.txtSpillmanWS46Endpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance218.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance218
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel4.TabIndex = 320
        Me.UltraLabel4.Text = "Endpoint:"
        '
        'txtSpillmanWS46Password
        '
        Appearance219.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS46Password.Appearance = Appearance219
        Me.txtSpillmanWS46Password.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS46Password.Location = New System.Drawing.Point(120, 60)
        Me.txtSpillmanWS46Password.Name = "txtSpillmanWS46Password"
        Me.txtSpillmanWS46Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSpillmanWS46Password.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWS46Password.TabIndex = 323
        Me.txtSpillmanWS46Password.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlDRABEVOBulkOMSJMS
        '
        Me.pnlDRABEVOBulkOMSJMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.cmbDRABEVOBulkOMSJMSSecondary)
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.cmbDRABEVOBulkOMSJMSPrimary)
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.chkDRABEVOBulkOMSJMSAutoClose)
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID)
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.chkDRABEVOBulkOMSJMSCloseZeroBalance)
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.lblDRABEVOBulkOMSJMSSecondary)
        Me.pnlDRABEVOBulkOMSJMS.Controls.Add(Me.lblDRABEVOBulkOMSJMSPrimary)
        Me.pnlDRABEVOBulkOMSJMS.Location = New System.Drawing.Point(400, 128)
        Me.pnlDRABEVOBulkOMSJMS.Name = "pnlDRABEVOBulkOMSJMS"
        Me.pnlDRABEVOBulkOMSJMS.Size = New System.Drawing.Size(304, 200)
        Me.pnlDRABEVOBulkOMSJMS.TabIndex = 354
        '
        'cmbDRABEVOBulkOMSJMSSecondary
        '
        Appearance220.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDRABEVOBulkOMSJMSSecondary.Appearance = Appearance220
        Me.cmbDRABEVOBulkOMSJMSSecondary.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance221.BackColor = System.Drawing.Color.White
        Appearance221.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance221.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance221.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDRABEVOBulkOMSJMSSecondary.ButtonAppearance = Appearance221
        Me.cmbDRABEVOBulkOMSJMSSecondary.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbDRABEVOBulkOMSJMSSecondary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDRABEVOBulkOMSJMSSecondary.Location = New System.Drawing.Point(105, 36)
        Me.cmbDRABEVOBulkOMSJMSSecondary.Name = "cmbDRABEVOBulkOMSJMSSecondary"
        Me.cmbDRABEVOBulkOMSJMSSecondary.Size = New System.Drawing.Size(180, 22)
        Me.cmbDRABEVOBulkOMSJMSSecondary.TabIndex = 342
        Me.cmbDRABEVOBulkOMSJMSSecondary.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbDRABEVOBulkOMSJMSPrimary
        '
        Appearance222.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDRABEVOBulkOMSJMSPrimary.Appearance = Appearance222
        Me.cmbDRABEVOBulkOMSJMSPrimary.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance223.BackColor = System.Drawing.Color.White
        Appearance223.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance223.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance223.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDRABEVOBulkOMSJMSPrimary.ButtonAppearance = Appearance223
        Me.cmbDRABEVOBulkOMSJMSPrimary.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbDRABEVOBulkOMSJMSPrimary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDRABEVOBulkOMSJMSPrimary.Location = New System.Drawing.Point(105, 12)
        Me.cmbDRABEVOBulkOMSJMSPrimary.Name = "cmbDRABEVOBulkOMSJMSPrimary"
        Me.cmbDRABEVOBulkOMSJMSPrimary.Size = New System.Drawing.Size(180, 22)
        Me.cmbDRABEVOBulkOMSJMSPrimary.TabIndex = 341
        Me.cmbDRABEVOBulkOMSJMSPrimary.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkDRABEVOBulkOMSJMSAutoClose
        '
        Appearance224.FontData.BoldAsString = "True"
        Appearance224.FontData.Name = "Arial"
        Appearance224.FontData.SizeInPoints = 10.0!
        Appearance224.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDRABEVOBulkOMSJMSAutoClose.Appearance = Appearance224
        Me.chkDRABEVOBulkOMSJMSAutoClose.BackColor = System.Drawing.Color.Transparent
        Me.chkDRABEVOBulkOMSJMSAutoClose.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDRABEVOBulkOMSJMSAutoClose.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDRABEVOBulkOMSJMSAutoClose.Location = New System.Drawing.Point(16, 60)
        Me.chkDRABEVOBulkOMSJMSAutoClose.Name = "chkDRABEVOBulkOMSJMSAutoClose"
        Me.chkDRABEVOBulkOMSJMSAutoClose.Size = New System.Drawing.Size(268, 20)
        Me.chkDRABEVOBulkOMSJMSAutoClose.TabIndex = 340
        Me.chkDRABEVOBulkOMSJMSAutoClose.Text = "Enable Auto Closes:"
        '
        'chkDRABEVOBulkOMSJMSUsePhoneOrderID
        '
        Appearance225.FontData.BoldAsString = "True"
        Appearance225.FontData.Name = "Arial"
        Appearance225.FontData.SizeInPoints = 10.0!
        Appearance225.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.Appearance = Appearance225
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.BackColor = System.Drawing.Color.Transparent
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.Location = New System.Drawing.Point(16, 108)
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.Name = "chkDRABEVOBulkOMSJMSUsePhoneOrderID"
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.Size = New System.Drawing.Size(268, 20)
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.TabIndex = 339
        Me.chkDRABEVOBulkOMSJMSUsePhoneOrderID.Text = "Use Phone Order ID:"
        '
        'chkDRABEVOBulkOMSJMSCloseZeroBalance
        '
        Appearance226.FontData.BoldAsString = "True"
        Appearance226.FontData.Name = "Arial"
        Appearance226.FontData.SizeInPoints = 10.0!
        Appearance226.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.Appearance = Appearance226
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.BackColor = System.Drawing.Color.Transparent
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.Location = New System.Drawing.Point(31, 84)
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.Name = "chkDRABEVOBulkOMSJMSCloseZeroBalance"
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.Size = New System.Drawing.Size(253, 20)
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.TabIndex = 328
        Me.chkDRABEVOBulkOMSJMSCloseZeroBalance.Text = "Close w/ Non-Zero Balance:"
        '
        'lblDRABEVOBulkOMSJMSSecondary
        '
        Appearance227.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDRABEVOBulkOMSJMSSecondary.Appearance = Appearance227
        Me.lblDRABEVOBulkOMSJMSSecondary.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDRABEVOBulkOMSJMSSecondary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDRABEVOBulkOMSJMSSecondary.Location = New System.Drawing.Point(16, 36)
        Me.lblDRABEVOBulkOMSJMSSecondary.Name = "lblDRABEVOBulkOMSJMSSecondary"
        Me.lblDRABEVOBulkOMSJMSSecondary.Size = New System.Drawing.Size(80, 22)
        Me.lblDRABEVOBulkOMSJMSSecondary.TabIndex = 324
        Me.lblDRABEVOBulkOMSJMSSecondary.Text = "Secondary:"
        '
        'lblDRABEVOBulkOMSJMSPrimary
        '
        Appearance228.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDRABEVOBulkOMSJMSPrimary.Appearance = Appearance228
        Me.lblDRABEVOBulkOMSJMSPrimary.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDRABEVOBulkOMSJMSPrimary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDRABEVOBulkOMSJMSPrimary.Location = New System.Drawing.Point(16, 12)
        Me.lblDRABEVOBulkOMSJMSPrimary.Name = "lblDRABEVOBulkOMSJMSPrimary"
        Me.lblDRABEVOBulkOMSJMSPrimary.Size = New System.Drawing.Size(80, 22)
        Me.lblDRABEVOBulkOMSJMSPrimary.TabIndex = 320
        Me.lblDRABEVOBulkOMSJMSPrimary.Text = "Primary:"
        '
        'pnlEvtarixZuercherInterface
        '
        Me.pnlEvtarixZuercherInterface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEvtarixZuercherInterface.Controls.Add(Me.lblEvtarixZuercherHousingPrivileges)
        Me.pnlEvtarixZuercherInterface.Location = New System.Drawing.Point(400, 128)
        Me.pnlEvtarixZuercherInterface.Name = "pnlEvtarixZuercherInterface"
        Me.pnlEvtarixZuercherInterface.Size = New System.Drawing.Size(304, 176)
        Me.pnlEvtarixZuercherInterface.TabIndex = 355
        '
        'lblEvtarixZuercherHousingPrivileges
        '
        Appearance229.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance229.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance229.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance229.TextHAlignAsString = "Right"
        Appearance229.TextVAlignAsString = "Middle"
        Me.lblEvtarixZuercherHousingPrivileges.Appearance = Appearance229
        Me.lblEvtarixZuercherHousingPrivileges.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEvtarixZuercherHousingPrivileges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance230.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEvtarixZuercherHousingPrivileges.HotTrackAppearance = Appearance230
        Me.lblEvtarixZuercherHousingPrivileges.Location = New System.Drawing.Point(152, 144)
    End Sub

End Class
