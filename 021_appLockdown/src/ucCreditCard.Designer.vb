<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCreditCard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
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
        Me.cmbAmount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAccountNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCardHolder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPhone = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDLInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPhoneLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDriverLabel = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cmbAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbAmount
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cmbAmount.Appearance = Appearance1
        Me.cmbAmount.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.SystemColors.Control
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbAmount.ButtonAppearance = Appearance2
        Me.cmbAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ValueListItem1.DataValue = "25"
        ValueListItem1.DisplayText = "$ 25"
        ValueListItem2.DataValue = "50"
        ValueListItem2.DisplayText = "$ 50"
        ValueListItem3.DataValue = "75"
        ValueListItem3.DisplayText = "$ 75"
        ValueListItem4.DataValue = "100"
        ValueListItem4.DisplayText = "$ 100"
        ValueListItem5.DataValue = "150"
        ValueListItem5.DisplayText = "$ 150"
        ValueListItem6.DataValue = "200"
        ValueListItem6.DisplayText = "$ 200"
        ValueListItem7.DataValue = "500"
        ValueListItem7.DisplayText = "$ 500"
        Me.cmbAmount.Items.Add(ValueListItem1)
        Me.cmbAmount.Items.Add(ValueListItem2)
        Me.cmbAmount.Items.Add(ValueListItem3)
        Me.cmbAmount.Items.Add(ValueListItem4)
        Me.cmbAmount.Items.Add(ValueListItem5)
        Me.cmbAmount.Items.Add(ValueListItem6)
        Me.cmbAmount.Items.Add(ValueListItem7)
        Me.cmbAmount.Location = New System.Drawing.Point(176, 8)
        Me.cmbAmount.Name = "cmbAmount"
        Me.cmbAmount.Nullable = False
        Me.cmbAmount.Size = New System.Drawing.Size(120, 22)
        Me.cmbAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbAmount.TabIndex = 113
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(512, 256)
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel1.TabIndex = 240
        '
        'UltraLabel7
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance4
        Me.UltraLabel7.BackColor = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel7.TabIndex = 241
        Me.UltraLabel7.Text = "Amount:"
        '
        'Label2
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Appearance = Appearance5
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 21)
        Me.Label2.TabIndex = 242
        Me.Label2.Text = "Card Number:"
        '
        'lblAccountNumber
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.DimGray
        Me.lblAccountNumber.Appearance = Appearance6
        Me.lblAccountNumber.BackColor = System.Drawing.Color.White
        Me.lblAccountNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountNumber.Location = New System.Drawing.Point(176, 80)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(240, 21)
        Me.lblAccountNumber.TabIndex = 243
        Me.lblAccountNumber.Text = "_______________"
        '
        'UltraLabel2
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColor = System.Drawing.Color.White
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(144, 21)
        Me.UltraLabel2.TabIndex = 244
        Me.UltraLabel2.Text = "Cardholder Name:"
        '
        'lblCardHolder
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Me.lblCardHolder.Appearance = Appearance8
        Me.lblCardHolder.BackColor = System.Drawing.Color.White
        Me.lblCardHolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardHolder.Location = New System.Drawing.Point(176, 48)
        Me.lblCardHolder.Name = "lblCardHolder"
        Me.lblCardHolder.Size = New System.Drawing.Size(240, 21)
        Me.lblCardHolder.TabIndex = 245
        Me.lblCardHolder.Text = "_______________"
        '
        'lblPhone
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Me.lblPhone.Appearance = Appearance9
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(176, 112)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(240, 21)
        Me.lblPhone.TabIndex = 247
        Me.lblPhone.Text = "_______________"
        '
        'lblDLInfo
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Me.lblDLInfo.Appearance = Appearance10
        Me.lblDLInfo.BackColor = System.Drawing.Color.White
        Me.lblDLInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLInfo.Location = New System.Drawing.Point(176, 144)
        Me.lblDLInfo.Name = "lblDLInfo"
        Me.lblDLInfo.Size = New System.Drawing.Size(240, 21)
        Me.lblDLInfo.TabIndex = 249
        Me.lblDLInfo.Text = "_______________"
        '
        'lblPhoneLabel
        '
        Me.lblPhoneLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance11.TextHAlign = Infragistics.Win.HAlign.Left
        Me.lblPhoneLabel.Appearance = Appearance11
        Me.lblPhoneLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPhoneLabel.HotTrackAppearance = Appearance12
        Me.lblPhoneLabel.HotTracking = True
        Me.lblPhoneLabel.Location = New System.Drawing.Point(8, 112)
        Me.lblPhoneLabel.Name = "lblPhoneLabel"
        Me.lblPhoneLabel.Size = New System.Drawing.Size(136, 24)
        Me.lblPhoneLabel.TabIndex = 250
        Me.lblPhoneLabel.Text = "Cardholder Phone:"
        '
        'lblDriverLabel
        '
        Me.lblDriverLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance13.TextHAlign = Infragistics.Win.HAlign.Left
        Me.lblDriverLabel.Appearance = Appearance13
        Me.lblDriverLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDriverLabel.HotTrackAppearance = Appearance14
        Me.lblDriverLabel.HotTracking = True
        Me.lblDriverLabel.Location = New System.Drawing.Point(8, 144)
        Me.lblDriverLabel.Name = "lblDriverLabel"
        Me.lblDriverLabel.Size = New System.Drawing.Size(112, 24)
        Me.lblDriverLabel.TabIndex = 251
        Me.lblDriverLabel.Text = "Driver's License:"
        '
        'ucCreditCard
        '
        Me.Controls.Add(Me.lblDLInfo)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblCardHolder)
        Me.Controls.Add(Me.lblAccountNumber)
        Me.Controls.Add(Me.lblDriverLabel)
        Me.Controls.Add(Me.lblPhoneLabel)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.cmbAmount)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucCreditCard"
        Me.Size = New System.Drawing.Size(512, 256)
        CType(Me.cmbAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAmount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAccountNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCardHolder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPhone As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPhoneLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDLInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDriverLabel As Infragistics.Win.Misc.UltraLabel
End Class
