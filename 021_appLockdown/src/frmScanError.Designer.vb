<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanError
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents ErrorList As System.Windows.Forms.ListBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents RecStr As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents ExpSheet As System.Windows.Forms.Label
  Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
  Friend WithEvents CmdStop As Infragistics.Win.Misc.UltraButton
  Friend WithEvents cmdScan As Infragistics.Win.Misc.UltraButton
  Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
  'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanError))
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.ErrorList = New System.Windows.Forms.ListBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.RecStr = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.ExpSheet = New System.Windows.Forms.Label()
    Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
    Me.CmdStop = New Infragistics.Win.Misc.UltraButton()
    Me.cmdScan = New Infragistics.Win.Misc.UltraButton()
    Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Gray
    Me.Label1.Location = New System.Drawing.Point(80, 24)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(264, 23)
    Me.Label1.TabIndex = 5
    Me.Label1.Text = "Lockdown Scan Center"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
    Me.PictureBox1.TabIndex = 4
    Me.PictureBox1.TabStop = False
    '
    'ErrorList
    '
    Me.ErrorList.BackColor = System.Drawing.SystemColors.Window
    Me.ErrorList.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.ErrorList.Cursor = System.Windows.Forms.Cursors.Default
    Me.ErrorList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ErrorList.ForeColor = System.Drawing.Color.Gray
    Me.ErrorList.ItemHeight = 14
    Me.ErrorList.Location = New System.Drawing.Point(112, 168)
    Me.ErrorList.Name = "ErrorList"
    Me.ErrorList.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ErrorList.Size = New System.Drawing.Size(361, 56)
    Me.ErrorList.TabIndex = 15
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Gray
    Me.Label5.Location = New System.Drawing.Point(80, 144)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(264, 23)
    Me.Label5.TabIndex = 18
    Me.Label5.Text = "Scanning Errors:"
    '
    'RecStr
    '
    Me.RecStr.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RecStr.ForeColor = System.Drawing.Color.Gray
    Me.RecStr.Location = New System.Drawing.Point(80, 72)
    Me.RecStr.Name = "RecStr"
    Me.RecStr.Size = New System.Drawing.Size(376, 64)
    Me.RecStr.TabIndex = 20
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Gray
    Me.Label7.Location = New System.Drawing.Point(72, 272)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(112, 23)
    Me.Label7.TabIndex = 21
    Me.Label7.Text = "Expected Sheet:"
    Me.Label7.Visible = False
    '
    'ExpSheet
    '
    Me.ExpSheet.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ExpSheet.ForeColor = System.Drawing.Color.Gray
    Me.ExpSheet.Location = New System.Drawing.Point(184, 272)
    Me.ExpSheet.Name = "ExpSheet"
    Me.ExpSheet.Size = New System.Drawing.Size(136, 23)
    Me.ExpSheet.TabIndex = 22
    Me.ExpSheet.Visible = False
    '
    'cmdHelp
    '
    Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance3.BackColor = System.Drawing.Color.White
    Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
    Appearance3.Image = My.Resources.Resources.help2_24
    Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
    Me.cmdHelp.Appearance = Appearance3
    Me.cmdHelp.BackColorInternal = System.Drawing.Color.WhiteSmoke
    Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
    Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
    Me.cmdHelp.Location = New System.Drawing.Point(224, 240)
    Me.cmdHelp.Name = "cmdHelp"
    Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
    Me.cmdHelp.TabIndex = 174
    Me.cmdHelp.TabStop = False
    Me.cmdHelp.Text = "Help"
    Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'CmdStop
    '
    Me.CmdStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance1.BackColor = System.Drawing.Color.White
    Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
    Appearance1.Image = My.Resources.Resources._stop24
    Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
    Me.CmdStop.Appearance = Appearance1
    Me.CmdStop.BackColorInternal = System.Drawing.Color.WhiteSmoke
    Me.CmdStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
    Me.CmdStop.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdStop.ImageSize = New System.Drawing.Size(24, 24)
    Me.CmdStop.Location = New System.Drawing.Point(368, 240)
    Me.CmdStop.Name = "CmdStop"
    Me.CmdStop.Size = New System.Drawing.Size(96, 40)
    Me.CmdStop.TabIndex = 173
    Me.CmdStop.Text = "Stop"
    Me.CmdStop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'cmdScan
    '
    Me.cmdScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Appearance2.BackColor = System.Drawing.Color.White
    Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
    Appearance2.Image = My.Resources.Resources.check24
    Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
    Me.cmdScan.Appearance = Appearance2
    Me.cmdScan.BackColorInternal = System.Drawing.Color.WhiteSmoke
    Me.cmdScan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
    Me.cmdScan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdScan.ImageSize = New System.Drawing.Size(24, 24)
    Me.cmdScan.Location = New System.Drawing.Point(80, 240)
    Me.cmdScan.Name = "cmdScan"
    Me.cmdScan.Size = New System.Drawing.Size(96, 40)
    Me.cmdScan.TabIndex = 172
    Me.cmdScan.Text = "Scan"
    Me.cmdScan.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'UltraLabel1
    '
    Appearance4.BackColor = System.Drawing.Color.LightGray
    Appearance4.BackColor2 = System.Drawing.Color.White
    Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
    Me.UltraLabel1.Appearance = Appearance4
    Me.UltraLabel1.Location = New System.Drawing.Point(80, 40)
    Me.UltraLabel1.Name = "UltraLabel1"
    Me.UltraLabel1.Size = New System.Drawing.Size(376, 2)
    Me.UltraLabel1.TabIndex = 175
    '
    'frmScanError
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(544, 286)
    Me.Controls.Add(Me.UltraLabel1)
    Me.Controls.Add(Me.cmdHelp)
    Me.Controls.Add(Me.CmdStop)
    Me.Controls.Add(Me.cmdScan)
    Me.Controls.Add(Me.ExpSheet)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.RecStr)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.ErrorList)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.PictureBox1)
    Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Name = "frmScanError"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Scan Center"
    Me.TopMost = True
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
#End Region
End Class
