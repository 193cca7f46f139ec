<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreditReasons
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

    'Required by the Windows Form Designer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreditReasons))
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmbReasons = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.lblCreditReason = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.mnuSearchType = New System.Windows.Forms.MenuItem()
        Me.MenuSearchOptions = New System.Windows.Forms.ContextMenu()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCreditInventory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbCreditType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraCheckEditor2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraCheckEditor3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmNumber = New ucIntegerEdit()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cmbReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreditInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCreditType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCheckEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCheckEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbReasons
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbReasons.Appearance = Appearance1
        Me.cmbReasons.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbReasons.ButtonAppearance = Appearance2
        Me.cmbReasons.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbReasons.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReasons.Location = New System.Drawing.Point(160, 21)
        Me.cmbReasons.Name = "cmbReasons"
        Me.cmbReasons.Size = New System.Drawing.Size(320, 25)
        Me.cmbReasons.TabIndex = 10
        Me.cmbReasons.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(384, 187)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 90
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.check24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance4
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 187)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 70
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCreditReason
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.lblCreditReason.Appearance = Appearance5
        Me.lblCreditReason.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCreditReason.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditReason.Location = New System.Drawing.Point(32, 25)
        Me.lblCreditReason.Name = "lblCreditReason"
        Me.lblCreditReason.Size = New System.Drawing.Size(104, 16)
        Me.lblCreditReason.TabIndex = 233
        Me.lblCreditReason.Text = "Credit Reason:"
        '
        'UltraLabel1
        '
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(512, 241)
        Me.UltraLabel1.TabIndex = 7
        '
        'picSearch
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSearch.Appearance = Appearance7
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(480, 25)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 15
        '
        'mnuSearchType
        '
        Me.mnuSearchType.Index = -1
        Me.mnuSearchType.Text = ""
        '
        'UltraLabel2
        '
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance8
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 75)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(220, 16)
        Me.UltraLabel2.TabIndex = 244
        Me.UltraLabel2.Text = "Number:"
        '
        'txtDescription
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtDescription.Appearance = Appearance9
        Me.txtDescription.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(160, 97)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(320, 22)
        Me.txtDescription.TabIndex = 40
        Me.txtDescription.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance10
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(32, 100)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel3.TabIndex = 246
        Me.UltraLabel3.Text = "Description:"
        '
        'chkActive
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 9.75!
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.chkActive.Appearance = Appearance11
        Me.chkActive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Location = New System.Drawing.Point(32, 50)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(447, 16)
        Me.chkActive.TabIndex = 20
        Me.chkActive.Text = "Active:"
        '
        'chkCreditInventory
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 9.75!
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.chkCreditInventory.Appearance = Appearance12
        Me.chkCreditInventory.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkCreditInventory.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCreditInventory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCreditInventory.Location = New System.Drawing.Point(32, 125)
        Me.chkCreditInventory.Name = "chkCreditInventory"
        Me.chkCreditInventory.Size = New System.Drawing.Size(447, 16)
        Me.chkCreditInventory.TabIndex = 50
        Me.chkCreditInventory.Text = "Credits Inventory?:"
        '
        'cmbCreditType
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.cmbCreditType.Appearance = Appearance13
        Me.cmbCreditType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCreditType.ButtonAppearance = Appearance14
        Me.cmbCreditType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbCreditType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCreditType.Location = New System.Drawing.Point(160, 146)
        Me.cmbCreditType.Name = "cmbCreditType"
        Me.cmbCreditType.Size = New System.Drawing.Size(320, 25)
        Me.cmbCreditType.TabIndex = 60
        Me.cmbCreditType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance15
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(32, 150)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel4.TabIndex = 283
        Me.UltraLabel4.Text = "Credit Type:"
        '
        'UltraCheckEditor2
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.Name = "Arial"
        Appearance16.FontData.SizeInPoints = 9.75!
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraCheckEditor2.Appearance = Appearance16
        Me.UltraCheckEditor2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraCheckEditor2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraCheckEditor2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UltraCheckEditor2.Location = New System.Drawing.Point(32, 64)
        Me.UltraCheckEditor2.Name = "UltraCheckEditor2"
        Me.UltraCheckEditor2.Size = New System.Drawing.Size(380, 20)
        Me.UltraCheckEditor2.TabIndex = 281
        Me.UltraCheckEditor2.Text = "Active:"
        '
        'UltraCheckEditor3
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 9.75!
        Appearance17.ForeColor = System.Drawing.Color.DimGray
        Me.UltraCheckEditor3.Appearance = Appearance17
        Me.UltraCheckEditor3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraCheckEditor3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraCheckEditor3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UltraCheckEditor3.Location = New System.Drawing.Point(32, 152)
        Me.UltraCheckEditor3.Name = "UltraCheckEditor3"
        Me.UltraCheckEditor3.Size = New System.Drawing.Size(380, 20)
        Me.UltraCheckEditor3.TabIndex = 282
        Me.UltraCheckEditor3.Text = "Credits Inventory?:"
        '
        'UltraLabel5
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel5.Appearance = Appearance18
        Me.UltraLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(512, 241)
        Me.UltraLabel5.TabIndex = 236
        '
        'UltraLabel6
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance19
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(32, 32)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel6.TabIndex = 233
        Me.UltraLabel6.Text = "Credit Reason:"
        '
        'UltraLabel7
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance20
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(32, 184)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel7.TabIndex = 283
        Me.UltraLabel7.Text = "Credit Type:"
        '
        'UltraLabel8
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel8.Appearance = Appearance21
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(32, 128)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel8.TabIndex = 246
        Me.UltraLabel8.Text = "Description:"
        '
        'nmNumber
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.TextHAlignAsString = "Right"
        Me.nmNumber.Appearance = Appearance22
        Me.nmNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmNumber.CurrencyDisplay = False
        Me.nmNumber.DisplayZero = False
        Me.nmNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmNumber.ForeColor = System.Drawing.Color.Black
        Me.nmNumber.Location = New System.Drawing.Point(160, 72)
        Me.nmNumber.MaxValue = 1000000.0R
        Me.nmNumber.MinValue = 0.0R
        Me.nmNumber.Name = "nmNumber"
        Me.nmNumber.Size = New System.Drawing.Size(320, 22)
        Me.nmNumber.TabIndex = 30
        Me.nmNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmNumber.Value = CType(0, Long)
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance23.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance23.Image = My.Resources.help2_24
        Appearance23.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance23
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(208, 187)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 80
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmCreditReasons
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.ClientSize = New System.Drawing.Size(512, 241)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.nmNumber)
        Me.Controls.Add(Me.cmbCreditType)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.chkCreditInventory)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.cmbReasons)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblCreditReason)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraCheckEditor2)
        Me.Controls.Add(Me.UltraCheckEditor3)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Name = "frmCreditReasons"
        Me.Text = "Credit Reasons"
        CType(Me.cmbReasons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreditInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCreditType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCheckEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCheckEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCreditReason As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmbReasons As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents mnuSearchType As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSearchOptions As System.Windows.Forms.ContextMenu
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbCreditType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraCheckEditor2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkCreditInventory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmNumber As ucIntegerEdit
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
End Class
