<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditPriority
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdGlobal As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFacility As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdStation As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdUser As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdGlobal = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFacility = New Infragistics.Win.Misc.UltraButton()
        Me.cmdStation = New Infragistics.Win.Misc.UltraButton()
        Me.cmdUser = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance17
        Me.lblBackground.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(144, 216)
        Me.lblBackground.TabIndex = 297
        '
        'cmdGlobal
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.Image = Global.appLockdown.My.Resources.Resources.earth24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdGlobal.Appearance = Appearance4
        Me.cmdGlobal.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdGlobal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGlobal.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdGlobal.Location = New System.Drawing.Point(8, 8)
        Me.cmdGlobal.Name = "cmdGlobal"
        Me.cmdGlobal.Size = New System.Drawing.Size(128, 40)
        Me.cmdGlobal.TabIndex = 300
        Me.cmdGlobal.Text = "Global"
        Me.cmdGlobal.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdFacility
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance22.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance22.Image = Global.appLockdown.My.Resources.Resources.factory24
        Appearance22.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdFacility.Appearance = Appearance22
        Me.cmdFacility.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdFacility.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFacility.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFacility.Location = New System.Drawing.Point(8, 48)
        Me.cmdFacility.Name = "cmdFacility"
        Me.cmdFacility.Size = New System.Drawing.Size(128, 40)
        Me.cmdFacility.TabIndex = 301
        Me.cmdFacility.Text = "Facility"
        Me.cmdFacility.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdStation
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.Image = Global.appLockdown.My.Resources.Resources.workstation2_24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdStation.Appearance = Appearance5
        Me.cmdStation.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdStation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStation.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdStation.Location = New System.Drawing.Point(8, 88)
        Me.cmdStation.Name = "cmdStation"
        Me.cmdStation.Size = New System.Drawing.Size(128, 40)
        Me.cmdStation.TabIndex = 302
        Me.cmdStation.Text = "Station"
        Me.cmdStation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdUser
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance12.Image = Global.appLockdown.My.Resources.Resources.businessman24
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.TextHAlignAsString = "Center"
        Me.cmdUser.Appearance = Appearance12
        Me.cmdUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUser.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdUser.Location = New System.Drawing.Point(8, 128)
        Me.cmdUser.Name = "cmdUser"
        Me.cmdUser.Size = New System.Drawing.Size(128, 40)
        Me.cmdUser.TabIndex = 303
        Me.cmdUser.Text = "User"
        Me.cmdUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdCancel
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = Global.appLockdown.My.Resources.Resources.delete24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.TextHAlignAsString = "Center"
        Me.cmdCancel.Appearance = Appearance1
        Me.cmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCancel.Location = New System.Drawing.Point(8, 168)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(128, 40)
        Me.cmdCancel.TabIndex = 304
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmEditPriority
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(144, 216)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdUser)
        Me.Controls.Add(Me.cmdStation)
        Me.Controls.Add(Me.cmdFacility)
        Me.Controls.Add(Me.cmdGlobal)
        Me.Controls.Add(Me.lblBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditPriority"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmEditPriority"
        Me.ResumeLayout(False)

    End Sub

End Class
