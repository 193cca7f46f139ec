<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResRelease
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
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Me.optDisburse = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.lblBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.UcCheck1 = New appLockdown.ucCheck()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.optDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optDisburse
        '
        ValueListItem1.DataValue = "Check"
        ValueListItem1.DisplayText = "Check"
        ValueListItem2.DataValue = "Cash"
        ValueListItem2.DisplayText = "Cash"
        ValueListItem3.DataValue = "None"
        ValueListItem3.DisplayText = "None"
        Me.optDisburse.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.optDisburse.Location = New System.Drawing.Point(16, 44)
        Me.optDisburse.Name = "optDisburse"
        Me.optDisburse.Size = New System.Drawing.Size(300, 24)
        Me.optDisburse.TabIndex = 1
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(330, 46)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(360, 22)
        Me.lblBalance.TabIndex = 20
        '
        'UcCheck1
        '
        Me.UcCheck1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcCheck1.Location = New System.Drawing.Point(10, 72)
        Me.UcCheck1.Name = "UcCheck1"
        Me.UcCheck1.PrintCheckVisable = True
        Me.UcCheck1.ReleaseMode = True
        Me.UcCheck1.Size = New System.Drawing.Size(700, 240)
        Me.UcCheck1.TabIndex = 2
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(16, 316)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(88, 22)
        Me.lblComment.TabIndex = 21
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(104, 314)
        Me.txtComment.MaxLength = 255
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(480, 22)
        Me.txtComment.TabIndex = 3
        '
        'frmResRelease
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(720, 518)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.UcCheck1)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.optDisburse)
        Me.Name = "frmResRelease"
        Me.Text = "Release Resident"
        CType(Me.optDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optDisburse As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents lblBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcCheck1 As appLockdown.ucCheck
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
