<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrderTracking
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
    Friend WithEvents txtCustomerEntityID As System.Windows.Forms.TextBox
    Friend WithEvents lblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReceiptNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployeeBarcode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents timMessage As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.txtBarCode = New System.Windows.Forms.TextBox()
        Me.txtCustomerEntityID = New System.Windows.Forms.TextBox()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEmployeeBarcode = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReceiptNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.timMessage = New System.Windows.Forms.Timer(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'txtBarCode
        '
        Me.txtBarCode.AcceptsReturn = True
        Me.txtBarCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtBarCode.Location = New System.Drawing.Point(160, 80)
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.Size = New System.Drawing.Size(184, 22)
        Me.txtBarCode.TabIndex = 1
        Me.txtBarCode.Text = ""
        '
        'txtCustomerEntityID
        '
        Me.txtCustomerEntityID.AcceptsReturn = True
        Me.txtCustomerEntityID.AcceptsTab = True
        Me.txtCustomerEntityID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCustomerEntityID.Location = New System.Drawing.Point(536, 80)
        Me.txtCustomerEntityID.Name = "txtCustomerEntityID"
        Me.txtCustomerEntityID.Size = New System.Drawing.Size(160, 22)
        Me.txtCustomerEntityID.TabIndex = 2
        Me.txtCustomerEntityID.Text = ""
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance3.ForeColor = System.Drawing.Color.Crimson
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Center
        Me.lblMessage.Appearance = Appearance3
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(16, 120)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(696, 304)
        Me.lblMessage.TabIndex = 291
        Me.lblMessage.Text = "Message"
        Me.lblMessage.Visible = False
        '
        'lblEmployeeBarcode
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblEmployeeBarcode.Appearance = Appearance20
        Me.lblEmployeeBarcode.BackColor = System.Drawing.Color.White
        Me.lblEmployeeBarcode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeBarcode.Location = New System.Drawing.Point(24, 80)
        Me.lblEmployeeBarcode.Name = "lblEmployeeBarcode"
        Me.lblEmployeeBarcode.Size = New System.Drawing.Size(136, 21)
        Me.lblEmployeeBarcode.TabIndex = 290
        Me.lblEmployeeBarcode.Text = "Employee Barcode:"
        '
        'lblReceiptNumber
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.lblReceiptNumber.Appearance = Appearance1
        Me.lblReceiptNumber.BackColor = System.Drawing.Color.White
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptNumber.Location = New System.Drawing.Point(424, 80)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Size = New System.Drawing.Size(112, 21)
        Me.lblReceiptNumber.TabIndex = 289
        Me.lblReceiptNumber.Text = "Receipt Number:"
        '
        'lblTitle
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance16.TextHAlign = Infragistics.Win.HAlign.Left
        Me.lblTitle.Appearance = Appearance16
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(176, 24)
        Me.lblTitle.TabIndex = 288
        Me.lblTitle.Text = "Picker Tracking"
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 616)
        Me.UltraLabel2.TabIndex = 287
        '
        'timMessage
        '
        Me.timMessage.Interval = 10000
        '
        'UltraLabel1
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance6.ForeColor = System.Drawing.Color.Crimson
        Appearance6.TextHAlign = Infragistics.Win.HAlign.Center
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 72)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(696, 44)
        Me.UltraLabel1.TabIndex = 292
        '
        'ucOrderTracking
        '
        Me.Controls.Add(Me.txtCustomerEntityID)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblReceiptNumber)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtBarCode)
        Me.Controls.Add(Me.lblEmployeeBarcode)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "ucOrderTracking"
        Me.Size = New System.Drawing.Size(800, 616)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
End Class
