<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPerDiemEdit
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
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmbPerDiem As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblEndLabel As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbPerDiem = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblID = New Infragistics.Win.Misc.UltraLabel
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblEndLabel = New Infragistics.Win.Misc.UltraLabel
        CType(Me.cmbPerDiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.Resources.delete24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(232, 168)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = My.Resources.Resources.check24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(72, 168)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance2
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(400, 214)
        Me.UltraLabel1.TabIndex = 246
        '
        'cmbPerDiem
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbPerDiem.Appearance = Appearance8
        Me.cmbPerDiem.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbPerDiem.ButtonAppearance = Appearance9
        Me.cmbPerDiem.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbPerDiem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPerDiem.Location = New System.Drawing.Point(160, 32)
        Me.cmbPerDiem.Name = "cmbPerDiem"
        Me.cmbPerDiem.Size = New System.Drawing.Size(232, 22)
        Me.cmbPerDiem.TabIndex = 247
        Me.cmbPerDiem.TabStop = False
        Me.cmbPerDiem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance11
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.SystemColors.Control
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance12
        Me.dtStartDate.DateButtons.Add(DateButton1)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(160, 64)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dtStartDate.TabIndex = 293
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
        '
        'lblID
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblID.Appearance = Appearance4
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(24, 35)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(120, 16)
        Me.lblID.TabIndex = 294
        Me.lblID.Text = "Per Diem Paid By:"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance5
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance6
        Me.dtEndDate.DateButtons.Add(DateButton2)
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(160, 96)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dtEndDate.TabIndex = 295
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 2, 15, 0, 0, 0, 0)
        '
        'UltraLabel2
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 67)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(120, 16)
        Me.UltraLabel2.TabIndex = 296
        Me.UltraLabel2.Text = "Start:"
        '
        'lblEndLabel
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.lblEndLabel.Appearance = Appearance10
        Me.lblEndLabel.BackColorInternal = System.Drawing.Color.White
        Me.lblEndLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndLabel.Location = New System.Drawing.Point(24, 99)
        Me.lblEndLabel.Name = "lblEndLabel"
        Me.lblEndLabel.Size = New System.Drawing.Size(120, 16)
        Me.lblEndLabel.TabIndex = 297
        Me.lblEndLabel.Text = "End:"
        '
        'frmPerDiemEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.ClientSize = New System.Drawing.Size(400, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblEndLabel)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.cmbPerDiem)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPerDiemEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Per Diem"
        CType(Me.cmbPerDiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
