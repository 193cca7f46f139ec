<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreBookingMerge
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
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel
        Me.UcPreBooking1 = New appLockdown.ucPreBooking
        Me.SuspendLayout()
        '
        'UltraLabel28
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel28.Appearance = Appearance9
        Me.UltraLabel28.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel28.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel28.TabIndex = 299
        '
        'UcPreBooking1
        '
        Me.UcPreBooking1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcPreBooking1.Location = New System.Drawing.Point(0, 0)
        Me.UcPreBooking1.Merging = False
        Me.UcPreBooking1.Name = "UcPreBooking1"
        Me.UcPreBooking1.ResidentEntityID = CType(0, Long)
        Me.UcPreBooking1.Size = New System.Drawing.Size(608, 528)
        Me.UcPreBooking1.TabIndex = 300
        '
        'frmPreBookingMerge
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 527)
        Me.Controls.Add(Me.UcPreBooking1)
        Me.Controls.Add(Me.UltraLabel28)
        Me.Name = "frmPreBookingMerge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pre-Booking"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcPreBooking1 As ucPreBooking
End Class
