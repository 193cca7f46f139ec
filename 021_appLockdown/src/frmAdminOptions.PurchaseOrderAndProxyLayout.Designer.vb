Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown.frmLockdown
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports libLockdown.clsUtilities
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart23()

        Dim appearance262 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance250 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance251 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance252 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance253 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance254 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance255 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance256 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance257 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance258 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance259 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance260 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance261 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance212 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance215 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance217 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance218 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance219 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance220 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance221 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance226 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance227 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance228 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance229 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance230 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance231 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance232 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance233 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance234 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance235 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance236 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance237 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance239 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance240 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance241 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance242 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance243 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance244 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance245 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance246 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance247 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance248 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance249 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance263 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance264 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance265 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        'chkDisableExpect100Continue
        appearance262.FontData.BoldAsString = "True"
        appearance262.FontData.Name = "Arial"
        appearance262.FontData.SizeInPoints = 10.0!
        appearance262.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDisableExpect100Continue.Appearance = appearance262
        Me.chkDisableExpect100Continue.BackColor = System.Drawing.Color.Transparent
        Me.chkDisableExpect100Continue.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDisableExpect100Continue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDisableExpect100Continue.Location = New System.Drawing.Point(90, 112)
        Me.chkDisableExpect100Continue.Name = "chkDisableExpect100Continue"
        Me.chkDisableExpect100Continue.Size = New System.Drawing.Size(240, 20)
        Me.chkDisableExpect100Continue.TabIndex = 583
        Me.chkDisableExpect100Continue.Text = "Disable Expect 100 Continue"
        'chkAllow4DigitSku
        appearance250.FontData.BoldAsString = "True"
        appearance250.FontData.Name = "Arial"
        appearance250.FontData.SizeInPoints = 10.0!
        appearance250.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAllow4DigitSku.Appearance = appearance250
        Me.chkAllow4DigitSku.BackColor = System.Drawing.Color.Transparent
        Me.chkAllow4DigitSku.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAllow4DigitSku.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllow4DigitSku.Location = New System.Drawing.Point(484, 136)
        Me.chkAllow4DigitSku.Name = "chkAllow4DigitSku"
        Me.chkAllow4DigitSku.Size = New System.Drawing.Size(208, 20)
        Me.chkAllow4DigitSku.TabIndex = 582
        Me.chkAllow4DigitSku.Text = "Allow 4-Digit SKUs:"
        'UltraLabel247
        appearance251.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel247.Appearance = appearance251
        Me.UltraLabel247.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel247.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel247.Location = New System.Drawing.Point(434, 184)
        Me.UltraLabel247.Name = "UltraLabel247"
        Me.UltraLabel247.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel247.TabIndex = 581
        Me.UltraLabel247.Text = "Export Format"
        'cmbPOExportFormat
        appearance252.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPOExportFormat.Appearance = appearance252
        Me.cmbPOExportFormat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance253.BackColor = System.Drawing.Color.White
        appearance253.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance253.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance253.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPOExportFormat.ButtonAppearance = appearance253
        Me.cmbPOExportFormat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPOExportFormat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOExportFormat.Location = New System.Drawing.Point(538, 184)
        Me.cmbPOExportFormat.Name = "cmbPOExportFormat"
        Me.cmbPOExportFormat.Size = New System.Drawing.Size(152, 22)
        Me.cmbPOExportFormat.TabIndex = 580
        Me.cmbPOExportFormat.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel234
        appearance254.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel234.Appearance = appearance254
        Me.UltraLabel234.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel234.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel234.Location = New System.Drawing.Point(426, 416)
        Me.UltraLabel234.Name = "UltraLabel234"
        Me.UltraLabel234.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel234.TabIndex = 579
        Me.UltraLabel234.Text = "Import:"
        'cmdWVCommissaryImportBrowse
        appearance255.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        appearance255.Image = My.Resources.Resources.folder16
        Me.cmdWVCommissaryImportBrowse.Appearance = appearance255
        Me.cmdWVCommissaryImportBrowse.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdWVCommissaryImportBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmdWVCommissaryImportBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWVCommissaryImportBrowse.Location = New System.Drawing.Point(674, 416)
        Me.cmdWVCommissaryImportBrowse.Name = "cmdWVCommissaryImportBrowse"
        Me.cmdWVCommissaryImportBrowse.ShowFocusRect = False
        Me.cmdWVCommissaryImportBrowse.ShowOutline = False
        Me.cmdWVCommissaryImportBrowse.Size = New System.Drawing.Size(19, 22)
        Me.cmdWVCommissaryImportBrowse.TabIndex = 578
        Me.cmdWVCommissaryImportBrowse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtWVCommissaryImportFolder
        appearance256.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWVCommissaryImportFolder.Appearance = appearance256
        Me.txtWVCommissaryImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWVCommissaryImportFolder.Location = New System.Drawing.Point(482, 416)
        Me.txtWVCommissaryImportFolder.Name = "txtWVCommissaryImportFolder"
        Me.txtWVCommissaryImportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtWVCommissaryImportFolder.TabIndex = 577
        Me.txtWVCommissaryImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'chkWVCommissaryInterface
        appearance257.FontData.BoldAsString = "True"
        appearance257.FontData.Name = "Arial"
        appearance257.FontData.SizeInPoints = 10.0!
        appearance257.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWVCommissaryInterface.Appearance = appearance257
        Me.chkWVCommissaryInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkWVCommissaryInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWVCommissaryInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWVCommissaryInterface.Location = New System.Drawing.Point(426, 392)
        Me.chkWVCommissaryInterface.Name = "chkWVCommissaryInterface"
        Me.chkWVCommissaryInterface.Size = New System.Drawing.Size(264, 20)
        Me.chkWVCommissaryInterface.TabIndex = 576
        Me.chkWVCommissaryInterface.Text = "WV Commissary Interface:"
        'UltraLabel227
        appearance258.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel227.Appearance = appearance258
        Me.UltraLabel227.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel227.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel227.Location = New System.Drawing.Point(434, 344)
        Me.UltraLabel227.Name = "UltraLabel227"
        Me.UltraLabel227.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel227.TabIndex = 575
        Me.UltraLabel227.Text = "Folder:"
        'cmdResidentDepositImportFolder
        appearance259.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        appearance259.Image = My.Resources.Resources.folder16
        Me.cmdResidentDepositImportFolder.Appearance = appearance259
        Me.cmdResidentDepositImportFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdResidentDepositImportFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmdResidentDepositImportFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResidentDepositImportFolder.Location = New System.Drawing.Point(682, 344)
        Me.cmdResidentDepositImportFolder.Name = "cmdResidentDepositImportFolder"
        Me.cmdResidentDepositImportFolder.ShowFocusRect = False
        Me.cmdResidentDepositImportFolder.ShowOutline = False
        Me.cmdResidentDepositImportFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdResidentDepositImportFolder.TabIndex = 574
        Me.cmdResidentDepositImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtDepositImportFolder
        appearance260.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDepositImportFolder.Appearance = appearance260
        Me.txtDepositImportFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDepositImportFolder.Location = New System.Drawing.Point(490, 344)
        Me.txtDepositImportFolder.Name = "txtDepositImportFolder"
        Me.txtDepositImportFolder.Size = New System.Drawing.Size(192, 22)
        Me.txtDepositImportFolder.TabIndex = 573
        Me.txtDepositImportFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'chkResidentDepositImport
        appearance261.FontData.BoldAsString = "True"
        appearance261.FontData.Name = "Arial"
        appearance261.FontData.SizeInPoints = 10.0!
        appearance261.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkResidentDepositImport.Appearance = appearance261
        Me.chkResidentDepositImport.BackColor = System.Drawing.Color.Transparent
        Me.chkResidentDepositImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkResidentDepositImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkResidentDepositImport.Location = New System.Drawing.Point(426, 320)
        Me.chkResidentDepositImport.Name = "chkResidentDepositImport"
        Me.chkResidentDepositImport.Size = New System.Drawing.Size(264, 20)
        Me.chkResidentDepositImport.TabIndex = 572
        Me.chkResidentDepositImport.Text = "Resident Deposit Import:"
        'UltraLabel226
        appearance212.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel226.Appearance = appearance212
        Me.UltraLabel226.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel226.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel226.Location = New System.Drawing.Point(74, 416)
        Me.UltraLabel226.Name = "UltraLabel226"
        Me.UltraLabel226.Size = New System.Drawing.Size(56, 24)
        Me.UltraLabel226.TabIndex = 571
        Me.UltraLabel226.Text = "Folder:"
        'cmdPrevatekDepositFolder
        appearance213.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        appearance213.Image = My.Resources.Resources.folder16
        Me.cmdPrevatekDepositFolder.Appearance = appearance213
        Me.cmdPrevatekDepositFolder.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdPrevatekDepositFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmdPrevatekDepositFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevatekDepositFolder.Location = New System.Drawing.Point(330, 416)
        Me.cmdPrevatekDepositFolder.Name = "cmdPrevatekDepositFolder"
        Me.cmdPrevatekDepositFolder.ShowFocusRect = False
        Me.cmdPrevatekDepositFolder.ShowOutline = False
        Me.cmdPrevatekDepositFolder.Size = New System.Drawing.Size(19, 22)
        Me.cmdPrevatekDepositFolder.TabIndex = 570
        Me.cmdPrevatekDepositFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtPrevatekDepositFolder
        appearance214.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPrevatekDepositFolder.Appearance = appearance214
        Me.txtPrevatekDepositFolder.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPrevatekDepositFolder.Location = New System.Drawing.Point(130, 416)
        Me.txtPrevatekDepositFolder.Name = "txtPrevatekDepositFolder"
        Me.txtPrevatekDepositFolder.Size = New System.Drawing.Size(200, 22)
        Me.txtPrevatekDepositFolder.TabIndex = 569
        Me.txtPrevatekDepositFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'chkPrevatekDepositInterface
        appearance215.FontData.BoldAsString = "True"
        appearance215.FontData.Name = "Arial"
        appearance215.FontData.SizeInPoints = 10.0!
        appearance215.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPrevatekDepositInterface.Appearance = appearance215
        Me.chkPrevatekDepositInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkPrevatekDepositInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPrevatekDepositInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrevatekDepositInterface.Location = New System.Drawing.Point(66, 392)
        Me.chkPrevatekDepositInterface.Name = "chkPrevatekDepositInterface"
        Me.chkPrevatekDepositInterface.Size = New System.Drawing.Size(264, 20)
        Me.chkPrevatekDepositInterface.TabIndex = 568
        Me.chkPrevatekDepositInterface.Text = "Prevatek Deposit Interface:"
        'UltraLabel183
        appearance216.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel183.Appearance = appearance216
        Me.UltraLabel183.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel183.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel183.Location = New System.Drawing.Point(82, 360)
        Me.UltraLabel183.Name = "UltraLabel183"
        Me.UltraLabel183.Size = New System.Drawing.Size(56, 22)
        Me.UltraLabel183.TabIndex = 567
        Me.UltraLabel183.Text = "To:"
        'UltraLabel184
        appearance217.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel184.Appearance = appearance217
        Me.UltraLabel184.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel184.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel184.Location = New System.Drawing.Point(82, 336)
        Me.UltraLabel184.Name = "UltraLabel184"
        Me.UltraLabel184.Size = New System.Drawing.Size(56, 22)
        Me.UltraLabel184.TabIndex = 566
        Me.UltraLabel184.Text = "From:"
        'txtEmailTo
        appearance218.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailTo.Appearance = appearance218
        Me.txtEmailTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmailTo.Location = New System.Drawing.Point(154, 360)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.Size = New System.Drawing.Size(200, 22)
        Me.txtEmailTo.TabIndex = 565
        Me.txtEmailTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtEmailFrom
        appearance219.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailFrom.Appearance = appearance219
        Me.txtEmailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmailFrom.Location = New System.Drawing.Point(154, 336)
        Me.txtEmailFrom.Name = "txtEmailFrom"
        Me.txtEmailFrom.Size = New System.Drawing.Size(200, 22)
        Me.txtEmailFrom.TabIndex = 564
        Me.txtEmailFrom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel182
        appearance220.ForeColor = System.Drawing.Color.DarkGray
        appearance220.TextHAlignAsString = "Center"
        Me.UltraLabel182.Appearance = appearance220
        Me.UltraLabel182.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel182.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel182.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel182.Location = New System.Drawing.Point(66, 312)
        Me.UltraLabel182.Name = "UltraLabel182"
        Me.UltraLabel182.Size = New System.Drawing.Size(296, 80)
        Me.UltraLabel182.TabIndex = 563
        Me.UltraLabel182.Text = "Email Settings"
        'UltraLabel162
        appearance221.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel162.Appearance = appearance221
        Me.UltraLabel162.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel162.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel162.Location = New System.Drawing.Point(82, 280)
        Me.UltraLabel162.Name = "UltraLabel162"
        Me.UltraLabel162.Size = New System.Drawing.Size(88, 22)
        Me.UltraLabel162.TabIndex = 562
        Me.UltraLabel162.Text = "Domain:"
        'UltraLabel160
        appearance222.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel160.Appearance = appearance222
        Me.UltraLabel160.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel160.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel160.Location = New System.Drawing.Point(82, 256)
        Me.UltraLabel160.Name = "UltraLabel160"
        Me.UltraLabel160.Size = New System.Drawing.Size(88, 22)
        Me.UltraLabel160.TabIndex = 561
        Me.UltraLabel160.Text = "Password:"
        'UltraLabel161
        appearance223.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel161.Appearance = appearance223
        Me.UltraLabel161.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel161.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel161.Location = New System.Drawing.Point(82, 232)
        Me.UltraLabel161.Name = "UltraLabel161"
        Me.UltraLabel161.Size = New System.Drawing.Size(88, 22)
        Me.UltraLabel161.TabIndex = 560
        Me.UltraLabel161.Text = "Username:"
        'txtProxyDomain
        appearance224.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtProxyDomain.Appearance = appearance224
        Me.txtProxyDomain.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtProxyDomain.Location = New System.Drawing.Point(186, 280)
        Me.txtProxyDomain.Name = "txtProxyDomain"
        Me.txtProxyDomain.Size = New System.Drawing.Size(152, 22)
        Me.txtProxyDomain.TabIndex = 559
        Me.txtProxyDomain.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtProxyPass
        appearance225.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtProxyPass.Appearance = appearance225
        Me.txtProxyPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtProxyPass.Location = New System.Drawing.Point(186, 256)
        Me.txtProxyPass.Name = "txtProxyPass"
        Me.txtProxyPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtProxyPass.Size = New System.Drawing.Size(152, 22)
        Me.txtProxyPass.TabIndex = 558
        Me.txtProxyPass.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtProxyUser
        appearance226.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtProxyUser.Appearance = appearance226
        Me.txtProxyUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtProxyUser.Location = New System.Drawing.Point(186, 232)
        Me.txtProxyUser.Name = "txtProxyUser"
        Me.txtProxyUser.Size = New System.Drawing.Size(152, 22)
        Me.txtProxyUser.TabIndex = 557
        Me.txtProxyUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtProxyPort
        appearance227.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtProxyPort.Appearance = appearance227
        Me.txtProxyPort.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtProxyPort.Location = New System.Drawing.Point(186, 208)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(152, 22)
        Me.txtProxyPort.TabIndex = 556
        Me.txtProxyPort.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtProxyServer
        appearance228.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtProxyServer.Appearance = appearance228
        Me.txtProxyServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtProxyServer.Location = New System.Drawing.Point(186, 184)
        Me.txtProxyServer.Name = "txtProxyServer"
        Me.txtProxyServer.Size = New System.Drawing.Size(152, 22)
        Me.txtProxyServer.TabIndex = 554
        Me.txtProxyServer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel157
        appearance229.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel157.Appearance = appearance229
        Me.UltraLabel157.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel157.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel157.Location = New System.Drawing.Point(82, 208)
        Me.UltraLabel157.Name = "UltraLabel157"
        Me.UltraLabel157.Size = New System.Drawing.Size(88, 22)
        Me.UltraLabel157.TabIndex = 553
        Me.UltraLabel157.Text = "Port:"
        'UltraLabel158
        appearance230.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel158.Appearance = appearance230
        Me.UltraLabel158.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel158.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel158.Location = New System.Drawing.Point(82, 184)
        Me.UltraLabel158.Name = "UltraLabel158"
        Me.UltraLabel158.Size = New System.Drawing.Size(88, 22)
        Me.UltraLabel158.TabIndex = 552
        Me.UltraLabel158.Text = "Server:"
        'chkPOExportVendor
        appearance231.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPOExportVendor.Appearance = appearance231
        Me.chkPOExportVendor.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPOExportVendor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPOExportVendor.Location = New System.Drawing.Point(434, 208)
        Me.chkPOExportVendor.Name = "chkPOExportVendor"
        Me.chkPOExportVendor.Size = New System.Drawing.Size(104, 32)
        Me.chkPOExportVendor.TabIndex = 550
        Me.chkPOExportVendor.Text = "Internet Export Vendor:"
        'cmbPOExportVendors
        appearance232.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPOExportVendors.Appearance = appearance232
        Me.cmbPOExportVendors.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance233.BackColor = System.Drawing.Color.White
        appearance233.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance233.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance233.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPOExportVendors.ButtonAppearance = appearance233
        Me.cmbPOExportVendors.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPOExportVendors.Enabled = False
        Me.cmbPOExportVendors.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOExportVendors.Location = New System.Drawing.Point(538, 216)
        Me.cmbPOExportVendors.Name = "cmbPOExportVendors"
        Me.cmbPOExportVendors.Size = New System.Drawing.Size(152, 22)
        Me.cmbPOExportVendors.TabIndex = 549
        Me.cmbPOExportVendors.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'chkPOReceiptExport
        appearance234.FontData.BoldAsString = "True"
        appearance234.FontData.Name = "Arial"
        appearance234.FontData.SizeInPoints = 10.0!
        appearance234.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPOReceiptExport.Appearance = appearance234
        Me.chkPOReceiptExport.BackColor = System.Drawing.Color.Transparent
        Me.chkPOReceiptExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPOReceiptExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPOReceiptExport.Location = New System.Drawing.Point(426, 248)
        Me.chkPOReceiptExport.Name = "chkPOReceiptExport"
        Me.chkPOReceiptExport.Size = New System.Drawing.Size(264, 20)
        Me.chkPOReceiptExport.TabIndex = 548
        Me.chkPOReceiptExport.Text = "Purchase Order Receipt Export:"
        'chkPOExport
        appearance235.FontData.BoldAsString = "True"
        appearance235.FontData.Name = "Arial"
        appearance235.FontData.SizeInPoints = 10.0!
        appearance235.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPOExport.Appearance = appearance235
        Me.chkPOExport.BackColor = System.Drawing.Color.Transparent
        Me.chkPOExport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPOExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPOExport.Location = New System.Drawing.Point(426, 160)
        Me.chkPOExport.Name = "chkPOExport"
        Me.chkPOExport.Size = New System.Drawing.Size(264, 20)
        Me.chkPOExport.TabIndex = 547
        Me.chkPOExport.Text = "Purchase Order Export:"
        'chkReviewPOReceiptImports
        appearance236.FontData.BoldAsString = "True"
        appearance236.FontData.Name = "Arial"
        appearance236.FontData.SizeInPoints = 10.0!
        appearance236.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReviewPOReceiptImports.Appearance = appearance236
        Me.chkReviewPOReceiptImports.BackColor = System.Drawing.Color.Transparent
        Me.chkReviewPOReceiptImports.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkReviewPOReceiptImports.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReviewPOReceiptImports.Location = New System.Drawing.Point(426, 272)
        Me.chkReviewPOReceiptImports.Name = "chkReviewPOReceiptImports"
        Me.chkReviewPOReceiptImports.Size = New System.Drawing.Size(264, 32)
        Me.chkReviewPOReceiptImports.TabIndex = 546
        Me.chkReviewPOReceiptImports.Text = "Allow Reviewing of Imported Purchase Order Receipts:"
        'chkOnsitePriceSync
        appearance237.FontData.BoldAsString = "True"
        appearance237.FontData.Name = "Arial"
        appearance237.FontData.SizeInPoints = 10.0!
        appearance237.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkOnsitePriceSync.Appearance = appearance237
        Me.chkOnsitePriceSync.BackColor = System.Drawing.Color.Transparent
        Me.chkOnsitePriceSync.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOnsitePriceSync.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOnsitePriceSync.Location = New System.Drawing.Point(476, 40)
        Me.chkOnsitePriceSync.Name = "chkOnsitePriceSync"
        Me.chkOnsitePriceSync.Size = New System.Drawing.Size(216, 20)
        Me.chkOnsitePriceSync.TabIndex = 545
        Me.chkOnsitePriceSync.Text = "Update Onsite Pricing:"
        'UltraLabel57
        appearance238.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel57.Appearance = appearance238
        Me.UltraLabel57.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel57.Location = New System.Drawing.Point(436, 112)
        Me.UltraLabel57.Name = "UltraLabel57"
        Me.UltraLabel57.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel57.TabIndex = 544
        Me.UltraLabel57.Text = "Import Vendor:"
        'cmbVendors
        appearance239.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendors.Appearance = appearance239
        Me.cmbVendors.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance240.BackColor = System.Drawing.Color.White
        appearance240.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance240.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance240.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendors.ButtonAppearance = appearance240
        Me.cmbVendors.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbVendors.Enabled = False
        Me.cmbVendors.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendors.Location = New System.Drawing.Point(540, 112)
        Me.cmbVendors.Name = "cmbVendors"
        Me.cmbVendors.Size = New System.Drawing.Size(152, 22)
        Me.cmbVendors.TabIndex = 543
        Me.cmbVendors.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'chkVendorProduct
        appearance241.FontData.BoldAsString = "True"
        appearance241.FontData.Name = "Arial"
        appearance241.FontData.SizeInPoints = 10.0!
        appearance241.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkVendorProduct.Appearance = appearance241
        Me.chkVendorProduct.BackColor = System.Drawing.Color.Transparent
        Me.chkVendorProduct.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVendorProduct.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVendorProduct.Location = New System.Drawing.Point(428, 88)
        Me.chkVendorProduct.Name = "chkVendorProduct"
        Me.chkVendorProduct.Size = New System.Drawing.Size(264, 20)
        Me.chkVendorProduct.TabIndex = 542
        Me.chkVendorProduct.Text = "Vendor Product Import:"
        'chkProductPrice
        appearance242.FontData.BoldAsString = "True"
        appearance242.FontData.Name = "Arial"
        appearance242.FontData.SizeInPoints = 10.0!
        appearance242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkProductPrice.Appearance = appearance242
        Me.chkProductPrice.BackColor = System.Drawing.Color.Transparent
        Me.chkProductPrice.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkProductPrice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkProductPrice.Location = New System.Drawing.Point(428, 16)
        Me.chkProductPrice.Name = "chkProductPrice"
        Me.chkProductPrice.Size = New System.Drawing.Size(264, 20)
        Me.chkProductPrice.TabIndex = 541
        Me.chkProductPrice.Text = "Product Pricing Import:"
        'txtWarehousePassword
        appearance243.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWarehousePassword.Appearance = appearance243
        Me.txtWarehousePassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWarehousePassword.Enabled = False
        Me.txtWarehousePassword.Location = New System.Drawing.Point(186, 86)
        Me.txtWarehousePassword.Name = "txtWarehousePassword"
        Me.txtWarehousePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtWarehousePassword.Size = New System.Drawing.Size(152, 22)
        Me.txtWarehousePassword.TabIndex = 540
        Me.txtWarehousePassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'txtWarehouseCode
        appearance244.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtWarehouseCode.Appearance = appearance244
        Me.txtWarehouseCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWarehouseCode.Enabled = False
        Me.txtWarehouseCode.Location = New System.Drawing.Point(186, 62)
        Me.txtWarehouseCode.Name = "txtWarehouseCode"
        Me.txtWarehouseCode.Size = New System.Drawing.Size(152, 22)
        Me.txtWarehouseCode.TabIndex = 539
        Me.txtWarehouseCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'UltraLabel107
        appearance245.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel107.Appearance = appearance245
        Me.UltraLabel107.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel107.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel107.Location = New System.Drawing.Point(84, 88)
        Me.UltraLabel107.Name = "UltraLabel107"
        Me.UltraLabel107.Size = New System.Drawing.Size(88, 24)
        Me.UltraLabel107.TabIndex = 538
        Me.UltraLabel107.Text = "Password:"
        'UltraLabel106
        appearance246.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel106.Appearance = appearance246
        Me.UltraLabel106.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel106.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel106.Location = New System.Drawing.Point(84, 64)
        Me.UltraLabel106.Name = "UltraLabel106"
        Me.UltraLabel106.Size = New System.Drawing.Size(88, 24)
        Me.UltraLabel106.TabIndex = 537
        Me.UltraLabel106.Text = "Login:"
        'chkFileTransfer
        appearance247.FontData.BoldAsString = "True"
        appearance247.FontData.Name = "Arial"
        appearance247.FontData.SizeInPoints = 10.0!
        appearance247.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkFileTransfer.Appearance = appearance247
        Me.chkFileTransfer.BackColor = System.Drawing.Color.Transparent
        Me.chkFileTransfer.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFileTransfer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFileTransfer.Location = New System.Drawing.Point(64, 16)
        Me.chkFileTransfer.Name = "chkFileTransfer"
        Me.chkFileTransfer.Size = New System.Drawing.Size(266, 20)
        Me.chkFileTransfer.TabIndex = 536
        Me.chkFileTransfer.Text = "Internet File Transfer:"
        'UltraLabel155
        appearance248.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel155.Appearance = appearance248
        Me.UltraLabel155.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel155.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel155.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel155.Location = New System.Drawing.Point(410, 312)
        Me.UltraLabel155.Name = "UltraLabel155"
        Me.UltraLabel155.Size = New System.Drawing.Size(296, 64)
        Me.UltraLabel155.TabIndex = 551
        'UltraLabel159
        appearance249.ForeColor = System.Drawing.Color.DarkGray
        appearance249.TextHAlignAsString = "Center"
        Me.UltraLabel159.Appearance = appearance249
        Me.UltraLabel159.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel159.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel159.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel159.Location = New System.Drawing.Point(66, 160)
        Me.UltraLabel159.Name = "UltraLabel159"
        Me.UltraLabel159.Size = New System.Drawing.Size(296, 152)
        Me.UltraLabel159.TabIndex = 555
        Me.UltraLabel159.Text = "Proxy Settings"
        'UltraLabel93
        appearance263.ForeColor = System.Drawing.Color.DarkGray
        appearance263.TextHAlignAsString = "Center"
        Me.UltraLabel93.Appearance = appearance263
        Me.UltraLabel93.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel93.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel93.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel93.Location = New System.Drawing.Point(410, 384)
        Me.UltraLabel93.Name = "UltraLabel93"
        Me.UltraLabel93.Size = New System.Drawing.Size(296, 160)
        Me.UltraLabel93.TabIndex = 938
        'UltraLabel121
        appearance264.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel121.Appearance = appearance264
        Me.UltraLabel121.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel121.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel121.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel121.Location = New System.Drawing.Point(410, 638)
        Me.UltraLabel121.Name = "UltraLabel121"
        Me.UltraLabel121.Size = New System.Drawing.Size(296, 111)
        Me.UltraLabel121.TabIndex = 1023
        'UltraLabel180
        appearance265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel180.Appearance = appearance265
        Me.UltraLabel180.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel180.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel180.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel180.Location = New System.Drawing.Point(408, 3587)
        Me.UltraLabel180.Name = "UltraLabel180"

    End Sub

End Class
