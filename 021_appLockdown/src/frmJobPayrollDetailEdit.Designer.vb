<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobPayrollDetailEdit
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
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEndLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkWorkSunday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWorkMonday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWorkTuesday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWorkWednesday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWorkThursday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWorkFriday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWorkSaturday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllDays As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPayGrade As Infragistics.Win.UltraWinEditors.UltraComboEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobPayrollDetailEdit))
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEndLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.chkWorkSunday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkMonday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkTuesday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkWednesday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkThursday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkFriday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkSaturday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllDays = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPayGrade = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkSunday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkMonday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkTuesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkWednesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkThursday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkFriday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkSaturday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackGround
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackGround.Appearance = Appearance1
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(504, 308)
        Me.lblBackGround.TabIndex = 392
        '
        'lblEndLabel
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblEndLabel.Appearance = Appearance2
        Me.lblEndLabel.BackColorInternal = System.Drawing.Color.White
        Me.lblEndLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndLabel.Location = New System.Drawing.Point(40, 64)
        Me.lblEndLabel.Name = "lblEndLabel"
        Me.lblEndLabel.Size = New System.Drawing.Size(120, 16)
        Me.lblEndLabel.TabIndex = 398
        Me.lblEndLabel.Text = "End:"
        '
        'UltraLabel2
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance16
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 40)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel2.TabIndex = 397
        Me.UltraLabel2.Text = "Start:"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance15
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.SystemColors.Control
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance18
        Me.dtEndDate.DateButtons.Add(DateButton3)
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(176, 64)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dtEndDate.TabIndex = 396
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance12
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance17
        Me.dtStartDate.DateButtons.Add(DateButton4)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(176, 40)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(120, 21)
        Me.dtStartDate.TabIndex = 395
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance14.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance14.Image = My.Resources.Resources.delete24
        Appearance14.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance14
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(288, 256)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 394
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance19.Image = My.Resources.Resources.check24
        Appearance19.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance19
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(128, 256)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 393
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkWorkSunday
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Arial"
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkSunday.Appearance = Appearance20
        Me.chkWorkSunday.BackColor = System.Drawing.Color.White
        Me.chkWorkSunday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkSunday.Location = New System.Drawing.Point(40, 152)
        Me.chkWorkSunday.Name = "chkWorkSunday"
        Me.chkWorkSunday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkSunday.TabIndex = 399
        Me.chkWorkSunday.Text = "Sunday"
        '
        'chkWorkMonday
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.FontData.Name = "Arial"
        Appearance31.FontData.SizeInPoints = 10.0!
        Appearance31.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkMonday.Appearance = Appearance31
        Me.chkWorkMonday.BackColor = System.Drawing.Color.White
        Me.chkWorkMonday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkMonday.Location = New System.Drawing.Point(40, 176)
        Me.chkWorkMonday.Name = "chkWorkMonday"
        Me.chkWorkMonday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkMonday.TabIndex = 400
        Me.chkWorkMonday.Text = "Monday"
        '
        'chkWorkTuesday
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkTuesday.Appearance = Appearance21
        Me.chkWorkTuesday.BackColor = System.Drawing.Color.White
        Me.chkWorkTuesday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkTuesday.Location = New System.Drawing.Point(40, 200)
        Me.chkWorkTuesday.Name = "chkWorkTuesday"
        Me.chkWorkTuesday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkTuesday.TabIndex = 401
        Me.chkWorkTuesday.Text = "Tuesday"
        '
        'chkWorkWednesday
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.FontData.Name = "Arial"
        Appearance32.FontData.SizeInPoints = 10.0!
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkWednesday.Appearance = Appearance32
        Me.chkWorkWednesday.BackColor = System.Drawing.Color.White
        Me.chkWorkWednesday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkWednesday.Location = New System.Drawing.Point(40, 224)
        Me.chkWorkWednesday.Name = "chkWorkWednesday"
        Me.chkWorkWednesday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkWednesday.TabIndex = 402
        Me.chkWorkWednesday.Text = "Wednesday"
        '
        'chkWorkThursday
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Arial"
        Appearance22.FontData.SizeInPoints = 10.0!
        Appearance22.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkThursday.Appearance = Appearance22
        Me.chkWorkThursday.BackColor = System.Drawing.Color.White
        Me.chkWorkThursday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkThursday.Location = New System.Drawing.Point(184, 152)
        Me.chkWorkThursday.Name = "chkWorkThursday"
        Me.chkWorkThursday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkThursday.TabIndex = 403
        Me.chkWorkThursday.Text = "Thursday"
        '
        'chkWorkFriday
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 10.0!
        Appearance33.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkFriday.Appearance = Appearance33
        Me.chkWorkFriday.BackColor = System.Drawing.Color.White
        Me.chkWorkFriday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkFriday.Location = New System.Drawing.Point(184, 176)
        Me.chkWorkFriday.Name = "chkWorkFriday"
        Me.chkWorkFriday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkFriday.TabIndex = 404
        Me.chkWorkFriday.Text = "Friday"
        '
        'chkWorkSaturday
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 10.0!
        Appearance23.ForeColor = System.Drawing.Color.DimGray
        Me.chkWorkSaturday.Appearance = Appearance23
        Me.chkWorkSaturday.BackColor = System.Drawing.Color.White
        Me.chkWorkSaturday.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWorkSaturday.Location = New System.Drawing.Point(184, 200)
        Me.chkWorkSaturday.Name = "chkWorkSaturday"
        Me.chkWorkSaturday.Size = New System.Drawing.Size(120, 20)
        Me.chkWorkSaturday.TabIndex = 405
        Me.chkWorkSaturday.Text = "Saturday"
        '
        'chkAllDays
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 10.0!
        Appearance26.ForeColor = System.Drawing.Color.DimGray
        Me.chkAllDays.Appearance = Appearance26
        Me.chkAllDays.BackColor = System.Drawing.Color.White
        Me.chkAllDays.Location = New System.Drawing.Point(24, 128)
        Me.chkAllDays.Name = "chkAllDays"
        Me.chkAllDays.Size = New System.Drawing.Size(80, 20)
        Me.chkAllDays.TabIndex = 406
        Me.chkAllDays.Text = "All Days"
        '
        'lblID
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance27.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance27
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(40, 88)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(120, 16)
        Me.lblID.TabIndex = 408
        Me.lblID.Text = "Pay Grade:"
        '
        'cmbPayGrade
        '
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPayGrade.Appearance = Appearance28
        Me.cmbPayGrade.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPayGrade.ButtonAppearance = Appearance29
        Me.cmbPayGrade.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbPayGrade.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayGrade.Location = New System.Drawing.Point(176, 88)
        Me.cmbPayGrade.Name = "cmbPayGrade"
        Me.cmbPayGrade.Size = New System.Drawing.Size(232, 22)
        Me.cmbPayGrade.TabIndex = 407
        Me.cmbPayGrade.TabStop = False
        Me.cmbPayGrade.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmJobPayrollDetailEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 308)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmbPayGrade)
        Me.Controls.Add(Me.chkAllDays)
        Me.Controls.Add(Me.chkWorkSaturday)
        Me.Controls.Add(Me.chkWorkFriday)
        Me.Controls.Add(Me.chkWorkThursday)
        Me.Controls.Add(Me.chkWorkWednesday)
        Me.Controls.Add(Me.chkWorkTuesday)
        Me.Controls.Add(Me.chkWorkMonday)
        Me.Controls.Add(Me.chkWorkSunday)
        Me.Controls.Add(Me.lblEndLabel)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblBackGround)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJobPayrollDetailEdit"
        Me.Text = "Edit Job Assignment"
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkSunday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkMonday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkTuesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkWednesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkThursday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkFriday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkSaturday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
