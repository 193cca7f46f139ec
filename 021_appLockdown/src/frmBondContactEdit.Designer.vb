<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBondContactEdit
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBondContactEdit))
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
        Me.txtHomeZIP = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblZIP = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHomeState = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblState = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHomeCity = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCity = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHomeStreet = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblAddress = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblLastName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMiddleName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblMiddleName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFirstName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTitle = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtSurname = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSuffix = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPhone = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCourtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtHomeZIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomeState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomeCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomeStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtHomeZIP
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtHomeZIP.Appearance = Appearance1
        Me.txtHomeZIP.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHomeZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeZIP.Location = New System.Drawing.Point(328, 152)
        Me.txtHomeZIP.MaxLength = 50
        Me.txtHomeZIP.Name = "txtHomeZIP"
        Me.txtHomeZIP.Nullable = False
        Me.txtHomeZIP.Size = New System.Drawing.Size(88, 22)
        Me.txtHomeZIP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtHomeZIP.TabIndex = 6
        '
        'lblZIP
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblZIP.Appearance = Appearance2
        Me.lblZIP.BackColor = System.Drawing.Color.White
        Me.lblZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZIP.Location = New System.Drawing.Point(272, 152)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(48, 21)
        Me.lblZIP.TabIndex = 5
        Me.lblZIP.Text = "ZIP:"
        '
        'txtHomeState
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtHomeState.Appearance = Appearance3
        Me.txtHomeState.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHomeState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeState.Location = New System.Drawing.Point(152, 152)
        Me.txtHomeState.MaxLength = 50
        Me.txtHomeState.Name = "txtHomeState"
        Me.txtHomeState.Nullable = False
        Me.txtHomeState.Size = New System.Drawing.Size(40, 22)
        Me.txtHomeState.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtHomeState.TabIndex = 4
        '
        'lblState
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblState.Appearance = Appearance4
        Me.lblState.BackColor = System.Drawing.Color.White
        Me.lblState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(24, 152)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(48, 21)
        Me.lblState.TabIndex = 276
        Me.lblState.Text = "State:"
        '
        'txtHomeCity
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtHomeCity.Appearance = Appearance5
        Me.txtHomeCity.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHomeCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeCity.Location = New System.Drawing.Point(152, 128)
        Me.txtHomeCity.MaxLength = 50
        Me.txtHomeCity.Name = "txtHomeCity"
        Me.txtHomeCity.Nullable = False
        Me.txtHomeCity.Size = New System.Drawing.Size(264, 22)
        Me.txtHomeCity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtHomeCity.TabIndex = 3
        '
        'lblCity
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblCity.Appearance = Appearance6
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(24, 128)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(40, 21)
        Me.lblCity.TabIndex = 275
        Me.lblCity.Text = "City:"
        '
        'txtHomeStreet
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtHomeStreet.Appearance = Appearance7
        Me.txtHomeStreet.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHomeStreet.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeStreet.Location = New System.Drawing.Point(152, 104)
        Me.txtHomeStreet.MaxLength = 50
        Me.txtHomeStreet.Name = "txtHomeStreet"
        Me.txtHomeStreet.Nullable = False
        Me.txtHomeStreet.Size = New System.Drawing.Size(264, 22)
        Me.txtHomeStreet.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtHomeStreet.TabIndex = 2
        '
        'lblAddress
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblAddress.Appearance = Appearance8
        Me.lblAddress.BackColor = System.Drawing.Color.White
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(24, 104)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(88, 21)
        Me.lblAddress.TabIndex = 274
        Me.lblAddress.Text = "Address:"
        '
        'txtLastName
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtLastName.Appearance = Appearance9
        Me.txtLastName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(160, 296)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Nullable = False
        Me.txtLastName.Size = New System.Drawing.Size(240, 22)
        Me.txtLastName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtLastName.TabIndex = 10
        '
        'lblLastName
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.lblLastName.Appearance = Appearance10
        Me.lblLastName.BackColor = System.Drawing.Color.White
        Me.lblLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(32, 296)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(120, 21)
        Me.lblLastName.TabIndex = 308
        Me.lblLastName.Text = "Last Name:"
        '
        'txtMiddleName
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtMiddleName.Appearance = Appearance11
        Me.txtMiddleName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMiddleName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(160, 272)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Nullable = False
        Me.txtMiddleName.Size = New System.Drawing.Size(240, 22)
        Me.txtMiddleName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtMiddleName.TabIndex = 9
        '
        'lblMiddleName
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.lblMiddleName.Appearance = Appearance12
        Me.lblMiddleName.BackColor = System.Drawing.Color.White
        Me.lblMiddleName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiddleName.Location = New System.Drawing.Point(32, 272)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(120, 21)
        Me.lblMiddleName.TabIndex = 307
        Me.lblMiddleName.Text = "Middle Name:"
        '
        'txtFirstName
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtFirstName.Appearance = Appearance13
        Me.txtFirstName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(160, 248)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Nullable = False
        Me.txtFirstName.Size = New System.Drawing.Size(240, 22)
        Me.txtFirstName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtFirstName.TabIndex = 8
        '
        'lblTitle
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.lblTitle.Appearance = Appearance14
        Me.lblTitle.BackColor = System.Drawing.Color.White
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(32, 224)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(72, 21)
        Me.lblTitle.TabIndex = 306
        Me.lblTitle.Text = "Title:"
        '
        'lblFirstName
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.lblFirstName.Appearance = Appearance15
        Me.lblFirstName.BackColor = System.Drawing.Color.White
        Me.lblFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(32, 248)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(120, 21)
        Me.lblFirstName.TabIndex = 305
        Me.lblFirstName.Text = "First Name:"
        '
        'txtTitle
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtTitle.Appearance = Appearance16
        Me.txtTitle.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(160, 224)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Nullable = False
        Me.txtTitle.Size = New System.Drawing.Size(240, 22)
        Me.txtTitle.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtTitle.TabIndex = 7
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance17.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance17.Image = resources.GetObject("Appearance17.Image")
        Appearance17.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance17
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(252, 376)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 13
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance18.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance18.Image = resources.GetObject("Appearance18.Image")
        Appearance18.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance18
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(100, 376)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save"
        '
        'txtSurname
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtSurname.Appearance = Appearance19
        Me.txtSurname.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSurname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurname.Location = New System.Drawing.Point(160, 320)
        Me.txtSurname.MaxLength = 50
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Nullable = False
        Me.txtSurname.Size = New System.Drawing.Size(72, 22)
        Me.txtSurname.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtSurname.TabIndex = 11
        '
        'lblSuffix
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblSuffix.Appearance = Appearance20
        Me.lblSuffix.BackColor = System.Drawing.Color.White
        Me.lblSuffix.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuffix.Location = New System.Drawing.Point(32, 320)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Size = New System.Drawing.Size(120, 21)
        Me.lblSuffix.TabIndex = 312
        Me.lblSuffix.Text = "Suffix:"
        '
        'cmbType
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.cmbType.Appearance = Appearance21
        Me.cmbType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.SystemColors.Control
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbType.ButtonAppearance = Appearance22
        Me.cmbType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Location = New System.Drawing.Point(152, 16)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(264, 22)
        Me.cmbType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbType.TabIndex = 0
        '
        'UltraLabel1
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance23
        Me.UltraLabel1.BackColor = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 21)
        Me.UltraLabel1.TabIndex = 314
        Me.UltraLabel1.Text = "Type:"
        '
        'UltraLabel28
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(75, Byte), CType(50, Byte))
        Me.UltraLabel28.Appearance = Appearance24
        Me.UltraLabel28.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel28.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(448, 430)
        Me.UltraLabel28.TabIndex = 315
        '
        'lblPhone
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhone.Appearance = Appearance25
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(24, 80)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(56, 21)
        Me.lblPhone.TabIndex = 316
        Me.lblPhone.Text = "Phone:"
        '
        'txtPhone
        '
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 9.75!
        Me.txtPhone.Appearance = Appearance26
        Me.txtPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.txtPhone.InputMask = "(###) ###-####"
        Me.txtPhone.Location = New System.Drawing.Point(152, 80)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(100, 20)
        Me.txtPhone.TabIndex = 1
        Me.txtPhone.Text = "() -"
        '
        'UltraLabel2
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Appearance27.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraLabel2.Appearance = Appearance27
        Me.UltraLabel2.BackColor = System.Drawing.Color.White
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 192)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(392, 160)
        Me.UltraLabel2.TabIndex = 318
        Me.UltraLabel2.Text = "Clerk Information:"
        '
        'txtCourtName
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.txtCourtName.Appearance = Appearance28
        Me.txtCourtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCourtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourtName.Location = New System.Drawing.Point(152, 56)
        Me.txtCourtName.MaxLength = 50
        Me.txtCourtName.Name = "txtCourtName"
        Me.txtCourtName.Nullable = False
        Me.txtCourtName.Size = New System.Drawing.Size(264, 22)
        Me.txtCourtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtCourtName.TabIndex = 319
        '
        'UltraLabel3
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance29
        Me.UltraLabel3.BackColor = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 56)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(120, 21)
        Me.UltraLabel3.TabIndex = 320
        Me.UltraLabel3.Text = "Court/Agency:"
        '
        'frmBondContactEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 430)
        Me.Controls.Add(Me.txtCourtName)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.txtSurname)
        Me.Controls.Add(Me.lblSuffix)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtMiddleName)
        Me.Controls.Add(Me.lblMiddleName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.txtHomeZIP)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.txtHomeState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtHomeCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtHomeStreet)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel28)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBondContactEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contact"
        CType(Me.txtHomeZIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomeState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomeCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomeStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtHomeZIP As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtHomeState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtHomeCity As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtHomeStreet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtLastName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMiddleName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFirstName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFirstName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTitle As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtSurname As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLastName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMiddleName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSuffix As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblZIP As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPhone As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCourtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
