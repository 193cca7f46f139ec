<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSavingsCheckTransfer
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

    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmVoluntaryAmt As appLockdown.ucIntegerEdit
    Friend WithEvents nmMandatoryAmt As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmMainAmt As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAvailableMandatory As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAvailableVoluntary As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAvailableMain As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSplitAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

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
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmVoluntaryAmt = New appLockdown.ucIntegerEdit()
        Me.nmMandatoryAmt = New appLockdown.ucIntegerEdit()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmMainAmt = New appLockdown.ucIntegerEdit()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAvailableMandatory = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAvailableVoluntary = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAvailableMain = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSplitAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.nmVoluntaryAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMandatoryAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMainAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance1
        Me.lblBackground.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(432, 320)
        Me.lblBackground.TabIndex = 300
        '
        'UltraLabel6
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance2
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(32, 104)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(144, 21)
        Me.UltraLabel6.TabIndex = 313
        Me.UltraLabel6.Text = "Voluntary Savings:"
        '
        'UltraLabel4
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance3
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 40)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(136, 21)
        Me.UltraLabel4.TabIndex = 312
        Me.UltraLabel4.Text = "Mandatory Savings:"
        '
        'nmVoluntaryAmt
        '
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.TextHAlignAsString = "Right"
        Me.nmVoluntaryAmt.Appearance = Appearance4
        Me.nmVoluntaryAmt.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmVoluntaryAmt.CurrencyDisplay = True
        Me.nmVoluntaryAmt.DisplayZero = True
        Me.nmVoluntaryAmt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmVoluntaryAmt.ForeColor = System.Drawing.Color.Black
        Me.nmVoluntaryAmt.Location = New System.Drawing.Point(296, 128)
        Me.nmVoluntaryAmt.MaxValue = 9999999.0R
        Me.nmVoluntaryAmt.MinValue = 0.0R
        Me.nmVoluntaryAmt.Name = "nmVoluntaryAmt"
        Me.nmVoluntaryAmt.Size = New System.Drawing.Size(80, 22)
        Me.nmVoluntaryAmt.TabIndex = 311
        Me.nmVoluntaryAmt.Text = "$0.00"
        Me.nmVoluntaryAmt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmVoluntaryAmt.Value = CType(0, Long)
        '
        'nmMandatoryAmt
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.Black
        Appearance5.TextHAlignAsString = "Right"
        Me.nmMandatoryAmt.Appearance = Appearance5
        Me.nmMandatoryAmt.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMandatoryAmt.CurrencyDisplay = True
        Me.nmMandatoryAmt.DisplayZero = True
        Me.nmMandatoryAmt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMandatoryAmt.ForeColor = System.Drawing.Color.Black
        Me.nmMandatoryAmt.Location = New System.Drawing.Point(296, 64)
        Me.nmMandatoryAmt.MaxValue = 9999999.0R
        Me.nmMandatoryAmt.MinValue = 0.0R
        Me.nmMandatoryAmt.Name = "nmMandatoryAmt"
        Me.nmMandatoryAmt.Size = New System.Drawing.Size(80, 22)
        Me.nmMandatoryAmt.TabIndex = 310
        Me.nmMandatoryAmt.Text = "$0.00"
        Me.nmMandatoryAmt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMandatoryAmt.Value = CType(0, Long)
        '
        'UltraLabel1
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 176)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(168, 21)
        Me.UltraLabel1.TabIndex = 314
        Me.UltraLabel1.Text = "Pending Draw Transfer:"
        '
        'nmMainAmt
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.TextHAlignAsString = "Right"
        Me.nmMainAmt.Appearance = Appearance7
        Me.nmMainAmt.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMainAmt.CurrencyDisplay = True
        Me.nmMainAmt.DisplayZero = True
        Me.nmMainAmt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMainAmt.ForeColor = System.Drawing.Color.Black
        Me.nmMainAmt.Location = New System.Drawing.Point(296, 192)
        Me.nmMainAmt.MaxValue = 9999999.0R
        Me.nmMainAmt.MinValue = 0.0R
        Me.nmMainAmt.Name = "nmMainAmt"
        Me.nmMainAmt.Size = New System.Drawing.Size(80, 22)
        Me.nmMainAmt.TabIndex = 315
        Me.nmMainAmt.Text = "$0.00"
        Me.nmMainAmt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMainAmt.Value = CType(0, Long)
        '
        'UltraLabel2
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance8
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(48, 64)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel2.TabIndex = 316
        Me.UltraLabel2.Text = "Available:"
        '
        'UltraLabel3
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance9
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(48, 128)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel3.TabIndex = 317
        Me.UltraLabel3.Text = "Available:"
        '
        'UltraLabel5
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(48, 200)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel5.TabIndex = 318
        Me.UltraLabel5.Text = "Available:"
        '
        'lblAvailableMandatory
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.lblAvailableMandatory.Appearance = Appearance11
        Me.lblAvailableMandatory.BackColorInternal = System.Drawing.Color.White
        Me.lblAvailableMandatory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailableMandatory.Location = New System.Drawing.Point(128, 64)
        Me.lblAvailableMandatory.Name = "lblAvailableMandatory"
        Me.lblAvailableMandatory.Size = New System.Drawing.Size(80, 21)
        Me.lblAvailableMandatory.TabIndex = 319
        Me.lblAvailableMandatory.Text = "$0.00"
        '
        'lblAvailableVoluntary
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.lblAvailableVoluntary.Appearance = Appearance12
        Me.lblAvailableVoluntary.BackColorInternal = System.Drawing.Color.White
        Me.lblAvailableVoluntary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailableVoluntary.Location = New System.Drawing.Point(128, 128)
        Me.lblAvailableVoluntary.Name = "lblAvailableVoluntary"
        Me.lblAvailableVoluntary.Size = New System.Drawing.Size(80, 21)
        Me.lblAvailableVoluntary.TabIndex = 320
        Me.lblAvailableVoluntary.Text = "$0.00"
        '
        'lblAvailableMain
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.DimGray
        Me.lblAvailableMain.Appearance = Appearance13
        Me.lblAvailableMain.BackColorInternal = System.Drawing.Color.White
        Me.lblAvailableMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailableMain.Location = New System.Drawing.Point(128, 200)
        Me.lblAvailableMain.Name = "lblAvailableMain"
        Me.lblAvailableMain.Size = New System.Drawing.Size(80, 21)
        Me.lblAvailableMain.TabIndex = 321
        Me.lblAvailableMain.Text = "$0.00"
        '
        'lblSplitAmount
        '
        Me.lblSplitAmount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance14.TextHAlignAsString = "Left"
        Me.lblSplitAmount.Appearance = Appearance14
        Me.lblSplitAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSplitAmount.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplitAmount.Location = New System.Drawing.Point(8, 8)
        Me.lblSplitAmount.Name = "lblSplitAmount"
        Me.lblSplitAmount.Size = New System.Drawing.Size(384, 24)
        Me.lblSplitAmount.TabIndex = 322
        Me.lblSplitAmount.Text = "Enter Amounts for Check:"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance15.Image = My.Resources.Resources.check24
        Appearance15.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance15
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(104, 256)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 323
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance16.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance16.Image = My.Resources.Resources.delete24
        Appearance16.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance16
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(232, 256)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 324
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmSavingsCheckTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 320)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblSplitAmount)
        Me.Controls.Add(Me.lblAvailableMain)
        Me.Controls.Add(Me.lblAvailableVoluntary)
        Me.Controls.Add(Me.lblAvailableMandatory)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.nmMainAmt)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.nmVoluntaryAmt)
        Me.Controls.Add(Me.nmMandatoryAmt)
        Me.Controls.Add(Me.lblBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSavingsCheckTransfer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSavingsCheckTransfer"
        CType(Me.nmVoluntaryAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMandatoryAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMainAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
