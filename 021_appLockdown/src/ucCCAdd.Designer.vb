<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCCAdd
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents EPError As System.Windows.Forms.ErrorProvider
    Friend WithEvents nmAmount As appLockdown.ucIntegerEdit
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkWindowReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblSiteName As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ucCCAdd))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New appLockdown.ucIntegerEdit()
        Me.components = New System.ComponentModel.Container()
        Me.EPError = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWindowReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblSiteName = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblComment
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(211, Byte), Integer))
        Appearance9.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblComment.Appearance = Appearance9
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.Location = New System.Drawing.Point(16, 96)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(96, 23)
        Me.lblComment.TabIndex = 114
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance13
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(112, 80)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(480, 72)
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtComment.TabIndex = 3
        '
        'lblAmount
        '
        Me.lblAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(211, Byte), Integer))
        Appearance12.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Center
        Me.lblAmount.Appearance = Appearance12
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(512, 8)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(80, 23)
        Me.lblAmount.TabIndex = 150
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.TextHAlign = Infragistics.Win.HAlign.Right
        Me.nmAmount.Appearance = Appearance6
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(488, 32)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.TabIndex = 2
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.Value = CType(0, Long)
        '
        'EPError
        '
        Me.EPError.ContainerControl = Me
        Me.EPError.Icon = CType(resources.GetObject("EPError.Icon"), System.Drawing.Icon)
        '
        'UltraLabel1
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(211, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance2
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 165)
        Me.UltraLabel1.TabIndex = 153
        '
        'chkWindowReceipt
        '
        Me.chkWindowReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(211, Byte), Integer))
        appearance15.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        appearance15.FontData.Name = "Arial"
        appearance15.FontData.SizeInPoints = 8.0!
        Me.chkWindowReceipt.Appearance = appearance15
        Me.chkWindowReceipt.BackColor = System.Drawing.Color.Transparent
        Me.chkWindowReceipt.Location = New System.Drawing.Point(488, 64)
        Me.chkWindowReceipt.Name = "chkWindowReceipt"
        Me.chkWindowReceipt.Size = New System.Drawing.Size(104, 16)
        Me.chkWindowReceipt.TabIndex = 154
        Me.chkWindowReceipt.TabStop = False
        Me.chkWindowReceipt.Text = "Window Receipt"
        Me.chkWindowReceipt.Visible = False
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblSiteName)
        Me.Fill_Panel.Controls.Add(Me.chkWindowReceipt)
        Me.Fill_Panel.Controls.Add(Me.nmAmount)
        Me.Fill_Panel.Controls.Add(Me.lblAmount)
        Me.Fill_Panel.Controls.Add(Me.lblComment)
        Me.Fill_Panel.Controls.Add(Me.txtComment)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(608, 165)
        Me.Fill_Panel.TabIndex = 155
        '
        'lblSiteName
        '
        appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(211, Byte), Integer))
        appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblSiteName.Appearance = appearance7
        Me.lblSiteName.BackColor = System.Drawing.Color.Transparent
        Me.lblSiteName.Font = New System.Drawing.Font("Arial Black", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.Location = New System.Drawing.Point(8, 8)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Size = New System.Drawing.Size(392, 32)
        Me.lblSiteName.TabIndex = 155
        Me.lblSiteName.Text = "Credit Card Payment"
        '
        'ucCCAdd
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucCCAdd"
        Me.Size = New System.Drawing.Size(608, 165)
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
