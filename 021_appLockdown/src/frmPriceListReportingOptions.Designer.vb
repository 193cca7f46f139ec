<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPriceListReportingOptions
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

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel183 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel184 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmailTo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtEmailFrom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel182 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkPriceChangeReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel183 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel184 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEmailTo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtEmailFrom = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel182 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPriceChangeReport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.txtEmailTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPriceChangeReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(352, 212)
        Me.UltraLabel1.TabIndex = 0
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.Image = My.Resources.Resources.check24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(24, 150)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.Image = My.Resources.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.BackColorInternal = System.Drawing.Color.DarkSeaGreen
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(224, 150)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel183
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel183.Appearance = Appearance4
        Me.UltraLabel183.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel183.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel183.Location = New System.Drawing.Point(40, 104)
        Me.UltraLabel183.Name = "UltraLabel183"
        Me.UltraLabel183.Size = New System.Drawing.Size(56, 22)
        Me.UltraLabel183.TabIndex = 330
        Me.UltraLabel183.Text = "To:"
        '
        'UltraLabel184
        '
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel184.Appearance = Appearance9
        Me.UltraLabel184.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel184.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel184.Location = New System.Drawing.Point(40, 80)
        Me.UltraLabel184.Name = "UltraLabel184"
        Me.UltraLabel184.Size = New System.Drawing.Size(56, 22)
        Me.UltraLabel184.TabIndex = 329
        Me.UltraLabel184.Text = "From:"
        '
        'txtEmailTo
        '
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailTo.Appearance = Appearance10
        Me.txtEmailTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.txtEmailTo.Location = New System.Drawing.Point(112, 104)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.Size = New System.Drawing.Size(200, 22)
        Me.txtEmailTo.TabIndex = 328
        Me.txtEmailTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtEmailFrom
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtEmailFrom.Appearance = Appearance7
        Me.txtEmailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.txtEmailFrom.Location = New System.Drawing.Point(112, 80)
        Me.txtEmailFrom.Name = "txtEmailFrom"
        Me.txtEmailFrom.Size = New System.Drawing.Size(200, 22)
        Me.txtEmailFrom.TabIndex = 327
        Me.txtEmailFrom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel182
        '
        Appearance8.ForeColor = System.Drawing.Color.DarkGray
        Appearance8.TextHAlignAsString = "Center"
        Me.UltraLabel182.Appearance = Appearance8
        Me.UltraLabel182.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel182.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraLabel182.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel182.Location = New System.Drawing.Point(24, 56)
        Me.UltraLabel182.Name = "UltraLabel182"
        Me.UltraLabel182.Size = New System.Drawing.Size(296, 80)
        Me.UltraLabel182.TabIndex = 326
        Me.UltraLabel182.Text = "Email Settings"
        '
        'chkPriceChangeReport
        '
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPriceChangeReport.Appearance = Appearance6
        Me.chkPriceChangeReport.BackColor = System.Drawing.Color.Transparent
        Me.chkPriceChangeReport.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPriceChangeReport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPriceChangeReport.Location = New System.Drawing.Point(32, 24)
        Me.chkPriceChangeReport.Name = "chkPriceChangeReport"
        Me.chkPriceChangeReport.Size = New System.Drawing.Size(224, 20)
        Me.chkPriceChangeReport.TabIndex = 331
        Me.chkPriceChangeReport.Text = "Send Price Change Report"
        '
        'frmPriceListReportingOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(352, 212)
        Me.Controls.Add(Me.chkPriceChangeReport)
        Me.Controls.Add(Me.UltraLabel183)
        Me.Controls.Add(Me.UltraLabel184)
        Me.Controls.Add(Me.txtEmailTo)
        Me.Controls.Add(Me.txtEmailFrom)
        Me.Controls.Add(Me.UltraLabel182)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPriceListReportingOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Price List Reporting Options"
        CType(Me.txtEmailTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPriceChangeReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
End Class
