<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeductionRuleEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkIsRequired As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIsOverrideable As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbCalculateType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbOverageType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbRuleType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents picInactive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblInactive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picActive As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbFundList As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblJailTrackerFeeAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFixedAmount As System.Windows.Forms.Panel
    Friend WithEvents nmFixedAmount As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlPercentageAmount As System.Windows.Forms.Panel
    Friend WithEvents nmPercentage As appLockdown.ucIntegerEdit
    Friend WithEvents pnlPercentageWithMinimum As System.Windows.Forms.Panel
    Friend WithEvents nmPMPercentage As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPMMinimum As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFixedAmountInterval As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFAIAmount As appLockdown.ucIntegerEdit
    Friend WithEvents cmbFAIIntervalType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmFAIIntervalLength As appLockdown.ucIntegerEdit
    Friend WithEvents lnkEditDefaultComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkDelete As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeductionRuleEdit))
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
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkIsRequired = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkIsOverrideable = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbCalculateType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbOverageType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbRuleType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.picInactive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblInactive = New Infragistics.Win.Misc.UltraLabel()
        Me.picActive = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFundList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.pnlFixedAmount = New System.Windows.Forms.Panel()
        Me.nmFixedAmount = New appLockdown.ucIntegerEdit()
        Me.lblJailTrackerFeeAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlPercentageAmount = New System.Windows.Forms.Panel()
        Me.nmPercentage = New appLockdown.ucIntegerEdit()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlPercentageWithMinimum = New System.Windows.Forms.Panel()
        Me.nmPMMinimum = New appLockdown.ucIntegerEdit()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPMPercentage = New appLockdown.ucIntegerEdit()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlFixedAmountInterval = New System.Windows.Forms.Panel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmFAIIntervalLength = New appLockdown.ucIntegerEdit()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbFAIIntervalType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.nmFAIAmount = New appLockdown.ucIntegerEdit()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkEditDefaultComment = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkDelete = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOverrideable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCalculateType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOverageType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFundList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFixedAmount.SuspendLayout()
        CType(Me.nmFixedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPercentageAmount.SuspendLayout()
        CType(Me.nmPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPercentageWithMinimum.SuspendLayout()
        CType(Me.nmPMMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPMPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFixedAmountInterval.SuspendLayout()
        CType(Me.nmFAIIntervalLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFAIIntervalType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFAIAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(584, 361)
        Me.UltraLabel1.TabIndex = 210
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(80, 22)
        Me.UltraLabel2.TabIndex = 215
        Me.UltraLabel2.Text = "Name:"
        '
        'txtName
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtName.Appearance = Appearance3
        Me.txtName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(96, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(336, 22)
        Me.txtName.TabIndex = 216
        Me.txtName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkIsRequired
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 10.0!
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextVAlignAsString = "Middle"
        Me.chkIsRequired.Appearance = Appearance4
        Me.chkIsRequired.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIsRequired.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsRequired.Location = New System.Drawing.Point(16, 48)
        Me.chkIsRequired.Name = "chkIsRequired"
        Me.chkIsRequired.Size = New System.Drawing.Size(120, 20)
        Me.chkIsRequired.TabIndex = 217
        Me.chkIsRequired.Text = "Required:"
        '
        'chkIsOverrideable
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Appearance5.TextVAlignAsString = "Middle"
        Me.chkIsOverrideable.Appearance = Appearance5
        Me.chkIsOverrideable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIsOverrideable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsOverrideable.Location = New System.Drawing.Point(16, 80)
        Me.chkIsOverrideable.Name = "chkIsOverrideable"
        Me.chkIsOverrideable.Size = New System.Drawing.Size(120, 20)
        Me.chkIsOverrideable.TabIndex = 218
        Me.chkIsOverrideable.Text = "Overridable:"
        '
        'cmbCalculateType
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbCalculateType.Appearance = Appearance6
        Me.cmbCalculateType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbCalculateType.ButtonAppearance = Appearance7
        Me.cmbCalculateType.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbCalculateType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCalculateType.Location = New System.Drawing.Point(304, 48)
        Me.cmbCalculateType.Name = "cmbCalculateType"
        Me.cmbCalculateType.Size = New System.Drawing.Size(264, 22)
        Me.cmbCalculateType.TabIndex = 219
        Me.cmbCalculateType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbOverageType
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbOverageType.Appearance = Appearance8
        Me.cmbOverageType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbOverageType.ButtonAppearance = Appearance9
        Me.cmbOverageType.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbOverageType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOverageType.Location = New System.Drawing.Point(304, 80)
        Me.cmbOverageType.Name = "cmbOverageType"
        Me.cmbOverageType.Size = New System.Drawing.Size(264, 22)
        Me.cmbOverageType.TabIndex = 220
        Me.cmbOverageType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance10
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(176, 48)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 22)
        Me.UltraLabel3.TabIndex = 221
        Me.UltraLabel3.Text = "Calculate Type:"
        '
        'UltraLabel4
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance11
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(176, 80)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(128, 22)
        Me.UltraLabel4.TabIndex = 222
        Me.UltraLabel4.Text = "Overage Handling:"
        '
        'UltraLabel5
        '
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance12
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 176)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(80, 22)
        Me.UltraLabel5.TabIndex = 224
        Me.UltraLabel5.Text = "Rule Type:"
        '
        'cmbRuleType
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbRuleType.Appearance = Appearance13
        Me.cmbRuleType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbRuleType.ButtonAppearance = Appearance14
        Me.cmbRuleType.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbRuleType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuleType.Location = New System.Drawing.Point(96, 176)
        Me.cmbRuleType.Name = "cmbRuleType"
        Me.cmbRuleType.Size = New System.Drawing.Size(472, 22)
        Me.cmbRuleType.TabIndex = 223
        Me.cmbRuleType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance15.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance15
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(16, 144)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(48, 22)
        Me.UltraLabel6.TabIndex = 226
        Me.UltraLabel6.Text = "Fund:"
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance16.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance16.Image = My.Resources.delete24
        Appearance16.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdCancel.Appearance = Appearance16
        Me.CmdCancel.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdCancel.Location = New System.Drawing.Point(472, 280)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 40)
        Me.CmdCancel.TabIndex = 228
        Me.CmdCancel.Text = "Cancel"
        Me.CmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance17.Image = My.Resources.check24
        Appearance17.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance17
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(352, 280)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 227
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picInactive
        '
        Me.picInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picInactive.Appearance = Appearance18
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = resources.GetObject("picInactive.Image")
        Me.picInactive.Location = New System.Drawing.Point(434, 16)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(23, 23)
        Me.picInactive.TabIndex = 278
        '
        'lblInactive
        '
        Me.lblInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance19.TextHAlignAsString = "Left"
        Me.lblInactive.Appearance = Appearance19
        Me.lblInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInactive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInactive.Location = New System.Drawing.Point(466, 16)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(88, 32)
        Me.lblInactive.TabIndex = 277
        Me.lblInactive.Text = "Inactive"
        Me.lblInactive.Visible = False
        '
        'picActive
        '
        Me.picActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picActive.Appearance = Appearance20
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = resources.GetObject("picActive.Image")
        Me.picActive.Location = New System.Drawing.Point(448, 16)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(23, 23)
        Me.picActive.TabIndex = 280
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance21.TextHAlignAsString = "Left"
        Me.lblActive.Appearance = Appearance21
        Me.lblActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActive.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(466, 16)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(88, 32)
        Me.lblActive.TabIndex = 279
        Me.lblActive.Text = "Active"
        Me.lblActive.Visible = False
        '
        'cmbFundList
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFundList.Appearance = Appearance22
        Me.cmbFundList.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance23.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFundList.ButtonAppearance = Appearance23
        Me.cmbFundList.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbFundList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFundList.Location = New System.Drawing.Point(96, 144)
        Me.cmbFundList.Name = "cmbFundList"
        Me.cmbFundList.Size = New System.Drawing.Size(472, 22)
        Me.cmbFundList.TabIndex = 281
        Me.cmbFundList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlFixedAmount
        '
        Me.pnlFixedAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFixedAmount.Controls.Add(Me.nmFixedAmount)
        Me.pnlFixedAmount.Controls.Add(Me.lblJailTrackerFeeAmount)
        Me.pnlFixedAmount.Location = New System.Drawing.Point(16, 216)
        Me.pnlFixedAmount.Name = "pnlFixedAmount"
        Me.pnlFixedAmount.Size = New System.Drawing.Size(552, 40)
        Me.pnlFixedAmount.TabIndex = 340
        Me.pnlFixedAmount.Visible = False
        '
        'nmFixedAmount
        '
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.Black
        Appearance24.TextHAlignAsString = "Right"
        Me.nmFixedAmount.Appearance = Appearance24
        Me.nmFixedAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFixedAmount.CurrencyDisplay = True
        Me.nmFixedAmount.DisplayZero = True
        Me.nmFixedAmount.ForeColor = System.Drawing.Color.Black
        Me.nmFixedAmount.Location = New System.Drawing.Point(88, 8)
        Me.nmFixedAmount.MaxValue = 999999.0R
        Me.nmFixedAmount.MinValue = 0.0R
        Me.nmFixedAmount.Name = "nmFixedAmount"
        Me.nmFixedAmount.Size = New System.Drawing.Size(112, 19)
        Me.nmFixedAmount.TabIndex = 436
        Me.nmFixedAmount.Text = "$10.00"
        Me.nmFixedAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFixedAmount.Value = CType(1000, Long)
        '
        'lblJailTrackerFeeAmount
        '
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblJailTrackerFeeAmount.Appearance = Appearance25
        Me.lblJailTrackerFeeAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblJailTrackerFeeAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJailTrackerFeeAmount.Location = New System.Drawing.Point(8, 8)
        Me.lblJailTrackerFeeAmount.Name = "lblJailTrackerFeeAmount"
        Me.lblJailTrackerFeeAmount.Size = New System.Drawing.Size(64, 24)
        Me.lblJailTrackerFeeAmount.TabIndex = 434
        Me.lblJailTrackerFeeAmount.Text = "Amount:"
        '
        'pnlPercentageAmount
        '
        Me.pnlPercentageAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPercentageAmount.Controls.Add(Me.nmPercentage)
        Me.pnlPercentageAmount.Controls.Add(Me.UltraLabel7)
        Me.pnlPercentageAmount.Location = New System.Drawing.Point(16, 216)
        Me.pnlPercentageAmount.Name = "pnlPercentageAmount"
        Me.pnlPercentageAmount.Size = New System.Drawing.Size(552, 40)
        Me.pnlPercentageAmount.TabIndex = 341
        Me.pnlPercentageAmount.Visible = False
        '
        'nmPercentage
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.Black
        Appearance26.TextHAlignAsString = "Right"
        Me.nmPercentage.Appearance = Appearance26
        Me.nmPercentage.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPercentage.CurrencyDisplay = False
        Me.nmPercentage.DisplayZero = True
        Me.nmPercentage.ForeColor = System.Drawing.Color.Black
        Me.nmPercentage.Location = New System.Drawing.Point(88, 8)
        Me.nmPercentage.MaxValue = 100.0R
        Me.nmPercentage.MinValue = 1.0R
        Me.nmPercentage.Name = "nmPercentage"
        Me.nmPercentage.Size = New System.Drawing.Size(112, 19)
        Me.nmPercentage.TabIndex = 436
        Me.nmPercentage.Text = "100"
        Me.nmPercentage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPercentage.Value = CType(100, Long)
        '
        'UltraLabel7
        '
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel7.Appearance = Appearance27
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(88, 24)
        Me.UltraLabel7.TabIndex = 434
        Me.UltraLabel7.Text = "Percentage:"
        '
        'pnlPercentageWithMinimum
        '
        Me.pnlPercentageWithMinimum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPercentageWithMinimum.Controls.Add(Me.nmPMMinimum)
        Me.pnlPercentageWithMinimum.Controls.Add(Me.UltraLabel9)
        Me.pnlPercentageWithMinimum.Controls.Add(Me.nmPMPercentage)
        Me.pnlPercentageWithMinimum.Controls.Add(Me.UltraLabel8)
        Me.pnlPercentageWithMinimum.Location = New System.Drawing.Point(16, 216)
        Me.pnlPercentageWithMinimum.Name = "pnlPercentageWithMinimum"
        Me.pnlPercentageWithMinimum.Size = New System.Drawing.Size(552, 40)
        Me.pnlPercentageWithMinimum.TabIndex = 342
        Me.pnlPercentageWithMinimum.Visible = False
        '
        'nmPMMinimum
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance28.ForeColor = System.Drawing.Color.Black
        Appearance28.TextHAlignAsString = "Right"
        Me.nmPMMinimum.Appearance = Appearance28
        Me.nmPMMinimum.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPMMinimum.CurrencyDisplay = True
        Me.nmPMMinimum.DisplayZero = True
        Me.nmPMMinimum.ForeColor = System.Drawing.Color.Black
        Me.nmPMMinimum.Location = New System.Drawing.Point(368, 8)
        Me.nmPMMinimum.MaxValue = 999999.0R
        Me.nmPMMinimum.MinValue = 0.0R
        Me.nmPMMinimum.Name = "nmPMMinimum"
        Me.nmPMMinimum.Size = New System.Drawing.Size(112, 19)
        Me.nmPMMinimum.TabIndex = 438
        Me.nmPMMinimum.Text = "$10.00"
        Me.nmPMMinimum.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPMMinimum.Value = CType(1000, Long)
        '
        'UltraLabel9
        '
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel9.Appearance = Appearance29
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(288, 8)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel9.TabIndex = 437
        Me.UltraLabel9.Text = "Minimum:"
        '
        'nmPMPercentage
        '
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.Black
        Appearance30.TextHAlignAsString = "Right"
        Me.nmPMPercentage.Appearance = Appearance30
        Me.nmPMPercentage.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPMPercentage.CurrencyDisplay = False
        Me.nmPMPercentage.DisplayZero = True
        Me.nmPMPercentage.ForeColor = System.Drawing.Color.Black
        Me.nmPMPercentage.Location = New System.Drawing.Point(88, 8)
        Me.nmPMPercentage.MaxValue = 100.0R
        Me.nmPMPercentage.MinValue = 1.0R
        Me.nmPMPercentage.Name = "nmPMPercentage"
        Me.nmPMPercentage.Size = New System.Drawing.Size(112, 19)
        Me.nmPMPercentage.TabIndex = 436
        Me.nmPMPercentage.Text = "100"
        Me.nmPMPercentage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPMPercentage.Value = CType(100, Long)
        '
        'UltraLabel8
        '
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel8.Appearance = Appearance31
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(88, 24)
        Me.UltraLabel8.TabIndex = 434
        Me.UltraLabel8.Text = "Percentage:"
        '
        'pnlFixedAmountInterval
        '
        Me.pnlFixedAmountInterval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFixedAmountInterval.Controls.Add(Me.UltraLabel12)
        Me.pnlFixedAmountInterval.Controls.Add(Me.nmFAIIntervalLength)
        Me.pnlFixedAmountInterval.Controls.Add(Me.UltraLabel11)
        Me.pnlFixedAmountInterval.Controls.Add(Me.cmbFAIIntervalType)
        Me.pnlFixedAmountInterval.Controls.Add(Me.nmFAIAmount)
        Me.pnlFixedAmountInterval.Controls.Add(Me.UltraLabel10)
        Me.pnlFixedAmountInterval.Location = New System.Drawing.Point(16, 216)
        Me.pnlFixedAmountInterval.Name = "pnlFixedAmountInterval"
        Me.pnlFixedAmountInterval.Size = New System.Drawing.Size(552, 88)
        Me.pnlFixedAmountInterval.TabIndex = 343
        Me.pnlFixedAmountInterval.Visible = False
        '
        'UltraLabel12
        '
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel12.Appearance = Appearance32
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(288, 40)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel12.TabIndex = 440
        Me.UltraLabel12.Text = "Int. Type:"
        '
        'nmFAIIntervalLength
        '
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.Black
        Appearance33.TextHAlignAsString = "Right"
        Me.nmFAIIntervalLength.Appearance = Appearance33
        Me.nmFAIIntervalLength.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFAIIntervalLength.CurrencyDisplay = False
        Me.nmFAIIntervalLength.DisplayZero = True
        Me.nmFAIIntervalLength.ForeColor = System.Drawing.Color.Black
        Me.nmFAIIntervalLength.Location = New System.Drawing.Point(88, 40)
        Me.nmFAIIntervalLength.MaxValue = 9999.0R
        Me.nmFAIIntervalLength.MinValue = 0.0R
        Me.nmFAIIntervalLength.Name = "nmFAIIntervalLength"
        Me.nmFAIIntervalLength.Size = New System.Drawing.Size(112, 19)
        Me.nmFAIIntervalLength.TabIndex = 439
        Me.nmFAIIntervalLength.Text = "1000"
        Me.nmFAIIntervalLength.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFAIIntervalLength.Value = CType(1000, Long)
        '
        'UltraLabel11
        '
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel11.Appearance = Appearance34
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(8, 40)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel11.TabIndex = 438
        Me.UltraLabel11.Text = "Int. Length:"
        '
        'cmbFAIIntervalType
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbFAIIntervalType.Appearance = Appearance35
        Me.cmbFAIIntervalType.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbFAIIntervalType.ButtonAppearance = Appearance36
        Me.cmbFAIIntervalType.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbFAIIntervalType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFAIIntervalType.Location = New System.Drawing.Point(368, 40)
        Me.cmbFAIIntervalType.Name = "cmbFAIIntervalType"
        Me.cmbFAIIntervalType.Size = New System.Drawing.Size(112, 22)
        Me.cmbFAIIntervalType.TabIndex = 437
        Me.cmbFAIIntervalType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmFAIAmount
        '
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.TextHAlignAsString = "Right"
        Me.nmFAIAmount.Appearance = Appearance37
        Me.nmFAIAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFAIAmount.CurrencyDisplay = True
        Me.nmFAIAmount.DisplayZero = True
        Me.nmFAIAmount.ForeColor = System.Drawing.Color.Black
        Me.nmFAIAmount.Location = New System.Drawing.Point(88, 8)
        Me.nmFAIAmount.MaxValue = 999999.0R
        Me.nmFAIAmount.MinValue = 0.0R
        Me.nmFAIAmount.Name = "nmFAIAmount"
        Me.nmFAIAmount.Size = New System.Drawing.Size(112, 19)
        Me.nmFAIAmount.TabIndex = 436
        Me.nmFAIAmount.Text = "$10.00"
        Me.nmFAIAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmFAIAmount.Value = CType(1000, Long)
        '
        'UltraLabel10
        '
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance38
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel10.TabIndex = 434
        Me.UltraLabel10.Text = "Amount:"
        '
        'lnkEditDefaultComment
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance39.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance39.TextHAlignAsString = "Center"
        Appearance39.TextVAlignAsString = "Middle"
        Me.lnkEditDefaultComment.Appearance = Appearance39
        Me.lnkEditDefaultComment.BackColorInternal = System.Drawing.Color.White
        Me.lnkEditDefaultComment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkEditDefaultComment.HotTrackAppearance = Appearance40
        Me.lnkEditDefaultComment.Location = New System.Drawing.Point(432, 112)
        Me.lnkEditDefaultComment.Name = "lnkEditDefaultComment"
        Me.lnkEditDefaultComment.Size = New System.Drawing.Size(136, 16)
        Me.lnkEditDefaultComment.TabIndex = 354
        Me.lnkEditDefaultComment.Text = "Edit Default Comment"
        Me.lnkEditDefaultComment.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkDelete
        '
        Me.lnkDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance41.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance41.TextHAlignAsString = "Center"
        Appearance41.TextVAlignAsString = "Middle"
        Me.lnkDelete.Appearance = Appearance41
        Me.lnkDelete.BackColorInternal = System.Drawing.Color.White
        Me.lnkDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkDelete.HotTrackAppearance = Appearance42
        Me.lnkDelete.Location = New System.Drawing.Point(520, 320)
        Me.lnkDelete.Name = "lnkDelete"
        Me.lnkDelete.Size = New System.Drawing.Size(40, 16)
        Me.lnkDelete.TabIndex = 355
        Me.lnkDelete.Text = "Delete"
        Me.lnkDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lnkDelete.Visible = False
        '
        'frmDeductionRuleEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkDelete)
        Me.Controls.Add(Me.lnkEditDefaultComment)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.pnlFixedAmount)
        Me.Controls.Add(Me.pnlFixedAmountInterval)
        Me.Controls.Add(Me.pnlPercentageWithMinimum)
        Me.Controls.Add(Me.pnlPercentageAmount)
        Me.Controls.Add(Me.cmbFundList)
        Me.Controls.Add(Me.picActive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.picInactive)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmbRuleType)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.cmbOverageType)
        Me.Controls.Add(Me.cmbCalculateType)
        Me.Controls.Add(Me.chkIsOverrideable)
        Me.Controls.Add(Me.chkIsRequired)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximumSize = New System.Drawing.Size(600, 438)
        Me.MinimumSize = New System.Drawing.Size(600, 363)
        Me.Name = "frmDeductionRuleEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rule Edit"
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOverrideable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCalculateType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOverageType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFundList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFixedAmount.ResumeLayout(False)
        Me.pnlFixedAmount.PerformLayout()
        CType(Me.nmFixedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPercentageAmount.ResumeLayout(False)
        Me.pnlPercentageAmount.PerformLayout()
        CType(Me.nmPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPercentageWithMinimum.ResumeLayout(False)
        Me.pnlPercentageWithMinimum.PerformLayout()
        CType(Me.nmPMMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPMPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFixedAmountInterval.ResumeLayout(False)
        Me.pnlFixedAmountInterval.PerformLayout()
        CType(Me.nmFAIIntervalLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFAIIntervalType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFAIAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
