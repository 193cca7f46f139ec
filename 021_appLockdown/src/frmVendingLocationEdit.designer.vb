<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendingLocationEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.UcVendingLocationDetails1 = New appLockdown.ucVendingLocationDetails()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmCode = New appLockdown.ucIntegerEdit()
        Me.txtVendNumValue = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblRemove = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkEditName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLocationName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendNumValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOK.Appearance = Appearance1
        Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(179, 367)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "Save"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(581, 367)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcVendingLocationDetails1
        '
        Me.UcVendingLocationDetails1.Location = New System.Drawing.Point(179, 12)
        Me.UcVendingLocationDetails1.Name = "UcVendingLocationDetails1"
        Me.UcVendingLocationDetails1.Size = New System.Drawing.Size(688, 333)
        Me.UcVendingLocationDetails1.TabIndex = 307
        Me.UcVendingLocationDetails1.VendingLoc = Nothing
        '
        'UltraLabel4
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel4.Appearance = Appearance3
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 65)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(58, 21)
        Me.UltraLabel4.TabIndex = 362
        Me.UltraLabel4.Text = "Code:"
        '
        'UltraLabel2
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(879, 427)
        Me.UltraLabel2.TabIndex = 363
        '
        'UltraLabel1
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 93)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(58, 21)
        Me.UltraLabel1.TabIndex = 365
        Me.UltraLabel1.Text = "Vend #:"
        '
        'nmCode
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.TextHAlignAsString = "Center"
        Me.nmCode.Appearance = Appearance6
        Me.nmCode.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.nmCode.CurrencyDisplay = False
        Me.nmCode.DisplayZero = False
        Me.nmCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmCode.ForeColor = System.Drawing.Color.Black
        Me.nmCode.Location = New System.Drawing.Point(76, 62)
        Me.nmCode.MaxValue = 999999999999.0R
        Me.nmCode.MinValue = 0.0R
        Me.nmCode.Name = "nmCode"
        Me.nmCode.Size = New System.Drawing.Size(97, 22)
        Me.nmCode.TabIndex = 0
        Me.nmCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmCode.Value = CType(0, Long)
        '
        'txtVendNumValue
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtVendNumValue.Appearance = Appearance11
        Me.txtVendNumValue.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.txtVendNumValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendNumValue.Location = New System.Drawing.Point(76, 93)
        Me.txtVendNumValue.MaxLength = 50
        Me.txtVendNumValue.Name = "txtVendNumValue"
        Me.txtVendNumValue.Nullable = False
        Me.txtVendNumValue.Size = New System.Drawing.Size(97, 22)
        Me.txtVendNumValue.TabIndex = 1
        Me.txtVendNumValue.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblRemove
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblRemove.Appearance = Appearance12
        Me.lblRemove.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblRemove.HotTrackAppearance = Appearance18
        Me.lblRemove.Location = New System.Drawing.Point(12, 121)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(104, 24)
        Me.lblRemove.TabIndex = 368
        Me.lblRemove.Text = "Remove"
        Me.lblRemove.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lnkEditName
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance23.TextHAlignAsString = "Left"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lnkEditName.Appearance = Appearance23
        Me.lnkEditName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lnkEditName.HotTrackAppearance = Appearance21
        Me.lnkEditName.Location = New System.Drawing.Point(139, 34)
        Me.lnkEditName.Name = "lnkEditName"
        Me.lnkEditName.Size = New System.Drawing.Size(34, 24)
        Me.lnkEditName.TabIndex = 370
        Me.lnkEditName.Text = "Edit"
        Me.lnkEditName.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtLocationName
        '
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtLocationName.Appearance = Appearance22
        Me.txtLocationName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.txtLocationName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationName.Location = New System.Drawing.Point(12, 12)
        Me.txtLocationName.MaxLength = 50
        Me.txtLocationName.Name = "txtLocationName"
        Me.txtLocationName.Nullable = False
        Me.txtLocationName.Size = New System.Drawing.Size(161, 22)
        Me.txtLocationName.TabIndex = 371
        Me.txtLocationName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmVendingLocationEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 427)
        Me.Controls.Add(Me.txtLocationName)
        Me.Controls.Add(Me.lnkEditName)
        Me.Controls.Add(Me.lblRemove)
        Me.Controls.Add(Me.txtVendNumValue)
        Me.Controls.Add(Me.nmCode)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UcVendingLocationDetails1)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "frmVendingLocationEdit"
        Me.Text = "Vending Locations"
        CType(Me.nmCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendNumValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcVendingLocationDetails1 As appLockdown.ucVendingLocationDetails
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmCode As appLockdown.ucIntegerEdit
    Friend WithEvents txtVendNumValue As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblRemove As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkEditName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLocationName As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
