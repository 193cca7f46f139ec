<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPositivePayDatePicker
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
		Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
		Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Me.tmEndTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
		Me.tmStartTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
		Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
		Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
		Me.lblPeriodReports = New Infragistics.Win.Misc.UltraLabel()
		Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
		Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
		Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
		Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
		CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'tmEndTime
		'
		Me.tmEndTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
		Me.tmEndTime.InputMask = "{LOC}hh:mm tt"
		Me.tmEndTime.Location = New System.Drawing.Point(256, 96)
		Me.tmEndTime.Name = "tmEndTime"
		Me.tmEndTime.NonAutoSizeHeight = 20
		Me.tmEndTime.Size = New System.Drawing.Size(80, 20)
		Me.tmEndTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
		Me.tmEndTime.TabIndex = 316
		Me.tmEndTime.Text = "11:59 PM"
		'
		'tmStartTime
		'
		Me.tmStartTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
		Me.tmStartTime.InputMask = "{LOC}hh:mm tt"
		Me.tmStartTime.Location = New System.Drawing.Point(64, 96)
		Me.tmStartTime.Name = "tmStartTime"
		Me.tmStartTime.NonAutoSizeHeight = 20
		Me.tmStartTime.Size = New System.Drawing.Size(80, 20)
		Me.tmStartTime.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
		Me.tmStartTime.TabIndex = 315
		Me.tmStartTime.Text = "12:00 AM"
		'
		'dtEndDate
		'
		Me.dtEndDate.AllowNull = False
		Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
		Me.dtEndDate.Appearance = Appearance1
		Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
		Appearance2.BackColor = System.Drawing.Color.White
		Appearance2.BackColor2 = System.Drawing.SystemColors.Control
		Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.dtEndDate.DateButtonAppearance = Appearance2
		Me.dtEndDate.DateButtons.Add(DateButton1)
		Appearance3.BackColor = System.Drawing.Color.White
		Me.dtEndDate.DropDownAppearance = Appearance3
		Me.dtEndDate.Format = "MM/dd/yyyy"
		Me.dtEndDate.Location = New System.Drawing.Point(240, 72)
		Me.dtEndDate.Name = "dtEndDate"
		Me.dtEndDate.NonAutoSizeHeight = 23
		Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
		Me.dtEndDate.TabIndex = 313
		Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
		'
		'dtStartDate
		'
		Me.dtStartDate.AllowNull = False
		Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
		Me.dtStartDate.Appearance = Appearance4
		Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
		Appearance5.BackColor = System.Drawing.Color.White
		Appearance5.BackColor2 = System.Drawing.SystemColors.Control
		Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.dtStartDate.DateButtonAppearance = Appearance5
		Me.dtStartDate.DateButtons.Add(DateButton2)
		Appearance6.BackColor = System.Drawing.Color.White
		Me.dtStartDate.DropDownAppearance = Appearance6
		Me.dtStartDate.Format = "MM/dd/yyyy"
		Me.dtStartDate.Location = New System.Drawing.Point(48, 72)
		Me.dtStartDate.Name = "dtStartDate"
		Me.dtStartDate.NonAutoSizeHeight = 23
		Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
		Me.dtStartDate.TabIndex = 312
		Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
		'
		'lblPeriodReports
		'
		Me.lblPeriodReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance7.BackColor = System.Drawing.Color.White
		Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
		Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
		Appearance7.TextHAlignAsString = "Left"
		Me.lblPeriodReports.Appearance = Appearance7
		Me.lblPeriodReports.BackColorInternal = System.Drawing.Color.Transparent
		Me.lblPeriodReports.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPeriodReports.Location = New System.Drawing.Point(16, 16)
		Me.lblPeriodReports.Name = "lblPeriodReports"
		Me.lblPeriodReports.Size = New System.Drawing.Size(232, 48)
		Me.lblPeriodReports.TabIndex = 314
		Me.lblPeriodReports.Text = "Select the Date Range"
		'
		'UltraLabel1
		'
		Appearance8.BackColor = System.Drawing.Color.White
		Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
		Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
		Me.UltraLabel1.Appearance = Appearance8
		Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
		Me.UltraLabel1.Name = "UltraLabel1"
		Me.UltraLabel1.Size = New System.Drawing.Size(360, 217)
		Me.UltraLabel1.TabIndex = 317
		Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'CmdClose
		'
		Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Appearance9.BackColor = System.Drawing.Color.White
		Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
		Appearance9.Image = My.Resources.delete24
		Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
		Me.CmdClose.Appearance = Appearance9
		Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
		Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
		Me.CmdClose.Location = New System.Drawing.Point(216, 176)
		Me.CmdClose.Name = "CmdClose"
		Me.CmdClose.Size = New System.Drawing.Size(96, 40)
		Me.CmdClose.TabIndex = 318
		Me.CmdClose.Text = "Close"
		Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'lblTo
		'
		Me.lblTo.Anchor = System.Windows.Forms.AnchorStyles.None
		Appearance10.BackColor = System.Drawing.Color.White
		Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
		Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
		Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
		Appearance10.TextHAlignAsString = "Left"
		Me.lblTo.Appearance = Appearance10
		Me.lblTo.BackColorInternal = System.Drawing.Color.Transparent
		Me.lblTo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTo.Location = New System.Drawing.Point(176, 72)
		Me.lblTo.Name = "lblTo"
		Me.lblTo.Size = New System.Drawing.Size(48, 24)
		Me.lblTo.TabIndex = 319
		Me.lblTo.Text = "to"
		'
		'cmdSave
		'
		Appearance11.BackColor = System.Drawing.Color.White
		Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
		Appearance11.Image = My.Resources.check24
		Appearance11.ImageAlpha = Infragistics.Win.Alpha.Opaque
		Me.cmdSave.Appearance = Appearance11
		Me.cmdSave.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
		Me.cmdSave.Location = New System.Drawing.Point(64, 176)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(96, 40)
		Me.cmdSave.TabIndex = 320
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'frmPositivePayDatePicker
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(360, 217)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.lblTo)
		Me.Controls.Add(Me.CmdClose)
		Me.Controls.Add(Me.tmEndTime)
		Me.Controls.Add(Me.tmStartTime)
		Me.Controls.Add(Me.dtEndDate)
		Me.Controls.Add(Me.dtStartDate)
		Me.Controls.Add(Me.lblPeriodReports)
		Me.Controls.Add(Me.UltraLabel1)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(376, 256)
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(376, 256)
		Me.Name = "frmPositivePayDatePicker"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Bank of America Positive Pay Export"
		Me.TopMost = True
		CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents tmEndTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
	Friend WithEvents tmStartTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
	Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
	Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
	Friend WithEvents lblPeriodReports As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
	Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
End Class
