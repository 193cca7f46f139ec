<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobAssignmentEdit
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
		Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
		Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
		Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobAssignmentEdit))
		Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
		Me.lblDateTerminatedLBL = New Infragistics.Win.Misc.UltraLabel()
		Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
		Me.dtDateTerminated = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
		Me.dtDateAssigned = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
		Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
		Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
		Me.lblID = New Infragistics.Win.Misc.UltraLabel()
		Me.cmbPayGrade = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
		Me.lblResident = New Infragistics.Win.Misc.UltraLabel()
		Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
		Me.cmbJob = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
		Me.lblAssignUser = New Infragistics.Win.Misc.UltraLabel()
		Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
		Me.lblTerminateUserLBL = New Infragistics.Win.Misc.UltraLabel()
		Me.lblTerminateUser = New Infragistics.Win.Misc.UltraLabel()
		Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
		Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
		Me.lblFacilityName = New Infragistics.Win.Misc.UltraLabel()
		Me.cmdTerminate = New Infragistics.Win.Misc.UltraButton()
		Me.lblDelete = New Infragistics.Win.Misc.UltraLabel()
		Me.lblDeleteUser = New Infragistics.Win.Misc.UltraLabel()
		Me.lblPromote = New Infragistics.Win.Misc.UltraLabel()
		CType(Me.dtDateTerminated, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtDateAssigned, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPayGrade, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbJob, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblBackground
		'
		Appearance1.BackColor = System.Drawing.Color.White
		Appearance1.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance1.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
		Me.lblBackground.Appearance = Appearance1
		Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
		Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lblBackground.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBackground.Location = New System.Drawing.Point(0, 0)
		Me.lblBackground.Name = "lblBackground"
		Me.lblBackground.Size = New System.Drawing.Size(504, 460)
		Me.lblBackground.TabIndex = 392
		'
		'lblDateTerminatedLBL
		'
		Appearance2.BackColor = System.Drawing.Color.White
		Appearance2.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance2.ForeColor = System.Drawing.Color.DimGray
		Me.lblDateTerminatedLBL.Appearance = Appearance2
		Me.lblDateTerminatedLBL.BackColorInternal = System.Drawing.Color.White
		Me.lblDateTerminatedLBL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDateTerminatedLBL.Location = New System.Drawing.Point(40, 184)
		Me.lblDateTerminatedLBL.Name = "lblDateTerminatedLBL"
		Me.lblDateTerminatedLBL.Size = New System.Drawing.Size(120, 16)
		Me.lblDateTerminatedLBL.TabIndex = 398
		Me.lblDateTerminatedLBL.Text = "Terminated:"
		'
		'UltraLabel2
		'
		Appearance3.BackColor = System.Drawing.Color.White
		Appearance3.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance3.ForeColor = System.Drawing.Color.DimGray
		Me.UltraLabel2.Appearance = Appearance3
		Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
		Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UltraLabel2.Location = New System.Drawing.Point(40, 128)
		Me.UltraLabel2.Name = "UltraLabel2"
		Me.UltraLabel2.Size = New System.Drawing.Size(120, 16)
		Me.UltraLabel2.TabIndex = 397
		Me.UltraLabel2.Text = "Assigned:"
		'
		'dtDateTerminated
		'
		Me.dtDateTerminated.AllowNull = False
		Appearance4.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
		Me.dtDateTerminated.Appearance = Appearance4
		Me.dtDateTerminated.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.dtDateTerminated.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
		Appearance5.BackColor = System.Drawing.Color.White
		Appearance5.BackColor2 = System.Drawing.SystemColors.Control
		Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.dtDateTerminated.DateButtonAppearance = Appearance5
		Me.dtDateTerminated.DateButtons.Add(DateButton1)
		Me.dtDateTerminated.Format = "MM/dd/yyyy"
		Me.dtDateTerminated.Location = New System.Drawing.Point(176, 184)
		Me.dtDateTerminated.Name = "dtDateTerminated"
		Me.dtDateTerminated.NonAutoSizeHeight = 23
		Me.dtDateTerminated.Size = New System.Drawing.Size(120, 21)
		Me.dtDateTerminated.TabIndex = 396
		Me.dtDateTerminated.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.dtDateTerminated.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
		'
		'dtDateAssigned
		'
		Me.dtDateAssigned.AllowNull = False
		Appearance6.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
		Me.dtDateAssigned.Appearance = Appearance6
		Me.dtDateAssigned.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.dtDateAssigned.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
		Appearance7.BackColor = System.Drawing.Color.White
		Appearance7.BackColor2 = System.Drawing.SystemColors.Control
		Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.dtDateAssigned.DateButtonAppearance = Appearance7
		Me.dtDateAssigned.DateButtons.Add(DateButton2)
		Me.dtDateAssigned.Format = "MM/dd/yyyy"
		Me.dtDateAssigned.Location = New System.Drawing.Point(176, 128)
		Me.dtDateAssigned.Name = "dtDateAssigned"
		Me.dtDateAssigned.NonAutoSizeHeight = 23
		Me.dtDateAssigned.Size = New System.Drawing.Size(120, 21)
		Me.dtDateAssigned.TabIndex = 395
		Me.dtDateAssigned.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.dtDateAssigned.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
		'
		'CmdClose
		'
		Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Appearance8.BackColor = System.Drawing.Color.White
		Appearance8.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
		Appearance8.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Appearance8.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
		Appearance8.Image = My.Resources.Resources.delete24
		Appearance8.ImageAlpha = CType(1, Infragistics.Win.Alpha)
		Me.CmdClose.Appearance = Appearance8
		Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
		Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
		Me.CmdClose.Location = New System.Drawing.Point(284, 408)
		Me.CmdClose.Name = "CmdClose"
		Me.CmdClose.Size = New System.Drawing.Size(96, 40)
		Me.CmdClose.TabIndex = 394
		Me.CmdClose.Text = "Close"
		Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'cmdSave
		'
		Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Appearance9.BackColor = System.Drawing.Color.White
		Appearance9.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
		Appearance9.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Appearance9.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
		Appearance9.Image = My.Resources.Resources.check24
		Appearance9.ImageAlpha = CType(1, Infragistics.Win.Alpha)
		Me.cmdSave.Appearance = Appearance9
		Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
		Me.cmdSave.Location = New System.Drawing.Point(124, 408)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(96, 40)
		Me.cmdSave.TabIndex = 393
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'lblID
		'
		Appearance10.BackColor = System.Drawing.Color.White
		Appearance10.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance10.ForeColor = System.Drawing.Color.DimGray
		Me.lblID.Appearance = Appearance10
		Me.lblID.BackColorInternal = System.Drawing.Color.White
		Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblID.Location = New System.Drawing.Point(40, 104)
		Me.lblID.Name = "lblID"
		Me.lblID.Size = New System.Drawing.Size(120, 16)
		Me.lblID.TabIndex = 408
		Me.lblID.Text = "Pay Grade:"
		'
		'cmbPayGrade
		'
		Appearance11.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
		Me.cmbPayGrade.Appearance = Appearance11
		Me.cmbPayGrade.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Appearance12.BackColor = System.Drawing.Color.White
		Appearance12.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
		Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.cmbPayGrade.ButtonAppearance = Appearance12
		Me.cmbPayGrade.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
		Me.cmbPayGrade.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPayGrade.Location = New System.Drawing.Point(176, 104)
		Me.cmbPayGrade.Name = "cmbPayGrade"
		Me.cmbPayGrade.Size = New System.Drawing.Size(288, 22)
		Me.cmbPayGrade.TabIndex = 407
		Me.cmbPayGrade.TabStop = False
		Me.cmbPayGrade.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'lblResident
		'
		Me.lblResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance13.BackColor = System.Drawing.Color.White
		Appearance13.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance13.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
		Appearance13.TextHAlignAsString = "Left"
		Me.lblResident.Appearance = Appearance13
		Me.lblResident.BackColorInternal = System.Drawing.Color.Transparent
		Me.lblResident.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResident.Location = New System.Drawing.Point(24, 16)
		Me.lblResident.Name = "lblResident"
		Me.lblResident.Size = New System.Drawing.Size(448, 24)
		Me.lblResident.TabIndex = 409
		Me.lblResident.Text = "Resident "
		'
		'UltraLabel1
		'
		Appearance14.BackColor = System.Drawing.Color.White
		Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance14.ForeColor = System.Drawing.Color.DimGray
		Me.UltraLabel1.Appearance = Appearance14
		Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
		Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UltraLabel1.Location = New System.Drawing.Point(40, 80)
		Me.UltraLabel1.Name = "UltraLabel1"
		Me.UltraLabel1.Size = New System.Drawing.Size(120, 16)
		Me.UltraLabel1.TabIndex = 411
		Me.UltraLabel1.Text = "Job:"
		'
		'cmbJob
		'
		Appearance15.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
		Me.cmbJob.Appearance = Appearance15
		Me.cmbJob.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Appearance16.BackColor = System.Drawing.Color.White
		Appearance16.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
		Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.cmbJob.ButtonAppearance = Appearance16
		Me.cmbJob.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
		Me.cmbJob.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbJob.Location = New System.Drawing.Point(176, 80)
		Me.cmbJob.Name = "cmbJob"
		Me.cmbJob.Size = New System.Drawing.Size(288, 22)
		Me.cmbJob.TabIndex = 410
		Me.cmbJob.TabStop = False
		Me.cmbJob.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'lblAssignUser
		'
		Appearance17.BackColor = System.Drawing.Color.White
		Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance17.ForeColor = System.Drawing.Color.DimGray
		Me.lblAssignUser.Appearance = Appearance17
		Me.lblAssignUser.BackColorInternal = System.Drawing.Color.White
		Me.lblAssignUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAssignUser.Location = New System.Drawing.Point(176, 152)
		Me.lblAssignUser.Name = "lblAssignUser"
		Me.lblAssignUser.Size = New System.Drawing.Size(288, 16)
		Me.lblAssignUser.TabIndex = 412
		Me.lblAssignUser.Text = "Assignment User"
		'
		'UltraLabel3
		'
		Appearance18.BackColor = System.Drawing.Color.White
		Appearance18.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance18.ForeColor = System.Drawing.Color.DimGray
		Me.UltraLabel3.Appearance = Appearance18
		Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
		Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UltraLabel3.Location = New System.Drawing.Point(40, 152)
		Me.UltraLabel3.Name = "UltraLabel3"
		Me.UltraLabel3.Size = New System.Drawing.Size(120, 16)
		Me.UltraLabel3.TabIndex = 413
		Me.UltraLabel3.Text = "Assigned By:"
		'
		'lblTerminateUserLBL
		'
		Appearance19.BackColor = System.Drawing.Color.White
		Appearance19.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance19.ForeColor = System.Drawing.Color.DimGray
		Me.lblTerminateUserLBL.Appearance = Appearance19
		Me.lblTerminateUserLBL.BackColorInternal = System.Drawing.Color.White
		Me.lblTerminateUserLBL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTerminateUserLBL.Location = New System.Drawing.Point(40, 208)
		Me.lblTerminateUserLBL.Name = "lblTerminateUserLBL"
		Me.lblTerminateUserLBL.Size = New System.Drawing.Size(120, 16)
		Me.lblTerminateUserLBL.TabIndex = 415
		Me.lblTerminateUserLBL.Text = "Terminated By:"
		'
		'lblTerminateUser
		'
		Appearance20.BackColor = System.Drawing.Color.White
		Appearance20.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance20.ForeColor = System.Drawing.Color.DimGray
		Me.lblTerminateUser.Appearance = Appearance20
		Me.lblTerminateUser.BackColorInternal = System.Drawing.Color.White
		Me.lblTerminateUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTerminateUser.Location = New System.Drawing.Point(176, 208)
		Me.lblTerminateUser.Name = "lblTerminateUser"
		Me.lblTerminateUser.Size = New System.Drawing.Size(288, 16)
		Me.lblTerminateUser.TabIndex = 414
		Me.lblTerminateUser.Text = "Termination User"
		'
		'txtComment
		'
		Me.txtComment.AcceptsReturn = True
		Appearance21.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
		Me.txtComment.Appearance = Appearance21
		Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtComment.Location = New System.Drawing.Point(36, 272)
		Me.txtComment.Multiline = True
		Me.txtComment.Name = "txtComment"
		Me.txtComment.Size = New System.Drawing.Size(432, 96)
		Me.txtComment.TabIndex = 416
		Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'UltraLabel7
		'
		Appearance22.BackColor = System.Drawing.Color.White
		Appearance22.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance22.ForeColor = System.Drawing.Color.DimGray
		Appearance22.TextHAlignAsString = "Center"
		Me.UltraLabel7.Appearance = Appearance22
		Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
		Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UltraLabel7.Location = New System.Drawing.Point(196, 248)
		Me.UltraLabel7.Name = "UltraLabel7"
		Me.UltraLabel7.Size = New System.Drawing.Size(120, 16)
		Me.UltraLabel7.TabIndex = 417
		Me.UltraLabel7.Text = "Comments"
		'
		'lblFacilityName
		'
		Appearance23.BackColor = System.Drawing.Color.White
		Appearance23.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance23.ForeColor = System.Drawing.Color.DimGray
		Me.lblFacilityName.Appearance = Appearance23
		Me.lblFacilityName.BackColorInternal = System.Drawing.Color.White
		Me.lblFacilityName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFacilityName.Location = New System.Drawing.Point(176, 56)
		Me.lblFacilityName.Name = "lblFacilityName"
		Me.lblFacilityName.Size = New System.Drawing.Size(288, 16)
		Me.lblFacilityName.TabIndex = 418
		Me.lblFacilityName.Text = "Facility"
		'
		'cmdTerminate
		'
		Appearance24.BackColor = System.Drawing.Color.White
		Appearance24.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
		Appearance24.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
		Appearance24.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
		Appearance24.Image = resources.GetObject("Appearance24.Image")
		Appearance24.ImageAlpha = CType(1, Infragistics.Win.Alpha)
		Me.cmdTerminate.Appearance = Appearance24
		Me.cmdTerminate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
		Me.cmdTerminate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTerminate.ImageSize = New System.Drawing.Size(24, 24)
		Me.cmdTerminate.Location = New System.Drawing.Point(176, 184)
		Me.cmdTerminate.Name = "cmdTerminate"
		Me.cmdTerminate.Size = New System.Drawing.Size(160, 40)
		Me.cmdTerminate.TabIndex = 419
		Me.cmdTerminate.Text = "Terminate"
		Me.cmdTerminate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'lblDelete
		'
		Appearance25.BackColor = System.Drawing.Color.White
		Appearance25.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance25.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
		Appearance25.TextHAlignAsString = "Right"
		Appearance25.TextVAlignAsString = "Middle"
		Me.lblDelete.Appearance = Appearance25
		Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Appearance26.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
		Me.lblDelete.HotTrackAppearance = Appearance26
		Me.lblDelete.Location = New System.Drawing.Point(248, 368)
		Me.lblDelete.Name = "lblDelete"
		Me.lblDelete.Size = New System.Drawing.Size(216, 24)
		Me.lblDelete.TabIndex = 420
		Me.lblDelete.Text = "Delete Job Assignment"
		Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
		'
		'lblDeleteUser
		'
		Appearance27.BackColor = System.Drawing.Color.White
		Appearance27.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance27.ForeColor = System.Drawing.Color.DimGray
		Me.lblDeleteUser.Appearance = Appearance27
		Me.lblDeleteUser.BackColorInternal = System.Drawing.Color.White
		Me.lblDeleteUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDeleteUser.Location = New System.Drawing.Point(40, 368)
		Me.lblDeleteUser.Name = "lblDeleteUser"
		Me.lblDeleteUser.Size = New System.Drawing.Size(416, 16)
		Me.lblDeleteUser.TabIndex = 421
		Me.lblDeleteUser.Text = "Deleted By:"
		Me.lblDeleteUser.Visible = False
		'
		'lblPromote
		'
		Appearance28.BackColor = System.Drawing.Color.White
		Appearance28.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
		Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance28.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
		Appearance28.TextHAlignAsString = "Right"
		Appearance28.TextVAlignAsString = "Middle"
		Me.lblPromote.Appearance = Appearance28
		Me.lblPromote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Appearance29.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
		Me.lblPromote.HotTrackAppearance = Appearance29
		Me.lblPromote.Location = New System.Drawing.Point(312, 128)
		Me.lblPromote.Name = "lblPromote"
		Me.lblPromote.Size = New System.Drawing.Size(152, 24)
		Me.lblPromote.TabIndex = 422
		Me.lblPromote.Text = "Promote / Demote"
		Me.lblPromote.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
		'
		'frmJobAssignmentEdit
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(504, 460)
		Me.Controls.Add(Me.lblPromote)
		Me.Controls.Add(Me.lblDelete)
		Me.Controls.Add(Me.lblDeleteUser)
		Me.Controls.Add(Me.cmdTerminate)
		Me.Controls.Add(Me.lblFacilityName)
		Me.Controls.Add(Me.UltraLabel7)
		Me.Controls.Add(Me.txtComment)
		Me.Controls.Add(Me.lblTerminateUserLBL)
		Me.Controls.Add(Me.lblTerminateUser)
		Me.Controls.Add(Me.UltraLabel3)
		Me.Controls.Add(Me.lblAssignUser)
		Me.Controls.Add(Me.UltraLabel1)
		Me.Controls.Add(Me.cmbJob)
		Me.Controls.Add(Me.lblResident)
		Me.Controls.Add(Me.lblID)
		Me.Controls.Add(Me.cmbPayGrade)
		Me.Controls.Add(Me.lblDateTerminatedLBL)
		Me.Controls.Add(Me.UltraLabel2)
		Me.Controls.Add(Me.dtDateTerminated)
		Me.Controls.Add(Me.dtDateAssigned)
		Me.Controls.Add(Me.CmdClose)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.lblBackground)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmJobAssignmentEdit"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Edit Job Assignment"
		CType(Me.dtDateTerminated, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtDateAssigned, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbPayGrade, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbJob, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
	Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
	Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPayGrade As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtDateTerminated As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtDateAssigned As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbJob As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblAssignUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTerminateUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFacilityName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateTerminatedLBL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTerminateUserLBL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdTerminate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDeleteUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPromote As Infragistics.Win.Misc.UltraLabel
End Class
