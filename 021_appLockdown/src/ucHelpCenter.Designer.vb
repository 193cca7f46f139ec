<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHelpCenter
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ucHelpCenter))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblSoftwareName = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPictureBox2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraPictureBox3 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraPictureBox4 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.linkMoneyReceiptError = New System.Windows.Forms.LinkLabel()
        Me.imgBullet = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.linkCheckProblems = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.linkBillingIssues = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.linkOtherProblems = New System.Windows.Forms.LinkLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.linkPrinterSupport = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.linkNetworkingSupport = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.linkCallTechSupport = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.linkEmailTechSupport = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.linkFaxTechSupport = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.linkStart = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.linkFinancialTopics = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.linkProducts = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.linkMoreTopics = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.linkModemSupport = New System.Windows.Forms.LinkLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.linkOtherHardwareSupport = New System.Windows.Forms.LinkLabel()
        Me.picExitHelp = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblExitHelp = New Infragistics.Win.Misc.UltraLabel()
        Me.picMistakes = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Blue
        Appearance1.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 72)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 3)
        Me.UltraLabel1.TabIndex = 0
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel2.BackColor = System.Drawing.Color.MediumBlue
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(816, 72)
        Me.UltraLabel2.TabIndex = 1
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BackColor = System.Drawing.Color.MediumBlue
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial Narrow", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(512, 8)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(280, 32)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Help and Support Center"
        '
        'UltraPictureBox1
        '
        Me.UltraPictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraPictureBox1.BackColor = System.Drawing.Color.MediumBlue
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.Image = CType(resources.GetObject("UltraPictureBox1.Image"), Object)
        Me.UltraPictureBox1.Location = New System.Drawing.Point(472, 8)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(40, 32)
        Me.UltraPictureBox1.TabIndex = 3
        '
        'lblSoftwareName
        '
        Me.lblSoftwareName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblSoftwareName.Appearance = Appearance3
        Me.lblSoftwareName.BackColor = System.Drawing.Color.MediumBlue
        Me.lblSoftwareName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftwareName.Location = New System.Drawing.Point(464, 40)
        Me.lblSoftwareName.Name = "lblSoftwareName"
        Me.lblSoftwareName.Size = New System.Drawing.Size(320, 20)
        Me.lblSoftwareName.TabIndex = 4
        Me.lblSoftwareName.Text = "Lockdown"
        '
        'UltraLabel5
        '
        Appearance4.ForeColor = System.Drawing.Color.GhostWhite
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.BackColor = System.Drawing.Color.MediumBlue
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel5.TabIndex = 5
        Me.UltraLabel5.Text = "Search"
        Me.UltraLabel5.Visible = False
        '
        'txtSearch
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtSearch.Appearance = Appearance5
        Me.txtSearch.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(88, 16)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(144, 22)
        Me.txtSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.Visible = False
        '
        'picSearch
        '
        Me.picSearch.BackColor = System.Drawing.Color.MediumBlue
        Me.picSearch.BorderShadowColor = System.Drawing.Color.Empty
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), Object)
        Me.picSearch.Location = New System.Drawing.Point(232, 12)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(40, 32)
        Me.picSearch.TabIndex = 1
        Me.picSearch.Visible = False
        '
        'UltraLabel6
        '
        Appearance6.ForeColor = System.Drawing.Color.AliceBlue
        Me.UltraLabel6.Appearance = Appearance6
        Me.UltraLabel6.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 88)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(184, 32)
        Me.UltraLabel6.TabIndex = 8
        Me.UltraLabel6.Text = "Pick a Help topic"
        '
        'UltraLabel7
        '
        Appearance7.ForeColor = System.Drawing.Color.AliceBlue
        Me.UltraLabel7.Appearance = Appearance7
        Me.UltraLabel7.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(400, 272)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(200, 32)
        Me.UltraLabel7.TabIndex = 9
        Me.UltraLabel7.Text = "Ask for assistance"
        '
        'UltraLabel8
        '
        Appearance8.ForeColor = System.Drawing.Color.AliceBlue
        Me.UltraLabel8.Appearance = Appearance8
        Me.UltraLabel8.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(24, 272)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(240, 32)
        Me.UltraLabel8.TabIndex = 10
        Me.UltraLabel8.Text = "Fix common mistakes"
        '
        'UltraPictureBox2
        '
        Me.UltraPictureBox2.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox2.Image = CType(resources.GetObject("UltraPictureBox2.Image"), Object)
        Me.UltraPictureBox2.Location = New System.Drawing.Point(408, 144)
        Me.UltraPictureBox2.Name = "UltraPictureBox2"
        Me.UltraPictureBox2.Size = New System.Drawing.Size(64, 50)
        Me.UltraPictureBox2.TabIndex = 13
        '
        'UltraPictureBox3
        '
        Me.UltraPictureBox3.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox3.Image = CType(resources.GetObject("UltraPictureBox3.Image"), Object)
        Me.UltraPictureBox3.Location = New System.Drawing.Point(408, 320)
        Me.UltraPictureBox3.Name = "UltraPictureBox3"
        Me.UltraPictureBox3.Size = New System.Drawing.Size(64, 50)
        Me.UltraPictureBox3.TabIndex = 14
        '
        'UltraPictureBox4
        '
        Me.UltraPictureBox4.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox4.Image = CType(resources.GetObject("UltraPictureBox4.Image"), Object)
        Me.UltraPictureBox4.Location = New System.Drawing.Point(32, 128)
        Me.UltraPictureBox4.Name = "UltraPictureBox4"
        Me.UltraPictureBox4.Size = New System.Drawing.Size(64, 50)
        Me.UltraPictureBox4.TabIndex = 15
        '
        'linkMoneyReceiptError
        '
        Me.linkMoneyReceiptError.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkMoneyReceiptError.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkMoneyReceiptError.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkMoneyReceiptError.LinkColor = System.Drawing.Color.White
        Me.linkMoneyReceiptError.Location = New System.Drawing.Point(128, 312)
        Me.linkMoneyReceiptError.Name = "linkMoneyReceiptError"
        Me.linkMoneyReceiptError.Size = New System.Drawing.Size(168, 23)
        Me.linkMoneyReceiptError.TabIndex = 6
        Me.linkMoneyReceiptError.TabStop = True
        Me.linkMoneyReceiptError.Text = "Money receipt errors"
        Me.linkMoneyReceiptError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgBullet
        '
        Me.imgBullet.ImageSize = New System.Drawing.Size(5, 5)
        Me.imgBullet.ImageStream = CType(resources.GetObject("imgBullet.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBullet.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.ImageIndex = 0
        Me.Label1.ImageList = Me.imgBullet
        Me.Label1.Location = New System.Drawing.Point(104, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 23)
        Me.Label1.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.ImageIndex = 0
        Me.Label2.ImageList = Me.imgBullet
        Me.Label2.Location = New System.Drawing.Point(104, 336)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 23)
        Me.Label2.TabIndex = 19
        '
        'linkCheckProblems
        '
        Me.linkCheckProblems.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkCheckProblems.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkCheckProblems.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkCheckProblems.LinkColor = System.Drawing.Color.White
        Me.linkCheckProblems.Location = New System.Drawing.Point(128, 336)
        Me.linkCheckProblems.Name = "linkCheckProblems"
        Me.linkCheckProblems.Size = New System.Drawing.Size(168, 23)
        Me.linkCheckProblems.TabIndex = 7
        Me.linkCheckProblems.TabStop = True
        Me.linkCheckProblems.Text = "Check Problems"
        Me.linkCheckProblems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.ImageIndex = 0
        Me.Label3.ImageList = Me.imgBullet
        Me.Label3.Location = New System.Drawing.Point(104, 360)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 23)
        Me.Label3.TabIndex = 21
        '
        'linkBillingIssues
        '
        Me.linkBillingIssues.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkBillingIssues.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkBillingIssues.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkBillingIssues.LinkColor = System.Drawing.Color.White
        Me.linkBillingIssues.Location = New System.Drawing.Point(128, 360)
        Me.linkBillingIssues.Name = "linkBillingIssues"
        Me.linkBillingIssues.Size = New System.Drawing.Size(168, 23)
        Me.linkBillingIssues.TabIndex = 8
        Me.linkBillingIssues.TabStop = True
        Me.linkBillingIssues.Text = "Billing Issues"
        Me.linkBillingIssues.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.ImageIndex = 0
        Me.Label4.ImageList = Me.imgBullet
        Me.Label4.Location = New System.Drawing.Point(104, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 23)
        Me.Label4.TabIndex = 23
        '
        'linkOtherProblems
        '
        Me.linkOtherProblems.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkOtherProblems.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkOtherProblems.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkOtherProblems.LinkColor = System.Drawing.Color.White
        Me.linkOtherProblems.Location = New System.Drawing.Point(128, 384)
        Me.linkOtherProblems.Name = "linkOtherProblems"
        Me.linkOtherProblems.Size = New System.Drawing.Size(168, 23)
        Me.linkOtherProblems.TabIndex = 9
        Me.linkOtherProblems.TabStop = True
        Me.linkOtherProblems.Text = "A different problem..."
        Me.linkOtherProblems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraLabel10
        '
        Appearance9.ForeColor = System.Drawing.Color.AliceBlue
        Me.UltraLabel10.Appearance = Appearance9
        Me.UltraLabel10.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(400, 96)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(240, 32)
        Me.UltraLabel10.TabIndex = 24
        Me.UltraLabel10.Text = "Hardware Support"
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.ImageIndex = 0
        Me.Label5.ImageList = Me.imgBullet
        Me.Label5.Location = New System.Drawing.Point(480, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 23)
        Me.Label5.TabIndex = 26
        '
        'linkPrinterSupport
        '
        Me.linkPrinterSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkPrinterSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkPrinterSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkPrinterSupport.LinkColor = System.Drawing.Color.White
        Me.linkPrinterSupport.Location = New System.Drawing.Point(504, 136)
        Me.linkPrinterSupport.Name = "linkPrinterSupport"
        Me.linkPrinterSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkPrinterSupport.TabIndex = 10
        Me.linkPrinterSupport.TabStop = True
        Me.linkPrinterSupport.Text = "Printers"
        Me.linkPrinterSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.ImageIndex = 0
        Me.Label6.ImageList = Me.imgBullet
        Me.Label6.Location = New System.Drawing.Point(480, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 28
        '
        'linkNetworkingSupport
        '
        Me.linkNetworkingSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkNetworkingSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkNetworkingSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkNetworkingSupport.LinkColor = System.Drawing.Color.White
        Me.linkNetworkingSupport.Location = New System.Drawing.Point(504, 160)
        Me.linkNetworkingSupport.Name = "linkNetworkingSupport"
        Me.linkNetworkingSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkNetworkingSupport.TabIndex = 11
        Me.linkNetworkingSupport.TabStop = True
        Me.linkNetworkingSupport.Text = "Networking"
        Me.linkNetworkingSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.ImageIndex = 0
        Me.Label7.ImageList = Me.imgBullet
        Me.Label7.Location = New System.Drawing.Point(480, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 23)
        Me.Label7.TabIndex = 30
        '
        'linkCallTechSupport
        '
        Me.linkCallTechSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkCallTechSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkCallTechSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkCallTechSupport.LinkColor = System.Drawing.Color.White
        Me.linkCallTechSupport.Location = New System.Drawing.Point(504, 312)
        Me.linkCallTechSupport.Name = "linkCallTechSupport"
        Me.linkCallTechSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkCallTechSupport.TabIndex = 14
        Me.linkCallTechSupport.TabStop = True
        Me.linkCallTechSupport.Text = "Call Tech Support"
        Me.linkCallTechSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.ImageIndex = 0
        Me.Label8.ImageList = Me.imgBullet
        Me.Label8.Location = New System.Drawing.Point(480, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 23)
        Me.Label8.TabIndex = 32
        '
        'linkEmailTechSupport
        '
        Me.linkEmailTechSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkEmailTechSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkEmailTechSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkEmailTechSupport.LinkColor = System.Drawing.Color.White
        Me.linkEmailTechSupport.Location = New System.Drawing.Point(504, 336)
        Me.linkEmailTechSupport.Name = "linkEmailTechSupport"
        Me.linkEmailTechSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkEmailTechSupport.TabIndex = 15
        Me.linkEmailTechSupport.TabStop = True
        Me.linkEmailTechSupport.Text = "Email"
        Me.linkEmailTechSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.ImageIndex = 0
        Me.Label9.ImageList = Me.imgBullet
        Me.Label9.Location = New System.Drawing.Point(480, 360)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 23)
        Me.Label9.TabIndex = 34
        '
        'linkFaxTechSupport
        '
        Me.linkFaxTechSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkFaxTechSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkFaxTechSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkFaxTechSupport.LinkColor = System.Drawing.Color.White
        Me.linkFaxTechSupport.Location = New System.Drawing.Point(504, 360)
        Me.linkFaxTechSupport.Name = "linkFaxTechSupport"
        Me.linkFaxTechSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkFaxTechSupport.TabIndex = 16
        Me.linkFaxTechSupport.TabStop = True
        Me.linkFaxTechSupport.Text = "Fax"
        Me.linkFaxTechSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.ImageIndex = 0
        Me.Label10.ImageList = Me.imgBullet
        Me.Label10.Location = New System.Drawing.Point(104, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 23)
        Me.Label10.TabIndex = 36
        '
        'linkStart
        '
        Me.linkStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkStart.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkStart.LinkColor = System.Drawing.Color.White
        Me.linkStart.Location = New System.Drawing.Point(128, 128)
        Me.linkStart.Name = "linkStart"
        Me.linkStart.Size = New System.Drawing.Size(168, 23)
        Me.linkStart.TabIndex = 2
        Me.linkStart.TabStop = True
        Me.linkStart.Text = "Where do I start?"
        Me.linkStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.ImageIndex = 0
        Me.Label11.ImageList = Me.imgBullet
        Me.Label11.Location = New System.Drawing.Point(104, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 23)
        Me.Label11.TabIndex = 38
        '
        'linkFinancialTopics
        '
        Me.linkFinancialTopics.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkFinancialTopics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkFinancialTopics.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkFinancialTopics.LinkColor = System.Drawing.Color.White
        Me.linkFinancialTopics.Location = New System.Drawing.Point(128, 152)
        Me.linkFinancialTopics.Name = "linkFinancialTopics"
        Me.linkFinancialTopics.Size = New System.Drawing.Size(168, 23)
        Me.linkFinancialTopics.TabIndex = 3
        Me.linkFinancialTopics.TabStop = True
        Me.linkFinancialTopics.Text = "Financial Topics"
        Me.linkFinancialTopics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.ImageIndex = 0
        Me.Label12.ImageList = Me.imgBullet
        Me.Label12.Location = New System.Drawing.Point(104, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 23)
        Me.Label12.TabIndex = 40
        '
        'linkProducts
        '
        Me.linkProducts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkProducts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkProducts.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkProducts.LinkColor = System.Drawing.Color.White
        Me.linkProducts.Location = New System.Drawing.Point(128, 176)
        Me.linkProducts.Name = "linkProducts"
        Me.linkProducts.Size = New System.Drawing.Size(168, 23)
        Me.linkProducts.TabIndex = 4
        Me.linkProducts.TabStop = True
        Me.linkProducts.Text = "Products and Inventory"
        Me.linkProducts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.ImageIndex = 0
        Me.Label13.ImageList = Me.imgBullet
        Me.Label13.Location = New System.Drawing.Point(104, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 23)
        Me.Label13.TabIndex = 42
        '
        'linkMoreTopics
        '
        Me.linkMoreTopics.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkMoreTopics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkMoreTopics.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkMoreTopics.LinkColor = System.Drawing.Color.White
        Me.linkMoreTopics.Location = New System.Drawing.Point(128, 200)
        Me.linkMoreTopics.Name = "linkMoreTopics"
        Me.linkMoreTopics.Size = New System.Drawing.Size(168, 23)
        Me.linkMoreTopics.TabIndex = 5
        Me.linkMoreTopics.TabStop = True
        Me.linkMoreTopics.Text = "More topics..."
        Me.linkMoreTopics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.ImageIndex = 0
        Me.Label14.ImageList = Me.imgBullet
        Me.Label14.Location = New System.Drawing.Point(480, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 23)
        Me.Label14.TabIndex = 44
        '
        'linkModemSupport
        '
        Me.linkModemSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkModemSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkModemSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkModemSupport.LinkColor = System.Drawing.Color.White
        Me.linkModemSupport.Location = New System.Drawing.Point(504, 184)
        Me.linkModemSupport.Name = "linkModemSupport"
        Me.linkModemSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkModemSupport.TabIndex = 12
        Me.linkModemSupport.TabStop = True
        Me.linkModemSupport.Text = "Modem"
        Me.linkModemSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.ImageIndex = 0
        Me.Label15.ImageList = Me.imgBullet
        Me.Label15.Location = New System.Drawing.Point(480, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 23)
        Me.Label15.TabIndex = 46
        '
        'linkOtherHardwareSupport
        '
        Me.linkOtherHardwareSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkOtherHardwareSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkOtherHardwareSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkOtherHardwareSupport.LinkColor = System.Drawing.Color.White
        Me.linkOtherHardwareSupport.Location = New System.Drawing.Point(504, 208)
        Me.linkOtherHardwareSupport.Name = "linkOtherHardwareSupport"
        Me.linkOtherHardwareSupport.Size = New System.Drawing.Size(168, 23)
        Me.linkOtherHardwareSupport.TabIndex = 13
        Me.linkOtherHardwareSupport.TabStop = True
        Me.linkOtherHardwareSupport.Text = "Other hardware..."
        Me.linkOtherHardwareSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picExitHelp
        '
        Me.picExitHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picExitHelp.BorderShadowColor = System.Drawing.Color.Empty
        Me.picExitHelp.Image = CType(resources.GetObject("picExitHelp.Image"), Object)
        Me.picExitHelp.Location = New System.Drawing.Point(744, 480)
        Me.picExitHelp.Name = "picExitHelp"
        Me.picExitHelp.Size = New System.Drawing.Size(40, 32)
        Me.picExitHelp.TabIndex = 48
        '
        'lblExitHelp
        '
        Me.lblExitHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.ForeColor = System.Drawing.Color.AliceBlue
        Me.lblExitHelp.Appearance = Appearance10
        Me.lblExitHelp.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.lblExitHelp.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExitHelp.Location = New System.Drawing.Point(656, 484)
        Me.lblExitHelp.Name = "lblExitHelp"
        Me.lblExitHelp.Size = New System.Drawing.Size(96, 24)
        Me.lblExitHelp.TabIndex = 17
        Me.lblExitHelp.Text = "Exit Help"
        '
        'picMistakes
        '
        Me.picMistakes.BorderShadowColor = System.Drawing.Color.Empty
        Me.picMistakes.Image = CType(resources.GetObject("picMistakes.Image"), Object)
        Me.picMistakes.Location = New System.Drawing.Point(32, 312)
        Me.picMistakes.Name = "picMistakes"
        Me.picMistakes.Size = New System.Drawing.Size(64, 50)
        Me.picMistakes.TabIndex = 12
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblExitHelp)
        Me.Fill_Panel.Controls.Add(Me.picExitHelp)
        Me.Fill_Panel.Controls.Add(Me.Label15)
        Me.Fill_Panel.Controls.Add(Me.linkOtherHardwareSupport)
        Me.Fill_Panel.Controls.Add(Me.Label14)
        Me.Fill_Panel.Controls.Add(Me.linkModemSupport)
        Me.Fill_Panel.Controls.Add(Me.Label13)
        Me.Fill_Panel.Controls.Add(Me.linkMoreTopics)
        Me.Fill_Panel.Controls.Add(Me.Label12)
        Me.Fill_Panel.Controls.Add(Me.linkProducts)
        Me.Fill_Panel.Controls.Add(Me.Label11)
        Me.Fill_Panel.Controls.Add(Me.linkFinancialTopics)
        Me.Fill_Panel.Controls.Add(Me.Label10)
        Me.Fill_Panel.Controls.Add(Me.linkStart)
        Me.Fill_Panel.Controls.Add(Me.Label9)
        Me.Fill_Panel.Controls.Add(Me.linkFaxTechSupport)
        Me.Fill_Panel.Controls.Add(Me.Label8)
        Me.Fill_Panel.Controls.Add(Me.linkEmailTechSupport)
        Me.Fill_Panel.Controls.Add(Me.Label7)
        Me.Fill_Panel.Controls.Add(Me.linkCallTechSupport)
        Me.Fill_Panel.Controls.Add(Me.Label6)
        Me.Fill_Panel.Controls.Add(Me.linkNetworkingSupport)
        Me.Fill_Panel.Controls.Add(Me.Label5)
        Me.Fill_Panel.Controls.Add(Me.linkPrinterSupport)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel10)
        Me.Fill_Panel.Controls.Add(Me.Label4)
        Me.Fill_Panel.Controls.Add(Me.linkOtherProblems)
        Me.Fill_Panel.Controls.Add(Me.Label3)
        Me.Fill_Panel.Controls.Add(Me.linkBillingIssues)
        Me.Fill_Panel.Controls.Add(Me.Label2)
        Me.Fill_Panel.Controls.Add(Me.linkCheckProblems)
        Me.Fill_Panel.Controls.Add(Me.Label1)
        Me.Fill_Panel.Controls.Add(Me.linkMoneyReceiptError)
        Me.Fill_Panel.Controls.Add(Me.UltraPictureBox4)
        Me.Fill_Panel.Controls.Add(Me.UltraPictureBox3)
        Me.Fill_Panel.Controls.Add(Me.UltraPictureBox2)
        Me.Fill_Panel.Controls.Add(Me.picMistakes)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Fill_Panel.Controls.Add(Me.picSearch)
        Me.Fill_Panel.Controls.Add(Me.txtSearch)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.lblSoftwareName)
        Me.Fill_Panel.Controls.Add(Me.UltraPictureBox1)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(800, 520)
        Me.Fill_Panel.TabIndex = 49
        '
        'ucHelpCenter
        '
        Me.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucHelpCenter"
        Me.Size = New System.Drawing.Size(800, 520)
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox3 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox4 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents imgBullet As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents linkMoneyReceiptError As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCheckProblems As System.Windows.Forms.LinkLabel
    Friend WithEvents linkBillingIssues As System.Windows.Forms.LinkLabel
    Friend WithEvents linkOtherProblems As System.Windows.Forms.LinkLabel
    Friend WithEvents linkPrinterSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkNetworkingSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCallTechSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkEmailTechSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkFaxTechSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkStart As System.Windows.Forms.LinkLabel
    Friend WithEvents linkFinancialTopics As System.Windows.Forms.LinkLabel
    Friend WithEvents linkProducts As System.Windows.Forms.LinkLabel
    Friend WithEvents linkMoreTopics As System.Windows.Forms.LinkLabel
    Friend WithEvents linkModemSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents linkOtherHardwareSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents picExitHelp As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblExitHelp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picMistakes As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblSoftwareName As Infragistics.Win.Misc.UltraLabel
End Class
