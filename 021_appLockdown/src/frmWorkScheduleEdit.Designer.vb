<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkScheduleEdit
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

    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmIn As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents tmOut As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtHoursWorked As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ucAccountFind1 As appLockdown.ucAccountFind
    Friend WithEvents lblCaseNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind2 As appLockdown.ucAccountFind
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkScheduleEdit))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.tmIn = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.tmOut = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtHoursWorked = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ucAccountFind1 = New appLockdown.ucAccountFind()
        Me.lblCaseNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind2 = New appLockdown.ucAccountFind()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        CType(Me.txtHoursWorked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcAccountFind2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(392, 182)
        Me.UltraLabel2.TabIndex = 344
        '
        'UltraLabel9
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Appearance2.TextVAlign = Infragistics.Win.VAlign.Top
        Me.UltraLabel9.Appearance = Appearance2
        Me.UltraLabel9.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel9.Location = New System.Drawing.Point(8, 64)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(72, 16)
        Me.UltraLabel9.TabIndex = 381
        Me.UltraLabel9.Text = "Time Out:"
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Appearance3.TextVAlign = Infragistics.Win.VAlign.Top
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel3.Location = New System.Drawing.Point(208, 88)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 16)
        Me.UltraLabel3.TabIndex = 380
        Me.UltraLabel3.Text = "Time In:"
        '
        'lblAmount
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblAmount.Appearance = Appearance4
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(8, 88)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(64, 24)
        Me.lblAmount.TabIndex = 379
        Me.lblAmount.Text = "Hours:"
        '
        'tmIn
        '
        Me.tmIn.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.tmIn.InputMask = "{LOC}hh:mm tt"
        Me.tmIn.Location = New System.Drawing.Point(280, 88)
        Me.tmIn.Name = "tmIn"
        Me.tmIn.Size = New System.Drawing.Size(80, 20)
        Me.tmIn.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmIn.TabIndex = 103
        Me.tmIn.Text = "11:59 PM"
        '
        'tmOut
        '
        Me.tmOut.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.tmOut.InputMask = "{LOC}hh:mm tt"
        Me.tmOut.Location = New System.Drawing.Point(96, 64)
        Me.tmOut.Name = "tmOut"
        Me.tmOut.Size = New System.Drawing.Size(80, 20)
        Me.tmOut.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.tmOut.TabIndex = 102
        Me.tmOut.Text = "11:59 PM"
        '
        'txtHoursWorked
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.txtHoursWorked.Appearance = Appearance5
        Me.txtHoursWorked.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHoursWorked.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHoursWorked.Location = New System.Drawing.Point(96, 88)
        Me.txtHoursWorked.MaxLength = 40
        Me.txtHoursWorked.Multiline = True
        Me.txtHoursWorked.Name = "txtHoursWorked"
        Me.txtHoursWorked.Size = New System.Drawing.Size(80, 22)
        Me.txtHoursWorked.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtHoursWorked.TabIndex = 384
        '
        'ucAccountFind1
        '
        Me.ucAccountFind1.AllowAllIDSearches = True
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ucAccountFind1.Appearance = Appearance6
        Me.ucAccountFind1.AutoSelectNextControl = True
        Me.ucAccountFind1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.SystemColors.Control
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ucAccountFind1.ButtonAppearance = Appearance7
        Me.ucAccountFind1.ContextMenuDisabled = False
        Me.ucAccountFind1.DisplayInactive = False
        Me.ucAccountFind1.DisplayMerged = False
        Me.ucAccountFind1.Enabled = False
        Me.ucAccountFind1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucAccountFind1.FuzzySearch = False
        Me.ucAccountFind1.Location = New System.Drawing.Point(96, 8)
        Me.ucAccountFind1.Name = "ucAccountFind1"
        Me.ucAccountFind1.ShowBondSiteFunds = False
        Me.ucAccountFind1.ShowBondsmen = False
        Me.ucAccountFind1.ShowDebitFunds = False
        Me.ucAccountFind1.ShowEmployers = False
        Me.ucAccountFind1.ShowFullMenu = True
        Me.ucAccountFind1.ShowResidents = True
        Me.ucAccountFind1.ShowSiteFunds = False
        Me.ucAccountFind1.Size = New System.Drawing.Size(280, 22)
        Me.ucAccountFind1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ucAccountFind1.TabIndex = 100
        '
        'lblCaseNumber
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblCaseNumber.Appearance = Appearance8
        Me.lblCaseNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaseNumber.Location = New System.Drawing.Point(8, 8)
        Me.lblCaseNumber.Name = "lblCaseNumber"
        Me.lblCaseNumber.Size = New System.Drawing.Size(104, 24)
        Me.lblCaseNumber.TabIndex = 386
        Me.lblCaseNumber.Text = "Resident:"
        '
        'UcAccountFind2
        '
        Me.UcAccountFind2.AllowAllIDSearches = True
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcAccountFind2.Appearance = Appearance9
        Me.UcAccountFind2.AutoSelectNextControl = True
        Me.UcAccountFind2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcAccountFind2.ButtonAppearance = Appearance10
        Me.UcAccountFind2.ContextMenuDisabled = False
        Me.UcAccountFind2.DisplayInactive = False
        Me.UcAccountFind2.DisplayMerged = False
        Me.UcAccountFind2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAccountFind2.FuzzySearch = False
        Me.UcAccountFind2.Location = New System.Drawing.Point(96, 32)
        Me.UcAccountFind2.Name = "UcAccountFind2"
        Me.UcAccountFind2.ShowBondSiteFunds = False
        Me.UcAccountFind2.ShowBondsmen = False
        Me.UcAccountFind2.ShowDebitFunds = False
        Me.UcAccountFind2.ShowEmployers = True
        Me.UcAccountFind2.ShowFullMenu = True
        Me.UcAccountFind2.ShowResidents = False
        Me.UcAccountFind2.ShowSiteFunds = False
        Me.UcAccountFind2.Size = New System.Drawing.Size(280, 22)
        Me.UcAccountFind2.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UcAccountFind2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UcAccountFind2.TabIndex = 101
        '
        'UltraLabel1
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance11
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel1.TabIndex = 388
        Me.UltraLabel1.Text = "Employer:"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.Image = resources.GetObject("Appearance12.Image")
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance12
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(64, 128)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSave.TabIndex = 105
        Me.cmdSave.Text = "Save"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance13.Image = resources.GetObject("Appearance13.Image")
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance13
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(240, 128)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CmdClose.TabIndex = 106
        Me.CmdClose.Text = "Close"
        '
        'picSearch
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picSearch.Appearance = Appearance14
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = resources.GetObject("picSearch.Image")
        Me.picSearch.Location = New System.Drawing.Point(376, 16)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 389
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance15
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance16
        DateButton1.Caption = "Today"
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance17.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance17
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(256, 64)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.TabIndex = 390
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        Me.dtEndDate.Visible = False
        '
        'frmWorkScheduleEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 182)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UcAccountFind2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.ucAccountFind1)
        Me.Controls.Add(Me.lblCaseNumber)
        Me.Controls.Add(Me.txtHoursWorked)
        Me.Controls.Add(Me.tmIn)
        Me.Controls.Add(Me.tmOut)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkScheduleEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Work Details"
        CType(Me.txtHoursWorked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
