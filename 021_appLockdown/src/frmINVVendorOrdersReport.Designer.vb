<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINVVendorOrdersReport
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

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbVendors As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkVendorOrders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPurchaseOrders As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.cmbVendors = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkVendorOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPurchaseOrders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVendorOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPurchaseOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(368, 304)
        Me.UltraLabel1.TabIndex = 303
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance2
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 96)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(232, 24)
        Me.UltraLabel4.TabIndex = 307
        Me.UltraLabel4.Text = "Select the Period"
        '
        'cmbQuickDates
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance3
        Me.cmbQuickDates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbQuickDates.ButtonAppearance = Appearance4
        Me.cmbQuickDates.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(48, 128)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(264, 22)
        Me.cmbQuickDates.TabIndex = 304
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance11
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.SystemColors.Control
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance12
        Me.dtEndDate.DateButtons.Add(DateButton2)
        Appearance5.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance5
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(208, 160)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 306
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance6
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance7
        Me.dtStartDate.DateButtons.Add(DateButton1)
        Appearance8.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance8
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(48, 160)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 305
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance13.Image = My.Resources.Resources.monitor24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = Appearance13
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(16, 250)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 308
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance14.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance14.Image = My.Resources.Resources.delete24
        Appearance14.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance14
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(240, 250)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 310
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance18.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance18.Image = My.Resources.Resources.printer24
        Appearance18.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPrint.Appearance = Appearance18
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(128, 250)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 40)
        Me.cmdPrint.TabIndex = 309
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbVendors
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbVendors.Appearance = Appearance15
        Me.cmbVendors.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbVendors.ButtonAppearance = Appearance16
        Me.cmbVendors.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbVendors.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVendors.Location = New System.Drawing.Point(48, 64)
        Me.cmbVendors.Name = "cmbVendors"
        Me.cmbVendors.Size = New System.Drawing.Size(264, 22)
        Me.cmbVendors.TabIndex = 311
        Me.cmbVendors.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance17.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance17
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 24)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(232, 24)
        Me.UltraLabel2.TabIndex = 312
        Me.UltraLabel2.Text = "Select the Vendor"
        '
        'chkVendorOrders
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Arial"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVendorOrders.Appearance = Appearance9
        Me.chkVendorOrders.BackColor = System.Drawing.Color.White
        Me.chkVendorOrders.Checked = True
        Me.chkVendorOrders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVendorOrders.Location = New System.Drawing.Point(48, 216)
        Me.chkVendorOrders.Name = "chkVendorOrders"
        Me.chkVendorOrders.Size = New System.Drawing.Size(256, 20)
        Me.chkVendorOrders.TabIndex = 314
        Me.chkVendorOrders.Text = "Vendor Orders"
        '
        'chkPurchaseOrders
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 11.0!
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkPurchaseOrders.Appearance = Appearance10
        Me.chkPurchaseOrders.BackColor = System.Drawing.Color.White
        Me.chkPurchaseOrders.Checked = True
        Me.chkPurchaseOrders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPurchaseOrders.Location = New System.Drawing.Point(48, 192)
        Me.chkPurchaseOrders.Name = "chkPurchaseOrders"
        Me.chkPurchaseOrders.Size = New System.Drawing.Size(200, 20)
        Me.chkPurchaseOrders.TabIndex = 313
        Me.chkPurchaseOrders.Text = "Purchase Orders"
        '
        'frmINVVendorOrdersReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 304)
        Me.Controls.Add(Me.chkVendorOrders)
        Me.Controls.Add(Me.chkPurchaseOrders)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmbVendors)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cmbQuickDates)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmINVVendorOrdersReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vendor Orders Report"
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVendorOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPurchaseOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
