<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLetter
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rtLetter As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdBold As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rtLetter = New System.Windows.Forms.RichTextBox()
        Me.cmdBold = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rtLetter
        '
        Me.rtLetter.Location = New System.Drawing.Point(8, 48)
        Me.rtLetter.Name = "rtLetter"
        Me.rtLetter.Size = New System.Drawing.Size(488, 360)
        Me.rtLetter.TabIndex = 0
        Me.rtLetter.Text = "RichTextBox1"
        '
        'cmdBold
        '
        Me.cmdBold.Location = New System.Drawing.Point(8, 24)
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.TabIndex = 1
        Me.cmdBold.Text = "Bold"
        '
        'frmLetter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 414)
        Me.Controls.Add(Me.cmdBold)
        Me.Controls.Add(Me.rtLetter)
        Me.Name = "frmLetter"
        Me.Text = "frmLetter"
        Me.ResumeLayout(False)

    End Sub
End Class
