<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShortContactEdit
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
    Friend WithEvents txtCellPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblCellPhone As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtBirthDay As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblBirthDay As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmailAddress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblEmailAddress As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkReprintAuthForm As Infragistics.Win.Misc.UltraLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.txtCellPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblCellPhone = New Infragistics.Win.Misc.UltraLabel()
        Me.dtBirthDay = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.lblBirthDay = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEmailAddress = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblEmailAddress = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkReprintAuthForm = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDisbursePrompt = New Infragistics.Win.Misc.UltraLabel()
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
        CType(Me.txtEmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtHomeZIP
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtHomeZIP.Appearance = Appearance7
        Me.txtHomeZIP.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtHomeZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeZIP.Location = New System.Drawing.Point(328, 272)
        Me.txtHomeZIP.MaxLength = 50
        Me.txtHomeZIP.Name = "txtHomeZIP"
        Me.txtHomeZIP.Nullable = False
        Me.txtHomeZIP.Size = New System.Drawing.Size(88, 22)
        Me.txtHomeZIP.TabIndex = 273
        Me.txtHomeZIP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblZIP
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.lblZIP.Appearance = Appearance1
        Me.lblZIP.BackColorInternal = System.Drawing.Color.White
        Me.lblZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZIP.Location = New System.Drawing.Point(272, 272)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(48, 21)
        Me.lblZIP.TabIndex = 277
        Me.lblZIP.Text = "ZIP:"
        '
        'txtHomeState
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtHomeState.Appearance = Appearance8
        Me.txtHomeState.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtHomeState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeState.Location = New System.Drawing.Point(152, 272)
        Me.txtHomeState.MaxLength = 50
        Me.txtHomeState.Name = "txtHomeState"
        Me.txtHomeState.Nullable = False
        Me.txtHomeState.Size = New System.Drawing.Size(40, 22)
        Me.txtHomeState.TabIndex = 272
        Me.txtHomeState.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblState
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblState.Appearance = Appearance2
        Me.lblState.BackColorInternal = System.Drawing.Color.White
        Me.lblState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(24, 272)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(48, 21)
        Me.lblState.TabIndex = 276
        Me.lblState.Text = "State:"
        '
        'txtHomeCity
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtHomeCity.Appearance = Appearance9
        Me.txtHomeCity.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtHomeCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeCity.Location = New System.Drawing.Point(152, 248)
        Me.txtHomeCity.MaxLength = 50
        Me.txtHomeCity.Name = "txtHomeCity"
        Me.txtHomeCity.Nullable = False
        Me.txtHomeCity.Size = New System.Drawing.Size(264, 22)
        Me.txtHomeCity.TabIndex = 271
        Me.txtHomeCity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCity
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblCity.Appearance = Appearance5
        Me.lblCity.BackColorInternal = System.Drawing.Color.White
        Me.lblCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(24, 248)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(40, 21)
        Me.lblCity.TabIndex = 275
        Me.lblCity.Text = "City:"
        '
        'txtHomeStreet
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtHomeStreet.Appearance = Appearance10
        Me.txtHomeStreet.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtHomeStreet.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeStreet.Location = New System.Drawing.Point(152, 224)
        Me.txtHomeStreet.MaxLength = 50
        Me.txtHomeStreet.Name = "txtHomeStreet"
        Me.txtHomeStreet.Nullable = False
        Me.txtHomeStreet.Size = New System.Drawing.Size(264, 22)
        Me.txtHomeStreet.TabIndex = 270
        Me.txtHomeStreet.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAddress
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblAddress.Appearance = Appearance6
        Me.lblAddress.BackColorInternal = System.Drawing.Color.White
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(24, 224)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(88, 21)
        Me.lblAddress.TabIndex = 274
        Me.lblAddress.Text = "Address:"
        '
        'txtLastName
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtLastName.Appearance = Appearance11
        Me.txtLastName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(152, 128)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Nullable = False
        Me.txtLastName.Size = New System.Drawing.Size(264, 22)
        Me.txtLastName.TabIndex = 304
        Me.txtLastName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblLastName
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.lblLastName.Appearance = Appearance3
        Me.lblLastName.BackColorInternal = System.Drawing.Color.White
        Me.lblLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(24, 128)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(120, 21)
        Me.lblLastName.TabIndex = 308
        Me.lblLastName.Text = "Last Name:"
        '
        'txtMiddleName
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMiddleName.Appearance = Appearance12
        Me.txtMiddleName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtMiddleName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(152, 104)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Nullable = False
        Me.txtMiddleName.Size = New System.Drawing.Size(264, 22)
        Me.txtMiddleName.TabIndex = 303
        Me.txtMiddleName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMiddleName
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblMiddleName.Appearance = Appearance4
        Me.lblMiddleName.BackColorInternal = System.Drawing.Color.White
        Me.lblMiddleName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiddleName.Location = New System.Drawing.Point(24, 104)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(120, 21)
        Me.lblMiddleName.TabIndex = 307
        Me.lblMiddleName.Text = "Middle Name:"
        '
        'txtFirstName
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFirstName.Appearance = Appearance13
        Me.txtFirstName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(152, 80)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Nullable = False
        Me.txtFirstName.Size = New System.Drawing.Size(264, 22)
        Me.txtFirstName.TabIndex = 302
        Me.txtFirstName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Me.lblTitle.Appearance = Appearance14
        Me.lblTitle.BackColorInternal = System.Drawing.Color.White
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(24, 56)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(120, 21)
        Me.lblTitle.TabIndex = 306
        Me.lblTitle.Text = "Title:"
        '
        'lblFirstName
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.lblFirstName.Appearance = Appearance15
        Me.lblFirstName.BackColorInternal = System.Drawing.Color.White
        Me.lblFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(24, 80)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(120, 21)
        Me.lblFirstName.TabIndex = 305
        Me.lblFirstName.Text = "First Name:"
        '
        'txtTitle
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtTitle.Appearance = Appearance16
        Me.txtTitle.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(152, 56)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Nullable = False
        Me.txtTitle.Size = New System.Drawing.Size(264, 22)
        Me.txtTitle.TabIndex = 301
        Me.txtTitle.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance17.Image = My.Resources.Resources.delete24
        Appearance17.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance17
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(252, 355)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 310
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance18.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance18.Image = My.Resources.Resources.check24
        Appearance18.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance18
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(100, 355)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 309
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtSurname
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSurname.Appearance = Appearance19
        Me.txtSurname.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtSurname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurname.Location = New System.Drawing.Point(152, 152)
        Me.txtSurname.MaxLength = 50
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Nullable = False
        Me.txtSurname.Size = New System.Drawing.Size(72, 22)
        Me.txtSurname.TabIndex = 311
        Me.txtSurname.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSuffix
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblSuffix.Appearance = Appearance20
        Me.lblSuffix.BackColorInternal = System.Drawing.Color.White
        Me.lblSuffix.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuffix.Location = New System.Drawing.Point(24, 152)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Size = New System.Drawing.Size(120, 21)
        Me.lblSuffix.TabIndex = 312
        Me.lblSuffix.Text = "Suffix:"
        '
        'cmbType
        '
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbType.Appearance = Appearance21
        Me.cmbType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.SystemColors.Control
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbType.ButtonAppearance = Appearance22
        Me.cmbType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Location = New System.Drawing.Point(152, 16)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(264, 22)
        Me.cmbType.TabIndex = 313
        Me.cmbType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance23
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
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
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel28.Appearance = Appearance24
        Me.UltraLabel28.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel28.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(448, 409)
        Me.UltraLabel28.TabIndex = 315
        '
        'lblPhone
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhone.Appearance = Appearance25
        Me.lblPhone.BackColorInternal = System.Drawing.Color.White
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(24, 175)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(56, 21)
        Me.lblPhone.TabIndex = 316
        Me.lblPhone.Text = "Phone:"
        '
        'txtPhone
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 9.75!
        Me.txtPhone.Appearance = Appearance26
        Me.txtPhone.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.txtPhone.InputMask = "(###) ###-####"
        Me.txtPhone.Location = New System.Drawing.Point(152, 176)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.NonAutoSizeHeight = 22
        Me.txtPhone.Size = New System.Drawing.Size(100, 22)
        Me.txtPhone.TabIndex = 317
        Me.txtPhone.Text = "() -"
        Me.txtPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCellPhone
        '
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance27.FontData.Name = "Arial"
        Appearance27.FontData.SizeInPoints = 9.75!
        Me.txtCellPhone.Appearance = Appearance27
        Me.txtCellPhone.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtCellPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.txtCellPhone.InputMask = "(###) ###-####"
        Me.txtCellPhone.Location = New System.Drawing.Point(316, 176)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.NonAutoSizeHeight = 22
        Me.txtCellPhone.Size = New System.Drawing.Size(100, 22)
        Me.txtCellPhone.TabIndex = 319
        Me.txtCellPhone.Text = "() -"
        Me.txtCellPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCellPhone
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance28.ForeColor = System.Drawing.Color.DimGray
        Me.lblCellPhone.Appearance = Appearance28
        Me.lblCellPhone.BackColorInternal = System.Drawing.Color.White
        Me.lblCellPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellPhone.Location = New System.Drawing.Point(280, 176)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Size = New System.Drawing.Size(40, 21)
        Me.lblCellPhone.TabIndex = 318
        Me.lblCellPhone.Text = "Cell:"
        '
        'dtBirthDay
        '
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 9.75!
        Appearance29.TextVAlignAsString = "Top"
        Me.dtBirthDay.Appearance = Appearance29
        Me.dtBirthDay.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.dtBirthDay.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.dtBirthDay.InputMask = "mm/dd/yyyy"
        Me.dtBirthDay.Location = New System.Drawing.Point(152, 200)
        Me.dtBirthDay.Name = "dtBirthDay"
        Me.dtBirthDay.NonAutoSizeHeight = 22
        Me.dtBirthDay.Size = New System.Drawing.Size(100, 22)
        Me.dtBirthDay.TabIndex = 320
        Me.dtBirthDay.Text = "//"
        Me.dtBirthDay.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblBirthDay
        '
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.lblBirthDay.Appearance = Appearance30
        Me.lblBirthDay.BackColorInternal = System.Drawing.Color.White
        Me.lblBirthDay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirthDay.Location = New System.Drawing.Point(24, 200)
        Me.lblBirthDay.Name = "lblBirthDay"
        Me.lblBirthDay.Size = New System.Drawing.Size(72, 21)
        Me.lblBirthDay.TabIndex = 321
        Me.lblBirthDay.Text = "Birthday:"
        '
        'txtEmailAddress
        '
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailAddress.Appearance = Appearance31
        Me.txtEmailAddress.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.txtEmailAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAddress.Location = New System.Drawing.Point(152, 296)
        Me.txtEmailAddress.MaxLength = 50
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Nullable = False
        Me.txtEmailAddress.Size = New System.Drawing.Size(264, 22)
        Me.txtEmailAddress.TabIndex = 322
        Me.txtEmailAddress.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblEmailAddress
        '
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.lblEmailAddress.Appearance = Appearance32
        Me.lblEmailAddress.BackColorInternal = System.Drawing.Color.White
        Me.lblEmailAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailAddress.Location = New System.Drawing.Point(24, 296)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(104, 21)
        Me.lblEmailAddress.TabIndex = 323
        Me.lblEmailAddress.Text = "Email Address:"
        '
        'lnkReprintAuthForm
        '
        Me.lnkReprintAuthForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance33.TextHAlignAsString = "Right"
        Appearance33.TextVAlignAsString = "Middle"
        Me.lnkReprintAuthForm.Appearance = Appearance33
        Me.lnkReprintAuthForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkReprintAuthForm.HotTrackAppearance = Appearance34
        Me.lnkReprintAuthForm.Location = New System.Drawing.Point(256, 330)
        Me.lnkReprintAuthForm.Name = "lnkReprintAuthForm"
        Me.lnkReprintAuthForm.Size = New System.Drawing.Size(160, 16)
        Me.lnkReprintAuthForm.TabIndex = 324
        Me.lnkReprintAuthForm.Text = "Reprint Authorization Form"
        Me.lnkReprintAuthForm.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lnkReprintAuthForm.Visible = False
        '
        'lblDisbursePrompt
        '
        Me.lblDisbursePrompt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance35.ForeColor = System.Drawing.Color.DimGray
        Appearance35.TextHAlignAsString = "Center"
        Appearance35.TextVAlignAsString = "Middle"
        Me.lblDisbursePrompt.Appearance = Appearance35
        Me.lblDisbursePrompt.BackColorInternal = System.Drawing.Color.White
        Me.lblDisbursePrompt.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblDisbursePrompt.Location = New System.Drawing.Point(24, 12)
        Me.lblDisbursePrompt.Name = "lblDisbursePrompt"
        Me.lblDisbursePrompt.Size = New System.Drawing.Size(392, 35)
        Me.lblDisbursePrompt.TabIndex = 326
        Me.lblDisbursePrompt.Text = "Enter the information of the individual receiving the card:"
        Me.lblDisbursePrompt.Visible = False
        '
        'frmShortContactEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 409)
        Me.Controls.Add(Me.lnkReprintAuthForm)
        Me.Controls.Add(Me.txtEmailAddress)
        Me.Controls.Add(Me.lblEmailAddress)
        Me.Controls.Add(Me.lblBirthDay)
        Me.Controls.Add(Me.dtBirthDay)
        Me.Controls.Add(Me.txtCellPhone)
        Me.Controls.Add(Me.lblCellPhone)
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
        Me.Controls.Add(Me.UltraLabel28)
        Me.Controls.Add(Me.lblDisbursePrompt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShortContactEdit"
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
        CType(Me.txtEmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDisbursePrompt As Infragistics.Win.Misc.UltraLabel

End Class
