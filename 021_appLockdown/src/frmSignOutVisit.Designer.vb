<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSignOutVisit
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSignOutVisit))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblSignIn = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.timStartup = New System.Windows.Forms.Timer(Me.components)
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.tmEnd = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmStart = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblBackGround = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSignIn
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.lblSignIn.Appearance = Appearance1
        Me.lblSignIn.BackColor = System.Drawing.Color.Transparent
        Me.lblSignIn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignIn.Location = New System.Drawing.Point(24, 48)
        Me.lblSignIn.Name = "lblSignIn"
        Me.lblSignIn.Size = New System.Drawing.Size(104, 24)
        Me.lblSignIn.TabIndex = 296
        Me.lblSignIn.Text = "Sign-in Time:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(200, 128)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 48)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance3
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(48, 128)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 48)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        '
        'UltraLabel5
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(113, Byte), CType(142, Byte), CType(200, Byte))
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(144, 24)
        Me.UltraLabel5.TabIndex = 320
        Me.UltraLabel5.Text = "Edit Visit Time"
        '
        'tmEnd
        '
        Me.tmEnd.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmEnd.InputMask = "{LOC}hh:mm tt"
        Me.tmEnd.Location = New System.Drawing.Point(248, 84)
        Me.tmEnd.Name = "tmEnd"
        Me.tmEnd.Size = New System.Drawing.Size(80, 20)
        Me.tmEnd.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmEnd.SpinButtonStyle = Infragistics.Win.UIElementButtonStyle.[Default]
        Me.tmEnd.TabIndex = 1015
        Me.tmEnd.Text = "11:59 PM"
        '
        'tmStart
        '
        Me.tmStart.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.tmStart.InputMask = "{LOC}hh:mm tt"
        Me.tmStart.Location = New System.Drawing.Point(248, 44)
        Me.tmStart.Name = "tmStart"
        Me.tmStart.Size = New System.Drawing.Size(80, 20)
        Me.tmStart.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmStart.SpinButtonStyle = Infragistics.Win.UIElementButtonStyle.[Default]
        Me.tmStart.TabIndex = 1014
        Me.tmStart.Text = "12:00 AM"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.dtEndDate.Appearance = Appearance5
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance6
        DateButton1.Caption = "Today"
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance7.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance7
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(136, 84)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.TabIndex = 1012
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(127, Byte), CType(157, Byte), CType(185, Byte))
        Me.dtStartDate.Appearance = Appearance8
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance9
        DateButton2.Caption = "Today"
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Appearance10.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance10
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(136, 44)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.TabIndex = 1011
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'lblBackGround
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(75, Byte), CType(50, Byte))
        Me.lblBackGround.Appearance = Appearance11
        Me.lblBackGround.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackGround.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackGround.Location = New System.Drawing.Point(0, 0)
        Me.lblBackGround.Name = "lblBackGround"
        Me.lblBackGround.Size = New System.Drawing.Size(354, 207)
        Me.lblBackGround.TabIndex = 174
        '
        'UltraLabel1
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(241, Byte), CType(239, Byte), CType(226, Byte))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance12
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 88)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel1.TabIndex = 1016
        Me.UltraLabel1.Text = "Sign-Out Time:"
        '
        'frmSignOutVisit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 207)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.tmEnd)
        Me.Controls.Add(Me.tmStart)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblSignIn)
        Me.Controls.Add(Me.lblBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSignOutVisit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Visit Time"
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents timStartup As System.Windows.Forms.Timer
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSignIn As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblBackGround As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmEnd As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmStart As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
End Class
