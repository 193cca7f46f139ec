<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdd
    Inherits appLockdown.frmTransactionEntry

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
        Me.UcAdd1 = New appLockdown.ucAdd()
        Me.SuspendLayout()
        '
        'UcAdd1
        '
        Me.UcAdd1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAdd1.Location = New System.Drawing.Point(10, 55)
        Me.UcAdd1.Name = "UcAdd1"
        Me.UcAdd1.Size = New System.Drawing.Size(693, 250)
        Me.UcAdd1.TabIndex = 1
        '
        'frmAdd
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(720, 518)
        Me.Controls.Add(Me.UcAdd1)
        Me.Name = "frmAdd"
        Me.Text = "Receive Money"
        Me.Controls.SetChildIndex(Me.UcAdd1, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UcAdd1 As appLockdown.ucAdd

End Class
