<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrorBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblMsgType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtUserAction As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtReason As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents picMsg1 As System.Windows.Forms.PictureBox
    Friend WithEvents picError As System.Windows.Forms.PictureBox
    Friend WithEvents picWarning As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents picMsg2 As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmErrorBox))
        Me.lblMsgType = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.txtUserAction = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtReason = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.picMsg1 = New System.Windows.Forms.PictureBox()
        Me.picError = New System.Windows.Forms.PictureBox()
        Me.picWarning = New System.Windows.Forms.PictureBox()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.picMsg2 = New System.Windows.Forms.PictureBox()
        CType(Me.txtUserAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMsg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMsg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsgType
        '
        Me.lblMsgType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.TextHAlignAsString = "Center"
        Me.lblMsgType.Appearance = Appearance1
        Me.lblMsgType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMsgType.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgType.Location = New System.Drawing.Point(140, 8)
        Me.lblMsgType.Name = "lblMsgType"
        Me.lblMsgType.Size = New System.Drawing.Size(272, 40)
        Me.lblMsgType.TabIndex = 0
        Me.lblMsgType.Text = "Error"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 64)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 23)
        Me.UltraLabel1.TabIndex = 4
        Me.UltraLabel1.Text = "You Need To:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel2_Appearance.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = UltraLabel2_Appearance
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 216)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(152, 23)
        Me.UltraLabel2.TabIndex = 5
        Me.UltraLabel2.Text = "Because:"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.cmdClose.Appearance = Appearance2
        Me.cmdClose.BackColorInternal = System.Drawing.Color.Transparent
        Me.cmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(239, 376)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtUserAction
        '
        Me.txtUserAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Me.txtUserAction.Appearance = Appearance3
        Me.txtUserAction.BackColor = System.Drawing.Color.White
        Me.txtUserAction.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserAction.Location = New System.Drawing.Point(48, 96)
        Me.txtUserAction.Multiline = True
        Me.txtUserAction.Name = "txtUserAction"
        Me.txtUserAction.ReadOnly = True
        Me.txtUserAction.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserAction.Size = New System.Drawing.Size(448, 112)
        Me.txtUserAction.TabIndex = 8
        Me.txtUserAction.Text = "Contact your network administrator and make sure your workstation is communicatin" & _
    "g properly with your server."
        '
        'txtReason
        '
        Me.txtReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Me.txtReason.Appearance = Appearance4
        Me.txtReason.BackColor = System.Drawing.Color.White
        Me.txtReason.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason.Location = New System.Drawing.Point(48, 240)
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.ReadOnly = True
        Me.txtReason.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReason.Size = New System.Drawing.Size(448, 128)
        Me.txtReason.TabIndex = 9
        Me.txtReason.Text = "Contact your network administrator and make sure your workstation is communicatin" & _
    "g properly with your server."
        '
        'picMsg1
        '
        Me.picMsg1.BackColor = System.Drawing.Color.Transparent
        Me.picMsg1.Image = CType(resources.GetObject("picMsg1.Image"), System.Drawing.Image)
        Me.picMsg1.Location = New System.Drawing.Point(88, 0)
        Me.picMsg1.Name = "picMsg1"
        Me.picMsg1.Size = New System.Drawing.Size(48, 48)
        Me.picMsg1.TabIndex = 10
        Me.picMsg1.TabStop = False
        '
        'picError
        '
        Me.picError.BackColor = System.Drawing.Color.Transparent
        Me.picError.Image = CType(resources.GetObject("picError.Image"), System.Drawing.Image)
        Me.picError.Location = New System.Drawing.Point(496, 344)
        Me.picError.Name = "picError"
        Me.picError.Size = New System.Drawing.Size(48, 50)
        Me.picError.TabIndex = 11
        Me.picError.TabStop = False
        Me.picError.Visible = False
        '
        'picWarning
        '
        Me.picWarning.BackColor = System.Drawing.Color.Transparent
        Me.picWarning.Image = CType(resources.GetObject("picWarning.Image"), System.Drawing.Image)
        Me.picWarning.Location = New System.Drawing.Point(496, 288)
        Me.picWarning.Name = "picWarning"
        Me.picWarning.Size = New System.Drawing.Size(48, 50)
        Me.picWarning.TabIndex = 12
        Me.picWarning.TabStop = False
        Me.picWarning.Visible = False
        '
        'picInfo
        '
        Me.picInfo.BackColor = System.Drawing.Color.Transparent
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(496, 232)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(48, 50)
        Me.picInfo.TabIndex = 13
        Me.picInfo.TabStop = False
        Me.picInfo.Visible = False
        '
        'picMsg2
        '
        Me.picMsg2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMsg2.BackColor = System.Drawing.Color.Transparent
        Me.picMsg2.Image = CType(resources.GetObject("picMsg2.Image"), System.Drawing.Image)
        Me.picMsg2.Location = New System.Drawing.Point(416, 0)
        Me.picMsg2.Name = "picMsg2"
        Me.picMsg2.Size = New System.Drawing.Size(48, 48)
        Me.picMsg2.TabIndex = 14
        Me.picMsg2.TabStop = False
        '
        'frmErrorBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(552, 406)
        Me.Controls.Add(Me.picMsg2)
        Me.Controls.Add(Me.picInfo)
        Me.Controls.Add(Me.picWarning)
        Me.Controls.Add(Me.picError)
        Me.Controls.Add(Me.picMsg1)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.txtUserAction)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblMsgType)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "frmErrorBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        CType(Me.txtUserAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMsg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMsg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
