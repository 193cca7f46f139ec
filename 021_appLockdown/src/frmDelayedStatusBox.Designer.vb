<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDelayedStatusBox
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
    Friend WithEvents cmdOk As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents timTimeout As System.Windows.Forms.Timer
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents picWarn As Infragistics.Win.UltraWinEditors.UltraPictureBox


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDelayedStatusBox))
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cmdOk = New Infragistics.Win.Misc.UltraButton()
        Me.timTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.picWarn = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.DimGray
        Me.lblMessage.Location = New System.Drawing.Point(8, 64)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(416, 64)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "Lockdown Resident Banking"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOk.Appearance = Appearance5
        Me.cmdOk.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.cmdOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOk.Location = New System.Drawing.Point(152, 144)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(128, 45)
        Me.cmdOk.TabIndex = 342
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdOk.Visible = False
        '
        'timTimeout
        '
        Me.timTimeout.Interval = 60000
        '
        'picWarn
        '
        Appearance1.AlphaLevel = CType(255, Short)
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.picWarn.Appearance = Appearance1
        Me.picWarn.BackColor = System.Drawing.Color.Transparent
        Me.picWarn.BorderShadowColor = System.Drawing.Color.Empty
        Me.picWarn.BorderShadowDepth = CType(0, Byte)
        Me.picWarn.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.picWarn.DrawBorderShadow = True
        Me.picWarn.Image = CType(resources.GetObject("picWarn.Image"), Object)
        Me.picWarn.ImageTransparentColor = System.Drawing.Color.White
        Me.picWarn.Location = New System.Drawing.Point(184, 8)
        Me.picWarn.Name = "picWarn"
        Me.picWarn.Size = New System.Drawing.Size(48, 48)
        Me.picWarn.TabIndex = 343
        '
        'frmDelayedStatusBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 204)
        Me.ControlBox = False
        Me.Controls.Add(Me.picWarn)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblMessage)
        Me.MaximizeBox = False
        Me.Name = "frmDelayedStatusBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDelaydStatusBox"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
