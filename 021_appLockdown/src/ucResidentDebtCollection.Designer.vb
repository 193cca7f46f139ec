<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucResidentDebtCollection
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
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOlderThan = New Infragistics.Win.Misc.UltraLabel()
        Me.dtOlderThan = New System.Windows.Forms.DateTimePicker()
        Me.cmdRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.lstDebts = New System.Windows.Forms.ListView()
        Me.colResident = New System.Windows.Forms.ColumnHeader()
        Me.colDate = New System.Windows.Forms.ColumnHeader()
        Me.colAmount = New System.Windows.Forms.ColumnHeader()
        Me.colComment = New System.Windows.Forms.ColumnHeader()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(500, 24)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "Collection Agency Debt Transfer"
        '
        'lblOlderThan
        '
        Me.lblOlderThan.Location = New System.Drawing.Point(16, 48)
        Me.lblOlderThan.Name = "lblOlderThan"
        Me.lblOlderThan.Size = New System.Drawing.Size(150, 22)
        Me.lblOlderThan.TabIndex = 11
        Me.lblOlderThan.Text = "Unpaid debt older than:"
        '
        'dtOlderThan
        '
        Me.dtOlderThan.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtOlderThan.Location = New System.Drawing.Point(170, 46)
        Me.dtOlderThan.Name = "dtOlderThan"
        Me.dtOlderThan.Size = New System.Drawing.Size(130, 22)
        Me.dtOlderThan.TabIndex = 0
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(310, 44)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(90, 26)
        Me.cmdRefresh.TabIndex = 1
        Me.cmdRefresh.Text = "Find"
        '
        'lstDebts
        '
        Me.lstDebts.CheckBoxes = True
        Me.lstDebts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colResident, Me.colDate, Me.colAmount, Me.colComment})
        Me.lstDebts.FullRowSelect = True
        Me.lstDebts.Location = New System.Drawing.Point(16, 78)
        Me.lstDebts.Name = "lstDebts"
        Me.lstDebts.Size = New System.Drawing.Size(760, 300)
        Me.lstDebts.TabIndex = 2
        Me.lstDebts.View = System.Windows.Forms.View.Details
        '
        'colResident
        '
        Me.colResident.Text = "Resident"
        Me.colResident.Width = 240
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 100
        '
        'colAmount
        '
        Me.colAmount.Text = "Unpaid"
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 100
        '
        'colComment
        '
        Me.colComment.Text = "Comment"
        Me.colComment.Width = 300
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(16, 386)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(400, 22)
        Me.lblTotal.TabIndex = 12
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(560, 386)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Transfer"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(672, 386)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 40)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "Close"
        '
        'ucResidentDebtCollection
        '
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lstDebts)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.dtOlderThan)
        Me.Controls.Add(Me.lblOlderThan)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucResidentDebtCollection"
        Me.Size = New System.Drawing.Size(800, 440)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOlderThan As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtOlderThan As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstDebts As System.Windows.Forms.ListView
    Friend WithEvents colResident As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComment As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
