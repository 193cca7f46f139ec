<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSignature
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
    Friend WithEvents cmdDone As Infragistics.Win.Misc.UltraButton
    Friend WithEvents timPoll As System.Timers.Timer
    Friend WithEvents PicLock As System.Windows.Forms.PictureBox
    Friend WithEvents PicSignature As System.Windows.Forms.PictureBox
    Friend WithEvents PicClear As System.Windows.Forms.PictureBox
    Friend WithEvents picPleaseWait As System.Windows.Forms.PictureBox
    Friend WithEvents NoSignature As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSignature))
        Me.cmdDone = New Infragistics.Win.Misc.UltraButton()
        Me.timPoll = New System.Timers.Timer()
        Me.PicLock = New System.Windows.Forms.PictureBox()
        Me.PicSignature = New System.Windows.Forms.PictureBox()
        Me.PicClear = New System.Windows.Forms.PictureBox()
        Me.picPleaseWait = New System.Windows.Forms.PictureBox()
        Me.NoSignature = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SigDevice = New Topaz.SigPlusNET()
        CType(Me.timPoll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPleaseWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdDone.Appearance = Appearance1
        Me.cmdDone.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.cmdDone.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdDone.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDone.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDone.Location = New System.Drawing.Point(104, 152)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(128, 45)
        Me.cmdDone.TabIndex = 342
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'timPoll
        '
        Me.timPoll.Enabled = True
        Me.timPoll.SynchronizingObject = Me
        '
        'PicLock
        '
        Me.PicLock.Image = CType(resources.GetObject("PicLock.Image"), System.Drawing.Image)
        Me.PicLock.Location = New System.Drawing.Point(232, 360)
        Me.PicLock.Name = "PicLock"
        Me.PicLock.Size = New System.Drawing.Size(88, 56)
        Me.PicLock.TabIndex = 343
        Me.PicLock.TabStop = False
        '
        'PicSignature
        '
        Me.PicSignature.Image = CType(resources.GetObject("PicSignature.Image"), System.Drawing.Image)
        Me.PicSignature.Location = New System.Drawing.Point(344, 384)
        Me.PicSignature.Name = "PicSignature"
        Me.PicSignature.Size = New System.Drawing.Size(88, 56)
        Me.PicSignature.TabIndex = 344
        Me.PicSignature.TabStop = False
        '
        'PicClear
        '
        Me.PicClear.Image = CType(resources.GetObject("PicClear.Image"), System.Drawing.Image)
        Me.PicClear.Location = New System.Drawing.Point(464, 376)
        Me.PicClear.Name = "PicClear"
        Me.PicClear.Size = New System.Drawing.Size(88, 56)
        Me.PicClear.TabIndex = 345
        Me.PicClear.TabStop = False
        '
        'picPleaseWait
        '
        Me.picPleaseWait.Image = CType(resources.GetObject("picPleaseWait.Image"), System.Drawing.Image)
        Me.picPleaseWait.Location = New System.Drawing.Point(0, 0)
        Me.picPleaseWait.Name = "picPleaseWait"
        Me.picPleaseWait.Size = New System.Drawing.Size(352, 240)
        Me.picPleaseWait.TabIndex = 346
        Me.picPleaseWait.TabStop = False
        '
        'NoSignature
        '
        Me.NoSignature.Image = CType(resources.GetObject("NoSignature.Image"), System.Drawing.Image)
        Me.NoSignature.Location = New System.Drawing.Point(80, 368)
        Me.NoSignature.Name = "NoSignature"
        Me.NoSignature.Size = New System.Drawing.Size(321, 136)
        Me.NoSignature.TabIndex = 347
        Me.NoSignature.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(72, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 23)
        Me.Label1.TabIndex = 348
        Me.Label1.Text = "Waiting for Signature..."
        '
        'SigDevice
        '
        Me.SigDevice.BackColor = System.Drawing.Color.White
        Me.SigDevice.ForeColor = System.Drawing.Color.Black
        Me.SigDevice.Location = New System.Drawing.Point(13, 7)
        Me.SigDevice.Name = "SigDevice"
        Me.SigDevice.Size = New System.Drawing.Size(311, 102)
        Me.SigDevice.TabIndex = 349
        Me.SigDevice.Text = "SigPlusNET1"
        '
        'frmSignature
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 20)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(336, 204)
        Me.ControlBox = False
        Me.Controls.Add(Me.SigDevice)
        Me.Controls.Add(Me.picPleaseWait)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NoSignature)
        Me.Controls.Add(Me.PicClear)
        Me.Controls.Add(Me.PicSignature)
        Me.Controls.Add(Me.PicLock)
        Me.Controls.Add(Me.cmdDone)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSignature"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Wait."
        Me.TopMost = True
        CType(Me.timPoll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPleaseWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SigDevice As Topaz.SigPlusNET
End Class
