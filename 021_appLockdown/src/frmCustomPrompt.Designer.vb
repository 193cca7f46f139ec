<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomPrompt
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.timTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMessageText = New Infragistics.Win.Misc.UltraLabel()
        Me.btnCustom1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnCustom2 = New Infragistics.Win.Misc.UltraButton()
        Me.btnCustom3 = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'timTimeout
        '
        Me.timTimeout.Interval = 1
        '
        'UltraLabel1
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance4
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(437, 184)
        Me.UltraLabel1.TabIndex = 8
        '
        'lblMessageText
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Appearance5.TextHAlignAsString = "Center"
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblMessageText.Appearance = Appearance5
        Me.lblMessageText.BackColorInternal = System.Drawing.Color.White
        Me.lblMessageText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblMessageText.Location = New System.Drawing.Point(21, 26)
        Me.lblMessageText.Name = "lblMessageText"
        Me.lblMessageText.Size = New System.Drawing.Size(396, 68)
        Me.lblMessageText.TabIndex = 251
        Me.lblMessageText.Text = "Lockdown has an available update and needs to restart.  Would you like to update " &
    "now?"
        '
        'btnCustom1
        '
        Me.btnCustom1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Me.btnCustom1.Appearance = Appearance7
        Me.btnCustom1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCustom1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCustom1.Location = New System.Drawing.Point(21, 122)
        Me.btnCustom1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCustom1.Name = "btnCustom1"
        Me.btnCustom1.Size = New System.Drawing.Size(120, 45)
        Me.btnCustom1.TabIndex = 252
        Me.btnCustom1.Text = "Wait 5 Mins"
        Me.btnCustom1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnCustom1.Visible = False
        '
        'btnCustom2
        '
        Me.btnCustom2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Me.btnCustom2.Appearance = Appearance2
        Me.btnCustom2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCustom2.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCustom2.Location = New System.Drawing.Point(161, 122)
        Me.btnCustom2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCustom2.Name = "btnCustom2"
        Me.btnCustom2.Size = New System.Drawing.Size(120, 45)
        Me.btnCustom2.TabIndex = 253
        Me.btnCustom2.Text = "Save"
        Me.btnCustom2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnCustom2.Visible = False
        '
        'btnCustom3
        '
        Me.btnCustom3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Me.btnCustom3.Appearance = Appearance6
        Me.btnCustom3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCustom3.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCustom3.Location = New System.Drawing.Point(301, 122)
        Me.btnCustom3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCustom3.Name = "btnCustom3"
        Me.btnCustom3.Size = New System.Drawing.Size(120, 45)
        Me.btnCustom3.TabIndex = 254
        Me.btnCustom3.Text = "Update Now"
        Me.btnCustom3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnCustom3.Visible = False
        '
        'frmCustomPrompt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(437, 184)
        Me.Controls.Add(Me.btnCustom3)
        Me.Controls.Add(Me.btnCustom2)
        Me.Controls.Add(Me.btnCustom1)
        Me.Controls.Add(Me.lblMessageText)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomPrompt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmRestoreSelect"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timTimeout As System.Windows.Forms.Timer
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMessageText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCustom1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCustom2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCustom3 As Infragistics.Win.Misc.UltraButton
End Class
