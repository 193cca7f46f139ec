<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransPictureView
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
        Me.FaceDisplayBox = New System.Windows.Forms.PictureBox()
        Me.IDDisplayBox = New System.Windows.Forms.PictureBox()
        CType(Me.FaceDisplayBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDDisplayBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FaceDisplayBox
        '
        Me.FaceDisplayBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.FaceDisplayBox.Location = New System.Drawing.Point(0, 0)
        Me.FaceDisplayBox.Name = "FaceDisplayBox"
        Me.FaceDisplayBox.Size = New System.Drawing.Size(400, 400)
        Me.FaceDisplayBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FaceDisplayBox.TabIndex = 0
        Me.FaceDisplayBox.TabStop = False
        '
        'IDDisplayBox
        '
        Me.IDDisplayBox.Dock = System.Windows.Forms.DockStyle.Right
        Me.IDDisplayBox.Location = New System.Drawing.Point(400, 0)
        Me.IDDisplayBox.Name = "IDDisplayBox"
        Me.IDDisplayBox.Size = New System.Drawing.Size(400, 400)
        Me.IDDisplayBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IDDisplayBox.TabIndex = 1
        Me.IDDisplayBox.TabStop = False
        '
        'frmTransPictureView
        '
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.IDDisplayBox)
        Me.Controls.Add(Me.FaceDisplayBox)
        Me.Name = "frmTransPictureView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaction Images"
        CType(Me.FaceDisplayBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDDisplayBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FaceDisplayBox As System.Windows.Forms.PictureBox
    Friend WithEvents IDDisplayBox As System.Windows.Forms.PictureBox

End Class
