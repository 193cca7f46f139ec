<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchOrderExport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtExportDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmdExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchOrderExport))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.dtExportDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdExport = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        CType(Me.dtExportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(280, 141)
        Me.UltraLabel1.TabIndex = 305
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtExportDate
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 9.75!
        Me.dtExportDate.Appearance = Appearance2
        Me.dtExportDate.DateButtons.Add(DateButton1)
        Me.dtExportDate.Location = New System.Drawing.Point(32, 52)
        Me.dtExportDate.Name = "dtExportDate"
        Me.dtExportDate.NonAutoSizeHeight = 23
        Me.dtExportDate.Size = New System.Drawing.Size(92, 21)
        Me.dtExportDate.TabIndex = 317
        '
        'UltraLabel2
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance3.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(20, 16)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(144, 24)
        Me.UltraLabel2.TabIndex = 321
        Me.UltraLabel2.Text = "Select a Date"
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdExport.Appearance = Appearance4
        Me.cmdExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ToolbarButton
        Me.cmdExport.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdExport.Location = New System.Drawing.Point(24, 92)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(96, 40)
        Me.cmdExport.TabIndex = 322
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = My.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ToolbarButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(160, 92)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 323
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmBatchOrderExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 141)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.dtExportDate)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmBatchOrderExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Batch Order Export"
        CType(Me.dtExportDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
