<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitSwipe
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
    Friend WithEvents UcDebitCardRelease1 As ucDebitCardRelease
    Friend WithEvents lblCancel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkWindowReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UcDebitCardRelease1 = New appLockdown.ucDebitCardRelease()
        Me.lblCancel = New Infragistics.Win.Misc.UltraLabel()
        Me.chkWindowReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.SuspendLayout()
        '
        'UcDebitCardRelease1
        '
        Me.UcDebitCardRelease1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcDebitCardRelease1.SwipeMode = appLockdown.ucDebitCardRelease.SwipeModes.Release
        Me.UcDebitCardRelease1.Location = New System.Drawing.Point(0, 0)
        Me.UcDebitCardRelease1.Name = "UcDebitCardRelease1"
        Me.UcDebitCardRelease1.ReleaseBalance = CType(0, Long)
        Me.UcDebitCardRelease1.Size = New System.Drawing.Size(456, 227)
        Me.UcDebitCardRelease1.TabIndex = 0
        '
        'lblCancel
        '
        Me.lblCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCancel.Appearance = Appearance1
        Me.lblCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblCancel.HotTrackAppearance = Appearance2
        Me.lblCancel.HotTracking = True
        Me.lblCancel.Location = New System.Drawing.Point(360, 192)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(88, 24)
        Me.lblCancel.TabIndex = 236
        Me.lblCancel.Text = "Cancel"
        '
        'chkWindowReceipt
        '
        Me.chkWindowReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance3.FontData.Name = "Arial"
        Appearance3.FontData.SizeInPoints = 8.0!
        Me.chkWindowReceipt.Appearance = Appearance3
        Me.chkWindowReceipt.BackColor = System.Drawing.Color.Transparent
        Me.chkWindowReceipt.Location = New System.Drawing.Point(387, 168)
        Me.chkWindowReceipt.Name = "chkWindowReceipt"
        Me.chkWindowReceipt.Size = New System.Drawing.Size(64, 24)
        Me.chkWindowReceipt.TabIndex = 237
        Me.chkWindowReceipt.TabStop = False
        Me.chkWindowReceipt.Text = "Window Receipt"
        Me.chkWindowReceipt.Visible = False
        '
        'frmDebitSwipe
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 232)
        Me.Controls.Add(Me.chkWindowReceipt)
        Me.Controls.Add(Me.lblCancel)
        Me.Controls.Add(Me.UcDebitCardRelease1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDebitSwipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Swipe Debit Cards"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
