<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitAccountInquiry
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

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Friend WithEvents UcDebitCardRelease1 As appLockdown.ucDebitCardRelease
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.UcDebitCardRelease1 = New appLockdown.ucDebitCardRelease
    Me.SuspendLayout()
    '
    'UcDebitCardRelease1
    '
    Me.UcDebitCardRelease1.SwipeMode = appLockdown.ucDebitCardRelease.SwipeModes.Inquiry
    Me.UcDebitCardRelease1.Location = New System.Drawing.Point(0, 0)
    Me.UcDebitCardRelease1.Name = "UcDebitCardRelease1"
    Me.UcDebitCardRelease1.ReleaseBalance = CType(0, Long)
    Me.UcDebitCardRelease1.Size = New System.Drawing.Size(408, 192)
    Me.UcDebitCardRelease1.TabIndex = 0
    '
    'frmDebitAccountInquiry
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(408, 189)
    Me.Controls.Add(Me.UcDebitCardRelease1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmDebitAccountInquiry"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Debit Account Inquiry"
    Me.ResumeLayout(False)

  End Sub

End Class
