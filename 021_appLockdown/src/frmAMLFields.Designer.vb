<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAMLFields
    Inherits System.Windows.Forms.Form

    'Form override dispose to clean up component list.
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

    Friend WithEvents CmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSwipe As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblCardholderFirstName As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblBillingZip As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtSSN As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtDOB As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtBillingZip As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAMLFields))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSwipe = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtBillingAddress = New System.Windows.Forms.TextBox()
        Me.lblCardholderFirstName = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblBillingZip = New System.Windows.Forms.Label()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.lblSSN = New System.Windows.Forms.Label()
        Me.txtBillingZip = New System.Windows.Forms.TextBox()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSSN = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtDOB = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtBillingPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSwipe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdOK
        '
        Me.CmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = My.Resources.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdOK.Appearance = Appearance1
        Me.CmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdOK.Location = New System.Drawing.Point(108, 360)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.ShowFocusRect = False
        Me.CmdOK.ShowOutline = False
        Me.CmdOK.Size = New System.Drawing.Size(96, 40)
        Me.CmdOK.TabIndex = 7
        Me.CmdOK.Text = "OK"
        Me.CmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.White
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.DarkGray
        Me.lblMessage.Location = New System.Drawing.Point(16, 80)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(400, 23)
        Me.lblMessage.TabIndex = 233
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 231
        Me.PictureBox1.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.White
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.DarkGray
        Me.lblHeader.Location = New System.Drawing.Point(112, 16)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(264, 48)
        Me.lblHeader.TabIndex = 230
        Me.lblHeader.Text = "Enter Payer Details"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(479, 408)
        Me.Label2.TabIndex = 232
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSwipe
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSwipe.Appearance = Appearance2
        Me.txtSwipe.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSwipe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSwipe.Location = New System.Drawing.Point(-4, -5)
        Me.txtSwipe.MaxLength = 0
        Me.txtSwipe.Name = "txtSwipe"
        Me.txtSwipe.Nullable = False
        Me.txtSwipe.Size = New System.Drawing.Size(264, 22)
        Me.txtSwipe.TabIndex = 229
        Me.txtSwipe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(120, 88)
        Me.txtFirstName.MaxLength = 35
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(320, 20)
        Me.txtFirstName.TabIndex = 1
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Location = New System.Drawing.Point(120, 154)
        Me.txtBillingAddress.MaxLength = 75
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.Size = New System.Drawing.Size(320, 61)
        Me.txtBillingAddress.TabIndex = 3
        '
        'lblCardholderFirstName
        '
        Me.lblCardholderFirstName.BackColor = System.Drawing.Color.White
        Me.lblCardholderFirstName.Location = New System.Drawing.Point(7, 90)
        Me.lblCardholderFirstName.Name = "lblCardholderFirstName"
        Me.lblCardholderFirstName.Size = New System.Drawing.Size(109, 16)
        Me.lblCardholderFirstName.TabIndex = 246
        Me.lblCardholderFirstName.Text = "First Name On Card:"
        Me.lblCardholderFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.White
        Me.lblAddress.Location = New System.Drawing.Point(28, 153)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(88, 16)
        Me.lblAddress.TabIndex = 247
        Me.lblAddress.Text = "Address:"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(96, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 256
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBillingZip
        '
        Me.lblBillingZip.BackColor = System.Drawing.Color.White
        Me.lblBillingZip.Location = New System.Drawing.Point(28, 257)
        Me.lblBillingZip.Name = "lblBillingZip"
        Me.lblBillingZip.Size = New System.Drawing.Size(88, 16)
        Me.lblBillingZip.TabIndex = 258
        Me.lblBillingZip.Text = "Billing ZIP:"
        Me.lblBillingZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDOB
        '
        Me.lblDOB.BackColor = System.Drawing.Color.White
        Me.lblDOB.Location = New System.Drawing.Point(28, 292)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(88, 16)
        Me.lblDOB.TabIndex = 259
        Me.lblDOB.Text = "Date Of Birth:"
        Me.lblDOB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSN
        '
        Me.lblSSN.BackColor = System.Drawing.Color.White
        Me.lblSSN.Location = New System.Drawing.Point(28, 331)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(88, 16)
        Me.lblSSN.TabIndex = 260
        Me.lblSSN.Text = "SSN:"
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBillingZip
        '
        Me.txtBillingZip.Location = New System.Drawing.Point(120, 261)
        Me.txtBillingZip.MaxLength = 15
        Me.txtBillingZip.Name = "txtBillingZip"
        Me.txtBillingZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBillingZip.Size = New System.Drawing.Size(120, 20)
        Me.txtBillingZip.TabIndex = 5
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(275, 360)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "Billing ZIP:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(16, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 259
        Me.Label3.Text = "Date Of Birth:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSSN
        '
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSSN.Appearance = Appearance6
        Me.txtSSN.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.txtSSN.InputMask = "###-##-####"
        Me.txtSSN.Location = New System.Drawing.Point(120, 329)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.NonAutoSizeHeight = 20
        Me.txtSSN.Nullable = False
        Me.txtSSN.Size = New System.Drawing.Size(100, 20)
        Me.txtSSN.TabIndex = 7
        Me.txtSSN.Text = "--"
        Me.txtSSN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDOB
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 9.75!
        Me.txtDOB.Appearance = Appearance7
        Me.txtDOB.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.txtDOB.InputMask = "mm/dd/yyyy"
        Me.txtDOB.Location = New System.Drawing.Point(120, 294)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.NonAutoSizeHeight = 22
        Me.txtDOB.Nullable = False
        Me.txtDOB.Size = New System.Drawing.Size(88, 22)
        Me.txtDOB.TabIndex = 6
        Me.txtDOB.Text = "//"
        Me.txtDOB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtBillingPhone
        '
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBillingPhone.Appearance = Appearance8
        Me.txtBillingPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.txtBillingPhone.InputMask = "(###) ###-####"
        Me.txtBillingPhone.Location = New System.Drawing.Point(120, 228)
        Me.txtBillingPhone.Name = "txtBillingPhone"
        Me.txtBillingPhone.NonAutoSizeHeight = 20
        Me.txtBillingPhone.Nullable = False
        Me.txtBillingPhone.Size = New System.Drawing.Size(100, 20)
        Me.txtBillingPhone.TabIndex = 4
        Me.txtBillingPhone.Text = "--"
        Me.txtBillingPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(4, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 262
        Me.Label4.Text = "Cardholder Phone:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(120, 121)
        Me.txtLastName.MaxLength = 35
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(320, 20)
        Me.txtLastName.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(7, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 16)
        Me.Label5.TabIndex = 264
        Me.Label5.Text = "Last Name On Card:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAMLFields
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(479, 408)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBillingPhone)
        Me.Controls.Add(Me.txtSSN)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.txtBillingZip)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblSSN)
        Me.Controls.Add(Me.lblDOB)
        Me.Controls.Add(Me.lblBillingZip)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblCardholderFirstName)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSwipe)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAMLFields"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manual Entry"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSwipe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
