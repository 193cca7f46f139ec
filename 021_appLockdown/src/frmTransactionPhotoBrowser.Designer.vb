<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionPhotoBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.lblDate = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.lstPhotos = New System.Windows.Forms.ListBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(12, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(60, 20)
        Me.lblDate.TabIndex = 10
        Me.lblDate.Text = "Date:"
        '
        'dtDate
        '
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDate.Location = New System.Drawing.Point(76, 12)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(140, 22)
        Me.dtDate.TabIndex = 0
        '
        'lstPhotos
        '
        Me.lstPhotos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstPhotos.IntegralHeight = False
        Me.lstPhotos.Location = New System.Drawing.Point(12, 44)
        Me.lstPhotos.Name = "lstPhotos"
        Me.lstPhotos.Size = New System.Drawing.Size(300, 500)
        Me.lstPhotos.TabIndex = 1
        '
        'picPhoto
        '
        Me.picPhoto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPhoto.Location = New System.Drawing.Point(324, 12)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(560, 532)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 2
        Me.picPhoto.TabStop = False
        '
        'frmTransactionPhotoBrowser
        '
        Me.ClientSize = New System.Drawing.Size(896, 556)
        Me.Controls.Add(Me.picPhoto)
        Me.Controls.Add(Me.lstPhotos)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.lblDate)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTransactionPhotoBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaction Photo Browser"
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstPhotos As System.Windows.Forms.ListBox
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox

End Class
