<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomResidentImport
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

    Friend WithEvents lbResidentFields As System.Windows.Forms.ListBox
    Friend WithEvents lbFileFields As System.Windows.Forms.ListBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lbResidentFields = New System.Windows.Forms.ListBox
        Me.lbFileFields = New System.Windows.Forms.ListBox
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdMap = New Infragistics.Win.Misc.UltraButton
        Me.cmdImport = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'lbResidentFields
        '
        Me.lbResidentFields.Location = New System.Drawing.Point(56, 48)
        Me.lbResidentFields.Name = "lbResidentFields"
        Me.lbResidentFields.Size = New System.Drawing.Size(184, 95)
        Me.lbResidentFields.TabIndex = 0
        '
        'lbFileFields
        '
        Me.lbFileFields.Location = New System.Drawing.Point(272, 48)
        Me.lbFileFields.Name = "lbFileFields"
        Me.lbFileFields.Size = New System.Drawing.Size(192, 95)
        Me.lbFileFields.TabIndex = 1
        '
        'UltraLabel2
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(488, 194)
        Me.UltraLabel2.TabIndex = 297
        '
        'cmdMap
        '
        Me.cmdMap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdMap.Appearance = Appearance1
        Me.cmdMap.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdMap.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMap.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdMap.Location = New System.Drawing.Point(200, 16)
        Me.cmdMap.Name = "cmdMap"
        Me.cmdMap.Size = New System.Drawing.Size(96, 27)
        Me.cmdMap.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdMap.TabIndex = 300
        Me.cmdMap.Text = "Map"
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdImport.Appearance = Appearance2
        Me.cmdImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdImport.Location = New System.Drawing.Point(208, 152)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(96, 27)
        Me.cmdImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdImport.TabIndex = 301
        Me.cmdImport.Text = "Import"
        '
        'frmCustomResidentImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(488, 194)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.cmdMap)
        Me.Controls.Add(Me.lbFileFields)
        Me.Controls.Add(Me.lbResidentFields)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmCustomResidentImport"
        Me.Text = "frmCustomResidentImport"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdMap As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdImport As Infragistics.Win.Misc.UltraButton
End Class
