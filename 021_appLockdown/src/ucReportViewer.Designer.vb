<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucReportViewer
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
   Friend WithEvents Viewer1 As GrapeCity.ActiveReports.Viewer.Win.Viewer
   Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
   Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
   Friend WithEvents cmdExport As Infragistics.Win.Misc.UltraButton

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
      Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
      Me.Viewer1 = New GrapeCity.ActiveReports.Viewer.Win.Viewer()
      Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
      Me.Fill_Panel = New System.Windows.Forms.Panel()
      Me.cmdExport = New Infragistics.Win.Misc.UltraButton()
      Me.Fill_Panel.SuspendLayout()
      Me.SuspendLayout()
      '
      'Viewer1
      '
      Me.Viewer1.AllowSplitter = False
      Me.Viewer1.BackColor = System.Drawing.SystemColors.Control
      Me.Viewer1.CurrentPage = 0
      Me.Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Viewer1.Location = New System.Drawing.Point(0, 0)
      Me.Viewer1.Name = "Viewer1"
      Me.Viewer1.PreviewPages = 0
      Me.Viewer1.Sidebar.ParametersPanel.ContextMenu = Nothing
      Me.Viewer1.Sidebar.ParametersPanel.Width = 200
      Me.Viewer1.Sidebar.SearchPanel.ContextMenu = Nothing
      Me.Viewer1.Sidebar.SearchPanel.Width = 200
      Me.Viewer1.Sidebar.ThumbnailsPanel.ContextMenu = Nothing
      Me.Viewer1.Sidebar.ThumbnailsPanel.Width = 200
      Me.Viewer1.Sidebar.ThumbnailsPanel.Zoom = 0.1R
      Me.Viewer1.Sidebar.TocPanel.ContextMenu = Nothing
      Me.Viewer1.Sidebar.TocPanel.Expanded = True
      Me.Viewer1.Sidebar.TocPanel.Text = "Contents"
      Me.Viewer1.Sidebar.TocPanel.Width = 200
      Me.Viewer1.Sidebar.Width = 200
      Me.Viewer1.Size = New System.Drawing.Size(728, 456)
      Me.Viewer1.TabIndex = 0
      Me.Viewer1.TabStop = False
      '
      'cmdClose
      '
      Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance11.BackColor = System.Drawing.Color.White
      Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
      Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
      Appearance11.Image = My.Resources.Resources.delete24
      Appearance11.ImageHAlign = Infragistics.Win.HAlign.Left
      Me.cmdClose.Appearance = Appearance11
      Me.cmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
      Me.cmdClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmdClose.Location = New System.Drawing.Point(648, 0)
      Me.cmdClose.Name = "cmdClose"
      Me.cmdClose.ShowFocusRect = False
      Me.cmdClose.Size = New System.Drawing.Size(80, 28)
      Me.cmdClose.TabIndex = 2
      Me.cmdClose.Text = "Close"
      Me.cmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'Fill_Panel
      '
      Me.Fill_Panel.Controls.Add(Me.cmdExport)
      Me.Fill_Panel.Controls.Add(Me.cmdClose)
      Me.Fill_Panel.Controls.Add(Me.Viewer1)
      Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
      Me.Fill_Panel.Name = "Fill_Panel"
      Me.Fill_Panel.Size = New System.Drawing.Size(728, 456)
      Me.Fill_Panel.TabIndex = 3
      '
      'cmdExport
      '
      Appearance12.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
      Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(220, Byte), Integer))
      Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
      Appearance12.Image = My.Resources.Resources.disk_blue
      Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
      Me.cmdExport.Appearance = Appearance12
      Me.cmdExport.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(220, Byte), Integer))
      Me.cmdExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
      Me.cmdExport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmdExport.Location = New System.Drawing.Point(2, 2)
      Me.cmdExport.Name = "cmdExport"
      Me.cmdExport.ShowFocusRect = False
      Me.cmdExport.ShowOutline = False
      Me.cmdExport.Size = New System.Drawing.Size(26, 24)
      Me.cmdExport.TabIndex = 284
      Me.cmdExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'ucReportViewer
      '
      Me.Controls.Add(Me.Fill_Panel)
      Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Name = "ucReportViewer"
      Me.Size = New System.Drawing.Size(728, 456)
      Me.Fill_Panel.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub

End Class
