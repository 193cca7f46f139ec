<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanAgreement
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
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblJobAssignments As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbResidentContacts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmDebtAmount As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbEmployerContacts As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmMonthlyPayAmount As appLockdown.ucIntegerEdit
    Friend WithEvents cmbDueDate As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmMonthlyIncome As appLockdown.ucIntegerEdit
    Friend WithEvents txtProbationOfficerName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lnkResidentInfoEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkEmployerInfoEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkEmployerInfoNew As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkResidentInfoNew As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtFirstPayDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlanAgreement))
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.lblJobAssignments = New Infragistics.Win.Misc.UltraLabel
        Me.cmbResidentContacts = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbEmployerContacts = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nmDebtAmount = New appLockdown.ucIntegerEdit
        Me.nmMonthlyPayAmount = New appLockdown.ucIntegerEdit
        Me.cmbDueDate = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nmMonthlyIncome = New appLockdown.ucIntegerEdit
        Me.txtProbationOfficerName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.lnkResidentInfoEdit = New Infragistics.Win.Misc.UltraLabel
        Me.lnkEmployerInfoEdit = New Infragistics.Win.Misc.UltraLabel
        Me.lnkEmployerInfoNew = New Infragistics.Win.Misc.UltraLabel
        Me.lnkResidentInfoNew = New Infragistics.Win.Misc.UltraLabel
        Me.dtFirstPayDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        CType(Me.cmbResidentContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmployerContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDebtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMonthlyPayAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMonthlyIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProbationOfficerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFirstPayDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance22
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(514, 299)
        Me.lblBackground.TabIndex = 394
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(289, 240)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 14
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(129, 240)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 13
        Me.cmdSave.Text = "Print"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblJobAssignments
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextHAlignAsString = "Left"
        Me.lblJobAssignments.Appearance = Appearance4
        Me.lblJobAssignments.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblJobAssignments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobAssignments.Location = New System.Drawing.Point(32, 104)
        Me.lblJobAssignments.Name = "lblJobAssignments"
        Me.lblJobAssignments.Size = New System.Drawing.Size(104, 22)
        Me.lblJobAssignments.TabIndex = 448
        Me.lblJobAssignments.Tag = ""
        Me.lblJobAssignments.Text = "Resident Info:"
        '
        'cmbResidentContacts
        '
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbResidentContacts.Appearance = Appearance20
        Me.cmbResidentContacts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbResidentContacts.ButtonAppearance = Appearance7
        Me.cmbResidentContacts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbResidentContacts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResidentContacts.Location = New System.Drawing.Point(144, 104)
        Me.cmbResidentContacts.Name = "cmbResidentContacts"
        Me.cmbResidentContacts.Size = New System.Drawing.Size(256, 22)
        Me.cmbResidentContacts.TabIndex = 4
        Me.cmbResidentContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance13.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance13
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(256, 24)
        Me.UltraLabel5.TabIndex = 449
        Me.UltraLabel5.Text = "Debt Payment Agreement"
        '
        'UltraLabel1
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Appearance16.TextHAlignAsString = "Left"
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 136)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(104, 22)
        Me.UltraLabel1.TabIndex = 452
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Employer Info:"
        '
        'cmbEmployerContacts
        '
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbEmployerContacts.Appearance = Appearance9
        Me.cmbEmployerContacts.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbEmployerContacts.ButtonAppearance = Appearance5
        Me.cmbEmployerContacts.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbEmployerContacts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployerContacts.Location = New System.Drawing.Point(144, 136)
        Me.cmbEmployerContacts.Name = "cmbEmployerContacts"
        Me.cmbEmployerContacts.Size = New System.Drawing.Size(256, 22)
        Me.cmbEmployerContacts.TabIndex = 7
        Me.cmbEmployerContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmDebtAmount
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.Black
        Appearance11.TextHAlignAsString = "Right"
        Me.nmDebtAmount.Appearance = Appearance11
        Me.nmDebtAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmDebtAmount.CurrencyDisplay = True
        Me.nmDebtAmount.DisplayZero = False
        Me.nmDebtAmount.Enabled = False
        Me.nmDebtAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmDebtAmount.ForeColor = System.Drawing.Color.Black
        Me.nmDebtAmount.Location = New System.Drawing.Point(384, 40)
        Me.nmDebtAmount.MaxValue = 1000000
        Me.nmDebtAmount.MinValue = 0
        Me.nmDebtAmount.Name = "nmDebtAmount"
        Me.nmDebtAmount.Size = New System.Drawing.Size(88, 22)
        Me.nmDebtAmount.TabIndex = 1
        Me.nmDebtAmount.TabStop = False
        Me.nmDebtAmount.Text = "$0.00"
        Me.nmDebtAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmDebtAmount.Value = CType(0, Long)
        '
        'nmMonthlyPayAmount
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.TextHAlignAsString = "Right"
        Me.nmMonthlyPayAmount.Appearance = Appearance1
        Me.nmMonthlyPayAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMonthlyPayAmount.CurrencyDisplay = True
        Me.nmMonthlyPayAmount.DisplayZero = False
        Me.nmMonthlyPayAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMonthlyPayAmount.ForeColor = System.Drawing.Color.Black
        Me.nmMonthlyPayAmount.Location = New System.Drawing.Point(144, 40)
        Me.nmMonthlyPayAmount.MaxValue = 1000000
        Me.nmMonthlyPayAmount.MinValue = 0
        Me.nmMonthlyPayAmount.Name = "nmMonthlyPayAmount"
        Me.nmMonthlyPayAmount.Size = New System.Drawing.Size(100, 22)
        Me.nmMonthlyPayAmount.TabIndex = 0
        Me.nmMonthlyPayAmount.Text = "$0.00"
        Me.nmMonthlyPayAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMonthlyPayAmount.Value = CType(0, Long)
        '
        'cmbDueDate
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.TextHAlignAsString = "Center"
        Me.cmbDueDate.Appearance = Appearance6
        Me.cmbDueDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDueDate.ButtonAppearance = Appearance15
        Me.cmbDueDate.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbDueDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDueDate.Location = New System.Drawing.Point(144, 72)
        Me.cmbDueDate.Name = "cmbDueDate"
        Me.cmbDueDate.Size = New System.Drawing.Size(56, 22)
        Me.cmbDueDate.TabIndex = 2
        Me.cmbDueDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmMonthlyIncome
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlignAsString = "Right"
        Me.nmMonthlyIncome.Appearance = Appearance8
        Me.nmMonthlyIncome.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmMonthlyIncome.CurrencyDisplay = True
        Me.nmMonthlyIncome.DisplayZero = False
        Me.nmMonthlyIncome.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmMonthlyIncome.ForeColor = System.Drawing.Color.Black
        Me.nmMonthlyIncome.Location = New System.Drawing.Point(144, 200)
        Me.nmMonthlyIncome.MaxValue = 1000000
        Me.nmMonthlyIncome.MinValue = 0
        Me.nmMonthlyIncome.Name = "nmMonthlyIncome"
        Me.nmMonthlyIncome.Size = New System.Drawing.Size(100, 22)
        Me.nmMonthlyIncome.TabIndex = 12
        Me.nmMonthlyIncome.Text = "$0.00"
        Me.nmMonthlyIncome.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmMonthlyIncome.Value = CType(0, Long)
        '
        'txtProbationOfficerName
        '
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtProbationOfficerName.Appearance = Appearance12
        Me.txtProbationOfficerName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtProbationOfficerName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProbationOfficerName.Location = New System.Drawing.Point(144, 168)
        Me.txtProbationOfficerName.Name = "txtProbationOfficerName"
        Me.txtProbationOfficerName.Size = New System.Drawing.Size(328, 22)
        Me.txtProbationOfficerName.TabIndex = 11
        Me.txtProbationOfficerName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.DimGray
        Appearance14.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance14
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 200)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(112, 22)
        Me.UltraLabel2.TabIndex = 461
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "Monthly Income:"
        '
        'UltraLabel3
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Appearance21.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance21
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(32, 168)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 22)
        Me.UltraLabel3.TabIndex = 462
        Me.UltraLabel3.Tag = ""
        Me.UltraLabel3.Text = "Prob. Officer:"
        '
        'UltraLabel6
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.ForeColor = System.Drawing.Color.DimGray
        Appearance25.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance25
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(208, 72)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(176, 22)
        Me.UltraLabel6.TabIndex = 464
        Me.UltraLabel6.Tag = ""
        Me.UltraLabel6.Text = "of each month starting on"
        '
        'UltraLabel7
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextHAlignAsString = "Left"
        Me.UltraLabel7.Appearance = Appearance10
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(32, 72)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(104, 22)
        Me.UltraLabel7.TabIndex = 465
        Me.UltraLabel7.Tag = ""
        Me.UltraLabel7.Text = "Due on the"
        '
        'UltraLabel8
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.DimGray
        Appearance17.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance17
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(32, 40)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(120, 22)
        Me.UltraLabel8.TabIndex = 466
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Payment Amt.:"
        '
        'UltraLabel9
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Appearance18.TextHAlignAsString = "Left"
        Me.UltraLabel9.Appearance = Appearance18
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(272, 40)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(104, 22)
        Me.UltraLabel9.TabIndex = 467
        Me.UltraLabel9.Tag = ""
        Me.UltraLabel9.Text = "Debt Amount:"
        '
        'lnkResidentInfoEdit
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance23.TextHAlignAsString = "Right"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lnkResidentInfoEdit.Appearance = Appearance23
        Me.lnkResidentInfoEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkResidentInfoEdit.HotTrackAppearance = Appearance24
        Me.lnkResidentInfoEdit.Location = New System.Drawing.Point(400, 106)
        Me.lnkResidentInfoEdit.Name = "lnkResidentInfoEdit"
        Me.lnkResidentInfoEdit.Size = New System.Drawing.Size(32, 9)
        Me.lnkResidentInfoEdit.TabIndex = 5
        Me.lnkResidentInfoEdit.Text = "Edit"
        Me.lnkResidentInfoEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkEmployerInfoEdit
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance26.TextHAlignAsString = "Right"
        Appearance26.TextVAlignAsString = "Middle"
        Me.lnkEmployerInfoEdit.Appearance = Appearance26
        Me.lnkEmployerInfoEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkEmployerInfoEdit.HotTrackAppearance = Appearance27
        Me.lnkEmployerInfoEdit.Location = New System.Drawing.Point(400, 138)
        Me.lnkEmployerInfoEdit.Name = "lnkEmployerInfoEdit"
        Me.lnkEmployerInfoEdit.Size = New System.Drawing.Size(32, 9)
        Me.lnkEmployerInfoEdit.TabIndex = 8
        Me.lnkEmployerInfoEdit.Text = "Edit"
        Me.lnkEmployerInfoEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkEmployerInfoNew
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        Me.lnkEmployerInfoNew.Appearance = Appearance28
        Me.lnkEmployerInfoNew.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkEmployerInfoNew.HotTrackAppearance = Appearance29
        Me.lnkEmployerInfoNew.Location = New System.Drawing.Point(440, 138)
        Me.lnkEmployerInfoNew.Name = "lnkEmployerInfoNew"
        Me.lnkEmployerInfoNew.Size = New System.Drawing.Size(32, 9)
        Me.lnkEmployerInfoNew.TabIndex = 9
        Me.lnkEmployerInfoNew.Text = "New"
        Me.lnkEmployerInfoNew.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkResidentInfoNew
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.lnkResidentInfoNew.Appearance = Appearance30
        Me.lnkResidentInfoNew.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkResidentInfoNew.HotTrackAppearance = Appearance31
        Me.lnkResidentInfoNew.Location = New System.Drawing.Point(440, 106)
        Me.lnkResidentInfoNew.Name = "lnkResidentInfoNew"
        Me.lnkResidentInfoNew.Size = New System.Drawing.Size(32, 9)
        Me.lnkResidentInfoNew.TabIndex = 6
        Me.lnkResidentInfoNew.Text = "New"
        Me.lnkResidentInfoNew.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'dtFirstPayDate
        '
        Me.dtFirstPayDate.AllowNull = False
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance32.TextHAlignAsString = "Center"
        Me.dtFirstPayDate.Appearance = Appearance32
        Me.dtFirstPayDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtFirstPayDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.SystemColors.Control
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtFirstPayDate.DateButtonAppearance = Appearance33
        Me.dtFirstPayDate.DateButtons.Add(DateButton1)
        Appearance19.BackColor = System.Drawing.Color.White
        Me.dtFirstPayDate.DropDownAppearance = Appearance19
        Me.dtFirstPayDate.Format = "MM/dd/yyyy"
        Me.dtFirstPayDate.Location = New System.Drawing.Point(384, 72)
        Me.dtFirstPayDate.Name = "dtFirstPayDate"
        Me.dtFirstPayDate.NonAutoSizeHeight = 23
        Me.dtFirstPayDate.Size = New System.Drawing.Size(88, 21)
        Me.dtFirstPayDate.TabIndex = 3
        Me.dtFirstPayDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtFirstPayDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'frmPlanAgreement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(514, 299)
        Me.Controls.Add(Me.dtFirstPayDate)
        Me.Controls.Add(Me.nmDebtAmount)
        Me.Controls.Add(Me.lnkEmployerInfoNew)
        Me.Controls.Add(Me.lnkResidentInfoNew)
        Me.Controls.Add(Me.lnkEmployerInfoEdit)
        Me.Controls.Add(Me.lnkResidentInfoEdit)
        Me.Controls.Add(Me.nmMonthlyPayAmount)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtProbationOfficerName)
        Me.Controls.Add(Me.nmMonthlyIncome)
        Me.Controls.Add(Me.cmbDueDate)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmbEmployerContacts)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblJobAssignments)
        Me.Controls.Add(Me.cmbResidentContacts)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlanAgreement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Debt Payment Agreement"
        CType(Me.cmbResidentContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmployerContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDebtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMonthlyPayAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMonthlyIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProbationOfficerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFirstPayDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
