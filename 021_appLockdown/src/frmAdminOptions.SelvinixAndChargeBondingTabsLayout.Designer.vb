Partial Class frmAdminOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminOptions))
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtHDIEndpoint.Appearance = Appearance27
        Me.txtHDIEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHDIEndpoint.Location = New System.Drawing.Point(96, 8)
        Me.txtHDIEndpoint.Name = "txtHDIEndpoint"
        Me.txtHDIEndpoint.Size = New System.Drawing.Size(200, 22)
        Me.txtHDIEndpoint.TabIndex = 294
        Me.txtHDIEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlSpillmanWS62Plus
        '
        Me.pnlSpillmanWS62Plus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.chkSpillmanWS62PlusUseCurrentBooking)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.chkSpillmanWS62PlusCreatePhoneOrderID)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.chkSpillmanWS62PlusEnableAutoCloses)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.txtSpillmanWS62PlusLocationDelimiter)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.UltraLabel6)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.txtSpillmanWS62PlusUserName)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.UltraLabel7)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.txtSpillmanWS62PlusPassword)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.txtSpillmanWS62PlusEndpoint)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.UltraLabel9)
        Me.pnlSpillmanWS62Plus.Controls.Add(Me.UltraLabel8)
        Me.pnlSpillmanWS62Plus.Location = New System.Drawing.Point(400, 128)
        Me.pnlSpillmanWS62Plus.Name = "pnlSpillmanWS62Plus"
        Me.pnlSpillmanWS62Plus.Size = New System.Drawing.Size(304, 200)
        Me.pnlSpillmanWS62Plus.TabIndex = 350
        '
        'chkSpillmanWS62PlusUseCurrentBooking
        '
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 10.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpillmanWS62PlusUseCurrentBooking.Appearance = Appearance28
        Me.chkSpillmanWS62PlusUseCurrentBooking.BackColor = System.Drawing.Color.Transparent
        Me.chkSpillmanWS62PlusUseCurrentBooking.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSpillmanWS62PlusUseCurrentBooking.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpillmanWS62PlusUseCurrentBooking.Location = New System.Drawing.Point(16, 168)
        Me.chkSpillmanWS62PlusUseCurrentBooking.Name = "chkSpillmanWS62PlusUseCurrentBooking"
        Me.chkSpillmanWS62PlusUseCurrentBooking.Size = New System.Drawing.Size(264, 20)
        Me.chkSpillmanWS62PlusUseCurrentBooking.TabIndex = 328
        Me.chkSpillmanWS62PlusUseCurrentBooking.Text = "Use Current Booking:"
        '
        'chkSpillmanWS62PlusCreatePhoneOrderID
        '
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 10.0!
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.Appearance = Appearance29
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.BackColor = System.Drawing.Color.Transparent
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.Location = New System.Drawing.Point(16, 143)
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.Name = "chkSpillmanWS62PlusCreatePhoneOrderID"
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.Size = New System.Drawing.Size(264, 20)
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.TabIndex = 327
        Me.chkSpillmanWS62PlusCreatePhoneOrderID.Text = "Create Phone Order ID:"
        '
        'chkSpillmanWS62PlusEnableAutoCloses
        '
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 10.0!
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpillmanWS62PlusEnableAutoCloses.Appearance = Appearance30
        Me.chkSpillmanWS62PlusEnableAutoCloses.BackColor = System.Drawing.Color.Transparent
        Me.chkSpillmanWS62PlusEnableAutoCloses.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSpillmanWS62PlusEnableAutoCloses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSpillmanWS62PlusEnableAutoCloses.Location = New System.Drawing.Point(16, 118)
        Me.chkSpillmanWS62PlusEnableAutoCloses.Name = "chkSpillmanWS62PlusEnableAutoCloses"
        Me.chkSpillmanWS62PlusEnableAutoCloses.Size = New System.Drawing.Size(264, 20)
        Me.chkSpillmanWS62PlusEnableAutoCloses.TabIndex = 325
        Me.chkSpillmanWS62PlusEnableAutoCloses.Text = "Enable Auto Closes:"
        '
        'txtSpillmanWS62PlusLocationDelimiter
        '
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusLocationDelimiter.Appearance = Appearance31
        Me.txtSpillmanWS62PlusLocationDelimiter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusLocationDelimiter.Location = New System.Drawing.Point(232, 93)
        Me.txtSpillmanWS62PlusLocationDelimiter.Name = "txtSpillmanWS62PlusLocationDelimiter"
        Me.txtSpillmanWS62PlusLocationDelimiter.Size = New System.Drawing.Size(52, 22)
        Me.txtSpillmanWS62PlusLocationDelimiter.TabIndex = 324
        Me.txtSpillmanWS62PlusLocationDelimiter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel6.Appearance = Appearance32
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(16, 93)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(206, 20)
        Me.UltraLabel6.TabIndex = 326
        Me.UltraLabel6.Text = "Location Designation Delimiter:"
        '
        'txtSpillmanWS62PlusUserName
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusUserName.Appearance = Appearance33
        Me.txtSpillmanWS62PlusUserName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusUserName.Location = New System.Drawing.Point(120, 39)
        Me.txtSpillmanWS62PlusUserName.Name = "txtSpillmanWS62PlusUserName"
        Me.txtSpillmanWS62PlusUserName.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWS62PlusUserName.TabIndex = 322
        Me.txtSpillmanWS62PlusUserName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel7
        '
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance34
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(16, 39)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel7.TabIndex = 324
        Me.UltraLabel7.Text = "User Name:"
        '
        'txtSpillmanWS62PlusPassword
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusPassword.Appearance = Appearance35
        Me.txtSpillmanWS62PlusPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusPassword.Location = New System.Drawing.Point(120, 66)
        Me.txtSpillmanWS62PlusPassword.Name = "txtSpillmanWS62PlusPassword"
        Me.txtSpillmanWS62PlusPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSpillmanWS62PlusPassword.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWS62PlusPassword.TabIndex = 323
        Me.txtSpillmanWS62PlusPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSpillmanWS62PlusEndpoint
        '
        Appearance36.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSpillmanWS62PlusEndpoint.Appearance = Appearance36
        Me.txtSpillmanWS62PlusEndpoint.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSpillmanWS62PlusEndpoint.Location = New System.Drawing.Point(120, 12)
        Me.txtSpillmanWS62PlusEndpoint.Name = "txtSpillmanWS62PlusEndpoint"
        Me.txtSpillmanWS62PlusEndpoint.Size = New System.Drawing.Size(164, 22)
        Me.txtSpillmanWS62PlusEndpoint.TabIndex = 321
        Me.txtSpillmanWS62PlusEndpoint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel9
        '
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance37
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel9.TabIndex = 320
        Me.UltraLabel9.Text = "Endpoint:"
        '
        'UltraLabel8
        '
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance38
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 66)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel8.TabIndex = 322
        Me.UltraLabel8.Text = "Password:"
        '
        'pnlGenericLANDAVEL
        '
        Me.pnlGenericLANDAVEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGenericLANDAVEL.Controls.Add(Me.txtGenericLANDAVELPassword)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.UltraLabel20)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.txtGenericLANDAVELUsername)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.UltraLabel19)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.txtGenericLANDAVELTemplatePath)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.UltraLabel18)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.cmdGenericLANDAVELTemplatePath)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.cmdValidateGenericLANDAVELTemplate)
        Me.pnlGenericLANDAVEL.Controls.Add(Me.chkGenericBlockPostingBalanceImport)
        Me.pnlGenericLANDAVEL.Location = New System.Drawing.Point(400, 128)
        Me.pnlGenericLANDAVEL.Name = "pnlGenericLANDAVEL"
        Me.pnlGenericLANDAVEL.Size = New System.Drawing.Size(304, 176)
        Me.pnlGenericLANDAVEL.TabIndex = 456
        '
        'txtGenericLANDAVELPassword
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtGenericLANDAVELPassword.Appearance = Appearance39
        Me.txtGenericLANDAVELPassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGenericLANDAVELPassword.Location = New System.Drawing.Point(88, 104)
        Me.txtGenericLANDAVELPassword.Name = "txtGenericLANDAVELPassword"
        Me.txtGenericLANDAVELPassword.Size = New System.Drawing.Size(200, 22)
        Me.txtGenericLANDAVELPassword.TabIndex = 460
        Me.txtGenericLANDAVELPassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel20
        '
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel20.Appearance = Appearance40
        Me.UltraLabel20.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel20.Location = New System.Drawing.Point(16, 104)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel20.TabIndex = 461
        Me.UltraLabel20.Text = "Password:"
        '
        'txtGenericLANDAVELUsername
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtGenericLANDAVELUsername.Appearance = Appearance41
        Me.txtGenericLANDAVELUsername.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGenericLANDAVELUsername.Location = New System.Drawing.Point(87, 75)
        Me.txtGenericLANDAVELUsername.Name = "txtGenericLANDAVELUsername"
        Me.txtGenericLANDAVELUsername.Size = New System.Drawing.Size(200, 22)
        Me.txtGenericLANDAVELUsername.TabIndex = 458
        Me.txtGenericLANDAVELUsername.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel19
        '
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel19.Appearance = Appearance42
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(15, 75)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel19.TabIndex = 459
        Me.UltraLabel19.Text = "Username:"
        '
        'txtGenericLANDAVELTemplatePath
        '
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtGenericLANDAVELTemplatePath.Appearance = Appearance43
        Me.txtGenericLANDAVELTemplatePath.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtGenericLANDAVELTemplatePath.Location = New System.Drawing.Point(80, 8)
        Me.txtGenericLANDAVELTemplatePath.Name = "txtGenericLANDAVELTemplatePath"
        Me.txtGenericLANDAVELTemplatePath.Size = New System.Drawing.Size(200, 22)
        Me.txtGenericLANDAVELTemplatePath.TabIndex = 294
        Me.txtGenericLANDAVELTemplatePath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel18
        '
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel18.Appearance = Appearance44
        Me.UltraLabel18.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel18.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel18.TabIndex = 295
        Me.UltraLabel18.Text = "Template:"
        '
        'cmdGenericLANDAVELTemplatePath
        '
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance45.Image = CType(resources.GetObject("Appearance433.Image"), Object)
        Me.cmdGenericLANDAVELTemplatePath.Appearance = Appearance45
        Me.cmdGenericLANDAVELTemplatePath.BackColorInternal = System.Drawing.Color.GhostWhite
        Me.cmdGenericLANDAVELTemplatePath.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdGenericLANDAVELTemplatePath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenericLANDAVELTemplatePath.Location = New System.Drawing.Point(280, 8)
        Me.cmdGenericLANDAVELTemplatePath.Name = "cmdGenericLANDAVELTemplatePath"
        Me.cmdGenericLANDAVELTemplatePath.ShowFocusRect = False
        Me.cmdGenericLANDAVELTemplatePath.ShowOutline = False
        Me.cmdGenericLANDAVELTemplatePath.Size = New System.Drawing.Size(19, 22)
        Me.cmdGenericLANDAVELTemplatePath.TabIndex = 457
        Me.cmdGenericLANDAVELTemplatePath.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdValidateGenericLANDAVELTemplate
        '
        Me.cmdValidateGenericLANDAVELTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance46.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance46.Image = CType(resources.GetObject("Appearance434.Image"), Object)
        Appearance46.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance46.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdValidateGenericLANDAVELTemplate.Appearance = Appearance46
        Me.cmdValidateGenericLANDAVELTemplate.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdValidateGenericLANDAVELTemplate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdValidateGenericLANDAVELTemplate.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdValidateGenericLANDAVELTemplate.Location = New System.Drawing.Point(208, 40)
        Me.cmdValidateGenericLANDAVELTemplate.Name = "cmdValidateGenericLANDAVELTemplate"
        Me.cmdValidateGenericLANDAVELTemplate.Size = New System.Drawing.Size(88, 32)
        Me.cmdValidateGenericLANDAVELTemplate.TabIndex = 457
        Me.cmdValidateGenericLANDAVELTemplate.Text = "Validate"
        Me.cmdValidateGenericLANDAVELTemplate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkGenericBlockPostingBalanceImport
        '
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.FontData.Name = "Arial"
        Appearance47.FontData.SizeInPoints = 10.0!
        Appearance47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkGenericBlockPostingBalanceImport.Appearance = Appearance47
        Me.chkGenericBlockPostingBalanceImport.BackColor = System.Drawing.Color.Transparent
        Me.chkGenericBlockPostingBalanceImport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkGenericBlockPostingBalanceImport.Location = New System.Drawing.Point(16, 128)
        Me.chkGenericBlockPostingBalanceImport.Name = "chkGenericBlockPostingBalanceImport"
        Me.chkGenericBlockPostingBalanceImport.Size = New System.Drawing.Size(264, 20)
        Me.chkGenericBlockPostingBalanceImport.TabIndex = 458
        Me.chkGenericBlockPostingBalanceImport.Text = "Block Posting Until Balance Imports"
        '
        'pnlSelvinixOptions
        '
        Me.pnlSelvinixOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelvinixOptions.Controls.Add(Me.cmbSelvinixNoPhoneRestriction)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel135)
        Me.pnlSelvinixOptions.Controls.Add(Me.cmbSelvinixNoVisiationRestriction)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel134)
        Me.pnlSelvinixOptions.Controls.Add(Me.cmbSelvinixNoCommissaryRestriction)
        Me.pnlSelvinixOptions.Controls.Add(Me.lblEditBondAgencyBusinessRules)
        Me.pnlSelvinixOptions.Controls.Add(Me.chkSelvinixBondingInterface)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel197)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel200)
        Me.pnlSelvinixOptions.Controls.Add(Me.txtSelvinixInterfacePassword)
        Me.pnlSelvinixOptions.Controls.Add(Me.txtSelvinixInterfaceUser)
        Me.pnlSelvinixOptions.Controls.Add(Me.txtSelvinixInterfaceServer)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel201)
        Me.pnlSelvinixOptions.Controls.Add(Me.UltraLabel199)
        Me.pnlSelvinixOptions.Location = New System.Drawing.Point(400, 128)
        Me.pnlSelvinixOptions.Name = "pnlSelvinixOptions"
        Me.pnlSelvinixOptions.Size = New System.Drawing.Size(304, 280)
        Me.pnlSelvinixOptions.TabIndex = 316
        '
        'cmbSelvinixNoPhoneRestriction
        '
        Appearance48.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSelvinixNoPhoneRestriction.Appearance = Appearance48
        Me.cmbSelvinixNoPhoneRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSelvinixNoPhoneRestriction.ButtonAppearance = Appearance49
        Me.cmbSelvinixNoPhoneRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSelvinixNoPhoneRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelvinixNoPhoneRestriction.Location = New System.Drawing.Point(39, 188)
        Me.cmbSelvinixNoPhoneRestriction.Name = "cmbSelvinixNoPhoneRestriction"
        Me.cmbSelvinixNoPhoneRestriction.Size = New System.Drawing.Size(248, 22)
        Me.cmbSelvinixNoPhoneRestriction.TabIndex = 336
        Me.cmbSelvinixNoPhoneRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel135
        '
        Appearance50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel135.Appearance = Appearance50
        Me.UltraLabel135.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel135.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel135.Location = New System.Drawing.Point(15, 170)
        Me.UltraLabel135.Name = "UltraLabel135"
        Me.UltraLabel135.Size = New System.Drawing.Size(200, 24)
        Me.UltraLabel135.TabIndex = 337
        Me.UltraLabel135.Text = "No Phone Restriction:"
        '
        'cmbSelvinixNoVisiationRestriction
        '
        Appearance51.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSelvinixNoVisiationRestriction.Appearance = Appearance51
        Me.cmbSelvinixNoVisiationRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSelvinixNoVisiationRestriction.ButtonAppearance = Appearance52
        Me.cmbSelvinixNoVisiationRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSelvinixNoVisiationRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelvinixNoVisiationRestriction.Location = New System.Drawing.Point(39, 142)
        Me.cmbSelvinixNoVisiationRestriction.Name = "cmbSelvinixNoVisiationRestriction"
        Me.cmbSelvinixNoVisiationRestriction.Size = New System.Drawing.Size(248, 22)
        Me.cmbSelvinixNoVisiationRestriction.TabIndex = 334
        Me.cmbSelvinixNoVisiationRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel134
        '
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel134.Appearance = Appearance53
        Me.UltraLabel134.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel134.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel134.Location = New System.Drawing.Point(15, 124)
        Me.UltraLabel134.Name = "UltraLabel134"
        Me.UltraLabel134.Size = New System.Drawing.Size(200, 24)
        Me.UltraLabel134.TabIndex = 335
        Me.UltraLabel134.Text = "No Visitation Restriction:"
        '
        'cmbSelvinixNoCommissaryRestriction
        '
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbSelvinixNoCommissaryRestriction.Appearance = Appearance54
        Me.cmbSelvinixNoCommissaryRestriction.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbSelvinixNoCommissaryRestriction.ButtonAppearance = Appearance55
        Me.cmbSelvinixNoCommissaryRestriction.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbSelvinixNoCommissaryRestriction.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelvinixNoCommissaryRestriction.Location = New System.Drawing.Point(40, 98)
        Me.cmbSelvinixNoCommissaryRestriction.Name = "cmbSelvinixNoCommissaryRestriction"
        Me.cmbSelvinixNoCommissaryRestriction.Size = New System.Drawing.Size(248, 22)
        Me.cmbSelvinixNoCommissaryRestriction.TabIndex = 319
        Me.cmbSelvinixNoCommissaryRestriction.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblEditBondAgencyBusinessRules
        '
        Me.lblEditBondAgencyBusinessRules.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance56.TextHAlignAsString = "Right"
        Appearance56.TextVAlignAsString = "Middle"
        Me.lblEditBondAgencyBusinessRules.Appearance = Appearance56
        Me.lblEditBondAgencyBusinessRules.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEditBondAgencyBusinessRules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEditBondAgencyBusinessRules.HotTrackAppearance = Appearance57
        Me.lblEditBondAgencyBusinessRules.Location = New System.Drawing.Point(12, 252)
        Me.lblEditBondAgencyBusinessRules.Name = "lblEditBondAgencyBusinessRules"
        Me.lblEditBondAgencyBusinessRules.Size = New System.Drawing.Size(192, 24)
        Me.lblEditBondAgencyBusinessRules.TabIndex = 333
        Me.lblEditBondAgencyBusinessRules.Text = "Edit Bond Agency Business Rules"
        Me.lblEditBondAgencyBusinessRules.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkSelvinixBondingInterface
        '
        Appearance58.FontData.BoldAsString = "True"
        Appearance58.FontData.Name = "Arial"
        Appearance58.FontData.SizeInPoints = 10.0!
        Appearance58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSelvinixBondingInterface.Appearance = Appearance58
        Me.chkSelvinixBondingInterface.BackColor = System.Drawing.Color.Transparent
        Me.chkSelvinixBondingInterface.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSelvinixBondingInterface.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSelvinixBondingInterface.Location = New System.Drawing.Point(16, 228)
        Me.chkSelvinixBondingInterface.Name = "chkSelvinixBondingInterface"
        Me.chkSelvinixBondingInterface.Size = New System.Drawing.Size(272, 20)
        Me.chkSelvinixBondingInterface.TabIndex = 332
        Me.chkSelvinixBondingInterface.Text = "Enable Selvinix Bonding Interface:"
        '
        'UltraLabel197
        '
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel197.Appearance = Appearance59
        Me.UltraLabel197.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel197.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel197.Location = New System.Drawing.Point(16, 56)
        Me.UltraLabel197.Name = "UltraLabel197"
        Me.UltraLabel197.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel197.TabIndex = 331
        Me.UltraLabel197.Text = "Password:"
        '
        'UltraLabel200
        '
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel200.Appearance = Appearance60
        Me.UltraLabel200.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel200.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel200.Location = New System.Drawing.Point(16, 32)
        Me.UltraLabel200.Name = "UltraLabel200"
        Me.UltraLabel200.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel200.TabIndex = 330
        Me.UltraLabel200.Text = "Username:"
        '
        'txtSelvinixInterfacePassword
        '
        Appearance61.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelvinixInterfacePassword.Appearance = Appearance61
        Me.txtSelvinixInterfacePassword.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixInterfacePassword.Location = New System.Drawing.Point(136, 56)
        Me.txtSelvinixInterfacePassword.Name = "txtSelvinixInterfacePassword"
        Me.txtSelvinixInterfacePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSelvinixInterfacePassword.Size = New System.Drawing.Size(152, 22)
        Me.txtSelvinixInterfacePassword.TabIndex = 329
        Me.txtSelvinixInterfacePassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSelvinixInterfaceUser
        '
        Appearance62.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSelvinixInterfaceUser.Appearance = Appearance62
        Me.txtSelvinixInterfaceUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixInterfaceUser.Location = New System.Drawing.Point(136, 32)
        Me.txtSelvinixInterfaceUser.Name = "txtSelvinixInterfaceUser"
        Me.txtSelvinixInterfaceUser.Size = New System.Drawing.Size(152, 22)
        Me.txtSelvinixInterfaceUser.TabIndex = 328
        Me.txtSelvinixInterfaceUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSelvinixInterfaceServer
        '
        Appearance63.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.FontData.Name = "Arial"
        Appearance63.FontData.SizeInPoints = 10.0!
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSelvinixInterfaceServer.Appearance = Appearance63
        Me.txtSelvinixInterfaceServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSelvinixInterfaceServer.Location = New System.Drawing.Point(136, 8)
        Me.txtSelvinixInterfaceServer.Name = "txtSelvinixInterfaceServer"
        Me.txtSelvinixInterfaceServer.Size = New System.Drawing.Size(152, 22)
        Me.txtSelvinixInterfaceServer.TabIndex = 327
        Me.txtSelvinixInterfaceServer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel201
        '
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel201.Appearance = Appearance64
        Me.UltraLabel201.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel201.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel201.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel201.Name = "UltraLabel201"
        Me.UltraLabel201.Size = New System.Drawing.Size(100, 22)
        Me.UltraLabel201.TabIndex = 326
        Me.UltraLabel201.Text = "Server Name:"
        '
        'UltraLabel199
        '
        Appearance65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel199.Appearance = Appearance65
        Me.UltraLabel199.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel199.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel199.Location = New System.Drawing.Point(16, 80)
        Me.UltraLabel199.Name = "UltraLabel199"
        Me.UltraLabel199.Size = New System.Drawing.Size(200, 24)
        Me.UltraLabel199.TabIndex = 321
        Me.UltraLabel199.Text = "No Commissary Restriction:"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UcChargeInterfaces1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(772, 448)
        '
        'UcChargeInterfaces1
        '
        Me.UcChargeInterfaces1.BackColor = System.Drawing.SystemColors.Control
        Me.UcChargeInterfaces1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcChargeInterfaces1.Location = New System.Drawing.Point(0, 0)
        Me.UcChargeInterfaces1.Name = "UcChargeInterfaces1"
        Me.UcChargeInterfaces1.Size = New System.Drawing.Size(772, 444)
        Me.UcChargeInterfaces1.TabIndex = 0
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.UcBondingInterfaces1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(772, 448)
        '
        'UcBondingInterfaces1
        '
        Me.UcBondingInterfaces1.Location = New System.Drawing.Point(0, 0)
        Me.UcBondingInterfaces1.Name = "UcBondingInterfaces1"
        Me.UcBondingInterfaces1.Size = New System.Drawing.Size(775, 451)
        Me.UcBondingInterfaces1.TabIndex = 0
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.AutoScroll = True
        Me.UltraTabPageControl6.Controls.Add(Me.chkExportPostingDetails)
        Me.UltraTabPageControl6.Controls.Add(Me.txtOnsiteInvExportAltSiteCode)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel175)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbOnsiteInvExportFormat)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel174)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbOnsiteInvExportRestriction)
        Me.UltraTabPageControl6.Controls.Add(Me.lblOnsiteExportRestriction)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel172)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdOnsiteInvExportFolder)
        Me.UltraTabPageControl6.Controls.Add(Me.txtOnsiteInvExportFolder)
        Me.UltraTabPageControl6.Controls.Add(Me.chkOnsiteInvExportbyRestriction)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel173)
        Me.UltraTabPageControl6.Controls.Add(Me.chkWebServiceFileTransfer)
        Me.UltraTabPageControl6.Controls.Add(Me.txtFIPBatchSize)
        Me.UltraTabPageControl6.Controls.Add(Me.txtFIPFrequency)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel170)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel169)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel168)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel167)
        Me.UltraTabPageControl6.Controls.Add(Me.lnkConfigureOMS)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdMoneyGramV2Path)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel145)
        Me.UltraTabPageControl6.Controls.Add(Me.txtMoneyGramV2Password)
        Me.UltraTabPageControl6.Controls.Add(Me.chkMoneyGramV2ResidentExport)
        Me.UltraTabPageControl6.Controls.Add(Me.ucMoneyGramV2FeeAmount)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel144)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel146)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel181)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel150)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbMoneyGramV2FeeFund)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbPostingDetailFormat)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbMoneyGramV2Fund)
        Me.UltraTabPageControl6.Controls.Add(Me.chkMoneyGramV2AllowClosedAccounts)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel151)
        Me.UltraTabPageControl6.Controls.Add(Me.txtMoneyGramDepositV2Path)
        Me.UltraTabPageControl6.Controls.Add(Me.chkMoneyGramDepositV2)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel154)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel143)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel140)
        Me.UltraTabPageControl6.Controls.Add(Me.nmWesternUnionWebFee)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbWesternUnionWebFeeFund)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel141)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbWesternUnionWebFund)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel142)
        Me.UltraTabPageControl6.Controls.Add(Me.chkWUDIAllowDepositsToClosedAccounts)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel138)
        Me.UltraTabPageControl6.Controls.Add(Me.nmWesternUnionDepositFeeAmount)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbWesternUnionDepositFeeFund)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel139)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbWesternUnionDepositFileFormat)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel136)
        Me.UltraTabPageControl6.Controls.Add(Me.txtCactasBookingExportToken)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel130)
        Me.UltraTabPageControl6.Controls.Add(Me.chkLockdownServiceProxyUsesHttps)
        Me.UltraTabPageControl6.Controls.Add(Me.txtLockdownProxyPort)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel128)
        Me.UltraTabPageControl6.Controls.Add(Me.txtLockdownProxyEndpoint)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel125)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel126)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel127)
        Me.UltraTabPageControl6.Controls.Add(Me.cmbCorrecTekBillingFundID)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel124)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel122)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdCorrecTekBillingFolder)
        Me.UltraTabPageControl6.Controls.Add(Me.txtCorrecTekBillingFolder)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCorrecTekBillingImport)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel123)
        Me.UltraTabPageControl6.Controls.Add(Me.txtCactasExportToken)
        Me.UltraTabPageControl6.Controls.Add(Me.txtCactasExportURL)
        Me.UltraTabPageControl6.Controls.Add(Me.lblCactasToken)
        Me.UltraTabPageControl6.Controls.Add(Me.lblCactasURL)
        Me.UltraTabPageControl6.Controls.Add(Me.chkEnableCactasExport)
        Me.UltraTabPageControl6.Controls.Add(Me.lblCACTASborder)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdConfigureAccessToken)
        Me.UltraTabPageControl6.Controls.Add(Me.lblResidentExport)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdResidentXMLExport)
        Me.UltraTabPageControl6.Controls.Add(Me.txtResidentXMLExport)
        Me.UltraTabPageControl6.Controls.Add(Me.chkEnableWebsiteExports)
        Me.UltraTabPageControl6.Controls.Add(Me.lblBondXMLExportFolder)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdBondXMLExportFolder)
        Me.UltraTabPageControl6.Controls.Add(Me.txtBondXMLExportFolder)
    End Sub

End Class
