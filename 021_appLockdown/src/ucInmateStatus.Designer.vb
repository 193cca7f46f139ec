<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInmateStatus
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.lblName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.lblError = New Infragistics.Win.Misc.UltraLabel()
        Me.lstTransactions = New System.Windows.Forms.ListView()
        Me.colDate = New System.Windows.Forms.ColumnHeader()
        Me.colType = New System.Windows.Forms.ColumnHeader()
        Me.colAmount = New System.Windows.Forms.ColumnHeader()
        Me.colComment = New System.Windows.Forms.ColumnHeader()
        Me.timUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(8, 4)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(300, 20)
        Me.lblName.TabIndex = 0
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(8, 24)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(300, 20)
        Me.lblLocation.TabIndex = 1
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(8, 44)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(300, 20)
        Me.lblBalance.TabIndex = 2
        '
        'lblError
        '
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(8, 64)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(300, 20)
        Me.lblError.TabIndex = 3
        Me.lblError.Visible = False
        '
        'lstTransactions
        '
        Me.lstTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTransactions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDate, Me.colType, Me.colAmount, Me.colComment})
        Me.lstTransactions.FullRowSelect = True
        Me.lstTransactions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstTransactions.Location = New System.Drawing.Point(316, 4)
        Me.lstTransactions.Name = "lstTransactions"
        Me.lstTransactions.Size = New System.Drawing.Size(380, 108)
        Me.lstTransactions.TabIndex = 4
        Me.lstTransactions.TabStop = False
        Me.lstTransactions.View = System.Windows.Forms.View.Details
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 80
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 90
        '
        'colAmount
        '
        Me.colAmount.Text = "Amount"
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 80
        '
        'colComment
        '
        Me.colComment.Text = "Comment"
        Me.colComment.Width = 200
        '
        'timUpdate
        '
        Me.timUpdate.Interval = 500
        '
        'ucInmateStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstTransactions)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblName)
        Me.Name = "ucInmateStatus"
        Me.Size = New System.Drawing.Size(704, 120)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblError As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lstTransactions As System.Windows.Forms.ListView
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComment As System.Windows.Forms.ColumnHeader
    Friend WithEvents timUpdate As System.Windows.Forms.Timer

End Class
