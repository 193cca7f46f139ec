<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucJobAssignmentKiosk
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblModeText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBarcode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridJobs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignmentID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobName", 0)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentName", 1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobStatus", 2)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceHeader As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.lblBarcode = New Infragistics.Win.Misc.UltraLabel()
        Me.lblModeText = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.gridJobs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance11
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(900, 600)
        Me.lblBackground.TabIndex = 276
        '
        'txtBarcode
        '
        Me.txtBarcode.AcceptsReturn = True
        Me.txtBarcode.AcceptsTab = True
        Me.txtBarcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtBarcode.Location = New System.Drawing.Point(96, 112)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBarcode.Size = New System.Drawing.Size(792, 22)
        Me.txtBarcode.TabIndex = 287
        Me.txtBarcode.Text = ""
        '
        'lblBarcode
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Me.lblBarcode.Appearance = Appearance2
        Me.lblBarcode.BackColor = System.Drawing.Color.White
        Me.lblBarcode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarcode.Location = New System.Drawing.Point(10, 112)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(80, 21)
        Me.lblBarcode.TabIndex = 286
        Me.lblBarcode.Text = "Barcode:"
        '
        'lblModeText
        '
        Me.lblModeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.Crimson
        Me.lblModeText.Appearance = Appearance8
        Me.lblModeText.BackColor = System.Drawing.Color.Transparent
        Me.lblModeText.Font = New System.Drawing.Font("Arial", 26.0!, System.Drawing.FontStyle.Bold)
        Me.lblModeText.Location = New System.Drawing.Point(8, 56)
        Me.lblModeText.Name = "lblModeText"
        Me.lblModeText.Size = New System.Drawing.Size(880, 40)
        Me.lblModeText.TabIndex = 289
        Me.lblModeText.Text = "Job Name - Job Pay Grade"
        '
        'lblTitle
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
        Me.lblTitle.Appearance = Appearance3
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(176, 24)
        Me.lblTitle.TabIndex = 288
        Me.lblTitle.Text = "Payroll Check-in"
        '
        'gridJobs
        '
        Me.gridJobs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridJobs.Cursor = System.Windows.Forms.Cursors.Default
        Appearance5.BackColor = System.Drawing.Color.White
        Me.gridJobs.DisplayLayout.Appearance = Appearance5
        Me.gridJobs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn27.Header.Caption = "Job"
        UltraGridColumn27.Header.VisiblePosition = 2
        UltraGridColumn27.MaxWidth = 340
        UltraGridColumn27.MinWidth = 340
        UltraGridColumn27.Width = 340
        UltraGridColumn5.Header.Caption = "Resident"
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridColumn5.MinWidth = 340
        UltraGridColumn5.Width = 368
        UltraGridColumn3.Header.Caption = "Status"
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.MaxWidth = 170
        UltraGridColumn3.MinWidth = 170
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn27, UltraGridColumn5, UltraGridColumn3})
        Me.gridJobs.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.gridJobs.DisplayLayout.Override.CardAreaAppearance = Appearance12
        AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        AppearanceHeader.FontData.BoldAsString = "True"
        AppearanceHeader.FontData.Name = "Arial"
        AppearanceHeader.FontData.SizeInPoints = 10.0!
        AppearanceHeader.ForeColor = System.Drawing.Color.White
        AppearanceHeader.TextHAlign = Infragistics.Win.HAlign.Center
        Me.gridJobs.DisplayLayout.Override.HeaderAppearance = AppearanceHeader
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridJobs.DisplayLayout.Override.RowAlternateAppearance = Appearance1
        Appearance4.BorderColor = System.Drawing.Color.LightGray
        Appearance4.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.gridJobs.DisplayLayout.Override.RowAppearance = Appearance4
        Me.gridJobs.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance6.BorderColor = System.Drawing.Color.Black
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.gridJobs.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance9
        Me.gridJobs.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridJobs.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridJobs.Location = New System.Drawing.Point(8, 144)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.Size = New System.Drawing.Size(880, 448)
        Me.gridJobs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridJobs.TabIndex = 302
        Me.gridJobs.TabStop = False
        '
        'ucJobAssignmentKiosk
        '
        Me.Controls.Add(Me.gridJobs)
        Me.Controls.Add(Me.lblModeText)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.lblBackground)
        Me.Name = "ucJobAssignmentKiosk"
        Me.Size = New System.Drawing.Size(900, 600)
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
