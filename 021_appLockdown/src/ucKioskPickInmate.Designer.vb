<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKioskPickInmate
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucKioskPickInmate))
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.num1 = New Infragistics.Win.Misc.UltraButton()
        Me.num2 = New Infragistics.Win.Misc.UltraButton()
        Me.num3 = New Infragistics.Win.Misc.UltraButton()
        Me.num4 = New Infragistics.Win.Misc.UltraButton()
        Me.num5 = New Infragistics.Win.Misc.UltraButton()
        Me.num6 = New Infragistics.Win.Misc.UltraButton()
        Me.num7 = New Infragistics.Win.Misc.UltraButton()
        Me.num8 = New Infragistics.Win.Misc.UltraButton()
        Me.num9 = New Infragistics.Win.Misc.UltraButton()
        Me.num0 = New Infragistics.Win.Misc.UltraButton()
        Me.keyDelete = New Infragistics.Win.Misc.UltraButton()
        Me.cmdEnter = New Infragistics.Win.Misc.UltraButton()
        Me.txtID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblID = New Infragistics.Win.Misc.UltraLabel()
        Me.timReset = New System.Windows.Forms.Timer(Me.components)
        Me.lblNewPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTypeInstruct = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.panelInfo = New System.Windows.Forms.Panel()
        Me.cmdPromptOK = New Infragistics.Win.Misc.UltraButton()
        Me.lblPanel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPanel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPanel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPanelTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdChangePassword = New Infragistics.Win.Misc.UltraButton()
        Me.lblHideStupidScrollArrows = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPassword
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance1.TextHAlignAsString = "Left"
        Me.lblPassword.Appearance = Appearance1
        Me.lblPassword.BackColorInternal = System.Drawing.Color.White
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblPassword.Location = New System.Drawing.Point(506, 192)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(304, 32)
        Me.lblPassword.TabIndex = 295
        Me.lblPassword.Text = "Enter Your Password"
        '
        'num1
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num1.Appearance = Appearance2
        Me.num1.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num1.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num1.ImageSize = New System.Drawing.Size(24, 24)
        Me.num1.Location = New System.Drawing.Point(528, 392)
        Me.num1.Name = "num1"
        Me.num1.ShowOutline = False
        Me.num1.Size = New System.Drawing.Size(72, 40)
        Me.num1.TabIndex = 296
        Me.num1.TabStop = False
        Me.num1.Text = "1"
        Me.num1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num2
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num2.Appearance = Appearance3
        Me.num2.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num2.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num2.ImageSize = New System.Drawing.Size(24, 24)
        Me.num2.Location = New System.Drawing.Point(616, 392)
        Me.num2.Name = "num2"
        Me.num2.ShowOutline = False
        Me.num2.Size = New System.Drawing.Size(72, 40)
        Me.num2.TabIndex = 297
        Me.num2.TabStop = False
        Me.num2.Text = "2"
        Me.num2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num3
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num3.Appearance = Appearance4
        Me.num3.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num3.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num3.ImageSize = New System.Drawing.Size(24, 24)
        Me.num3.Location = New System.Drawing.Point(704, 392)
        Me.num3.Name = "num3"
        Me.num3.ShowOutline = False
        Me.num3.Size = New System.Drawing.Size(72, 40)
        Me.num3.TabIndex = 298
        Me.num3.TabStop = False
        Me.num3.Text = "3"
        Me.num3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num4
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num4.Appearance = Appearance5
        Me.num4.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num4.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num4.ImageSize = New System.Drawing.Size(24, 24)
        Me.num4.Location = New System.Drawing.Point(528, 336)
        Me.num4.Name = "num4"
        Me.num4.ShowOutline = False
        Me.num4.Size = New System.Drawing.Size(72, 40)
        Me.num4.TabIndex = 299
        Me.num4.TabStop = False
        Me.num4.Text = "4"
        Me.num4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num5
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num5.Appearance = Appearance6
        Me.num5.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num5.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num5.ImageSize = New System.Drawing.Size(24, 24)
        Me.num5.Location = New System.Drawing.Point(616, 336)
        Me.num5.Name = "num5"
        Me.num5.ShowOutline = False
        Me.num5.Size = New System.Drawing.Size(72, 40)
        Me.num5.TabIndex = 300
        Me.num5.TabStop = False
        Me.num5.Text = "5"
        Me.num5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num6
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance7.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance7.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num6.Appearance = Appearance7
        Me.num6.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num6.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num6.ImageSize = New System.Drawing.Size(24, 24)
        Me.num6.Location = New System.Drawing.Point(704, 336)
        Me.num6.Name = "num6"
        Me.num6.ShowOutline = False
        Me.num6.Size = New System.Drawing.Size(72, 40)
        Me.num6.TabIndex = 301
        Me.num6.TabStop = False
        Me.num6.Text = "6"
        Me.num6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num7
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance8.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num7.Appearance = Appearance8
        Me.num7.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num7.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num7.ImageSize = New System.Drawing.Size(24, 24)
        Me.num7.Location = New System.Drawing.Point(528, 280)
        Me.num7.Name = "num7"
        Me.num7.ShowOutline = False
        Me.num7.Size = New System.Drawing.Size(72, 40)
        Me.num7.TabIndex = 302
        Me.num7.TabStop = False
        Me.num7.Text = "7"
        Me.num7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num8
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num8.Appearance = Appearance9
        Me.num8.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num8.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num8.ImageSize = New System.Drawing.Size(24, 24)
        Me.num8.Location = New System.Drawing.Point(616, 280)
        Me.num8.Name = "num8"
        Me.num8.ShowOutline = False
        Me.num8.Size = New System.Drawing.Size(72, 40)
        Me.num8.TabIndex = 303
        Me.num8.TabStop = False
        Me.num8.Text = "8"
        Me.num8.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num9
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance10.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num9.Appearance = Appearance10
        Me.num9.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num9.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num9.ImageSize = New System.Drawing.Size(24, 24)
        Me.num9.Location = New System.Drawing.Point(704, 280)
        Me.num9.Name = "num9"
        Me.num9.ShowOutline = False
        Me.num9.Size = New System.Drawing.Size(72, 40)
        Me.num9.TabIndex = 304
        Me.num9.TabStop = False
        Me.num9.Text = "9"
        Me.num9.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num0
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance11.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num0.Appearance = Appearance11
        Me.num0.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num0.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.num0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num0.ImageSize = New System.Drawing.Size(24, 24)
        Me.num0.Location = New System.Drawing.Point(528, 448)
        Me.num0.Name = "num0"
        Me.num0.ShowOutline = False
        Me.num0.Size = New System.Drawing.Size(160, 40)
        Me.num0.TabIndex = 305
        Me.num0.TabStop = False
        Me.num0.Text = "0"
        Me.num0.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'keyDelete
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance12.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance12.Image = My.Resources.arrow_left_green24
        Appearance12.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.keyDelete.Appearance = Appearance12
        Me.keyDelete.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.keyDelete.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.keyDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.keyDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.keyDelete.Location = New System.Drawing.Point(704, 448)
        Me.keyDelete.Name = "keyDelete"
        Me.keyDelete.Size = New System.Drawing.Size(72, 40)
        Me.keyDelete.TabIndex = 306
        Me.keyDelete.TabStop = False
        Me.keyDelete.Text = "Del"
        Me.keyDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdEnter
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance13.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance13.Image = My.Resources.arrow_right_green24
        Appearance13.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdEnter.Appearance = Appearance13
        Me.cmdEnter.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdEnter.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdEnter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnter.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdEnter.Location = New System.Drawing.Point(600, 504)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(112, 40)
        Me.cmdEnter.TabIndex = 308
        Me.cmdEnter.TabStop = False
        Me.cmdEnter.Text = "Enter"
        Me.cmdEnter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtID
        '
        Me.txtID.AcceptsReturn = True
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance14.BorderColor = System.Drawing.Color.White
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance14.TextHAlignAsString = "Center"
        Me.txtID.Appearance = Appearance14
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtID.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.txtID.Location = New System.Drawing.Point(528, 232)
        Me.txtID.Multiline = True
        Me.txtID.Name = "txtID"
        Me.txtID.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtID.Size = New System.Drawing.Size(248, 24)
        Me.txtID.TabIndex = 309
        Me.txtID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblID
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance15.BorderColor = System.Drawing.Color.White
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance15.TextHAlignAsString = "Left"
        Me.lblID.Appearance = Appearance15
        Me.lblID.BackColorInternal = System.Drawing.Color.White
        Me.lblID.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblID.Location = New System.Drawing.Point(480, 192)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(368, 32)
        Me.lblID.TabIndex = 310
        Me.lblID.Text = "Enter Your ID to Continue"
        '
        'timReset
        '
        Me.timReset.Enabled = True
        Me.timReset.Interval = 30000
        '
        'lblNewPassword
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance16.TextHAlignAsString = "Center"
        Me.lblNewPassword.Appearance = Appearance16
        Me.lblNewPassword.BackColorInternal = System.Drawing.Color.White
        Me.lblNewPassword.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblNewPassword.Location = New System.Drawing.Point(464, 96)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(368, 128)
        Me.lblNewPassword.TabIndex = 311
        Me.lblNewPassword.Text = "Create a new 4 digit Password.  You will need this password each time you place an order."
        Me.lblNewPassword.Visible = False
        '
        'UltraLabel1
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance17.TextHAlignAsString = "Center"
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 34.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(304, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(712, 72)
        Me.UltraLabel1.TabIndex = 312
        Me.UltraLabel1.Text = "Commissary Ordering System"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(123, 162, 231)
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(99, 117, 214)
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel4.Appearance = Appearance18
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(304, 768)
        Me.UltraLabel4.TabIndex = 313
        '
        'lblTypeInstruct
        '
        Appearance19.BackColor = System.Drawing.Color.FromArgb(123, 162, 231)
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(99, 117, 214)
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.TextHAlignAsString = "Center"
        Me.lblTypeInstruct.Appearance = Appearance19
        Me.lblTypeInstruct.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTypeInstruct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeInstruct.Location = New System.Drawing.Point(36, 272)
        Me.lblTypeInstruct.Name = "lblTypeInstruct"
        Me.lblTypeInstruct.Size = New System.Drawing.Size(232, 40)
        Me.lblTypeInstruct.TabIndex = 314
        Me.lblTypeInstruct.Text = "Type your ID number and touch Enter."
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(123, 162, 231)
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(99, 117, 214)
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.ForeColor = System.Drawing.Color.White
        Me.UltraLabel5.Appearance = Appearance20
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(32, 392)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(232, 40)
        Me.UltraLabel5.TabIndex = 316
        '
        'UltraLabel6
        '
        Appearance21.BackColor = System.Drawing.Color.FromArgb(123, 162, 231)
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(99, 117, 214)
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.TextHAlignAsString = "Center"
        Me.UltraLabel6.Appearance = Appearance21
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(36, 400)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(232, 56)
        Me.UltraLabel6.TabIndex = 317
        Me.UltraLabel6.Text = "Touch the Del button to clear the last number entered."
        '
        'panelInfo
        '
        Me.panelInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelInfo.Controls.Add(Me.cmdPromptOK)
        Me.panelInfo.Controls.Add(Me.lblPanel2)
        Me.panelInfo.Controls.Add(Me.lblPanel3)
        Me.panelInfo.Controls.Add(Me.lblPanel1)
        Me.panelInfo.Controls.Add(Me.lblPanelTitle)
        Me.panelInfo.Location = New System.Drawing.Point(344, 88)
        Me.panelInfo.Name = "panelInfo"
        Me.panelInfo.Size = New System.Drawing.Size(608, 536)
        Me.panelInfo.TabIndex = 318
        Me.panelInfo.Visible = False
        '
        'cmdPromptOK
        '
        Me.cmdPromptOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance22.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance22.Image = My.Resources.check24
        Appearance22.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdPromptOK.Appearance = Appearance22
        Me.cmdPromptOK.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdPromptOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPromptOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPromptOK.Location = New System.Drawing.Point(256, 480)
        Me.cmdPromptOK.Name = "cmdPromptOK"
        Me.cmdPromptOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdPromptOK.TabIndex = 316
        Me.cmdPromptOK.Text = "OK"
        Me.cmdPromptOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPanel2
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance23.TextHAlignAsString = "Center"
        Me.lblPanel2.Appearance = Appearance23
        Me.lblPanel2.BackColorInternal = System.Drawing.Color.White
        Me.lblPanel2.Font = New System.Drawing.Font("Arial", 14.75!, System.Drawing.FontStyle.Bold)
        Me.lblPanel2.Location = New System.Drawing.Point(8, 176)
        Me.lblPanel2.Name = "lblPanel2"
        Me.lblPanel2.Size = New System.Drawing.Size(592, 48)
        Me.lblPanel2.TabIndex = 315
        Me.lblPanel2.Text = "Your password must be four digits long."
        '
        'lblPanel3
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance24.TextHAlignAsString = "Center"
        Me.lblPanel3.Appearance = Appearance24
        Me.lblPanel3.BackColorInternal = System.Drawing.Color.White
        Me.lblPanel3.Font = New System.Drawing.Font("Arial", 14.75!, System.Drawing.FontStyle.Bold)
        Me.lblPanel3.Location = New System.Drawing.Point(8, 224)
        Me.lblPanel3.Name = "lblPanel3"
        Me.lblPanel3.Size = New System.Drawing.Size(592, 56)
        Me.lblPanel3.TabIndex = 314
        Me.lblPanel3.Text = "You will need this password every time you order."
        '
        'lblPanel1
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance25.TextHAlignAsString = "Center"
        Me.lblPanel1.Appearance = Appearance25
        Me.lblPanel1.BackColorInternal = System.Drawing.Color.White
        Me.lblPanel1.Font = New System.Drawing.Font("Arial", 14.75!, System.Drawing.FontStyle.Bold)
        Me.lblPanel1.Location = New System.Drawing.Point(8, 128)
        Me.lblPanel1.Name = "lblPanel1"
        Me.lblPanel1.Size = New System.Drawing.Size(592, 48)
        Me.lblPanel1.TabIndex = 313
        Me.lblPanel1.Text = "You can now create a new password."
        '
        'lblPanelTitle
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance26.TextHAlignAsString = "Center"
        Me.lblPanelTitle.Appearance = Appearance26
        Me.lblPanelTitle.BackColorInternal = System.Drawing.Color.White
        Me.lblPanelTitle.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblPanelTitle.Location = New System.Drawing.Point(104, 24)
        Me.lblPanelTitle.Name = "lblPanelTitle"
        Me.lblPanelTitle.Size = New System.Drawing.Size(416, 72)
        Me.lblPanelTitle.TabIndex = 312
        Me.lblPanelTitle.Text = "Password Creation"
        '
        'cmdChangePassword
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance27.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance27.Image = resources.GetObject("Appearance27.Image")
        Appearance27.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdChangePassword.Appearance = Appearance27
        Me.cmdChangePassword.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdChangePassword.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdChangePassword.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangePassword.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdChangePassword.Location = New System.Drawing.Point(88, 688)
        Me.cmdChangePassword.Name = "cmdChangePassword"
        Me.cmdChangePassword.Size = New System.Drawing.Size(128, 48)
        Me.cmdChangePassword.TabIndex = 319
        Me.cmdChangePassword.TabStop = False
        Me.cmdChangePassword.Text = "Change Password"
        Me.cmdChangePassword.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblHideStupidScrollArrows
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance28.TextHAlignAsString = "Left"
        Me.lblHideStupidScrollArrows.Appearance = Appearance28
        Me.lblHideStupidScrollArrows.BackColorInternal = System.Drawing.Color.White
        Me.lblHideStupidScrollArrows.Font = New System.Drawing.Font("Arial", 14.75!, System.Drawing.FontStyle.Bold)
        Me.lblHideStupidScrollArrows.Location = New System.Drawing.Point(752, 216)
        Me.lblHideStupidScrollArrows.Name = "lblHideStupidScrollArrows"
        Me.lblHideStupidScrollArrows.Size = New System.Drawing.Size(32, 48)
        Me.lblHideStupidScrollArrows.TabIndex = 320
        '
        'UltraLabel7
        '
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.Color.DarkGray
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.UltraLabel7.Appearance = Appearance29
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Gainsboro
        Me.UltraLabel7.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.ImageTransparentColor = System.Drawing.Color.White
        Me.UltraLabel7.Location = New System.Drawing.Point(516, 266)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(272, 286)
        Me.UltraLabel7.TabIndex = 321
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance30.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance30.Image = My.Resources.delete24
        Appearance30.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdCancel.Appearance = Appearance30
        Me.CmdCancel.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdCancel.Location = New System.Drawing.Point(912, 680)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 40)
        Me.CmdCancel.TabIndex = 322
        Me.CmdCancel.Text = "Cancel"
        Me.CmdCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel13
        '
        Appearance31.BackColor = System.Drawing.Color.FromArgb(99, 117, 214)
        Appearance31.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.TextHAlignAsString = "Center"
        Me.UltraLabel13.Appearance = Appearance31
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(36, 360)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(232, 1)
        Me.UltraLabel13.TabIndex = 323
        '
        'ucKioskPickInmate
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.cmdChangePassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.lblTypeInstruct)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.keyDelete)
        Me.Controls.Add(Me.num0)
        Me.Controls.Add(Me.num9)
        Me.Controls.Add(Me.num8)
        Me.Controls.Add(Me.num7)
        Me.Controls.Add(Me.num6)
        Me.Controls.Add(Me.num5)
        Me.Controls.Add(Me.num4)
        Me.Controls.Add(Me.num3)
        Me.Controls.Add(Me.num2)
        Me.Controls.Add(Me.num1)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.panelInfo)
        Me.Controls.Add(Me.lblHideStupidScrollArrows)
        Me.Controls.Add(Me.txtID)
        Me.Name = "ucKioskPickInmate"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelInfo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents num1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num8 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num9 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num0 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents keyDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdEnter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timReset As System.Windows.Forms.Timer
    Friend WithEvents lblNewPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panelInfo As System.Windows.Forms.Panel
    Friend WithEvents lblPanelTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPanel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPanel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPanel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdPromptOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdChangePassword As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblHideStupidScrollArrows As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTypeInstruct As Infragistics.Win.Misc.UltraLabel
End Class
