<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWorkReleaseSchedule
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResident = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New ucAccountFind()
        Me.lblPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.gridSchedule = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton()
        Me.cmdEdit = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Text = "Work Schedule"
        '
        'lblResident
        '
        Me.lblResident.Location = New System.Drawing.Point(8, 44)
        Me.lblResident.Size = New System.Drawing.Size(72, 20)
        Me.lblResident.Text = "Resident:"
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.Location = New System.Drawing.Point(88, 42)
        Me.UcAccountFind1.Size = New System.Drawing.Size(320, 22)
        Me.UcAccountFind1.TabIndex = 0
        '
        'lblPeriod
        '
        Me.lblPeriod.Location = New System.Drawing.Point(8, 76)
        Me.lblPeriod.Size = New System.Drawing.Size(72, 20)
        Me.lblPeriod.Text = "Days:"
        '
        'dtStartDate
        '
        Me.dtStartDate.Location = New System.Drawing.Point(88, 74)
        Me.dtStartDate.Size = New System.Drawing.Size(128, 21)
        Me.dtStartDate.TabIndex = 1
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(224, 76)
        Me.lblTo.Size = New System.Drawing.Size(24, 20)
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.Location = New System.Drawing.Point(252, 74)
        Me.dtEndDate.Size = New System.Drawing.Size(128, 21)
        Me.dtEndDate.TabIndex = 2
        '
        'gridSchedule
        '
        Me.gridSchedule.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSchedule.Location = New System.Drawing.Point(8, 108)
        Me.gridSchedule.Size = New System.Drawing.Size(880, 316)
        Me.gridSchedule.TabIndex = 3
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(608, 432)
        Me.cmdAdd.Size = New System.Drawing.Size(88, 32)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Add"
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(704, 432)
        Me.cmdEdit.Size = New System.Drawing.Size(88, 32)
        Me.cmdEdit.TabIndex = 5
        Me.cmdEdit.Text = "Edit"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdClose.Location = New System.Drawing.Point(800, 432)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "Close"
        '
        'ucWorkReleaseSchedule
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblResident, Me.UcAccountFind1, Me.lblPeriod, Me.dtStartDate, Me.lblTo, Me.dtEndDate, Me.gridSchedule, Me.cmdAdd, Me.cmdEdit, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Name = "ucWorkReleaseSchedule"
        Me.Size = New System.Drawing.Size(896, 472)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResident As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents lblPeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents gridSchedule As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
