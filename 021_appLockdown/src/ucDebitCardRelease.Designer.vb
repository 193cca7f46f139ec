<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucDebitCardRelease
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSwipe As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCardDataLoaded As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucDebitCardRelease))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSwipe = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCardDataLoaded = New System.Windows.Forms.Label()
        Me.lnkManuallyEnterProxyName = New System.Windows.Forms.LinkLabel()
        Me.txtManualEnter = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSwipe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.White
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.White
        Me.lblMessage.Location = New System.Drawing.Point(16, 96)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(368, 23)
        Me.lblMessage.TabIndex = 243
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 241
        Me.PictureBox1.TabStop = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 161)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel1.TabIndex = 238
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.White
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.DarkGray
        Me.lblHeader.Location = New System.Drawing.Point(84, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(264, 48)
        Me.lblHeader.TabIndex = 240
        Me.lblHeader.Text = "Debit Disburse"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(408, 192)
        Me.Label2.TabIndex = 242
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSwipe
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSwipe.Appearance = Appearance1
        Me.txtSwipe.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSwipe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSwipe.Location = New System.Drawing.Point(0, -7)
        Me.txtSwipe.MaxLength = 0
        Me.txtSwipe.Name = "txtSwipe"
        Me.txtSwipe.Nullable = False
        Me.txtSwipe.Size = New System.Drawing.Size(264, 22)
        Me.txtSwipe.TabIndex = 239
        Me.txtSwipe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCardDataLoaded
        '
        Me.txtCardDataLoaded.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCardDataLoaded.BackColor = System.Drawing.Color.White
        Me.txtCardDataLoaded.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.txtCardDataLoaded.ForeColor = System.Drawing.Color.Black
        Me.txtCardDataLoaded.Location = New System.Drawing.Point(16, 80)
        Me.txtCardDataLoaded.Name = "txtCardDataLoaded"
        Me.txtCardDataLoaded.Size = New System.Drawing.Size(376, 48)
        Me.txtCardDataLoaded.TabIndex = 244
        Me.txtCardDataLoaded.Text = "Card Data Loaded.  Please click 'Save' to release the resident."
        Me.txtCardDataLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCardDataLoaded.Visible = False
        '
        'lnkManuallyEnterProxyName
        '
        Me.lnkManuallyEnterProxyName.AutoSize = True
        Me.lnkManuallyEnterProxyName.BackColor = System.Drawing.Color.White
        Me.lnkManuallyEnterProxyName.Location = New System.Drawing.Point(249, 172)
        Me.lnkManuallyEnterProxyName.Name = "lnkManuallyEnterProxyName"
        Me.lnkManuallyEnterProxyName.Size = New System.Drawing.Size(146, 13)
        Me.lnkManuallyEnterProxyName.TabIndex = 245
        Me.lnkManuallyEnterProxyName.TabStop = True
        Me.lnkManuallyEnterProxyName.Text = "Manually Enter Proxy Number"
        Me.lnkManuallyEnterProxyName.Visible = False
        '
        'txtManualEnter
        '
        Me.txtManualEnter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtManualEnter.Location = New System.Drawing.Point(246, 170)
        Me.txtManualEnter.MaxLength = 21
        Me.txtManualEnter.Name = "txtManualEnter"
        Me.txtManualEnter.Size = New System.Drawing.Size(152, 20)
        Me.txtManualEnter.TabIndex = 246
        Me.txtManualEnter.Text = "Press Enter key to submit"
        Me.txtManualEnter.Visible = False
        '
        'ucDebitCardRelease
        '
        Me.Controls.Add(Me.lnkManuallyEnterProxyName)
        Me.Controls.Add(Me.txtManualEnter)
        Me.Controls.Add(Me.txtCardDataLoaded)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSwipe)
        Me.Name = "ucDebitCardRelease"
        Me.Size = New System.Drawing.Size(408, 192)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSwipe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkManuallyEnterProxyName As System.Windows.Forms.LinkLabel
    Friend WithEvents txtManualEnter As System.Windows.Forms.TextBox

End Class
