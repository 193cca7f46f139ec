Imports Infragistics.Win.UltraWinGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucResidentWorkerPayment
    Inherits System.Windows.Forms.UserControl

    'Do not change. IComponent implementation
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows and VB Forms Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPay As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridJobs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents JobAssignments As libLockdown.JobAssignmentsList
    Friend WithEvents cmdLoadAssignments As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblWarnings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDoubleCheck As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPayEntry As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbMonths As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbYear As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand21 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("JobAssignmentsList", -1)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateAssigned")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsUserDeleted")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsTimesheet")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidDaysWorked")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidHoursWorked")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidOTHoursWorked")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidBonusHoursWorked", -1, Nothing, 1729236454, 11, 0)
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidBonusAmount")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobPayGradeID")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignUserID")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TerminateUserID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeleteUserID")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateTerminated")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateDeleted")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacilityID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk1Hours")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk2Hours")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk3Hours")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk4Hours")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk5Hours")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Wk6Hours")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayrollComment")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedStationID")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobName", 0, Nothing, 1729236454, 3, 0)
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Paygrade", 1, Nothing, 1729236454, 4, 0)
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Days", 2, Nothing, 1729236454, 7, 0)
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Resident", 3, Nothing, 1729236454, 2, 0)
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TotalPay", 4, Nothing, 1729236454, 12, 0)
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentID", 5, Nothing, 1729236454, 1, 0)
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StartDate", 6, Nothing, 1729236454, 5, 0)
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EndDate", 7, Nothing, 1729236454, 6, 0)
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidHours", 8, Nothing, 1729236454, 8, 0)
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnpaidOvertimeHours", 9, Nothing, 1729236454, 9, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BonusAmount", 10, Nothing, 1729236454, 10, 0)
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Process", 11, Nothing, 1729236454, 0, 0)
        Dim UltraGridGroup3 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Unpaid Assignments", 1729236454)
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook20 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucResidentWorkerPayment))
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdPay = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.gridJobs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.JobAssignments = New libLockdown.JobAssignmentsList()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.cmdLoadAssignments = New Infragistics.Win.Misc.UltraButton()
        Me.lblWarnings = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDoubleCheck = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.lblPayEntry = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbMonths = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbYear = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMonths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance34
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 528)
        Me.UltraLabel1.TabIndex = 180
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance35.TextHAlignAsString = "Left"
        Me.UltraLabel13.Appearance = Appearance35
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(176, 24)
        Me.UltraLabel13.TabIndex = 306
        Me.UltraLabel13.Text = "Worker Pay"
        '
        'cmdPay
        '
        Me.cmdPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance36.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance36.Image = My.Resources.Resources.currency_dollar24
        Appearance36.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPay.Appearance = Appearance36
        Me.cmdPay.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdPay.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPay.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPay.Location = New System.Drawing.Point(20, 480)
        Me.cmdPay.Name = "cmdPay"
        Me.cmdPay.Size = New System.Drawing.Size(96, 40)
        Me.cmdPay.TabIndex = 309
        Me.cmdPay.Text = "Pay"
        Me.cmdPay.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdPay.Visible = False
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance37.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance37.Image = My.Resources.Resources.delete24
        Appearance37.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance37
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(491, 480)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 308
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridJobs
        '
        Me.gridJobs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridJobs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridJobs.DataSource = Me.JobAssignments
        Appearance38.BackColor = System.Drawing.Color.White
        Me.gridJobs.DisplayLayout.Appearance = Appearance38
        Me.gridJobs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand21.ColHeaderLines = 2
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn21.Header.VisiblePosition = 19
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn22.Header.VisiblePosition = 17
        UltraGridColumn22.Width = 35
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn23.Header.VisiblePosition = 9
        UltraGridColumn23.Width = 35
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance39.TextHAlignAsString = "Center"
        UltraGridColumn24.CellAppearance = Appearance39
        UltraGridColumn24.Header.Caption = "Assigned"
        UltraGridColumn24.Header.VisiblePosition = 39
        UltraGridColumn24.Width = 63
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn25.Header.VisiblePosition = 34
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn26.Header.VisiblePosition = 0
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn27.Header.VisiblePosition = 30
        UltraGridColumn28.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn28.Header.VisiblePosition = 37
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn29.Header.VisiblePosition = 35
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn30.Header.VisiblePosition = 28
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance43.TextHAlignAsString = "Right"
        UltraGridColumn31.CellAppearance = Appearance43
        UltraGridColumn31.Header.Caption = "Bonus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hours"
        UltraGridColumn31.MaxWidth = 50
        UltraGridColumn31.MinWidth = 50
        UltraGridColumn31.Width = 50
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn32.Header.VisiblePosition = 13
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn33.Header.VisiblePosition = 25
        UltraGridColumn33.Width = 39
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn34.Header.VisiblePosition = 41
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn35.Header.VisiblePosition = 32
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn36.Header.VisiblePosition = 23
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn37.Header.VisiblePosition = 31
        UltraGridColumn38.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn38.Header.VisiblePosition = 27
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn39.Header.VisiblePosition = 2
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn40.Header.VisiblePosition = 44
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn41.Header.VisiblePosition = 38
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn42.Header.VisiblePosition = 15
        UltraGridColumn43.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn43.Header.VisiblePosition = 22
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn44.Header.VisiblePosition = 11
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn45.Header.VisiblePosition = 7
        UltraGridColumn46.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn46.Header.VisiblePosition = 26
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn47.Header.VisiblePosition = 4
        UltraGridColumn48.Header.VisiblePosition = 40
        UltraGridColumn49.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn49.Header.VisiblePosition = 33
        UltraGridColumn50.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn50.Header.VisiblePosition = 29
        UltraGridColumn51.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn51.Header.VisiblePosition = 42
        UltraGridColumn52.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn52.Header.VisiblePosition = 36
        UltraGridColumn53.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn53.Header.VisiblePosition = 43
        UltraGridColumn54.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn54.Header.Caption = "Job"
        UltraGridColumn54.MaxWidth = 175
        UltraGridColumn54.Width = 8
        UltraGridColumn55.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance40.TextHAlignAsString = "Left"
        UltraGridColumn55.CellAppearance = Appearance40
        UltraGridColumn55.MaxWidth = 150
        UltraGridColumn55.MinWidth = 8
        UltraGridColumn55.Width = 8
        UltraGridColumn56.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance41.TextHAlignAsString = "Right"
        UltraGridColumn56.CellAppearance = Appearance41
        UltraGridColumn56.MaxWidth = 50
        UltraGridColumn56.MinWidth = 50
        UltraGridColumn56.Width = 50
        UltraGridColumn57.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn57.MaxWidth = 600
        UltraGridColumn57.MinWidth = 8
        UltraGridColumn57.Width = 8
        UltraGridColumn58.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance42.TextHAlignAsString = "Right"
        UltraGridColumn58.CellAppearance = Appearance42
        UltraGridColumn58.Header.Caption = "Total Pay"
        UltraGridColumn58.MaxWidth = 85
        UltraGridColumn58.MinWidth = 85
        UltraGridColumn58.Width = 85
        UltraGridColumn59.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn59.Header.Caption = "ID"
        UltraGridColumn59.Width = 8
        UltraGridColumn60.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance44.TextHAlignAsString = "Center"
        UltraGridColumn60.CellAppearance = Appearance44
        UltraGridColumn60.Header.Caption = "Start"
        UltraGridColumn60.MaxWidth = 80
        UltraGridColumn60.MinWidth = 80
        UltraGridColumn60.Width = 80
        UltraGridColumn61.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance45.TextHAlignAsString = "Center"
        UltraGridColumn61.CellAppearance = Appearance45
        UltraGridColumn61.Header.Caption = "End"
        UltraGridColumn61.MaxWidth = 80
        UltraGridColumn61.MinWidth = 80
        UltraGridColumn61.Width = 80
        UltraGridColumn62.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance46.TextHAlignAsString = "Right"
        UltraGridColumn62.CellAppearance = Appearance46
        UltraGridColumn62.Header.Caption = "Hours"
        UltraGridColumn62.MaxWidth = 50
        UltraGridColumn62.MinWidth = 50
        UltraGridColumn62.Width = 50
        UltraGridColumn63.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance47.TextHAlignAsString = "Right"
        UltraGridColumn63.CellAppearance = Appearance47
        UltraGridColumn63.Header.Caption = "OT " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hours"
        UltraGridColumn63.MaxWidth = 50
        UltraGridColumn63.MinWidth = 50
        UltraGridColumn63.Width = 50
        UltraGridColumn64.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance48.TextHAlignAsString = "Right"
        UltraGridColumn64.CellAppearance = Appearance48
        UltraGridColumn64.Header.Caption = "Bonus"
        UltraGridColumn64.MaxWidth = 50
        UltraGridColumn64.MinWidth = 50
        UltraGridColumn64.Width = 50
        UltraGridColumn65.DataType = GetType(Boolean)
        UltraGridColumn65.Header.Caption = ""
        UltraGridColumn65.MaxWidth = 30
        UltraGridColumn65.MinWidth = 30
        UltraGridColumn65.Width = 30
        UltraGridBand21.Columns.AddRange(New Object() {UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65})
        UltraGridBand21.GroupHeadersVisible = False
        UltraGridGroup3.Key = "Unpaid Assignments"
        UltraGridBand21.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup3})
        UltraGridBand21.Override.TipStyleHeader = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridJobs.DisplayLayout.BandsSerializer.Add(UltraGridBand21)
        Me.gridJobs.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridJobs.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridJobs.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridJobs.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridJobs.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance49.BackColor = System.Drawing.Color.Transparent
        Me.gridJobs.DisplayLayout.Override.CardAreaAppearance = Appearance49
        Me.gridJobs.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridJobs.DisplayLayout.Override.CellPadding = 0
        Me.gridJobs.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance50.FontData.BoldAsString = "True"
        Appearance50.FontData.Name = "Arial"
        Appearance50.FontData.SizeInPoints = 10.0!
        Appearance50.ForeColor = System.Drawing.Color.White
        Appearance50.TextHAlignAsString = "Center"
        Me.gridJobs.DisplayLayout.Override.HeaderAppearance = Appearance50
        Me.gridJobs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridJobs.DisplayLayout.Override.RowAlternateAppearance = Appearance51
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BorderColor = System.Drawing.Color.LightGray
        Appearance52.TextVAlignAsString = "Middle"
        Me.gridJobs.DisplayLayout.Override.RowAppearance = Appearance52
        Me.gridJobs.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance53.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance53.BorderColor = System.Drawing.Color.Black
        Appearance53.ForeColor = System.Drawing.Color.Black
        Me.gridJobs.DisplayLayout.Override.SelectedRowAppearance = Appearance53
        Me.gridJobs.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridJobs.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridJobs.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridJobs.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook20.Appearance = Appearance54
        Me.gridJobs.DisplayLayout.ScrollBarLook = ScrollBarLook20
        Me.gridJobs.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridJobs.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridJobs.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridJobs.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridJobs.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridJobs.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.gridJobs.Location = New System.Drawing.Point(20, 104)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.Size = New System.Drawing.Size(568, 336)
        Me.gridJobs.TabIndex = 310
        Me.gridJobs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridJobs.Visible = False
        '
        'JobAssignments
        '
        Me.JobAssignments.DBSaveReload = True
        '
        'UltraLabel6
        '
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance55.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance55
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(56, 48)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(88, 16)
        Me.UltraLabel6.TabIndex = 417
        Me.UltraLabel6.Text = "Pay Period:"
        '
        'lblTo
        '
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance56.TextHAlignAsString = "Left"
        Me.lblTo.Appearance = Appearance56
        Me.lblTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(272, 44)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(32, 24)
        Me.lblTo.TabIndex = 416
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance57.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance57
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.SystemColors.Control
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance58
        Me.dtEndDate.DateButtons.Add(DateButton4)
        Appearance59.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance59
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(304, 46)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 1
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance60.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance60
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.SystemColors.Control
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance61
        Me.dtStartDate.DateButtons.Add(DateButton5)
        Appearance62.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance62
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(160, 46)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 0
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2008, 5, 28, 0, 0, 0, 0)
        '
        'cmdLoadAssignments
        '
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance63.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance63.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance63.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdLoadAssignments.Appearance = Appearance63
        Me.cmdLoadAssignments.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdLoadAssignments.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoadAssignments.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLoadAssignments.Location = New System.Drawing.Point(440, 34)
        Me.cmdLoadAssignments.Name = "cmdLoadAssignments"
        Me.cmdLoadAssignments.Size = New System.Drawing.Size(128, 44)
        Me.cmdLoadAssignments.TabIndex = 2
        Me.cmdLoadAssignments.Text = "Load"
        Me.cmdLoadAssignments.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblWarnings
        '
        Me.lblWarnings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance64.Image = My.Resources.Resources.warning24
        Appearance64.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance64.TextHAlignAsString = "Center"
        Appearance64.TextVAlignAsString = "Middle"
        Me.lblWarnings.Appearance = Appearance64
        Me.lblWarnings.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance65.ForeColor = System.Drawing.Color.Red
        Me.lblWarnings.HotTrackAppearance = Appearance65
        Me.lblWarnings.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblWarnings.Location = New System.Drawing.Point(448, 440)
        Me.lblWarnings.Name = "lblWarnings"
        Me.lblWarnings.Size = New System.Drawing.Size(136, 24)
        Me.lblWarnings.TabIndex = 421
        Me.lblWarnings.Text = "Warnings"
        Me.lblWarnings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblWarnings.Visible = False
        '
        'lblDoubleCheck
        '
        Me.lblDoubleCheck.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance66.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance66.ForeColor = System.Drawing.Color.LimeGreen
        Appearance66.Image = My.Resources.Resources.arrow_left_green24
        Appearance66.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance66.TextHAlignAsString = "Left"
        Appearance66.TextVAlignAsString = "Middle"
        Me.lblDoubleCheck.Appearance = Appearance66
        Me.lblDoubleCheck.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance67.ForeColor = System.Drawing.Color.Red
        Me.lblDoubleCheck.HotTrackAppearance = Appearance67
        Me.lblDoubleCheck.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblDoubleCheck.Location = New System.Drawing.Point(432, 44)
        Me.lblDoubleCheck.Name = "lblDoubleCheck"
        Me.lblDoubleCheck.Size = New System.Drawing.Size(160, 24)
        Me.lblDoubleCheck.TabIndex = 422
        Me.lblDoubleCheck.Text = " Double-check Dates"
        Me.lblDoubleCheck.Visible = False
        '
        'cmdView
        '
        Me.cmdView.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance68.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance68.Image = My.Resources.Resources.monitor24
        Appearance68.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdView.Appearance = Appearance68
        Me.cmdView.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(177, 480)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 423
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdView.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance69.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance69.Image = My.Resources.Resources.printer24
        Appearance69.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPrint.Appearance = Appearance69
        Me.cmdPrint.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(334, 480)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 424
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdPrint.Visible = False
        '
        'lblPayEntry
        '
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance70.TextHAlignAsString = "Left"
        Appearance70.TextVAlignAsString = "Middle"
        Me.lblPayEntry.Appearance = Appearance70
        Me.lblPayEntry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPayEntry.HotTrackAppearance = Appearance71
        Me.lblPayEntry.Location = New System.Drawing.Point(56, 72)
        Me.lblPayEntry.Name = "lblPayEntry"
        Me.lblPayEntry.Size = New System.Drawing.Size(152, 24)
        Me.lblPayEntry.TabIndex = 425
        Me.lblPayEntry.Text = "Hourly/Bonus Entry"
        Me.lblPayEntry.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblPayEntry.Visible = False
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance72.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance72.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance72.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance72
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(15, 528)
        Me.UltraLabel4.TabIndex = 426
        '
        'cmbMonths
        '
        Appearance73.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbMonths.Appearance = Appearance73
        Me.cmbMonths.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance74.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbMonths.ButtonAppearance = Appearance74
        Me.cmbMonths.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbMonths.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMonths.Location = New System.Drawing.Point(160, 48)
        Me.cmbMonths.Name = "cmbMonths"
        Me.cmbMonths.Size = New System.Drawing.Size(168, 22)
        Me.cmbMonths.TabIndex = 427
        Me.cmbMonths.TabStop = False
        Me.cmbMonths.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbMonths.Visible = False
        '
        'cmbYear
        '
        Appearance75.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbYear.Appearance = Appearance75
        Me.cmbYear.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance76.BackColor = System.Drawing.Color.White
        Appearance76.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance76.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance76.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbYear.ButtonAppearance = Appearance76
        Me.cmbYear.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbYear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYear.Location = New System.Drawing.Point(336, 48)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(88, 22)
        Me.cmbYear.TabIndex = 428
        Me.cmbYear.TabStop = False
        Me.cmbYear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbYear.Visible = False
        '
        'chkSelectAll
        '
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance77.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.FontData.Name = "Arial"
        Appearance77.FontData.SizeInPoints = 9.0!
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkSelectAll.Appearance = Appearance77
        Me.chkSelectAll.BackColor = System.Drawing.Color.White
        Me.chkSelectAll.BackColorInternal = System.Drawing.Color.White
        Me.chkSelectAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSelectAll.Checked = True
        Me.chkSelectAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectAll.Location = New System.Drawing.Point(26, 88)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(16, 16)
        Me.chkSelectAll.TabIndex = 429
        Me.chkSelectAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.chkSelectAll.Visible = False
        '
        'ucResidentWorkerPayment
        '
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.cmbYear)
        Me.Controls.Add(Me.cmbMonths)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.lblPayEntry)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.lblDoubleCheck)
        Me.Controls.Add(Me.lblWarnings)
        Me.Controls.Add(Me.cmdLoadAssignments)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.gridJobs)
        Me.Controls.Add(Me.cmdPay)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucResidentWorkerPayment"
        Me.Size = New System.Drawing.Size(608, 528)
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMonths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
